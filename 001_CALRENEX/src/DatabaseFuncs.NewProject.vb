' Clears a project's data from the working database and adds new project records to the final
' database. ClearWorkingDB runs one Access-style DELETE per table against WorkingDatabase. Some
' tables are cleared only when GlobalVars.iProjectYear passes a year threshold. CreateNewProject
' works only against FinalDatabase. It resolves or creates a sponsor, maps the program type name
' to an ID, takes MAX(ID)+1 as the new project ID, and inserts a Project row whose columns are
' first filled with placeholders and then set from the arguments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module DatabaseFuncs

    ''' <summary>
    ''' Each DELETE runs separately with no enclosing transaction or error handling in this method.
    ''' A statement that throws stops the sequence, and the tables deleted before it stay emptied.
    ''' </summary>
    Public Sub ClearWorkingDB()

        ' The one string is reused for every statement. The "DELETE * FROM" form is Access/Jet SQL
        ' syntax.
        Dim sSQL As String

        ' wipe out all data in working data tables

        sSQL = "DELETE * FROM InstallMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM InstallReport"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Year1Measure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Year1Report"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM LightingDetail"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM LightingDetailCustom"
        WorkingDatabase.Execute(sSQL)

        ' The year gates use strict ">" comparisons. For example, a project year of 2001 skips
        ' these two control tables, and 2002 onward clears them.
        If GlobalVars.iProjectYear > 2001 Then
            sSQL = "DELETE * FROM LightingControlDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM LightingControlDetailCustom"
            WorkingDatabase.Execute(sSQL)
        End If

        sSQL = "DELETE * FROM HoursPerMonth"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM StartStopTimes"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM MVDetail"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM MotorDetails"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM MotorFieldMeasurement"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM OperatingPercentages"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM BoilerDetail"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM HVACDetail"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM CalcDetail"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM BuildingDetail"
        WorkingDatabase.Execute(sSQL)

        ' 20080317 - clear ALL user defined building, walls, windows, doors and hvac
        sSQL = "DELETE * FROM BuildingDef WHERE ID > 17"
        ' Only rows with ID above 17 are removed from these five definition tables, so rows with
        ' IDs 1 through 17 survive every clear.
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE * FROM WallDef WHERE ID > 17"
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE * FROM WindowDef WHERE ID > 17"
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE * FROM DoorDef WHERE ID > 17"
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE * FROM HVACDef WHERE ID > 17"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM MeasureDemand"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM EconoCycleDetail"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM InjectionMolderMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM LightingMeasure"
        WorkingDatabase.Execute(sSQL)

        ' Uses the same year threshold as the lighting control detail tables above, so control
        ' measures and control details are cleared together.
        If GlobalVars.iProjectYear > 2001 Then
            sSQL = "DELETE * FROM LightingControlMeasure"
            WorkingDatabase.Execute(sSQL)
        End If

        sSQL = "DELETE * FROM AirCompressorMeasure"
        WorkingDatabase.Execute(sSQL)

        ' This gate uses ">=", while the block below uses "> 2003". Both therefore first apply at
        ' 2004, so a 2004 project clears the air compressor details and the prescribed measure
        ' tables alike.
        If GlobalVars.iProjectYear >= 2004 Then
            sSQL = "DELETE * FROM AirCompressorDetails"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM AirCompressorDayType"
            WorkingDatabase.Execute(sSQL)
        End If

        sSQL = "DELETE * FROM VSDMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM MotorMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM PVSDMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM BoilerMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM HVACMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM CalcMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM GeneralMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM EconoCycleMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM DairyPumpMeasure"
        WorkingDatabase.Execute(sSQL)

        If GlobalVars.iProjectYear > 2002 Then
            sSQL = "DELETE * FROM CoolRoofMeasure"
            WorkingDatabase.Execute(sSQL)
        End If

        If GlobalVars.iProjectYear > 2003 Then
            sSQL = "DELETE * FROM PrescribedMeasureDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM DCVMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM COSensorMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM WetCleaningMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM PCDMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM PumpOffControllerMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM PumpOffControllerDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM DripIrrigationMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM DripIrrigationDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM ThermalOxidizerMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM ThermalOxidizerDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM ThermalOxidizerHXDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM WastewaterMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM ProcessChillerMeasure"
            WorkingDatabase.Execute(sSQL)
        End If

        ' A strict comparison, so these tables are first cleared for year 2005.
        If GlobalVars.iProjectYear > 2004 Then
            sSQL = "DELETE * FROM TankinsMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM DataPerMonth"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM CoolingTowerVSDDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM RCDoorMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM RCDoorDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM MeasureDemandReduction"
            WorkingDatabase.Execute(sSQL)

        End If

        ' This is an equality test, so the peak lighting tables are cleared only for year 2005.
        ' Projects from 2006 onward leave them untouched.
        If GlobalVars.iProjectYear = 2005 Then
            sSQL = "DELETE * FROM PeakLightingDetail"
            WorkingDatabase.Execute(sSQL)
            sSQL = "DELETE * FROM PeakLightingDetailCustom"
            WorkingDatabase.Execute(sSQL)
            sSQL = "DELETE * FROM PeakLightingMeasure"
            WorkingDatabase.Execute(sSQL)
            sSQL = "DELETE * FROM PeakLightingControlDetail"
            WorkingDatabase.Execute(sSQL)
        End If

        ' These tables are first cleared for year 2007.
        If GlobalVars.iProjectYear > 2006 Then
            sSQL = "DELETE * FROM SteamTrapMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM LowSHGCWindowsMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM LowSHGCWindowsProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM PumpSystemMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM PumpSystemDetails"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM PumpSystemOperMode"
            WorkingDatabase.Execute(sSQL)
        End If

        ' These tables are first cleared for year 2008.
        If GlobalVars.iProjectYear > 2007 Then
            sSQL = "DELETE * FROM MarketTransformationMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageSpecifications"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageBuildingSeasons"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageBuildingOperations"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageLowSHGCWindowsMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageLowSHGCWindowsProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageHVACMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageHVACProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageEconoCycleMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageEconoCycleDetail"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageVavRetrofitMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageVavRetrofitProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageVSDTowerFansMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageVSDTowerFansProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageSplitPackageMeasure "
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageSplitPackageProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM EngageCoolRoof"
            WorkingDatabase.Execute(sSQL)

        End If

        ' These tables are first cleared for year 2009.
        If GlobalVars.iProjectYear > 2008 Then
            sSQL = "DELETE * FROM FanSystemMeasure"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM FanSystemProperties"
            WorkingDatabase.Execute(sSQL)

            sSQL = "DELETE * FROM FanSystemOperatingMode"
            WorkingDatabase.Execute(sSQL)

        End If

        ' The project, site, customer, sponsor and payee tables come last, after every measure and
        ' detail table has already been emptied.
        sSQL = "DELETE * FROM ProjectMeasure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM ProjectSite"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM ProjectCustomer"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Measure"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Meter"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM SiteEnergyUse"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Site"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Customer"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Sponsor"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM ThirdPartyPayee"
        WorkingDatabase.Execute(sSQL)

        sSQL = "DELETE * FROM Project"
        WorkingDatabase.Execute(sSQL)

    End Sub

    ''' <summary>
    ''' Returns the new project's ID as a Short. The row is written to FinalDatabase, not the
    ''' working database. Any exception after the ID is assigned propagates, and no row is left
    ''' added unless Update has already run.
    ''' </summary>
    Public Function CreateNewProject(ByRef sNewProj As String, ByRef sSponsor As String, ByRef iProjectType As Short, ByRef sProgramType As String, ByVal AppType As ApplicationType, ByRef iIncentiveProgramID As Short) As Short
        '-----------------------------------------------------------
        ' add a new PROJECT to the database given project name/sponsor
        ' return the new project ID
        '-----------------------------------------------------------
        Dim iNewID As Short
        Dim iProgramTypeID As Short
        Dim iPayeeTypeID As Short
        Dim iNewSponsorID As Short

        Dim oField As ADODB.Field
        Dim oRS As ADODB.Recordset
        Dim sNewGUID As String

        ' get originator ID
        If sSponsor <> "" Then
            ' Doubling single quotes keeps an apostrophe in the sponsor name from ending the SQL
            ' literal. For example, A'B is sent as A''B.
            oRS = FinalDatabase.Execute("SELECT ID FROM Sponsor WHERE Name='" & Replace(sSponsor, "'", "''") & "'")
            ' When more than one sponsor has the same name, the ID of the first row returned is
            ' used.
            If CountRecords(oRS) > 0 Then
                iNewSponsorID = oRS.Fields("ID").Value()
            Else
                iNewSponsorID = CreateNewEmptySponsor(sSponsor)
            End If
            oRS.Close()

        Else
            ' A blank sponsor name skips the lookup and always creates a new sponsor. Each project
            ' created without a sponsor therefore gets its own sponsor record.
            iNewSponsorID = CreateNewEmptySponsor(sSponsor)
        End If

        ' get program type name
        iProgramTypeID = ProgramTypeFullName2ID(sProgramType)

        ' get next available item ID
        sNewGUID = MakeNewGUID()

        oRS = New ADODB.Recordset
        ' The new ID is the current maximum plus one. For example, a maximum of 41 gives 42. A
        ' static cursor is enough because the result is only read.
        oRS.Open("SELECT MAX(ID) FROM Project", FinalDatabase, ADODB.CursorTypeEnum.adOpenStatic)
        ' When SafeCInt returns 0, numbering starts at 1. For a maximum of 32767, CShort of 32768
        ' throws an OverflowException, and no row is added.
        If Not SafeCInt(oRS.Fields(0)) = 0 Then
            iNewID = CShort(oRS.Fields(0).Value + 1)
        Else
            iNewID = 1
        End If
        oRS.Close()
        ' The return value is set here, before the insert. The caller receives this ID only if the
        ' rest of the function completes without throwing.
        CreateNewProject = iNewID

        ' put new record into DB
        oRS = New ADODB.Recordset
        ' A dynamic, optimistic-lock recordset over the Project table is opened so that AddNew and
        ' Update can append a row through it.
        oRS.Open("SELECT * FROM Project", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        oRS.AddNew()

        ' set all values to empty, zero, or ID
        For Each oField In oRS.Fields
            If oField.Name = "ID" Then
                oField.Value = iNewID
            Else
                If IsStringType(oField.Type) Then
                    oField.Value = " "
                Else
                    oField.Value = 0
                End If
            End If
        Next oField

        ' These assignments overwrite the placeholders from the loop for the named columns. Every
        ' column not set here keeps its space or 0.
        oRS.Fields("Name").Value = sNewProj
        oRS.Fields("SponsorID").Value = iNewSponsorID
        oRS.Fields("ProgramTypeID").Value = iProgramTypeID
        ' The GUID made earlier is stored alongside the numeric ID.
        oRS.Fields("GlobalID").Value = sNewGUID
        oRS.Fields("Type").Value = iProjectType
        oRS.Fields("ApplicationType").Value = AppType
        ' The payee type comes from the program type ID, not from the sponsor.
        iPayeeTypeID = ProgramTypeID2UtilityID(iProgramTypeID)

        ' Stores 1 only when the mapped utility ID is exactly 1. Any other value, such as 0 or 2,
        ' stores 0.
        oRS.Fields("PayeeTypeID").Value = IIf(iPayeeTypeID = 1, 1, 0)
        oRS.Fields("IncentiveProgramID").Value = iIncentiveProgramID
        ' Update commits the new row to FinalDatabase. Closing the recordset afterwards releases
        ' the table cursor.
        oRS.Update()
        oRS.Close()

    End Function

End Module
