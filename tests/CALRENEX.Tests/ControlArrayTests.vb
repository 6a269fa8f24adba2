Imports Xunit
Imports CALRENEX

Public Class ControlArrayTests
    <Fact>
    Public Sub TypingIntoTheSecondHoursBoxRunsTheFormsHandlerForIndex1()
        TestDatabases.Start()
        Dim f As New frmCMAirComp2
        f.DoFormDisplay(0, 0, 0, 2308)
        f.txtHours(0).Text = "100"
        ' The handler reads txtHours(Index): with index 1 the year adds both months.
        f.txtHours(1).Text = "250"
        Assert.Equal("350", f.lblAnnualOper.Text)
        f.Close()
    End Sub
End Class
