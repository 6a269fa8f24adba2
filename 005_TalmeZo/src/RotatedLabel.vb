''' <summary>
''' A label that draws its Image (stretched over the label when ImageScale is set, with
''' TransparentColor left out) and its text turned by Angle degrees about the TextAlign point.
''' </summary>
Public Class RotatedLabel
    Inherits Label

    Private Const Angle As Single = -30

    Public Property ImageScale() As Boolean
    Public Property TransparentColor() As Color

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        If Me.Image IsNot Nothing Then
            Using attr As New Imaging.ImageAttributes()
                If Not TransparentColor.IsEmpty Then attr.SetColorKey(TransparentColor, TransparentColor)
                Dim r As Rectangle = If(ImageScale, Me.ClientRectangle, New Rectangle(Point.Empty, Me.Image.Size))
                g.DrawImage(Me.Image, r, 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel, attr)
            End Using
        End If
        Dim sz As SizeF = g.MeasureString(Me.Text, Me.Font)
        ' ContentAlignment: Left 1/16/256, Center 2/32/512, Right 4/64/1024; Top < 16, Middle < 256.
        Dim a As Integer = CInt(Me.TextAlign)
        Dim x As Single = If((a And &H111) <> 0, sz.Width / 2, If((a And &H222) <> 0, Me.ClientSize.Width / 2.0F, Me.ClientSize.Width - sz.Width / 2))
        Dim y As Single = If(a < 16, sz.Height / 2, If(a < 256, Me.ClientSize.Height / 2.0F, Me.ClientSize.Height - sz.Height / 2))
        Using br As New SolidBrush(Me.ForeColor)
            g.TranslateTransform(x, y)
            g.RotateTransform(Angle)
            g.DrawString(Me.Text, Me.Font, br, -sz.Width / 2, -sz.Height / 2)
            g.ResetTransform()
        End Using
    End Sub
End Class
