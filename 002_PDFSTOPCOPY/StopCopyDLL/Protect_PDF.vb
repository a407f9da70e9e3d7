Namespace StopCopy
    ''' <summary>
    ''' Writes the protected and merged PDFs.
    ''' </summary>
    Public Class Protect_PDF
    End Class
End Namespace
