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
    ''' on, a dated line goes into the log file beside the program; with "Use sound alert" on, the
    ''' resource Finish plays.
    ''' </summary>
    Private Sub RunEnded(ByVal status As String)
        If SaveLog.Checked Then
            IO.File.AppendAllText(IO.Path.Combine(Application.StartupPath, "PDFSTOPCOPY.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & status & vbCrLf)
        End If
        If Usesoundalert.Checked Then
            ' No sound device must not break the run.
            Try
                My.Computer.Audio.Play(My.Resources.Finish, AudioPlayMode.Background)
            Catch ex As Exception
            End Try
        End If
    End Sub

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
        watermarkDirectoty = IO.Path.Combine(Application.StartupPath, "watermark")
        DirToExtractPicture = IO.Path.Combine(docs, "Extracted images")
        DirToOutput_ProtectedPdf = IO.Path.Combine(docs, "Protected")
        DircToOutput_MergedPdf = IO.Path.Combine(docs, "Merged")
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
        If txt_MergeOutputdirectory.Text <> "" Then DircToOutput_MergedPdf = txt_MergeOutputdirectory.Text

        For Each folder As String In {watermarkDirectoty, DirToExtractPicture, DirToOutput_ProtectedPdf, DircToOutput_MergedPdf, Dir_To_Extract_Pages, Dir_To_Extract_ListProtected_Page, Dir_To_Extract_Merged}
            IO.Directory.CreateDirectory(folder)
        Next
        txt_StOutputDirectory.Text = DirToOutput_ProtectedPdf
        txt_MergeOutputdirectory.Text = DircToOutput_MergedPdf
        Txt_Output_Directory_To_Merge.Text = DircToOutput_MergedPdf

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
            DircToOutput_MergedPdf = FolderDlg.SelectedPath
            txt_MergeOutputdirectory.Text = DircToOutput_MergedPdf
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
        Dim registration As New RegistrationForm
        registration.ShowDialog()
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
        Dim passwords As New FormDisplayPassword
        passwords.ShowDialog()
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
