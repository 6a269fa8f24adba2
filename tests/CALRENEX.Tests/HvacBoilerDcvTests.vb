Imports Xunit
Imports CALRENEX
Imports CALRENEX.DatabaseFuncs
Imports CALRENEX.GlobalVars

Public Class HvacBoilerDcvTests
    ' A measure of the given type as frmMeasure makes it, in the program's project year (the boiler's rows follow it).
    Private Shared Function NewMeasure(ByVal iType As MeasureType) As Short
        TestDatabases.Start()
        iProjectYear = 2012
        Dim iMeas As Short = CreateNewEmptyMeasure(0)
        WorkingDatabase.Execute("UPDATE Measure SET MeasureTypeID=" & CInt(iType) & ", CalcMethodID=1 WHERE ID=" & iMeas)
        Return iMeas
    End Function

    ' An HVAC-family measure as frmHVACClgUnit1 (and CoolingTowerVSD2 for the tower) leaves it: two
    ' 200-ton units of the given type; its building (new, or an office in Fresno open 8 to 18 on weekdays).
    Private Shared Function UnitMeasure(ByVal iType As MeasureType, ByVal iUnit As Integer, ByVal bBuilding As Boolean) As Short
        Dim iMeas As Short = NewMeasure(iType)
        CreateHVACEntry(iMeas)
        WorkingDatabase.Execute("UPDATE HVACDetail SET UnitType=" & iUnit & ", NumUnits=2, RatedCap=200, EffType=4, Efficiency=0.6 WHERE ID=" & LookupIntegerField("HVACDetail", "HVACMeasure", "ID=" & iMeas))
        WorkingDatabase.Execute("INSERT INTO CoolingTowerVSDDetail (ID, NumTowers, FansPerTower, FanHP, FanSpeed, FanEnclosure) VALUES (" & iMeas & ", 1, 2, 25, 1800, 1)")
        If bBuilding Then
            Dim iBldg As Integer = LookupIntegerField("BuildingDetail", "HVACMeasure", "ID=" & iMeas)
            WorkingDatabase.Execute("UPDATE BuildingDetail SET BldgType=1, City=2, VintageID=1, NumFloors=2, TotalArea=100000, ConditionedArea=100000 WHERE ID=" & iBldg)
            WorkingDatabase.Execute("UPDATE StartStopTimes SET MondayOn=8, MondayOff=18, TuesdayOn=8, TuesdayOff=18, WednesdayOn=8, WednesdayOff=18, ThursdayOn=8, ThursdayOff=18, FridayOn=8, FridayOff=18 WHERE ID=" & LookupIntegerField("StartStopTimes", "BuildingDetail", "ID=" & iBldg))
        End If
        Return iMeas
    End Function

    ' The engine's progress dialog closes with a result, so the form it ran over is enabled again.
    <Fact>
    Public Sub EngineRunLeavesItsOwnerEnabled()
        Dim iMeas As Short = UnitMeasure(MeasureType.TYPE_HVAC, 2, True)
        Dim Owner As New Form
        Owner.Show()
        Assert.True(Utils.RunEngage(iMeas, Owner))
        Assert.True(Owner.Enabled)
        Owner.Close()
    End Sub

    ' The building page opens on a new building row (no stored vintage) and offers building types
    ' for the tower-fan drive (engine measure 64) and a space-heating boiler (66).
    <Fact>
    Public Sub BuildingPageOffersTypesForTowerAndSpaceHeat()
        Dim Boiler As Short = NewMeasure(MeasureType.TYPE_BOILER)
        CreateBoilerEntry(Boiler)
        WorkingDatabase.Execute("UPDATE BoilerDetail SET Application=3, BoilerOutTypeP=2, InputBtuP=500000 WHERE ID=" & Boiler)
        For Each iMeas As Short In New Short() {UnitMeasure(MeasureType.TYPE_COOLING_TOWER_VSD, 4, False), Boiler}
            Dim frm As frmBuildingDef1 = frmBuildingDef1.DefInstance
            frm.DoFormDisplay(0, 0, 0, iMeas)
            Assert.NotEqual(0, frm.cboBuildingType.Items.Count)
            frm.Close()
        Next
    End Sub

    ' The chiller's and the tower fans' drives save, though the proposed efficiency is the baseline's.
    <Fact>
    Public Sub ChillerAndTowerDrivesSave()
        For Each iType As MeasureType In New MeasureType() {MeasureType.TYPE_CHILLER_VSD, MeasureType.TYPE_COOLING_TOWER_VSD}
            Dim iMeas As Short = UnitMeasure(iType, 4, True)
            Dim frm As New frmHVACClgUnit2a
            frm.RecalcSavings(0, 0, 0, iMeas, True)
            Assert.True(Stored("SavedKWh", iMeas) > 0)
        Next
    End Sub

    ' A boiler economizer as pages 1 and 2b save it (no existing efficiency or count): a 1,000,000 Btu/h
    ' boiler of 800,000 out, at 60% load for 6000 h, recovering 40,000 Btu/h.
    <Fact>
    Public Sub BoilerEconomizerSavesTheRecoveredHeat()
        Dim iMeas As Short = NewMeasure(MeasureType.TYPE_BOILER)
        CreateBoilerEntry(iMeas)
        WorkingDatabase.Execute("UPDATE BoilerDetail SET Application=2, InputBtuE=1000000, OutputBtuE=800000, NumOfBoilerE=0, BoilerEfficiencyE=0, EnergyTransferred=40000, EnergyTransferredType=1, AverageAnnualLoad=60, AnnualOperatingHours=6000 WHERE ID=" & iMeas)
        Dim frm As New frmNewBoiler3
        frm.RecalcSavings(0, 0, 0, iMeas, True)
        Assert.Equal(36000.0, Stored("BaselineTherm", iMeas))
        Assert.Equal(1800.0, Stored("SavedTherm", iMeas))
    End Sub

    ' The kWh a new DCV measure saves once its first page is filled in with city, building type and area, and Next clicked.
    Friend Shared Function DCVSavedKWh(ByVal sCity As String, ByVal sBldgType As String, ByVal sArea As String) As Double
        Dim iMeas As Short = NewMeasure(MeasureType.TYPE_DEMAND_CONTROL_VENT)
        Dim frm As frmDCV1 = frmDCV1.DefInstance
        frm.DoFormDisplay(0, 0, 0, iMeas)
        frm.cmbCity.Text = sCity
        frm.cmbBldgType.Text = sBldgType
        frm.txtBldgArea.Text = sArea
        frm.txtBldgArea.DataBindings("Text").WriteValue()
        frm.txtManufacturer.Text = "Maker"
        frm.txtModel.Text = "M1"
        GetType(frmDCV1).GetMethod("cmdNextPage_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {frm, EventArgs.Empty})
        frmDCV2.DefInstance.Close()
        frm.Close()
        Return Stored("SavedKWh", iMeas)
    End Function

    ' DCV in the default utility's city (San Diego) for a small office.
    <Fact>
    Public Sub DCVSavesForSanDiegoSmallOffice()
        Assert.InRange(DCVSavedKWh("San Diego", "Small Office", "20000"), 1, 1000000)
    End Sub

    ' Above 50,000 ft2 the savings go on growing with the area (Fresno retail).
    <Fact>
    Public Sub DCVSavingsGrowWithTheAreaAbove50000()
        Dim d50 As Double = DCVSavedKWh("Fresno", "Retail", "50000")
        Dim d51 As Double = DCVSavedKWh("Fresno", "Retail", "51000")
        Dim d80 As Double = DCVSavedKWh("Fresno", "Retail", "80000")
        Assert.InRange(d51, d50 + 1, d80 - 1)
        Assert.InRange(d80, d51 + 1, 2 * d50)
    End Sub

    ' With only two sizes in the table (Riverside schools without 25,000 and 100,000 ft2), an area above the
    ' larger one extrapolates from the two.
    <Fact>
    Public Sub DCVAboveTheLargestOfTwoSizesExtrapolates()
        TestDatabases.Start()
        Dim d50, d80 As Double
        WorkingDatabase.Execute("UPDATE DCVDef SET WeatherZone=-11 WHERE WeatherZone=11 AND [Bldg Types]=0 AND [Bldg Area] IN (25000, 100000)")
        Try
            d50 = DCVSavedKWh("Riverside", "School", "50000")
            d80 = DCVSavedKWh("Riverside", "School", "80000")
        Finally
            WorkingDatabase.Execute("UPDATE DCVDef SET WeatherZone=11 WHERE WeatherZone=-11")
        End Try
        Assert.InRange(d80, d50 + 1, 2 * d50)
    End Sub
End Class
