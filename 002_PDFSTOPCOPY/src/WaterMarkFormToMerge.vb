' Lets the user choose a watermark image, adjust its opacity and placement, and store the result
' in Form1's shared fields. On load, if Form1 holds no watermark bitmap, it prefills the path from
' the watermark directory and then restores the controls from Form1's saved settings. Adding a
' watermark writes the opacity-adjusted bitmap and the placement values, then sets
' SetWatermarkTo_Merge. Removing one clears the bitmap and that flag.
Imports System.IO
Public Class WaterMarkFormToMerge

    Private Sub WaterMarkFormToMerge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim diInfo As DirectoryInfo
        Dim AllowedExtensions() As String
        Dim Files() As FileSystemInfo
        Try

            If Directory.Exists(Form1.watermarkDirectory) AndAlso Form1.WaterMarkFor_merge Is Nothing Then
                AllowedExtensions = {".BMP", ".JPEG", ".PNG", ".JPG"}
                diInfo = New IO.DirectoryInfo(Form1.watermarkDirectory)
                ' Only the newest entry by creation time is checked, so if it is a folder or a
                ' non-image, nothing is prefilled even when older images exist.
                Files = (From n As FileSystemInfo In diInfo.GetFileSystemInfos Order By n.CreationTime Descending).ToArray
                If Files.Length > 0 AndAlso AllowedExtensions.Contains(Files(0).Extension.ToUpper) Then
                    Me.TxtwatermarkPath.Text = Files(0).FullName
                End If
            End If

            If Form1.WaterMarkFor_merge Is Nothing Then
                Me.TComboBoxXx.SelectedIndex = 1
            End If


            ' Each checkbox pair is set from one Boolean, so exactly one of each pair is checked.
            Me.FillwatermarkX.Checked = Form1.DockImage
            Me.AutoSizewatermarkX.Checked = Not Form1.DockImage
            Me.TComboBoxXx.SelectedIndex = Form1.XpointLocation_
            Me.UnderTextX.Checked = Form1.WatermarkPosition_
            Me.OverTextX.Checked = Not Form1.WatermarkPosition_
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnSelect_img_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect_img.Click
        Dim dlg As New OpenFileDialog With {.Filter = "Supported files |*.png;*.jpg;*.bmp"}
        With dlg
            If Directory.Exists(Form1.watermarkDirectory) Then
                .InitialDirectory = Form1.watermarkDirectory
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not File.Exists(.FileName) Then
                    Return
                End If
                Me.TxtwatermarkPath.Text = .FileName
            End If
        End With
    End Sub
    Private Sub BtnRemove_exit_Click(sender As System.Object, e As System.EventArgs) Handles BtnRemove_exit.Click
        Form1.WaterMarkFor_merge = Nothing
        Form1.SetWatermarkTo_Merge = False
        Me.Close()
    End Sub

    Private Sub TComboBoxXx_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TComboBoxXx.SelectedIndexChanged
        ' An excluded index moves to the next one, and that assignment raises this handler again,
        ' so a run of excluded indexes is skipped one after another.
        If TComboBoxXx.ExcludedList.Contains(TComboBoxXx.SelectedIndex) Then
            TComboBoxXx.SelectedIndex += 1
        End If

        Dim itemText As String = TComboBoxXx.SelectedItem
        With TComboBoxXx
            ' Indexes 0, 4 and 8 leave the label unchanged; for example, index 6 gives "{Middle} -
            ' {item text}".
            Select Case .SelectedIndex
                Case 1 To 3
                    LabelLocation.Text = "{TOP} - {" & itemText & "}"
                Case 5 To 7
                    LabelLocation.Text = "{Middle} - {" & itemText & "}"
                Case Is > 8
                    LabelLocation.Text = "{Bottom} - {" & itemText & "}"
            End Select
        End With
        Form1.XpointLocation_ = TComboBoxXx.SelectedIndex
    End Sub

    Private Sub BtnAdd_watermark_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd_watermark.Click
        If String.IsNullOrWhiteSpace(Me.TxtwatermarkPath.Text) OrElse Not File.Exists(Me.TxtwatermarkPath.Text) Then
            MsgBox("Please select watermark.", MsgBoxStyle.Exclamation, "Error")
            Return
        End If

        Dim lastPdfIndex As Integer = Form1.ListOffileTo_merge.Items.Count - 1
        With Form1

            If .SaveWaterMark.CheckBoolean Then
                Call STP.CopyFile(Me.TxtwatermarkPath.Text, Path.Combine(Form1.watermarkDirectory, Path.GetFileName(Me.TxtwatermarkPath.Text)), True)
            End If
        End With

        ' The opacity is the slider's value as a fraction: 50 gives 0.5.
        Using bt As New Bitmap(Me.TxtwatermarkPath.Text)
            Form1.WaterMarkFor_merge = STP.ChangeOpacity(bt, Me.ThScrollBar1.Value / 100)
        End Using
        Form1.DockImage = Me.FillwatermarkX.CheckBoolean

        Form1.XpointLocation_ = Me.TComboBoxXx.SelectedIndex
        Form1.WatermarkPosition_ = Me.UnderTextX.CheckBoolean
        ' The flag is set only after the bitmap and placement values have been stored.
        Form1.SetWatermarkTo_Merge = True
        Me.Close()
    End Sub
End Class
