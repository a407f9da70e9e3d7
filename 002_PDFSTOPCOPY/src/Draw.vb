''' <summary>
''' Shapes, pens and brushes shared by the custom controls.
''' </summary>
Module Draw
    ''' <summary>
    ''' A rectangle with corners rounded by Slope pixels.
    ''' </summary>
    Public Function RoundRect(ByVal Rectangle As Rectangle, ByVal Slope As Integer) As Drawing2D.GraphicsPath
        Dim P As New Drawing2D.GraphicsPath()
        Dim D As Integer = Math.Max(1, Slope * 2)
        P.AddArc(Rectangle.X, Rectangle.Y, D, D, 180, 90)
        P.AddArc(Rectangle.Right - D, Rectangle.Y, D, D, 270, 90)
        P.AddArc(Rectangle.Right - D, Rectangle.Bottom - D, D, D, 0, 90)
        P.AddArc(Rectangle.X, Rectangle.Bottom - D, D, D, 90, 90)
        P.CloseFigure()
        Return P
    End Function

    Public Function RoundRect(ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Slope As Integer) As Drawing2D.GraphicsPath
        Return RoundRect(New Rectangle(X, Y, Width, Height), Slope)
    End Function

    Public Function CreateRound(ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Slope As Integer) As Drawing2D.GraphicsPath
        Return RoundRect(New Rectangle(X, Y, Width, Height), Slope)
    End Function

    Public Function GetPen(ByVal C As Color) As Pen
        Return New Pen(C)
    End Function

    ''' <summary>
    ''' A texture of random pixels, each one of the given colours.
    ''' </summary>
    Public Function NoiseBrush(ByVal Colors() As Color) As TextureBrush
        Dim B As New Bitmap(128, 128)
        Dim R As New Random(128)
        For X As Integer = 0 To B.Width - 1
            For Y As Integer = 0 To B.Height - 1
                B.SetPixel(X, Y, Colors(R.Next(Colors.Length)))
            Next
        Next
        Dim T As New TextureBrush(B)
        B.Dispose()
        Return T
    End Function
End Module
