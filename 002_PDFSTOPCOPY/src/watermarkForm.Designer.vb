<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class watermarkForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(watermarkForm))
        Me.TGroupBox1 = New PDF_STOP_COPY.TGroupBox()
        Me.LabelLocation = New System.Windows.Forms.Label()
        Me.TComboBox221 = New PDF_STOP_COPY.TComboBox22()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OverText = New PDF_STOP_COPY.TRadioButton()
        Me.UnderText = New PDF_STOP_COPY.TRadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PicHeight = New System.Windows.Forms.Label()
        Me.PicWidth = New System.Windows.Forms.Label()
        Me.CustomPicWidth = New PDF_STOP_COPY.TNumericUpDown()
        Me.CustomPicHeight = New PDF_STOP_COPY.TNumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AutoSizewatermark = New PDF_STOP_COPY.TRadioButton()
        Me.Fillwatermark = New PDF_STOP_COPY.TRadioButton()
        Me.CustomWatermark = New PDF_STOP_COPY.TRadioButton()
        Me.ThScrollBar1 = New PDF_STOP_COPY.THScrollBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtpages = New PDF_STOP_COPY.TTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New PDF_STOP_COPY.TButton()
        Me.Txtimage = New PDF_STOP_COPY.TTextBox()
        Me.BtnSelectimg = New PDF_STOP_COPY.TButton()
        Me.BtnAddwaterMark = New PDF_STOP_COPY.TButton()
        Me.TGroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.CustomPicWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomPicHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TGroupBox1
        '
        Me.TGroupBox1.Controls.Add(Me.LabelLocation)
        Me.TGroupBox1.Controls.Add(Me.TComboBox221)
        Me.TGroupBox1.Controls.Add(Me.Label6)
        Me.TGroupBox1.Controls.Add(Me.Panel1)
        Me.TGroupBox1.Controls.Add(Me.Label5)
        Me.TGroupBox1.Controls.Add(Me.Label4)
        Me.TGroupBox1.Controls.Add(Me.PicHeight)
        Me.TGroupBox1.Controls.Add(Me.PicWidth)
        Me.TGroupBox1.Controls.Add(Me.CustomPicWidth)
        Me.TGroupBox1.Controls.Add(Me.CustomPicHeight)
        Me.TGroupBox1.Controls.Add(Me.Label1)
        Me.TGroupBox1.Controls.Add(Me.AutoSizewatermark)
        Me.TGroupBox1.Controls.Add(Me.Fillwatermark)
        Me.TGroupBox1.Controls.Add(Me.CustomWatermark)
        Me.TGroupBox1.Controls.Add(Me.ThScrollBar1)
        Me.TGroupBox1.Controls.Add(Me.Label3)
        Me.TGroupBox1.Controls.Add(Me.Txtpages)
        Me.TGroupBox1.Controls.Add(Me.Label2)
        Me.TGroupBox1.Controls.Add(Me.BtnExit)
        Me.TGroupBox1.Controls.Add(Me.Txtimage)
        Me.TGroupBox1.Controls.Add(Me.BtnSelectimg)
        Me.TGroupBox1.Controls.Add(Me.BtnAddwaterMark)
        Me.TGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TGroupBox1.HeaderSize = 110
        Me.TGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.TGroupBox1.Name = "TGroupBox1"
        Me.TGroupBox1.Size = New System.Drawing.Size(429, 369)
        Me.TGroupBox1.TabIndex = 0
        Me.TGroupBox1.Text = "Add Watermark"
        '
        'LabelLocation
        '
        Me.LabelLocation.AutoSize = True
        Me.LabelLocation.BackColor = System.Drawing.Color.Transparent
        Me.LabelLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLocation.ForeColor = System.Drawing.Color.White
        Me.LabelLocation.Location = New System.Drawing.Point(261, 172)
        Me.LabelLocation.Name = "LabelLocation"
        Me.LabelLocation.Size = New System.Drawing.Size(65, 17)
        Me.LabelLocation.TabIndex = 37
        Me.LabelLocation.Text = "{Location}"
        '
        'TComboBox221
        '
        Me.TComboBox221.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TComboBox221.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.TComboBox221.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TComboBox221.ExcludedList = CType(resources.GetObject("TComboBox221.ExcludedList"), System.Collections.Generic.List(Of Integer))
        Me.TComboBox221.FormattingEnabled = True
        Me.TComboBox221.ItemHeight = 16
        Me.TComboBox221.Items.AddRange(New Object() {"{TOP}", "Left", "Center", "Right", "{Middle}", "Left", "Center", "Right", "{Bottom}", "Left", "Center", "Right"})
        Me.TComboBox221.Location = New System.Drawing.Point(150, 169)
        Me.TComboBox221.Name = "TComboBox221"
        Me.TComboBox221.Size = New System.Drawing.Size(95, 22)
        Me.TComboBox221.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 17)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Watermark Location :"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.OverText)
        Me.Panel1.Controls.Add(Me.UnderText)
        Me.Panel1.Location = New System.Drawing.Point(147, 212)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(255, 30)
        Me.Panel1.TabIndex = 27
        '
        'OverText
        '
        Me.OverText.BackColor = System.Drawing.Color.Transparent
        Me.OverText.Checked = False
        Me.OverText.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OverText.ForeColor = System.Drawing.Color.White
        Me.OverText.Location = New System.Drawing.Point(140, 6)
        Me.OverText.Name = "OverText"
        Me.OverText.Size = New System.Drawing.Size(105, 21)
        Me.OverText.TabIndex = 28
        Me.OverText.Text = "Over Content"
        '
        'UnderText
        '
        Me.UnderText.BackColor = System.Drawing.Color.Transparent
        Me.UnderText.Checked = True
        Me.UnderText.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.UnderText.ForeColor = System.Drawing.Color.White
        Me.UnderText.Location = New System.Drawing.Point(3, 6)
        Me.UnderText.Name = "UnderText"
        Me.UnderText.Size = New System.Drawing.Size(119, 21)
        Me.UnderText.TabIndex = 28
        Me.UnderText.Text = "Under Content"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(11, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 17)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Watermark Position :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Watermark path :"
        '
        'PicHeight
        '
        Me.PicHeight.AutoSize = True
        Me.PicHeight.BackColor = System.Drawing.Color.Transparent
        Me.PicHeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicHeight.ForeColor = System.Drawing.Color.White
        Me.PicHeight.Location = New System.Drawing.Point(251, 113)
        Me.PicHeight.Name = "PicHeight"
        Me.PicHeight.Size = New System.Drawing.Size(53, 17)
        Me.PicHeight.TabIndex = 24
        Me.PicHeight.Text = "Height :"
        '
        'PicWidth
        '
        Me.PicWidth.AutoSize = True
        Me.PicWidth.BackColor = System.Drawing.Color.Transparent
        Me.PicWidth.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicWidth.ForeColor = System.Drawing.Color.White
        Me.PicWidth.Location = New System.Drawing.Point(129, 113)
        Me.PicWidth.Name = "PicWidth"
        Me.PicWidth.Size = New System.Drawing.Size(49, 17)
        Me.PicWidth.TabIndex = 23
        Me.PicWidth.Text = "Width :"
        '
        'CustomPicWidth
        '
        Me.CustomPicWidth.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.CustomPicWidth.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CustomPicWidth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomPicWidth.Location = New System.Drawing.Point(184, 111)
        Me.CustomPicWidth.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.CustomPicWidth.Name = "CustomPicWidth"
        Me.CustomPicWidth.Size = New System.Drawing.Size(61, 25)
        Me.CustomPicWidth.TabIndex = 22
        Me.CustomPicWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomPicWidth.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'CustomPicHeight
        '
        Me.CustomPicHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.CustomPicHeight.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CustomPicHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomPicHeight.Location = New System.Drawing.Point(310, 109)
        Me.CustomPicHeight.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.CustomPicHeight.Name = "CustomPicHeight"
        Me.CustomPicHeight.Size = New System.Drawing.Size(61, 25)
        Me.CustomPicHeight.TabIndex = 21
        Me.CustomPicHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomPicHeight.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 292)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 17)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Watermark opacity :"
        '
        'AutoSizewatermark
        '
        Me.AutoSizewatermark.BackColor = System.Drawing.Color.Transparent
        Me.AutoSizewatermark.Checked = True
        Me.AutoSizewatermark.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AutoSizewatermark.ForeColor = System.Drawing.Color.White
        Me.AutoSizewatermark.Location = New System.Drawing.Point(132, 82)
        Me.AutoSizewatermark.Name = "AutoSizewatermark"
        Me.AutoSizewatermark.Size = New System.Drawing.Size(76, 21)
        Me.AutoSizewatermark.TabIndex = 19
        Me.AutoSizewatermark.Text = "AutoSize"
        '
        'Fillwatermark
        '
        Me.Fillwatermark.BackColor = System.Drawing.Color.Transparent
        Me.Fillwatermark.Checked = False
        Me.Fillwatermark.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Fillwatermark.ForeColor = System.Drawing.Color.White
        Me.Fillwatermark.Location = New System.Drawing.Point(237, 82)
        Me.Fillwatermark.Name = "Fillwatermark"
        Me.Fillwatermark.Size = New System.Drawing.Size(121, 21)
        Me.Fillwatermark.TabIndex = 18
        Me.Fillwatermark.Text = "Fill in the page"
        '
        'CustomWatermark
        '
        Me.CustomWatermark.BackColor = System.Drawing.Color.Transparent
        Me.CustomWatermark.Checked = False
        Me.CustomWatermark.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CustomWatermark.ForeColor = System.Drawing.Color.White
        Me.CustomWatermark.Location = New System.Drawing.Point(11, 109)
        Me.CustomWatermark.Name = "CustomWatermark"
        Me.CustomWatermark.Size = New System.Drawing.Size(99, 21)
        Me.CustomWatermark.TabIndex = 17
        Me.CustomWatermark.Text = "Custom Size :"
        '
        'ThScrollBar1
        '
        Me.ThScrollBar1.BackColor = System.Drawing.Color.Transparent
        Me.ThScrollBar1.Location = New System.Drawing.Point(147, 292)
        Me.ThScrollBar1.Maximum = 100
        Me.ThScrollBar1.Minimum = 0
        Me.ThScrollBar1.Name = "ThScrollBar1"
        Me.ThScrollBar1.Size = New System.Drawing.Size(243, 24)
        Me.ThScrollBar1.TabIndex = 16
        Me.ThScrollBar1.Text = "ThScrollBar1"
        Me.ThScrollBar1.Value = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(14, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Watermark Size :"
        '
        'Txtpages
        '
        Me.Txtpages.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Txtpages.Items = PDF_STOP_COPY.TTextBox.UsingTextBox.Custom
        Me.Txtpages.Location = New System.Drawing.Point(150, 265)
        Me.Txtpages.MaxLength = 32767
        Me.Txtpages.Multiline = False
        Me.Txtpages.Name = "Txtpages"
        Me.Txtpages.ReadOnly = False
        Me.Txtpages.SelectionLength = 0
        Me.Txtpages.SelectionStart = 0
        Me.Txtpages.Size = New System.Drawing.Size(243, 21)
        Me.Txtpages.TabIndex = 10
        Me.Txtpages.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Txtpages.TextDisplay = Nothing
        Me.Txtpages.TxtColor = System.Drawing.Color.Black
        Me.Txtpages.UseSystemPasswordChar = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(9, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Selected Pages :"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.BottomColor = System.Drawing.Color.Red
        Me.BtnExit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnExit.Image = Nothing
        Me.BtnExit.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnExit.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnExit.Location = New System.Drawing.Point(287, 323)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(133, 33)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "Remove & Exit"
        Me.BtnExit.TopColor = System.Drawing.Color.Red
        '
        'Txtimage
        '
        Me.Txtimage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Txtimage.Items = PDF_STOP_COPY.TTextBox.UsingTextBox.Default_
        Me.Txtimage.Location = New System.Drawing.Point(12, 49)
        Me.Txtimage.MaxLength = 32767
        Me.Txtimage.Multiline = False
        Me.Txtimage.Name = "Txtimage"
        Me.Txtimage.ReadOnly = True
        Me.Txtimage.SelectionLength = 0
        Me.Txtimage.SelectionStart = 0
        Me.Txtimage.Size = New System.Drawing.Size(378, 23)
        Me.Txtimage.TabIndex = 2
        Me.Txtimage.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Txtimage.TextDisplay = Nothing
        Me.Txtimage.TxtColor = System.Drawing.Color.Black
        Me.Txtimage.UseSystemPasswordChar = False
        '
        'BtnSelectimg
        '
        Me.BtnSelectimg.BackColor = System.Drawing.Color.Transparent
        Me.BtnSelectimg.BottomColor = System.Drawing.Color.Brown
        Me.BtnSelectimg.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnSelectimg.Image = Nothing
        Me.BtnSelectimg.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnSelectimg.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnSelectimg.Location = New System.Drawing.Point(11, 323)
        Me.BtnSelectimg.Name = "BtnSelectimg"
        Me.BtnSelectimg.Size = New System.Drawing.Size(133, 34)
        Me.BtnSelectimg.TabIndex = 1
        Me.BtnSelectimg.Text = "Select image"
        Me.BtnSelectimg.TopColor = System.Drawing.Color.DodgerBlue
        '
        'BtnAddwaterMark
        '
        Me.BtnAddwaterMark.BackColor = System.Drawing.Color.Transparent
        Me.BtnAddwaterMark.BottomColor = System.Drawing.Color.SpringGreen
        Me.BtnAddwaterMark.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnAddwaterMark.Image = Nothing
        Me.BtnAddwaterMark.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnAddwaterMark.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnAddwaterMark.Location = New System.Drawing.Point(150, 323)
        Me.BtnAddwaterMark.Name = "BtnAddwaterMark"
        Me.BtnAddwaterMark.Size = New System.Drawing.Size(133, 33)
        Me.BtnAddwaterMark.TabIndex = 0
        Me.BtnAddwaterMark.Text = "Add Watermark"
        Me.BtnAddwaterMark.TopColor = System.Drawing.Color.SpringGreen
        '
        'watermarkForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 369)
        Me.Controls.Add(Me.TGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "watermarkForm"
        Me.Text = "watermark"
        Me.TGroupBox1.ResumeLayout(False)
        Me.TGroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.CustomPicWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomPicHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TGroupBox1 As TGroupBox
    Friend WithEvents BtnExit As TButton
    Friend WithEvents Txtimage As TTextBox
    Friend WithEvents BtnSelectimg As TButton
    Friend WithEvents BtnAddwaterMark As TButton
    Friend WithEvents Txtpages As TTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ThScrollBar1 As THScrollBar
    Friend WithEvents CustomWatermark As TRadioButton
    Friend WithEvents Fillwatermark As TRadioButton
    Friend WithEvents AutoSizewatermark As TRadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents CustomPicWidth As TNumericUpDown
    Friend WithEvents CustomPicHeight As TNumericUpDown
    Friend WithEvents PicWidth As Label
    Friend WithEvents PicHeight As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents OverText As TRadioButton
    Friend WithEvents UnderText As TRadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TComboBox221 As TComboBox22
    Friend WithEvents LabelLocation As Label
End Class
