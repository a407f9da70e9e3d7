Imports System.Drawing.Drawing2D
Imports System.ComponentModel
''' <summary>
''' Close-style button. It keeps a hover/press state for painting and raises Click itself when the
''' left button is released.
''' </summary>
Class TcloseButton
    Inherits Control

    Private State As MouseStates
    Enum MouseStates
        None = 0
        Over = 1
        Down = 2
    End Enum
    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        State = MouseStates.Over
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        State = MouseStates.None
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        State = MouseStates.Down
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        State = MouseStates.Over
        Invalidate()
        ' Click is raised on a left-button release inside the button, and handlers receive
        ' Nothing as their EventArgs.
        If e.Button = MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then
            MyBase.OnClick(Nothing)
        End If
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' Left empty so the base control raises no Click of its own; Click comes only from OnMouseUp.
    ''' </summary>
    Protected Overrides Sub OnClick(e As EventArgs)
    End Sub

    Private Image_ As Image
    Property Image As Image
        Get
            Return Image_
        End Get
        Set(value As Image)
            Image_ = value
            Invalidate()
        End Set
    End Property

    Sub New()
        ' Default size is only 11 x 5 pixels, so callers are expected to set Size.
        Size = New Size(11, 5)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim gradient1 As Color = Color.FromArgb(61, 61, 61)
        Dim gradient2 As Color = Color.FromArgb(49, 49, 49)

        With e.Graphics
            .Clear(Color.FromArgb(102, 102, 102))

            Dim Grad As LinearGradientBrush = Nothing
            Dim GradRect As New Rectangle(0, 0, Width, Height)
            Select Case State
                Case MouseStates.None
                    Grad = New LinearGradientBrush(GradRect, gradient1, gradient2, 90S)
                    e.Graphics.FillRectangle(Grad, GradRect)
                Case MouseStates.Over

                    Grad = New LinearGradientBrush(GradRect, Color.FromArgb(0, 191, 255), gradient2, 90S)
                    e.Graphics.FillRectangle(Grad, GradRect)

                Case Else
                    Grad = New LinearGradientBrush(GradRect, gradient2, gradient1, 90S)
                    e.Graphics.FillRectangle(Grad, GradRect)
            End Select
            ' The image is drawn at the origin at its own size, without scaling to the control.
            If Image_ IsNot Nothing Then e.Graphics.DrawImage(Image_, New Point(0, 0))
            e.Graphics.DrawRectangle(Pens.Black, ClientRectangle.X, ClientRectangle.Y, ClientRectangle.Width - 1, ClientRectangle.Height - 1)
            e.Graphics.DrawRectangle(Pens.Transparent, ClientRectangle.X + 1, ClientRectangle.Y + 1, ClientRectangle.Width - 3, ClientRectangle.Height - 3)
        End With
    End Sub

End Class

''' <summary>
''' Horizontal slider whose Value maps onto a track inset 10 pixels from the left edge.
''' </summary>
Class THScrollBar
    Inherits Control

    ''' <summary>
    ''' The watermark dialogs give it a Transparent BackColor, which the control must allow.
    ''' </summary>
    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Private MiniVal_ As Integer
    Private _Maximum As Integer = 100
    Public Property Maximum() As Integer
        Get
            Return Me._Maximum
        End Get
        Set(ByVal v As Integer)
            ' Only positive values are stored, but Value is still lowered to v below whenever v is
            ' under it.
            If v > 0 Then
                Me._Maximum = v
            End If
            If (v < Me._Value) Then
                Me._Value = v
            End If
            MyBase.Invalidate()
        End Set
    End Property
    Public Property Minimum() As Integer
        Get
            Return MiniVal_
        End Get
        Set(ByVal v As Integer)
            ' Only positive values are stored; Value is raised to v whenever v exceeds it.
            If v > 0 Then
                MiniVal_ = v
            End If
            If (v > Me._Value) Then
                Me._Value = v
            End If
            MyBase.Invalidate()
        End Set
    End Property


    Public Event ValueChanged()
    Private _Value As Integer
    Public Property Value() As Integer
        Get
            Return Me._Value
        End Get
        Set(ByVal value1 As Integer)

            ' Setting the current value returns without repainting or raising ValueChanged.
            ' Input below Minimum clamps to Minimum.
            Select Case value1
                Case Me._Value
                    Exit Property
                Case Is < MiniVal_
                    Me._Value = MiniVal_
                Case Is > Me._Maximum
                    Me._Value = Me._Maximum
                Case Else
                    Me._Value = value1
            End Select

            MyBase.Invalidate()
            RaiseEvent ValueChanged()
        End Set
    End Property

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        BackColor = Color.Transparent
        MyBase.OnHandleCreated(e)
    End Sub


    ''' <summary>
    ''' The track (Bar) is the strip that OnMouseDown and OnMouseMove measure; the thumb (Track)
    ''' is centred at Value / Maximum along it, the part before it filled.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Bar = New Rectangle(10, CInt(Height / 2 - 3), Width - 21, 6)
        Track = New Size(10, Height - 4)
        Dim Filled As Integer = CInt(Bar.Width * (Value / Maximum))
        Dim Thumb As New Rectangle(Bar.X + Filled - CInt(Track.Width / 2), 2, Track.Width, Track.Height)
        With e.Graphics
            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            .FillPath(New SolidBrush(Color.FromArgb(37, 37, 37)), Draw.RoundRect(Bar, 2))
            .FillRectangle(New SolidBrush(Color.FromArgb(0, 191, 255)), Bar.X, Bar.Y, Filled, Bar.Height)
            .FillPath(New SolidBrush(Color.FromArgb(35, 35, 35)), Draw.RoundRect(Thumb, 2))
            .DrawPath(New Pen(Color.FromArgb(0, 191, 255)), Draw.RoundRect(Thumb, 2))
        End With
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)

        Dim tR As New Rectangle(e.Location.X, e.Location.Y, 1, 1)
        Dim sR As New Rectangle(10, 10, Width - 21, Height - 21)
        ' The thumb is centred on the point Value / Maximum along the track; Maximum is always
        ' positive (100 until it is set), so the division is finite.
        Dim tB As New Rectangle(New Point(sR.X + CInt(sR.Width * (Value / Maximum)) - CInt(Track.Width / 2), 0), New Size(Track.Width, Height))

        If tB.IntersectsWith(tR) Then
            CaptureM = True
        End If
    End Sub
    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        CaptureM = False
    End Sub
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If CaptureM = True Then
            Dim p As New Point(e.X, e.Y)
            Dim X As New Rectangle(10, 10, Width - 21, Height - 21)
            ' Example: with Width 121 the track runs from X 10 to 110 (width 100), so a pointer at
            ' X 60 gives Maximum * 0.5. Pointers outside the track are clamped by the Value
            ' setter.
            Value = CInt(Maximum * ((p.X - X.X) / X.Width))
        End If

    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        ' Leaving the control ends the drag even if the button is still held.
        CaptureM = False
    End Sub

    Private CaptureM As Boolean
    Private Bar As Rectangle
    Private Track As Size
End Class

<DefaultEvent("Scroll")> _
Partial Public Class TScrollBarX
    Inherits Control


    Private ThumbMovement As Integer
    Private RSA As Rectangle
    Private _ThumbSize As Integer = 24
    Private _SmallChange As Integer = 1
    Private _LargeChange As Integer = 10


#Region "Control Help"
    Event Scroll(ByVal sender As Object)
    Private LSA As Rectangle
    Private Shaft As Rectangle
    Private Thumb As Rectangle
    Private ThumbDown As Boolean = False

    Private _Minimum As Integer = 0

    Public Property Minimum As Integer
        Get
            Return _Minimum
        End Get
        Set(ByVal value As Integer)
            _Minimum = value

            ' Raising Minimum pushes Value and Maximum up with it. This writes the fields
            ' directly, so Scroll is not raised.
            If value > _Value Then
                _Value = value
            End If

            If value > _Maximum Then
                _Maximum = value
            End If

            InvalidateLayout()
        End Set
    End Property

    Private _Maximum As Integer = 100

    Public Property Maximum As Integer
        Get
            Return _Maximum
        End Get
        Set(ByVal value As Integer)
            _Maximum = value

            ' Lowering Maximum pulls Value and Minimum down with it, without raising Scroll or
            ' recomputing the layout.
            If value < _Value Then
                _Value = value
            End If

            If value < _Minimum Then
                _Minimum = value
            End If
        End Set
    End Property

    Private _Value As Integer = 0

    Public Property Value As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)

            ' An equal value exits early. Any other value is clamped into range, and Scroll is
            ' raised even if clamping leaves the value unchanged.
            Select Case value
                Case _Value
                    Exit Property
                Case Is < _Minimum
                    _Value = _Minimum
                Case Is > _Maximum
                    _Value = _Maximum
                Case Else
                    _Value = value
            End Select

            InvalidatePosition()
            RaiseEvent Scroll(Me)
        End Set
    End Property
#End Region

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        InvalidateLayout()
    End Sub

    Private Sub InvalidatePosition()
        ' Example: Minimum 0, Maximum 100, Value 50, Shaft.Width 124, thumb 24 gives 0.5 * 100 + 1
        ' = 51. Maximum must differ from Minimum, or CInt receives a non-finite result and throws.
        Thumb.X = CInt((_Value - _Minimum) / (_Maximum - _Minimum) * (Shaft.Width - _ThumbSize) + 1)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        Cursor = Cursors.Hand

        ' A press in LSA or RSA steps by SmallChange, a press on the thumb starts a drag, and a
        ' press elsewhere on the shaft pages by LargeChange toward the pointer.
        If LSA.Contains(e.Location) Then
            ThumbMovement = _Value - _SmallChange
        ElseIf RSA.Contains(e.Location) Then
            ThumbMovement = _Value + _SmallChange
        ElseIf Thumb.Contains(e.Location) Then
            ThumbDown = True
            Return

        Else
            If e.X < Thumb.X Then
                ThumbMovement = _Value - _LargeChange
            Else
                ThumbMovement = _Value + _LargeChange
            End If
        End If

        Value = Math.Min(Math.Max(ThumbMovement, _Minimum), _Maximum)
        ' The position is refreshed here as well, because the Value setter returns early when the
        ' clamped value equals the current one.
        InvalidatePosition()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If Not ThumbDown Then
            Exit Sub
        End If

        ' This keeps the thumb centred under the pointer. Example: LSA.Width 18, thumb 24, e.X 80
        ' gives 50. With a length of 100 and range 0..100 that gives 50. The shaft must be wider
        ' than the thumb, or len is 0.
        Dim val As Integer = e.X - LSA.Width - _ThumbSize \ 2
        Dim len As Integer = Shaft.Width - _ThumbSize
        ThumbMovement = CInt(val / len * (_Maximum - _Minimum)) + _Minimum

        Value = Math.Min(Math.Max(ThumbMovement, _Minimum), _Maximum)
        InvalidatePosition()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        ' Any button release ends a drag and restores the cursor.
        ThumbDown = False
        Cursor = Cursors.[Default]
    End Sub

    Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or _
        ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.Selectable Or _
        ControlStyles.SupportsTransparentBackColor, True)
        DoubleBuffered = True
        ' Default height is 18 pixels, and the layout is recomputed on each resize.
        Me.Height = 18


    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        With e.Graphics
            .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            .PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

            .Clear(Color.FromArgb(47, 47, 47))
            Dim GradRect As New Rectangle(60, 60, Me.Width - 21, Me.Height - 21)
            Dim Li As New Size(20, 20)

            ' Elements
            .FillPath(New LinearGradientBrush(New Point(-10, CInt(Me.Height / 2 - 4)), New Point(-10, CInt(Me.Height / 2 + 4)), Color.FromArgb(0, 191, 255), Color.FromArgb(0, 191, 255)), PDF_STOP_COPY.Draw.RoundRect(0, CInt(Me.Height / 2 - 4), CInt(GradRect.Width * (Value / Maximum)) + CInt(Li.Width / 2), 8, 1))
            .FillPolygon(New SolidBrush(Color.FromArgb(37, 37, 37)), {New Point(0, CInt(Me.Height / 4)), New Point(0, CInt(Me.Height / 2 - 2)), New Point(Me.Width - 0, CInt(Me.Height / 2 - 2)), New Point(Me.Width - 0, CInt(Me.Height / 4)), New Point(Me.Width - 0, CInt(Me.Height - Me.Height / 4 - 1)), New Point(Me.Width - 0, CInt(Me.Height / 2 + 2)), New Point(0, CInt(Me.Height / 2 + 2))})
            .FillRectangle(New SolidBrush(Color.FromArgb(35, 35, 35)), Thumb)
            .DrawRectangle(New Pen(Color.Turquoise), Thumb.X + 1, Thumb.Y + 1, Thumb.Width - 2, Thumb.Height - 2)
            .DrawLine(New Pen(Color.FromArgb(0, 191, 255), 2), New Point(Thumb.X + 4, CInt(Thumb.Height / 2 + 1)), New Point(Thumb.Right - 4, CInt(Thumb.Height / 2 + 1)))

            .DrawRectangle(New Pen(Color.FromArgb(55, 55, 55)), 0, 0, Width - 1, Height - 1)
            .DrawRectangle(New Pen(Color.FromArgb(35, 35, 35)), 1, 1, Width - 3, Height - 3)

            .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        End With
    End Sub
End Class

Class TNumericUpDown
    Inherits NumericUpDown
    Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.ResizeRedraw Or _
                 ControlStyles.DoubleBuffer Or _
                 ControlStyles.UserPaint Or _
                 ControlStyles.Selectable Or _
                 ControlStyles.SupportsTransparentBackColor, True)
        Font = New Font("Segoe UI", 10)
        ForeColor = Color.FromArgb(0, 191, 255)
        Maximum = 1000D
        Minimum = 0D
        Size = New Size(80, 20)
        BackColor = Color.FromArgb(49, 49, 49)
    End Sub
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        With e.Graphics
            .Clear(Color.FromArgb(40, 40, 40))
            Dim GradRect As New Rectangle(0, 0, Width, Height)
            ' The two gradient colours are identical, so this paints one solid colour over the
            ' whole client area.
            Dim GradBrush As New LinearGradientBrush(GradRect, Color.FromArgb(0, 191, 255), Color.FromArgb(0, 191, 255), 90S)
            .FillRectangle(GradBrush, GradRect)

        End With
    End Sub
End Class
Class Theme
    Inherits Control
    Private InnerTexture As TextureBrush
    Private TabBGTexture As TextureBrush
    Sub New()

        InnerTexture = Draw.NoiseBrush(New Color() {Color.FromArgb(45, 41, 37), Color.FromArgb(47, 43, 39), Color.FromArgb(43, 39, 35)})
        TabBGTexture = Draw.NoiseBrush(New Color() {Color.FromArgb(55, 51, 48), Color.FromArgb(57, 53, 50), Color.FromArgb(53, 49, 46)})
        ' "About" is only the default title: the text a form gives it is kept.
        Text = "About"

    End Sub
    Protected Overrides Sub OnHandleCreated(e As EventArgs)

        ' Fills the parent and goes to the back so that other controls draw on top.
        Dock = DockStyle.Fill
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or _
        ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint _
        Or ControlStyles.SupportsTransparentBackColor, True)
        DoubleBuffered = True
        Font = New Font("Segoe UI", 10)

        SendToBack()
        BackColor = Color.FromArgb(40, 40, 40)
        ' When hosted directly on a Form, it removes the form border and sets matching colours so
        ' that this control acts as the window frame.
        If TypeOf Parent Is Form Then
            With DirectCast(Parent, Form)
                .FormBorderStyle = FormBorderStyle.None
                .BackColor = Color.FromArgb(40, 40, 40)
                .ForeColor = Color.White
            End With
        End If
        MyBase.OnHandleCreated(e)
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        With e.Graphics
            .Clear(Color.FromArgb(40, 40, 40))

            Dim GradRect As New Rectangle(0, 0, Width, Height)
            Dim GradBrush As New LinearGradientBrush(GradRect, Color.FromArgb(25, 25, 25), Color.FromArgb(35, 35, 35), 90S)
            .FillRectangle(GradBrush, GradRect)

            ' Inner panel: inset 11 pixels on the left, 25 on top and about 12 on the right and
            ' bottom. The top 26 pixels hold the centred title.
            .FillRectangle(TabBGTexture, New Rectangle(11, 25, Width - 23, Height - 36))
            .DrawRectangle(New Pen(New SolidBrush(Color.FromArgb(0, 191, 255))), New Rectangle(11, 25, Width - 23, Height - 36))
            .DrawRectangle(New Pen(New SolidBrush(Color.FromArgb(0, 191, 255))), New Rectangle(12, 26, Width - 25, Height - 38))
            .DrawRectangle(New Pen(New SolidBrush(Color.Black)), New Rectangle(0, 0, Width, Height))
            .DrawRectangle(New Pen(New SolidBrush(Color.Black)), New Rectangle(1, 1, Width - 2, Height - 2))
            .DrawRectangle(New Pen(New SolidBrush(Color.Black)), New Rectangle(2, 2, Width - 4, Height - 4))

            .DrawString(Text, Font, Brushes.LightSkyBlue, New Rectangle(0, 0, Width - 21, 26), New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter})

        End With
    End Sub

End Class
''' <summary>
''' Label that paints as plain text or, when IsLink is set, as a link that changes colour on hover
''' and press.
''' </summary>
Class LabelX
    Inherits Control
    Private State As MouseStates
    Enum MouseStates
        None = 0
        Over = 1
        Down = 2
    End Enum
    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        State = MouseStates.Over
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        State = MouseStates.None
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        State = MouseStates.Down
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        State = MouseStates.Over
        Invalidate()
        If e.Button = MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then
            ' Click is raised on a left-button release inside the label, and handlers receive
            ' Nothing as their EventArgs. A link label starts its link there; blank or whitespace
            ' links are skipped.
            MyBase.OnClick(Nothing)
            If IsLink_ AndAlso Not String.IsNullOrWhiteSpace(Link_) Then
                Diagnostics.Process.Start(Link_)
            End If
        End If
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' Left empty so the base control raises no Click of its own; Click comes only from OnMouseUp.
    ''' </summary>
    Protected Overrides Sub OnClick(e As EventArgs)
    End Sub

    Private Link_ As String
    Property Link As String
        Get
            Return Link_
        End Get
        Set(value As String)
            Link_ = value
            Invalidate()
        End Set
    End Property
    Private IsLink_ As Boolean
    Property IsLink As Boolean
        Get
            Return IsLink_
        End Get
        Set(value As Boolean)
            IsLink_ = value
            Invalidate()
        End Set
    End Property
    Private TabBGTexture As TextureBrush
    Sub New()
        TabBGTexture = Draw.NoiseBrush(New Color() {Color.FromArgb(55, 51, 48), Color.FromArgb(57, 53, 50), Color.FromArgb(53, 49, 46)})
        ' "About Description" is only the default text: the text a form gives it is kept.
        Text = "About Description"
    End Sub


    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer _
                 Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        DoubleBuffered = True
        ' This requires a parent when the handle is created.
        BackColor = Parent.BackColor
        ForeColor = Color.White
        Font = New Font("Segoe UI", 9)
        MyBase.OnHandleCreated(e)
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        With e.Graphics
            .Clear(Color.FromArgb(40, 40, 40))
            Dim GradientColor As Color = Color.FromArgb(0, 191, 255)
            Dim GradRect As New Rectangle(0, 0, Width, Height)
            .FillRectangle(TabBGTexture, GradRect)

            Dim Brush As New SolidBrush(GradientColor)
            Select Case IsLink_

                Case False
                    .DrawString(Text, Font, Brushes.White, New Rectangle(0, 0, Width - 21, Height))

                Case True

                    Select Case State

                        Case MouseStates.None
                            .DrawString(Text, Font, Brush, New Rectangle(0, 0, Width - 21, Height))

                        Case MouseStates.Over
                            Me.Cursor = Cursors.Hand
                            .DrawString(Text, Font, Brushes.Red, New Rectangle(0, 0, Width - 21, Height))

                        Case MouseStates.Down
                            Me.Cursor = Cursors.Hand
                            .DrawString(Text, Font, Brushes.Red, New Rectangle(0, 0, Width - 21, Height))
                    End Select

            End Select
        End With
    End Sub

End Class
Class ProgressBarX
    Inherits ProgressBar
    Sub New()
        MyBase.New()
        Value = Minimum
        ' UserPaint is required for OnPaint to be called on this ProgressBar subclass.
        FixComponentBlinking()
    End Sub

    Private Sub FixComponentBlinking()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint _
            , True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        DrawProgressBar(g)
    End Sub

    Private Sub DrawProgressBar(g As Graphics)
        Dim rec As Rectangle = Me.ClientRectangle
        ProgressBarRenderer.DrawHorizontalBar(g, rec)
        rec.Inflate(-3, -3)
        Dim sb As New SolidBrush(Color.FromArgb(0, 191, 255))
        ' At Value 0, neither the fill nor the text is drawn.
        If MyBase.Value > 0 Then
            ' The fill width is Value / Maximum of the inner rectangle, which is inset 3 pixels
            ' per side. Example: Width 206 gives an inner width of 200, and Value 25 of 100 gives
            ' 50.
            Dim clip As New Rectangle(rec.X, rec.Y, CInt(Math.Round(CSng(MyBase.Value) / CSng(MyBase.Maximum) * rec.Width)), rec.Height)
            g.FillRectangle(sb, clip)
            ' Value is printed with " %", so the text is a true percentage only when Maximum is
            ' 100.
            g.DrawString(Math.Round(Value, 2) & " %", Font, Brushes.DarkBlue, New Rectangle(0, 0, Me.Width - 21, 26), New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter})
        End If
    End Sub

End Class
