''' <summary>
''' A flat button drawn as a label (BorderStyle, TextAlign) whose background turns HoverColor while
''' the mouse is over it.
''' </summary>
Public Class SPCButton
    Inherits Label

    Private m_NormalColor As Color

    Public Property HoverColor() As Color

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        m_NormalColor = Me.BackColor
        Me.BackColor = HoverColor
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        Me.BackColor = m_NormalColor
        MyBase.OnMouseLeave(e)
    End Sub
End Class
