<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaterMarkFormToMerge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WaterMarkFormToMerge))
        Me.TGroupBox1 = New PDF_STOP_COPY.TGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ThScrollBar1 = New PDF_STOP_COPY.THScrollBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OverTextX = New PDF_STOP_COPY.TRadioButton()
        Me.UnderTextX = New PDF_STOP_COPY.TRadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelLocation = New System.Windows.Forms.Label()
        Me.TComboBoxXx = New PDF_STOP_COPY.TComboBox22()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AutoSizewatermarkX = New PDF_STOP_COPY.TRadioButton()
        Me.FillwatermarkX = New PDF_STOP_COPY.TRadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtwatermarkPath = New PDF_STOP_COPY.TTextBox()
        Me.BtnRemove_exit = New PDF_STOP_COPY.TButton()
        Me.BtnAdd_watermark = New PDF_STOP_COPY.TButton()
        Me.BtnSelect_img = New PDF_STOP_COPY.TButton()
        Me.TGroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TGroupBox1
        '
        Me.TGroupBox1.Controls.Add(Me.Label2)
        Me.TGroupBox1.Controls.Add(Me.ThScrollBar1)
        Me.TGroupBox1.Controls.Add(Me.Panel1)
        Me.TGroupBox1.Controls.Add(Me.Label5)
        Me.TGroupBox1.Controls.Add(Me.LabelLocation)
        Me.TGroupBox1.Controls.Add(Me.TComboBoxXx)
        Me.TGroupBox1.Controls.Add(Me.Label6)
        Me.TGroupBox1.Controls.Add(Me.Label3)
        Me.TGroupBox1.Controls.Add(Me.AutoSizewatermarkX)
        Me.TGroupBox1.Controls.Add(Me.FillwatermarkX)
        Me.TGroupBox1.Controls.Add(Me.Label1)
        Me.TGroupBox1.Controls.Add(Me.TxtwatermarkPath)
        Me.TGroupBox1.Controls.Add(Me.BtnRemove_exit)
        Me.TGroupBox1.Controls.Add(Me.BtnAdd_watermark)
        Me.TGroupBox1.Controls.Add(Me.BtnSelect_img)
        Me.TGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TGroupBox1.HeaderSize = 178
        Me.TGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.TGroupBox1.Name = "TGroupBox1"
        Me.TGroupBox1.Size = New System.Drawing.Size(423, 275)
        Me.TGroupBox1.TabIndex = 0
        Me.TGroupBox1.Text = "Watermark for merged Pdf"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 17)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Watermark opacity :"
        '
        'ThScrollBar1
        '
        Me.ThScrollBar1.BackColor = System.Drawing.Color.Transparent
        Me.ThScrollBar1.Location = New System.Drawing.Point(158, 192)
        Me.ThScrollBar1.Maximum = 100
        Me.ThScrollBar1.Minimum = 0
        Me.ThScrollBar1.Name = "ThScrollBar1"
        Me.ThScrollBar1.Size = New System.Drawing.Size(243, 24)
        Me.ThScrollBar1.TabIndex = 45
        Me.ThScrollBar1.Text = "ThScrollBar1"
        Me.ThScrollBar1.Value = 50
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.OverTextX)
        Me.Panel1.Controls.Add(Me.UnderTextX)
        Me.Panel1.Location = New System.Drawing.Point(154, 145)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(255, 30)
        Me.Panel1.TabIndex = 42
        '
        'OverTextX
        '
        Me.OverTextX.BackColor = System.Drawing.Color.Transparent
        Me.OverTextX.Checked = False
        Me.OverTextX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OverTextX.ForeColor = System.Drawing.Color.White
        Me.OverTextX.Location = New System.Drawing.Point(140, 6)
        Me.OverTextX.Name = "OverTextX"
        Me.OverTextX.Size = New System.Drawing.Size(105, 21)
        Me.OverTextX.TabIndex = 28
        Me.OverTextX.Text = "Over Content"
        '
        'UnderTextX
        '
        Me.UnderTextX.BackColor = System.Drawing.Color.Transparent
        Me.UnderTextX.Checked = True
        Me.UnderTextX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.UnderTextX.ForeColor = System.Drawing.Color.White
        Me.UnderTextX.Location = New System.Drawing.Point(3, 6)
        Me.UnderTextX.Name = "UnderTextX"
        Me.UnderTextX.Size = New System.Drawing.Size(119, 21)
        Me.UnderTextX.TabIndex = 28
        Me.UnderTextX.Text = "Under Content"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(9, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 17)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Watermark Position :"
        '
        'LabelLocation
        '
        Me.LabelLocation.AutoSize = True
        Me.LabelLocation.BackColor = System.Drawing.Color.Transparent
        Me.LabelLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLocation.ForeColor = System.Drawing.Color.White
        Me.LabelLocation.Location = New System.Drawing.Point(277, 119)
        Me.LabelLocation.Name = "LabelLocation"
        Me.LabelLocation.Size = New System.Drawing.Size(65, 17)
        Me.LabelLocation.TabIndex = 40
        Me.LabelLocation.Text = "{Location}"
        '
        'TComboBoxXx
        '
        Me.TComboBoxXx.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TComboBoxXx.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.TComboBoxXx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TComboBoxXx.ExcludedList = CType(resources.GetObject("TComboBoxXx.ExcludedList"), System.Collections.Generic.List(Of Integer))
        Me.TComboBoxXx.FormattingEnabled = True
        Me.TComboBoxXx.ItemHeight = 16
        Me.TComboBoxXx.Items.AddRange(New Object() {"{TOP}", "Left", "Center", "Right", "{Middle}", "Left", "Center", "Right", "{Bottom}", "Left", "Center", "Right"})
        Me.TComboBoxXx.Location = New System.Drawing.Point(154, 117)
        Me.TComboBoxXx.Name = "TComboBoxXx"
        Me.TComboBoxXx.Size = New System.Drawing.Size(117, 22)
        Me.TComboBoxXx.TabIndex = 39
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(9, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 17)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Watermark Location :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Watermark Size :"
        '
        'AutoSizewatermarkX
        '
        Me.AutoSizewatermarkX.BackColor = System.Drawing.Color.Transparent
        Me.AutoSizewatermarkX.Checked = True
        Me.AutoSizewatermarkX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AutoSizewatermarkX.ForeColor = System.Drawing.Color.White
        Me.AutoSizewatermarkX.Location = New System.Drawing.Point(143, 83)
        Me.AutoSizewatermarkX.Name = "AutoSizewatermarkX"
        Me.AutoSizewatermarkX.Size = New System.Drawing.Size(76, 21)
        Me.AutoSizewatermarkX.TabIndex = 21
        Me.AutoSizewatermarkX.Text = "AutoSize"
        '
        'FillwatermarkX
        '
        Me.FillwatermarkX.BackColor = System.Drawing.Color.Transparent
        Me.FillwatermarkX.Checked = False
        Me.FillwatermarkX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FillwatermarkX.ForeColor = System.Drawing.Color.White
        Me.FillwatermarkX.Location = New System.Drawing.Point(243, 83)
        Me.FillwatermarkX.Name = "FillwatermarkX"
        Me.FillwatermarkX.Size = New System.Drawing.Size(121, 21)
        Me.FillwatermarkX.TabIndex = 20
        Me.FillwatermarkX.Text = "Fill in the page"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Watermark path :"
        '
        'TxtwatermarkPath
        '
        Me.TxtwatermarkPath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TxtwatermarkPath.Items = PDF_STOP_COPY.TTextBox.UsingTextBox.Default_
        Me.TxtwatermarkPath.Location = New System.Drawing.Point(12, 52)
        Me.TxtwatermarkPath.MaxLength = 32767
        Me.TxtwatermarkPath.Multiline = False
        Me.TxtwatermarkPath.Name = "TxtwatermarkPath"
        Me.TxtwatermarkPath.ReadOnly = False
        Me.TxtwatermarkPath.SelectionLength = 0
        Me.TxtwatermarkPath.SelectionStart = 0
        Me.TxtwatermarkPath.Size = New System.Drawing.Size(399, 21)
        Me.TxtwatermarkPath.TabIndex = 9
        Me.TxtwatermarkPath.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtwatermarkPath.TxtColor = System.Drawing.Color.Black
        Me.TxtwatermarkPath.UseSystemPasswordChar = False
        '
        'BtnRemove_exit
        '
        Me.BtnRemove_exit.BackColor = System.Drawing.Color.Transparent
        Me.BtnRemove_exit.BottomColor = System.Drawing.Color.Red
        Me.BtnRemove_exit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnRemove_exit.Image = Nothing
        Me.BtnRemove_exit.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnRemove_exit.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnRemove_exit.Location = New System.Drawing.Point(281, 226)
        Me.BtnRemove_exit.Name = "BtnRemove_exit"
        Me.BtnRemove_exit.Size = New System.Drawing.Size(134, 29)
        Me.BtnRemove_exit.TabIndex = 8
        Me.BtnRemove_exit.Text = "Remove & Exit"
        Me.BtnRemove_exit.TopColor = System.Drawing.Color.Red
        '
        'BtnAdd_watermark
        '
        Me.BtnAdd_watermark.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdd_watermark.BottomColor = System.Drawing.Color.Lime
        Me.BtnAdd_watermark.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnAdd_watermark.Image = Nothing
        Me.BtnAdd_watermark.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnAdd_watermark.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnAdd_watermark.Location = New System.Drawing.Point(147, 226)
        Me.BtnAdd_watermark.Name = "BtnAdd_watermark"
        Me.BtnAdd_watermark.Size = New System.Drawing.Size(128, 29)
        Me.BtnAdd_watermark.TabIndex = 7
        Me.BtnAdd_watermark.Text = "Add Watermark"
        Me.BtnAdd_watermark.TopColor = System.Drawing.Color.Lime
        '
        'BtnSelect_img
        '
        Me.BtnSelect_img.BackColor = System.Drawing.Color.Transparent
        Me.BtnSelect_img.BottomColor = System.Drawing.Color.Brown
        Me.BtnSelect_img.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnSelect_img.Image = Nothing
        Me.BtnSelect_img.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnSelect_img.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnSelect_img.Location = New System.Drawing.Point(12, 226)
        Me.BtnSelect_img.Name = "BtnSelect_img"
        Me.BtnSelect_img.Size = New System.Drawing.Size(129, 28)
        Me.BtnSelect_img.TabIndex = 6
        Me.BtnSelect_img.Text = "Select image"
        Me.BtnSelect_img.TopColor = System.Drawing.Color.DodgerBlue
        '
        'WaterMarkFormToMerge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 275)
        Me.Controls.Add(Me.TGroupBox1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "WaterMarkFormToMerge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WaterMarkFormToMerge"
        Me.TGroupBox1.ResumeLayout(False)
        Me.TGroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TGroupBox1 As PDF_STOP_COPY.TGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtwatermarkPath As PDF_STOP_COPY.TTextBox
    Friend WithEvents BtnRemove_exit As PDF_STOP_COPY.TButton
    Friend WithEvents BtnAdd_watermark As PDF_STOP_COPY.TButton
    Friend WithEvents BtnSelect_img As PDF_STOP_COPY.TButton
    Friend WithEvents AutoSizewatermarkX As PDF_STOP_COPY.TRadioButton
    Friend WithEvents FillwatermarkX As PDF_STOP_COPY.TRadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelLocation As System.Windows.Forms.Label
    Friend WithEvents TComboBoxXx As PDF_STOP_COPY.TComboBox22
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OverTextX As PDF_STOP_COPY.TRadioButton
    Friend WithEvents UnderTextX As PDF_STOP_COPY.TRadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ThScrollBar1 As PDF_STOP_COPY.THScrollBar
End Class
