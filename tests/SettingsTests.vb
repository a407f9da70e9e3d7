''' <summary>
''' The SETTINGS tab, the start, the licence state and the saved passwords.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Configuration.ini beside the executable; tests delete it before and after so each start sees
    ''' no saved settings.
    ''' </summary>
    Private ReadOnly Ini As String = Path.Combine(Application.StartupPath, "Configuration.ini")
    ''' <summary>
    ''' Expected status text comes from CryptDecrypt.Strhjdkspoaiejfhdksnfd applied to the encoded
    ''' literal, so the checks compare against whatever that routine returns rather than a typed
    ''' string.
    ''' </summary>
    Private ReadOnly Unregistered As String = New LicenseManager.CryptDecrypt().Strhjdkspoaiejfhdksnfd("857882697173838469826968")

    ''' <summary>
    ''' Creates and shows a fresh Form1, then pumps pending window messages once so work queued by
    ''' showing it is done before a test looks; callers dispose it.
    ''' </summary>
    Private Shared Function Started() As Form1
        Dim form As New Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub Missing_Configuration_ini_is_written_from_the_resource_and_the_folders_made()
        ' With the ini gone, the start takes its missing-file path; the Finally removes the file
        ' written here so later tests start the same way.
        File.Delete(Ini)
        Try
            Using form As Form1 = Started()
                Assert.Equal(PDF_STOP_COPY.My.Resources.Configuration, File.ReadAllText(Ini))
                Assert.True(Directory.Exists(Form1.watermarkDirectory))
                Assert.True(Directory.Exists(form.txt_StOutputDirectory.Text))
                ' Both merge output boxes end up holding the same folder, which must also exist.
                Assert.Equal(form.txt_MergeOutputdirectory.Text, form.Txt_Output_Directory_To_Merge.Text)
                Assert.True(Directory.Exists(form.Txt_Output_Directory_To_Merge.Text))
            End Using
        Finally
            File.Delete(Ini)
        End Try
    End Sub

    <Fact>
    Public Sub Saved_settings_come_back_on_a_new_Form1_with_the_username_kept()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "SettingsTests out")
        File.Delete(Ini)
        Try
            Using form As Form1 = Started()
                ' Edits the ini on disk while the form is open; the last check shows saving keeps
                ' this username line.
                File.WriteAllText(Ini, File.ReadAllText(Ini).Replace("username=", "username=Tester"))
                form.StGray.Checked = True
                form.StColored.Checked = False
                form.Saveusedpasswords.Checked = True
                ' After reload the combo shows PNG, so index 1 is the PNG entry and that is what
                ' gets saved.
                form.ComBoImageType.SelectedIndex = 1
                form.txt_StOutputDirectory.Text = folder
                ' Saving must raise exactly one dialog, the saved-settings info box.
                Assert.Equal({"Info: Settings saved"}, CloseDialogs(Sub() form.BtnSaveSettings.PerformClick()))
            End Using
            ' A new Form1 can only get these values back from the ini, since the first one is
            ' disposed.
            Using form As Form1 = Started()
                Assert.True(form.StGray.Checked)
                Assert.False(form.StColored.Checked)
                Assert.True(form.Saveusedpasswords.Checked)
                Assert.Equal("PNG", form.ComBoImageType.Text)
                Assert.Equal(folder, form.txt_StOutputDirectory.Text)
                Assert.True(Directory.Exists(folder))
            End Using
            Assert.Contains("username=Tester", File.ReadAllLines(Ini))
        Finally
            File.Delete(Ini)
        End Try
    End Sub

    <Fact>
    Public Sub Missing_or_garbled_licence_file_starts_unregistered_and_About_says_so()
        Dim licence As String = Path.Combine(Application.StartupPath, "LicenseDetails.dat")
        File.Delete(licence)
        Using form As Form1 = Started()
            Assert.Equal(Unregistered, form.RegistrationStatus)
            ' The title joins product name, version and registration status with spaces; About
            ' puts the status on its own line.
            Assert.Equal("PDF STOP COPY 1.0.0 " & Unregistered, form.Text)
            Assert.Equal({"About: PDF STOP COPY 1.0.0" & vbCrLf & Unregistered}, CloseDialogs(Sub() form.BtnAbout.PerformClick()))
        End Using
        ' Four lines of hex-like text that do not make a valid licence file.
        File.WriteAllText(licence, "41424344" & vbCrLf & "41424344" & vbCrLf & "41424344" & vbCrLf & "41424344")
        Try
            ' Given empty strings and this path, CheckLicenseFile returns Nothing, and the next
            ' start stays unregistered.
            Assert.Null(New LicenseManager.LicenseManager().CheckLicenseFile("", "", "", licence))
            Using form As Form1 = Started()
                Assert.Equal("PDF STOP COPY 1.0.0 " & Unregistered, form.Text)
            End Using
        Finally
            File.Delete(licence)
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationForm_refuses_empty_and_wrong_keys()
        ' A registration would write here, beside the LicenseManager assembly rather than the
        ' startup folder.
        Dim written As String = Path.Combine(Path.GetDirectoryName(GetType(LicenseManager.RegistrationManager).Assembly.Location), "LicenseDetails.dat")
        Using reg As New RegistrationForm
            reg.Show()
            Assert.Equal({"PDF STOP COPY REGISTRATION", "License Name :"}, {reg.Theme1.Text, reg.LabelX1.Text})
            Assert.Equal({"Info: Invalid License key"}, CloseDialogs(Sub() reg.GtnRegister.PerformClick()))
            reg.Txtname.Text = "Tester Name"
            reg.Txtkey.Text = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXY"
            reg.TxtCode.Text = "12-34-56-78"
            Assert.Equal({"Info: Invalid License key"}, CloseDialogs(Sub() reg.GtnRegister.PerformClick()))
        End Using
        Assert.False(File.Exists(written))
    End Sub

    <Fact>
    Public Sub Passwords_saved_by_a_run_show_in_FormDisplayPassword()
        ' With no passwords file to start from, the saved entry is the only one, so it fills the
        ' first three lines shown.
        File.Delete(StopCopyDLL.STP.PasswordsFile())
        Try
            StopCopyDLL.STP.SavePass("/tmp/out.pdf", "own3r", "us3r")
            Using form As Form1 = Started()
                Assert.Equal({"FormDisplayPassword: "}, CloseDialogs(Sub() form.TButton5.PerformClick()))
            End Using
            Dim search As Form
            Using passwords As New FormDisplayPassword
                passwords.Show()
                Assert.Equal({"/tmp/out.pdf", "Owner password : own3r", "User password : us3r"}, passwords.RichTxt_.Lines.Take(3).ToArray())
                ' The search button opens a form kept in the frm field; disposing the password
                ' form also disposes that search form.
                CloseDialogs(Sub() passwords.BtnSearch.PerformClick())
                search = passwords.frm
            End Using
            Assert.True(search.IsDisposed)
        Finally
            File.Delete(StopCopyDLL.STP.PasswordsFile())
        End Try
    End Sub

    <Fact>
    Public Sub A_run_ending_with_sound_alert_and_log_on_logs_and_goes_on()
        Dim log As String = Path.Combine(Application.StartupPath, "PDFSTOPCOPY.log")
        File.Delete(log)
        Using form As Form1 = Started()
            form.SaveLog.Checked = True
            form.Usesoundalert.Checked = True
            ' RunEnded is a non-public instance method, so reflection calls it with the end
            ' message and True; with logging and sound on, it must return without throwing.
            GetType(Form1).GetMethod("RunEnded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {"Finished", True})
        End Using
        Assert.EndsWith(" Finished", File.ReadAllLines(log).Single())
        File.Delete(log)
        ' Checks that the Finish sound starts with the four-byte RIFF header used by WAV files.
        Using wav As Stream = PDF_STOP_COPY.My.Resources.Finish
            Dim head(3) As Byte
            wav.Read(head, 0, 4)
            Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(head))
        End Using
    End Sub

    ''' <summary>
    ''' Minimizing needs a window manager, which the test display lacks: the tray was checked by
    ''' hand.
    ''' </summary>
    <Fact>
    Public Sub The_tray_icon_gets_the_form_icon_and_Exit_closes_the_window()
        Dim form As Form1 = Started()
        Assert.Same(form.Icon, form.TrayIcon.Icon)
        ' No Using block here, because Exit disposes the form itself.
        form.BtnExitApplication.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
