<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationForm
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
        Me.TxtCode = New PDF_STOP_COPY.TTextBox()
        Me.BtnExit = New PDF_STOP_COPY.TButton()
        Me.Txtkey = New PDF_STOP_COPY.TTextBox()
        Me.BtnLoadRegistration = New PDF_STOP_COPY.TButton()
        Me.Txtname = New PDF_STOP_COPY.TTextBox()
        Me.GtnRegister = New PDF_STOP_COPY.TButton()
        Me.Theme1 = New PDF_STOP_COPY.Theme()
        Me.LabelX1 = New PDF_STOP_COPY.LabelX()
        Me.LabelX2 = New PDF_STOP_COPY.LabelX()
        Me.LabelX3 = New PDF_STOP_COPY.LabelX()
        Me.SuspendLayout()
        '
        'TxtCode
        '
        Me.TxtCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TxtCode.Items = PDF_STOP_COPY.TTextBox.UsingTextBox.Default_
        Me.TxtCode.Location = New System.Drawing.Point(173, 118)
        Me.TxtCode.MaxLength = 32767
        Me.TxtCode.Multiline = True
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.ReadOnly = False
        Me.TxtCode.SelectionLength = 0
        Me.TxtCode.SelectionStart = 0
        Me.TxtCode.Size = New System.Drawing.Size(281, 52)
        Me.TxtCode.TabIndex = 5
        Me.TxtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtCode.TextDisplay = Nothing
        Me.TxtCode.TxtColor = System.Drawing.Color.Black
        Me.TxtCode.UseSystemPasswordChar = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.BottomColor = System.Drawing.Color.OrangeRed
        Me.BtnExit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnExit.Image = Nothing
        Me.BtnExit.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnExit.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnExit.Location = New System.Drawing.Point(335, 193)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 33)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.TopColor = System.Drawing.Color.OrangeRed
        '
        'Txtkey
        '
        Me.Txtkey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Txtkey.Items = PDF_STOP_COPY.TTextBox.UsingTextBox.Default_
        Me.Txtkey.Location = New System.Drawing.Point(173, 83)
        Me.Txtkey.MaxLength = 32767
        Me.Txtkey.Multiline = False
        Me.Txtkey.Name = "Txtkey"
        Me.Txtkey.ReadOnly = False
        Me.Txtkey.SelectionLength = 0
        Me.Txtkey.SelectionStart = 0
        Me.Txtkey.Size = New System.Drawing.Size(281, 22)
        Me.Txtkey.TabIndex = 4
        Me.Txtkey.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Txtkey.TextDisplay = Nothing
        Me.Txtkey.TxtColor = System.Drawing.Color.Black
        Me.Txtkey.UseSystemPasswordChar = False
        '
        'BtnLoadRegistration
        '
        Me.BtnLoadRegistration.BackColor = System.Drawing.Color.Transparent
        Me.BtnLoadRegistration.BottomColor = System.Drawing.Color.LawnGreen
        Me.BtnLoadRegistration.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnLoadRegistration.Image = Nothing
        Me.BtnLoadRegistration.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnLoadRegistration.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnLoadRegistration.Location = New System.Drawing.Point(167, 193)
        Me.BtnLoadRegistration.Name = "BtnLoadRegistration"
        Me.BtnLoadRegistration.Size = New System.Drawing.Size(161, 33)
        Me.BtnLoadRegistration.TabIndex = 7
        Me.BtnLoadRegistration.Text = "Load Activation File"
        Me.BtnLoadRegistration.TopColor = System.Drawing.Color.LawnGreen
        '
        'Txtname
        '
        Me.Txtname.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Txtname.Items = PDF_STOP_COPY.TTextBox.UsingTextBox.AlphabetOnly
        Me.Txtname.Location = New System.Drawing.Point(173, 51)
        Me.Txtname.MaxLength = 32767
        Me.Txtname.Multiline = False
        Me.Txtname.Name = "Txtname"
        Me.Txtname.ReadOnly = False
        Me.Txtname.SelectionLength = 0
        Me.Txtname.SelectionStart = 0
        Me.Txtname.Size = New System.Drawing.Size(281, 22)
        Me.Txtname.TabIndex = 3
        Me.Txtname.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Txtname.TextDisplay = Nothing
        Me.Txtname.TxtColor = System.Drawing.Color.Black
        Me.Txtname.UseSystemPasswordChar = False
        '
        'GtnRegister
        '
        Me.GtnRegister.BackColor = System.Drawing.Color.Transparent
        Me.GtnRegister.BottomColor = System.Drawing.Color.DodgerBlue
        Me.GtnRegister.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.GtnRegister.Image = Nothing
        Me.GtnRegister.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.GtnRegister.ImageSize = New System.Drawing.Size(0, 0)
        Me.GtnRegister.Location = New System.Drawing.Point(41, 193)
        Me.GtnRegister.Name = "GtnRegister"
        Me.GtnRegister.Size = New System.Drawing.Size(120, 33)
        Me.GtnRegister.TabIndex = 6
        Me.GtnRegister.Text = "Register"
        Me.GtnRegister.TopColor = System.Drawing.Color.DodgerBlue
        '
        'Theme1
        '
        Me.Theme1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Theme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Theme1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Theme1.Location = New System.Drawing.Point(0, 0)
        Me.Theme1.Name = "Theme1"
        Me.Theme1.Size = New System.Drawing.Size(486, 253)
        Me.Theme1.TabIndex = 1
        Me.Theme1.Text = "PDF STOP COPY REGISTRATION"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.SystemColors.Control
        Me.LabelX1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelX1.ForeColor = System.Drawing.Color.White
        Me.LabelX1.IsLink = False
        Me.LabelX1.Link = Nothing
        Me.LabelX1.Location = New System.Drawing.Point(45, 51)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(122, 19)
        Me.LabelX1.TabIndex = 9
        Me.LabelX1.Text = "License Name :"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.SystemColors.Control
        Me.LabelX2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.IsLink = False
        Me.LabelX2.Link = Nothing
        Me.LabelX2.Location = New System.Drawing.Point(42, 84)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(102, 21)
        Me.LabelX2.TabIndex = 10
        Me.LabelX2.Text = "License Key :"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.SystemColors.Control
        Me.LabelX3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.IsLink = False
        Me.LabelX3.Link = Nothing
        Me.LabelX3.Location = New System.Drawing.Point(41, 118)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(121, 21)
        Me.LabelX3.TabIndex = 11
        Me.LabelX3.Text = "Activation Code :"
        '
        'RegistrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 253)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Txtkey)
        Me.Controls.Add(Me.BtnLoadRegistration)
        Me.Controls.Add(Me.Txtname)
        Me.Controls.Add(Me.GtnRegister)
        Me.Controls.Add(Me.Theme1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "RegistrationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RegistrationForm"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnExit As TButton
    Friend WithEvents BtnLoadRegistration As TButton
    Friend WithEvents GtnRegister As TButton
    Friend WithEvents TxtCode As TTextBox
    Friend WithEvents Txtkey As TTextBox
    Friend WithEvents Txtname As TTextBox
    Friend WithEvents Theme1 As Theme
    Friend WithEvents LabelX1 As LabelX
    Friend WithEvents LabelX2 As LabelX
    Friend WithEvents LabelX3 As LabelX
End Class
