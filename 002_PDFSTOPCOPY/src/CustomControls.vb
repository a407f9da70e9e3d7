' Owner-drawn Windows Forms controls share a dark gradient look: a button, a list box wrapped in a
' painted frame, a checked list box, a progress bar and a group box. Each control keeps its look
' in private fields, and the property setters call Invalidate so that OnPaint redraws from those
' fields. Most of the rounded shapes come from paths returned by the Draw helpers. The button and
' the progress bar also track input or value state that their OnPaint reads.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.ComponentModel.Design
Imports System.Drawing.Text
''' <summary>
''' Push button whose face is painted from the mouse state and the image settings. It raises Click
''' itself instead of leaving that to the base control.
''' </summary>
Public Class TButton : Inherits Control
    Enum ImageAlignments
        Left
        Center
        Right
    End Enum

    Enum MouseStates
        None
        Over
        Down
    End Enum

    ''' <summary>
    ''' Written only by the mouse overrides below and read by OnPaint to pick the gradient direction
    ''' and the accent line.
    ''' </summary>
    Dim State As MouseStates
    Dim TopColor_ As Color = Color.DodgerBlue, BottomColor_ As Color = Color.Brown
    Dim _ImageAlignment As ImageAlignments = ImageAlignments.Left
    ''' <summary>
    ''' ImageSize_ starts at 0 by 0, so an image aligned Left or Right draws at zero size until
    ''' ImageSize is set. Center alignment ignores this field.
    ''' </summary>
    Dim _Image As Image, ImageSize_ As Size

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        State = MouseStates.Over
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        State = MouseStates.None
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        State = MouseStates.Down
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Goes back to Over rather than None, because a release normally happens with the pointer
        ' still on the button. OnMouseLeave sets None once it leaves.
        State = MouseStates.Over
        Invalidate()
        ' Only a left-button release inside the button raises Click; other releases just repaint
        ' in the Over state.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then MyBase.OnClick(Nothing)
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' Left empty so the base control's own click handling raises nothing. Click then comes only
    ''' from the MyBase.OnClick calls in OnMouseUp and PerformClick.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)

    End Sub
    ''' <summary>
    ''' Each appearance setter below stores its value and then invalidates, so the next paint shows
    ''' the change.
    ''' </summary>
    Public Property TopColor() As Color

        Get
            Return TopColor_
        End Get
        Set(ByVal value As Color)
            TopColor_ = value
            Invalidate()
        End Set
    End Property

    Public Property BottomColor() As Color
        Get
            Return BottomColor_
        End Get
        Set(ByVal value As Color)
            BottomColor_ = value
            Invalidate()
        End Set
    End Property

    Public Property ImageAlignment() As ImageAlignments
        Get
            Return _ImageAlignment
        End Get
        Set(ByVal value As ImageAlignments)
            _ImageAlignment = value
            Invalidate()
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _Image
        End Get
        Set(ByVal value As Image)
            _Image = value
            Invalidate()
        End Set
    End Property

    Public Property ImageSize() As Size
        Get
            Return ImageSize_
        End Get
        Set(ByVal value As Size)
            ImageSize_ = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The control starts 120 by 31 with a transparent back colour. ResizeRedraw repaints the whole
    ''' face on every resize, so the centred text and images stay in place.
    ''' </summary>
    Sub New()
        Size = New Size(120, 31)
        DoubleBuffered = True
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
        Font = New Font("Segoe UI", 9)
    End Sub

    ''' <summary>
    ''' Paints the face in order: a flat clear, a state gradient and accent line, the borders, then
    ''' either the text alone or the image with its text.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As System.Drawing.Drawing2D.LinearGradientBrush, r As Rectangle
        Dim color1, color2 As Color
        color1 = Color.FromArgb(61, 61, 61)
        color2 = Color.FromArgb(49, 49, 49)
        e.Graphics.Clear(Color.FromArgb(&H66, &H66, &H66))
        Dim TextClr As System.Drawing.Brush = Brushes.White
        '****************************************
        '**ColoursColoursColoursColoursColours****
        '****************************************
        '********************
        '****Gray
        '********************

        If Not Enabled Then TextClr = Brushes.Gray
        r = New Rectangle(0, 0, Width, Height)

        Select Case State
            ' At rest the gradient runs downward from the lighter colour, and TopColor draws a
            ' line two pixels above the bottom edge.
            Case MouseStates.None

                g = New Drawing2D.LinearGradientBrush(r, color1, color2, 90)
                e.Graphics.FillRectangle(g, r)

                e.Graphics.DrawLine(New Pen(TopColor_), 1, Height - 2, Width - 1, Height - 2)

            Case MouseStates.Over
                g = New Drawing2D.LinearGradientBrush(r, color1, color2, 90)
                e.Graphics.FillRectangle(g, r)

                e.Graphics.DrawLine(New Pen(BottomColor_), 1, 1, Width - 1, 1)

            ' Down state reverses the gradient ends so the face looks pressed, and it keeps the
            ' top accent line from the Over state.
            Case Else
                g = New Drawing2D.LinearGradientBrush(r, color2, color1, 90)
                e.Graphics.FillRectangle(g, r)
                e.Graphics.DrawLine(New Pen(BottomColor_), 1, 1, Width - 1, 1)

        End Select

        '****************************************
        '**DrawingBorderDrawingBorderDrawingBor****
        '****************************************

        '*****************
        '****Black Border!
        '*****************

        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, ClientRectangle.X, ClientRectangle.Y, ClientRectangle.Width - 1, ClientRectangle.Height - 1)

        '***********************
        '****Sub Button Border!
        '***********************

        e.Graphics.DrawRectangle(System.Drawing.Pens.Transparent, ClientRectangle.X + 1, ClientRectangle.Y + 1, ClientRectangle.Width - 3, ClientRectangle.Height - 3)

        '*********************************************************
        '**ColoursColours**DrawingText**DrawingText**DrawingText**
        '*********************************************************
        '************
        '****Text
        '************

        If IsNothing(_Image) Then
            e.Graphics.DrawString(Text, Font, TextClr, New Rectangle(3, 2, Width - 7, Height - 5), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter})
        Else
            Dim rr As Rectangle
            e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
            Select Case _ImageAlignment
                ' Image sits 5 px from the left and is centred vertically. For example, Height 31
                ' with a 16 by 16 image gives y = 15.5 - 8 = 7.5, which rounds to 8. The text box
                ' starts 6 px past the image, at x 27, and is Width - 38 wide.
                Case ImageAlignments.Left : rr = New Rectangle(5, Height / 2 - ImageSize_.Height / 2, ImageSize_.Width, ImageSize_.Height) : e.Graphics.DrawImage(_Image, rr) : e.Graphics.DrawString(Text, Font, TextClr, New Rectangle(rr.X + rr.Width + 6, 2, Width - rr.Width - 22, Height - 5), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter})
                ' Draws a square image of side Height - 13, centred horizontally at y 6 and with
                ' no text. For example, Width 120 and Height 31 give side 18 and x = 59.5 - 9 =
                ' 50.5, which rounds to 50.
                Case ImageAlignments.Center : rr = New Rectangle((Width - 1) / 2 - (Height - 13) / 2, 6, Height - 13, Height - 13) : e.Graphics.DrawImage(_Image, rr)
                ' Image x is Width - Height + 13, so 120 by 31 gives x 102. The text box is
                ' anchored at the left edge, and its width grows by 6 px per character of Text.
                Case ImageAlignments.Right : rr = New Rectangle(Width - Height + 13, 6, ImageSize_.Width, ImageSize_.Height) : e.Graphics.DrawImage(_Image, rr) : e.Graphics.DrawString(Text, Font, TextClr, New Rectangle(1, 1, Text.Length * 6 + 10, Height - 5), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter})
            End Select
        End If

        MyBase.OnPaint(e)
    End Sub


    ''' <summary>
    ''' Raises Click through the base method directly, because the local OnClick override does
    ''' nothing.
    ''' </summary>
    Sub PerformClick()
        MyBase.OnClick(Nothing)
    End Sub
End Class
''' <summary>
''' Hosts a real ListBox inset inside a painted rounded frame. It forwards colour, font, focus and
''' item calls to that inner list.
''' </summary>
Public Class TListBox
    Inherits Control

    ''' <summary>
    ''' Declared WithEvents so that the DrawItem method below can handle this list's DrawItem event.
    ''' </summary>
    Public WithEvents lstbox As ListBox = New ListBox

    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)
        ' Each repaint resets the inner list to Width - 7 by Height - 7, so the size set here
        ' lasts only until the next paint.
        lstbox.Size = New Size(Width - 6, Height - 6)
        Invalidate()

    End Sub


    Protected Overrides Sub OnBackColorChanged(ByVal e As System.EventArgs)
        MyBase.OnBackColorChanged(e)
        ' The inner list keeps a fixed dark back colour, whatever BackColor this control is given.
        ' The control itself only paints the frame behind it.
        lstbox.BackColor = Color.FromArgb(43, 43, 43)
        Invalidate()
    End Sub

    Protected Overrides Sub OnForeColorChanged(ByVal e As System.EventArgs)
        MyBase.OnForeColorChanged(e)
        lstbox.ForeColor = ForeColor
        Invalidate()
    End Sub
    Protected Overrides Sub OnFontChanged(ByVal e As System.EventArgs)
        MyBase.OnFontChanged(e)
        lstbox.Font = Font
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)

        ' Passes focus straight to the inner list, so keyboard input goes to the list rather than
        ' to the frame.
        lstbox.Focus()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        lstbox.Size = New Size(Width - 11, Height - 11)
        Invalidate()
    End Sub


    ''' <summary>
    ''' Holds only the array last assigned through Items. Items added with AddItem or AddRange go to
    ''' the inner list but are not copied here.
    ''' </summary>
    Private __Items As String() = New String() {""}

    Public Property Items() As String()
        Get
            Return __Items
        End Get
        Set(ByVal value As String())
            ' Replaces the whole contents of the inner list with the new array, so assigning an
            ' empty array leaves the list empty.
            __Items = value
            lstbox.Items.Clear()
            Invalidate()
            lstbox.Items.AddRange(value)
            Invalidate()
        End Set
    End Property

    Public ReadOnly Property SelectedItem() As String
        Get
            ' The inner list's selection is an Object converted to String, and it is Nothing when
            ' no row is selected.
            Return lstbox.SelectedItem
        End Get
    End Property

    ''' <summary>
    ''' Runs for each row because NewListBox switches the inner list to owner draw. Rows are drawn
    ''' in the list's ForeColor, and the empty Catch drops any row that fails to draw, such as an
    ''' index that is out of range.
    ''' </summary>
    Sub DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstbox.DrawItem
        Try
            e.DrawBackground()
            e.Graphics.DrawString(lstbox.Items(e.Index).ToString(), e.Font, New SolidBrush(lstbox.ForeColor), e.Bounds, StringFormat.GenericDefault)
            e.DrawFocusRectangle()
        Catch
        End Try
    End Sub


    Public Sub AddRange(ByVal Items() As Object)
        ' Removes the first entry equal to "", if there is one, before appending. This clears a
        ' blank placeholder row without touching real items.
        lstbox.Items.Remove("")
        lstbox.Items.AddRange(Items)
        Invalidate()
    End Sub
    Public Sub AddItem(ByVal Item)
        lstbox.Items.Add(Item)
        Invalidate()
    End Sub
    ''' <summary>
    ''' Sets up the inner list: borderless, owner-drawn, placed at 3,3 with white text on dark grey,
    ''' and emptied. It runs before the list is added to Controls.
    ''' </summary>
    Public Sub NewListBox()
        lstbox.Size = New Size(Width - 8, Height - 8)
        lstbox.BorderStyle = BorderStyle.None
        lstbox.DrawMode = DrawMode.OwnerDrawVariable
        lstbox.Location = New Point(3, 3)
        lstbox.ForeColor = Color.White
        lstbox.BackColor = Color.FromArgb(43, 43, 43)
        lstbox.Items.Clear()
        lstbox.ScrollAlwaysVisible = False
    End Sub

    ''' <summary>
    ''' The list is set up and added before Size is assigned, so the size change that follows
    ''' resizes the already-hosted list.
    ''' </summary>
    Public Sub New()
        NewListBox()
        Controls.Add(lstbox)
        Size = New Size(128, 108)
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
        BackColor = Color.Transparent
        DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' Draws the frame into an off-screen bitmap and copies it in one DrawImage, then disposes of
    ''' the bitmap and its Graphics.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Dim B As New Bitmap(Width, Height)
        Dim G As Graphics = Graphics.FromImage(B)
        G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim GradientBTN As LinearGradientBrush
        Dim GradientBTN_ As LinearGradientBrush
        Dim Border As New Rectangle(0, 0, Width - 1, Height - 1)
        lstbox.Size = New Size(Width - 7, Height - 7)
        G.Clear(BackColor)
        'DRAW BUTTON BACKGROUND
        GradientBTN = New LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height / 2), Color.FromArgb(56, 52, 49), Color.FromArgb(56, 52, 49), 90S)
        G.FillPath(GradientBTN, Draw.RoundRect(New Rectangle(0, 0, Width - 1, Height / 2), 2))
        GradientBTN_ = New LinearGradientBrush(New Rectangle(0, Height / 2, Width - 1, Height / 2), Color.FromArgb(56, 52, 49), Color.FromArgb(56, 52, 49), 90S)
        ' The lower half starts 3 px above the midpoint and is 2 px taller, so it overlaps the
        ' upper half and leaves no seam between the two fills.
        G.FillPath(GradientBTN_, Draw.RoundRect(New Rectangle(0, Height / 2 - 3, Width - 1, Height / 2 + 2), 2))
        G.DrawPath(New Pen(Color.FromArgb(56, 52, 49)), Draw.RoundRect(New Rectangle(0, 1, Width - 1, Height - 3), 2))
        'DRAW BORDER
        G.DrawPath(New Pen(Color.FromArgb(10, 10, 10)), Draw.RoundRect(Border, 2))
        '********************************
        e.Graphics.DrawImage(B, 0, 0) : G.Dispose() : B.Dispose()
    End Sub
End Class

''' <summary>
''' Checked list box whose rows are recoloured by index and check state before the base class draws
''' them.
''' </summary>
Class TcheckedListBox
    Inherits CheckedListBox
    ''' <summary>
    ''' Col is used as the back colour and col_ as the text colour, and col_ is also the text colour
    ''' for checked rows after the first.
    ''' </summary>
    Dim Col As Color = Color.FromArgb(43, 43, 43), col_ As Color = Color.FromArgb(0, 191, 255)
    Sub New()
        DoubleBuffered = True
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        Font = New Font("Segoe UI", 9)

        ForeColor = col_
        BackColor = Col

        Size = New Size(150, 21)
        BorderStyle = Windows.Forms.BorderStyle.None
        DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
        Items.Add("0")
        Items.Clear()
    End Sub
    ''' <summary>
    ''' Paints a rounded backdrop and border on the parent's surface, around this control's location
    ''' and 2 to 4 px outside its bounds. It reads Parent, so the control must already be placed in
    ''' one.
    ''' </summary>
    Sub Fill_()
        Dim Bitmap As New Bitmap(Width, Height)
        Dim G As Graphics = Parent.CreateGraphics()
        'DRAW BUTTON BACKGROUND
        Dim GradientBTN As LinearGradientBrush, GradientBTN_ As LinearGradientBrush, Border As Rectangle
        Border = New Rectangle(Location.X - 2, Location.Y - 2, Size.Width + 2, Size.Height + 2)
        GradientBTN = New LinearGradientBrush(Border, Color.FromArgb(56, 52, 49), Color.FromArgb(56, 52, 49), 90S)
        G.FillPath(GradientBTN, Draw.RoundRect(Border, 2))
        GradientBTN_ = New LinearGradientBrush(Border, Color.FromArgb(56, 52, 49), Color.FromArgb(56, 52, 49), 90S)
        G.FillPath(GradientBTN_, Draw.RoundRect(Border, 2))
        'DRAW BORDER
        Border = New Rectangle(Location.X - 4, Location.Y - 4, Size.Width + 4, Size.Height + 4)
        G.DrawPath(New Pen(Color.FromArgb(56, 52, 49)), Draw.RoundRect(Border, 2))

        G.DrawPath(New Pen(Color.FromArgb(10, 10, 10)), Draw.RoundRect(Border, 2))
        G.Dispose() : Bitmap.Dispose()
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)

        ' Item 0 is checked again on every row paint, so it stays checked even if the user clears
        ' it.
        If Me.Items.Count > 0 Then Me.SetItemChecked(0, True)

        Try
            Dim fClr As Color

            ' Rows after the first use col_ when checked and red when unchecked. Row 0 is always
            ' white, and a negative index keeps the colour it was given.
            If e.Index > 0 Then
                If GetItemChecked(e.Index) = True Then fClr = col_ Else fClr = Color.Red
            ElseIf e.Index = 0 Then
                fClr = Color.White
            Else
                fClr = e.ForeColor
            End If

            ' re-calling base methos

            Dim recoloured As New DrawItemEventArgs(e.Graphics, e.Font, e.Bounds, e.Index, e.State, fClr, e.BackColor)

            ' Hands a copy of the event with the chosen fore colour to the base drawing, which
            ' renders the check box and text.
            MyBase.OnDrawItem(recoloured)


        Catch ex As Exception

        End Try
    End Sub
End Class
''' <summary>
''' Progress bar that keeps Minimum, Maximum and Value consistent. It paints a rounded fill with
''' diagonal stripes and can show the number.
''' </summary>
Class TProgressBar
    Inherits Control
    Private ShowValue_ As Boolean = False
    Public Property ShowValue() As Boolean
        Get
            Return ShowValue_
        End Get
        Set(value As Boolean)
            ShowValue_ = value
            Invalidate()
        End Set
    End Property
    Private _minimum As Int32
    Public Property Minimum() As Int32
        Get
            Return _minimum
        End Get
        Set(ByVal value As Int32)
            ' Raising Minimum pulls Maximum and Value up to meet it. For example, with range 0 to
            ' 100 and Value 20, Minimum = 50 leaves Value at 50.
            _minimum = value
            If value > _maximum Then _maximum = value
            If value > _value Then _value = value
            Me.Invalidate()
        End Set
    End Property
    Private _maximum As Int32
    Public Property Maximum() As Int32
        Get
            Return _maximum
        End Get
        Set(ByVal value As Int32)
            _maximum = value
            ' Maximum is never stored below 1, and Minimum only ever raises it.
            If _maximum < 1 Then _maximum = 1
            ' Lowering Maximum drags Minimum and Value down to the new value. For example, with
            ' Value 40, Maximum = 30 also sets Value to 30.
            If value < _minimum Then _minimum = value
            If value < _value Then _value = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Raised on every Value assignment, even when clamping or an equal value leaves the stored
    ''' number unchanged.
    ''' </summary>
    Public Event ValueChanged()

    Private _value As Int32
    Public Property Value() As Int32
        Get
            Return _value
        End Get
        Set(ByVal value As Int32)
            ' Out-of-range assignments are clamped, not rejected. For example, with range 0 to
            ' 100, Value = 150 stores 100 and Value = -5 stores 0.
            If value < _minimum Then
                _value = _minimum
            ElseIf value > _maximum Then
                _value = _maximum
            Else
                _value = value
            End If
            Me.Invalidate()
            RaiseEvent ValueChanged()
        End Set
    End Property

    Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        _maximum = 100
        _minimum = 0
        _value = 0
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        ' Reads Parent.BackColor, so the bar must be placed in a parent before it paints.
        g.Clear(Parent.BackColor)
        Dim color1, color2 As Color
        color1 = Color.FromArgb(61, 61, 61)
        color2 = Color.FromArgb(49, 49, 49)
        Dim GradientBTN As System.Drawing.Brush
        GradientBTN = New LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), color1, color2, 90S)
        e.Graphics.FillPath(GradientBTN, Draw.CreateRound(0, 0, Width - 1, Height - 1, 6))
        GradientBTN = New LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), Color.FromArgb(70, 150, 250), Color.FromArgb(40, 80, 135), 90S)

        Dim I As Double
        ' The fill width scales with the value's share of the Minimum to Maximum range, e.g. Width
        ' 201 at 50 of 0 to 100 gives 100 px; at Minimum the bar is empty.
        Dim Share As Double = (_value - _minimum) / Math.Max(1, _maximum - _minimum)
        g.FillPath(GradientBTN, Draw.RoundRect(0, 1, (Width - 1) * Share, Height - 3, 3))
        g.DrawPath(New Pen(color1, 0), Draw.RoundRect(0, 1, (Width - 1) * Share, Height - 3, 3))
        '*****************************
        If _value > _minimum Then
            ' Stripes are drawn only when there is some fill. The clip limits them to the filled
            ' rounded area.
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.SetClip(Draw.RoundRect(0, 0, (Width - 1) * Share - 1, Height - 1, 3))
            ' One translucent 10 px diagonal stroke is drawn every 25 px across the fill. For
            ' example, a 100 px fill draws strokes starting at 0, 25, 50, 75 and 100.
            For I = 0 To (Width - 1) * Share Step 25
                g.DrawLine(New Pen(New SolidBrush(Color.FromArgb(65, Color.White)), 10), New Point(I, -5), New Point(I + 25, Height + 10))

            Next

            g.ResetClip()
            ' A thin darker line along the top of the fill, spanning the same share of the width.
            g.DrawLine(New Pen(color2, 0), New Point(2, 1), New Point((Width - 3) * Share - 3, 1))
            g.SmoothingMode = SmoothingMode.None
        End If

        '*****************************
        '   Draw Border Highlight
        g.DrawPath(Pens.Gray, Draw.RoundRect(0, 0, Width - 1, Height - 1, 3))
        g.DrawPath(Pens.Black, Draw.RoundRect(0, 0, Width - 1, Height - 2, 3))
        ' The number starts 10 px left of the centre and is not measured, so wide values are not
        ' truly centred.
        If ShowValue_ = True Then g.DrawString(_value, New Font("times new roman", 9, FontStyle.Regular), Brushes.White, New Rectangle(Width / 2 - 10, 2, Width - 1, Height - 1))

    End Sub

End Class

''' <summary>
''' Container panel that paints a rounded gradient body, a title, an inset header frame and a bottom
''' accent line behind its child controls.
''' </summary>
Public Class TGroupBox
    Inherits ContainerControl
    ''' <summary>
    ''' Width in pixels of the inset frame drawn behind the title. The frame's height is fixed at
    ''' 25.
    ''' </summary>
    Private Header_ As Integer = 50
    Public Property HeaderSize() As Integer
        Get
            Return Header_
        End Get
        Set(ByVal value As Integer)
            Header_ = value
            Invalidate()
        End Set
    End Property
    Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor _
        Or ControlStyles.UserPaint, True)
        MyBase.DoubleBuffered = True
        Size = New Size(160, 110)
        Font = New Font("Segoe UI", 10, FontStyle.Bold)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        Dim g As Graphics = e.Graphics
        ' Reads Parent.BackColor, so the group box must have a parent before it paints.
        g.Clear(Parent.BackColor)
        Dim color1, color2 As Color
        color1 = Color.FromArgb(56, 52, 49)
        color2 = Color.FromArgb(49, 49, 49)
        Dim GradientBTN As System.Drawing.Brush
        GradientBTN = New LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), color1, color2, 90S)
        e.Graphics.FillPath(GradientBTN, Draw.CreateRound(0, 0, Width - 1, Height - 1, 6))
        'Group Box
        GradientBTN = New LinearGradientBrush(New Rectangle(0, 0, Width - 1, Height - 1), color1, color2, 90S)
        g.FillPath(GradientBTN, Draw.RoundRect(0, 1, Width, Height - 3, 3))
        g.DrawPath(New Pen(color1, 0), Draw.RoundRect(0, 1, Width, Height - 3, 3))

        'Draw Border Highlight
        g.DrawPath(Pens.Gray, Draw.RoundRect(0, 0, Width - 1, Height - 1, 3))
        g.DrawPath(Pens.Black, Draw.RoundRect(0, 0, Width - 1, Height - 2, 3))
        ' The title is drawn at 5,5 without measuring, so a long Text can run past the header
        ' frame set by HeaderSize.
        g.DrawString(Text, Font, New SolidBrush(Color.FromArgb(0, 191, 255)), New Point(5, 5))

        'Draw Inlayed Frame
        g.DrawPath(Pens.Gray, Draw.RoundRect(1, 2, HeaderSize, 25, 3))
        g.DrawPath(Pens.Black, Draw.RoundRect(1, 1, HeaderSize, 25, 3))

        g.DrawLine(Draw.GetPen(Color.FromArgb(0, 191, 255)), 1, Height - 3, Width - 3, Height - 3)
    End Sub
End Class
