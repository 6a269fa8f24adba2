Imports System.Windows.Forms
Imports Xunit
Imports CALRENEX

Public Class FanSystemPagesTests
    ' Next from the existing fan's page to the proposed fan's, then Back twice: the existing fan's page
    ' comes back with its own fan (the proposed fan's page is another page, closed by its Back).
    <Fact>
    Public Sub BackFromTheProposedFanReturnsToTheExistingFan()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Fan Pages", "", GlobalVars.MeasureType.TYPE_FAN_SYSTEM, GlobalVars.CalcMethod.METHOD_HRLY_SIM_CALC)
        Dim m As New FanSystemMeasure
        m.DesignMaxFlow = 20000
        With m.ExistingFans(0)
            .FanID = "E1" : .Manufacturer = "Maker" : .Model = "M" : .SerialNumber = "S"
            .FanSpeed = 1200 : .Flow = 20000 : .TotalStaticPressure = 4 : .Efficiency = 70 : .DriveMotor.Speed = 1770
        End With
        m.OperatingModes(0).AvgOperatingData = 20000 : m.OperatingModes(0).HoursPerYear = 1000
        m.SaveToDB(iMeas, GlobalVars.WorkingDatabase)
        FormStack.InitFormStack()
        ' As FanSystem1's Next shows it.
        Dim f As FanSystem2 = FanSystem2.DefInstance
        f.IsExisting = True : f.FanNum = 1
        f.DoFormDisplay(1, 1, 1, iMeas)
        f.SpcNavBar1.cmdNext.PerformClick()
        FanSystem4.DefInstance.SpcNavBar1.cmdNext.PerformClick()
        ' Each page shown again by Back reloads in its Activated, which the window manager raises.
        Dim Shown As Object = Nothing, t As Date = Now.AddSeconds(5)
        AddHandler FanSystem4.DefInstance.Activated, Sub(o, e) Shown = o
        AddHandler f.Activated, Sub(o, e) Shown = o
        For Each p As Form In New Form() {Application.OpenForms.OfType(Of FanSystem2).Last(), FanSystem4.DefInstance}
            Shown = Nothing
            CType(p.Controls.Find("cmdBack", True)(0), Button).PerformClick()
            While Shown Is Nothing AndAlso Now < t
                Application.DoEvents()
            End While
        Next
        Dim s() As String = {f.lblInputHeader.Text, f.txtFanID.Text, CStr(f.Visible)}
        f.Close()
        Assert.Equal(New String() {"Existing Fan Nameplate Data", "E1", "True"}, s)
    End Sub

    ' Next on the first of two proposed fans shows the second fan on the same page with its own data.
    <Fact>
    Public Sub NextFromTheFirstProposedFanShowsTheSecondFan()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("Fan Pages Two", "", GlobalVars.MeasureType.TYPE_FAN_SYSTEM, GlobalVars.CalcMethod.METHOD_HRLY_SIM_CALC)
        Dim m As New FanSystemMeasure
        m.DesignMaxFlow = 20000 : m.NumFans = 2
        For i As Integer = 0 To 1
            m.FanReplacementType(i) = FanProperties.FanReplacementTypes.FAN_ONLY
            With m.ProposedFans(i)
                .FanID = "P" & (i + 1) : .Manufacturer = "Maker" : .Model = "M" : .SerialNumber = "S"
                .FanSpeed = 1200 + 100 * i : .Flow = 10000 * (i + 1) : .TotalStaticPressure = 4 + i : .Efficiency = 70 : .DriveMotor.Speed = 1770
            End With
        Next
        m.OperatingModes(0).AvgOperatingData = 20000 : m.OperatingModes(0).HoursPerYear = 1000
        m.SaveToDB(iMeas, GlobalVars.WorkingDatabase)
        FormStack.InitFormStack()
        Dim f As FanSystem2 = FanSystem2.DefInstance
        f.IsExisting = False : f.FanNum = 1
        f.DoFormDisplay(1, 1, 1, iMeas)
        f.SpcNavBar1.cmdNext.PerformClick()
        Dim s() As String = {f.txtFanID.Text, f.txtFlow.Text, f.txtTotalStaticPressure.Text}
        f.Close()
        Assert.Equal(New String() {"P2", "20,000", "5.00"}, s)
    End Sub
End Class
