''' <summary>
''' The custom controls that the forms are built of, clicked and painted as a user's mouse and the
''' window do it.
''' </summary>
Public Class ControlTests
    ''' <summary>
    ''' Non-public instance members, so reflection can reach the protected WndProc and mouse
    ''' handlers that the tests call directly.
    ''' </summary>
    Private Shared ReadOnly Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>A left press and release at (5, 5), sent as the window's messages.</summary>
    Private Shared Sub LeftClick(ByVal control As Control)
        ' These are the Win32 left-button-down and left-button-up messages; the press carries
        ' wParam 1 for the held left button, and the release carries 0.
        For Each msg As Integer In {&H201, &H202}
            ' Reading control.Handle creates the window if it has none yet; lParam packs x in the
            ' low word and y in the high word, 5 Or (5 << 16) = 327685, meaning the point (5, 5).
            GetType(Control).GetMethod("WndProc", Flags).Invoke(control, {Message.Create(control.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), New IntPtr(5 Or (5 << 16)))})
        Next
    End Sub

    ''' <summary>
    ''' Renders the control at its full current size, so it needs a width and height above zero; the
    ''' two labelled controls get an explicit size for that reason.
    ''' </summary>
    Private Shared Function Painted(ByVal control As Control) As Drawing.Bitmap
        Dim picture As New Drawing.Bitmap(control.Width, control.Height)
        control.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, control.Width, control.Height))
        Return picture
    End Function

    <Fact>
    Public Sub A_click_raises_Click_once_and_toggles_a_checkbox_with_CheckedChanged()
        Dim box As New TCheckbox
        Using host As New Form
            For Each control As Control In {New TcloseButton With {.Size = New Drawing.Size(30, 20)}, New LabelX With {.Size = New Drawing.Size(30, 20)}, box}
                host.Controls.Add(control)
                ' Showing the host gives each newly added control a live window before its
                ' messages are sent.
                host.Show()
                Dim clicks As Integer = 0
                AddHandler control.Click, Sub() clicks += 1
                LeftClick(control)
                Assert.Equal(1, clicks)
            Next
            Dim changes As Integer = 0
            AddHandler box.CheckedChanged, Sub() changes += 1
            ' The box was already clicked once in the loop, so this is its second toggle; the
            ' handler added only now counts just this change.
            LeftClick(box)
            Assert.False(box.Checked)
            Assert.Equal(1, changes)
        End Using
    End Sub

    <Fact>
    Public Sub A_link_label_opens_its_link_on_a_left_click_only_and_shows_short_text_whole()
        ' The link points to a path that does not exist in the temp folder, so any attempt to open
        ' it fails.
        Using host As New Panel, label As New LabelX With {.IsLink = True, .Link = Path.Combine(Path.GetTempPath(), "no such link"), .Size = New Drawing.Size(100, 30)}
            host.Controls.Add(label)
            label.Text = "Key"
            ' A right press comes first to show that only the left release opens the link.
            GetType(LabelX).GetMethod("OnMouseDown", Flags).Invoke(label, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
            Painted(label)
            ' The left release tries to open the link and fails with a Win32Exception, which
            ' reflection wraps in TargetInvocationException.
            Dim opened = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() GetType(LabelX).GetMethod("OnMouseUp", Flags).Invoke(label, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)}))
            Assert.IsType(Of ComponentModel.Win32Exception)(opened.InnerException)

            label.IsLink = False
            Dim picture As Drawing.Bitmap = Painted(label)
            ' Scans x 0..79 and y 9..28 for at least one pixel whose red channel is above 200.
            Assert.Contains(Enumerable.Range(0, 80).SelectMany(Function(x) Enumerable.Range(9, 20).Select(Function(y) picture.GetPixel(x, y))), Function(c) c.R > 200)
        End Using
    End Sub

    <Fact>
    Public Sub A_progress_bar_is_empty_at_its_Minimum_and_takes_values_in_the_millions()
        ' Value equals Minimum, so nothing should be filled.
        Using host As New Panel, bar As New TProgressBar With {.Size = New Drawing.Size(201, 20), .Maximum = 100, .Minimum = 50, .Value = 50}
            host.Controls.Add(bar)
            Assert.True(Painted(bar).GetPixel(40, 10).B < 100)
            ' With values this large, 20,000,000 times the 201-pixel width is about 4.0 billion,
            ' beyond Int32; the fill should still come to about half, roughly 100 pixels, which
            ' covers x = 40.
            bar.Maximum = 40000000
            bar.Value = 20000000
            Assert.True(Painted(bar).GetPixel(40, 10).B > 100)
        End Using
    End Sub
End Class
