''' <summary>
''' The Stop Copy tab, through Form1's default instance, on PDFs made here: page i is 300 + 100 * i
''' points wide, so a page's width tells which source page it is.
''' </summary>
Public Class StopCopyTests
    ''' <summary>
    ''' Scratch folder for generated PDFs, outputs and images, wiped before each test.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "StopCopyTests")
    ''' <summary>
    ''' Form1's default instance is one object shared by every test here, so each test inherits what
    ''' the previous one left; the constructor resets the parts these tests rely on.
    ''' </summary>
    Private ReadOnly form As Form1 = PDF_STOP_COPY.My.MyProject.Forms.Form1

    ''' <summary>
    ''' xUnit runs this before each test: a fresh empty folder, the Stop Copy tab, no password,
    ''' watermark or extraction, and output going to Dir\out.
    ''' </summary>
    Public Sub New()
        ' Deleting recursively matters because one test compares an exact list of extracted files.
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Directory.CreateDirectory(Dir)
        form.Show()
        form.XVisualTabControl1.SelectedIndex = 0
        form.TxtNeededPassword.Text = ""
        form.Setwatermark = False
        form.Checkbox_UsePass_ToStop.Checked = False
        form.StExtractOriginal.Checked = False
        form.StExtractwithwatermark.Checked = False
        form.txt_StOutputDirectory.Text = Path.Combine(Dir, "out")
    End Sub

    ''' <summary>
    ''' Page 1 keeps the document's 400 x 600 size and page i &gt; 1 is 300 + 100 * i wide, so
    ''' widths run 400, 500, 600 for three pages.
    ''' </summary>
    Private Function MakePdf(ByVal name As String, ByVal pages As Integer, Optional ByVal password As String = Nothing) As String
        Dim file As String = Path.Combine(Dir, name)
        Dim doc As New iTextSharp.text.Document(New iTextSharp.text.Rectangle(400, 600))
        Using fs As New FileStream(file, FileMode.Create)
            Dim writer As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fs)
            ' The given password becomes the user (open) password, "owner" the owner password,
            ' with no permissions and 128-bit encryption.
            If password IsNot Nothing Then writer.SetEncryption(Text.Encoding.UTF8.GetBytes(password), Text.Encoding.UTF8.GetBytes("owner"), 0, iTextSharp.text.pdf.PdfWriter.STRENGTH128BITS)
            doc.Open()
            For i As Integer = 1 To pages
                ' SetPageSize affects the next page only, so it must come before NewPage; page 1
                ' therefore keeps the document's starting size.
                If i > 1 Then
                    doc.SetPageSize(New iTextSharp.text.Rectangle(300 + 100 * i, 600))
                    doc.NewPage()
                End If
                ' Real text on each page gives the content stream text operators that a protected
                ' copy must no longer contain.
                doc.Add(New iTextSharp.text.Paragraph("Secret text on page " & i))
            Next
            doc.Close()
        End Using
        Return file
    End Function

    ''' <summary>Clicks Protect File and waits for the run's end, closing its message boxes.</summary>
    Private Function Protect() As List(Of String)
        Return CloseDialogs(Sub()
                                form.BtnProtectPdf.PerformClick()
                                ' The run goes on while the caller waits, and the Protect button
                                ' is enabled again only at its end, so the loop polls every 10 ms,
                                ' pumping messages meanwhile.
                                Do Until form.BtnProtectPdf.Enabled
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(10)
                                Loop
                            End Sub)
    End Function

    ''' <summary>A user's left click on a TCheckbox: Click, then the toggle.</summary>
    Private Sub ClickBox(ByVal box As TCheckbox)
        ' Raises the protected OnMouseUp through reflection as a single left click at (1, 1).
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    Private Sub SetExtractDir(ByVal folder As String)
        ' Setting the non-public folder field directly skips the folder prompt that turning
        ' extraction on raises.
        GetType(Form1).GetField("DirToExtractPicture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, folder)
    End Sub

    <Fact>
    Public Sub Select_PDF_lists_one_checked_item_a_page_and_shows_the_first()
        Dim file As String = MakePdf("three.pdf", 3)
        form.LoadPdfToStop(file)
        Assert.Equal(file, form.TxtPDF_ToStop.Text)
        Assert.Equal(3, form.PageCount)
        ' The first item is a "List of pages" header, followed by one item per page; the four
        ' checked items are the header plus all three pages.
        Assert.Equal({"List of pages", "Page 1", "Page 2", "Page 3"}, form.ListOfPageToProtect.Items.Cast(Of String).ToArray())
        Assert.Equal(4, form.ListOfPageToProtect.CheckedItems.Count)
        ' The preview renders at 96/72 pixels per point: page 1 is 400 pt, 400 * 4 / 3 = 533.3, so
        ' 533 px.
        Assert.Equal(533, form.Pic_Page.Image.Width)
    End Sub

    <Fact>
    Public Sub A_locked_PDF_asks_for_its_password_and_wrong_ones_or_no_PDF_are_said()
        Dim file As String = MakePdf("locked.pdf", 2, "open")
        ' Without a password, loading shows the password fields and one message asking to press
        ' Enter, and no pages are loaded.
        Dim shown As List(Of String) = CloseDialogs(Sub() form.LoadPdfToStop(file))
        Assert.True(form.LblNeededPass.Visible AndAlso form.TxtNeededPassword.Visible)
        Assert.Contains("press Enter", Assert.Single(shown))
        Assert.Equal(0, form.PageCount)

        form.TxtNeededPassword.Text = "bad"
        shown = CloseDialogs(Sub() form.LoadPdfToStop(file))
        Assert.Equal("Err: Wrong password.", Assert.Single(shown))
        ' After a wrong password only the header item is left in the list.
        Assert.Equal(1, form.ListOfPageToProtect.Items.Count)

        form.TxtNeededPassword.Text = "open"
        ' Enter in the password box reloads the remembered file with the new password, giving its
        ' 2 pages.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.TxtNeededPassword, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal(2, form.PageCount)

        Dim notPdf As String = Path.Combine(Dir, "notes.pdf")
        IO.File.WriteAllText(notPdf, "not a PDF")
        shown = CloseDialogs(Sub() form.LoadPdfToStop(notPdf))
        Assert.StartsWith("Err: This file is not a valid PDF.", Assert.Single(shown))
        ' A file that is not a valid PDF clears the path box.
        Assert.Equal("", form.TxtPDF_ToStop.Text)
    End Sub

    <Fact>
    Public Sub Preview_shows_the_chosen_page_its_watermark_zooms_and_saves()
        form.LoadPdfToStop(MakePdf("three.pdf", 3))
        form.Setwatermark = True
        form.ListOfpageWatermark = New List(Of Integer) From {2}
        ' Item 2 is Page 2 (500 pt, so 667 px); it is in the watermark list, so the watermark
        ' preview is shown.
        form.ListOfPageToProtect.SelectedIndex = 2
        Assert.Equal(667, form.Pic_Page.Image.Width)
        Assert.True(form.PicWatermark.Visible)
        ' The saved file must really be JPEG, checked from its content rather than its name.
        form.SavePageImage(Path.Combine(Dir, "page2.jpg"))
        Using saved As Drawing.Image = Drawing.Image.FromFile(Path.Combine(Dir, "page2.jpg"))
            Assert.True(saved.RawFormat.Equals(Drawing.Imaging.ImageFormat.Jpeg))
        End Using

        ' With Check_loadPage on, selecting Page 3 (600 pt, which would render as 800 px) keeps
        ' the 667 px image, even after unchecking, while the watermark preview ends up hidden.
        form.Check_loadPage.Checked = True
        form.ListOfPageToProtect.SelectedIndex = 3
        form.Check_loadPage.Checked = False
        Assert.Equal(667, form.Pic_Page.Image.Width)
        Assert.False(form.PicWatermark.Visible)

        Dim size As Drawing.Size = form.Pic_Page.Size
        form.TButton3.PerformClick()
        ' After TButton3, a wheel event with delta 240 (two 120-unit notches) goes to the
        ' non-public handler and widens the preview to 1.12 times; TButton2 brings back the exact
        ' starting size.
        GetType(Form1).GetMethod("Pic_Page_MouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form.Pic_Page, New MouseEventArgs(MouseButtons.None, 0, 0, 0, 240)})
        Assert.Equal(CInt(size.Width * 1.12), form.Pic_Page.Width)
        form.TButton2.PerformClick()
        Assert.Equal(size, form.Pic_Page.Size)

        form.UncheckALLToolStripMenuItem.PerformClick()
        ' Uncheck all leaves one item checked; check all gives back four.
        Assert.Equal(1, form.ListOfPageToProtect.CheckedItems.Count)
        form.CheckALLToolStripMenuItem.PerformClick()
        Assert.Equal(4, form.ListOfPageToProtect.CheckedItems.Count)
    End Sub

    <Fact>
    Public Sub Protect_writes_image_pages_of_the_checked_pages_with_password_and_rights()
        form.LoadPdfToStop(MakePdf("two.pdf", 2))
        ' Item 1 is Page 1, so only Page 2 is protected.
        form.ListOfPageToProtect.SetItemChecked(1, False)
        form.Checkbox_UsePass_ToStop.Checked = True
        form.TxtOwnerPass_ToStop.Text = "boss"
        form.TxtUserPass_ToStop.Text = "reader"
        form.StSnapshot.Checked = True
        Assert.Empty(Protect())
        Assert.StartsWith("Finished", form.LblStStatus.Text)

        Dim output As String = Path.Combine(Dir, "out", "two_protected.pdf")
        ' The user password is needed even to open the file.
        Assert.Throws(Of iTextSharp.text.pdf.BadPasswordException)(Function() New iTextSharp.text.pdf.PdfReader(output))
        Dim reader As New iTextSharp.text.pdf.PdfReader(output, Text.Encoding.UTF8.GetBytes("reader"))
        Assert.Equal(1, reader.NumberOfPages)
        ' The single page is 500 pt wide, Page 2's width, so the unchecked Page 1 was dropped.
        Assert.Equal(500, CInt(reader.GetPageSize(1).Width))
        Assert.Equal(0, reader.Permissions And iTextSharp.text.pdf.PdfWriter.AllowCopy)
        Assert.NotEqual(0, reader.Permissions And iTextSharp.text.pdf.PdfWriter.AllowPrinting)
        ' No Tj/TJ text operators and no fonts: the page holds only an image, so its text can't be
        ' selected or copied.
        Assert.DoesNotMatch("Tj|TJ", Text.Encoding.ASCII.GetString(reader.GetPageContent(1)))
        Assert.Null(reader.GetPageN(1).GetAsDict(iTextSharp.text.pdf.PdfName.Resources).Get(iTextSharp.text.pdf.PdfName.Font))
    End Sub

    <Fact>
    Public Sub Stop_ends_the_run_after_the_page_in_hand()
        form.LoadPdfToStop(MakePdf("three.pdf", 3))
        CloseDialogs(Sub()
                         ' Stop is clicked at once, inside the same dialog-closing action; the
                         ' page being processed is still finished, so the output has 1 of 3 pages.
                         form.BtnProtectPdf.PerformClick()
                         Assert.True(form.BtnStopProcess.Enabled)
                         form.BtnStopProcess.PerformClick()
                         Do Until form.BtnProtectPdf.Enabled
                             Application.DoEvents()
                             Threading.Thread.Sleep(10)
                         Loop
                     End Sub)
        Assert.StartsWith("Stopped after 1 of 3 pages", form.LblStStatus.Text)
        Assert.Equal(1, New iTextSharp.text.pdf.PdfReader(Path.Combine(Dir, "out", "three_protected.pdf")).NumberOfPages)
    End Sub

    <Fact>
    Public Sub Watermark_lands_on_the_listed_page_only_and_images_are_extracted()
        form.LoadPdfToStop(MakePdf("three.pdf", 3))
        form.Setwatermark = True
        form.ListOfpageWatermark = New List(Of Integer) From {2}
        form.WatermarkPosition = False
        Dim red As New Drawing.Bitmap(10, 10)
        Drawing.Graphics.FromImage(red).Clear(Drawing.Color.Red)
        form.PicWatermark.Image = red
        form.PicWatermark.Parent = form.Pic_Page
        ' The watermark sits at the preview's top-left, half its width and half its height.
        form.PicWatermark.Bounds = New Drawing.Rectangle(0, 0, form.Pic_Page.Width \ 2, form.Pic_Page.Height \ 2)
        form.StExtractOriginal.Checked = True
        form.StExtractwithwatermark.Checked = True
        form.ComBoImageType.SelectedItem = "BMP"
        SetExtractDir(Path.Combine(Dir, "images"))
        Assert.Empty(Protect())

        ' Extracted images go to a subfolder named after the source file, with a plain and a
        ' watermarked image for every page.
        Dim folder As String = Path.Combine(Dir, "images", "three")
        Assert.Equal({"Page_1.bmp", "Page_1_watermark.bmp", "Page_2.bmp", "Page_2_watermark.bmp", "Page_3.bmp", "Page_3_watermark.bmp"},
                     Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        For page As Integer = 1 To 3
            Using img As New Drawing.Bitmap(Path.Combine(folder, "Page_" & page & "_watermark.bmp"))
                ' The sample point at (w/4, h/3) lies inside that top-left half-by-half area, so
                ' it is red on the listed Page 2 and white everywhere else.
                Assert.Equal(If(page = 2, Drawing.Color.Red.ToArgb(), Drawing.Color.White.ToArgb()), img.GetPixel(img.Width \ 4, img.Height \ 3).ToArgb())
            End Using
            Using img As New Drawing.Bitmap(Path.Combine(folder, "Page_" & page & ".bmp"))
                Assert.Equal(Drawing.Color.White.ToArgb(), img.GetPixel(img.Width \ 4, img.Height \ 3).ToArgb())
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Under_the_text_the_page_marks_stay_on_top_of_the_watermark()
        Dim page As New Drawing.Bitmap(20, 20)
        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(page)
            g.Clear(Drawing.Color.White)
            g.FillRectangle(Drawing.Brushes.Black, 8, 8, 4, 4)
        End Using
        Dim mark As New Drawing.Bitmap(4, 4)
        Drawing.Graphics.FromImage(mark).Clear(Drawing.Color.Red)
        ' Placement is a fraction of the page: the unit rectangle spreads the mark over the whole
        ' 20 x 20 page, as the red at (2, 2) and (10, 10) shows.
        Dim place As New Drawing.RectangleF(0, 0, 1, 1)
        Dim under As Drawing.Bitmap = StopCopyDLL.STP.AddWatermark(page, mark, place, True)
        ' With True, the black square at 8..11 stays on top of the watermark while white areas
        ' take the red.
        Assert.Equal(Drawing.Color.Black.ToArgb(), under.GetPixel(10, 10).ToArgb())
        Assert.Equal(Drawing.Color.Red.ToArgb(), under.GetPixel(2, 2).ToArgb())
        ' With False, the watermark covers everything, the black square included.
        Assert.Equal(Drawing.Color.Red.ToArgb(), StopCopyDLL.STP.AddWatermark(page, mark, place, False).GetPixel(10, 10).ToArgb())
    End Sub

    <Fact>
    Public Sub Protect_says_a_missing_file_no_checked_page_or_a_bad_password()
        form.TxtPDF_ToStop.Text = ""
        Assert.Equal("Info: Please select a PDF file.", Assert.Single(Protect()))
        form.LoadPdfToStop(MakePdf("two.pdf", 2))
        form.UncheckALLToolStripMenuItem.PerformClick()
        Assert.Equal("Info: Please check the pages to protect.", Assert.Single(Protect()))
        ' The right password is set so the locked file loads; changing it to "bad" afterwards
        ' shows that Protect reads the box again when it reopens the file.
        form.TxtNeededPassword.Text = "open"
        form.LoadPdfToStop(MakePdf("locked.pdf", 2, "open"))
        form.TxtNeededPassword.Text = "bad"
        Assert.StartsWith("Err: The PDF can't be opened: check its password.", Assert.Single(Protect()))
    End Sub

    <Fact>
    Public Sub Use_Password_turns_the_boxes_on_and_Hidden_hides_them()
        ClickBox(form.Checkbox_UsePass_ToStop)
        Assert.True(form.TxtOwnerPass_ToStop.Enabled AndAlso form.TxtUserPass_ToStop.Enabled)
        ClickBox(form.Checkbox_UsePass_ToStop)
        Assert.False(form.TxtOwnerPass_ToStop.Enabled OrElse form.TxtUserPass_ToStop.Enabled)
        ' State carries over between tests, so the current hide setting is read first; one click
        ' leaves both boxes masked exactly when they were not hidden before.
        Dim hidden As Boolean = form.Checkbox_HidePass_ToStop.Checked
        ClickBox(form.Checkbox_HidePass_ToStop)
        Assert.Equal(Not hidden, form.TxtOwnerPass_ToStop.UseSystemPasswordChar AndAlso form.TxtUserPass_ToStop.UseSystemPasswordChar)
    End Sub

    <Fact>
    Public Sub Turning_extraction_on_asks_for_its_folder()
        ' The constructor leaves extraction off, so this click turns it on and raises one prompt
        ' for the folder; turning it off raises none.
        Assert.Single(CloseDialogs(Sub() ClickBox(form.StExtractOriginal)))
        Assert.True(form.StExtractOriginal.Checked)
        Assert.Empty(CloseDialogs(Sub() ClickBox(form.StExtractOriginal)))
    End Sub

    <Fact>
    Public Sub Add_watermark_needs_a_PDF_and_Remove_clears_it()
        form.TxtPDF_ToStop.Text = ""
        Assert.Equal("Info: Please select a PDF file first.", Assert.Single(CloseDialogs(Sub() form.BtnAddwatermark.PerformClick())))
        form.LoadPdfToStop(MakePdf("two.pdf", 2))
        ' With a PDF loaded, the button opens exactly one dialog.
        Assert.Single(CloseDialogs(Sub() form.BtnAddwatermark.PerformClick()))
        form.Setwatermark = True
        form.watermarkImagePath = "mark.png"
        form.ListOfpageWatermark.Add(1)
        form.PicWatermark.Image = New Drawing.Bitmap(4, 4)
        ' Remove must clear the flag, the image path, the page list and the preview image
        ' together.
        form.BtnRemoveWatermark.PerformClick()
        Assert.False(form.Setwatermark)
        Assert.Null(form.watermarkImagePath)
        Assert.Empty(form.ListOfpageWatermark)
        Assert.Null(form.PicWatermark.Image)
    End Sub

    <Fact>
    Public Sub License_Key_Display_password_and_Add_watermark_dispose_their_dialogs()
        form.LoadPdfToStop(MakePdf("one.pdf", 1))
        Dim closed As New List(Of Form)
        For Each button As Object In {form.BtnLicenseKey, form.TButton5, form.BtnAddwatermark}
            ' The buttons are held as Object, so PerformClick is late-bound; each closed dialog is
            ' added to the list in order and must end up disposed.
            CloseDialogs(Sub() button.PerformClick(), closed)
        Next
        Assert.Equal({"RegistrationForm", "FormDisplayPassword", "watermarkForm"}, closed.Select(Function(f) f.GetType().Name).ToArray())
        Assert.True(closed.All(Function(f) f.IsDisposed))
    End Sub

    <Fact>
    Public Sub The_watermark_slider_redraws_a_missing_preview_at_the_custom_size()
        form.LoadPdfToStop(MakePdf("two.pdf", 2))
        Dim mark As String = Path.Combine(Dir, "mark.png")
        Using picture As New Drawing.Bitmap(40, 20)
            picture.Save(mark, Drawing.Imaging.ImageFormat.Png)
        End Using
        Using dialog As New watermarkForm
            dialog.Show()
            dialog.Txtimage.Text = mark
            dialog.CustomWatermark.Checked = True
            dialog.CustomPicWidth.Value = 120
            dialog.CustomPicHeight.Value = 80
            form.PicWatermark.Image = Nothing
            ' Raises the protected OnClick on the dialog's slider; with the custom size on and no
            ' preview image, this redraws the preview at 120 x 80.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog.ThScrollBar1, {EventArgs.Empty})
            Assert.NotNull(form.PicWatermark.Image)
            Assert.Equal(New Drawing.Size(120, 80), form.PicWatermark.Size)
        End Using
    End Sub

    <Fact>
    Public Sub The_opacity_slider_draws_its_thumb_at_Value_and_dragging_it_keeps_Value_in_range()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using slider As New THScrollBar With {.Size = New Drawing.Size(243, 24), .Maximum = 100, .Value = 50}
            Using picture As New Drawing.Bitmap(243, 24)
                slider.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, 243, 24))
                ' At Value 50 of 100, x = 20 is in the filled part and x = 200 is not, so the fill
                ' stops at the thumb.
                Assert.Equal(Drawing.Color.FromArgb(0, 191, 255).ToArgb(), picture.GetPixel(20, 12).ToArgb())
                Assert.NotEqual(Drawing.Color.FromArgb(0, 191, 255).ToArgb(), picture.GetPixel(200, 12).ToArgb())
            End Using
            GetType(THScrollBar).GetMethod("OnMouseDown", flags).Invoke(slider, {New MouseEventArgs(MouseButtons.Left, 1, 121, 12, 0)})
            ' Dragging from x = 121 to 180 raises Value from 50 to 77.
            GetType(THScrollBar).GetMethod("OnMouseMove", flags).Invoke(slider, {New MouseEventArgs(MouseButtons.Left, 0, 180, 12, 0)})
            Assert.Equal(77, slider.Value)
        End Using
        Using slider As New THScrollBar With {.Size = New Drawing.Size(243, 24)}
            GetType(THScrollBar).GetMethod("OnMouseDown", flags).Invoke(slider, {New MouseEventArgs(MouseButtons.Left, 1, 10, 12, 0)})
            ' Minimum is raised after the first press and a redraw made; dragging left to x = 0
            ' then stops at the new Minimum of 10, not below it.
            slider.Minimum = 10
            slider.DrawToBitmap(New Drawing.Bitmap(243, 24), New Drawing.Rectangle(0, 0, 243, 24))
            GetType(THScrollBar).GetMethod("OnMouseDown", flags).Invoke(slider, {New MouseEventArgs(MouseButtons.Left, 1, 32, 12, 0)})
            GetType(THScrollBar).GetMethod("OnMouseMove", flags).Invoke(slider, {New MouseEventArgs(MouseButtons.Left, 0, 0, 12, 0)})
            Assert.Equal(10, slider.Value)
        End Using
    End Sub
End Class
