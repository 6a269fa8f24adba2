Imports Xunit
Imports CALRENEX
Imports CALRENEX.DatabaseFuncs
Imports CALRENEX.GlobalVars

Public Class HvacAndEngineTests
    ' An HVAC unit measure as frmHVACClgUnit1 and frmBuildingDef1 leave it: a building in Fresno
    ' of the given size, ten packaged units of the given EER replacing the standard.
    Private Shared Function HVACMeasure(ByVal Area As Single, ByVal EER As Single) As Short
        TestDatabases.Start()
        Dim iMeas As Short = CreateNewEmptyMeasure(0)
        WorkingDatabase.Execute("UPDATE Measure SET MeasureTypeID=2, CalcMethodID=1 WHERE ID=" & iMeas)
        CreateHVACEntry(iMeas)
        Dim iUnit As Integer = LookupIntegerField("HVACDetail", "HVACMeasure", "ID=" & iMeas)
        Building(LookupIntegerField("BuildingDetail", "HVACMeasure", "ID=" & iMeas), Area)
        WorkingDatabase.Execute("UPDATE HVACDetail SET UnitType=2, NumUnits=10, RatedCap=10, EffType=2, Efficiency=" & EER & " WHERE ID=" & iUnit)
        Return iMeas
    End Function

    ' The building as frmBuildingDef1 leaves it: an office in Fresno, open 8 to 18 on weekdays.
    Private Shared Sub Building(ByVal iBldg As Integer, ByVal Area As Single)
        WorkingDatabase.Execute("UPDATE BuildingDetail SET BldgType=1, City=2, VintageID=1, NumFloors=2, TotalArea=" & Area & ", ConditionedArea=" & Area & " WHERE ID=" & iBldg)
        WorkingDatabase.Execute("UPDATE StartStopTimes SET MondayOn=8, MondayOff=18, TuesdayOn=8, TuesdayOff=18, WednesdayOn=8, WednesdayOff=18, ThursdayOn=8, ThursdayOff=18, FridayOn=8, FridayOff=18 WHERE ID=" & LookupIntegerField("StartStopTimes", "BuildingDetail", "ID=" & iBldg))
    End Sub

    ' The engine run through RunEngage/EngageEngine follows the building it is given.
    <Fact>
    Public Sub EngageAnalysisFollowsTheBuilding()
        Dim Small As Short = HVACMeasure(20000, 12)
        Dim Large As Short = HVACMeasure(60000, 12)
        Assert.True(Utils.RunEngage(Small, Nothing))
        Assert.True(Utils.RunEngage(Large, Nothing))
        Dim fSmall As Double = Stored("BaselineKWh", Small)
        Assert.True(fSmall > 0)
        Assert.NotEqual(fSmall, Stored("BaselineKWh", Large))
    End Sub

    ' HVAC unit: the result sheet runs the engine, computes savings and incentive and stores them.
    <Fact>
    Public Sub HVACUnitSavingsFollowTheEfficiency()
        Dim Fair As Short = HVACMeasure(40000, 12)
        Dim Good As Short = HVACMeasure(40000, 14)
        For Each iMeas As Short In New Short() {Fair, Good}
            Dim frm As New frmHVACClgUnit2a
            frm.RecalcSavings(0, 0, 0, iMeas, True)
        Next
        Dim fFair As Double = Stored("SavedKWh", Fair)
        Assert.True(fFair > 0)
        Assert.True(Stored("SavedKWh", Good) > fFair)
    End Sub

    ' Small and medium packaged units (here 65-135 kBtu/h of 1990, in its last year) retired early save only down to the standard unit.
    <Fact>
    Public Sub PackagedUnitRetiredEarlySavesDownToTheStandard()
        Dim iMeas As Short = HVACMeasure(40000, 14)
        WorkingDatabase.Execute("UPDATE Measure SET EarlyRetirement=1, YearBuilt=1990, RemainingLife=1 WHERE ID=" & iMeas)
        Dim frm As New frmHVACClgUnit2a
        frm.RecalcSavings(0, 0, 0, iMeas, True)
        Assert.True(Stored("StandardKWh", iMeas) > 0)
        Assert.Equal(Stored("BaselineKWh", iMeas) - Stored("StandardKWh", iMeas), Stored("SavedKWh", iMeas), 0)
        Assert.NotEqual(Stored("BaselineKWh", iMeas) - Stored("ProposedKWh", iMeas), Stored("SavedKWh", iMeas))
    End Sub
    Private Shared Function NewMeasure(ByVal iType As MeasureType) As Short
        TestDatabases.Start()
        Dim iMeas As Short = CreateNewEmptyMeasure(0)
        WorkingDatabase.Execute("UPDATE Measure SET MeasureTypeID=" & CInt(iType) & ", CalcMethodID=1 WHERE ID=" & iMeas)
        Return iMeas
    End Function

    ' Cool roof: the result sheet saves more with a more reflective proposed roof.
    <Fact>
    Public Sub CoolRoofSavingsFollowTheReflectance()
        Dim Saved As New List(Of Double)
        For Each fRefl As Double In New Double() {0.5, 0.8}
            Dim iMeas As Short = NewMeasure(MeasureType.TYPE_COOLROOF)
            CreateCoolRoofEntry(iMeas)
            WorkingDatabase.Execute("UPDATE CoolRoofMeasure SET City=2, RValue=11, SolarReflectanceEx=0.1, InfraredEmittanceEx=0.9, InfraredEmittancePr=0.9, AirCondEfficiencyUnits=2, AirCondEfficiency=10, HeatingSystemEfficiencySource=1, HeatingSystemEfficiency=80, BldgSize=20000, TotalBldgSize=20000, SolarReflectancePr=" & fRefl & " WHERE ID=" & iMeas)
            Dim frm As New frmCoolRoof2
            frm.RecalcSavings(0, 0, 0, iMeas, True)
            Saved.Add(Stored("SavedKWh", iMeas))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub

    ' HVAC fan drives: the VSD result sheet runs the engine on the fan motors frmMotorDetails describes.
    <Fact>
    Public Sub HVACVSDSavingsFollowTheMotors()
        Dim Saved As New List(Of Double)
        For Each fHP As Single In New Single() {10, 20}
            Dim iMeas As Short = NewMeasure(MeasureType.TYPE_VSD)
            CreateVSDEntry(iMeas)
            Building(LookupIntegerField("BuildingDetail", "VSDMeasure", "ID=" & iMeas), 40000)
            WorkingDatabase.Execute("UPDATE VSDMeasure SET NumMotors=2 WHERE ID=" & iMeas)
            WorkingDatabase.Execute("UPDATE MotorDetails SET Efficiency=91, RPM=1800, Enclosure=1, HP=" & fHP & " WHERE ID=" & LookupIntegerField("MotorDetail", "VSDMeasure", "ID=" & iMeas))
            Dim frm As New frmHvacVSD2
            frm.RecalcSavings(0, 0, 0, iMeas, True)
            Saved.Add(Stored("SavedKWh", iMeas))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub

    ' Boilers: a space-heating boiler goes through the engine on frmNewBoiler3; a better boiler saves more gas.
    <Fact>
    Public Sub BoilerSavingsFollowTheEfficiency()
        Dim Saved As New List(Of Double)
        For Each fEff As Single In New Single() {88, 95}
            Dim iMeas As Short = NewMeasure(MeasureType.TYPE_BOILER)
            iProjectYear = 2012
            CreateBoilerEntry(iMeas)
            Building(LookupIntegerField("BuildingDetail", "BoilerDetail", "ID=" & iMeas), 40000)
            WorkingDatabase.Execute("UPDATE BoilerDetail SET Application=3, BoilerOutTypeP=2, InputBtuP=500000, OutputBtuP=400000, NumOfBoilerP=1, BoilerEfficiencyE=75, BoilerEfficiencyP=" & fEff & " WHERE ID=" & iMeas)
            Dim frm As New frmNewBoiler3
            frm.RecalcSavings(0, 0, 0, iMeas, True)
            Saved.Add(Stored("SavedTherm", iMeas))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub

    ' Low-SHGC windows: frmBuildingDef1 runs the engine on the window groups; LowSHGCWindows2 stores the savings.
    <Fact>
    Public Sub LowSHGCSavingsFollowTheGlass()
        Dim Saved As New List(Of Double)
        For Each fSHGC As Double In New Double() {0.5, 0.3}
            Dim iMeas As Short = NewMeasure(MeasureType.TYPE_LOW_SHGC_WINDOWS)
            CreateMeasureEntry(iMeas, "LowSHGCWindowsMeasure", MeasureType.TYPE_LOW_SHGC_WINDOWS, CalcMethod.METHOD_MEASURED_SAVINGS)
            Dim iBldg As Short = CreateBuildingDetailEntry()
            Building(iBldg, 40000)
            WorkingDatabase.Execute("UPDATE LowSHGCWindowsMeasure SET BuildingDetail=" & iBldg & ", TotalWindowArea=1000, Type1South=1000 WHERE ID=" & iMeas)
            WorkingDatabase.Execute("INSERT INTO LowSHGCWindowsProperties (ID, Condition, Type, South, Ufactor, SHGC) VALUES (" & iMeas & ", 0, 0, 1, 0.6, 0.7)")
            WorkingDatabase.Execute("INSERT INTO LowSHGCWindowsProperties (ID, Condition, Type, South, Ufactor, SHGC) VALUES (" & iMeas & ", 1, 0, 1, 0.5, " & fSHGC & ")")
            Assert.True(Utils.RunEngage(iMeas, Nothing))
            Dim frm As New LowSHGCWindows2
            frm.RecalcSavings(0, 0, 0, iMeas, True)
            Saved.Add(Stored("SavedKWh", iMeas))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub

    ' Demand-controlled ventilation: sheet 1 takes the building, sheet 2 interpolates the DCV table and stores the savings.
    <Fact>
    Public Sub DCVSavingsFollowTheBuildingArea()
        Dim Saved As New List(Of Double)
        For Each sArea As String In New String() {"10000", "30000"}
            Saved.Add(HvacBoilerDcvTests.DCVSavedKWh("Fresno", "School", sArea))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub

    ' A building-simulation measure made as frmMeasureData1 makes it, walked with the nav bar's Next
    ' from the building specifications (first building type, vintage and HVAC system, 60000 ft2) to its
    ' measure control, where the inputs are typed (a list takes an index; a unit grid opens its unit dialog,
    ' filled from "name|value|..." and closed with OK), then to the results page; Save stores the results,
    ' which the page shows; Finish opens the peak worksheet on the location's city and the savings.
    Friend Shared Sub Fill(ByVal Root As Control, ByVal Inp() As String)
        For i As Integer = 0 To Inp.Length - 1 Step 2
            Dim c As Control = Root.Controls.Find(Inp(i), True)(0), v As String = Inp(i + 1)
            If TypeOf c Is DataGridView Then
                Dim t As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler t.Tick, Sub()
                                       t.Dispose()
                                       Dim d As Form = Application.OpenForms.Cast(Of Form).First(Function(o) o.Modal)
                                       Fill(d, v.Split("|"c))
                                       CType(d.AcceptButton, Button).PerformClick()
                                   End Sub
                Dim p As Control = c.Parent
                While p.GetType().GetMethod(c.Name & "_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing
                    p = p.Parent
                End While
                p.GetType().GetMethod(c.Name & "_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, New Object() {c, New DataGridViewCellEventArgs(0, 0)})
            ElseIf TypeOf c Is ComboBox Then
                CType(c, ComboBox).SelectedIndex = CInt(v)
            Else
                c.Text = v
                c.DataBindings("Text").WriteValue()
            End If
        Next
    End Sub

    ' The measure opened on its building specifications page, with the building entered.
    Friend Shared Function Opened(ByVal iType As MeasureType, Optional ByRef iMeas As Short = 0) As frmEngageMeasureContainer
        TestDatabases.Start()
        iMeas = CreateNewEmptyMeasure(0)
        CreateMeasureEntry(iMeas, "EngageMeasure", iType, CalcMethod.METHOD_MEASURED_SAVINGS)
        SetMeasureType(iMeas, iType)
        Dim frm As New frmEngageMeasureContainer
        frm.DoFormDisplay(0, 0, 0, iMeas)
        Fill(frm, {"cmbBuildingType", "1", "cmbVintage", "1", "cmbHVACSystem", "1", "txtPrimaryBuildingSize", "60000"})
        Return frm
    End Function

    Private Shared Function Walk(ByVal iType As MeasureType, ByVal ParamArray Inputs() As String) As Short
        Dim iMeas As Short
        Dim frm As frmEngageMeasureContainer = Opened(iType, iMeas)
        For i As Integer = 1 To 3
            frm.SpcNavBar1.cmdNext.PerformClick()
        Next
        Fill(frm, Inputs)
        frm.SpcNavBar1.cmdNext.PerformClick()
        Assert.Equal("Building Measure Results", frm.lblEquipDescp.Text)
        frm.SpcNavBar1.cmdSave.PerformClick()
        Assert.Equal(Format(Stored("SavedKWh", iMeas), "#,###,##0"), frm.Controls.Find("lblSaveKWh", True)(0).Text)
        Dim iYear As Short = iProjectYear
        iProjectYear = 2012
        frm.SpcNavBar1.cmdFinish.PerformClick()
        Assert.Equal("Sacramento", frmPeak.DefInstance.cmbCity.SelectedItem)
        Assert.Contains("8/14 to 8/16/2012", frmPeak.DefInstance.lblPeak.Text)
        Assert.Equal(Format(Stored("SavedKW", iMeas), "###,###,##0.0"), frmPeak.DefInstance.lblkWSavings.Text)
        frmPeak.DefInstance.Close()
        frm.Close()
        iProjectYear = iYear
        Return iMeas
    End Function

    ' The building page built again after Next and Back keeps its building while a message box is up
    ' (Mono disables the form under it).
    <Fact>
    Public Sub EngageBuildingPageAfterBackKeepsItsBuildingUnderAMessageBox()
        Dim frm As frmEngageMeasureContainer = Opened(MeasureType.TYPE_ECONO_CYCLE_ENGAGE)
        frm.SpcNavBar1.cmdNext.PerformClick()
        frm.SpcNavBar1.cmdBack.PerformClick()
        frm.Enabled = False
        frm.Enabled = True
        For Each Name As String In New String() {"cmbBuildingType", "cmbVintage", "cmbHVACSystem"}
            Assert.Equal(1, CType(frm.Controls.Find(Name, True)(0), ComboBox).SelectedIndex)
        Next
        frm.Close()
    End Sub

    ' Next's access key (a click with focus still in the box) leaves the page only when the box holds a number,
    ' and the letters are not stored.
    <Fact>
    Public Sub EngageAccessKeyMovesOnOnlyFromAValidBox()
        Assert.Equal("70,000", TypedBeforeNext("txtPrimaryBuildingSize", "abc", "70000"))
    End Sub

    ' A number of floors too large for an integer is refused with a message, like any bad number, and the
    ' page moves on once a good one is typed.
    <Fact>
    Public Sub EngageFloorsTooLargeForAnIntegerAreRefused()
        Assert.Equal("2", TypedBeforeNext("txtPrimaryNumFloors", "3000000000", "2"))
    End Sub

    ' Types each text into the box on a new economizer measure's first page and clicks Next, answering each
    ' refusal; the last text must take the page on. Back then shows the box again, whose text is returned.
    Private Shared Function TypedBeforeNext(ByVal sBox As String, ByVal ParamArray Typed() As String) As String
        Dim frm As frmEngageMeasureContainer = Opened(MeasureType.TYPE_ECONO_CYCLE_ENGAGE)
        Dim Box As EngageAPI.DataControls.EngageTextBox = CType(frm.Controls.Find(sBox, True)(0), EngageAPI.DataControls.EngageTextBox)
        Dim t As Timer = CalculatorTests.Answer(Nothing, "OK", "OK")
        For Each sTyped As String In Typed
            Box.Focus()
            Box.Text = sTyped
            Box.Modified = True
            frm.SpcNavBar1.cmdNext.PerformClick()
        Next
        t.Dispose()
        Assert.Equal("Building Seasons", frm.lblEquipDescp.Text)
        frm.SpcNavBar1.cmdBack.PerformClick()
        TypedBeforeNext = frm.Controls.Find(sBox, True)(0).Text
        frm.Close()
    End Function

    ' Building-simulation measures, building envelope (cool roof): a less absorptive proposed roof saves more.
    <Fact>
    Public Sub EngageCoolRoofSavingsFollowTheAbsorptance()
        Dim fDark As Double = Stored("SavedKWh", Walk(MeasureType.TYPE_COOLROOF_ENGAGE, "cbRoofColorProposed", "5", "tbAbsorptanceProposed", "0.5"))
        Assert.True(fDark > 0)
        Assert.True(Stored("SavedKWh", Walk(MeasureType.TYPE_COOLROOF_ENGAGE, "cbRoofColorProposed", "5", "tbAbsorptanceProposed", "0.3")) > fDark)
    End Sub

    ' Building-simulation chillers (types 44 and 49): the year made is required; a proposed chiller of fewer kW/ton saves more.
    <Fact>
    Public Sub EngageChillerSavingsFollowTheEfficiency()
        Dim Saved As New List(Of Double)
        For Each sEff As String In New String() {"0.55", "0.45"}
            Saved.Add(Stored("SavedKWh", Walk(MeasureType.TYPE_HVAC_ENGAGE, "tbBaseChlr_ManufacYr", "1990", "cbMsrChillerType", "1", "tbMsrChillerEff", sEff)))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub

    ' Building-simulation glazing (low-SHGC windows): glass that lets in less sun saves more.
    <Fact>
    Public Sub EngageWindowSavingsFollowTheSHGC()
        Dim fFair As Double = Stored("SavedKWh", Walk(MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE, "tbRSHGC1", "0.5"))
        Assert.True(fFair > 0)
        Assert.True(Stored("SavedKWh", Walk(MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE, "tbRSHGC1", "0.3")) > fFair)
    End Sub

    ' Building-simulation HVAC miscellaneous (economizer, tower-fan VSD, VAV): the fan motors enable the tower settings;
    ' a variable-speed tower fan saves more than a two-speed one.
    <Fact>
    Public Sub EngageTowerFanSavingsFollowTheControl()
        Dim fTwo As Double = Stored("SavedKWh", Walk(MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE, "txtMotorHP", "20", "txtMotorCount", "1", "cmbCapContMsr", "1"))
        Assert.True(fTwo > 0)
        Assert.True(Stored("SavedKWh", Walk(MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE, "txtMotorHP", "20", "txtMotorCount", "1", "cmbCapContMsr", "2")) > fTwo)
    End Sub

    ' Building-simulation VAV retrofit: measure flows equal to the baseline's save nothing (the tower fans are another measure's).
    <Fact>
    Public Sub EngageVAVWithTheBaselineFlowsSavesNothing()
        Assert.Equal(0.0, Stored("SavedKWh", Walk(MeasureType.TYPE_VAV_RETROFIT_ENGAGE, "txtMotorHP", "50", "txtMotorCount", "2")))
    End Sub

    ' Building-simulation split systems (types 45, 51, 52): the unit dialogs describe the units; better replacement units save more.
    <Fact>
    Public Sub EngageSplitACSavingsFollowTheUnits()
        Dim Saved As New List(Of Double)
        For Each sEff As String In New String() {"11", "13"}
            Saved.Add(Stored("SavedKWh", Walk(MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, "txtIntPkg_MeasureArea", "20000",
                "grdExisting", "txtFltXUnit_ClSize|5|txtIntXUnit_Count|4|cmbLstXUnit_Type|2|txtFltXUnit_ClEff|9",
                "grdReplacement", "txtFltRUnit_ClSize|70|txtIntRUnit_Count|2|cmbLstRUnit_Type|2|txtFltRUnit_ClEff|" & sEff)))
        Next
        Assert.True(Saved(0) > 0)
        Assert.True(Saved(1) > Saved(0))
    End Sub
    ' Peak hours: a building with no linked schedule gets its new times row linked, so the hours come back.
    <Fact>
    Public Sub PeakHoursOfABuildingWithoutTimesAreKept()
        Dim iMeas As Short = HVACMeasure(20000, 12)
        Dim iBldg As Integer = LookupIntegerField("BuildingDetail", "HVACMeasure", "ID=" & iMeas)
        WorkingDatabase.Execute("UPDATE BuildingDetail SET StartStopTimes=0 WHERE ID=" & iBldg)
        Dim frm As frmBuildingDef2 = frmBuildingDef2.DefInstance
        Utils2.CallDoFormDisplay(0, 0, 0, iMeas, frm)
        frm.txtOnTime(0).SelectedIndex = 12
        frm.SaveData()
        frm.Close()
        Dim iTimes As Integer = LookupIntegerField("StartStopTimes", "BuildingDetail", "ID=" & iBldg)
        Assert.Equal(12, LookupIntegerField("MondayPeakOn", "StartStopTimes", "ID=" & iTimes))
    End Sub
End Class
