Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListViewMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomPagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddWatermarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveWatermarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartMergeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckALLToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnckeckAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListPagesMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CheckALLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UncheckALLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveImageAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.XVisualTabControl1 = New TTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ProgressBarX1 = New ProgressBarX()
        Me.BtnRemoveWatermark = New TButton()
        Me.BtnAddwatermark = New TButton()
        Me.RunProtectedFile_ = New TCheckbox()
        Me.Check_loadPage = New TCheckbox()
        Me.CheckStopProcess = New System.Windows.Forms.CheckBox()
        Me.ListOfPageToProtect = New TcheckedListBox()
        Me.TButton2 = New TButton()
        Me.TButton3 = New TButton()
        Me.LblStStatus = New System.Windows.Forms.Label()
        Me.LblNeededPass = New System.Windows.Forms.Label()
        Me.TxtNeededPassword = New TTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicWatermark = New System.Windows.Forms.PictureBox()
        Me.Pic_Page = New System.Windows.Forms.PictureBox()
        Me.BtnStopProcess = New TButton()
        Me.BtnProtectPdf = New TButton()
        Me.Checkbox_HidePass_ToStop = New TCheckbox()
        Me.TxtUserPass_ToStop = New TTextBox()
        Me.TxtOwnerPass_ToStop = New TTextBox()
        Me.Checkbox_UsePass_ToStop = New TCheckbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSelectPdfToStop = New TButton()
        Me.TxtPDF_ToStop = New TTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnStopprocess_ = New TButton()
        Me.Btnremovewatermark_ = New TButton()
        Me.BtnAddwatermarktomerge_ = New TButton()
        Me.RunMergedFile_ = New TCheckbox()
        Me.ProgressBarX2 = New ProgressBarX()
        Me.LabelStatus_ = New System.Windows.Forms.Label()
        Me.Checkbox_UsePass_ToMerge = New TCheckbox()
        Me.Checkbox_HidePass_ToMerge = New TCheckbox()
        Me.TxtUserPass_ToMerge = New TTextBox()
        Me.TxtOwnerPass_ToMerge = New TTextBox()
        Me.Checkbox_Search_In_subfolders = New TCheckbox()
        Me.Txt_Output_Directory_To_Merge = New TTextBox()
        Me.TxtFile_To_merge_Directory = New TTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnStartMerge = New TButton()
        Me.BtnOutputDirectory_Tomerge = New TButton()
        Me.BtnClearList = New TButton()
        Me.BtnDeleteFile = New TButton()
        Me.BtnSelectFileTomerge = New TButton()
        Me.BtnSelectPdf_Directory = New TButton()
        Me.ListOffileTo_merge = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TGroupBox3 = New TGroupBox()
        Me.Usesoundalert = New TCheckbox()
        Me.SaveWaterMark = New TCheckbox()
        Me.TButton5 = New TButton()
        Me.Saveusedpasswords = New TCheckbox()
        Me.SaveLog = New TCheckbox()
        Me.RegisterShellExt = New TCheckbox()
        Me.CheckForUpdate = New TCheckbox()
        Me.Minimizetosystray = New TCheckbox()
        Me.BtnSaveSettings = New TButton()
        Me.BtnLicenseKey = New TButton()
        Me.BtnAbout = New TButton()
        Me.BtnExitApplication = New TButton()
        Me.TGroupBox2 = New TGroupBox()
        Me.Full_Merge = New TRadioButton()
        Me.Fast_merge = New TRadioButton()
        Me.TButton14 = New TButton()
        Me.txt_MergeOutputdirectory = New TTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MergeRunFile = New TCheckbox()
        Me.MergeCompression = New TCheckbox()
        Me.MergeModify = New TCheckbox()
        Me.MergeSnapshot = New TCheckbox()
        Me.MergePrinting = New TCheckbox()
        Me.TGroupBox1 = New TGroupBox()
        Me.Use_black_white = New TCheckbox()
        Me.ComBoImageType = New TComboBox22()
        Me.StExtractwithwatermark = New TCheckbox()
        Me.TButton13 = New TButton()
        Me.txt_StOutputDirectory = New TTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.StExtractOriginal = New TCheckbox()
        Me.StRunFile = New TCheckbox()
        Me.StCompression = New TCheckbox()
        Me.StModify = New TCheckbox()
        Me.StSnapshot = New TCheckbox()
        Me.StPrinting = New TCheckbox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StGray = New TRadioButton()
        Me.StColored = New TRadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.StLargeSize = New TRadioButton()
        Me.StMediumSize = New TRadioButton()
        Me.StLowSize = New TRadioButton()
        Me.ListViewMenu.SuspendLayout()
        Me.ListPagesMenu.SuspendLayout()
        Me.XVisualTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PicWatermark,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Pic_Page,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TGroupBox3.SuspendLayout()
        Me.TGroupBox2.SuspendLayout()
        Me.TGroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListViewMenu
        '
        Me.ListViewMenu.BackColor = System.Drawing.Color.White
        Me.ListViewMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.CustomPagesToolStripMenuItem, Me.ToolStripMenuItem5, Me.StartMergeToolStripMenuItem, Me.CheckALLToolStripMenuItem1, Me.UnckeckAllToolStripMenuItem})
        Me.ListViewMenu.Name = "ListViewMenu"
        Me.ListViewMenu.Size = New System.Drawing.Size(137, 202)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.Bleufolder
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem1.Text = "Add Folder"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.BluePDF
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem2.Text = "Add File"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.RedDelete
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem4.Text = "Remove"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.RedX
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem3.Text = "Clear"
        '
        'CustomPagesToolStripMenuItem
        '
        Me.CustomPagesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpToolStripMenuItem, Me.DownToolStripMenuItem})
        Me.CustomPagesToolStripMenuItem.Image = My.Resources.Resources.Blueedit
        Me.CustomPagesToolStripMenuItem.Name = "CustomPagesToolStripMenuItem"
        Me.CustomPagesToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.CustomPagesToolStripMenuItem.Text = "Move"
        '
        'UpToolStripMenuItem
        '
        Me.UpToolStripMenuItem.Image = My.Resources.Resources.Blueup
        Me.UpToolStripMenuItem.Name = "UpToolStripMenuItem"
        Me.UpToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.UpToolStripMenuItem.Text = "Up"
        '
        'DownToolStripMenuItem
        '
        Me.DownToolStripMenuItem.Image = My.Resources.Resources.BlueDown
        Me.DownToolStripMenuItem.Name = "DownToolStripMenuItem"
        Me.DownToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.DownToolStripMenuItem.Text = "Down"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddWatermarkToolStripMenuItem, Me.RemoveWatermarkToolStripMenuItem})
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.BluePicture
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem5.Text = "Watermark"
        '
        'AddWatermarkToolStripMenuItem
        '
        Me.AddWatermarkToolStripMenuItem.Image = My.Resources.Resources.arrow1
        Me.AddWatermarkToolStripMenuItem.Name = "AddWatermarkToolStripMenuItem"
        Me.AddWatermarkToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AddWatermarkToolStripMenuItem.Text = "Add watermark"
        '
        'RemoveWatermarkToolStripMenuItem
        '
        Me.RemoveWatermarkToolStripMenuItem.Image = My.Resources.Resources.RedX
        Me.RemoveWatermarkToolStripMenuItem.Name = "RemoveWatermarkToolStripMenuItem"
        Me.RemoveWatermarkToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.RemoveWatermarkToolStripMenuItem.Text = "Remove watermark"
        '
        'StartMergeToolStripMenuItem
        '
        Me.StartMergeToolStripMenuItem.Image = My.Resources.Resources.arrowGold
        Me.StartMergeToolStripMenuItem.Name = "StartMergeToolStripMenuItem"
        Me.StartMergeToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.StartMergeToolStripMenuItem.Text = "Start Merge"
        '
        'CheckALLToolStripMenuItem1
        '
        Me.CheckALLToolStripMenuItem1.Image = My.Resources.Resources.BlueChecked
        Me.CheckALLToolStripMenuItem1.Name = "CheckALLToolStripMenuItem1"
        Me.CheckALLToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.CheckALLToolStripMenuItem1.Text = "Check All"
        '
        'UnckeckAllToolStripMenuItem
        '
        Me.UnckeckAllToolStripMenuItem.Image = My.Resources.Resources.RedX
        Me.UnckeckAllToolStripMenuItem.Name = "UnckeckAllToolStripMenuItem"
        Me.UnckeckAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.UnckeckAllToolStripMenuItem.Text = "Unckeck All"
        '
        'ListPagesMenu
        '
        Me.ListPagesMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckALLToolStripMenuItem, Me.UncheckALLToolStripMenuItem, Me.SaveImageAsToolStripMenuItem})
        Me.ListPagesMenu.Name = "ListPagesMenu"
        Me.ListPagesMenu.Size = New System.Drawing.Size(149, 70)
        '
        'CheckALLToolStripMenuItem
        '
        Me.CheckALLToolStripMenuItem.Image = My.Resources.Resources.BlueChecked
        Me.CheckALLToolStripMenuItem.Name = "CheckALLToolStripMenuItem"
        Me.CheckALLToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CheckALLToolStripMenuItem.Text = "Check ALL"
        '
        'UncheckALLToolStripMenuItem
        '
        Me.UncheckALLToolStripMenuItem.Image = My.Resources.Resources.RedX
        Me.UncheckALLToolStripMenuItem.Name = "UncheckALLToolStripMenuItem"
        Me.UncheckALLToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UncheckALLToolStripMenuItem.Text = "Uncheck ALL"
        '
        'SaveImageAsToolStripMenuItem
        '
        Me.SaveImageAsToolStripMenuItem.Image = My.Resources.Resources.BluePicture
        Me.SaveImageAsToolStripMenuItem.Name = "SaveImageAsToolStripMenuItem"
        Me.SaveImageAsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SaveImageAsToolStripMenuItem.Text = "Save image as"
        '
        'TrayIcon
        '
        Me.TrayIcon.Text = "PDF STOP COPY"
        Me.TrayIcon.Visible = true
        '
        'XVisualTabControl1
        '
        Me.XVisualTabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.XVisualTabControl1.Controls.Add(Me.TabPage1)
        Me.XVisualTabControl1.Controls.Add(Me.TabPage2)
        Me.XVisualTabControl1.Controls.Add(Me.TabPage3)
        Me.XVisualTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XVisualTabControl1.ItemSize = New System.Drawing.Size(35, 122)
        Me.XVisualTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XVisualTabControl1.Multiline = true
        Me.XVisualTabControl1.Name = "XVisualTabControl1"
        Me.XVisualTabControl1.percentage = 1
        Me.XVisualTabControl1.RectangleSize = 90
        Me.XVisualTabControl1.SelectedIndex = 0
        Me.XVisualTabControl1.SetWaiting = false
        Me.XVisualTabControl1.ShowMessage = true
        Me.XVisualTabControl1.Size = New System.Drawing.Size(906, 561)
        Me.XVisualTabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.XVisualTabControl1.TabIndex = 0
        Me.XVisualTabControl1.Thickness = 10
        Me.XVisualTabControl1.WatingText = "Please wait"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56,Byte),Integer), CType(CType(52,Byte),Integer), CType(CType(49,Byte),Integer))
        Me.TabPage1.Controls.Add(Me.ProgressBarX1)
        Me.TabPage1.Controls.Add(Me.BtnRemoveWatermark)
        Me.TabPage1.Controls.Add(Me.BtnAddwatermark)
        Me.TabPage1.Controls.Add(Me.RunProtectedFile_)
        Me.TabPage1.Controls.Add(Me.Check_loadPage)
        Me.TabPage1.Controls.Add(Me.CheckStopProcess)
        Me.TabPage1.Controls.Add(Me.ListOfPageToProtect)
        Me.TabPage1.Controls.Add(Me.TButton2)
        Me.TabPage1.Controls.Add(Me.TButton3)
        Me.TabPage1.Controls.Add(Me.LblStStatus)
        Me.TabPage1.Controls.Add(Me.LblNeededPass)
        Me.TabPage1.Controls.Add(Me.TxtNeededPassword)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.BtnStopProcess)
        Me.TabPage1.Controls.Add(Me.BtnProtectPdf)
        Me.TabPage1.Controls.Add(Me.Checkbox_HidePass_ToStop)
        Me.TabPage1.Controls.Add(Me.TxtUserPass_ToStop)
        Me.TabPage1.Controls.Add(Me.TxtOwnerPass_ToStop)
        Me.TabPage1.Controls.Add(Me.Checkbox_UsePass_ToStop)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSelectPdfToStop)
        Me.TabPage1.Controls.Add(Me.TxtPDF_ToStop)
        Me.TabPage1.Location = New System.Drawing.Point(126, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(776, 553)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Stop Copy"
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProgressBarX1.Location = New System.Drawing.Point(5, 524)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(382, 21)
        Me.ProgressBarX1.TabIndex = 32
        '
        'BtnRemoveWatermark
        '
        Me.BtnRemoveWatermark.BackColor = System.Drawing.Color.Transparent
        Me.BtnRemoveWatermark.BottomColor = System.Drawing.Color.Brown
        Me.BtnRemoveWatermark.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnRemoveWatermark.Image = Nothing
        Me.BtnRemoveWatermark.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnRemoveWatermark.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnRemoveWatermark.Location = New System.Drawing.Point(134, 447)
        Me.BtnRemoveWatermark.Name = "BtnRemoveWatermark"
        Me.BtnRemoveWatermark.Size = New System.Drawing.Size(119, 39)
        Me.BtnRemoveWatermark.TabIndex = 31
        Me.BtnRemoveWatermark.Text = "Remove Watermark"
        Me.BtnRemoveWatermark.TopColor = System.Drawing.Color.DodgerBlue
        '
        'BtnAddwatermark
        '
        Me.BtnAddwatermark.BackColor = System.Drawing.Color.Transparent
        Me.BtnAddwatermark.BottomColor = System.Drawing.Color.Brown
        Me.BtnAddwatermark.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnAddwatermark.Image = Nothing
        Me.BtnAddwatermark.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnAddwatermark.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnAddwatermark.Location = New System.Drawing.Point(9, 447)
        Me.BtnAddwatermark.Name = "BtnAddwatermark"
        Me.BtnAddwatermark.Size = New System.Drawing.Size(119, 39)
        Me.BtnAddwatermark.TabIndex = 30
        Me.BtnAddwatermark.Text = "Add watermark"
        Me.BtnAddwatermark.TopColor = System.Drawing.Color.DodgerBlue
        '
        'RunProtectedFile_
        '
        Me.RunProtectedFile_.BackColor = System.Drawing.Color.Transparent
        Me.RunProtectedFile_.Checked = false
        Me.RunProtectedFile_.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.RunProtectedFile_.ForeColor = System.Drawing.Color.White
        Me.RunProtectedFile_.Location = New System.Drawing.Point(164, 378)
        Me.RunProtectedFile_.Name = "RunProtectedFile_"
        Me.RunProtectedFile_.Size = New System.Drawing.Size(145, 21)
        Me.RunProtectedFile_.SliderLocation = TCheckbox.SliderLocations.Right
        Me.RunProtectedFile_.TabIndex = 29
        Me.RunProtectedFile_.Text = "Run Protected File"
        '
        'Check_loadPage
        '
        Me.Check_loadPage.BackColor = System.Drawing.Color.Transparent
        Me.Check_loadPage.Checked = false
        Me.Check_loadPage.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Check_loadPage.ForeColor = System.Drawing.Color.White
        Me.Check_loadPage.Location = New System.Drawing.Point(13, 378)
        Me.Check_loadPage.Name = "Check_loadPage"
        Me.Check_loadPage.Size = New System.Drawing.Size(154, 21)
        Me.Check_loadPage.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Check_loadPage.TabIndex = 28
        Me.Check_loadPage.Text = "Don't load pages"
        '
        'CheckStopProcess
        '
        Me.CheckStopProcess.AutoSize = true
        Me.CheckStopProcess.Location = New System.Drawing.Point(259, 469)
        Me.CheckStopProcess.Name = "CheckStopProcess"
        Me.CheckStopProcess.Size = New System.Drawing.Size(86, 17)
        Me.CheckStopProcess.TabIndex = 26
        Me.CheckStopProcess.Text = "StopProcess"
        Me.CheckStopProcess.UseVisualStyleBackColor = true
        Me.CheckStopProcess.Visible = false
        '
        'ListOfPageToProtect
        '
        Me.ListOfPageToProtect.BackColor = System.Drawing.Color.FromArgb(CType(CType(43,Byte),Integer), CType(CType(43,Byte),Integer), CType(CType(43,Byte),Integer))
        Me.ListOfPageToProtect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListOfPageToProtect.ContextMenuStrip = Me.ListPagesMenu
        Me.ListOfPageToProtect.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.ListOfPageToProtect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(191,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.ListOfPageToProtect.FormattingEnabled = true
        Me.ListOfPageToProtect.Items.AddRange(New Object() {"List of pages"})
        Me.ListOfPageToProtect.Location = New System.Drawing.Point(13, 33)
        Me.ListOfPageToProtect.MultiColumn = true
        Me.ListOfPageToProtect.Name = "ListOfPageToProtect"
        Me.ListOfPageToProtect.Size = New System.Drawing.Size(358, 164)
        Me.ListOfPageToProtect.TabIndex = 25
        '
        'TButton2
        '
        Me.TButton2.BackColor = System.Drawing.Color.Transparent
        Me.TButton2.BottomColor = System.Drawing.Color.CornflowerBlue
        Me.TButton2.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TButton2.Image = Nothing
        Me.TButton2.ImageAlignment = TButton.ImageAlignments.Center
        Me.TButton2.ImageSize = New System.Drawing.Size(0, 0)
        Me.TButton2.Location = New System.Drawing.Point(723, 6)
        Me.TButton2.Name = "TButton2"
        Me.TButton2.Size = New System.Drawing.Size(45, 21)
        Me.TButton2.TabIndex = 8
        Me.TButton2.TopColor = System.Drawing.Color.DodgerBlue
        '
        'TButton3
        '
        Me.TButton3.BackColor = System.Drawing.Color.Transparent
        Me.TButton3.BottomColor = System.Drawing.Color.CornflowerBlue
        Me.TButton3.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TButton3.Image = Nothing
        Me.TButton3.ImageAlignment = TButton.ImageAlignments.Center
        Me.TButton3.ImageSize = New System.Drawing.Size(0, 0)
        Me.TButton3.Location = New System.Drawing.Point(388, 3)
        Me.TButton3.Name = "TButton3"
        Me.TButton3.Size = New System.Drawing.Size(45, 21)
        Me.TButton3.TabIndex = 9
        Me.TButton3.TopColor = System.Drawing.Color.DodgerBlue
        '
        'LblStStatus
        '
        Me.LblStStatus.AutoSize = true
        Me.LblStStatus.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblStStatus.ForeColor = System.Drawing.Color.White
        Me.LblStStatus.Location = New System.Drawing.Point(3, 497)
        Me.LblStStatus.Name = "LblStStatus"
        Me.LblStStatus.Size = New System.Drawing.Size(39, 15)
        Me.LblStStatus.TabIndex = 24
        Me.LblStStatus.Text = "Ready"
        '
        'LblNeededPass
        '
        Me.LblNeededPass.AutoSize = true
        Me.LblNeededPass.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblNeededPass.ForeColor = System.Drawing.Color.White
        Me.LblNeededPass.Location = New System.Drawing.Point(10, 352)
        Me.LblNeededPass.Name = "LblNeededPass"
        Me.LblNeededPass.Size = New System.Drawing.Size(116, 15)
        Me.LblNeededPass.TabIndex = 23
        Me.LblNeededPass.Text = "Enter the password  :"
        Me.LblNeededPass.Visible = false
        '
        'TxtNeededPassword
        '
        Me.TxtNeededPassword.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtNeededPassword.Items = TTextBox.UsingTextBox.Default_
        Me.TxtNeededPassword.Location = New System.Drawing.Point(134, 349)
        Me.TxtNeededPassword.MaxLength = 32767
        Me.TxtNeededPassword.Multiline = false
        Me.TxtNeededPassword.Name = "TxtNeededPassword"
        Me.TxtNeededPassword.ReadOnly = false
        Me.TxtNeededPassword.SelectionLength = 0
        Me.TxtNeededPassword.SelectionStart = 0
        Me.TxtNeededPassword.Size = New System.Drawing.Size(237, 20)
        Me.TxtNeededPassword.TabIndex = 22
        Me.TxtNeededPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtNeededPassword.TextDisplay = Nothing
        Me.TxtNeededPassword.TxtColor = System.Drawing.Color.Black
        Me.TxtNeededPassword.UseSystemPasswordChar = false
        Me.TxtNeededPassword.Visible = false
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 303)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "PDF FILE :"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PicWatermark)
        Me.Panel1.Controls.Add(Me.Pic_Page)
        Me.Panel1.Location = New System.Drawing.Point(390, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 520)
        Me.Panel1.TabIndex = 18
        '
        'PicWatermark
        '
        Me.PicWatermark.BackColor = System.Drawing.Color.Transparent
        Me.PicWatermark.Location = New System.Drawing.Point(150, 14)
        Me.PicWatermark.Name = "PicWatermark"
        Me.PicWatermark.Size = New System.Drawing.Size(75, 33)
        Me.PicWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWatermark.TabIndex = 1
        Me.PicWatermark.TabStop = false
        Me.PicWatermark.Visible = false
        '
        'Pic_Page
        '
        Me.Pic_Page.Location = New System.Drawing.Point(3, 3)
        Me.Pic_Page.Name = "Pic_Page"
        Me.Pic_Page.Size = New System.Drawing.Size(374, 541)
        Me.Pic_Page.TabIndex = 0
        Me.Pic_Page.TabStop = false
        '
        'BtnStopProcess
        '
        Me.BtnStopProcess.BackColor = System.Drawing.Color.Transparent
        Me.BtnStopProcess.BottomColor = System.Drawing.Color.Coral
        Me.BtnStopProcess.Enabled = false
        Me.BtnStopProcess.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnStopProcess.Image = Nothing
        Me.BtnStopProcess.ImageAlignment = TButton.ImageAlignments.Right
        Me.BtnStopProcess.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnStopProcess.Location = New System.Drawing.Point(259, 404)
        Me.BtnStopProcess.Name = "BtnStopProcess"
        Me.BtnStopProcess.Size = New System.Drawing.Size(119, 37)
        Me.BtnStopProcess.TabIndex = 17
        Me.BtnStopProcess.Text = "Stop process"
        Me.BtnStopProcess.TopColor = System.Drawing.Color.Coral
        '
        'BtnProtectPdf
        '
        Me.BtnProtectPdf.BackColor = System.Drawing.Color.Transparent
        Me.BtnProtectPdf.BottomColor = System.Drawing.Color.PaleGreen
        Me.BtnProtectPdf.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnProtectPdf.Image = Nothing
        Me.BtnProtectPdf.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnProtectPdf.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnProtectPdf.Location = New System.Drawing.Point(134, 404)
        Me.BtnProtectPdf.Name = "BtnProtectPdf"
        Me.BtnProtectPdf.Size = New System.Drawing.Size(119, 37)
        Me.BtnProtectPdf.TabIndex = 15
        Me.BtnProtectPdf.Text = "Protect File"
        Me.BtnProtectPdf.TopColor = System.Drawing.Color.PaleGreen
        '
        'Checkbox_HidePass_ToStop
        '
        Me.Checkbox_HidePass_ToStop.BackColor = System.Drawing.Color.Transparent
        Me.Checkbox_HidePass_ToStop.Checked = false
        Me.Checkbox_HidePass_ToStop.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Checkbox_HidePass_ToStop.ForeColor = System.Drawing.Color.White
        Me.Checkbox_HidePass_ToStop.Location = New System.Drawing.Point(283, 252)
        Me.Checkbox_HidePass_ToStop.Name = "Checkbox_HidePass_ToStop"
        Me.Checkbox_HidePass_ToStop.Size = New System.Drawing.Size(66, 21)
        Me.Checkbox_HidePass_ToStop.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Checkbox_HidePass_ToStop.TabIndex = 13
        Me.Checkbox_HidePass_ToStop.Text = "Hidden"
        '
        'TxtUserPass_ToStop
        '
        Me.TxtUserPass_ToStop.Enabled = false
        Me.TxtUserPass_ToStop.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtUserPass_ToStop.Items = TTextBox.UsingTextBox.Default_
        Me.TxtUserPass_ToStop.Location = New System.Drawing.Point(120, 268)
        Me.TxtUserPass_ToStop.MaxLength = 32767
        Me.TxtUserPass_ToStop.Multiline = false
        Me.TxtUserPass_ToStop.Name = "TxtUserPass_ToStop"
        Me.TxtUserPass_ToStop.ReadOnly = false
        Me.TxtUserPass_ToStop.SelectionLength = 0
        Me.TxtUserPass_ToStop.SelectionStart = 0
        Me.TxtUserPass_ToStop.Size = New System.Drawing.Size(157, 21)
        Me.TxtUserPass_ToStop.TabIndex = 12
        Me.TxtUserPass_ToStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtUserPass_ToStop.TextDisplay = "Optional  {password}"
        Me.TxtUserPass_ToStop.TxtColor = System.Drawing.Color.Black
        Me.TxtUserPass_ToStop.UseSystemPasswordChar = false
        '
        'TxtOwnerPass_ToStop
        '
        Me.TxtOwnerPass_ToStop.Enabled = false
        Me.TxtOwnerPass_ToStop.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtOwnerPass_ToStop.Items = TTextBox.UsingTextBox.Default_
        Me.TxtOwnerPass_ToStop.Location = New System.Drawing.Point(120, 237)
        Me.TxtOwnerPass_ToStop.MaxLength = 32767
        Me.TxtOwnerPass_ToStop.Multiline = false
        Me.TxtOwnerPass_ToStop.Name = "TxtOwnerPass_ToStop"
        Me.TxtOwnerPass_ToStop.ReadOnly = false
        Me.TxtOwnerPass_ToStop.SelectionLength = 0
        Me.TxtOwnerPass_ToStop.SelectionStart = 0
        Me.TxtOwnerPass_ToStop.Size = New System.Drawing.Size(157, 21)
        Me.TxtOwnerPass_ToStop.TabIndex = 11
        Me.TxtOwnerPass_ToStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtOwnerPass_ToStop.TextDisplay = "Optional  {password}"
        Me.TxtOwnerPass_ToStop.TxtColor = System.Drawing.Color.Black
        Me.TxtOwnerPass_ToStop.UseSystemPasswordChar = false
        '
        'Checkbox_UsePass_ToStop
        '
        Me.Checkbox_UsePass_ToStop.BackColor = System.Drawing.Color.Transparent
        Me.Checkbox_UsePass_ToStop.Checked = false
        Me.Checkbox_UsePass_ToStop.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Checkbox_UsePass_ToStop.ForeColor = System.Drawing.Color.White
        Me.Checkbox_UsePass_ToStop.Location = New System.Drawing.Point(13, 210)
        Me.Checkbox_UsePass_ToStop.Name = "Checkbox_UsePass_ToStop"
        Me.Checkbox_UsePass_ToStop.Size = New System.Drawing.Size(150, 21)
        Me.Checkbox_UsePass_ToStop.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Checkbox_UsePass_ToStop.TabIndex = 10
        Me.Checkbox_UsePass_ToStop.Text = "Use Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(17, 271)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "User Password     :"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(17, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Owner Password  :"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "All Checked pages are concerned with protection."
        '
        'BtnSelectPdfToStop
        '
        Me.BtnSelectPdfToStop.BackColor = System.Drawing.Color.Transparent
        Me.BtnSelectPdfToStop.BottomColor = System.Drawing.Color.DodgerBlue
        Me.BtnSelectPdfToStop.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnSelectPdfToStop.Image = My.Resources.Resources.BluePDF
        Me.BtnSelectPdfToStop.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnSelectPdfToStop.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnSelectPdfToStop.Location = New System.Drawing.Point(9, 404)
        Me.BtnSelectPdfToStop.Name = "BtnSelectPdfToStop"
        Me.BtnSelectPdfToStop.Size = New System.Drawing.Size(119, 37)
        Me.BtnSelectPdfToStop.TabIndex = 1
        Me.BtnSelectPdfToStop.Text = "Select PDF"
        Me.BtnSelectPdfToStop.TopColor = System.Drawing.Color.DodgerBlue
        '
        'TxtPDF_ToStop
        '
        Me.TxtPDF_ToStop.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtPDF_ToStop.Items = TTextBox.UsingTextBox.Default_
        Me.TxtPDF_ToStop.Location = New System.Drawing.Point(13, 321)
        Me.TxtPDF_ToStop.MaxLength = 32767
        Me.TxtPDF_ToStop.Multiline = false
        Me.TxtPDF_ToStop.Name = "TxtPDF_ToStop"
        Me.TxtPDF_ToStop.ReadOnly = true
        Me.TxtPDF_ToStop.SelectionLength = 0
        Me.TxtPDF_ToStop.SelectionStart = 0
        Me.TxtPDF_ToStop.Size = New System.Drawing.Size(359, 21)
        Me.TxtPDF_ToStop.TabIndex = 0
        Me.TxtPDF_ToStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtPDF_ToStop.TextDisplay = Nothing
        Me.TxtPDF_ToStop.TxtColor = System.Drawing.Color.Black
        Me.TxtPDF_ToStop.UseSystemPasswordChar = false
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56,Byte),Integer), CType(CType(52,Byte),Integer), CType(CType(49,Byte),Integer))
        Me.TabPage2.Controls.Add(Me.BtnStopprocess_)
        Me.TabPage2.Controls.Add(Me.Btnremovewatermark_)
        Me.TabPage2.Controls.Add(Me.BtnAddwatermarktomerge_)
        Me.TabPage2.Controls.Add(Me.RunMergedFile_)
        Me.TabPage2.Controls.Add(Me.ProgressBarX2)
        Me.TabPage2.Controls.Add(Me.LabelStatus_)
        Me.TabPage2.Controls.Add(Me.Checkbox_UsePass_ToMerge)
        Me.TabPage2.Controls.Add(Me.Checkbox_HidePass_ToMerge)
        Me.TabPage2.Controls.Add(Me.TxtUserPass_ToMerge)
        Me.TabPage2.Controls.Add(Me.TxtOwnerPass_ToMerge)
        Me.TabPage2.Controls.Add(Me.Checkbox_Search_In_subfolders)
        Me.TabPage2.Controls.Add(Me.Txt_Output_Directory_To_Merge)
        Me.TabPage2.Controls.Add(Me.TxtFile_To_merge_Directory)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.BtnStartMerge)
        Me.TabPage2.Controls.Add(Me.BtnOutputDirectory_Tomerge)
        Me.TabPage2.Controls.Add(Me.BtnClearList)
        Me.TabPage2.Controls.Add(Me.BtnDeleteFile)
        Me.TabPage2.Controls.Add(Me.BtnSelectFileTomerge)
        Me.TabPage2.Controls.Add(Me.BtnSelectPdf_Directory)
        Me.TabPage2.Controls.Add(Me.ListOffileTo_merge)
        Me.TabPage2.Location = New System.Drawing.Point(126, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(776, 553)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Merge PDF"
        '
        'BtnStopprocess_
        '
        Me.BtnStopprocess_.BackColor = System.Drawing.Color.Transparent
        Me.BtnStopprocess_.BottomColor = System.Drawing.Color.Red
        Me.BtnStopprocess_.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnStopprocess_.Image = Nothing
        Me.BtnStopprocess_.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnStopprocess_.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnStopprocess_.Location = New System.Drawing.Point(622, 482)
        Me.BtnStopprocess_.Name = "BtnStopprocess_"
        Me.BtnStopprocess_.Size = New System.Drawing.Size(146, 39)
        Me.BtnStopprocess_.TabIndex = 33
        Me.BtnStopprocess_.Text = "Stop process"
        Me.BtnStopprocess_.TopColor = System.Drawing.Color.Red
        '
        'Btnremovewatermark_
        '
        Me.Btnremovewatermark_.BackColor = System.Drawing.Color.Transparent
        Me.Btnremovewatermark_.BottomColor = System.Drawing.Color.Tomato
        Me.Btnremovewatermark_.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Btnremovewatermark_.Image = Nothing
        Me.Btnremovewatermark_.ImageAlignment = TButton.ImageAlignments.Left
        Me.Btnremovewatermark_.ImageSize = New System.Drawing.Size(0, 0)
        Me.Btnremovewatermark_.Location = New System.Drawing.Point(504, 482)
        Me.Btnremovewatermark_.Name = "Btnremovewatermark_"
        Me.Btnremovewatermark_.Size = New System.Drawing.Size(112, 39)
        Me.Btnremovewatermark_.TabIndex = 32
        Me.Btnremovewatermark_.Text = "Delete Watermark"
        Me.Btnremovewatermark_.TopColor = System.Drawing.Color.Tomato
        '
        'BtnAddwatermarktomerge_
        '
        Me.BtnAddwatermarktomerge_.BackColor = System.Drawing.Color.Transparent
        Me.BtnAddwatermarktomerge_.BottomColor = System.Drawing.Color.SlateBlue
        Me.BtnAddwatermarktomerge_.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnAddwatermarktomerge_.Image = Nothing
        Me.BtnAddwatermarktomerge_.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnAddwatermarktomerge_.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnAddwatermarktomerge_.Location = New System.Drawing.Point(386, 482)
        Me.BtnAddwatermarktomerge_.Name = "BtnAddwatermarktomerge_"
        Me.BtnAddwatermarktomerge_.Size = New System.Drawing.Size(112, 39)
        Me.BtnAddwatermarktomerge_.TabIndex = 31
        Me.BtnAddwatermarktomerge_.Text = "Add watermark"
        Me.BtnAddwatermarktomerge_.TopColor = System.Drawing.Color.SlateBlue
        '
        'RunMergedFile_
        '
        Me.RunMergedFile_.BackColor = System.Drawing.Color.Transparent
        Me.RunMergedFile_.Checked = false
        Me.RunMergedFile_.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.RunMergedFile_.ForeColor = System.Drawing.Color.White
        Me.RunMergedFile_.Location = New System.Drawing.Point(9, 409)
        Me.RunMergedFile_.Name = "RunMergedFile_"
        Me.RunMergedFile_.Size = New System.Drawing.Size(145, 21)
        Me.RunMergedFile_.SliderLocation = TCheckbox.SliderLocations.Right
        Me.RunMergedFile_.TabIndex = 30
        Me.RunMergedFile_.Text = "Run output File"
        '
        'ProgressBarX2
        '
        Me.ProgressBarX2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarX2.Location = New System.Drawing.Point(3, 527)
        Me.ProgressBarX2.Name = "ProgressBarX2"
        Me.ProgressBarX2.Size = New System.Drawing.Size(770, 23)
        Me.ProgressBarX2.TabIndex = 26
        '
        'LabelStatus_
        '
        Me.LabelStatus_.AutoSize = true
        Me.LabelStatus_.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelStatus_.ForeColor = System.Drawing.Color.White
        Me.LabelStatus_.Location = New System.Drawing.Point(6, 502)
        Me.LabelStatus_.Name = "LabelStatus_"
        Me.LabelStatus_.Size = New System.Drawing.Size(39, 15)
        Me.LabelStatus_.TabIndex = 25
        Me.LabelStatus_.Text = "Ready"
        '
        'Checkbox_UsePass_ToMerge
        '
        Me.Checkbox_UsePass_ToMerge.BackColor = System.Drawing.Color.Transparent
        Me.Checkbox_UsePass_ToMerge.Checked = false
        Me.Checkbox_UsePass_ToMerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Checkbox_UsePass_ToMerge.ForeColor = System.Drawing.Color.White
        Me.Checkbox_UsePass_ToMerge.Location = New System.Drawing.Point(136, 378)
        Me.Checkbox_UsePass_ToMerge.Name = "Checkbox_UsePass_ToMerge"
        Me.Checkbox_UsePass_ToMerge.Size = New System.Drawing.Size(121, 21)
        Me.Checkbox_UsePass_ToMerge.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Checkbox_UsePass_ToMerge.TabIndex = 22
        Me.Checkbox_UsePass_ToMerge.Text = "Use Password"
        '
        'Checkbox_HidePass_ToMerge
        '
        Me.Checkbox_HidePass_ToMerge.BackColor = System.Drawing.Color.Transparent
        Me.Checkbox_HidePass_ToMerge.Checked = false
        Me.Checkbox_HidePass_ToMerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Checkbox_HidePass_ToMerge.ForeColor = System.Drawing.Color.White
        Me.Checkbox_HidePass_ToMerge.Location = New System.Drawing.Point(595, 388)
        Me.Checkbox_HidePass_ToMerge.Name = "Checkbox_HidePass_ToMerge"
        Me.Checkbox_HidePass_ToMerge.Size = New System.Drawing.Size(104, 21)
        Me.Checkbox_HidePass_ToMerge.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Checkbox_HidePass_ToMerge.TabIndex = 20
        Me.Checkbox_HidePass_ToMerge.Text = "Hidden"
        '
        'TxtUserPass_ToMerge
        '
        Me.TxtUserPass_ToMerge.Enabled = false
        Me.TxtUserPass_ToMerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtUserPass_ToMerge.Items = TTextBox.UsingTextBox.Default_
        Me.TxtUserPass_ToMerge.Location = New System.Drawing.Point(404, 403)
        Me.TxtUserPass_ToMerge.MaxLength = 32767
        Me.TxtUserPass_ToMerge.Multiline = false
        Me.TxtUserPass_ToMerge.Name = "TxtUserPass_ToMerge"
        Me.TxtUserPass_ToMerge.ReadOnly = false
        Me.TxtUserPass_ToMerge.SelectionLength = 0
        Me.TxtUserPass_ToMerge.SelectionStart = 0
        Me.TxtUserPass_ToMerge.Size = New System.Drawing.Size(185, 21)
        Me.TxtUserPass_ToMerge.TabIndex = 19
        Me.TxtUserPass_ToMerge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtUserPass_ToMerge.TextDisplay = "Optional  {password}"
        Me.TxtUserPass_ToMerge.TxtColor = System.Drawing.Color.Black
        Me.TxtUserPass_ToMerge.UseSystemPasswordChar = false
        '
        'TxtOwnerPass_ToMerge
        '
        Me.TxtOwnerPass_ToMerge.Enabled = false
        Me.TxtOwnerPass_ToMerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtOwnerPass_ToMerge.Items = TTextBox.UsingTextBox.Default_
        Me.TxtOwnerPass_ToMerge.Location = New System.Drawing.Point(403, 376)
        Me.TxtOwnerPass_ToMerge.MaxLength = 32767
        Me.TxtOwnerPass_ToMerge.Multiline = false
        Me.TxtOwnerPass_ToMerge.Name = "TxtOwnerPass_ToMerge"
        Me.TxtOwnerPass_ToMerge.ReadOnly = false
        Me.TxtOwnerPass_ToMerge.SelectionLength = 0
        Me.TxtOwnerPass_ToMerge.SelectionStart = 0
        Me.TxtOwnerPass_ToMerge.Size = New System.Drawing.Size(186, 21)
        Me.TxtOwnerPass_ToMerge.TabIndex = 18
        Me.TxtOwnerPass_ToMerge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtOwnerPass_ToMerge.TextDisplay = "Optional  {password}"
        Me.TxtOwnerPass_ToMerge.TxtColor = System.Drawing.Color.Black
        Me.TxtOwnerPass_ToMerge.UseSystemPasswordChar = false
        '
        'Checkbox_Search_In_subfolders
        '
        Me.Checkbox_Search_In_subfolders.BackColor = System.Drawing.Color.Transparent
        Me.Checkbox_Search_In_subfolders.Checked = true
        Me.Checkbox_Search_In_subfolders.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Checkbox_Search_In_subfolders.ForeColor = System.Drawing.Color.White
        Me.Checkbox_Search_In_subfolders.Location = New System.Drawing.Point(596, 318)
        Me.Checkbox_Search_In_subfolders.Name = "Checkbox_Search_In_subfolders"
        Me.Checkbox_Search_In_subfolders.Size = New System.Drawing.Size(142, 21)
        Me.Checkbox_Search_In_subfolders.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Checkbox_Search_In_subfolders.TabIndex = 17
        Me.Checkbox_Search_In_subfolders.Text = "Search In subfolders"
        '
        'Txt_Output_Directory_To_Merge
        '
        Me.Txt_Output_Directory_To_Merge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Txt_Output_Directory_To_Merge.Items = TTextBox.UsingTextBox.Default_
        Me.Txt_Output_Directory_To_Merge.Location = New System.Drawing.Point(136, 349)
        Me.Txt_Output_Directory_To_Merge.MaxLength = 32767
        Me.Txt_Output_Directory_To_Merge.Multiline = false
        Me.Txt_Output_Directory_To_Merge.Name = "Txt_Output_Directory_To_Merge"
        Me.Txt_Output_Directory_To_Merge.ReadOnly = true
        Me.Txt_Output_Directory_To_Merge.SelectionLength = 0
        Me.Txt_Output_Directory_To_Merge.SelectionStart = 0
        Me.Txt_Output_Directory_To_Merge.Size = New System.Drawing.Size(454, 21)
        Me.Txt_Output_Directory_To_Merge.TabIndex = 16
        Me.Txt_Output_Directory_To_Merge.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Txt_Output_Directory_To_Merge.TextDisplay = Nothing
        Me.Txt_Output_Directory_To_Merge.TxtColor = System.Drawing.Color.Black
        Me.Txt_Output_Directory_To_Merge.UseSystemPasswordChar = false
        '
        'TxtFile_To_merge_Directory
        '
        Me.TxtFile_To_merge_Directory.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TxtFile_To_merge_Directory.Items = TTextBox.UsingTextBox.Default_
        Me.TxtFile_To_merge_Directory.Location = New System.Drawing.Point(136, 315)
        Me.TxtFile_To_merge_Directory.MaxLength = 32767
        Me.TxtFile_To_merge_Directory.Multiline = false
        Me.TxtFile_To_merge_Directory.Name = "TxtFile_To_merge_Directory"
        Me.TxtFile_To_merge_Directory.ReadOnly = true
        Me.TxtFile_To_merge_Directory.SelectionLength = 0
        Me.TxtFile_To_merge_Directory.SelectionStart = 0
        Me.TxtFile_To_merge_Directory.Size = New System.Drawing.Size(454, 21)
        Me.TxtFile_To_merge_Directory.TabIndex = 15
        Me.TxtFile_To_merge_Directory.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtFile_To_merge_Directory.TextDisplay = Nothing
        Me.TxtFile_To_merge_Directory.TxtColor = System.Drawing.Color.Black
        Me.TxtFile_To_merge_Directory.UseSystemPasswordChar = false
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(280, 403)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 17)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "User Password     :"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(280, 378)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 17)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Owner Password  :"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(6, 349)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Output Directory  :"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(6, 315)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Select Directory :"
        '
        'BtnStartMerge
        '
        Me.BtnStartMerge.BackColor = System.Drawing.Color.Transparent
        Me.BtnStartMerge.BottomColor = System.Drawing.Color.Brown
        Me.BtnStartMerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnStartMerge.Image = Nothing
        Me.BtnStartMerge.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnStartMerge.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnStartMerge.Location = New System.Drawing.Point(622, 437)
        Me.BtnStartMerge.Name = "BtnStartMerge"
        Me.BtnStartMerge.Size = New System.Drawing.Size(146, 39)
        Me.BtnStartMerge.TabIndex = 10
        Me.BtnStartMerge.Text = "Start Merge"
        Me.BtnStartMerge.TopColor = System.Drawing.Color.Orange
        '
        'BtnOutputDirectory_Tomerge
        '
        Me.BtnOutputDirectory_Tomerge.BackColor = System.Drawing.Color.Transparent
        Me.BtnOutputDirectory_Tomerge.BottomColor = System.Drawing.Color.Brown
        Me.BtnOutputDirectory_Tomerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnOutputDirectory_Tomerge.Image = Nothing
        Me.BtnOutputDirectory_Tomerge.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnOutputDirectory_Tomerge.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnOutputDirectory_Tomerge.Location = New System.Drawing.Point(268, 437)
        Me.BtnOutputDirectory_Tomerge.Name = "BtnOutputDirectory_Tomerge"
        Me.BtnOutputDirectory_Tomerge.Size = New System.Drawing.Size(112, 39)
        Me.BtnOutputDirectory_Tomerge.TabIndex = 7
        Me.BtnOutputDirectory_Tomerge.Text = "Output Folder"
        Me.BtnOutputDirectory_Tomerge.TopColor = System.Drawing.Color.Violet
        '
        'BtnClearList
        '
        Me.BtnClearList.BackColor = System.Drawing.Color.Transparent
        Me.BtnClearList.BottomColor = System.Drawing.Color.Brown
        Me.BtnClearList.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnClearList.Image = My.Resources.Resources.RedX
        Me.BtnClearList.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnClearList.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnClearList.Location = New System.Drawing.Point(386, 437)
        Me.BtnClearList.Name = "BtnClearList"
        Me.BtnClearList.Size = New System.Drawing.Size(112, 39)
        Me.BtnClearList.TabIndex = 9
        Me.BtnClearList.Text = "Clear List"
        Me.BtnClearList.TopColor = System.Drawing.Color.PaleGreen
        '
        'BtnDeleteFile
        '
        Me.BtnDeleteFile.BackColor = System.Drawing.Color.Transparent
        Me.BtnDeleteFile.BottomColor = System.Drawing.Color.Brown
        Me.BtnDeleteFile.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnDeleteFile.Image = My.Resources.Resources.RedDelete
        Me.BtnDeleteFile.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnDeleteFile.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnDeleteFile.Location = New System.Drawing.Point(504, 437)
        Me.BtnDeleteFile.Name = "BtnDeleteFile"
        Me.BtnDeleteFile.Size = New System.Drawing.Size(112, 39)
        Me.BtnDeleteFile.TabIndex = 8
        Me.BtnDeleteFile.Text = "Delete File"
        Me.BtnDeleteFile.TopColor = System.Drawing.Color.LightPink
        '
        'BtnSelectFileTomerge
        '
        Me.BtnSelectFileTomerge.BackColor = System.Drawing.Color.Transparent
        Me.BtnSelectFileTomerge.BottomColor = System.Drawing.Color.Brown
        Me.BtnSelectFileTomerge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnSelectFileTomerge.Image = My.Resources.Resources.BluePDF
        Me.BtnSelectFileTomerge.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnSelectFileTomerge.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnSelectFileTomerge.Location = New System.Drawing.Point(150, 437)
        Me.BtnSelectFileTomerge.Name = "BtnSelectFileTomerge"
        Me.BtnSelectFileTomerge.Size = New System.Drawing.Size(112, 39)
        Me.BtnSelectFileTomerge.TabIndex = 6
        Me.BtnSelectFileTomerge.Text = "Select Files"
        Me.BtnSelectFileTomerge.TopColor = System.Drawing.Color.LightSkyBlue
        '
        'BtnSelectPdf_Directory
        '
        Me.BtnSelectPdf_Directory.BackColor = System.Drawing.Color.Transparent
        Me.BtnSelectPdf_Directory.BottomColor = System.Drawing.Color.Brown
        Me.BtnSelectPdf_Directory.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnSelectPdf_Directory.Image = My.Resources.Resources.Bleufolder
        Me.BtnSelectPdf_Directory.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnSelectPdf_Directory.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnSelectPdf_Directory.Location = New System.Drawing.Point(6, 437)
        Me.BtnSelectPdf_Directory.Name = "BtnSelectPdf_Directory"
        Me.BtnSelectPdf_Directory.Size = New System.Drawing.Size(138, 39)
        Me.BtnSelectPdf_Directory.TabIndex = 5
        Me.BtnSelectPdf_Directory.Text = "Select Directory"
        Me.BtnSelectPdf_Directory.TopColor = System.Drawing.Color.DodgerBlue
        '
        'ListOffileTo_merge
        '
        Me.ListOffileTo_merge.CheckBoxes = true
        Me.ListOffileTo_merge.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader2})
        Me.ListOffileTo_merge.ContextMenuStrip = Me.ListViewMenu
        Me.ListOffileTo_merge.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListOffileTo_merge.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ListOffileTo_merge.FullRowSelect = true
        Me.ListOffileTo_merge.GridLines = true
        Me.ListOffileTo_merge.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListOffileTo_merge.Location = New System.Drawing.Point(3, 3)
        Me.ListOffileTo_merge.Name = "ListOffileTo_merge"
        Me.ListOffileTo_merge.Size = New System.Drawing.Size(770, 297)
        Me.ListOffileTo_merge.TabIndex = 4
        Me.ListOffileTo_merge.UseCompatibleStateImageBehavior = false
        Me.ListOffileTo_merge.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "N"
        Me.ID.Width = 25
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File Path"
        Me.ColumnHeader1.Width = 260
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Encrypted"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Password"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Status"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Pages"
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Progress %"
        Me.ColumnHeader2.Width = 150
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56,Byte),Integer), CType(CType(52,Byte),Integer), CType(CType(49,Byte),Integer))
        Me.TabPage3.Controls.Add(Me.TGroupBox3)
        Me.TabPage3.Controls.Add(Me.TGroupBox2)
        Me.TabPage3.Controls.Add(Me.TGroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(126, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(776, 553)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "SETTINGS"
        '
        'TGroupBox3
        '
        Me.TGroupBox3.Controls.Add(Me.Usesoundalert)
        Me.TGroupBox3.Controls.Add(Me.SaveWaterMark)
        Me.TGroupBox3.Controls.Add(Me.TButton5)
        Me.TGroupBox3.Controls.Add(Me.Saveusedpasswords)
        Me.TGroupBox3.Controls.Add(Me.SaveLog)
        Me.TGroupBox3.Controls.Add(Me.RegisterShellExt)
        Me.TGroupBox3.Controls.Add(Me.CheckForUpdate)
        Me.TGroupBox3.Controls.Add(Me.Minimizetosystray)
        Me.TGroupBox3.Controls.Add(Me.BtnSaveSettings)
        Me.TGroupBox3.Controls.Add(Me.BtnLicenseKey)
        Me.TGroupBox3.Controls.Add(Me.BtnAbout)
        Me.TGroupBox3.Controls.Add(Me.BtnExitApplication)
        Me.TGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold)
        Me.TGroupBox3.HeaderSize = 115
        Me.TGroupBox3.Location = New System.Drawing.Point(3, 355)
        Me.TGroupBox3.Name = "TGroupBox3"
        Me.TGroupBox3.Size = New System.Drawing.Size(767, 195)
        Me.TGroupBox3.TabIndex = 2
        Me.TGroupBox3.Text = "General Settings"
        '
        'Usesoundalert
        '
        Me.Usesoundalert.BackColor = System.Drawing.Color.Transparent
        Me.Usesoundalert.Checked = false
        Me.Usesoundalert.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Usesoundalert.ForeColor = System.Drawing.Color.White
        Me.Usesoundalert.Location = New System.Drawing.Point(363, 78)
        Me.Usesoundalert.Name = "Usesoundalert"
        Me.Usesoundalert.Size = New System.Drawing.Size(127, 21)
        Me.Usesoundalert.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Usesoundalert.TabIndex = 37
        Me.Usesoundalert.Text = "Use sound alert"
        '
        'SaveWaterMark
        '
        Me.SaveWaterMark.BackColor = System.Drawing.Color.Transparent
        Me.SaveWaterMark.Checked = false
        Me.SaveWaterMark.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.SaveWaterMark.ForeColor = System.Drawing.Color.White
        Me.SaveWaterMark.Location = New System.Drawing.Point(508, 41)
        Me.SaveWaterMark.Name = "SaveWaterMark"
        Me.SaveWaterMark.Size = New System.Drawing.Size(181, 21)
        Me.SaveWaterMark.SliderLocation = TCheckbox.SliderLocations.Right
        Me.SaveWaterMark.TabIndex = 20
        Me.SaveWaterMark.Text = "Save watermark backup"
        '
        'TButton5
        '
        Me.TButton5.BackColor = System.Drawing.Color.Transparent
        Me.TButton5.BottomColor = System.Drawing.Color.Brown
        Me.TButton5.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TButton5.Image = Nothing
        Me.TButton5.ImageAlignment = TButton.ImageAlignments.Left
        Me.TButton5.ImageSize = New System.Drawing.Size(0, 0)
        Me.TButton5.Location = New System.Drawing.Point(305, 130)
        Me.TButton5.Name = "TButton5"
        Me.TButton5.Size = New System.Drawing.Size(137, 41)
        Me.TButton5.TabIndex = 36
        Me.TButton5.Text = "Display password"
        Me.TButton5.TopColor = System.Drawing.Color.DodgerBlue
        '
        'Saveusedpasswords
        '
        Me.Saveusedpasswords.BackColor = System.Drawing.Color.Transparent
        Me.Saveusedpasswords.Checked = false
        Me.Saveusedpasswords.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Saveusedpasswords.ForeColor = System.Drawing.Color.White
        Me.Saveusedpasswords.Location = New System.Drawing.Point(182, 78)
        Me.Saveusedpasswords.Name = "Saveusedpasswords"
        Me.Saveusedpasswords.Size = New System.Drawing.Size(153, 21)
        Me.Saveusedpasswords.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Saveusedpasswords.TabIndex = 35
        Me.Saveusedpasswords.Text = "Save used passwords"
        '
        'SaveLog
        '
        Me.SaveLog.BackColor = System.Drawing.Color.Transparent
        Me.SaveLog.Checked = false
        Me.SaveLog.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.SaveLog.ForeColor = System.Drawing.Color.White
        Me.SaveLog.Location = New System.Drawing.Point(363, 41)
        Me.SaveLog.Name = "SaveLog"
        Me.SaveLog.Size = New System.Drawing.Size(127, 21)
        Me.SaveLog.SliderLocation = TCheckbox.SliderLocations.Right
        Me.SaveLog.TabIndex = 34
        Me.SaveLog.Text = "Save log file"
        '
        'RegisterShellExt
        '
        Me.RegisterShellExt.BackColor = System.Drawing.Color.Transparent
        Me.RegisterShellExt.Checked = false
        Me.RegisterShellExt.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.RegisterShellExt.ForeColor = System.Drawing.Color.White
        Me.RegisterShellExt.Location = New System.Drawing.Point(9, 78)
        Me.RegisterShellExt.Name = "RegisterShellExt"
        Me.RegisterShellExt.Size = New System.Drawing.Size(174, 21)
        Me.RegisterShellExt.SliderLocation = TCheckbox.SliderLocations.Right
        Me.RegisterShellExt.TabIndex = 33
        Me.RegisterShellExt.Text = "Register Shell Extensions"
        '
        'CheckForUpdate
        '
        Me.CheckForUpdate.BackColor = System.Drawing.Color.Transparent
        Me.CheckForUpdate.Checked = false
        Me.CheckForUpdate.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.CheckForUpdate.ForeColor = System.Drawing.Color.White
        Me.CheckForUpdate.Location = New System.Drawing.Point(182, 41)
        Me.CheckForUpdate.Name = "CheckForUpdate"
        Me.CheckForUpdate.Size = New System.Drawing.Size(127, 21)
        Me.CheckForUpdate.SliderLocation = TCheckbox.SliderLocations.Right
        Me.CheckForUpdate.TabIndex = 32
        Me.CheckForUpdate.Text = "Check for update"
        '
        'Minimizetosystray
        '
        Me.Minimizetosystray.BackColor = System.Drawing.Color.Transparent
        Me.Minimizetosystray.Checked = false
        Me.Minimizetosystray.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Minimizetosystray.ForeColor = System.Drawing.Color.White
        Me.Minimizetosystray.Location = New System.Drawing.Point(10, 41)
        Me.Minimizetosystray.Name = "Minimizetosystray"
        Me.Minimizetosystray.Size = New System.Drawing.Size(166, 21)
        Me.Minimizetosystray.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Minimizetosystray.TabIndex = 29
        Me.Minimizetosystray.Text = "Minimize to system Tray"
        '
        'BtnSaveSettings
        '
        Me.BtnSaveSettings.BackColor = System.Drawing.Color.Transparent
        Me.BtnSaveSettings.BottomColor = System.Drawing.Color.DodgerBlue
        Me.BtnSaveSettings.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnSaveSettings.Image = Nothing
        Me.BtnSaveSettings.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnSaveSettings.ImageSize = New System.Drawing.Size(24, 24)
        Me.BtnSaveSettings.Location = New System.Drawing.Point(10, 130)
        Me.BtnSaveSettings.Name = "BtnSaveSettings"
        Me.BtnSaveSettings.Size = New System.Drawing.Size(147, 41)
        Me.BtnSaveSettings.TabIndex = 23
        Me.BtnSaveSettings.Text = "Save Settings"
        Me.BtnSaveSettings.TopColor = System.Drawing.Color.DodgerBlue
        '
        'BtnLicenseKey
        '
        Me.BtnLicenseKey.BackColor = System.Drawing.Color.Transparent
        Me.BtnLicenseKey.BottomColor = System.Drawing.Color.Gold
        Me.BtnLicenseKey.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnLicenseKey.Image = Nothing
        Me.BtnLicenseKey.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnLicenseKey.ImageSize = New System.Drawing.Size(36, 36)
        Me.BtnLicenseKey.Location = New System.Drawing.Point(163, 130)
        Me.BtnLicenseKey.Name = "BtnLicenseKey"
        Me.BtnLicenseKey.Size = New System.Drawing.Size(136, 41)
        Me.BtnLicenseKey.TabIndex = 24
        Me.BtnLicenseKey.Text = "License Key"
        Me.BtnLicenseKey.TopColor = System.Drawing.Color.Gold
        '
        'BtnAbout
        '
        Me.BtnAbout.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbout.BottomColor = System.Drawing.Color.Cyan
        Me.BtnAbout.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnAbout.Image = Nothing
        Me.BtnAbout.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnAbout.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnAbout.Location = New System.Drawing.Point(448, 130)
        Me.BtnAbout.Name = "BtnAbout"
        Me.BtnAbout.Size = New System.Drawing.Size(153, 41)
        Me.BtnAbout.TabIndex = 25
        Me.BtnAbout.Text = "About .."
        Me.BtnAbout.TopColor = System.Drawing.Color.Cyan
        '
        'BtnExitApplication
        '
        Me.BtnExitApplication.BackColor = System.Drawing.Color.Transparent
        Me.BtnExitApplication.BottomColor = System.Drawing.Color.OrangeRed
        Me.BtnExitApplication.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.BtnExitApplication.Image = Nothing
        Me.BtnExitApplication.ImageAlignment = TButton.ImageAlignments.Left
        Me.BtnExitApplication.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnExitApplication.Location = New System.Drawing.Point(607, 130)
        Me.BtnExitApplication.Name = "BtnExitApplication"
        Me.BtnExitApplication.Size = New System.Drawing.Size(139, 41)
        Me.BtnExitApplication.TabIndex = 26
        Me.BtnExitApplication.Text = "Exit Application"
        Me.BtnExitApplication.TopColor = System.Drawing.Color.OrangeRed
        '
        'TGroupBox2
        '
        Me.TGroupBox2.Controls.Add(Me.Full_Merge)
        Me.TGroupBox2.Controls.Add(Me.Fast_merge)
        Me.TGroupBox2.Controls.Add(Me.TButton14)
        Me.TGroupBox2.Controls.Add(Me.txt_MergeOutputdirectory)
        Me.TGroupBox2.Controls.Add(Me.Label15)
        Me.TGroupBox2.Controls.Add(Me.MergeRunFile)
        Me.TGroupBox2.Controls.Add(Me.MergeCompression)
        Me.TGroupBox2.Controls.Add(Me.MergeModify)
        Me.TGroupBox2.Controls.Add(Me.MergeSnapshot)
        Me.TGroupBox2.Controls.Add(Me.MergePrinting)
        Me.TGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold)
        Me.TGroupBox2.HeaderSize = 140
        Me.TGroupBox2.Location = New System.Drawing.Point(3, 184)
        Me.TGroupBox2.Name = "TGroupBox2"
        Me.TGroupBox2.Size = New System.Drawing.Size(767, 192)
        Me.TGroupBox2.TabIndex = 1
        Me.TGroupBox2.Text = "PDF MERGE Settings"
        '
        'Full_Merge
        '
        Me.Full_Merge.BackColor = System.Drawing.Color.Transparent
        Me.Full_Merge.Checked = false
        Me.Full_Merge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Full_Merge.ForeColor = System.Drawing.Color.White
        Me.Full_Merge.Location = New System.Drawing.Point(138, 83)
        Me.Full_Merge.Name = "Full_Merge"
        Me.Full_Merge.Size = New System.Drawing.Size(102, 23)
        Me.Full_Merge.TabIndex = 28
        Me.Full_Merge.Text = "Full merge"
        '
        'Fast_merge
        '
        Me.Fast_merge.BackColor = System.Drawing.Color.Transparent
        Me.Fast_merge.Checked = false
        Me.Fast_merge.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Fast_merge.ForeColor = System.Drawing.Color.White
        Me.Fast_merge.Location = New System.Drawing.Point(10, 83)
        Me.Fast_merge.Name = "Fast_merge"
        Me.Fast_merge.Size = New System.Drawing.Size(110, 23)
        Me.Fast_merge.TabIndex = 27
        Me.Fast_merge.Text = "Fast merge "
        '
        'TButton14
        '
        Me.TButton14.BackColor = System.Drawing.Color.Transparent
        Me.TButton14.BottomColor = System.Drawing.Color.Brown
        Me.TButton14.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TButton14.Image = Nothing
        Me.TButton14.ImageAlignment = TButton.ImageAlignments.Left
        Me.TButton14.ImageSize = New System.Drawing.Size(0, 0)
        Me.TButton14.Location = New System.Drawing.Point(596, 123)
        Me.TButton14.Name = "TButton14"
        Me.TButton14.Size = New System.Drawing.Size(110, 27)
        Me.TButton14.TabIndex = 22
        Me.TButton14.Text = "Select Directory"
        Me.TButton14.TopColor = System.Drawing.Color.DodgerBlue
        '
        'txt_MergeOutputdirectory
        '
        Me.txt_MergeOutputdirectory.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.txt_MergeOutputdirectory.Items = TTextBox.UsingTextBox.Default_
        Me.txt_MergeOutputdirectory.Location = New System.Drawing.Point(118, 123)
        Me.txt_MergeOutputdirectory.MaxLength = 32767
        Me.txt_MergeOutputdirectory.Multiline = false
        Me.txt_MergeOutputdirectory.Name = "txt_MergeOutputdirectory"
        Me.txt_MergeOutputdirectory.ReadOnly = true
        Me.txt_MergeOutputdirectory.SelectionLength = 0
        Me.txt_MergeOutputdirectory.SelectionStart = 0
        Me.txt_MergeOutputdirectory.Size = New System.Drawing.Size(472, 21)
        Me.txt_MergeOutputdirectory.TabIndex = 21
        Me.txt_MergeOutputdirectory.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txt_MergeOutputdirectory.TextDisplay = Nothing
        Me.txt_MergeOutputdirectory.TxtColor = System.Drawing.Color.Black
        Me.txt_MergeOutputdirectory.UseSystemPasswordChar = false
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(6, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 17)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Output Directory :"
        '
        'MergeRunFile
        '
        Me.MergeRunFile.BackColor = System.Drawing.Color.Transparent
        Me.MergeRunFile.Checked = false
        Me.MergeRunFile.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.MergeRunFile.ForeColor = System.Drawing.Color.White
        Me.MergeRunFile.Location = New System.Drawing.Point(583, 45)
        Me.MergeRunFile.Name = "MergeRunFile"
        Me.MergeRunFile.Size = New System.Drawing.Size(123, 21)
        Me.MergeRunFile.SliderLocation = TCheckbox.SliderLocations.Right
        Me.MergeRunFile.TabIndex = 19
        Me.MergeRunFile.Text = "Run output File"
        '
        'MergeCompression
        '
        Me.MergeCompression.BackColor = System.Drawing.Color.Transparent
        Me.MergeCompression.Checked = false
        Me.MergeCompression.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.MergeCompression.ForeColor = System.Drawing.Color.White
        Me.MergeCompression.Location = New System.Drawing.Point(448, 45)
        Me.MergeCompression.Name = "MergeCompression"
        Me.MergeCompression.Size = New System.Drawing.Size(131, 21)
        Me.MergeCompression.SliderLocation = TCheckbox.SliderLocations.Right
        Me.MergeCompression.TabIndex = 18
        Me.MergeCompression.Text = "Full Compression"
        '
        'MergeModify
        '
        Me.MergeModify.BackColor = System.Drawing.Color.Transparent
        Me.MergeModify.Checked = false
        Me.MergeModify.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.MergeModify.ForeColor = System.Drawing.Color.White
        Me.MergeModify.Location = New System.Drawing.Point(296, 45)
        Me.MergeModify.Name = "MergeModify"
        Me.MergeModify.Size = New System.Drawing.Size(144, 21)
        Me.MergeModify.SliderLocation = TCheckbox.SliderLocations.Right
        Me.MergeModify.TabIndex = 17
        Me.MergeModify.Text = "Stop Modify Content"
        '
        'MergeSnapshot
        '
        Me.MergeSnapshot.BackColor = System.Drawing.Color.Transparent
        Me.MergeSnapshot.Checked = false
        Me.MergeSnapshot.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.MergeSnapshot.ForeColor = System.Drawing.Color.White
        Me.MergeSnapshot.Location = New System.Drawing.Point(138, 45)
        Me.MergeSnapshot.Name = "MergeSnapshot"
        Me.MergeSnapshot.Size = New System.Drawing.Size(139, 21)
        Me.MergeSnapshot.SliderLocation = TCheckbox.SliderLocations.Right
        Me.MergeSnapshot.TabIndex = 16
        Me.MergeSnapshot.Text = "Stop Copy Content"
        '
        'MergePrinting
        '
        Me.MergePrinting.BackColor = System.Drawing.Color.Transparent
        Me.MergePrinting.Checked = false
        Me.MergePrinting.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.MergePrinting.ForeColor = System.Drawing.Color.White
        Me.MergePrinting.Location = New System.Drawing.Point(10, 45)
        Me.MergePrinting.Name = "MergePrinting"
        Me.MergePrinting.Size = New System.Drawing.Size(108, 21)
        Me.MergePrinting.SliderLocation = TCheckbox.SliderLocations.Right
        Me.MergePrinting.TabIndex = 15
        Me.MergePrinting.Text = "Stop Printing"
        '
        'TGroupBox1
        '
        Me.TGroupBox1.Controls.Add(Me.Use_black_white)
        Me.TGroupBox1.Controls.Add(Me.ComBoImageType)
        Me.TGroupBox1.Controls.Add(Me.StExtractwithwatermark)
        Me.TGroupBox1.Controls.Add(Me.TButton13)
        Me.TGroupBox1.Controls.Add(Me.txt_StOutputDirectory)
        Me.TGroupBox1.Controls.Add(Me.Label14)
        Me.TGroupBox1.Controls.Add(Me.StExtractOriginal)
        Me.TGroupBox1.Controls.Add(Me.StRunFile)
        Me.TGroupBox1.Controls.Add(Me.StCompression)
        Me.TGroupBox1.Controls.Add(Me.StModify)
        Me.TGroupBox1.Controls.Add(Me.StSnapshot)
        Me.TGroupBox1.Controls.Add(Me.StPrinting)
        Me.TGroupBox1.Controls.Add(Me.Label13)
        Me.TGroupBox1.Controls.Add(Me.Label11)
        Me.TGroupBox1.Controls.Add(Me.Label10)
        Me.TGroupBox1.Controls.Add(Me.Panel4)
        Me.TGroupBox1.Controls.Add(Me.Panel2)
        Me.TGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10!, System.Drawing.FontStyle.Bold)
        Me.TGroupBox1.HeaderSize = 140
        Me.TGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.TGroupBox1.Name = "TGroupBox1"
        Me.TGroupBox1.Size = New System.Drawing.Size(767, 184)
        Me.TGroupBox1.TabIndex = 0
        Me.TGroupBox1.Text = "STOP COPY Settings"
        '
        'Use_black_white
        '
        Me.Use_black_white.BackColor = System.Drawing.Color.Transparent
        Me.Use_black_white.Checked = false
        Me.Use_black_white.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.Use_black_white.ForeColor = System.Drawing.Color.White
        Me.Use_black_white.Location = New System.Drawing.Point(373, 114)
        Me.Use_black_white.Name = "Use_black_white"
        Me.Use_black_white.Size = New System.Drawing.Size(154, 20)
        Me.Use_black_white.SliderLocation = TCheckbox.SliderLocations.Right
        Me.Use_black_white.TabIndex = 23
        Me.Use_black_white.Text = "Use black and white"
        '
        'ComBoImageType
        '
        Me.ComBoImageType.BackColor = System.Drawing.Color.FromArgb(CType(CType(30,Byte),Integer), CType(CType(30,Byte),Integer), CType(CType(30,Byte),Integer))
        Me.ComBoImageType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComBoImageType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComBoImageType.ExcludedList = CType(resources.GetObject("ComBoImageType.ExcludedList"),System.Collections.Generic.List(Of Integer))
        Me.ComBoImageType.FormattingEnabled = true
        Me.ComBoImageType.ItemHeight = 16
        Me.ComBoImageType.Items.AddRange(New Object() {"JPEG", "PNG", "BMP", "TIFF", "PSD", "ALPHA"})
        Me.ComBoImageType.Location = New System.Drawing.Point(122, 35)
        Me.ComBoImageType.Name = "ComBoImageType"
        Me.ComBoImageType.Size = New System.Drawing.Size(124, 22)
        Me.ComBoImageType.TabIndex = 22
        '
        'StExtractwithwatermark
        '
        Me.StExtractwithwatermark.BackColor = System.Drawing.Color.Transparent
        Me.StExtractwithwatermark.Checked = false
        Me.StExtractwithwatermark.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StExtractwithwatermark.ForeColor = System.Drawing.Color.White
        Me.StExtractwithwatermark.Location = New System.Drawing.Point(533, 114)
        Me.StExtractwithwatermark.Name = "StExtractwithwatermark"
        Me.StExtractwithwatermark.Size = New System.Drawing.Size(199, 21)
        Me.StExtractwithwatermark.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StExtractwithwatermark.TabIndex = 19
        Me.StExtractwithwatermark.Text = "Extract images with watermark"
        '
        'TButton13
        '
        Me.TButton13.BackColor = System.Drawing.Color.Transparent
        Me.TButton13.BottomColor = System.Drawing.Color.Brown
        Me.TButton13.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.TButton13.Image = Nothing
        Me.TButton13.ImageAlignment = TButton.ImageAlignments.Left
        Me.TButton13.ImageSize = New System.Drawing.Size(0, 0)
        Me.TButton13.Location = New System.Drawing.Point(593, 147)
        Me.TButton13.Name = "TButton13"
        Me.TButton13.Size = New System.Drawing.Size(110, 27)
        Me.TButton13.TabIndex = 17
        Me.TButton13.Text = "Select Directory"
        Me.TButton13.TopColor = System.Drawing.Color.DodgerBlue
        '
        'txt_StOutputDirectory
        '
        Me.txt_StOutputDirectory.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.txt_StOutputDirectory.Items = TTextBox.UsingTextBox.Default_
        Me.txt_StOutputDirectory.Location = New System.Drawing.Point(115, 151)
        Me.txt_StOutputDirectory.MaxLength = 32767
        Me.txt_StOutputDirectory.Multiline = false
        Me.txt_StOutputDirectory.Name = "txt_StOutputDirectory"
        Me.txt_StOutputDirectory.ReadOnly = true
        Me.txt_StOutputDirectory.SelectionLength = 0
        Me.txt_StOutputDirectory.SelectionStart = 0
        Me.txt_StOutputDirectory.Size = New System.Drawing.Size(472, 21)
        Me.txt_StOutputDirectory.TabIndex = 16
        Me.txt_StOutputDirectory.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txt_StOutputDirectory.TextDisplay = Nothing
        Me.txt_StOutputDirectory.TxtColor = System.Drawing.Color.Black
        Me.txt_StOutputDirectory.UseSystemPasswordChar = false
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 151)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 17)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Output Directory :"
        '
        'StExtractOriginal
        '
        Me.StExtractOriginal.BackColor = System.Drawing.Color.Transparent
        Me.StExtractOriginal.Checked = false
        Me.StExtractOriginal.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StExtractOriginal.ForeColor = System.Drawing.Color.White
        Me.StExtractOriginal.Location = New System.Drawing.Point(532, 83)
        Me.StExtractOriginal.Name = "StExtractOriginal"
        Me.StExtractOriginal.Size = New System.Drawing.Size(151, 21)
        Me.StExtractOriginal.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StExtractOriginal.TabIndex = 14
        Me.StExtractOriginal.Text = "Extract original images"
        '
        'StRunFile
        '
        Me.StRunFile.BackColor = System.Drawing.Color.Transparent
        Me.StRunFile.Checked = false
        Me.StRunFile.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StRunFile.ForeColor = System.Drawing.Color.White
        Me.StRunFile.Location = New System.Drawing.Point(533, 51)
        Me.StRunFile.Name = "StRunFile"
        Me.StRunFile.Size = New System.Drawing.Size(127, 21)
        Me.StRunFile.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StRunFile.TabIndex = 13
        Me.StRunFile.Text = "Run Protected File"
        '
        'StCompression
        '
        Me.StCompression.BackColor = System.Drawing.Color.Transparent
        Me.StCompression.Checked = false
        Me.StCompression.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StCompression.ForeColor = System.Drawing.Color.White
        Me.StCompression.Location = New System.Drawing.Point(532, 20)
        Me.StCompression.Name = "StCompression"
        Me.StCompression.Size = New System.Drawing.Size(128, 21)
        Me.StCompression.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StCompression.TabIndex = 12
        Me.StCompression.Text = "Full Compression"
        '
        'StModify
        '
        Me.StModify.BackColor = System.Drawing.Color.Transparent
        Me.StModify.Checked = false
        Me.StModify.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StModify.ForeColor = System.Drawing.Color.White
        Me.StModify.Location = New System.Drawing.Point(373, 83)
        Me.StModify.Name = "StModify"
        Me.StModify.Size = New System.Drawing.Size(139, 21)
        Me.StModify.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StModify.TabIndex = 11
        Me.StModify.Text = "Stop Modify Content"
        '
        'StSnapshot
        '
        Me.StSnapshot.BackColor = System.Drawing.Color.Transparent
        Me.StSnapshot.Checked = false
        Me.StSnapshot.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StSnapshot.ForeColor = System.Drawing.Color.White
        Me.StSnapshot.Location = New System.Drawing.Point(373, 49)
        Me.StSnapshot.Name = "StSnapshot"
        Me.StSnapshot.Size = New System.Drawing.Size(130, 21)
        Me.StSnapshot.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StSnapshot.TabIndex = 10
        Me.StSnapshot.Text = "Stop Copy Content"
        '
        'StPrinting
        '
        Me.StPrinting.BackColor = System.Drawing.Color.Transparent
        Me.StPrinting.Checked = false
        Me.StPrinting.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StPrinting.ForeColor = System.Drawing.Color.White
        Me.StPrinting.Location = New System.Drawing.Point(373, 18)
        Me.StPrinting.Name = "StPrinting"
        Me.StPrinting.Size = New System.Drawing.Size(108, 21)
        Me.StPrinting.SliderLocation = TCheckbox.SliderLocations.Right
        Me.StPrinting.TabIndex = 9
        Me.StPrinting.Text = "Stop Printing"
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(6, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 17)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Images Color :"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 17)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Images Type :"
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(5, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 17)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Size and Quality :"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.StGray)
        Me.Panel4.Controls.Add(Me.StColored)
        Me.Panel4.Location = New System.Drawing.Point(119, 101)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(241, 29)
        Me.Panel4.TabIndex = 4
        '
        'StGray
        '
        Me.StGray.BackColor = System.Drawing.Color.Transparent
        Me.StGray.Checked = false
        Me.StGray.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StGray.ForeColor = System.Drawing.Color.White
        Me.StGray.Location = New System.Drawing.Point(3, 5)
        Me.StGray.Name = "StGray"
        Me.StGray.Size = New System.Drawing.Size(82, 23)
        Me.StGray.TabIndex = 1
        Me.StGray.Text = "Gray"
        '
        'StColored
        '
        Me.StColored.BackColor = System.Drawing.Color.Transparent
        Me.StColored.Checked = false
        Me.StColored.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StColored.ForeColor = System.Drawing.Color.White
        Me.StColored.Location = New System.Drawing.Point(89, 3)
        Me.StColored.Name = "StColored"
        Me.StColored.Size = New System.Drawing.Size(75, 23)
        Me.StColored.TabIndex = 0
        Me.StColored.Text = "Colored"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.StLargeSize)
        Me.Panel2.Controls.Add(Me.StMediumSize)
        Me.Panel2.Controls.Add(Me.StLowSize)
        Me.Panel2.Location = New System.Drawing.Point(119, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(241, 29)
        Me.Panel2.TabIndex = 2
        '
        'StLargeSize
        '
        Me.StLargeSize.BackColor = System.Drawing.Color.Transparent
        Me.StLargeSize.Checked = false
        Me.StLargeSize.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StLargeSize.ForeColor = System.Drawing.Color.White
        Me.StLargeSize.Location = New System.Drawing.Point(177, 3)
        Me.StLargeSize.Name = "StLargeSize"
        Me.StLargeSize.Size = New System.Drawing.Size(62, 23)
        Me.StLargeSize.TabIndex = 2
        Me.StLargeSize.Text = "High"
        '
        'StMediumSize
        '
        Me.StMediumSize.BackColor = System.Drawing.Color.Transparent
        Me.StMediumSize.Checked = false
        Me.StMediumSize.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StMediumSize.ForeColor = System.Drawing.Color.White
        Me.StMediumSize.Location = New System.Drawing.Point(89, 3)
        Me.StMediumSize.Name = "StMediumSize"
        Me.StMediumSize.Size = New System.Drawing.Size(82, 23)
        Me.StMediumSize.TabIndex = 1
        Me.StMediumSize.Text = "Medium"
        '
        'StLowSize
        '
        Me.StLowSize.BackColor = System.Drawing.Color.Transparent
        Me.StLowSize.Checked = true
        Me.StLowSize.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StLowSize.ForeColor = System.Drawing.Color.White
        Me.StLowSize.Location = New System.Drawing.Point(3, 3)
        Me.StLowSize.Name = "StLowSize"
        Me.StLowSize.Size = New System.Drawing.Size(62, 23)
        Me.StLowSize.TabIndex = 0
        Me.StLowSize.Text = "Small"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(906, 561)
        Me.Controls.Add(Me.XVisualTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF STOP COPY"
        Me.ListViewMenu.ResumeLayout(false)
        Me.ListPagesMenu.ResumeLayout(false)
        Me.XVisualTabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        CType(Me.PicWatermark,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Pic_Page,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TGroupBox3.ResumeLayout(false)
        Me.TGroupBox2.ResumeLayout(false)
        Me.TGroupBox2.PerformLayout
        Me.TGroupBox1.ResumeLayout(false)
        Me.TGroupBox1.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel2.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
End Class
