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
    End Class
End Namespace
