Imports Xunit
Imports CALRENEX

Public Class Issue24Tests
    ' A project with one measure of the given type and method, and its detail row, as the wizard makes them.
    Private Function NewMeasure(ByVal sName As String, ByVal sTable As String, ByVal iType As GlobalVars.MeasureType, ByVal iMethod As GlobalVars.CalcMethod) As Short
        TestDatabases.Start()
        ' As the start-up menu commits the PG&E programme.
        GlobalVars.iDefaultProgramType = GlobalVars.ProgramType.PGE_SPC
        GlobalVars.iDefaultIncentiveProgram = 1
        Dim iProj As Short = DatabaseFuncs.CreateNewProject(sName, sName & " Sponsor", 0, "PGE Customized Offering", GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        Dim iMeas As Short = DatabaseFuncs.CreateNewEmptyMeasure(iProj)
        DatabaseFuncs.SetMeasureType(iMeas, iType)
        DatabaseFuncs.SetMeasureCalcMethod(iMeas, iMethod)
        DatabaseFuncs.CopyToWorkingDB(sName)
        DatabaseFuncs.SetMeasureProgramType(iMeas, GlobalVars.iDefaultProgramType)
        If sTable <> "" Then DatabaseFuncs.CreateMeasureEntry(iMeas, sTable, iType, iMethod)
        Return iMeas
    End Function

    Private Function WorkingValue(ByVal sSQL As String) As Double
        Dim rs As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute(sSQL)
        WorkingValue = Utils.SafeCDbl(rs.Fields(0))
        rs.Close()
    End Function

    <Fact>
    Public Sub M15_COSensorSavingsFollowTheStoredFans()
        Dim iMeas As Short = NewMeasure("CO24", "COSensorMeasure", GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New COSensorMeasure
        m.Site = New COSensorData("Maker", "M1", 2, 10, 0.9, 4000)
        m.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        Dim m2 As New COSensorMeasure
        m2.LoadFromDatabase(iMeas, GlobalVars.WorkingDatabase)
        m2.CalcSavings()
        Assert.Equal(29840.0, m2.Results.dBaselineKWH)
        Assert.Equal(3267.0, m2.Results.dProposedKWH)
    End Sub

    <Fact>
    Public Sub M16_WetCleaningSavesItsSavingsToTheMeasure()
        Dim iMeas As Short = NewMeasure("Wet24", "WetCleaningMeasure", GlobalVars.MeasureType.TYPE_WET_CLEANING, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim m As New WetCleaningMeasure
        m.MonthlyKWh = 1000 : m.MonthlyKW = 10 : m.IncentiveRate = 0.1
        m.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        Dim m2 As New WetCleaningMeasure
        m2.LoadFromDatabase(iMeas, GlobalVars.WorkingDatabase)
        m2.IncentiveRate = 0.1
        m2.CalcSavings()
        m2.SaveToDatabase(iMeas, GlobalVars.WorkingDatabase)
        Assert.Equal(2640.0, WorkingValue("SELECT SavedKWh FROM Measure WHERE ID=" & iMeas))
        Assert.Equal(264.0, WorkingValue("SELECT Incentive FROM Measure WHERE ID=" & iMeas), 3)
    End Sub

    <Fact>
    Public Sub M32_GeneralIncentiveIsSavedUsageTimesRate()
        Dim iMeas As Short = NewMeasure("Gen24", "", GlobalVars.MeasureType.TYPE_GENERAL, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateGeneralMeasure(iMeas)
        Dim d As GenMeasureFuncs.GeneralMeasure
        GenMeasureFuncs.LoadGenMeasure(iMeas, d)
        d.EndUseId = GlobalVars.EndUseType.LIGHTING
        d.BaseUsage = 1000 : d.PropUsage = 600
        GenMeasureFuncs.SaveGenMeasure(iMeas, d, 3)
        Dim dRate As Double = GenMeasureFuncs.getGenMeasureIncentiveRate(iMeas, d.EndUseId)
        Assert.True(dRate > 0)
        Assert.Equal(400 * dRate, GenMeasureFuncs.getGenMeasureIncentive(iMeas), 6)
    End Sub

    <Fact>
    Public Sub M33_MarketTransformationIncentiveIsSavedUsageTimesRate()
        Dim iMeas As Short = NewMeasure("MT24", "", GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateMarketTransformationMeasure(iMeas)
        Dim d As MarketTransformationFuncs.MarketTransformationMeasure
        MarketTransformationFuncs.LoadMarketTransformationMeasure(iMeas, d)
        d.EndUseId = GlobalVars.EndUseType.LIGHTING
        d.BaseUsage = 5000 : d.PropUsage = 3000
        MarketTransformationFuncs.SaveMarketTransformationMeasure(iMeas, d)
        Dim dRate As Double = GenMeasureFuncs.getGenMeasureIncentiveRate(iMeas, d.EndUseId)
        Assert.True(dRate > 0)
        Assert.Equal(2000 * dRate, MarketTransformationFuncs.getMarketTransformationMeasureIncentive(iMeas), 6)
    End Sub
End Class
