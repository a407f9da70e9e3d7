''' <summary>
''' Shows Form1's default instance, pumps messages once, and checks its tab captions are Stop Copy,
''' Merge PDF and SETTINGS, in that order.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Form1_opens_with_its_three_tabs()
        Dim form As Form1 = PDF_STOP_COPY.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Assert.Equal({"Stop Copy", "Merge PDF", "SETTINGS"}, form.XVisualTabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())
    End Sub
End Class
