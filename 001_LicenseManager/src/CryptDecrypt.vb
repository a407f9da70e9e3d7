Imports System.Text
''' <summary>
''' Converts text to and from a string of decimal character codes. Encoding joins each character's
''' ASCII code, and decoding reads two digits at a time, so a round trip works only for codes 10 to
''' 99, e.g. "AB" gives "6566" and back.
''' </summary>
Public Class CryptDecrypt
    Public Function Lkpdrstubxgjkdsjr(kolskndxggfdeua As String) As String
        Dim encoded As String = ""

        ' Empty input returns Nothing, since Nothing compares as zero against Length.
        If kolskndxggfdeua.Length = Nothing Then
            Lkpdrstubxgjkdsjr = Nothing
            Exit Function
        End If

        For index As Integer = 0 To kolskndxggfdeua.Length - 1
            encoded = encoded & System.Text.Encoding.ASCII.GetBytes(kolskndxggfdeua(index))(0)
        Next
        Lkpdrstubxgjkdsjr = encoded
    End Function

    Public Function Strhjdkspoaiejfhdksnfd(trbxwhPMSLndhs As String) As String
        Dim offset As Integer
        Dim decoded As String = ""

        If trbxwhPMSLndhs.Length = Nothing Then
            Strhjdkspoaiejfhdksnfd = Nothing
            Exit Function
        End If

        offset = 0

        For position As Double = 0 To (trbxwhPMSLndhs.Length - 1) / 2
            decoded = decoded + ChrW(CInt(trbxwhPMSLndhs.Substring(offset, 2)))
            offset = offset + 2
        Next

        Strhjdkspoaiejfhdksnfd = decoded

    End Function

End Class
