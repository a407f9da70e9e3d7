Partial Public Class TScrollBarX
    ''' <summary>
    ''' Square step areas at both ends, the shaft between them, and the thumb placed from Value.
    ''' </summary>
    Private Sub InvalidateLayout()
        LSA = New Rectangle(0, 0, Height, Height)
        RSA = New Rectangle(Width - Height, 0, Height, Height)
        Shaft = New Rectangle(LSA.Right, 0, Math.Max(0, Width - Height * 2), Height)
        Thumb = New Rectangle(0, 0, _ThumbSize, Height)
        InvalidatePosition()
    End Sub
End Class
