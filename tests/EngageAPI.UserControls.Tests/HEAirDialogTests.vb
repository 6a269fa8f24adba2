Imports Xunit

Public Class HEAirDialogTests
    ' Keeps the unit dialogs shown and closes each as soon as it is up.
    Private Class ClosingAppearance
        Implements EngageAPI.UserControls.IAppearance
        Public Shown As New List(Of Form)
        Public Sub ApplyFormColors(ByVal ctrl As Control) Implements EngageAPI.UserControls.IAppearance.ApplyFormColors
            Dim Dialog As Form = DirectCast(ctrl, Form)
            AddHandler Dialog.Shown, Sub()
                                         Shown.Add(Dialog)
                                         Dialog.Close()
                                     End Sub
        End Sub
    End Class

    ' A unit's detail dialog is let go once closed, and the unit row opens it again on the next
    ' click, on each of the air unit pages.
    <Fact>
    Public Sub UnitDialogIsLetGoAndOpensAgain()
        Dim Project As EngageAPI.BuildingProject = BoundControlsTests.NewProject()
        Dim Look As New ClosingAppearance
        For Each Page As Control In New Control() {New EngageAPI.UserControls.Ctrl_HVS_HEAirHP(Look, Project),
                                                   New EngageAPI.UserControls.Ctrl_HVS_HEAirAC(Look, Project),
                                                   New EngageAPI.UserControls.Ctrl_HVS_HEWSHP(Look, Project)}
            Using Host As New Form
                Host.Controls.Add(Page)
                Host.Show()
                Look.Shown.Clear()
                Dim Grid As DataGridView = DirectCast(Page.Controls.Find("grdExisting", True)(0), DataGridView)
                Dim Click As Reflection.MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Click.Invoke(Grid, New Object() {New DataGridViewCellEventArgs(0, 0)})
                Click.Invoke(Grid, New Object() {New DataGridViewCellEventArgs(0, 0)})
                Assert.Equal(2, Look.Shown.Count)
                Assert.True(Look.Shown(0).IsDisposed, Page.GetType().Name)
                Assert.Equal(1, Grid.Rows.Count)
                Assert.False(DirectCast(Grid.Rows(0).Cells(0).Value, Control).IsDisposed, Page.GetType().Name)
            End Using
        Next
    End Sub
End Class
