''' <summary>
''' A text column that cannot be edited. Its cells are painted on BackColor once one is set.
''' </summary>
Public Class ReadonlyColumn
    Inherits DataGridTextBoxColumn

    Public Property BackColor() As Color

    Protected Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
    End Sub

    Protected Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        If BackColor.IsEmpty Then
            MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
        Else
            Using b As New SolidBrush(BackColor)
                MyBase.Paint(g, bounds, source, rowNum, b, foreBrush, alignToRight)
            End Using
        End If
    End Sub
End Class
