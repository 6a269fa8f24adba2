Imports Xunit

Public Class NavBarTests
    ' A wizard page as the CALRENEX forms build it: the bar is a WithEvents field and the form handles its events.
    Private Class WizardPage
        Inherits Form
        Friend WithEvents SpcNavBar1 As New TalmeZo.SPCNavBar()
        Public ReadOnly Clicked As New List(Of String)

        Public Sub New()
            SpcNavBar1.Dock = DockStyle.Bottom
            Controls.Add(SpcNavBar1)
        End Sub

        Private Sub SpcNavBar1_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles SpcNavBar1.HomeClicked, SpcNavBar1.BackClicked, SpcNavBar1.NextClicked, SpcNavBar1.FinishClicked, SpcNavBar1.SaveClicked, SpcNavBar1.HelpClicked
            Clicked.Add(DirectCast(sender, Button).Name)
        End Sub
    End Class

    <Fact>
    Public Sub ButtonsCallTheFormsHandlersOnlyWhileEnabled()
        Using page As New WizardPage()
            page.Show()
            page.SpcNavBar1.BackEnabled = False
            page.SpcNavBar1.SaveEnabled = False
            For Each b As Button In {page.SpcNavBar1.cmdHome, page.SpcNavBar1.cmdBack, page.SpcNavBar1.cmdNext, page.SpcNavBar1.cmdFinish, page.SpcNavBar1.cmdSave, page.SpcNavBar1.cmdHelp}
                b.PerformClick()
            Next
            Assert.Equal({"cmdHome", "cmdNext", "cmdFinish", "cmdHelp"}, page.Clicked)
        End Using
    End Sub

    ' A page's box that fails its validation while a button of the bar is being selected keeps the focus; once
    ' filled, the focus goes on into the bar.
    <Fact>
    Public Sub FocusComesBackIntoTheBarAfterAPageBoxFailedItsValidation()
        Using page As New WizardPage()
            Dim box As New TextBox()
            page.Controls.Add(box)
            AddHandler box.Validating, Sub(s, e) e.Cancel = box.Text = ""
            page.Show()
            box.Focus()
            page.SpcNavBar1.cmdHome.Select()
            box.Text = "12"
            page.SpcNavBar1.Select()
            Assert.True(page.SpcNavBar1.ContainsFocus)
        End Using
    End Sub
End Class
