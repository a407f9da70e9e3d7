<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDisplayPassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' The search dialog, built once in New, goes with this form, so no finalizer lays out
            ' its owner later.
            If disposing Then frm.Dispose()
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
        Me.RichTxt_ = New System.Windows.Forms.RichTextBox()
        Me.BtnSearch = New PDF_STOP_COPY.TButton()
        Me.BtnExit = New PDF_STOP_COPY.TButton()
        Me.BtnClear = New PDF_STOP_COPY.TButton()
        Me.BtnSaveasfile = New PDF_STOP_COPY.TButton()
        Me.Theme1 = New PDF_STOP_COPY.Theme()
        Me.SuspendLayout()
        '
        'RichTxt_
        '
        Me.RichTxt_.Location = New System.Drawing.Point(20, 31)
        Me.RichTxt_.Name = "RichTxt_"
        Me.RichTxt_.Size = New System.Drawing.Size(417, 401)
        Me.RichTxt_.TabIndex = 1
        Me.RichTxt_.Text = ""
        '
        'BtnSearch
        '
        Me.BtnSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnSearch.BottomColor = System.Drawing.Color.Brown
        Me.BtnSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnSearch.Image = Nothing
        Me.BtnSearch.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnSearch.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnSearch.Location = New System.Drawing.Point(20, 438)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(98, 32)
        Me.BtnSearch.TabIndex = 5
        Me.BtnSearch.Text = "Search"
        Me.BtnSearch.TopColor = System.Drawing.Color.DodgerBlue
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.BottomColor = System.Drawing.Color.Brown
        Me.BtnExit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnExit.Image = Nothing
        Me.BtnExit.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnExit.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnExit.Location = New System.Drawing.Point(345, 438)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(92, 32)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.TopColor = System.Drawing.Color.DodgerBlue
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.Transparent
        Me.BtnClear.BottomColor = System.Drawing.Color.Brown
        Me.BtnClear.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnClear.Image = Nothing
        Me.BtnClear.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnClear.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnClear.Location = New System.Drawing.Point(241, 438)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(98, 32)
        Me.BtnClear.TabIndex = 3
        Me.BtnClear.Text = "Clear & Save"
        Me.BtnClear.TopColor = System.Drawing.Color.DodgerBlue
        '
        'BtnSaveasfile
        '
        Me.BtnSaveasfile.BackColor = System.Drawing.Color.Transparent
        Me.BtnSaveasfile.BottomColor = System.Drawing.Color.Brown
        Me.BtnSaveasfile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnSaveasfile.Image = Nothing
        Me.BtnSaveasfile.ImageAlignment = PDF_STOP_COPY.TButton.ImageAlignments.Left
        Me.BtnSaveasfile.ImageSize = New System.Drawing.Size(0, 0)
        Me.BtnSaveasfile.Location = New System.Drawing.Point(124, 438)
        Me.BtnSaveasfile.Name = "BtnSaveasfile"
        Me.BtnSaveasfile.Size = New System.Drawing.Size(111, 32)
        Me.BtnSaveasfile.TabIndex = 2
        Me.BtnSaveasfile.Text = "Save as File"
        Me.BtnSaveasfile.TopColor = System.Drawing.Color.DodgerBlue
        '
        'Theme1
        '
        Me.Theme1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Theme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Theme1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Theme1.Location = New System.Drawing.Point(0, 0)
        Me.Theme1.Name = "Theme1"
        Me.Theme1.Size = New System.Drawing.Size(458, 494)
        Me.Theme1.TabIndex = 0
        Me.Theme1.Text = "List of files & passwords"
        '
        'FormDisplayPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 494)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnSaveasfile)
        Me.Controls.Add(Me.RichTxt_)
        Me.Controls.Add(Me.Theme1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormDisplayPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormDisplayPassword"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Theme1 As Theme
    Friend WithEvents RichTxt_ As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnSaveasfile As TButton
    Friend WithEvents BtnClear As TButton
    Friend WithEvents BtnExit As TButton
    Friend WithEvents BtnSearch As TButton
End Class
