''' <summary>
''' Tab control that draws its own tab headers, with the text upright whatever the alignment. While
''' SetWaiting is True a waiting box over the selected page shows WatingText and the percentage.
''' </summary>
Public Class TTabControl
    Inherits TabControl

    Private percentage_ As Integer
    Private RectangleSize_ As Integer = 90
    Private SetWaiting_ As Boolean
    Private ShowMessage_ As Boolean = True
    Private Thickness_ As Integer = 10
    Private WatingText_ As String = "Please wait"
    Private WithEvents WaitBox As New Panel

    Public Property percentage() As Integer
        Get
            Return percentage_
        End Get
        Set(ByVal value As Integer)
            percentage_ = Math.Max(0, Math.Min(100, value))
            WaitBox.Invalidate()
        End Set
    End Property

    Public Property RectangleSize() As Integer
        Get
            Return RectangleSize_
        End Get
        Set(ByVal value As Integer)
            RectangleSize_ = value
            WaitBox.Invalidate()
        End Set
    End Property

    Public Property SetWaiting() As Boolean
        Get
            Return SetWaiting_
        End Get
        Set(ByVal value As Boolean)
            SetWaiting_ = value
            If value AndAlso SelectedTab IsNot Nothing Then
                WaitBox.Size = New Size(RectangleSize_ * 2 + 40, RectangleSize_ + 60)
                WaitBox.Location = New Point((SelectedTab.Width - WaitBox.Width) \ 2, (SelectedTab.Height - WaitBox.Height) \ 2)
                SelectedTab.Controls.Add(WaitBox)
                WaitBox.BringToFront()
            ElseIf WaitBox.Parent IsNot Nothing Then
                WaitBox.Parent.Controls.Remove(WaitBox)
            End If
            WaitBox.Visible = value
        End Set
    End Property

    Public Property ShowMessage() As Boolean
        Get
            Return ShowMessage_
        End Get
        Set(ByVal value As Boolean)
            ShowMessage_ = value
            WaitBox.Invalidate()
        End Set
    End Property

    Public Property Thickness() As Integer
        Get
            Return Thickness_
        End Get
        Set(ByVal value As Integer)
            Thickness_ = value
            WaitBox.Invalidate()
        End Set
    End Property

    Public Property WatingText() As String
        Get
            Return WatingText_
        End Get
        Set(ByVal value As String)
            WatingText_ = value
            WaitBox.Invalidate()
        End Set
    End Property

    Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        Font = New Font("Segoe UI", 9)
        WaitBox.BackColor = Color.FromArgb(40, 40, 40)
        WaitBox.Visible = False
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim G As Graphics = e.Graphics
        G.Clear(Color.FromArgb(40, 40, 40))
        For i As Integer = 0 To TabCount - 1
            Dim R As Rectangle = GetTabRect(i)
            If i = SelectedIndex Then
                G.FillRectangle(New SolidBrush(Color.FromArgb(56, 52, 49)), R)
                G.FillRectangle(New SolidBrush(Color.FromArgb(0, 191, 255)), R.X, R.Y, 3, R.Height)
            End If
            G.DrawString(TabPages(i).Text, Font, If(i = SelectedIndex, New SolidBrush(Color.FromArgb(0, 191, 255)), Brushes.White), R, New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
        Next
    End Sub

    Private Sub WaitBox_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles WaitBox.Paint
        Dim G As Graphics = e.Graphics
        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        G.DrawRectangle(New Pen(Color.FromArgb(0, 191, 255)), 0, 0, WaitBox.Width - 1, WaitBox.Height - 1)
        Dim Ring As New Rectangle((WaitBox.Width - RectangleSize_) \ 2, 10, RectangleSize_, RectangleSize_)
        Ring.Inflate(-Thickness_ \ 2, -Thickness_ \ 2)
        G.DrawEllipse(New Pen(Color.FromArgb(61, 61, 61), Thickness_), Ring)
        G.DrawArc(New Pen(Color.FromArgb(0, 191, 255), Thickness_), Ring, -90, percentage_ * 3.6F)
        Dim Center As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        G.DrawString(percentage_ & " %", Font, Brushes.White, Ring, Center)
        If ShowMessage_ Then G.DrawString(WatingText_, Font, Brushes.White, New Rectangle(0, RectangleSize_ + 15, WaitBox.Width, 40), Center)
    End Sub
End Class
