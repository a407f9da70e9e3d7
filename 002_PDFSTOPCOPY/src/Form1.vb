Imports StopCopyDLL
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.DateTime
Imports StopCopy

Imports System.Drawing


Imports iTextSharp.text.xml

Imports StopCopyDLL.STP
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListOfPageToProtect As Global.PDF_STOP_COPY.TcheckedListBox
    Friend WithEvents CheckStopProcess As System.Windows.Forms.CheckBox
    Friend WithEvents RunProtectedFile_ As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents Check_loadPage As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents BtnAddwatermark As Global.PDF_STOP_COPY.TButton
    Friend WithEvents BtnRemoveWatermark As Global.PDF_STOP_COPY.TButton
    Friend WithEvents PicWatermark As System.Windows.Forms.PictureBox
    Friend WithEvents StExtractwithwatermark As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents SaveWaterMark As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents ListViewMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartMergeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomPagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Fast_merge As Global.PDF_STOP_COPY.TRadioButton
    Friend WithEvents Full_Merge As Global.PDF_STOP_COPY.TRadioButton
    Friend WithEvents LabelStatus_ As System.Windows.Forms.Label
    Friend WithEvents ListPagesMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CheckALLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncheckALLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarX1 As Global.PDF_STOP_COPY.ProgressBarX
    Friend WithEvents ProgressBarX2 As Global.PDF_STOP_COPY.ProgressBarX
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RunMergedFile_ As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents ComBoImageType As Global.PDF_STOP_COPY.TComboBox22
    Friend WithEvents BtnAddwatermarktomerge_ As Global.PDF_STOP_COPY.TButton
    Friend WithEvents UpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btnremovewatermark_ As Global.PDF_STOP_COPY.TButton
    Friend WithEvents TGroupBox3 As Global.PDF_STOP_COPY.TGroupBox
    Friend WithEvents Minimizetosystray As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents CheckForUpdate As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents RegisterShellExt As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents SaveLog As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents SaveImageAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Saveusedpasswords As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents TButton5 As Global.PDF_STOP_COPY.TButton
    Friend WithEvents AddWatermarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveWatermarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckALLToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnckeckAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnStopprocess_ As Global.PDF_STOP_COPY.TButton
    Friend WithEvents Usesoundalert As Global.PDF_STOP_COPY.TCheckbox
    Friend WithEvents Use_black_white As Global.PDF_STOP_COPY.TCheckbox

    Private DirToExtractPicture As String
    Private DirToOutput_ProtectedPdf As String
    Private DirToOutput_MergedPdf As String
    Private OpenPdfDialog As New OpenFileDialog
    Private Dir_To_Extract_Pages As String
    Private Dir_To_Extract_ListProtected_Page As String
    Private ProtectedPdf As String
    Private Dir_To_Extract_Merged As String
    ''' <summary>
    ''' Shared, so one value serves every Form1 instance and outlives any single form. Setting it
    ''' from one form changes it for all of them.
    ''' </summary>
    Public Shared watermarkDirectory As String


    ''' <summary>
    ''' Dim at class level makes these fields Private, and each form gets its own instances.
    ''' </summary>
    Dim STP As New STP
    Dim pdfSettings As New Pdf_Settings
    Dim ProtectPDF As New Protect_PDF
    Public PageCount As Integer
    ''' <summary>
    ''' Stays Nothing until a worker thread is assigned, so any code that reads it must allow for
    ''' that.
    ''' </summary>
    Dim MyThread As Threading.Thread

    ''' <summary>
    ''' Watermarking starts off, and no image path is set until one is chosen.
    ''' </summary>
    Public Setwatermark As Boolean = False
    Public watermarkImagePath As String = Nothing

    Public RegistrationStatus As String

    ''' <summary>
    ''' Also Shared, so the same bitmap is seen by every Form1 instance and its lifetime is not tied
    ''' to any one form.
    ''' </summary>
    Public Shared WaterMarkFor_merge As System.Drawing.Bitmap

    ''' <summary>
    ''' Set by watermarkForm: the pages that get the watermark, whether it goes under the text,
    ''' and its place (the index in that dialog's position list).
    ''' </summary>
    Public ListOfpageWatermark As New List(Of Integer)
    Public WatermarkPosition As Boolean
    Public XpointLocation As Integer
    ''' <summary>
    ''' Set by WaterMarkFormToMerge: whether the merge watermark fills the page, its place, whether
    ''' it goes under the text, and whether a merge watermark is set at all.
    ''' </summary>
    Public DockImage As Boolean
    Public XpointLocation_ As Integer
    Public WatermarkPosition_ As Boolean
    Public SetWatermarkTo_Merge As Boolean = False

#Region "Variables for zooming"

    Private Zoom_ As Boolean = False
    ''' <summary>
    ''' WithEvents lets handlers bind to this menu with Handles clauses. It is created with the
    ''' form's fields, not by InitializeComponent.
    ''' </summary>
    Private WithEvents ContextMenu_ As New ContextMenuStrip
    Dim _originalSize As New Size
    ''' <summary>
    ''' 1.0F means unscaled. _originalSize starts as an empty Size (0 by 0) until it is set.
    ''' </summary>
    Dim _scale As Single = 1.0F
    Dim _scaleDelta As Single = 0.0005F
    Dim Offset As Point
    ''' <summary>
    ''' The Filter string is description|pattern, so only .pdf files are listed. With Multiselect
    ''' on, FileNames returns every chosen path, while FileName holds only the first.
    ''' </summary>
    Dim dlg As OpenFileDialog = New OpenFileDialog() With {.Filter = "PDF Files |*.pdf", .Multiselect = True}
    Dim Ch As Integer = 0
    Dim FolderDlg As New FolderBrowserDialog()
    Dim OpgPdf As New OpenFileDialog()
    Dim visibleWait As Boolean = False

#End Region

    ''' <summary>
    ''' Field initializers such as the STP, Pdf_Settings and dialog instances run before this body.
    ''' Every WithEvents control field is still Nothing until InitializeComponent returns, so any
    ''' setup that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetupStopCopy()
    End Sub

    ''' <summary>
    ''' Called when a protect or merge run ends (finished, stopped or failed): with "Save log file"
    ''' on, a dated line goes into the log file beside the program; with "Use sound alert" on, a
    ''' finished run plays the resource Finish.
    ''' </summary>
    Private Sub RunEnded(ByVal status As String, ByVal finished As Boolean)
        If SaveLog.Checked Then
            IO.File.AppendAllText(IO.Path.Combine(Application.StartupPath, "PDFSTOPCOPY.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & status & vbCrLf)
        End If
        If finished AndAlso Usesoundalert.Checked Then
            ' No sound device must not break the run.
            Try
                My.Computer.Audio.Play(My.Resources.Finish, AudioPlayMode.Background)
            Catch ex As Exception
            End Try
        End If
    End Sub

#Region "Merge PDF"

    ''' <summary>
    ''' Set by Stop process: the merge stops after the file in hand.
    ''' </summary>
    Private StopMerge As Boolean

    Private Sub BtnSelectFileTomerge_Click(sender As Object, e As EventArgs) Handles BtnSelectFileTomerge.Click, ToolStripMenuItem2.Click
        If dlg.ShowDialog() = DialogResult.OK Then
            For Each file As String In dlg.FileNames
                AddFileTo_merge(file, Nothing)
            Next
        End If
    End Sub

    Private Sub BtnSelectPdf_Directory_Click(sender As Object, e As EventArgs) Handles BtnSelectPdf_Directory.Click, ToolStripMenuItem1.Click
        If FolderDlg.ShowDialog() = DialogResult.OK Then AddFolderTo_merge(FolderDlg.SelectedPath)
    End Sub

    ''' <summary>
    ''' Adds every PDF of the folder, by name, and of its subfolders with "Search In subfolders".
    ''' </summary>
    Friend Sub AddFolderTo_merge(ByVal folder As String)
        TxtFile_To_merge_Directory.Text = folder
        Dim files As String() = IO.Directory.GetFiles(folder, "*.pdf", If(Checkbox_Search_In_subfolders.Checked, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
        Array.Sort(files)
        For Each file As String In files
            AddFileTo_merge(file, Nothing)
        Next
    End Sub

    ''' <summary>
    ''' Adds a checked row for the PDF: N, File Path, Encrypted, Password, Status, Pages, Progress %.
    ''' A PDF that can't be opened without a password asks for it when none is given; a file that
    ''' can't be read says so in its Status.
    ''' </summary>
    Friend Sub AddFileTo_merge(ByVal file As String, ByVal password As String)
        Dim row As ListViewItem = ListOffileTo_merge.Items.Add(CStr(ListOffileTo_merge.Items.Count + 1))
        row.SubItems.AddRange({file, "", "", "", "", ""})
        row.Checked = True
        Try
            Dim reader As PdfReader
            Try
                reader = pdfSettings.OpenPdf(file, password)
            Catch ex As BadPasswordException When password Is Nothing
                row.SubItems(2).Text = "Yes"
                password = InputBox("Password of " & IO.Path.GetFileName(file) & " :", "Password needed")
                reader = pdfSettings.OpenPdf(file, password)
            End Try
            row.SubItems(2).Text = If(reader.IsEncrypted(), "Yes", "No")
            row.SubItems(3).Text = password
            row.SubItems(5).Text = CStr(reader.NumberOfPages)
            reader.Close()
            row.SubItems(4).Text = "Ready"
        Catch ex As Exception
            row.SubItems(4).Text = "Can't read: " & ex.Message
        End Try
    End Sub

    Private Sub BtnDeleteFile_Click(sender As Object, e As EventArgs) Handles BtnDeleteFile.Click, ToolStripMenuItem4.Click
        For Each row As ListViewItem In ListOffileTo_merge.SelectedItems.Cast(Of ListViewItem).ToList()
            row.Remove()
        Next
        NumberMergeList()
    End Sub

    Private Sub BtnClearList_Click(sender As Object, e As EventArgs) Handles BtnClearList.Click, ToolStripMenuItem3.Click
        ListOffileTo_merge.Items.Clear()
    End Sub

    Private Sub UpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpToolStripMenuItem.Click
        MoveMergeRow(-1)
    End Sub

    Private Sub DownToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownToolStripMenuItem.Click
        MoveMergeRow(1)
    End Sub

    ''' <summary>
    ''' Moves the selected row one place up (-1) or down (1).
    ''' </summary>
    Private Sub MoveMergeRow(ByVal offset As Integer)
        If ListOffileTo_merge.SelectedItems.Count = 0 Then Return
        Dim row As ListViewItem = ListOffileTo_merge.SelectedItems(0)
        Dim index As Integer = row.Index + offset
        If index < 0 OrElse index >= ListOffileTo_merge.Items.Count Then Return
        row.Remove()
        ListOffileTo_merge.Items.Insert(index, row)
        row.Selected = True
        NumberMergeList()
    End Sub

    ''' <summary>
    ''' N follows the list's order.
    ''' </summary>
    Private Sub NumberMergeList()
        For Each row As ListViewItem In ListOffileTo_merge.Items
            row.Text = CStr(row.Index + 1)
        Next
    End Sub

    Private Sub CheckALLToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CheckALLToolStripMenuItem1.Click
        For Each row As ListViewItem In ListOffileTo_merge.Items
            row.Checked = True
        Next
    End Sub

    Private Sub UnckeckAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnckeckAllToolStripMenuItem.Click
        For Each row As ListViewItem In ListOffileTo_merge.Items
            row.Checked = False
        Next
    End Sub

    Private Sub BtnOutputDirectory_Tomerge_Click(sender As Object, e As EventArgs) Handles BtnOutputDirectory_Tomerge.Click
        If FolderDlg.ShowDialog() = DialogResult.OK Then Txt_Output_Directory_To_Merge.Text = FolderDlg.SelectedPath
    End Sub

    ''' <summary>
    ''' The merge output folder follows the one set in SETTINGS.
    ''' </summary>
    Private Sub txt_MergeOutputdirectory_TextChanged(sender As Object, e As EventArgs) Handles txt_MergeOutputdirectory.TextChanged
        Txt_Output_Directory_To_Merge.Text = txt_MergeOutputdirectory.Text
    End Sub

    ''' <summary>
    ''' Merges the checked rows, in the list's order, into one PDF in the output folder, on a
    ''' worker thread, with the SETTINGS merge choices, this tab's passwords and the watermark.
    ''' </summary>
    Private Sub BtnStartMerge_Click(sender As Object, e As EventArgs) Handles BtnStartMerge.Click, StartMergeToolStripMenuItem.Click
        If MyThread IsNot Nothing AndAlso MyThread.IsAlive Then Return
        Dim rows As List(Of ListViewItem) = ListOffileTo_merge.Items.Cast(Of ListViewItem).Where(Function(r) r.Checked).ToList()
        If rows.Count = 0 Then
            MsgBox("Please check the files to merge.", MsgBoxStyle.Exclamation, "Error")
            Return
        End If
        If Not IO.Directory.Exists(Txt_Output_Directory_To_Merge.Text) Then
            MsgBox("Please select the output folder.", MsgBoxStyle.Exclamation, "Error")
            Return
        End If
        Dim outputFile As String = IO.Path.Combine(Txt_Output_Directory_To_Merge.Text, "Merged_" & Now.ToString("yyyyMMdd_HHmmss") & ".pdf")
        Dim ownerPassword As String = If(Checkbox_UsePass_ToMerge.Checked, TxtOwnerPass_ToMerge.Text, "")
        Dim userPassword As String = If(Checkbox_UsePass_ToMerge.Checked, TxtUserPass_ToMerge.Text, "")
        ProtectPDF.OpenMerge(outputFile, Not Full_Merge.Checked, MergeCompression.Checked, MergePrinting.Checked, MergeSnapshot.Checked, MergeModify.Checked, ownerPassword, userPassword,
                             If(SetWatermarkTo_Merge, WaterMarkFor_merge, Nothing), DockImage, XpointLocation_, WatermarkPosition_)
        If Checkbox_UsePass_ToMerge.Checked AndAlso Saveusedpasswords.Checked Then STP.SavePass(outputFile, ownerPassword, userPassword)

        Dim files As List(Of String) = rows.Select(Function(r) r.SubItems(1).Text).ToList()
        Dim passwords As List(Of String) = rows.Select(Function(r) r.SubItems(3).Text).ToList()
        Dim runFile As Boolean = RunMergedFile_.Checked OrElse MergeRunFile.Checked
        For Each row As ListViewItem In rows
            row.SubItems(4).Text = "Waiting"
            row.SubItems(6).Text = "0"
        Next
        StopMerge = False
        ProgressBarX2.Value = 0
        XVisualTabControl1.percentage = 0
        XVisualTabControl1.SetWaiting = True
        MyThread = New Threading.Thread(Sub() MergeFiles(rows, files, passwords, outputFile, runFile)) With {.IsBackground = True}
        MyThread.Start()
    End Sub

    ''' <summary>
    ''' The merge's worker: each file in turn, its row's Status and Progress % following it, then
    ''' the whole in ProgressBarX2, LabelStatus_ and the waiting box. A file that fails says so in
    ''' its Status and the others go on.
    ''' </summary>
    Private Sub MergeFiles(ByVal rows As List(Of ListViewItem), ByVal files As List(Of String), ByVal passwords As List(Of String), ByVal outputFile As String, ByVal runFile As Boolean)
        Dim status As String
        Dim finished As Boolean = False
        Dim merged As Integer = 0
        Try
            For i As Integer = 0 To rows.Count - 1
                Dim n As Integer = i
                Dim row As ListViewItem = rows(n)
                Me.Invoke(Sub()
                              row.SubItems(4).Text = "Merging"
                              LabelStatus_.Text = "Merging " & (n + 1) & "/" & rows.Count & " : " & IO.Path.GetFileName(files(n))
                          End Sub)
                Try
                    ProtectPDF.AddToMerge(files(n), passwords(n), Sub(p) Me.Invoke(Sub() row.SubItems(6).Text = CStr(p)))
                    merged += 1
                    Me.Invoke(Sub() row.SubItems(4).Text = "Merged")
                Catch ex As Exception
                    Me.Invoke(Sub() row.SubItems(4).Text = "Error: " & ex.Message)
                End Try
                Me.Invoke(Sub()
                              ProgressBarX2.Value = (n + 1) * 100 \ rows.Count
                              XVisualTabControl1.percentage = ProgressBarX2.Value
                          End Sub)
                If StopMerge Then Exit For
            Next
            ProtectPDF.CloseMerge()
            finished = Not StopMerge
            status = If(StopMerge, "Merge stopped: ", "Merge finished: ") & merged & " of " & rows.Count & " files merged into " & outputFile
        Catch ex As Exception
            status = "Merge failed: " & ex.Message
            runFile = False
        End Try
        Me.Invoke(Sub()
                      LabelStatus_.Text = status
                      XVisualTabControl1.SetWaiting = False
                      RunEnded(status, finished)
                      If runFile Then
                          Try
                              Process.Start(outputFile)
                          Catch ex As Exception
                              MsgBox("The merged file can't be opened: " & ex.Message, MsgBoxStyle.Exclamation, "Err")
                          End Try
                      End If
                  End Sub)
    End Sub

    Private Sub BtnStopprocess__Click(sender As Object, e As EventArgs) Handles BtnStopprocess_.Click
        StopMerge = True
    End Sub

    Private Sub BtnAddwatermarktomerge__Click(sender As Object, e As EventArgs) Handles BtnAddwatermarktomerge_.Click, AddWatermarkToolStripMenuItem.Click
        WaterMarkFormToMerge.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the merge watermark, as WaterMarkFormToMerge's remove button does.
    ''' </summary>
    Private Sub Btnremovewatermark__Click(sender As Object, e As EventArgs) Handles Btnremovewatermark_.Click, RemoveWatermarkToolStripMenuItem.Click
        WaterMarkFor_merge = Nothing
        SetWatermarkTo_Merge = False
    End Sub

    ''' <summary>
    ''' Click comes before the toggle, so Checked still holds the old value.
    ''' </summary>
    Private Sub Checkbox_UsePass_ToMerge_Click(sender As Object, e As EventArgs) Handles Checkbox_UsePass_ToMerge.Click
        TxtOwnerPass_ToMerge.Enabled = Not Checkbox_UsePass_ToMerge.Checked
        TxtUserPass_ToMerge.Enabled = Not Checkbox_UsePass_ToMerge.Checked
    End Sub

    Private Sub Checkbox_HidePass_ToMerge_Click(sender As Object, e As EventArgs) Handles Checkbox_HidePass_ToMerge.Click
        TxtOwnerPass_ToMerge.UseSystemPasswordChar = Not Checkbox_HidePass_ToMerge.Checked
        TxtUserPass_ToMerge.UseSystemPasswordChar = Not Checkbox_HidePass_ToMerge.Checked
    End Sub

#End Region

#Region "Stop Copy"

    ''' <summary>
    ''' Stop Copy tab setup: the zoom buttons' images, and the preview scrolls when zoomed.
    ''' </summary>
    Private Sub SetupStopCopy()
        TButton3.Image = My.Resources.BlueZoomIn
        TButton2.Image = My.Resources.RedX
        Panel1.AutoScroll = True
        Pic_Page.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    Private Sub BtnSelectPdfToStop_Click(sender As Object, e As EventArgs) Handles BtnSelectPdfToStop.Click
        OpgPdf.Filter = "PDF Files |*.pdf"
        If OpgPdf.ShowDialog() = DialogResult.OK Then
            TxtNeededPassword.Text = ""
            LblNeededPass.Visible = False
            TxtNeededPassword.Visible = False
            LoadPdfToStop(OpgPdf.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Shows the PDF and lists its pages, all checked, item i being page i. A PDF that needs a
    ''' password shows the password box: Enter there loads it again with the password typed.
    ''' </summary>
    Friend Sub LoadPdfToStop(ByVal file As String)
        TxtPDF_ToStop.Text = file
        PageCount = 0
        ListOfPageToProtect.Items.Clear()
        ListOfPageToProtect.Items.Add("List of pages", True)
        Pic_Page.Image = Nothing
        Dim reader As PdfReader
        Try
            reader = pdfSettings.OpenPdf(file, TxtNeededPassword.Text)
        Catch ex As BadPasswordException
            LblNeededPass.Visible = True
            TxtNeededPassword.Visible = True
            If TxtNeededPassword.Text = "" Then
                MsgBox("This PDF is protected by a password." & vbCrLf & "Type it in the box ""Enter the password"" and press Enter.", MsgBoxStyle.Information, "Info")
            Else
                MsgBox("Wrong password.", MsgBoxStyle.Exclamation, "Err")
            End If
            Exit Sub
        Catch ex As Exception
            TxtPDF_ToStop.Text = ""
            MsgBox("This file is not a valid PDF." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Err")
            Exit Sub
        End Try
        PageCount = reader.NumberOfPages
        reader.Close()
        ' No repaint while the items go in: under Mono a repaint there (TcheckedListBox.OnDrawItem
        ' checks item 0) can leave the item being added unchecked.
        ListOfPageToProtect.BeginUpdate()
        For i As Integer = 1 To PageCount
            ListOfPageToProtect.Items.Add("Page " & i, True)
        Next
        ListOfPageToProtect.EndUpdate()
        If PageCount > 0 Then ListOfPageToProtect.SelectedIndex = 1
    End Sub

    Private Sub TxtNeededPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNeededPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            LoadPdfToStop(TxtPDF_ToStop.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen page, drawn by Ghostscript, unless "Don't load pages" is checked; the
    ''' watermark shows over the pages it is set for.
    ''' </summary>
    Private Sub ListOfPageToProtect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListOfPageToProtect.SelectedIndexChanged
        Dim page As Integer = ListOfPageToProtect.SelectedIndex
        PicWatermark.Visible = Setwatermark AndAlso ListOfpageWatermark.Contains(page)
        If page < 1 OrElse Check_loadPage.Checked Then Exit Sub
        Dim img As String = IO.Path.Combine(Dir_To_Extract_Pages, "Page.png")
        If Not STP.PageToImage(TxtPDF_ToStop.Text, TxtNeededPassword.Text, page, img, "png16m", 96) Then Exit Sub
        Using src As System.Drawing.Image = System.Drawing.Image.FromFile(img)
            Pic_Page.Image = New System.Drawing.Bitmap(src)
        End Using
        If Not Zoom_ Then Pic_Page.Height = Pic_Page.Width * Pic_Page.Image.Height \ Pic_Page.Image.Width
    End Sub

    ''' <summary>
    ''' Zoom on: the mouse wheel over the page then scales it.
    ''' </summary>
    Private Sub TButton3_Click(sender As Object, e As EventArgs) Handles TButton3.Click
        If Zoom_ Then Exit Sub
        Zoom_ = True
        _originalSize = Pic_Page.Size
        _scale = 1.0F
    End Sub

    ''' <summary>
    ''' Zoom off: the page goes back to its original size.
    ''' </summary>
    Private Sub TButton2_Click(sender As Object, e As EventArgs) Handles TButton2.Click
        If Not Zoom_ Then Exit Sub
        Zoom_ = False
        _scale = 1.0F
        Pic_Page.Size = _originalSize
    End Sub

    ''' <summary>
    ''' While zooming, each wheel unit scales the page by _scaleDelta (a notch of 120 by 6 %).
    ''' </summary>
    Private Sub Pic_Page_MouseWheel(sender As Object, e As MouseEventArgs) Handles Pic_Page.MouseWheel
        If Not Zoom_ Then Exit Sub
        _scale = Math.Max(0.1F, _scale + e.Delta * _scaleDelta)
        Pic_Page.Size = New Size(CInt(_originalSize.Width * _scale), CInt(_originalSize.Height * _scale))
    End Sub

    ''' <summary>
    ''' The wheel goes to the focused control: while zooming, the page takes the focus under the
    ''' mouse.
    ''' </summary>
    Private Sub Pic_Page_MouseEnter(sender As Object, e As EventArgs) Handles Pic_Page.MouseEnter
        If Zoom_ Then Pic_Page.Focus()
    End Sub

    Private Sub CheckALLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckALLToolStripMenuItem.Click
        For i As Integer = 1 To ListOfPageToProtect.Items.Count - 1
            ListOfPageToProtect.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub UncheckALLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UncheckALLToolStripMenuItem.Click
        For i As Integer = 1 To ListOfPageToProtect.Items.Count - 1
            ListOfPageToProtect.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub SaveImageAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveImageAsToolStripMenuItem.Click
        If Pic_Page.Image Is Nothing Then
            MsgBox("No page is shown.", MsgBoxStyle.Exclamation, "Info")
            Exit Sub
        End If
        Using saveDlg As New SaveFileDialog With {.Filter = "PNG|*.png|JPEG|*.jpg|BMP|*.bmp", .FileName = "Page_" & ListOfPageToProtect.SelectedIndex}
            If saveDlg.ShowDialog() = DialogResult.OK Then SavePageImage(saveDlg.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Saves the page shown, as JPEG or BMP by the file's extension, else as PNG.
    ''' </summary>
    Friend Sub SavePageImage(ByVal file As String)
        Select Case IO.Path.GetExtension(file).ToUpper
            Case ".JPG", ".JPEG"
                Pic_Page.Image.Save(file, Imaging.ImageFormat.Jpeg)
            Case ".BMP"
                Pic_Page.Image.Save(file, Imaging.ImageFormat.Bmp)
            Case Else
                Pic_Page.Image.Save(file, Imaging.ImageFormat.Png)
        End Select
    End Sub

    ''' <summary>
    ''' Starts the protect run on MyThread with the SETTINGS tab's choices, read here: each checked
    ''' page is drawn to an image by Ghostscript, watermarked where set, and the images make the
    ''' new PDF in the Stop Copy output directory.
    ''' </summary>
    Private Sub BtnProtectPdf_Click(sender As Object, e As EventArgs) Handles BtnProtectPdf.Click
        Dim file As String = TxtPDF_ToStop.Text
        Dim password As String = TxtNeededPassword.Text
        If Not IO.File.Exists(file) Then
            MsgBox("Please select a PDF file.", MsgBoxStyle.Exclamation, "Info")
            Exit Sub
        End If
        Try
            pdfSettings.OpenPdf(file, password).Close()
        Catch ex As Exception
            MsgBox("The PDF can't be opened: check its password." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Err")
            Exit Sub
        End Try
        Dim pages As New List(Of Integer)
        For i As Integer = 1 To ListOfPageToProtect.Items.Count - 1
            If ListOfPageToProtect.GetItemChecked(i) Then pages.Add(i)
        Next
        If pages.Count = 0 Then
            MsgBox("Please check the pages to protect.", MsgBoxStyle.Exclamation, "Info")
            Exit Sub
        End If

        Dim dpi As Integer = If(StLargeSize.Checked, 300, If(StMediumSize.Checked, 150, 100))
        Dim device As String = If(Use_black_white.Checked, "pngmono", If(StGray.Checked, "pnggray", "png16m"))
        Dim usePass As Boolean = Checkbox_UsePass_ToStop.Checked
        Dim owner As String = If(usePass, TxtOwnerPass_ToStop.Text, "")
        Dim user As String = If(usePass, TxtUserPass_ToStop.Text, "")
        Dim savePass As Boolean = Saveusedpasswords.Checked AndAlso usePass
        Dim stopPrinting As Boolean = StPrinting.Checked, stopCopy As Boolean = StSnapshot.Checked
        Dim stopModify As Boolean = StModify.Checked, compression As Boolean = StCompression.Checked
        ' The watermark as the preview shows it: its image, and its place as fractions of the page.
        Dim mark As System.Drawing.Bitmap = Nothing
        Dim place As System.Drawing.RectangleF
        Dim markPages As New List(Of Integer)(ListOfpageWatermark)
        Dim underText As Boolean = WatermarkPosition
        If Setwatermark AndAlso PicWatermark.Image IsNot Nothing Then
            mark = New System.Drawing.Bitmap(PicWatermark.Image)
            place = New System.Drawing.RectangleF(PicWatermark.Left / Pic_Page.Width, PicWatermark.Top / Pic_Page.Height, PicWatermark.Width / Pic_Page.Width, PicWatermark.Height / Pic_Page.Height)
        End If
        ' Extracted images: Images Type names the Ghostscript device; the copies with the watermark
        ' are saved by GDI+, which writes no PSD (PNG then).
        Dim extractOriginal As Boolean = StExtractOriginal.Checked
        Dim extractMarked As Boolean = StExtractwithwatermark.Checked
        Dim extractDir As String = Nothing
        If extractOriginal OrElse extractMarked Then extractDir = IO.Path.Combine(DirToExtractPicture, IO.Path.GetFileNameWithoutExtension(file))
        Dim extDevice As String = "png16m", ext As String = ".png", format As Imaging.ImageFormat = Imaging.ImageFormat.Png
        Select Case ComBoImageType.Text
            Case "JPEG" : extDevice = "jpeg" : ext = ".jpg" : format = Imaging.ImageFormat.Jpeg
            Case "BMP" : extDevice = "bmp16m" : ext = ".bmp" : format = Imaging.ImageFormat.Bmp
            Case "TIFF" : extDevice = "tiff24nc" : ext = ".tif" : format = Imaging.ImageFormat.Tiff
            Case "PSD" : extDevice = "psdrgb" : ext = ".psd"
            Case "ALPHA" : extDevice = "pngalpha"
        End Select
        Dim markedExt As String = If(format Is Imaging.ImageFormat.Png, ".png", ext)
        Dim outDir As String = txt_StOutputDirectory.Text
        ProtectedPdf = IO.Path.Combine(outDir, IO.Path.GetFileNameWithoutExtension(file) & "_protected.pdf")
        Dim output As String = ProtectedPdf

        CheckStopProcess.Checked = False
        BtnProtectPdf.Enabled = False
        BtnStopProcess.Enabled = True
        ProgressBarX1.Value = 0
        XVisualTabControl1.percentage = 0
        XVisualTabControl1.SetWaiting = True
        LblStStatus.Text = "Protecting " & IO.Path.GetFileName(file)

        MyThread = New Threading.Thread(
            Sub()
                Dim status As String
                Dim done As Integer = 0
                Dim ok As Boolean = False
                Try
                    IO.Directory.CreateDirectory(outDir)
                    Dim reader As PdfReader = pdfSettings.OpenPdf(file, password)
                    Dim images As New List(Of String)
                    Dim sizes As New List(Of iTextSharp.text.Rectangle)
                    For Each page As Integer In pages
                        Dim img As String = IO.Path.Combine(Dir_To_Extract_ListProtected_Page, "Page_" & page & ".png")
                        If Not STP.PageToImage(file, password, page, img, device, dpi) Then Throw New Exception("Ghostscript could not draw page " & page & ".")
                        If mark IsNot Nothing AndAlso markPages.Contains(page) Then
                            Dim marked As System.Drawing.Bitmap
                            Using src As System.Drawing.Image = System.Drawing.Image.FromFile(img)
                                marked = STP.AddWatermark(src, mark, place, underText)
                            End Using
                            marked.Save(img, Imaging.ImageFormat.Png)
                            marked.Dispose()
                        End If
                        If extractOriginal Then STP.PageToImage(file, password, page, IO.Path.Combine(extractDir, "Page_" & page & ext), extDevice, dpi)
                        If extractMarked Then
                            IO.Directory.CreateDirectory(extractDir)
                            Using src As System.Drawing.Image = System.Drawing.Image.FromFile(img)
                                src.Save(IO.Path.Combine(extractDir, "Page_" & page & "_watermark" & markedExt), format)
                            End Using
                        End If
                        images.Add(img)
                        sizes.Add(reader.GetPageSizeWithRotation(page))
                        done += 1
                        Me.Invoke(Sub()
                                      ProgressBarX1.Value = done * 100 \ pages.Count
                                      XVisualTabControl1.percentage = ProgressBarX1.Value
                                      LblStStatus.Text = "Page " & done & " of " & pages.Count & " protected"
                                  End Sub)
                        ' Stop process: the run ends after the page in hand.
                        If CBool(Me.Invoke(Function() CheckStopProcess.Checked)) Then Exit For
                    Next
                    reader.Close()
                    ProtectPDF.ImagesToPdf(images, sizes, output, owner, user, stopPrinting, stopCopy, stopModify, compression)
                    If savePass Then STP.SavePass(output, owner, user)
                    ok = True
                    status = If(done < pages.Count, "Stopped after " & done & " of " & pages.Count & " pages: ", "Finished: ") & output
                Catch ex As Exception
                    status = "Failed: " & ex.Message
                End Try
                Me.Invoke(Sub() EndProtect(status, ok, ok AndAlso done = pages.Count, output))
            End Sub) With {.IsBackground = True}
        MyThread.Start()
    End Sub

    ''' <summary>
    ''' Ends a protect run on the form's thread: shows its status, gives the buttons back and,
    ''' with "Run Protected File", opens the result with the system's viewer.
    ''' </summary>
    Private Sub EndProtect(ByVal status As String, ByVal ok As Boolean, ByVal finished As Boolean, ByVal output As String)
        XVisualTabControl1.SetWaiting = False
        BtnProtectPdf.Enabled = True
        BtnStopProcess.Enabled = False
        LblStStatus.Text = status
        RunEnded(status, finished)
        If Not ok Then
            MsgBox(status, MsgBoxStyle.Exclamation, "Err")
        ElseIf RunProtectedFile_.Checked OrElse StRunFile.Checked Then
            Try
                Process.Start(output)
            Catch ex As Exception
                MsgBox("The protected file can't be opened: " & ex.Message, MsgBoxStyle.Exclamation, "Err")
            End Try
        End If
    End Sub

    Private Sub BtnStopProcess_Click(sender As Object, e As EventArgs) Handles BtnStopProcess.Click
        CheckStopProcess.Checked = True
        LblStStatus.Text = "Stopping after the page in hand"
    End Sub

    ''' <summary>
    ''' Click comes before the toggle: Checked is the old value.
    ''' </summary>
    Private Sub Checkbox_UsePass_ToStop_Click(sender As Object, e As EventArgs) Handles Checkbox_UsePass_ToStop.Click
        TxtOwnerPass_ToStop.Enabled = Not Checkbox_UsePass_ToStop.Checked
        TxtUserPass_ToStop.Enabled = Not Checkbox_UsePass_ToStop.Checked
    End Sub

    Private Sub Checkbox_HidePass_ToStop_Click(sender As Object, e As EventArgs) Handles Checkbox_HidePass_ToStop.Click
        TxtOwnerPass_ToStop.UseSystemPasswordChar = Not Checkbox_HidePass_ToStop.Checked
        TxtUserPass_ToStop.UseSystemPasswordChar = Not Checkbox_HidePass_ToStop.Checked
    End Sub

    ''' <summary>
    ''' Turning extraction on asks for the folder the images go into.
    ''' </summary>
    Private Sub StExtractOriginal_Click(sender As Object, e As EventArgs) Handles StExtractOriginal.Click
        If StExtractOriginal.Checked Then Exit Sub
        FolderDlg.SelectedPath = DirToExtractPicture
        If FolderDlg.ShowDialog() = DialogResult.OK Then DirToExtractPicture = FolderDlg.SelectedPath
    End Sub

    Private Sub BtnAddwatermark_Click(sender As Object, e As EventArgs) Handles BtnAddwatermark.Click
        If Not IO.File.Exists(TxtPDF_ToStop.Text) Then
            MsgBox("Please select a PDF file first.", MsgBoxStyle.Exclamation, "Info")
            Exit Sub
        End If
        Using dialog As New watermarkForm
            dialog.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Clears the watermark as watermarkForm's exit button does.
    ''' </summary>
    Private Sub BtnRemoveWatermark_Click(sender As Object, e As EventArgs) Handles BtnRemoveWatermark.Click
        PicWatermark.Image = Nothing
        ListOfpageWatermark.Clear()
        Setwatermark = False
        watermarkImagePath = Nothing
    End Sub

#End Region

#Region "SETTINGS"

    ''' <summary>
    ''' The settings file beside the program: one name=value line per setting, the name being
    ''' the SETTINGS control's own, plus the username line that registration rewrites.
    ''' </summary>
    Private ReadOnly Property ConfigFile As String
        Get
            Return IO.Path.Combine(Application.StartupPath, "Configuration.ini")
        End Get
    End Property

    ''' <summary>
    ''' Start: default folders made, saved settings put into the SETTINGS tab, licence state read.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim docs As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "PDF STOP COPY")
        Dim temp As String = IO.Path.Combine(IO.Path.GetTempPath(), "PDF STOP COPY")
        watermarkDirectory = IO.Path.Combine(Application.StartupPath, "watermark")
        DirToExtractPicture = IO.Path.Combine(docs, "Extracted images")
        DirToOutput_ProtectedPdf = IO.Path.Combine(docs, "Protected")
        DirToOutput_MergedPdf = IO.Path.Combine(docs, "Merged")
        Dir_To_Extract_Pages = IO.Path.Combine(temp, "Pages")
        Dir_To_Extract_ListProtected_Page = IO.Path.Combine(temp, "Protected pages")
        Dir_To_Extract_Merged = IO.Path.Combine(temp, "Merged pages")

        If Not IO.File.Exists(ConfigFile) Then
            IO.File.WriteAllText(ConfigFile, My.Resources.Configuration)
        End If
        For Each line As String In IO.File.ReadAllLines(ConfigFile)
            Dim found As Control() = TabPage3.Controls.Find(line.Split("="c)(0), True)
            Dim value As String = line.Substring(line.IndexOf("="c) + 1)
            If found.Length = 0 Then Continue For
            If TypeOf found(0) Is TCheckbox OrElse TypeOf found(0) Is TRadioButton Then
                CObj(found(0)).Checked = CBool(value)
            ElseIf found(0) Is ComBoImageType Then
                ComBoImageType.SelectedIndex = ComBoImageType.Items.IndexOf(value)
            ElseIf value <> "" Then
                found(0).Text = value
            End If
        Next
        If txt_StOutputDirectory.Text <> "" Then DirToOutput_ProtectedPdf = txt_StOutputDirectory.Text
        If txt_MergeOutputdirectory.Text <> "" Then DirToOutput_MergedPdf = txt_MergeOutputdirectory.Text

        For Each folder As String In {watermarkDirectory, DirToExtractPicture, DirToOutput_ProtectedPdf, DirToOutput_MergedPdf, Dir_To_Extract_Pages, Dir_To_Extract_ListProtected_Page, Dir_To_Extract_Merged}
            IO.Directory.CreateDirectory(folder)
        Next
        txt_StOutputDirectory.Text = DirToOutput_ProtectedPdf
        txt_MergeOutputdirectory.Text = DirToOutput_MergedPdf
        Txt_Output_Directory_To_Merge.Text = DirToOutput_MergedPdf

        TrayIcon.Icon = Me.Icon
        RegistrationForm.ShowLicenseState(Me)
    End Sub

    Private Sub TButton13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TButton13.Click
        If FolderDlg.ShowDialog() = DialogResult.OK Then
            DirToOutput_ProtectedPdf = FolderDlg.SelectedPath
            txt_StOutputDirectory.Text = DirToOutput_ProtectedPdf
        End If
    End Sub

    Private Sub TButton14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TButton14.Click
        If FolderDlg.ShowDialog() = DialogResult.OK Then
            DirToOutput_MergedPdf = FolderDlg.SelectedPath
            txt_MergeOutputdirectory.Text = DirToOutput_MergedPdf
        End If
    End Sub

    ''' <summary>
    ''' Writes each setting line of Configuration.ini from its control; other lines, such as
    ''' username, stay as they are.
    ''' </summary>
    Private Sub BtnSaveSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveSettings.Click
        If Not IO.File.Exists(ConfigFile) Then
            IO.File.WriteAllText(ConfigFile, My.Resources.Configuration)
        End If
        Dim lines As String() = IO.File.ReadAllLines(ConfigFile)
        For i As Integer = 0 To lines.Length - 1
            Dim found As Control() = TabPage3.Controls.Find(lines(i).Split("="c)(0), True)
            If found.Length = 0 Then Continue For
            If TypeOf found(0) Is TCheckbox OrElse TypeOf found(0) Is TRadioButton Then
                lines(i) = found(0).Name & "=" & CObj(found(0)).Checked.ToString()
            Else
                lines(i) = found(0).Name & "=" & found(0).Text
            End If
        Next
        IO.File.WriteAllLines(ConfigFile, lines)
        MsgBox("Settings saved", MsgBoxStyle.Information, "Info")
    End Sub

    Private Sub BtnLicenseKey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLicenseKey.Click
        Using registration As New RegistrationForm
            registration.ShowDialog()
        End Using
    End Sub

    Private Sub BtnAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAbout.Click
        MsgBox("PDF STOP COPY 1.0.0" & vbCrLf & RegistrationStatus, MsgBoxStyle.Information, "About")
    End Sub

    Private Sub BtnExitApplication_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExitApplication.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With "Minimize to system Tray" on, a minimized window hides; the tray icon brings it back.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If Minimizetosystray.Checked AndAlso WindowState = FormWindowState.Minimized Then
            Hide()
        End If
    End Sub

    Private Sub TrayIcon_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TrayIcon.DoubleClick
        ' The window is still minimized while it is shown again: Resize must not hide it then.
        RemoveHandler Resize, AddressOf Form1_Resize
        Show()
        WindowState = FormWindowState.Normal
        AddHandler Resize, AddressOf Form1_Resize
        Activate()
    End Sub

    Private Sub TButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TButton5.Click
        Using passwords As New FormDisplayPassword
            passwords.ShowDialog()
        End Using
    End Sub

#End Region

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws,
        ' so the window handle and child controls are still released.
        Try
            ' components stays Nothing when the designer added no component that needs it. The
            ' disposing flag is False when called from the finalizer, where other managed objects
            ' may already be finalized, so the container is only touched on an explicit Dispose
            ' call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
