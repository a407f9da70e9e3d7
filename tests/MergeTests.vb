''' <summary>
''' Drives the merge tab of the application's default Form1 instance, using small PDFs built with
''' iTextSharp in a fresh temp folder, where each page's width tells which file and page it came
''' from. The constructor shows the form, selects the merge tab, clears the file list and points the
''' output at an empty out subfolder; Dispose deletes the whole folder. Tests add rows through
''' AddFileTo_merge or AddFolderTo_merge, click the form's buttons and menu items, and then read the
''' list columns, the status label and the single output file. Merge starts a run, pumps messages
''' until the form leaves its waiting state, joins the worker thread and returns the file it wrote.
''' The form instance is shared by every test, so options a test turns on are turned off again in
''' Finally blocks.
''' </summary>
Public Class MergeTests
    Implements IDisposable

    ''' <summary>
    ''' Every test gets this same instance, so whatever one test leaves on the form is seen by the
    ''' next.
    ''' </summary>
    Private ReadOnly form As Form1 = PDF_STOP_COPY.My.MyProject.Forms.Form1
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "MergeTests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        form.Show()
        form.XVisualTabControl1.SelectedTab = form.TabPage2
        Directory.CreateDirectory(dir)
        form.BtnClearList.PerformClick()
        ' The out folder starts empty, so Merge's Single finds exactly the merged file.
        form.Txt_Output_Directory_To_Merge.Text = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' A PDF whose pages have the given widths (the tests tell pages apart by them), encrypted when
    ''' a user password is given.
    ''' </summary>
    Private Function MakePdf(ByVal name As String, ByVal widths As Integer(), Optional ByVal userPassword As String = Nothing) As String
        Dim file As String = Path.Combine(dir, name)
        Dim doc As New iTextSharp.text.Document()
        Dim writer As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New FileStream(file, FileMode.Create))
        ' Encryption has to be set before the document opens; readers then need the user password,
        ' and only printing is granted.
        If userPassword IsNot Nothing Then writer.SetEncryption(True, userPassword, "owner", iTextSharp.text.pdf.PdfWriter.AllowPrinting)
        For Each width As Integer In widths
            doc.SetPageSize(New iTextSharp.text.Rectangle(width, 300))
            ' The page size takes effect on the page begun by Open or NewPage, so widths {200,
            ' 201} give two pages, 200 and 201 wide and 300 tall.
            If doc.IsOpen() Then doc.NewPage() Else doc.Open()
            ' Each page gets content because iText does not emit empty pages.
            doc.Add(New iTextSharp.text.Paragraph("page"))
        Next
        doc.Close()
        Return file
    End Function

    Private Function Column(ByVal index As Integer) As String()
        Return form.ListOffileTo_merge.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(index).Text).ToArray()
    End Function

    Private Sub SelectRow(ByVal index As Integer)
        ' Move and delete act on the selection, so exactly one row is left selected.
        form.ListOffileTo_merge.SelectedItems.Clear()
        form.ListOffileTo_merge.Items(index).Selected = True
    End Sub

    ''' <summary>
    ''' Starts the merge and pumps messages until it ends; the merged file.
    ''' </summary>
    Private Function Merge(Optional ByVal stopAtOnce As Boolean = False) As String
        form.BtnStartMerge.PerformClick()
        ' Stop is clicked before any message is pumped, so the worker sees it while handling the
        ' first file.
        If stopAtOnce Then form.BtnStopprocess_.PerformClick()
        Dim until As Date = Now.AddSeconds(30)
        ' The 30-second deadline ends the wait even if the form never leaves its waiting state.
        Do While form.XVisualTabControl1.SetWaiting AndAlso Now < until
            Application.DoEvents()
        Loop
        ' The worker ends just after the waiting box goes, and Start Merge is ignored until it has.
        CType(GetType(Form1).GetField("MyThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), Threading.Thread).Join()
        ' Single throws unless out holds exactly one file, which is why a test that merges twice
        ' deletes the first output.
        Return Directory.GetFiles(Path.Combine(dir, "out")).Single()
    End Function

    Private Function PageWidths(ByVal reader As iTextSharp.text.pdf.PdfReader) As Integer()
        ' Page numbers are 1-based; a file made with {100, 101} gives back {100, 101}.
        Return Enumerable.Range(1, reader.NumberOfPages).Select(Function(i) CInt(reader.GetPageSize(i).Width)).ToArray()
    End Function

    ''' <summary>
    ''' Clicks a TCheckbox as the mouse does: Click, then the toggle.
    ''' </summary>
    Private Sub ClickCheckbox(ByVal box As TCheckbox)
        ' Calls the protected handler directly at (0, 0), so no window handle or message is
        ' needed.
        GetType(TCheckbox).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    <Fact>
    Public Sub List_adds_a_folder_and_files_moves_removes_and_checks_rows()
        ' b.pdf is created before a.pdf so the listing below shows that rows come sorted by name,
        ' not by creation order.
        MakePdf("b.pdf", {200, 201})
        MakePdf("a.pdf", {100})
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        MakePdf(Path.Combine("sub", "c.pdf"), {300})
        form.Checkbox_Search_In_subfolders.Checked = False
        ' With subfolder search off, only a.pdf and b.pdf from the top folder are listed.
        form.AddFolderTo_merge(dir)
        Assert.Equal(dir, form.TxtFile_To_merge_Directory.Text)
        Assert.Equal({"a.pdf", "b.pdf"}, Column(1).Select(Function(f) Path.GetFileName(f)).ToArray())
        form.BtnClearList.PerformClick()
        form.Checkbox_Search_In_subfolders.Checked = True
        form.AddFolderTo_merge(dir)
        Assert.Equal(3, form.ListOffileTo_merge.Items.Count)

        form.AddFileTo_merge(MakePdf("locked.pdf", {400}, "user"), "user")
        File.WriteAllText(Path.Combine(dir, "bad.pdf"), "not a pdf")
        form.AddFileTo_merge(Path.Combine(dir, "bad.pdf"), Nothing)
        ' Column 0 numbers the rows, 2 says whether the file is encrypted, 3 holds its password
        ' and 5 its page count; the unreadable file fills only its status in column 4.
        Assert.Equal({"1", "2", "3", "4", "5"}, Column(0))
        Assert.Equal({"No", "No", "No", "Yes", ""}, Column(2))
        Assert.Equal({"", "", "", "user", ""}, Column(3))
        Assert.Equal({"1", "2", "1", "1", ""}, Column(5))
        Assert.StartsWith("Can't read", Column(4)(4))
        Assert.True(form.ListOffileTo_merge.Items.Cast(Of ListViewItem).All(Function(r) r.Checked))

        SelectRow(4)
        form.BtnDeleteFile.PerformClick()
        ' After bad.pdf is deleted, moving row 3 up swaps locked.pdf with c.pdf, and the row
        ' numbers are renumbered 1 to 4.
        SelectRow(3)
        form.UpToolStripMenuItem.PerformClick()
        Assert.Equal({"1", "2", "3", "4"}, Column(0))
        Assert.Equal({"a.pdf", "b.pdf", "locked.pdf", "c.pdf"}, Column(1).Select(Function(f) Path.GetFileName(f)).ToArray())
        ' locked.pdf is still selected, so Down moves it back to the last row.
        form.DownToolStripMenuItem.PerformClick()
        Assert.Equal("locked.pdf", Path.GetFileName(Column(1)(3)))
        form.UnckeckAllToolStripMenuItem.PerformClick()
        Assert.Equal(0, form.ListOffileTo_merge.CheckedItems.Count)
        form.CheckALLToolStripMenuItem1.PerformClick()
        Assert.Equal(4, form.ListOffileTo_merge.CheckedItems.Count)
        form.ToolStripMenuItem3.PerformClick()
        Assert.Equal(0, form.ListOffileTo_merge.Items.Count)
    End Sub

    <Fact>
    Public Sub Output_folder_starts_from_the_settings_merge_folder()
        form.txt_MergeOutputdirectory.Text = dir
        Assert.Equal(dir, form.Txt_Output_Directory_To_Merge.Text)
    End Sub

    <Fact>
    Public Sub Merge_joins_the_checked_rows_in_order_with_their_passwords_protection_and_compression()
        form.AddFileTo_merge(MakePdf("a.pdf", {100, 101}), Nothing)
        form.AddFileTo_merge(MakePdf("b.pdf", {200}, "secret"), "secret")
        form.AddFileTo_merge(MakePdf("c.pdf", {300}), Nothing)
        form.AddFileTo_merge(MakePdf("d.pdf", {400}), Nothing)
        ' The unchecked row is skipped by the merge and keeps its Ready status.
        form.ListOffileTo_merge.Items(3).Checked = False
        ' Up on row 2 gives a, c, b, d; Down on row 0 then gives c, a, b, d, so the merged pages
        ' are 300, 100, 101 and 200.
        SelectRow(2)
        form.UpToolStripMenuItem.PerformClick()
        SelectRow(0)
        form.DownToolStripMenuItem.PerformClick()
        form.Checkbox_UsePass_ToMerge.Checked = True
        form.TxtOwnerPass_ToMerge.Text = "own"
        form.TxtUserPass_ToMerge.Text = "use"
        form.MergePrinting.Checked = True
        form.MergeCompression.Checked = True
        Try
            Dim merged As String = Merge()
            ' Only the three checked rows are counted.
            Assert.StartsWith("Merge finished: 3 of 3", form.LabelStatus_.Text)
            Assert.Equal({"Merged", "Merged", "Merged", "Ready"}, Column(4))
            Assert.Equal({"100", "100", "100", ""}, Column(6))
            Assert.Equal(100, form.ProgressBarX2.Value)
            ' The output has user password "use", so opening it without one fails.
            Assert.Throws(Of iTextSharp.text.pdf.BadPasswordException)(Function() New iTextSharp.text.pdf.PdfReader(merged))
            Dim reader As New iTextSharp.text.pdf.PdfReader(merged, Text.Encoding.ASCII.GetBytes("use"))
            Assert.Equal({300, 100, 101, 200}, PageWidths(reader))
            ' With MergePrinting checked, the output lacks the print permission while copying
            ' stays allowed.
            Assert.Equal(0, reader.Permissions And iTextSharp.text.pdf.PdfWriter.AllowPrinting)
            Assert.NotEqual(0, reader.Permissions And iTextSharp.text.pdf.PdfWriter.AllowCopy)
            ' With compression on, the raw file contains object streams.
            Assert.Contains("/ObjStm", File.ReadAllText(merged))
        Finally
            form.Checkbox_UsePass_ToMerge.Checked = False
            form.MergePrinting.Checked = False
            form.MergeCompression.Checked = False
        End Try
    End Sub

    <Fact>
    Public Sub Merge_without_rows_or_output_folder_says_so_and_a_file_that_fails_says_it_in_its_row()
        ' With no rows, the error comes as a dialog, which CloseDialogs reports as title and text.
        Assert.Equal({"Error: Please check the files to merge."}, CloseDialogs(Sub() form.BtnStartMerge.PerformClick()))
        form.AddFileTo_merge(MakePdf("a.pdf", {100}), Nothing)
        form.Txt_Output_Directory_To_Merge.Text = ""
        Assert.Equal({"Error: Please select the output folder."}, CloseDialogs(Sub() form.BtnStartMerge.PerformClick()))
        form.Txt_Output_Directory_To_Merge.Text = Path.Combine(dir, "out")
        form.AddFileTo_merge(MakePdf("b.pdf", {200}), Nothing)
        ' a.pdf is deleted after its row was added, so that row fails during the merge while b.pdf
        ' is still merged, giving 1 of 2.
        File.Delete(Path.Combine(dir, "a.pdf"))
        Assert.Equal({200}, PageWidths(New iTextSharp.text.pdf.PdfReader(Merge())))
        Assert.StartsWith("Error", Column(4)(0))
        Assert.StartsWith("Merge finished: 1 of 2", form.LabelStatus_.Text)
    End Sub

    <Fact>
    Public Sub Stop_process_ends_the_merge_after_the_file_in_hand()
        form.AddFileTo_merge(MakePdf("a.pdf", {100}), Nothing)
        form.AddFileTo_merge(MakePdf("b.pdf", {200}), Nothing)
        ' Stopping at once lets the first file finish but not the second, so only the 100-wide
        ' page is in the output.
        Assert.Equal({100}, PageWidths(New iTextSharp.text.pdf.PdfReader(Merge(stopAtOnce:=True))))
        Assert.StartsWith("Merge stopped: 1 of 2", form.LabelStatus_.Text)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Watermark_goes_on_every_page_at_its_place_or_filling_it(ByVal fullMerge As Boolean)
        form.AddFileTo_merge(MakePdf("a.pdf", {200, 200}), Nothing)
        form.Full_Merge.Checked = fullMerge
        ' A blank 50 by 40 image stored in a shared field; the remove button at the end has to
        ' clear it.
        Form1.WaterMarkFor_merge = New System.Drawing.Bitmap(50, 40)
        form.SetWatermarkTo_Merge = True
        form.XpointLocation_ = 11
        form.DockImage = False
        Try
            Dim merged As String = Merge()
            Dim reader As New iTextSharp.text.pdf.PdfReader(merged)
            For i As Integer = 1 To 2
                ' The image is drawn 50 by 40 at x 150, y 0; on a 200-wide page, 150 = 200 - 50
                ' puts it against the right edge at the bottom.
                Assert.Contains("50 0 0 40 150 0 cm", Text.Encoding.ASCII.GetString(reader.GetPageContent(i)))
            Next
            form.DockImage = True
            ' The first output is deleted so the second Merge again finds exactly one file.
            File.Delete(merged)
            reader = New iTextSharp.text.pdf.PdfReader(Merge())
            ' Docked, the image is stretched to the full 200 by 300 page at the origin.
            Assert.Contains("200 0 0 300 0 0 cm", Text.Encoding.ASCII.GetString(reader.GetPageContent(2)))
        Finally
            form.Full_Merge.Checked = False
            form.Btnremovewatermark_.PerformClick()
        End Try
        Assert.Null(Form1.WaterMarkFor_merge)
        Assert.False(form.SetWatermarkTo_Merge)
    End Sub

    <Fact>
    Public Sub Add_watermark_opens_the_merge_watermark_dialog()
        ' The watermark dialog is a form with no message text, so nothing follows the colon.
        Assert.Equal({"WaterMarkFormToMerge: "}, CloseDialogs(Sub() form.BtnAddwatermarktomerge_.PerformClick()))
    End Sub

    <Fact>
    Public Sub Use_password_turns_the_boxes_on_and_Hidden_hides_their_text()
        ' Each call toggles the box, so the first call turns the option on and the second turns it
        ' off again.
        ClickCheckbox(form.Checkbox_UsePass_ToMerge)
        Assert.True(form.TxtOwnerPass_ToMerge.Enabled AndAlso form.TxtUserPass_ToMerge.Enabled)
        ClickCheckbox(form.Checkbox_UsePass_ToMerge)
        Assert.False(form.TxtOwnerPass_ToMerge.Enabled OrElse form.TxtUserPass_ToMerge.Enabled)
        ClickCheckbox(form.Checkbox_HidePass_ToMerge)
        Assert.True(form.TxtOwnerPass_ToMerge.UseSystemPasswordChar AndAlso form.TxtUserPass_ToMerge.UseSystemPasswordChar)
        ClickCheckbox(form.Checkbox_HidePass_ToMerge)
        Assert.False(form.TxtOwnerPass_ToMerge.UseSystemPasswordChar OrElse form.TxtUserPass_ToMerge.UseSystemPasswordChar)
    End Sub

    <Fact>
    Public Sub Run_output_File_that_cant_be_opened_still_ends_Merge_finished()
        form.AddFileTo_merge(MakePdf("a.pdf", {100}), Nothing)
        form.RunMergedFile_.Checked = True
        Dim merged As String = Nothing
        Try
            ' merged is set inside the lambda so it can still be read after CloseDialogs returns;
            ' exactly one dialog is expected, reporting that the output could not be opened.
            Assert.StartsWith("Err: The merged file can't be opened: ", Assert.Single(CloseDialogs(Sub() merged = Merge())))
        Finally
            form.RunMergedFile_.Checked = False
        End Try
        ' The status still says finished and the file holds the page, even though opening it
        ' failed.
        Assert.StartsWith("Merge finished: 1 of 1", form.LabelStatus_.Text)
        Assert.Equal({100}, PageWidths(New iTextSharp.text.pdf.PdfReader(merged)))
    End Sub
End Class
