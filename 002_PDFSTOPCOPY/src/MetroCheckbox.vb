' Two custom-drawn WinForms controls, a check box and a radio button, each keep a Boolean in a
' backing field exposed through Checked, whose setter repaints and raises CheckedChanged. The
' check box flips its value when the left button is released inside its bounds. The radio button
' checks itself on Click, then clears every enabled sibling radio button under the same parent.
' Both paint a gradient box or circle, add a solid blue inset mark when checked, and draw Text to
' the right.
Imports System.ComponentModel

<DefaultEvent("CheckedChanged")>
Public Class TCheckbox
    Inherits Control

#Region " Private Code "

    ''' <summary>
    ''' Hover and press state, set by the mouse handlers, each of which follows up with Invalidate.
    ''' </summary>
    Private State As MouseStates
    ''' <summary>
    ''' Last pointer x from OnMouseMove; OnMouseLeave sets it to -1, a value no point inside the
    ''' client area can have.
    ''' </summary>
    Private X As Integer

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        State = MouseStates.Over
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        State = MouseStates.None
        X = -1
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        State = MouseStates.Down
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        X = e.X
        Invalidate()
        MyBase.OnMouseMove(e)
    End Sub

    ''' <summary>
    ''' Read-only mirror of Checked.
    ''' </summary>
    Public ReadOnly Property CheckBoolean() As Boolean
        Get
            Return Checked
        End Get
    End Property

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A release always returns to Over, not None; only OnMouseLeave sets None.
        State = MouseStates.Over
        Invalidate()
        ' Because of the Contains test, dragging off the control before releasing cancels the
        ' toggle, and right or middle releases never toggle.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then
            ' Click handlers run before the toggle below, so they still see the old state, and
            ' they receive Nothing as their EventArgs. The toggle goes through Checked, which
            ' raises CheckedChanged.
            MyBase.OnClick(Nothing)
            Checked = Not _Checked
            Invalidate()
        End If
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' Left empty so the base control never raises Click by itself; Click comes only from the
    ''' left-button branch of OnMouseUp, for a release inside the box.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
    End Sub

#End Region

#Region " Control Help "
    Public Enum MouseStates As Integer
        None = 0
        Over = 1
        Down = 2
    End Enum
    Public Enum SliderLocations As Integer
        Left
        Right
    End Enum
#End Region

#Region " Control Construction "
    Public Sub New()
        DoubleBuffered = True
        ' ResizeRedraw reruns OnPaint on resize, since the gradient and text rectangle depend on
        ' Width and Height; SupportsTransparentBackColor must be set before the Transparent
        ' BackColor below, which WinForms otherwise rejects.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        Font = New Font("Segoe UI", 9)
        ForeColor = Color.White
        BackColor = Color.Transparent
        Size = New Size(150, 21)
    End Sub
#End Region

#Region " Draw Control "
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim LGBrush_A As Brush

        ' The gradient spans the whole control, so the colour seen inside the small box shifts as
        ' Width changes.
        LGBrush_A = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), Color.FromArgb(105, 105, 105), Color.White, 180.0F)

        ' Outline first, then the rounded gradient fill over the same 12x12 area at (1,2).
        e.Graphics.DrawRectangle(Pens.White, 1, 2, 12, 12)
        e.Graphics.FillPath(LGBrush_A, Draw.CreateRound(1, 2, 12, 12, 2))

        If _Checked = True Then
            'BACKGROUND
            LGBrush_A = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), Color.FromArgb(0, 191, 255), Color.FromArgb(0, 191, 255), 90.0F)
            ' Both gradient colours are equal, so the mark is solid; it sits 1 pixel inside the
            ' box, 10x10 at (2,3).
            e.Graphics.FillPath(LGBrush_A, Draw.CreateRound(2, 3, 10, 10, 2))
        End If

        ' Text starts at x 20, clear of the box; for the default width 150 the rectangle is 129
        ' wide, and overflow is cut with an ellipsis, vertically centred.
        e.Graphics.DrawString(Text, Font, New SolidBrush(ForeColor), New Rectangle(20, 0, Width - 21, Height - 1), New StringFormat() With {
            .Alignment = StringAlignment.Near,
                             .LineAlignment = StringAlignment.Center,
                             .Trimming = StringTrimming.EllipsisCharacter})

        MyBase.OnPaint(e)
    End Sub
#End Region

#Region " Control Adv Properties "
    Event CheckedChanged(ByVal sender As Object)
    Private _Checked As Boolean
    Public Property Checked() As Boolean
        Get
            Return _Checked
        End Get
        Set(ByVal value As Boolean)
            ' The event fires on every assignment, including one that leaves the value unchanged.
            _Checked = value
            RaiseEvent CheckedChanged(Me)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Right; setting it only stores the value and repaints.
    ''' </summary>
    Private _SliderLocation As SliderLocations = SliderLocations.Right
    Public Property SliderLocation() As SliderLocations
        Get
            Return _SliderLocation
        End Get
        Set(ByVal value As SliderLocations)
            _SliderLocation = value
            Invalidate()
        End Set
    End Property
#End Region

End Class

<DefaultEvent("CheckedChanged")>
Public Class TRadioButton
    Inherits Control

#Region " Control Adv Properties "

    ''' <summary>
    ''' Unlike TCheckbox's event, this one passes no sender.
    ''' </summary>
    Event CheckedChanged()
    Private _checked As Boolean
    Public Property Checked() As Boolean
        Get
            Return _checked
        End Get
        Set(ByVal value As Boolean)
            ' Repaints before raising the event, the reverse of TCheckbox's setter order.
            _checked = value
            Me.Invalidate()
            RaiseEvent CheckedChanged()
        End Set
    End Property

#End Region

    Public ReadOnly Property CheckBoolean() As Boolean
        Get
            Return Checked
        End Get
    End Property

    Public Sub New()
        DoubleBuffered = True
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        Font = New Font("Segoe UI", 9)
        ForeColor = Color.White
        BackColor = Color.Transparent
        Size = New Size(150, 21)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim LGBrush_A As Drawing2D.LinearGradientBrush


        LGBrush_A = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), Color.FromArgb(105, 105, 105), Color.White, 180.0F)
        ' Same layout as the check box, but with 13x13 circles; the checked dot is 11x11 at (2,3).
        e.Graphics.DrawEllipse(Pens.White, 1, 2, 13, 13)
        e.Graphics.FillEllipse(LGBrush_A, New Rectangle(1, 2, 13, 13))

        If _checked = True Then
            LGBrush_A = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), Color.FromArgb(0, 191, 255), Color.FromArgb(0, 191, 255), 90.0F)
            e.Graphics.FillEllipse(LGBrush_A, New Rectangle(2, 3, 11, 11))
        End If

        e.Graphics.DrawString(Text, Font, New SolidBrush(ForeColor), New Rectangle(20, 0, Width - 21, Height - 1), New StringFormat() With {
            .Alignment = StringAlignment.Near,
                             .LineAlignment = StringAlignment.Center,
                             .Trimming = StringTrimming.EllipsisCharacter})

        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        ' Click handlers run before the state changes. Clicking an already checked button leaves
        ' it checked, since this path only ever sets True.
        MyBase.OnClick(e)
        If Not Checked Then
            Checked = True
        End If
        ' Every TRadioButton under the same Parent forms one group; other control types are
        ' ignored.
        For Each ctl As Control In Parent.Controls
            If TypeOf ctl Is TRadioButton Then
                ' Matching on Handle skips this control itself.
                If ctl.Handle = Handle Then
                    Continue For
                End If
                ' Disabled siblings keep their current state, so two buttons can end up checked
                ' together.
                If ctl.Enabled = True Then
                    CType(ctl, TRadioButton).Checked = False
                End If
            End If
        Next
    End Sub
End Class
