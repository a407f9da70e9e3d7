Namespace StopCopy
    ''' <summary>
    ''' Reads what the program needs to know of a PDF.
    ''' </summary>
    Public Class Pdf_Settings
        ''' <summary>
        ''' Opens the PDF, with the password when one is given.
        ''' </summary>
        Public Function OpenPdf(ByVal file As String, ByVal password As String) As PdfReader
            If String.IsNullOrEmpty(password) Then Return New PdfReader(file)
            Return New PdfReader(file, System.Text.Encoding.UTF8.GetBytes(password))
        End Function

        ''' <summary>
        ''' The size of the page that a page list item names ("Page 3" or "3"); page 1 when the item
        ''' names none.
        ''' </summary>
        Public Function Getpdfpagesize(ByVal file As String, ByVal pageItem As Object, ByVal password As String) As iTextSharp.text.Rectangle
            Dim reader As PdfReader = OpenPdf(file, password)
            Try
                Dim digits As String = New String(Convert.ToString(pageItem).Where(Function(c) Char.IsDigit(c)).ToArray())
                Dim page As Integer = If(digits = "", 1, CInt(digits))
                Return reader.GetPageSizeWithRotation(Math.Max(1, Math.Min(page, reader.NumberOfPages)))
            Finally
                reader.Close()
            End Try
        End Function
    End Class
End Namespace
