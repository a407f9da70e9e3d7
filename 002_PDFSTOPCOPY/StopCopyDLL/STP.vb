Namespace StopCopyDLL
    ''' <summary>
    ''' Shared helpers of the program: the licence state shown in the title, file copies, the
    ''' watermark opacity and the saved passwords.
    ''' </summary>
    Public Class STP
        Public Shared User_name As String
        Public Shared DayL As String
        Public Shared RegFormat As String

        ''' <summary>
        ''' Copies source to target, making the target's folder when it is missing.
        ''' </summary>
        Public Shared Sub CopyFile(ByVal source As String, ByVal target As String, ByVal overwrite As Boolean)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(source, target, overwrite)
        End Sub

        ''' <summary>
        ''' A copy of the image drawn at the given opacity, 0 (clear) to 1 (solid).
        ''' </summary>
        Public Shared Function ChangeOpacity(ByVal img As Image, ByVal opacity As Single) As Bitmap
            Dim bmp As New Bitmap(img)
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    Dim c As Color = bmp.GetPixel(x, y)
                    bmp.SetPixel(x, y, Color.FromArgb(CInt(c.A * opacity), c))
                Next
            Next
            Return bmp
        End Function

        ''' <summary>
        ''' The saved passwords file, PDFANTICOPY.dat in the startup folder.
        ''' </summary>
        Public Shared Function PasswordsFile() As String
            Return Path.Combine(Application.StartupPath, "PDFANTICOPY.dat")
        End Function

        ''' <summary>
        ''' Appends a run's passwords to the saved passwords file, under the output file's name.
        ''' </summary>
        Public Shared Sub SavePass(ByVal outputFile As String, ByVal ownerPassword As String, ByVal userPassword As String)
            File.AppendAllText(PasswordsFile(), outputFile & vbCrLf & "Owner password : " & ownerPassword & vbCrLf & "User password : " & userPassword & vbCrLf & vbCrLf)
        End Sub

        ''' <summary>
        ''' The saved passwords text; empty when none were saved.
        ''' </summary>
        Public Function Getpass() As String
            If Not File.Exists(PasswordsFile()) Then Return ""
            Return File.ReadAllText(PasswordsFile())
        End Function

        ''' <summary>
        ''' Draws one page of the PDF to an image file with Ghostscript (gs): device is a gs output
        ''' device (png16m, pnggray, pngmono, jpeg, bmp16m, tiff24nc, psdrgb, pngalpha), dpi the
        ''' resolution, password the one of an encrypted PDF (empty for none). The image's folder is
        ''' made when missing. True when gs wrote the file.
        ''' </summary>
        Public Function PageToImage(ByVal pdfFile As String, ByVal password As String, ByVal page As Integer, ByVal imageFile As String, ByVal device As String, ByVal dpi As Integer) As Boolean
            Directory.CreateDirectory(Path.GetDirectoryName(imageFile))
            File.Delete(imageFile)
            Dim args As String = "-q -dSAFER -dBATCH -dNOPAUSE -sDEVICE=" & device & " -r" & dpi & " -dFirstPage=" & page & " -dLastPage=" & page
            If Not String.IsNullOrEmpty(password) Then args &= " -sPDFPassword=""" & password & """"
            args &= " -sOutputFile=""" & imageFile & """ """ & pdfFile & """"
            Using gs As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("gs", args) With {.UseShellExecute = False, .CreateNoWindow = True})
                gs.WaitForExit()
                Return gs.ExitCode = 0 AndAlso File.Exists(imageFile)
            End Using
        End Function

        ''' <summary>
        ''' A copy of the page image with the watermark drawn in place, given as fractions of the page
        ''' (as the preview shows it over the page). Under the text, the page is drawn over the
        ''' watermark with its white made transparent, so the page's own marks stay on top.
        ''' </summary>
        Public Shared Function AddWatermark(ByVal page As Image, ByVal watermark As Image, ByVal place As RectangleF, ByVal underText As Boolean) As Bitmap
            Dim bmp As New Bitmap(page.Width, page.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            Dim mark As New RectangleF(place.X * page.Width, place.Y * page.Height, place.Width * page.Width, place.Height * page.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                If underText Then
                    g.Clear(Color.White)
                    g.DrawImage(watermark, mark)
                    Using top As New Bitmap(page)
                        top.MakeTransparent(Color.White)
                        g.DrawImage(top, 0, 0, page.Width, page.Height)
                    End Using
                Else
                    g.DrawImage(page, 0, 0, page.Width, page.Height)
                    g.DrawImage(watermark, mark)
                End If
            End Using
            Return bmp
        End Function
    End Class
End Namespace
