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
    Friend WithEvents StarMergeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Private DircToOutput_MergedPdf As String
    Private OpenPdfDialog As New OpenFileDialog
    Private Dir_To_Extract_Pages As String
    Private Dir_To_Extract_ListProtected_Page As String
    Private ProtectedPdf As String
    Private Dir_To_Extract_Merged As String
    ''' <summary>
    ''' Shared, so one value serves every Form1 instance and outlives any single form. Setting it
    ''' from one form changes it for all of them.
    ''' </summary>
    Public Shared watermarkDirectoty As String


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
    Public SetWatermarkTo_Megre As Boolean = False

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
    End Sub

    ''' <summary>
    ''' Called when a protect or merge run ends (finished, stopped or failed): with "Save log file"
    ''' on, a dated line goes into the log file beside the program.
    ''' </summary>
    Private Sub RunEnded(ByVal status As String)
        If SaveLog.Checked Then
            IO.File.AppendAllText(IO.Path.Combine(Application.StartupPath, "PDFSTOPCOPY.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & status & vbCrLf)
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
            Try
                row.SubItems(2).Text = If(pdfSettings.IsEncrypted(file, password), "Yes", "No")
            Catch ex As BadPasswordException When password Is Nothing
                row.SubItems(2).Text = "Yes"
                password = InputBox("Password of " & IO.Path.GetFileName(file) & " :", "Password needed")
            End Try
            row.SubItems(3).Text = password
            row.SubItems(5).Text = CStr(pdfSettings.GetPageCount(file, password))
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

    Private Sub BtnOutputDirctory_Tomerge_Click(sender As Object, e As EventArgs) Handles BtnOutputDirctory_Tomerge.Click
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
    Private Sub BtnStarMerge_Click(sender As Object, e As EventArgs) Handles BtnStarMerge.Click, StarMergeToolStripMenuItem.Click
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
                             If(SetWatermarkTo_Megre, WaterMarkFor_merge, Nothing), DockImage, XpointLocation_, WatermarkPosition_)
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
            status = If(StopMerge, "Merge stopped: ", "Merge finished: ") & merged & " of " & rows.Count & " files merged into " & outputFile
            If runFile Then Process.Start(outputFile)
        Catch ex As Exception
            status = "Merge failed: " & ex.Message
        End Try
        Me.Invoke(Sub()
                      LabelStatus_.Text = status
                      XVisualTabControl1.SetWaiting = False
                      RunEnded(status)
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
        SetWatermarkTo_Megre = False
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
