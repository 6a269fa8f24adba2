''' <summary>
''' Dialog that hosts one Ctrl_RootDialog: the control's Title is the caption, OK closes and
''' Delete clears the control's data. Unless the data are zeroed out, the dialog closes only
''' when the control reports its data valid (which shows its own message otherwise).
''' </summary>
Public Class Form_RootDialog
    Inherits System.Windows.Forms.Form

    Private m_Ctrl As Ctrl_RootDialog
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button

    Public Sub New(ByVal ctrl As Ctrl_RootDialog)
        m_Ctrl = ctrl
        ButtonOK = New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        ButtonDelete = New Button With {.Text = "Delete"}
        ctrl.Location = New Point(0, 0)
        ButtonOK.Location = New Point(Math.Max(ctrl.Width - ButtonOK.Width - 8, 8), ctrl.Height + 8)
        ButtonDelete.Location = New Point(Math.Max(ButtonOK.Left - ButtonDelete.Width - 8, 8), ctrl.Height + 8)
        Me.Controls.AddRange(New Control() {ctrl, ButtonDelete, ButtonOK})
        Me.ClientSize = New Size(Math.Max(ctrl.Width, ButtonOK.Right + 8), ButtonOK.Bottom + 8)
        Me.Text = ctrl.Title
        Me.AcceptButton = ButtonOK
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    ' The hosted control is the caller's (a unit control stays in its grid row for the next
    ' click), so disposing the dialog lets go of it and leaves it alone.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Me.Controls.Remove(m_Ctrl)
        MyBase.Dispose(disposing)
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDelete.Click
        m_Ctrl.Delete()
        Me.Close()
    End Sub

    Private Sub Form_RootDialog_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not m_Ctrl.MeasureDataZeroedOut AndAlso Not m_Ctrl.MeasureDataValid Then e.Cancel = True
    End Sub
End Class
