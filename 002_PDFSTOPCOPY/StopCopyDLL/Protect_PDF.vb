Namespace StopCopy
    ''' <summary>
    ''' Writes the protected and merged PDFs.
    ''' </summary>
    Public Class Protect_PDF

        ''' <summary>
        ''' The merged PDF being written (OpenMerge, AddToMerge, CloseMerge) and its watermark.
        ''' </summary>
        Private MergeDoc As iTextSharp.text.Document
        Private MergeWriter As PdfWriter
        Private MergeWatermark As iTextSharp.text.Image
        Private MergeDock As Boolean
        Private MergeLocation As Integer
        Private MergeUnder As Boolean

        ''' <summary>
        ''' Starts the merged PDF. Fast merge copies the pages as they are (PdfCopy); otherwise each
        ''' page is drawn anew (PdfWriter). With a stop or a password it is encrypted, every right
        ''' allowed but the stopped ones. The watermark, when given, goes on every page: filling it
        ''' (dock), else at location (1-3 top, 5-7 middle, 9-11 bottom; left, center, right), under
        ''' or over the content.
        ''' </summary>
        Public Sub OpenMerge(ByVal outputFile As String, ByVal fastMerge As Boolean, ByVal fullCompression As Boolean, ByVal stopPrinting As Boolean, ByVal stopCopy As Boolean, ByVal stopModify As Boolean, ByVal ownerPassword As String, ByVal userPassword As String, ByVal watermark As Bitmap, ByVal dock As Boolean, ByVal location As Integer, ByVal underContent As Boolean)
            MergeDoc = New iTextSharp.text.Document()
            Dim stream As New FileStream(outputFile, FileMode.Create)
            MergeWriter = If(fastMerge, New PdfCopy(MergeDoc, stream), PdfWriter.GetInstance(MergeDoc, stream))
            If fullCompression Then MergeWriter.SetFullCompression()
            If stopPrinting OrElse stopCopy OrElse stopModify OrElse ownerPassword <> "" OrElse userPassword <> "" Then
                MergeWriter.SetEncryption(PdfWriter.STRENGTH128BITS, userPassword, ownerPassword, Rights(stopPrinting, stopCopy, stopModify))
            End If
            MergeWatermark = Nothing
            If watermark IsNot Nothing Then
                Using ms As New MemoryStream()
                    watermark.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                    MergeWatermark = iTextSharp.text.Image.GetInstance(ms.ToArray())
                End Using
            End If
            MergeDock = dock
            MergeLocation = location
            MergeUnder = underContent
            MergeDoc.Open()
        End Sub

        ''' <summary>
        ''' Adds every page of the PDF, opened with its password, to the merged PDF; progress gets
        ''' the percent of its pages done.
        ''' </summary>
        Public Sub AddToMerge(ByVal file As String, ByVal password As String, ByVal progress As Action(Of Integer))
            ' A PDF opened with its user password may be copied too.
            PdfReader.AllowOpenWithFullPermissions = True
            Dim reader As PdfReader = New Pdf_Settings().OpenPdf(file, password)
            Try
                For i As Integer = 1 To reader.NumberOfPages
                    If TypeOf MergeWriter Is PdfCopy Then
                        Dim copy As PdfCopy = MergeWriter
                        Dim page As PdfImportedPage = copy.GetImportedPage(reader, i)
                        If MergeWatermark IsNot Nothing Then
                            Dim stamp As PdfCopy.PageStamp = copy.CreatePageStamp(page)
                            AddMergeWatermark(If(MergeUnder, stamp.GetUnderContent(), stamp.GetOverContent()), reader.GetPageSize(i))
                            stamp.AlterContents()
                        End If
                        copy.AddPage(page)
                    Else
                        Dim size As iTextSharp.text.Rectangle = reader.GetPageSizeWithRotation(i)
                        MergeDoc.SetPageSize(size)
                        MergeDoc.NewPage()
                        Dim page As PdfImportedPage = MergeWriter.GetImportedPage(reader, i)
                        ' The page is turned back upright by its rotation.
                        Select Case reader.GetPageRotation(i)
                            Case 90
                                MergeWriter.DirectContent.AddTemplate(page, 0, -1.0F, 1.0F, 0, 0, size.Height)
                            Case 180
                                MergeWriter.DirectContent.AddTemplate(page, -1.0F, 0, 0, -1.0F, size.Width, size.Height)
                            Case 270
                                MergeWriter.DirectContent.AddTemplate(page, 0, 1.0F, -1.0F, 0, size.Width, 0)
                            Case Else
                                MergeWriter.DirectContent.AddTemplate(page, 0, 0)
                        End Select
                        If MergeWatermark IsNot Nothing Then AddMergeWatermark(If(MergeUnder, MergeWriter.DirectContentUnder, MergeWriter.DirectContent), size)
                    End If
                    progress(i * 100 \ reader.NumberOfPages)
                Next
                MergeWriter.FreeReader(reader)
            Finally
                reader.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Ends the merged PDF and closes its file.
        ''' </summary>
        Public Sub CloseMerge()
            MergeDoc.Close()
        End Sub

        ''' <summary>
        ''' Draws the merge watermark on a page of the given size, in pixels as points unless it
        ''' fills the page.
        ''' </summary>
        Private Sub AddMergeWatermark(ByVal content As PdfContentByte, ByVal page As iTextSharp.text.Rectangle)
            Dim x As Single = 0
            Dim y As Single = 0
            If MergeDock Then
                MergeWatermark.ScaleAbsolute(page.Width, page.Height)
            Else
                Select Case MergeLocation Mod 4
                    Case 2
                        x = (page.Width - MergeWatermark.ScaledWidth) / 2
                    Case 3
                        x = page.Width - MergeWatermark.ScaledWidth
                End Select
                Select Case MergeLocation \ 4
                    Case 0
                        y = page.Height - MergeWatermark.ScaledHeight
                    Case 1
                        y = (page.Height - MergeWatermark.ScaledHeight) / 2
                End Select
            End If
            MergeWatermark.SetAbsolutePosition(page.Left + x, page.Bottom + y)
            content.AddImage(MergeWatermark)
        End Sub

        ''' <summary>
        ''' The rights an encrypted PDF keeps: every one but the stopped ones (printing, degraded
        ''' printing included; copy; modifying the content).
        ''' </summary>
        Private Shared Function Rights(ByVal stopPrinting As Boolean, ByVal stopCopy As Boolean, ByVal stopModify As Boolean) As Integer
            Dim allowed As Integer = PdfWriter.AllowModifyAnnotations Or PdfWriter.AllowFillIn Or PdfWriter.AllowScreenReaders Or PdfWriter.AllowAssembly
            If Not stopPrinting Then allowed = allowed Or PdfWriter.AllowPrinting Or PdfWriter.AllowDegradedPrinting
            If Not stopCopy Then allowed = allowed Or PdfWriter.AllowCopy
            If Not stopModify Then allowed = allowed Or PdfWriter.AllowModifyContents
            Return allowed
        End Function

        ''' <summary>
        ''' Writes a new PDF made only of the page images, in order, each page at its size (from the
        ''' source PDF). With a password or a stopped right the PDF is encrypted (128 bits) with
        ''' the rights left; an empty owner password gets a random one.
        ''' </summary>
        Public Sub ImagesToPdf(ByVal images As List(Of String), ByVal sizes As List(Of iTextSharp.text.Rectangle), ByVal outputFile As String, ByVal ownerPassword As String, ByVal userPassword As String, ByVal stopPrinting As Boolean, ByVal stopCopy As Boolean, ByVal stopModify As Boolean, ByVal fullCompression As Boolean)
            Dim doc As New iTextSharp.text.Document(New iTextSharp.text.Rectangle(sizes(0).Width, sizes(0).Height), 0, 0, 0, 0)
            Using output As New FileStream(outputFile, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, output)
                If ownerPassword <> "" OrElse userPassword <> "" OrElse stopPrinting OrElse stopCopy OrElse stopModify Then
                    writer.SetEncryption(Text.Encoding.UTF8.GetBytes(If(userPassword, "")), If(String.IsNullOrEmpty(ownerPassword), Nothing, Text.Encoding.UTF8.GetBytes(ownerPassword)), Rights(stopPrinting, stopCopy, stopModify), PdfWriter.STRENGTH128BITS)
                End If
                If fullCompression Then writer.SetFullCompression()
                doc.Open()
                For i As Integer = 0 To images.Count - 1
                    If i > 0 Then
                        doc.SetPageSize(New iTextSharp.text.Rectangle(sizes(i).Width, sizes(i).Height))
                        doc.NewPage()
                    End If
                    Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(File.ReadAllBytes(images(i)))
                    img.ScaleAbsolute(sizes(i).Width, sizes(i).Height)
                    img.SetAbsolutePosition(0, 0)
                    doc.Add(img)
                Next
                doc.Close()
            End Using
        End Sub
    End Class
End Namespace
