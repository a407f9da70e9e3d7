Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace StopCopy
    ''' <summary>
    ''' Writes the protected and merged PDFs.
    ''' </summary>
    Public Class Protect_PDF
        ''' <summary>
        ''' Writes a new PDF made only of the page images, in order, each page at its size (from the
        ''' source PDF). With a password or a stopped right the PDF is encrypted (128 bits) with
        ''' the rights left; an empty owner password gets a random one.
        ''' </summary>
        Public Sub ImagesToPdf(ByVal images As List(Of String), ByVal sizes As List(Of Rectangle), ByVal outputFile As String, ByVal ownerPassword As String, ByVal userPassword As String, ByVal stopPrinting As Boolean, ByVal stopCopy As Boolean, ByVal stopModify As Boolean, ByVal fullCompression As Boolean)
            Dim doc As New Document(New Rectangle(sizes(0).Width, sizes(0).Height), 0, 0, 0, 0)
            Using output As New FileStream(outputFile, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, output)
                If ownerPassword <> "" OrElse userPassword <> "" OrElse stopPrinting OrElse stopCopy OrElse stopModify Then
                    Dim rights As Integer = PdfWriter.AllowPrinting Or PdfWriter.AllowDegradedPrinting Or PdfWriter.AllowCopy Or PdfWriter.AllowModifyContents Or
                        PdfWriter.AllowModifyAnnotations Or PdfWriter.AllowFillIn Or PdfWriter.AllowScreenReaders Or PdfWriter.AllowAssembly
                    If stopPrinting Then rights = rights And Not (PdfWriter.AllowPrinting Or PdfWriter.AllowDegradedPrinting)
                    If stopCopy Then rights = rights And Not PdfWriter.AllowCopy
                    If stopModify Then rights = rights And Not PdfWriter.AllowModifyContents
                    writer.SetEncryption(Text.Encoding.UTF8.GetBytes(If(userPassword, "")), If(String.IsNullOrEmpty(ownerPassword), Nothing, Text.Encoding.UTF8.GetBytes(ownerPassword)), rights, PdfWriter.STRENGTH128BITS)
                End If
                If fullCompression Then writer.SetFullCompression()
                doc.Open()
                For i As Integer = 0 To images.Count - 1
                    If i > 0 Then
                        doc.SetPageSize(New Rectangle(sizes(i).Width, sizes(i).Height))
                        doc.NewPage()
                    End If
                    Dim img As Image = Image.GetInstance(File.ReadAllBytes(images(i)))
                    img.ScaleAbsolute(sizes(i).Width, sizes(i).Height)
                    img.SetAbsolutePosition(0, 0)
                    doc.Add(img)
                Next
                doc.Close()
            End Using
        End Sub
    End Class
End Namespace
