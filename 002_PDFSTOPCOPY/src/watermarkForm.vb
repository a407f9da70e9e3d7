' Lets the user pick a small image, preview it as a watermark over Form1's page picture, and
' record which pages get it and how. Image choice, sizing mode, opacity scroll bar and position
' combo all end in DrawWatermark or WaterMarklocation, which change Form1.PicWatermark directly.
' Form1's default instance holds all shared state: the preview box, the page list, the image path,
' the position index and the Setwatermark flag. BtnAddwaterMark commits that state and BtnExit
' clears it.
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Drawing
Imports System.Runtime.InteropServices


Public Class watermarkForm

    ''' <summary>
    ''' The custom and fill radio buttons are wired here because their handlers have no Handles
    ''' clause. Both handlers only redraw the preview.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler CustomWatermark.CheckedChanged, AddressOf CustomWatermark_CheckedChanged
        AddHandler Fillwatermark.CheckedChanged, AddressOf Fillwatermark_CheckedChanged
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the image in Txtimage at the given opacity (scroll value / 100, so
    ''' 50 gives 0.5). It does nothing unless both the image file and Form1's PDF file exist. The
    ''' checked sizing mode sets the preview's size, dock and size mode. The preview is then placed
    ''' inside Pic_Page, so its location is relative to the page.
    ''' </summary>
    Private Sub DrawWatermark(ByVal Opacity As Single)
        If Not File.Exists(Txtimage.Text) Then Exit Sub
        Dim pdfSettings As New StopCopy.Pdf_Settings

        Dim pdfPageSize As iTextSharp.text.Rectangle
        Dim ImageWidth As Single
        Dim ImageHeight As Single
        Dim ImageCustom As Bitmap
        With Form1
            If File.Exists(.TxtPDF_ToStop.Text) Then

                pdfPageSize = pdfSettings.Getpdfpagesize(.TxtPDF_ToStop.Text, .ListOfPageToProtect.SelectedItem, .TxtNeededPassword.Text)
                ImageCustom = Bitmap.FromFile(Txtimage.Text)
                ' Custom mode sizes the box from the two numeric controls and stretches the image
                ' to fit.
                If CustomWatermark.Checked Then
                    .PicWatermark.Dock = DockStyle.None
                    ImageHeight = Convert.ToSingle(CustomPicHeight.Value)
                    ImageWidth = Convert.ToSingle(CustomPicWidth.Value)
                    .PicWatermark.Size = New Size(ImageHeight, ImageWidth)
                    ImageHeight = ImageHeight * 100 / 60.85
                    ImageWidth = ImageWidth * 100 / 73.5
                    .PicWatermark.Size = New Size(CustomPicWidth.Value, CustomPicHeight.Value)
                    .PicWatermark.SizeMode = PictureBoxSizeMode.StretchImage
                    .PicWatermark.Location = WaterMarklocation(TComboBox221.SelectedIndex)
                ElseIf AutoSizewatermark.Checked Then

                    ImageHeight = 60.85 * ImageCustom.Width / 100
                    ImageWidth = 73.5 * ImageCustom.Height / 100

                    .PicWatermark.Size = New Size(ImageHeight, ImageWidth)
                    .PicWatermark.Dock = DockStyle.None
                    .PicWatermark.SizeMode = PictureBoxSizeMode.StretchImage
                    .PicWatermark.Location = WaterMarklocation(TComboBox221.SelectedIndex)
                ElseIf Fillwatermark.Checked Then

                    ImageHeight = ImageHeight * 100 / 60.85
                    ImageWidth = ImageWidth * 100 / 73.5
                    .PicWatermark.Size = New Size(ImageHeight, ImageWidth)
                    .PicWatermark.SizeMode = PictureBoxSizeMode.AutoSize
                    .PicWatermark.Dock = DockStyle.Fill
                    ' The bitmap is rescaled to the page picture's size, so the preview covers the
                    ' whole page; the one read from the file is released.
                    Dim Loaded As Bitmap = ImageCustom
                    ImageCustom = New Bitmap(Loaded, .Pic_Page.Width, .Pic_Page.Height)
                    Loaded.Dispose()
                End If
                .PicWatermark.Visible = True
                .PicWatermark.Parent = .Pic_Page
                ' The source bitmap is disposed right after the opacity call.
                .PicWatermark.Image = STP.ChangeOpacity(ImageCustom, Opacity)
                ImageCustom.Dispose()

                ' Placed again here because the box may have just changed size or parent.
                .PicWatermark.Location = WaterMarklocation(TComboBox221.SelectedIndex)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Accepts only .PNG, .JPEG, .JPG or .BMP names, in any letter case, whose bitmap is at most
    ''' 400 pixels on each side. For example, 400x400 passes and 401x10 fails. Each branch loads the
    ''' file only to read its size and disposes it.
    ''' </summary>
    Private Function Checkvalidimage(ByVal imgpath As String) As Boolean
        Dim img As Bitmap
        If Not File.Exists(imgpath) Then Return False
        If Not imgpath.ToUpper.EndsWith(".PNG") Then
            If Not imgpath.ToUpper.EndsWith(".JPEG") Then
                If Not imgpath.ToUpper.EndsWith(".JPG") Then
                    If Not imgpath.ToUpper.EndsWith(".BMP") Then
                        Return False
                    Else
                        img = Bitmap.FromFile(imgpath)
                        If img.Width > 400 OrElse img.Height > 400 Then img.Dispose() : Return False
                    End If
                Else
                    img = Bitmap.FromFile(imgpath)
                    If img.Width > 400 OrElse img.Height > 400 Then img.Dispose() : Return False
                End If
            Else
                img = Bitmap.FromFile(imgpath)
                If img.Width > 400 OrElse img.Height > 400 Then img.Dispose() : Return False
            End If
        Else
            img = Bitmap.FromFile(imgpath)
            If img.Width > 400 OrElse img.Height > 400 Then img.Dispose() : Return False
        End If

        img.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Opens the dialog in the saved watermark folder when that folder exists. The image is stored
    ''' and drawn only after Checkvalidimage passes.
    ''' </summary>
    Private Sub BtnSelectimg_Click(sender As Object, e As EventArgs) Handles BtnSelectimg.Click
        Dim opendl As OpenFileDialog
        opendl = New OpenFileDialog() With {.Filter = "Supported files |*.png;*.jpg;*.bmp"}
        With opendl
            If Directory.Exists(Form1.watermarkDirectory) Then
                .InitialDirectory = Form1.watermarkDirectory
            End If
            If .ShowDialog = DialogResult.OK Then
                If Not Checkvalidimage(.FileName) Then
                    MsgBox("invalid image parameters size." & vbCrLf & "Maximum Size : 400*400", MsgBoxStyle.Exclamation, "Err")
                    Exit Sub
                End If

                Txtimage.Text = .FileName
                If Not File.Exists(Txtimage.Text) Then Exit Sub
                DrawWatermark(ThScrollBar1.Value / 100)
            End If
        End With
    End Sub
    ''' <summary>
    ''' When the preview is empty, the newest entry in the watermark folder (by creation time) is
    ''' preselected if its extension is an accepted image type.
    ''' </summary>
    Private Sub watermark_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Directory.Exists(Form1.watermarkDirectory) Then
            If Form1.PicWatermark.Image Is Nothing Then

                Dim validformat() As String = New String() {".BMP", ".JPEG", ".PNG", ".JPG"}
                Dim dir As DirectoryInfo = New DirectoryInfo(Form1.watermarkDirectory)
                Dim extensionFiles As FileSystemInfo() = dir.GetFileSystemInfos()

                If extensionFiles.Count > 0 Then
                    extensionFiles = extensionFiles.OrderByDescending(Function(n) n.CreationTime).ToArray
                    If validformat.Contains(extensionFiles(0).Extension.ToUpper) Then
                        Txtimage.Text = extensionFiles(0).FullName
                    End If
                End If
            End If
        End If

        With Form1
            ' CustomSize keeps the preview size as the form opens. The numeric controls are seeded
            ' only when both sides are under 400.
            CustomSize = .PicWatermark.Size
            If CustomSize.Width < 400 AndAlso CustomSize.Height < 400 Then
                CustomPicWidth.Value = CustomSize.Width
                CustomPicHeight.Value = CustomSize.Height
            End If
            ' With no preview yet, position index 1 (top left) is chosen and a first preview
            ' drawn.
            If .PicWatermark.Image Is Nothing Then
                TComboBox221.SelectedIndex = 1
                DrawWatermark(ThScrollBar1.Value / 100)
            End If

            StartPosition = FormStartPosition.CenterParent
            Txtpages.Text = ""
            Form1.ListOfpageWatermark.Clear()

            ' Fills the page box with "1,2,...,Count-1" from Form1's page list, so four items give
            ' "1,2,3". With a single item the box stays empty.
            For i As Integer = 1 To .ListOfPageToProtect.Items.Count - 1
                If i <> .ListOfPageToProtect.Items.Count - 1 Then
                    Txtpages.Text += i & ","
                Else
                    Txtpages.Text &= i
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Cancels the watermark by clearing the preview, the page list, the flag and the path in
    ''' Form1.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        With Form1
            .PicWatermark.Image = Nothing
            Form1.ListOfpageWatermark.Clear()

            .Setwatermark = False
            .watermarkImagePath = Nothing
        End With
        Close()
    End Sub
    ''' <summary>
    ''' Requires a preview image. It rebuilds Form1's page list from the comma list, keeping numeric
    ''' entries no greater than PageCount. "2,x,9" with five pages gives just 2. There are
    ''' commaCount + 1 split pieces, so index i stays in range.
    ''' </summary>
    Private Sub BtnAddwaterMark_Click(sender As Object, e As EventArgs) Handles BtnAddwaterMark.Click
        With Form1
            If .PicWatermark.Image Is Nothing Then
                MsgBox("Please select watermark picture", MsgBoxStyle.Exclamation, "Info")
                Exit Sub
            Else
                Form1.ListOfpageWatermark.Clear()

                Dim commaCount As Integer = 0
                Dim charNeeded As Char = ","
                Dim arraySplit() As String
                commaCount = (From c As Char In Txtpages.Text Where Convert.ToString(c) = "," Select c).Count

                If .PageCount > 0 Then
                    For i As Integer = 0 To commaCount
                        arraySplit = Txtpages.Text.Split(charNeeded)
                        If IsNumeric(arraySplit(i)) Then
                            If CInt(arraySplit(i)) <= .PageCount Then
                                Form1.ListOfpageWatermark.Add(CInt(arraySplit(i)))
                            End If
                        End If
                    Next
                End If

                ' Stores the under-text choice, the image path and the enabled flag. It copies the
                ' image into the watermark folder when saving is checked.
                Form1.WatermarkPosition = UnderText.CheckBoolean
                .watermarkImagePath = Txtimage.Text
                .Setwatermark = True

                If .SaveWaterMark.CheckBoolean Then
                    STP.CopyFile(Txtimage.Text, IO.Path.Combine(Form1.watermarkDirectory, IO.Path.GetFileName(Txtimage.Text)), True)
                End If
            End If
        End With

        ' The preview is shown only if the selected page index equals one of the chosen pages. The
        ' loop stops at the first match, and an empty list leaves visibility unchanged.
        For k As Integer = 0 To Form1.ListOfpageWatermark.Count - 1
            If Form1.ListOfPageToProtect.SelectedIndex - Form1.ListOfpageWatermark.Item(k) = 0 Then
                Form1.PicWatermark.Visible = True
                Exit For
            Else
                Form1.PicWatermark.Visible = False
            End If
        Next
        Close()
    End Sub

    ''' <summary>
    ''' Redraws at the new opacity. The size from form load is restored first, so a resized preview
    ''' starts over.
    ''' </summary>
    Private Sub ThScrollBar1_Click(sender As Object, e As EventArgs) Handles ThScrollBar1.Click
        If String.IsNullOrWhiteSpace(Txtimage.Text) Then Exit Sub
        If Not File.Exists(Txtimage.Text) Then Exit Sub

        With Form1
            ' The old preview bitmap, if there is one, is released before a new one is made.
            If .PicWatermark.Image IsNot Nothing Then .PicWatermark.Image.Dispose()
            .PicWatermark.Image = Nothing
            .PicWatermark.Size = CustomSize
            DrawWatermark(ThScrollBar1.Value / 100)
        End With

    End Sub
    ''' <summary>
    ''' Auto size first resets the preview to 75x33, then redraws.
    ''' </summary>
    Private Sub AutoSizewatermark_CheckedChanged() Handles AutoSizewatermark.CheckedChanged
        Form1.PicWatermark.Size = New Drawing.Size(75, 33)
        DrawWatermark(ThScrollBar1.Value / 100)
    End Sub
    Private Sub CustomWatermark_CheckedChanged()
        DrawWatermark(ThScrollBar1.Value / 100)
    End Sub
    Private Sub Fillwatermark_CheckedChanged()
        CustomWatermark_CheckedChanged()
    End Sub
    ''' <summary>
    ''' Resizes the preview live from both numeric controls without redrawing the image.
    ''' </summary>
    Private Sub CustomPicWidth_ValueChanged(sender As Object, e As EventArgs) Handles CustomPicWidth.ValueChanged
        With Form1
            .PicWatermark.Size = New Drawing.Size(Convert.ToInt32(CustomPicWidth.Value), Convert.ToInt32(CustomPicHeight.Value))
        End With

    End Sub

    Private Sub CustomPicHeight_ValueChanged(sender As Object, e As EventArgs) Handles CustomPicHeight.ValueChanged
        With Form1
            .PicWatermark.Size = New Drawing.Size(Convert.ToInt32(CustomPicWidth.Value), Convert.ToInt32(CustomPicHeight.Value))
        End With
    End Sub
    ''' <summary>
    ''' Preview size captured when the form loads.
    ''' </summary>
    Private CustomSize As Size
    ''' <summary>
    ''' Indexes in the combo's ExcludedList are skipped by moving to the next one. Indexes 1 to 3
    ''' are labeled top, 5 to 7 middle and above 8 bottom. The index is also stored in
    ''' Form1.XpointLocation.
    ''' </summary>
    Private Sub TComboBox221_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TComboBox221.SelectedIndexChanged

        If TComboBox221.ExcludedList.Contains(TComboBox221.SelectedIndex) Then
            TComboBox221.SelectedIndex += 1
        End If
        Dim itemText As String = TComboBox221.SelectedItem
        Select Case TComboBox221.SelectedIndex
            Case 1 To 3
                LabelLocation.Text = "{TOP} - {" & itemText & "}"
            Case 5 To 7
                LabelLocation.Text = "{Middle} - {" & itemText & "}"
            Case Is > 8
                LabelLocation.Text = "{Bottom} - {" & itemText & "}"
        End Select
        Form1.PicWatermark.Location = WaterMarklocation(TComboBox221.SelectedIndex)
        Form1.XpointLocation = TComboBox221.SelectedIndex
    End Sub

    ''' <summary>
    ''' Maps a position index to the preview's top-left point inside Pic_Page: 1 to 3 top row, 5 to
    ''' 7 middle row, 9 to 11 bottom row, each left, centre, right. For a 600x800 page and a 100x50
    ''' preview, index 6 gives (250, 375). Any other index gives the top-left corner.
    ''' </summary>
    Public Shared Function WaterMarklocation(ByVal index_ As Integer) As Point
        With Form1
            Select Case index_
                Case 1
                    Return New Point(0, 0)
                Case 2
                    Return New Point((.Pic_Page.Width - .PicWatermark.Width) / 2, 0)
                Case 3
                    Return New Point(.Pic_Page.Width - .PicWatermark.Width, 0)
                Case 5
                    Return New Point(0, (.Pic_Page.Height - .PicWatermark.Height) / 2)
                Case 6
                    Return New Point((.Pic_Page.Width - .PicWatermark.Width) / 2, (.Pic_Page.Height - .PicWatermark.Height) / 2)
                Case 7
                    Return New Point(.Pic_Page.Width - .PicWatermark.Width, (.Pic_Page.Height - .PicWatermark.Height) / 2)
                Case 9
                    Return New Point(0, .Pic_Page.Height - .PicWatermark.Height)
                Case 10
                    Return New Point((.Pic_Page.Width - .PicWatermark.Width) / 2, .Pic_Page.Height - .PicWatermark.Height)
                Case 11
                    Return New Point(.Pic_Page.Width - .PicWatermark.Width, .Pic_Page.Height - .PicWatermark.Height)
                Case Else
                    Return New Point(0, 0)
            End Select
        End With
    End Function
End Class
