Imports Xunit
Imports CALRENEX

Public Class LayoutEngineTests
    <Fact>
    Public Sub ResizingAFormMovesAndGrowsItsControlsByTheirModes()
        Using f As New frmPeak
            Dim w As Integer = f.pnlPeak.Width, tw As Integer = f.txtJustify.Width
            f.ClientSize = New Size(f.ClientSize.Width + 100, f.ClientSize.Height)
            ' GrowWidth: the panel and the text box in it grow by the form's growth.
            Assert.Equal(w + 100, f.pnlPeak.Width)
            Assert.Equal(tw + 100, f.txtJustify.Width)
        End Using
        Using f As New frmCMMotors1
            Dim p As Point = f.fraExMotor.Location
            f.ClientSize = New Size(f.ClientSize.Width * 2, f.ClientSize.Height * 2)
            ' Position: the frame's location scales with the form, its size stays.
            Assert.Equal(New Point(p.X * 2, p.Y * 2), f.fraExMotor.Location)
        End Using
    End Sub
End Class
