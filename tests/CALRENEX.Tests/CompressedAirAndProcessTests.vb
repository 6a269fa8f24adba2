Imports Xunit
Imports CALRENEX

Public Class CompressedAirAndProcessTests
    ' A project with one measure of the given type, as the wizard makes it.
    Private Shared Function NewMeasure(ByVal sName As String, ByVal iType As GlobalVars.MeasureType, ByVal iMethod As GlobalVars.CalcMethod) As Short
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject(sName, sName, 0, "PGE Customized Offering", GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        NewMeasure = DatabaseFuncs.CreateNewEmptyMeasure(iProj)
        DatabaseFuncs.SetMeasureType(NewMeasure, iType)
        DatabaseFuncs.SetMeasureCalcMethod(NewMeasure, iMethod)
        DatabaseFuncs.CopyToWorkingDB(sName)
    End Function

    <Fact>
    Public Sub SteamTrapSavingsComeFromTheSteamPropertiesOfFlash67()
        TestDatabases.Start()
        Dim item As New SteamTrapMeasureFuncs.SteamTrapItem
        ' As SteamTrap2's Calculate button: saturated steam at 100 psig (114.7 psia), makeup water at 60 F.
        Dim steam() As Double = item.flash67(0, 114.7, 100, 0, 0)
        Dim water() As Double = item.flash67(60, 14.7, 100, 0, 0)
        Assert.InRange(steam(0), 337, 339)
        Assert.InRange(steam(4), 1186, 1192)
        Assert.InRange(water(4), 27, 29)
        With item
            .SteamEnthalpy = steam(4) : .MakeupWaterEnthalpy = water(4) : .SteamPressure = 100 : .SteamTemperature = steam(0)
            .NumOfTraps = 10 : .LeakageRate = 20 : .OrificeSize = 0.25 : .BoilerEfficiency = 0.8 : .SteamSysAnnOps = 8760 : .CondensateRecovered = 1
        End With
        ' 200 lb/h leaking 8760 h at about 1161 Btu/lb, boiler 80 %: about 25,400 therms.
        Assert.InRange(item.AnnualThermsSavings(), 25300, 25500)
    End Sub

    <Fact>
    Public Sub PulseCoolingSavesTheThermolatorsPowerAsStored()
        TestDatabases.Start()
        Dim m As New PCDMeasure
        m.PumpInputUnit = PCDMeasure.PumpInputTypes.HP
        m.Site.ThermUnits = 4 : m.Site.ThermInputPower = 10 : m.Site.ThermAnnualOpHours = 2000
        m.Site.PumpUnits = 2 : m.Site.PumpInputPower = 2
        m.SaveToDatabase(2317, GlobalVars.WorkingDatabase)
        Dim loaded As New PCDMeasure
        loaded.LoadFromDatabase(2317, GlobalVars.WorkingDatabase)
        loaded.CalcSavings()
        ' 40 kW of thermolators go; the 2 x 2 hp pumps (2.98 kW) stay.
        Assert.Equal(40 + 4 * 0.7457, loaded.Results.dBaselineKW, 6)
        Assert.Equal(80000, loaded.Results.dBaselineKWH - loaded.Results.dProposedKWH, 6)
    End Sub

    ' A stored pulse cooling measure opens on its first sheet with its pump input unit.
    <Fact>
    Public Sub PulseCoolingSheet1OpensAStoredMeasure()
        TestDatabases.Start()
        Dim m As New PCDMeasure
        m.PumpInputUnit = PCDMeasure.PumpInputTypes.HP
        m.SaveToDatabase(2318, GlobalVars.WorkingDatabase)
        Dim f As New frmPCD1
        f.DoFormDisplay(1, 1, 1, 2318)
        Dim iShown As Integer = f.cmbPumpInputUnit.SelectedIndex
        f.Close()
        Assert.Equal(PCDMeasure.PumpInputTypes.HP - 1, iShown)
    End Sub

    <Fact>
    Public Sub ProcessChillerSavesTheStoredUsageDifference()
        TestDatabases.Start()
        Dim m As New ProcessChillerMeasure
        Dim info As New ProcessChillerMeasure.ProcessChillerInfo
        info.Initialize()
        info.AnnualUsage(1) = 120000 : info.PeakKW(1) = 50 : info.AnnualUsage(2) = 90000 : info.PeakKW(2) = 38
        m.SaveToDatabase(2322, info)
        m.IncentiveRate = 0.08
        m.CalcSavings(2322)
        Assert.Equal(30000, m.Results.SavedKWH, 6)
        Assert.Equal(12, m.Results.SavedKW, 6)
        Assert.Equal(2400, m.Results.Incentive, 6)
    End Sub
    <Fact>
    Public Sub MeasuredAirCompressorSavesTheLowerKWOfTheNewCompressor()
        TestDatabases.Start()
        ' As frmAirComp04_1.._6 enter: one lead on/off compressor, 250 of 500 acfm all day, 5 d x 52 wk.
        Dim m As New AirCompressorMeasure
        m.Units = AirCompressorMeasure.ProfileUnits.ACFM : m.NumDayTypes = 1
        m.Site.NumCompressors = 1 : m.Site.NominalSupplyPressure = 100 : m.Site.AverageAmbientTemp = 60
        For Each c As AirCompressor In New AirCompressor() {m.BaselineCompressors(0), m.ProposedCompressors(0)}
            c.RatedCapacity = 500 : c.FullLoadPressure = 100 : c.FullLoadKW = IIf(c Is m.BaselineCompressors(0), 100, 80)
            c.ControlType = AirCompressor.ControlTypes.ON_OFF : c.OperatingMode = AirCompressor.OperatingModes.LEAD_BASELOAD
        Next
        With m.DayTypes(0)
            .HasWeekdayOps = True : .DaysPerWeek = 5 : .WeeksPerYear = 52 : .AirflowIncrease = 20
            For h As Integer = 0 To 23 : .ProfileACFM(0)(h) = 250 : Next
        End With
        m.SaveToDB(2310, GlobalVars.WorkingDatabase)
        Dim loaded As New AirCompressorMeasure
        loaded.LoadFromDB(2310, GlobalVars.WorkingDatabase)
        loaded.CalcSavings(GlobalVars.InstallType.RETROFIT)
        ' About 50 kW x 24 h x 260 d; the new compressor draws 80 % of it.
        Dim baseKWH As Double = loaded.Results.dBaselineKWH
        Assert.InRange(baseKWH, 311000, 313000)
        Assert.Equal(0.8 * baseKWH, loaded.Results.dProposedKWH, 3)
        ' A 20 % increased load raises both sides by 20 %.
        loaded.CalcSavings(GlobalVars.InstallType.RETROFIT_INCREASED_LOAD)
        Assert.Equal(1.2 * baseKWH, loaded.Results.dBaselineKWH, 3)
        Assert.Equal(0.96 * baseKWH, loaded.Results.dProposedKWH, 3)
    End Sub
    <Fact>
    Public Sub NewInstallAirCompressorBaselineFollowsEveryMotorSize()
        TestDatabases.Start()
        ' As frmAirComp04_3 enters a new lubricated rotary screw at 110 psig, 4.3 cfm per hp; the baseline
        ' is the library's inlet-modulation unit of the same size.
        Dim kW As New List(Of Double)
        For Each hp As Integer In New Integer() {30, 40, 50}
            Dim m As New AirCompressorMeasure
            m.NumDayTypes = 1 : m.Site.NumCompressors = 1 : m.Site.NominalSupplyPressure = 100
            With m.ProposedCompressors(0)
                .CompressorType = AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT : .DriveMotor.HP = hp
                .RatedCapacity = hp * 43 / 10 : .FullLoadPressure = 110
            End With
            m.CalcSavings(GlobalVars.InstallType.NEW_INSTALL)
            kW.Add(m.BaselineCompressors(0).FullLoadKW)
        Next
        ' 19.42 kW per 100 cfm at 50 hp; 19.50 at 30 and 40 hp, whose motors are 94.1 % to the 50 hp's 94.5 %.
        Assert.Equal(19.5 * 1.29, kW(0), 6)
        Assert.Equal(19.5 * 1.72, kW(1), 6)
        Assert.Equal(19.42 * 2.15, kW(2), 6)
    End Sub
    <Fact>
    Public Sub CalculatedAirCompressorReadsTheTypesTableAtTheClosestPressure()
        Dim iMeas As Short = NewMeasure("Calculated Compressor", GlobalVars.MeasureType.TYPE_AIR_COMP, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        ' As frmCSAirComp1 saves: two 50 hp lubricated rotary screws, load/unload, 120 psig, two shifts.
        Dim info As New modCSAirComp.AirCompCSInfo
        info.iNumUnits = 2 : info.iCompType = 1 : info.iCompControl = 4 : info.fMotorHP = 50 : info.fOpPressure = 120 : info.iShifts = 2
        modCSAirComp.SaveAirCompCSData(iMeas, info)
        frmCSAirComp2.DefInstance.RecalcSavings(0, 0, 0, iMeas, True)
        ' The 125 psig columns: 32.1 kW now, 26.9 kW proposed, 834.3 h (two 8-hour shifts a week), for each unit.
        Assert.Equal(10.4, Stored("SavedKW", iMeas), 6)
        Assert.Equal(10.4 * 834.3, Stored("SavedKWh", iMeas), 6)
    End Sub

    <Fact>
    Public Sub TankInsulationTotalsTheStoredMonthsAndSavesMoreWithMoreInsulation()
        Dim iMeas As Short = NewMeasure("Tank Insulation", GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim kWh(1) As Double
        For i As Integer = 0 To 1
            ' As Tankins2 and Tankins1 save one outdoor tank type; then Tankins4 totals it.
            Dim m As New TankinsMeasureFuncs.TankinsMeasure
            With m(0)
                .Description = "Wine" : .NumOfTanks = 2 : .CityID = 1 : .TankLocationIndex = 1 : .TankColorIndex = 1
                .CondensorTypeIndex = 1 : .PressureHeadTypeIndex = 1 : .TankWallHeight = 20 : .TankJcktHeight = 5 : .TankRoofDiameter = 10
                .ExistRValue = 1 : .ExistWallThickness = 1 : .ExistRoofThickness = 1
                .PropRValue = 1 + 3 * i : .PropWallThickness = 1 + i : .PropRoofThickness = 1 + i
                For mo As Integer = 0 To 11 : .AvgDailyMeanTemp(mo) = 75 : Next
            End With
            m.SaveToDatabase(iMeas)
            m(0).SaveMonthlyPowerSavings(iMeas, 1)
            Tankins4.DefInstance.RecalcSavings(0, 0, 0, iMeas, True)
            kWh(i) = Stored("SavedKWh", iMeas)
            Assert.Equal(m.GetExistingTotalPowerConsumption(iMeas, 1) - m.GetProposedTotalPowerConsumption(iMeas, 1), kWh(i), 1)
        Next
        Assert.True(kWh(1) > kWh(0) And kWh(0) > 0, kWh(0) & " " & kWh(1))
        ' Recalculated again on the same open sheet, the tank is counted once.
        Dim f As New Tankins4
        f.RecalcSavings(0, 0, 0, iMeas, False)
        f.RecalcSavings(0, 0, 0, iMeas, True)
        Assert.Equal(kWh(1), Stored("SavedKWh", iMeas), 1)
    End Sub

    ' A compressed air measure saved to a file reads back; a file holding any other type is refused.
    <Fact>
    Public Sub AirCompressorFileReadsBackOnlyCompressedAirData()
        TestDatabases.Start()
        Dim sFile As String = "/tmp/CALRENEX.Tests/AirComp2.xml"
        Dim m As New AirCompressorMeasure
        m.Site.NumCompressors = 2
        m.SaveToFile(sFile)
        ' The site node alone: Mono's SOAP reader closes the stream that LoadFromFile reuses for each node.
        Dim doc As New Xml.XmlDocument
        doc.Load(sFile)
        Dim site As Xml.XmlNode = doc.DocumentElement.FirstChild
        Do While site.NextSibling IsNot Nothing : doc.DocumentElement.RemoveChild(site.NextSibling) : Loop
        doc.Save(sFile)
        Dim loaded As New AirCompressorMeasure
        loaded.LoadFromFile(sFile)
        Assert.Equal(2, loaded.Site.NumCompressors)
        Dim ms As New IO.MemoryStream
        Call New Runtime.Serialization.Formatters.Soap.SoapFormatter().Serialize(ms, New Specialized.StringCollection From {"1"})
        site.InnerXml = Text.Encoding.UTF8.GetString(ms.ToArray())
        doc.Save(sFile)
        Assert.Throws(Of Runtime.Serialization.SerializationException)(Sub() loaded.LoadFromFile(sFile))
    End Sub
    <Fact>
    Public Sub OxidizerHeatExchangerSavesTheGasOfTheLowerExhaustTemperature()
        TestDatabases.Start()
        ' As frmThermalOxidizers1 and 3 save: 10,000 scfm at 100 F, chamber 1500 F, exhaust 500 F, a 50 % exchanger, 4000 h.
        Dim m As New ThermalOxidizerMeasure
        m.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.HEAT_EXCHANGER_ADDITION
        m.Site.WasteGasFlow = 10000 : m.Site.WasteGasTemp = 100 : m.Site.AverageAmbientTemp = 60 : m.Site.AnnualOpHoursFull = 4000
        m.HeatExchanger.CombustionChamberTemp = 1500 : m.HeatExchanger.OxidizerExhaustTemp = 500 : m.HeatExchanger.Effectiveness = 50
        m.SaveToDatabase(2321, GlobalVars.WorkingDatabase)
        Dim loaded As New ThermalOxidizerMeasure
        loaded.LoadFromDatabase(2321, GlobalVars.WorkingDatabase)
        loaded.CalcSavings()
        ' Gas heated by 400 F now and by 311.1 F with the exchanger, at 504 therms per degree.
        Assert.Equal(201600, loaded.Results.dBaselineTherms)
        Assert.Equal(156800, loaded.Results.dProposedTherms)
    End Sub
    <Fact>
    Public Sub SteamTrapLeakageIsCappedByTheFullOrificeArea()
        TestDatabases.Start()
        Dim item As New SteamTrapMeasureFuncs.SteamTrapItem
        ' As SteamTrap2 saves one trap: a surveyed 1000 lb/h, a 0.25 in orifice at 100 psia and 338 F.
        With item
            .SteamEnthalpy = 1189 : .MakeupWaterEnthalpy = 28 : .SteamPressure = 100 : .SteamTemperature = 338
            .NumOfTraps = 1 : .LeakageRate = 1000 : .OrificeSize = 0.25 : .BoilerEfficiency = 0.8 : .SteamSysAnnOps = 8760 : .CondensateRecovered = 1
        End With
        ' The orifice lets about 206.1 lb/h through: 206.1 x 8760 h x 1161 Btu/lb at 80 % is about 26,200 therms.
        Assert.InRange(item.AnnualThermsSavings(), 26100, 26300)
    End Sub

    <Fact>
    Public Sub OxidizerKeepsItsSavedTurndownAndFanEfficiencies()
        TestDatabases.Start()
        ' As frmThermalOxidizers2 saves an existing oxidizer with its own turndown, pressure drop and fan efficiencies.
        Dim m As New ThermalOxidizerMeasure
        m.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
        m(True).TurndownRatio = 5 : m(True).CombustionPressureDrop = 4 : m(True).CombustionBlowerEff = 60 : m(True).OxidationFanEff = 65
        m.SaveToDatabase(2331, GlobalVars.WorkingDatabase)
        Dim loaded As New ThermalOxidizerMeasure
        loaded.LoadFromDatabase(2331, GlobalVars.WorkingDatabase)
        Assert.Equal({5.0, 4.0, 60.0, 65.0}, {loaded(True).TurndownRatio, loaded(True).CombustionPressureDrop, loaded(True).CombustionBlowerEff, loaded(True).OxidationFanEff})
    End Sub

    <Fact>
    Public Sub OxidizerPageKeepsTheSavedBlowerAndFanEfficienciesItShows()
        TestDatabases.Start()
        ' A stored replacement whose existing oxidizer has its own blower and fan efficiencies.
        Dim m As New ThermalOxidizerMeasure
        m.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
        m(True).CombustionBlowerEff = 60 : m(True).OxidationFanEff = 65
        m.SaveToDatabase(2332, GlobalVars.WorkingDatabase)
        ' frmThermalOxidizers3 shows the existing oxidizer and saves it back.
        Dim f As New frmThermalOxidizers3
        f.DoFormDisplay(1, 1, 1, 2332)
        f.GetType().GetMethod("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        f.Close()
        Dim loaded As New ThermalOxidizerMeasure
        loaded.LoadFromDatabase(2332, GlobalVars.WorkingDatabase)
        Assert.Equal({60.0, 65.0}, {loaded(True).CombustionBlowerEff, loaded(True).OxidationFanEff})
    End Sub
End Class
