Imports System.Text.RegularExpressions

Public Class FormDisplayPassword
    Private STP As New STP

    ''' <summary>
    ''' Initialize some components
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' The search dialog is built once and reused for every Search click.
        frm = New Form()
        With frm
            .StartPosition = FormStartPosition.CenterScreen
            .BackColor = Color.FromArgb(56, 52, 49)
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            .Text = "Search"
            .ShowIcon = False
            .ShowInTaskbar = False
            .Size = New Size(300, 135)
        End With
        themeX = New Theme()
        With themeX
            .Dock = DockStyle.Fill
            .Text = "Enter the word you want to search for"
            .Size = frm.Size
        End With
        txt = New TTextBox()
        With txt
            .Location = New Point(17, 30)
            .Size = New Size(250, 20)
            .ForeColor = Color.Black
            .TextAlign = HorizontalAlignment.Center
            .Font = New Font("Times New Roman", 9, FontStyle.Bold)
        End With
        btnSearchX = New TButton()
        With btnSearchX
            .Location = New Point(140, 55)
            .Size = New Size(60, 22)
            .Text = "Search"
            .BottomColor = Color.DodgerBlue
        End With
        CheckBoxx = New TCheckbox()
        With CheckBoxx
            .Location = New Point(17, 55)
            .Size = New Size(90, 15)
            .Text = "Ignore case"
            .BackColor = Color.FromArgb(56, 52, 49)
            .Checked = True
        End With
        btnCancel = New TButton()
        With btnCancel
            .Location = New Point(207, 55)
            .Size = New Size(60, 22)
            .Text = "Cancel"
            .TopColor = Color.Red
            .BottomColor = Color.Red
        End With

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub FormDisplayPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RichTxt_.AppendText(STP.Getpass())

        RichTxt_.BackColor = Color.FromArgb(40, 40, 40)
        RichTxt_.ForeColor = Color.White

        Dim i As Integer = 0

        For Each line As String In RichTxt_.Lines()

            ' i counts the lines containing lowercase "password", and indexes the matches of the
            ' same lowercase word across the whole text.
            If line.Contains("password") Then

                Dim matches As MatchCollection = Regex.Matches(RichTxt_.Text, "password")

                ' The selection starts six characters before the i-th match in
                ' the whole text. For example, a match at index 40 starts the red run at 34, and
                ' the run covers the line's length plus one.
                RichTxt_.SelectionStart = matches(i).Index - 6
                RichTxt_.SelectionLength = line.Length + 1
                RichTxt_.SelectionColor = Color.Red
                RichTxt_.SelectionFont = New Font("Times New Roman", 9, FontStyle.Bold)

                i = i + 1

            End If
        Next
    End Sub

    Friend WithEvents frm As Form
    Friend WithEvents themeX As Theme
    Friend WithEvents txt As TTextBox
    Dim WithEvents btnSearchX As TButton
    Friend WithEvents CheckBoxx As TCheckbox
    Friend WithEvents btnCancel As TButton

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        frm.Controls.Add(themeX)
        frm.Controls.Add(txt)
        frm.Controls.Add(CheckBoxx)
        frm.Controls.Add(btnSearchX)
        frm.Controls.Add(btnCancel)

        ' Handlers left by a dialog closed from its window are removed first, so each runs once.
        RemoveHandler btnSearchX.Click, AddressOf Search_Click
        RemoveHandler btnCancel.Click, AddressOf Cancel_Click
        AddHandler btnSearchX.Click, AddressOf Search_Click
        AddHandler btnCancel.Click, AddressOf Cancel_Click

        frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Cancel search and close modules
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Removing the handler stops the next Search click from attaching a second copy.
        RemoveHandler btnSearchX.Click, AddressOf Search_Click
        frm.Close()
    End Sub

    Private Sub Search_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim matchCount As Integer

        If IsNothing(txt.Text) = True Then
            Exit Sub
        End If

        ' Empty or whitespace-only input returns with no message and leaves the search dialog
        ' open.
        If String.IsNullOrWhiteSpace(txt.Text) = True Then
            Exit Sub
        End If

        Dim rgxOptions As RegexOptions = RegexOptions.IgnoreCase

        If CheckBoxx.CheckBoolean = False Then
            ' Replacing IgnoreCase with Compiled makes an unchecked "Ignore case" a case-sensitive
            ' search.
            rgxOptions = RegexOptions.Compiled
        End If

        matchCount = 0
        Dim counter As Integer = 0
        Do
            ' Regex.Escape makes the typed text match literally, so "." finds only a dot.
            Dim matches As MatchCollection = Regex.Matches(RichTxt_.Text, Regex.Escape(txt.Text), rgxOptions)
            ' Each pass colours the match with the pass's index, until every match is lime. With 5
            ' matches, 5 turn lime and "Found : 5" is shown.
            If counter < matches.Count Then
                RichTxt_.SelectionStart = matches(counter).Index
                RichTxt_.SelectionLength = txt.Text.Length
                RichTxt_.SelectionColor = Color.Lime
                RichTxt_.ScrollToCaret()
                RichTxt_.Select()
            End If
            counter = counter + 1
            matchCount = matches.Count
        Loop While counter < matchCount

        MsgBox("Found : " & matchCount, , "Search")

        ' AddHandler runs on every Search click, so removing the handler here keeps the next
        ' search from firing twice.
        RemoveHandler btnSearchX.Click, AddressOf Search_Click

        frm.Close()
    End Sub

    ''' <summary>
    ''' Save list as File
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSaveasfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveasfile.Click


        Dim SaveFileDialogX As New SaveFileDialog
        With SaveFileDialogX
            .Filter = "Text |*.txt"
            .FileName = "Processes.txt"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        End With

        If SaveFileDialogX.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The file is written as plain text, so passwords are stored unencrypted.
            IO.File.WriteAllText(SaveFileDialogX.FileName, RichTxt_.Text)

        End If
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        If (MessageBox.Show("Are you sure do you want to delete it?", "Clear", MessageBoxButtons.YesNo) = DialogResult.Yes) Then
            Dim Dest As String = StopCopyDLL.STP.PasswordsFile()
            ' If the file is missing, nothing is deleted and the list stays.
            If IO.File.Exists(Dest) Then
                Try
                    IO.File.Delete(Dest)
                    ' The list is cleared only after the delete succeeds. A failed delete leaves
                    ' it shown.
                    RichTxt_.Clear()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Err")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Close current module
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
End Class
