' A registration dialog that validates a license either from a typed name, key and code or from a
' chosen license file, then shows the result in Form1's title and stores it in STP's shared
' fields. Both paths go through LicenseManager: CheckRegistrationKey for typed input, and
' CheckLicenseFile, whose returned list holds a name, a day value and a format at indexes 0 to 2,
' or a single marker entry. ShowLicenseState rebuilds the title from the stored LicenseDetails.dat
' file, while a loaded file is copied there before its values are applied.
Imports System.IO
Public Class RegistrationForm
    Private Sub RegistrationForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GtnRegister_Click(sender As Object, e As EventArgs) Handles GtnRegister.Click
        Dim registerManage As New LicenseManager.RegistrationManager
        Dim cript As New LicenseManager.CryptDecrypt

        Try
            ' When the check returns False, nothing is shown and the title is unchanged; only an
            ' exception sets the unregistered title.
            If registerManage.CheckRegistrationKey(Txtname.Text, Txtkey.Text, TxtCode.Text) Then

                MsgBox("Thank you! Your registration was successful!", vbInformation, "Succes")
                ' Passes the default Form1 instance, so the title is rebuilt from the stored file
                ' rather than from the typed fields.
                ShowLicenseState(Form1)

            End If
        Catch ex As Exception
            Form1.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("857882697173838469826968")
        End Try

    End Sub

    ''' <summary>
    ''' Reads LicenseDetails.dat in the startup folder and sets the form's title, its
    ''' RegistrationStatus and the STP licence fields from it. A missing or bad file gives the
    ''' unregistered title.
    ''' </summary>
    Public Shared Sub ShowLicenseState(ByVal form As Form1)
        Dim licensemanagers As New LicenseManager.LicenseManager()
        Dim cript As New LicenseManager.CryptDecrypt

        Try
            Dim dataC As New List(Of String)
            dataC = licensemanagers.CheckLicenseFile("", "", "", Path.Combine(Application.StartupPath, "LicenseDetails.dat"))
            If dataC Is Nothing Then
                form.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("857882697173838469826968")
            Else
                ' When the list holds this marker, the STP fields get the raw digit string itself,
                ' not the result of Strhjdkspoaiejfhdksnfd.
                If dataC.Contains(cript.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968")) Then
                    form.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968")
                    STP.User_name = "76736769788369327569893269888073826968"
                    STP.DayL = "76736769788369327569893269888073826968"
                    STP.RegFormat = "76736769788369327569893269888073826968"
                Else
                    Dim dd As String = ""
                    ' For example, "30" gives "   {30  Days }", while a non-numeric value such as
                    ' "abc" gives "   {abc  }".
                    If IsNumeric(dataC(1)) Then
                        dd = "   {" & dataC(1) & "  Days }"
                    Else
                        dd = "   {" & dataC(1) & "  }"
                    End If
                    ' The title shows the list values as returned, while the STP fields below end
                    ' up holding the Lkpdrstubxgjkdsjr results.
                    form.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("826971738384698269683284793258") & " " & dataC(0) & dd
                    STP.User_name = dataC(0)
                    STP.DayL = dataC(1)
                    ' The list must hold at least three items. With fewer, this throws after
                    ' the title is set, and the Catch below replaces the title.
                    STP.RegFormat = dataC(2)
                    ' Each field first takes the raw list value and is then replaced in place by
                    ' its Lkpdrstubxgjkdsjr result.
                    STP.RegFormat = cript.Lkpdrstubxgjkdsjr(STP.RegFormat)
                    STP.DayL = cript.Lkpdrstubxgjkdsjr(STP.DayL)
                    STP.User_name = cript.Lkpdrstubxgjkdsjr(STP.User_name)
                End If

            End If
        Catch ex As Exception
            form.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("857882697173838469826968")
        End Try
        ' Every branch above, the Catch included, sets a title starting with the 20-character
        ' prefix, so Substring leaves only the status text.
        form.RegistrationStatus = form.Text.Substring("PDF STOP COPY 1.0.0 ".Length)
    End Sub

    Private Sub BtnLoadRegistration_Click(sender As Object, e As EventArgs) Handles BtnLoadRegistration.Click
        Try
            Dim Name As String = ""
            Dim license As New LicenseManager.LicenseManager()
            Dim cript As New LicenseManager.CryptDecrypt
            Dim oDialog1 As New OpenFileDialog()
            oDialog1.Filter = "PDF Stop Copy License |*.Zlic"
            If oDialog1.ShowDialog() = DialogResult.OK Then
                If Not File.Exists(oDialog1.FileName) Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            Dim datalist As New List(Of String)
            ' Empty strings are passed for the first three arguments, so the check rests on the
            ' file contents alone.
            datalist = license.CheckLicenseFile("", "", "", oDialog1.FileName)

            ' An exception in this marker check is swallowed, and the method goes on to copy the
            ' file.
            Try
                If datalist Is Nothing Then
                    MsgBox("License Key invalid", MsgBoxStyle.Exclamation, "invalid")
                    Me.Close()
                    Exit Sub
                Else
                    ' A marker file sets the title and STP, then leaves without copying the file
                    ' and with this dialog still open.
                    If datalist.Contains(cript.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968")) Then
                        Form1.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968")
                        STP.User_name = "76736769788369327569893269888073826968"
                        STP.DayL = "76736769788369327569893269888073826968"
                        STP.RegFormat = "76736769788369327569893269888073826968"
                        Exit Sub
                    End If

                End If
            Catch ex As Exception

            End Try

            If File.Exists(Path.Combine(Application.StartupPath, "LicenseDetails.dat")) Then
                Dim msgBTN As New MsgBoxResult
                msgBTN = MsgBox("Do you want update your license ?", MsgBoxStyle.YesNo, "INFO")
                ' Answering No leaves the stored file as it was, but the steps below still apply
                ' the chosen file's values to STP and the title.
                If msgBTN = MsgBoxResult.Yes Then
                    'Copy afterwards with new license
                    STP.CopyFile(oDialog1.FileName, Path.Combine(Application.StartupPath, "LicenseDetails.dat"), False)
                    MsgBox("Thank you! Your registration was successful!", MsgBoxStyle.Information, "Info")
                End If
            Else
                MsgBox("Thank you! Your registration was successful!", MsgBoxStyle.Information, "Info")
                STP.CopyFile(oDialog1.FileName, Path.Combine(Application.StartupPath, "LicenseDetails.dat"), False)
            End If

            ' The list must hold three items; with fewer, the outer Catch shows the error after
            ' the file has already been copied.
            STP.User_name = datalist(0)
            STP.DayL = datalist(1)
            STP.RegFormat = datalist(2)
            STP.RegFormat = cript.Lkpdrstubxgjkdsjr(STP.RegFormat)
            STP.DayL = cript.Lkpdrstubxgjkdsjr(STP.DayL)
            STP.User_name = cript.Lkpdrstubxgjkdsjr(STP.User_name)

            Dim dd As String = ""
            If IsNumeric(datalist(1)) Then
                dd = "   {" & datalist(1) & "  Days }"
            Else
                dd = "   {" & datalist(1) & "  }"
            End If


            Form1.Text = "PDF STOP COPY 1.0.0 " & cript.Strhjdkspoaiejfhdksnfd("826971738384698269683284793258") & " " & datalist(0) & dd
            ' The dialog closes only after the title has been set from the loaded file.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Info")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' Closes only this dialog; Form1's title and the STP fields are left as they were.
        Me.Close()
    End Sub
End Class
