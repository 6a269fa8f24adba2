Imports Xunit
Imports CALRENEX

Public Class RequiredFieldTests
    ' The lighting-controls fixtures page names its empty space type by the page's own label.
    <Fact>
    Public Sub LightingControlFixturesNameTheEmptySpaceType()
        Dim id As Short = ResultSheetTests.NewMeasure("Req Space", "", GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM LightingControlDetail WHERE ID=" & id, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        For Each fld As ADODB.Field In rs.Fields : fld.Value = 0 : Next
        rs.Fields("ID").Value = id : rs.Fields("LineItem").Value = 1 : rs.Fields("ControlType").Value = 3 : rs.Fields("NumFixtures").Value = 10 : rs.Fields("OpHoursE").Value = 3000
        rs.Update() : rs.Close()
        Dim f As frmLightingControl2 = frmLightingControl2.DefInstance
        f.Show()
        f.DoFormDisplay(0, 0, id, False, "Lighting Controls", "Sheet 2")
        Dim sMissing() As String = Utils.GetMissingFields(f).Split(","c)
        f.Close()
        Assert.Contains("Space Type", sMissing)
    End Sub

    ' The steam temperature is optional on the page (blank means saturated steam); the other empty inputs are named.
    <Fact>
    Public Sub SteamTrapDetailsLeaveTheOptionalTemperatureOut()
        Dim id As Short = ResultSheetTests.NewMeasure("Req Trap", "", GlobalVars.MeasureType.TYPE_STEAM_TRAP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim f As SteamTrap2 = SteamTrap2.DefInstance
        f.Show()
        f.DoFormDisplay(0, 0, id, 1)
        Dim sMissing() As String = Utils.GetMissingFields(f).Split(","c)
        f.Close()
        Assert.Contains("Location", sMissing)
        Assert.DoesNotContain("Steam Temp. (DegF)", sMissing)
    End Sub

    ' A dairy with no additional motors is not asked for their number or size.
    <Fact>
    Public Sub DairyPumpsWithoutAdditionalMotorsAreNotAskedForThem()
        Dim id As Short = ResultSheetTests.NewMeasure("Req Dairy", "DairyPumpMeasure", GlobalVars.MeasureType.TYPE_DAIRY_PUMP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim f As frmCSDairyPumps1 = frmCSDairyPumps1.DefInstance
        f.Show()
        f.DoFormDisplay(0, 0, 1, id)
        f.cboExPrimaryPumpSize.SelectedIndex = 6
        f.cboPrPrimaryPumpSize.SelectedIndex = 6
        f.txtExAdditionPumpNum.Text = ""
        Dim sMissing() As String = Utils.GetMissingFields(f).Split(","c)
        f.Close()
        Assert.Contains("Location", sMissing)
        Assert.DoesNotContain("Size (hp)", sMissing)
        Assert.DoesNotContain("Number of Motors", sMissing)
    End Sub
End Class
