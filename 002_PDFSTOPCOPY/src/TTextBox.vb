''' <summary>
''' Text box that shows a grey hint while it is empty and can limit what may be typed.
''' </summary>
Public Class TTextBox
    Inherits TextBox

    Enum UsingTextBox
        Default_
        ''' <summary>Digits and commas, as in a page list "1,3,5".</summary>
        Custom
        ''' <summary>Letters and spaces.</summary>
        AlphabetOnly
    End Enum

    Private Items_ As UsingTextBox = UsingTextBox.Default_
    Private TextDisplay_ As String
    Private TxtColor_ As Color = Color.Black
    Private UsePassword_ As Boolean
    ''' <summary>
    ''' True while the box holds the hint instead of text; Text then reads empty.
    ''' </summary>
    Private HintShown As Boolean

    Public Property Items() As UsingTextBox
        Get
            Return Items_
        End Get
        Set(ByVal value As UsingTextBox)
            Items_ = value
        End Set
    End Property

    Public Property TextDisplay() As String
        Get
            Return TextDisplay_
        End Get
        Set(ByVal value As String)
            TextDisplay_ = value
            If HintShown OrElse MyBase.Text = "" Then ShowHint()
        End Set
    End Property

    Public Property TxtColor() As Color
        Get
            Return TxtColor_
        End Get
        Set(ByVal value As Color)
            TxtColor_ = value
            If Not HintShown Then ForeColor = value
        End Set
    End Property

    Public Shadows Property UseSystemPasswordChar() As Boolean
        Get
            Return UsePassword_
        End Get
        Set(ByVal value As Boolean)
            UsePassword_ = value
            MyBase.UseSystemPasswordChar = value AndAlso Not HintShown
        End Set
    End Property

    Public Overrides Property Text() As String
        Get
            If HintShown Then Return ""
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            HideHint()
            MyBase.Text = value
            If String.IsNullOrEmpty(value) AndAlso Not Focused Then ShowHint()
        End Set
    End Property

    Sub New()
        Font = New Font("Segoe UI", 9)
        ForeColor = TxtColor_
        Size = New Size(150, 21)
    End Sub

    Private Sub ShowHint()
        If String.IsNullOrEmpty(TextDisplay_) OrElse Focused Then Exit Sub
        HintShown = True
        MyBase.UseSystemPasswordChar = False
        MyBase.Text = TextDisplay_
        ForeColor = Color.Gray
    End Sub

    Private Sub HideHint()
        If Not HintShown Then Exit Sub
        HintShown = False
        MyBase.Text = ""
        ForeColor = TxtColor_
        MyBase.UseSystemPasswordChar = UsePassword_
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        HideHint()
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        If MyBase.Text = "" Then ShowHint()
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Select Case Items_
                Case UsingTextBox.Custom
                    e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ","c)
                Case UsingTextBox.AlphabetOnly
                    e.Handled = Not (Char.IsLetter(e.KeyChar) OrElse e.KeyChar = " "c)
            End Select
        End If
        MyBase.OnKeyPress(e)
    End Sub
End Class
