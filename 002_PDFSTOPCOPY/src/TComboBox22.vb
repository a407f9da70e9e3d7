''' <summary>
''' Owner-drawn dark combo box. The rows in ExcludedList are headers, drawn apart from the others;
''' the forms that use it step past them themselves.
''' </summary>
Public Class TComboBox22
    Inherits ComboBox

    Private ExcludedList_ As New List(Of Integer)
    Public Property ExcludedList() As List(Of Integer)
        Get
            Return ExcludedList_
        End Get
        Set(ByVal value As List(Of Integer))
            ExcludedList_ = If(value, New List(Of Integer))
            Invalidate()
        End Set
    End Property

    Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
        DropDownStyle = ComboBoxStyle.DropDownList
        BackColor = Color.FromArgb(30, 30, 30)
        ForeColor = Color.White
        Font = New Font("Segoe UI", 9)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        If e.Index < 0 Then Exit Sub
        Dim Text_ As String = GetItemText(Items(e.Index))
        If ExcludedList_.Contains(e.Index) Then
            e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(56, 52, 49)), e.Bounds)
            e.Graphics.DrawString(Text_, New Font(Font, FontStyle.Bold), New SolidBrush(Color.FromArgb(0, 191, 255)), e.Bounds)
        Else
            Dim Selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            e.Graphics.FillRectangle(New SolidBrush(If(Selected, Color.FromArgb(0, 191, 255), BackColor)), e.Bounds)
            e.Graphics.DrawString(Text_, Font, New SolidBrush(If(Selected, Color.Black, ForeColor)), New Rectangle(e.Bounds.X + 8, e.Bounds.Y, e.Bounds.Width - 8, e.Bounds.Height))
        End If
    End Sub
End Class
