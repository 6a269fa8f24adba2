' Saves a building-energy measure and its project to database tables keyed by the current measure
' ID held in SPCMeasureID, and moves the project's binary file between disk and the database.
' SaveEngageMeasure clears the shared year fields and then hands off to one save routine chosen by
' measure type. Each of those routines adds or updates a measure row, plus rows for each
' condition, motor or equipment slot. SaveEngageMeasureProject then stores the project file bytes,
' specifications, seasons, operations and the computed results. The years set by the split-system
' and chiller saves reach those results only if SaveEngageMeasure has run first. DeletePrototype
' removes the same rows using the same type dispatch, and WriteProjectToFile writes the stored
' bytes back to a file under ProjectPath.
Imports EngageAPI
Imports CALRENEX.GlobalVars
Imports ADODB

Module EngageMeasureFuncs

    ''' <summary>
    ''' Backing store for the SPCMeasureID property. Every query in this module filters on it, so it
    ''' must hold the target measure before any save, write or delete runs.
    ''' </summary>
    Private SPCMeasID As Integer
    ''' <summary>
    ''' Cleared by SaveEngageMeasure, set by the split-system and chiller saves, and read by
    ''' SaveMeasureResults and UpdateMeasureYrBuilt; they keep their values between calls.
    ''' </summary>
    Private yrManufactured As Integer = 0
    Private bOverhauled As Boolean = False
    Private iYearRebuilt As Integer = 0

    ''' <summary>
    ''' Writes the ProjectData bytes of the current measure back to ProjectPath\name\name.spc08. The
    ''' folder must already exist (CreateProjectDirectory makes it), because the FileStream is
    ''' opened before the Try block and a missing folder throws to the caller.
    ''' </summary>
    Public Sub WriteProjectToFile(ByRef ProjectName As String)
        'this writes the binary data from the ProjectData field to a file (ProjectName.spc08)
        Dim oBWPrototype As System.IO.BinaryWriter
        Dim oFSPrototype As System.IO.FileStream
        Dim arr() As Byte
        Dim AccessRecordset As Recordset = Nothing

        ' FileMode.Create truncates any earlier file of the same name. Because the file is created
        ' before the read, the Finally block has to remove it again when no bytes turn up.
        oFSPrototype = New System.IO.FileStream(ProjectPath & "\" & ProjectName & "\" & ProjectName & ".spc08", IO.FileMode.Create)
        oBWPrototype = New System.IO.BinaryWriter(oFSPrototype)
        Try
            'get the binary stream from the table
            AccessRecordset = New Recordset
            AccessRecordset.Open("SELECT * FROM EngageMeasure WHERE ID=" & SPCMeasureID, Working2012, _
                CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' When no EngageMeasure row has this ID, arr stays unassigned, and that later causes
            ' the file to be deleted.
            If AccessRecordset.EOF = False Then
                arr = AccessRecordset.Fields("ProjectData").Value
            End If
            'write the bytes from the database to disk
            If arr IsNot Nothing Then oBWPrototype.Write(arr)
            'close 
            AccessRecordset.Close()
            AccessRecordset = Nothing
            oBWPrototype.Close()
            oFSPrototype.Close()

        Catch ex As Exception
            ' Any failure is shown in a message box rather than passed on, including a field value
            ' that cannot be converted to a byte array. The caller gets no return signal; only the
            ' missing file shows that it failed.
            MsgBox(ex.ToString)
        Finally
            ' This runs on both paths. After a normal run the variable is already Nothing, so only
            ' the error path closes the recordset here.
            If AccessRecordset IsNot Nothing AndAlso AccessRecordset.State = ObjectStateEnum.adStateOpen Then AccessRecordset.Close()
            oBWPrototype.Close()
            oFSPrototype.Close()
            ' Deletes the file created above when nothing was read into arr, so an empty .spc08 is
            ' not left behind.
            If arr Is Nothing Then IO.File.Delete(ProjectPath & "\" & ProjectName & "\" & ProjectName & ".spc08")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the type-specific inputs for the current measure. The three year fields are reset
    ''' first, so the windows, economizer, VAV, tower fan and cool roof types leave 0 and False for
    ''' the later results save instead of values from an earlier measure. A type that matches no
    ''' case writes nothing beyond this reset.
    ''' </summary>
    Public Sub SaveEngageMeasure(ByRef Project As BuildingProject)

        yrManufactured = 0
        bOverhauled = False
        iYearRebuilt = 0
        ' The branch is chosen only from SPCMeasureID through DatabaseFuncs.LookupMeasureType.
        ' Project is passed on to the chosen routine but does not decide the branch.
        Select Case DatabaseFuncs.LookupMeasureType(SPCMeasureID)
            Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE
                SaveHVACM_VSDTowerFans()

            Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE_ENGAGE
                SaveHVACM_AirSideEcon()

            ' Both chiller variants share one save routine and the same two tables.
            Case GlobalVars.MeasureType.TYPE_HVAC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE
                SaveHVAC_HEChillers(Project)

            Case GlobalVars.MeasureType.TYPE_VAV_RETROFIT_ENGAGE
                SaveHVACM_VAVRetrofit()

            Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE
                SaveGLDL_LSHGCWindows()

            Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE
                SaveHVACSP_HEAirAC(Project)

            Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE
                SaveHVACSP_HEAirHP(Project)

            Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE
                SaveHVACSP_HEAirWSHP(Project)

            Case GlobalVars.MeasureType.TYPE_COOLROOF_ENGAGE
                SaveBDE_CoolRoof(Project)

        End Select

    End Sub

    ' 2010
    Public Sub SaveEngageMeasureProject(ByRef Project As BuildingProject)
        ' Each step adds or updates its own table keyed by SPCMeasureID, so the ID must be set
        ' first. The file at Project.ProjectData.sProjectPathAndFile is opened in the first step,
        ' so an I/O error there stops the specs, seasons, operations and results from being saved.
        SaveEngageProjectFile(Project)
        SaveBuildingSpecifications(Project.Specifications)
        SaveBuildingSeasons(Project.Seasons)
        SaveBuildingOperations(Project.Operations)
        SaveMeasureResults(Project)
    End Sub

    'this reads the project file and saves the binary block to the ProjectData field
    Public Sub SaveEngageProjectFile(ByRef Project As BuildingProject)
        ' Reads the whole project file and stores it in the ProjectData field of the EngageMeasure
        ' row for the current ID, creating that row when it is missing. WriteProjectToFile is the
        ' reverse step.
        Dim oFSTemp As IO.FileStream
        Dim oBRTemp As IO.BinaryReader
        Dim oRSPrototype As Recordset
        Dim arrTemp() As Byte

        oFSTemp = New IO.FileStream(Project.ProjectData.sProjectPathAndFile, IO.FileMode.Open, IO.FileAccess.Read)
        oBRTemp = New IO.BinaryReader(oFSTemp)
        ' The whole file is read in one call. CInt on the length throws an overflow for a file
        ' larger than the Integer range.
        arrTemp = oBRTemp.ReadBytes(CInt(oFSTemp.Length))
        oBRTemp.Close()
        oFSTemp.Close()

        'save it to the database
        oRSPrototype = New Recordset
        oRSPrototype.Open("SELECT * FROM EngageMeasure WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' This is the add-or-update pattern every save here uses: open the row for the key, add
        ' and key a new row when none exists, assign fields, then Update. After AddNew the
        ' recordset is no longer at EOF, so the byte assignment below runs for new and existing
        ' rows alike.
        If oRSPrototype.EOF Then
            oRSPrototype.AddNew()
            oRSPrototype.Fields("ID").Value = SPCMeasureID
        End If
        If Not oRSPrototype.EOF Then
            oRSPrototype.Fields("ProjectData").Value = arrTemp
        End If
        oRSPrototype.Update()
        oRSPrototype.Close()
        oRSPrototype = Nothing

    End Sub

    ''' <summary>
    ''' Writes the specifications stage into one EngageSpecifications row for each measure ID.
    ''' </summary>
    Public Sub SaveBuildingSpecifications(ByRef BuildingSpecs As EngageAPI.Stages.BuildingSpecifications)
        Dim oRSSpecs As Recordset

        oRSSpecs = New Recordset
        oRSSpecs.Open("SELECT * FROM EngageSpecifications WHERE ID=" & SPCMeasureID, Working2012, _
            CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If oRSSpecs.EOF = True Then
            oRSSpecs.AddNew()
            oRSSpecs.Fields("ID").Value = SPCMeasureID
        End If
        ' List controls are stored by their displayed Text, and numeric inputs by Value.
        oRSSpecs.Fields("ProjectName").Value = BuildingSpecs.StrProjectName.Text
        oRSSpecs.Fields("LocationType").Value = BuildingSpecs.ListLocationType.Text
        oRSSpecs.Fields("Location").Value = BuildingSpecs.ListLocation.Text
        oRSSpecs.Fields("BuildingType").Value = BuildingSpecs.ListBuildingType.Text
        oRSSpecs.Fields("Vintage").Value = BuildingSpecs.ListVintage.Text
        oRSSpecs.Fields("HVACSystem").Value = BuildingSpecs.ListHVACSystem.Text
        oRSSpecs.Fields("AllowHVACDownsizing").Value = BuildingSpecs.IntAllowHVACDownsizing.Value
        oRSSpecs.Fields("PrimaryBuildingSize").Value = BuildingSpecs.FltPrimaryBuildingSize.Value
        oRSSpecs.Fields("PrimaryNumFloors").Value = BuildingSpecs.IntPrimaryNumFloors.Value
        oRSSpecs.Fields("SecondaryBuildingSize").Value = BuildingSpecs.FltSecondaryBuildingSize.Value
        oRSSpecs.Fields("SecondaryNumFloors").Value = BuildingSpecs.IntSecondaryNumFloors.Value
        oRSSpecs.Update()
        oRSSpecs.Close()
        oRSSpecs = Nothing

    End Sub

    ' **************************
    ' 0002c
    ' changed value names for FormatDate()
    ' **************************
    Public Sub SaveBuildingSeasons(ByRef BuildingSeasons As EngageAPI.Stages.BuildingSeasons)
        ' Stores the season labels and up to three date periods each for the second and third
        ' seasons. Every date goes through FormatDate, so an empty control is saved as an empty
        ' string.
        Dim oRSSeasons As Recordset

        oRSSeasons = New Recordset
        oRSSeasons.Open("SELECT * FROM EngageBuildingSeasons WHERE ID=" & SPCMeasureID, Working2012, _
            CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If oRSSeasons.EOF = True Then
            oRSSeasons.AddNew()
            oRSSeasons.Fields("ID").Value = SPCMeasureID
        End If
        oRSSeasons.Fields("Seasonality").Value = BuildingSeasons.ListSeasonality.Text
        oRSSeasons.Fields("NumSeasons").Value = BuildingSeasons.IntNumSeasons.Value
        oRSSeasons.Fields("FirSeason").Value = BuildingSeasons.StrLabelFirSeason.Text
        oRSSeasons.Fields("SecSeason").Value = BuildingSeasons.StrLabelSecSeason.Text
        ' Period counts are taken from the control's Text rather than its Value, unlike NumSeasons
        ' above.
        oRSSeasons.Fields("SecSeasonDatePeriods").Value = BuildingSeasons.IntNumSecSeasonDatePeriods.Text
        oRSSeasons.Fields("SecSeasonsStart1").Value = FormatDate(BuildingSeasons.DateTimeSecSeasonsStart1.Text)
        oRSSeasons.Fields("SecSeasonsStop1").Value = FormatDate(BuildingSeasons.DateTimeSecSeasonsStop1.Text)
        oRSSeasons.Fields("SecSeasonsStart2").Value = FormatDate(BuildingSeasons.DateTimeSecSeasonsStart2.Text)
        oRSSeasons.Fields("SecSeasonsStop2").Value = FormatDate(BuildingSeasons.DateTimeSecSeasonsStop2.Text)
        oRSSeasons.Fields("SecSeasonsStart3").Value = FormatDate(BuildingSeasons.DateTimeSecSeasonsStart3.Text)
        oRSSeasons.Fields("SecSeasonsStop3").Value = FormatDate(BuildingSeasons.DateTimeSecSeasonsStop3.Text)
        oRSSeasons.Fields("TerSeason").Value = BuildingSeasons.StrLabelTerSeason.Text
        oRSSeasons.Fields("TerSeasonDatePeriods").Value = BuildingSeasons.IntNumTerSeasonDatePeriods.Text
        oRSSeasons.Fields("TerSeasonsStart1").Value = FormatDate(BuildingSeasons.DateTimeTerSeasonsStart1.Text)
        oRSSeasons.Fields("TerSeasonsStop1").Value = FormatDate(BuildingSeasons.DateTimeTerSeasonsStop1.Text)
        oRSSeasons.Fields("TerSeasonsStart2").Value = FormatDate(BuildingSeasons.DateTimeTerSeasonsStart2.Text)
        oRSSeasons.Fields("TerSeasonsStop2").Value = FormatDate(BuildingSeasons.DateTimeTerSeasonsStop2.Text)
        oRSSeasons.Fields("TerSeasonsStart3").Value = FormatDate(BuildingSeasons.DateTimeTerSeasonsStart3.Text)
        oRSSeasons.Fields("TerSeasonsStop3").Value = FormatDate(BuildingSeasons.DateTimeTerSeasonsStop3.Text)
        oRSSeasons.Update()
        oRSSeasons.Close()
        oRSSeasons = Nothing

    End Sub

    ''' <summary>
    ''' Writes one EngageBuildingOperations row for each building shell, keyed by ID and shell
    ''' value. Each row holds open and close entries for every weekday and the holiday in every
    ''' season. The shell list's selection is moved to each shell while its schedule is read, and
    ''' the original selection is put back at the end.
    ''' </summary>
    Public Sub SaveBuildingOperations(ByRef BuildingOps As EngageAPI.Stages.BuildingOperations)
        Dim oRSOps As Recordset
        Dim iSeason As Integer
        Dim iCurrSeas As Integer
        Dim iNumSeasons As Integer
        Dim lstCurrent As EngageAPI.Data.DataValues

        oRSOps = New Recordset
        ' The caller's selected shell is kept here and restored after the loop.
        lstCurrent = BuildingOps.ListBuildingShell.SelectedItem
        ' The season count is read once, before the selection moves, so every shell is saved with
        ' the same number of seasons.
        iNumSeasons = BuildingOps.IntNumSeasons.Value
        For Each shell As EngageAPI.Data.DataValues In BuildingOps.ListBuildingShell
            BuildingOps.ListBuildingShell.SelectedItem = shell
            ' Single quotes in the shell value are doubled inside the SQL literal, so Owner's Wing
            ' is matched as Owner''s Wing. The unescaped value is what a new row stores.
            oRSOps.Open("SELECT * FROM EngageBuildingOperations WHERE ID=" & SPCMeasureID & _
                " AND BuildingShell='" & Replace(shell.sValue, "'", "''") & "'", Working2012, _
                CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If oRSOps.EOF = True Then
                oRSOps.AddNew()
                oRSOps.Fields("ID").Value = SPCMeasureID
                oRSOps.Fields("BuildingShell").Value = shell.sValue
            End If
            ' Column names count seasons from 1 while the arrays count from 0. With iNumSeasons =
            ' 2, Season1 columns come from index 0 and Season2 columns from index 1. Columns for
            ' seasons above the count are not assigned, so an existing row keeps its earlier
            ' values there.
            For iSeason = 1 To iNumSeasons
                iCurrSeas = iSeason - 1
                oRSOps.Fields("Season" & iSeason & "MonOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Monday).Text
                oRSOps.Fields("Season" & iSeason & "TueOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Tuesday).Text
                oRSOps.Fields("Season" & iSeason & "WedOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Wednesday).Text
                oRSOps.Fields("Season" & iSeason & "ThuOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Thursday).Text
                oRSOps.Fields("Season" & iSeason & "FriOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Friday).Text
                oRSOps.Fields("Season" & iSeason & "SatOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Saturday).Text
                oRSOps.Fields("Season" & iSeason & "SunOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Sunday).Text
                oRSOps.Fields("Season" & iSeason & "HolOpen").Value = _
                    BuildingOps.RayListOpenSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Holiday).Text

                oRSOps.Fields("Season" & iSeason & "MonClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Monday).Text
                oRSOps.Fields("Season" & iSeason & "TueClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Tuesday).Text
                oRSOps.Fields("Season" & iSeason & "WedClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Wednesday).Text
                oRSOps.Fields("Season" & iSeason & "ThuClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Thursday).Text
                oRSOps.Fields("Season" & iSeason & "FriClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Friday).Text
                oRSOps.Fields("Season" & iSeason & "SatClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Saturday).Text
                oRSOps.Fields("Season" & iSeason & "SunClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Sunday).Text
                oRSOps.Fields("Season" & iSeason & "HolClose").Value = _
                    BuildingOps.RayListCloseSeason(iCurrSeas, EngageAPI.Stages.BuildingOperations.Days.Holiday).Text
            Next
            ' The same Recordset object is reopened for each shell, so it is closed here before
            ' the next Open.
            oRSOps.Update()
            oRSOps.Close()
        Next
        oRSOps = Nothing
        BuildingOps.ListBuildingShell.SelectedItem = lstCurrent

    End Sub

    ''' <summary>
    ''' Builds the result record from the building results and the years left by the last
    ''' SaveEngageMeasure call, then saves it under the current measure.
    ''' </summary>
    Private Sub SaveMeasureResults(ByRef Project As BuildingProject)
        Dim CalcRes As New CalcResults.CALC_RESULTS2
        Dim BldRes As SPCBuildingResults

        BldRes = New SPCBuildingResults(Project)
        CalcRes.HasEarlyRetirement = Project.HasEarlyRetirement

        ' save the baseline
        CalcRes.BaselineKW = BldRes.SPCBaselineKW
        ' The Baseline fields take the SPC-prefixed figures, while the Standard fields below take
        ' the unprefixed Baseline properties, so the two groups come from different sources.
        CalcRes.BaselineKWH = BldRes.SPCBaselineKWh
        CalcRes.BaselineTherms = BldRes.SPCBaselineTherms

        ' These hold the years set by the last SaveEngageMeasure call, and they stay 0 for
        ' measures without years.
        CalcRes.YearBuilt = yrManufactured
        CalcRes.YearRebuilt = iYearRebuilt

        'save the standard
        CalcRes.StandardKW = BldRes.BaselineKW
        ' The unprefixed BaselineKW, BaselineKWh and BaselineTherms of SPCBuildingResults become
        ' the Standard values of the record.
        CalcRes.StandardKWH = BldRes.BaselineKWh
        CalcRes.StandardTherms = BldRes.BaselineTherms

        ' save the proposed
        CalcRes.ProposedKW = BldRes.ProposedKW
        CalcRes.ProposedKWH = BldRes.ProposedKWh
        CalcRes.ProposedTherms = BldRes.ProposedTherms

        ' save the saved
        CalcRes.SavedKW = BldRes.SavedKW
        ' The record is finally written under SPCMeasureID through WorkingDatabase, not the
        ' Working2012 connection that the table saves use.
        CalcRes.SavedKWH = BldRes.SavedKWh
        CalcRes.SavedTherms = BldRes.SavedTherms

        ' sav the incentive
        CalcRes.Incentive = BldRes.IncentiveAmount

        ' save the data
        CalcRes.SaveMeasureResults(SPCMeasureID, WorkingDatabase)
    End Sub

    ' **************************
    ' 123123
    Private Sub SaveGLDL_LSHGCWindows()
        ' Saves the low-SHGC windows measure as one measure row and four property rows. The
        ' measure row holds the input type, the total area and replaced areas by orientation for
        ' two window types. The property rows cover each pair of condition 0 (base) or 1 (measure)
        ' with type 1 or 2.
        Dim Condition As Integer
        Dim iType As Integer
        Dim lsv As EngageAPI.Measures.GDL_LSHGCWindows
        Dim rs As Recordset


        'open values into the result set
        lsv = New EngageAPI.Measures.GDL_LSHGCWindows
        rs = New Recordset
        rs.Open("SELECT * FROM EngageLowSHGCWindowsMeasure WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("InputType").Value = lsv.LstSiteAreaType.Text
        rs.Fields("TotalWindowArea").Value = lsv.FltSiteAreaInp.Value
        rs.Fields("Type1North").Value = lsv.FltReplaceAreaN1.Value
        rs.Fields("Type1South").Value = lsv.FltReplaceAreaS1.Value
        rs.Fields("Type1East").Value = lsv.FltReplaceAreaE1.Value
        rs.Fields("Type1West").Value = lsv.FltReplaceAreaW1.Value
        rs.Fields("Type2North").Value = lsv.FltReplaceAreaN2.Value
        rs.Fields("Type2South").Value = lsv.FltReplaceAreaS2.Value
        rs.Fields("Type2East").Value = lsv.FltReplaceAreaE2.Value
        rs.Fields("Type2West").Value = lsv.FltReplaceAreaW2.Value
        rs.Update()
        rs.Close()
        ' The nested loops visit the keys (0,1), (0,2), (1,1) and (1,2). Condition and Type are
        ' set on every pass so a newly added row carries its full key.
        For Condition = 0 To 1
            For iType = 1 To 2
                rs.Open("SELECT * FROM EngageLowSHGCWindowsProperties WHERE ID=" & SPCMeasureID & " AND Condition=" & CStr(Condition) & " AND Type=" & CStr(iType), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.AddNew()
                    rs.Fields("ID").Value = SPCMeasureID
                End If
                rs.Fields("Condition").Value = Condition
                rs.Fields("Type").Value = iType
                If Condition = 0 Then
                    ' base model
                    If iType = 1 Then
                        rs.Fields("North").Value = lsv.IntXAssignedToN1.Value
                        rs.Fields("South").Value = lsv.IntXAssignedToS1.Value
                        rs.Fields("East").Value = lsv.IntXAssignedToE1.Value
                        rs.Fields("West").Value = lsv.IntXAssignedToW1.Value
                        rs.Fields("PerformanceDataIndex").Value = lsv.LstXDataType1.Text
                        rs.Fields("Ufactor").Value = lsv.FltXUFactor1.Value
                        rs.Fields("SHGC").Value = lsv.FltXSHGC1.Value
                    Else
                        rs.Fields("North").Value = lsv.IntXAssignedToN2.Value
                        rs.Fields("South").Value = lsv.IntXAssignedToS2.Value
                        rs.Fields("East").Value = lsv.IntXAssignedToE2.Value
                        rs.Fields("West").Value = lsv.IntXAssignedToW2.Value
                        rs.Fields("PerformanceDataIndex").Value = lsv.LstXDataType2.Text
                        rs.Fields("Ufactor").Value = lsv.FltXUFactor2.Value
                        rs.Fields("SHGC").Value = lsv.FltXSHGC2.Value
                    End If
                Else
                    ' measure
                    If iType = 1 Then
                        ' Both conditions store the same X-prefixed orientation counts. Only the
                        ' performance data type, U-factor and SHGC switch to the R-prefixed inputs
                        ' for the measure.
                        rs.Fields("North").Value = lsv.IntXAssignedToN1.Value
                        rs.Fields("South").Value = lsv.IntXAssignedToS1.Value
                        rs.Fields("East").Value = lsv.IntXAssignedToE1.Value
                        rs.Fields("West").Value = lsv.IntXAssignedToW1.Value
                        rs.Fields("PerformanceDataIndex").Value = lsv.LstRDataType1.Text
                        rs.Fields("Ufactor").Value = lsv.FltRUFactor1.Value
                        rs.Fields("SHGC").Value = lsv.FltRSHGC1.Value
                    Else
                        rs.Fields("North").Value = lsv.IntXAssignedToN2.Value
                        rs.Fields("South").Value = lsv.IntXAssignedToS2.Value
                        rs.Fields("East").Value = lsv.IntXAssignedToE2.Value
                        rs.Fields("West").Value = lsv.IntXAssignedToW2.Value
                        rs.Fields("PerformanceDataIndex").Value = lsv.LstRDataType2.Text
                        rs.Fields("Ufactor").Value = lsv.FltRUFactor2.Value
                        rs.Fields("SHGC").Value = lsv.FltRSHGC2.Value
                    End If
                End If
                rs.Update()
                rs.Close()
            Next
        Next
        rs = Nothing
    End Sub

    ' **************************
    ' 123123
    ' 0002c
    ' **************************
    Private Sub SaveHVAC_HEChillers(ByRef Project As BuildingProject)
        ' Saves the high-efficiency chiller measure in three steps. It writes an EngageHVACMeasure
        ' row with area and equipment years, then a results record holding those years, then an
        ' EngageHVACProperties row for base (0) and for measure (1). It sets yrManufactured and
        ' iYearRebuilt, but bOverhauled stays False and the Measure table is not updated.
        Dim res As CalcResults.CALC_RESULTS2
        Dim Condition As Integer
        Dim lsv As EngageAPI.Measures.HVC_HEChillers
        Dim rs As Recordset

        res = New CalcResults.CALC_RESULTS2
        lsv = New EngageAPI.Measures.HVC_HEChillers(Project)

        'open values into the result set
        rs = New Recordset
        rs.Open("SELECT * FROM EngageHVACMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("AreaServed").Value = lsv.FltChlr_MeasureArea.Value
        rs.Fields("YearManufactured").Value = lsv.IntChlr_ManufacYr.Value
        rs.Fields("Overhauled").Value = lsv.IntChlr_Overhauled.Value
        rs.Fields("YearOverhauled").Value = lsv.IntChlr_OverhaulYr.Value
        rs.Update()
        rs.Close()

        ' save the conditions to the calc results
        yrManufactured = lsv.IntChlr_ManufacYr.Value
        iYearRebuilt = lsv.IntChlr_OverhaulYr.Value
        ' The module fields just set carry the years on to SaveMeasureResults. This record is
        ' written at once, with only the two years assigned on a new CALC_RESULTS2.
        res.YearBuilt = lsv.IntChlr_ManufacYr.Value
        res.YearRebuilt = lsv.IntChlr_OverhaulYr.Value
        res.SaveMeasureResults(SPCMeasureID, WorkingDatabase)

        ' save the base and measure conditions
        For Condition = 0 To 1
            rs.Open("SELECT * FROM EngageHVACProperties WHERE ID=" & SPCMeasureID & " AND Condition=" & CStr(Condition), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = SPCMeasureID
            End If
            rs.Fields("Condition").Value = Condition
            If Condition = 0 Then
                ' base cond
                rs.Fields("ChillerType").Value = lsv.LstBaseChillerType.Text
                rs.Fields("CondensorType").Value = lsv.LstBaseCondenserType.Text
                rs.Fields("Compressor").Value = lsv.LstBaseChillerCompType.Text
                rs.Fields("ChillerCount").Value = lsv.IntBaseChillerCount.Value
                ' With the Specify choice, the typed size text is stored; otherwise the selected
                ' size category label is. ChillerSize therefore holds either number text or a
                ' category.
                If lsv.LstBaseSpecifyChlrCap.SelectedItem.sValue = "Specify" Then
                    rs.Fields("ChillerSize").Value = lsv.FltBaseChillerSize.Text
                Else
                    rs.Fields("ChillerSize").Value = lsv.LstBaseChillerSizeCateg.Text
                End If
                rs.Fields("Efficiency").Value = lsv.FltBaseChillerEff.Value
                rs.Fields("EfficiencyUnits").Value = lsv.LstBaseChillerEffUnits.Text
            Else
                'measure cond
                rs.Fields("ChillerType").Value = lsv.LstMsrChillerType.Text
                rs.Fields("CondensorType").Value = lsv.LstMsrCondenserType.Text
                rs.Fields("Compressor").Value = lsv.LstMsrChillerCompType.Text
                rs.Fields("ChillerCount").Value = lsv.IntMsrChillerCount.Value
                If lsv.LstBaseSpecifyChlrCap.SelectedItem.sValue = "Specify" Then
                    rs.Fields("ChillerSize").Value = lsv.FltMsrChillerSize.Text
                Else
                    rs.Fields("ChillerSize").Value = lsv.LstMsrChillerSizeCateg.Text
                End If
                rs.Fields("Efficiency").Value = lsv.FltMsrChillerEff.Value
                rs.Fields("EfficiencyUnits").Value = lsv.StrMsrChillerEffUnits.Text
            End If
            rs.Update()
            rs.Close()
        Next
        rs = Nothing
    End Sub

    ' **************************
    ' 123123
    Private Sub SaveHVACM_AirSideEcon()
        ' Saves the air-side economizer. It writes one measure row with the cooling tons served,
        ' then base (0) and measure (1) detail rows. Those hold the economizer type, high-limit
        ' value and units, and the minimum outside-air method.
        Dim Condition As Integer
        Dim lsv As EngageAPI.Measures.HVM_AirSideEcon
        Dim rs As Recordset

        lsv = New EngageAPI.Measures.HVM_AirSideEcon
        'open values into the result set
        rs = New Recordset
        rs.Open("SELECT * FROM EngageEconoCycleMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("CoolingEquipServed").Value = lsv.FltMsrTonsServed.Value
        rs.Update()
        rs.Close()
        For Condition = 0 To 1
            rs.Open("SELECT * FROM EngageEconoCycleDetail WHERE ID=" & SPCMeasureID & " AND Condition=" & CStr(Condition), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = SPCMeasureID
            End If
            rs.Fields("Condition").Value = Condition
            If Condition = 0 Then
                'base model
                rs.Fields("EconomizerType").Value = lsv.ListBaseEconoType.Text
                ' The high limit follows the type text: none stores 0, Enthalpy stores the
                ' enthalpy limit, and Drybulb Temperature stores the dry-bulb limit. Any other
                ' text assigns nothing, so a new row keeps its default and an existing row keeps
                ' its earlier value.
                Select Case lsv.ListBaseEconoType.Text
                    Case "- none -"
                        rs.Fields("HighLimitValue").Value = 0
                    Case "Enthalpy"
                        rs.Fields("HighLimitValue").Value = lsv.FltBaseEconoHiEnth.Value
                    Case "Drybulb Temperature"
                        rs.Fields("HighLimitValue").Value = lsv.FltBaseEconoHiDBTemp.Value
                End Select
                rs.Fields("HighLimitUnits").Value = lsv.StrBaseEconoValUnits.Text
                rs.Fields("StandardVAV").Value = lsv.ListBasePVAVMinOAMeth.Text
            Else
                'measure definition condition
                rs.Fields("EconomizerType").Value = lsv.ListMsrEconoType.Text
                Select Case lsv.ListMsrEconoType.Text
                    Case "- none -"
                        rs.Fields("HighLimitValue").Value = 0
                    Case "Enthalpy"
                        rs.Fields("HighLimitValue").Value = lsv.FltMsrEconoHiEnth.Value
                    Case "Drybulb Temperature"
                        rs.Fields("HighLimitValue").Value = lsv.FltMsrEconoHiDBTemp.Value
                End Select
                rs.Fields("HighLimitUnits").Value = lsv.StrMsrEconoValUnits.Text
                rs.Fields("StandardVAV").Value = lsv.ListMsrPVAVMinOAMeth.Text
            End If
            rs.Update()
            rs.Close()
        Next
        rs = Nothing
    End Sub

    ' **************************
    ' 123123
    Private Sub SaveHVACM_VAVRetrofit()
        ' Saves the VAV retrofit. It writes one measure row with supply fan types and perimeter
        ' and core minimum flows for base and measure. Then it writes one properties row per motor
        ' index, from 0 through MaxMotorTableIndex inclusive.
        Dim MotorID As Short
        Dim lsv As EngageAPI.Measures.HVM_VAVRetrofit
        Dim rs As Recordset

        'open values into the result set
        lsv = New EngageAPI.Measures.HVM_VAVRetrofit
        rs = New Recordset
        rs.Open("SELECT * FROM EngageVavRetrofitMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        ' Fan types are stored as the selected item's sValue, not the list's display text.
        rs.Fields("BaseSupplyFanType").Value = lsv.LstMsrSupFanTypeBase.SelectedItem.sValue
        rs.Fields("BasePerimeterZones").Value = lsv.FltMsrPerimVAVMinFlw1.Value
        rs.Fields("BaseCoreZones").Value = lsv.FltMsrCoreVAVMinFlw1.Value

        rs.Fields("MsrSupplyFanType").Value = lsv.LstMsrSupFanTypeMsr.SelectedItem.sValue
        rs.Fields("MsrPerimeterZones").Value = lsv.FltMsrPerimVAVMinFlw2.Value
        rs.Fields("MsrCoreZones").Value = lsv.FltMsrCoreVAVMinFlw2.Value
        rs.Update()
        rs.Close()
        ' Rows are keyed by ID and MotorID. With MaxMotorTableIndex = 3 this writes MotorIDs 0 to
        ' 3, and any higher MotorID rows from an earlier save are left in the table.
        For MotorID = 0 To lsv.MaxMotorTableIndex
            'open values into the result set
            rs = New Recordset
            rs.Open("SELECT * FROM EngageVavRetrofitProperties  WHERE ID=" & SPCMeasureID & " AND MotorID=" & CStr(MotorID), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = SPCMeasureID
            End If
            rs.Fields("MotorID").Value = MotorID
            rs.Fields("MotorHP").Value = lsv.FltMtrPower(MotorID).Value
            rs.Fields("MotorCount").Value = lsv.IntMtrCount(MotorID).Value
            rs.Update()
            rs.Close()
        Next

        rs = Nothing
    End Sub

    ' **************************
    ' 123123
    Private Sub SaveHVACM_VSDTowerFans()
        ' Has the same two-level layout as the VAV save. One row holds the base and measure
        ' condenser water temperature control, temperature and capacity control. Then each motor
        ' index up to MaxMotorTableIndex gets a power and count row.
        Dim MotorID As Short
        Dim lsv As EngageAPI.Measures.HVM_VSDTowerFans
        Dim rs As Recordset

        'open values into the result set
        lsv = New EngageAPI.Measures.HVM_VSDTowerFans
        rs = New Recordset
        rs.Open("SELECT * FROM EngageVSDTowerFansMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("BaseTemperatureControl").Value = lsv.ListWCondTempCtrlBase.SelectedItem.sValue
        rs.Fields("BaseTemperature").Value = lsv.FltWCondTemperatureBase.Value
        rs.Fields("BaseControlCapacity").Value = lsv.ListWCondCapControlBase.SelectedItem.sValue

        rs.Fields("MsrTemperatureControl").Value = lsv.ListWCondTempCtrlMsr.SelectedItem.sValue
        rs.Fields("MsrTemperature").Value = lsv.FltWCondTemperatureMsr.Value
        rs.Fields("MsrControlCapacity").Value = lsv.ListWCondCapControlMsr.SelectedItem.sValue
        rs.Update()
        rs.Close()
        ' A new Recordset is made for each motor row. Each one is closed before the next is
        ' opened.
        For MotorID = 0 To lsv.MaxMotorTableIndex
            rs = New Recordset
            rs.Open("SELECT * FROM EngageVSDTowerFansProperties WHERE ID=" & SPCMeasureID & " AND MotorID=" & CStr(MotorID), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = SPCMeasureID
            End If
            rs.Fields("MotorID").Value = MotorID
            rs.Fields("MotorHP").Value = lsv.FltMtrPower(MotorID).Value
            rs.Fields("MotorCount").Value = lsv.IntMtrCount(MotorID).Value
            rs.Update()
            rs.Close()
        Next

        rs = Nothing
    End Sub

    ' **************************
    ' 123123
    Private Sub SaveHVACSP_HEAirAC(ByRef Project As BuildingProject)
        ' Saves the split or packaged air conditioner. It writes a summary row in
        ' EngageSplitPackageMeasure, then base and measure property rows for up to 15 equipment
        ' slots (0 to 14). Last, it copies the remaining year fields to the Measure table. The
        ' heat pump and water-source saves follow the same steps with extra heating columns.
        Dim Condition As Short
        Dim unitID As Short
        Dim lsv As EngageAPI.Measures.HVS_HEAirAC
        Dim res As CalcResults.CALC_RESULTS2
        Dim rs As Recordset
        Dim LsvRUnit As EngageAPI.Measures.HVS_HEAir_REquip
        Dim lsvXUnit As EngageAPI.Measures.HVS_HEAir_XEquip

        'get  the values to save
        res = New CalcResults.CALC_RESULTS2
        lsv = New EngageAPI.Measures.HVS_HEAirAC(Project)

        'open values into the result set
        rs = New Recordset
        rs.Open("SELECT * FROM EngageSplitPackageMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("AreaServed").Value = lsv.IntPkg_MeasureArea.Value
        rs.Fields("BaseAvgCoolEff").Value = lsv.FltXAllU_ClEff.Value
        rs.Fields("BaseOverallCapacity").Value = lsv.FltXAllU_OverallCap.Value
        ' Square feet per ton is taken from the first message entry and converted with
        ' Utils.SafeCInt before it is stored.
        rs.Fields("BaseSfTon").Value = Utils.SafeCInt(lsv.RayLblXAllU_Messages(0).Value)
        rs.Fields("MsrAvgCoolEff").Value = lsv.FltRALLU_ClEff.Value
        rs.Fields("MsrOverallCapacity").Value = lsv.FltRALLU_OverallCap.Value
        rs.Fields("MsrSfTon").Value = Utils.SafeCInt(lsv.RayLblRALLU_Messages(0).Value)
        rs.Update()
        rs.Close()

        'save the rest of the data to the result set
        For unitID = 0 To 14
            ' Existing (X) and replacement (R) equipment for the slot are built from the measure
            ' object's ID and the slot number. Only the existing side also receives Project.
            lsvXUnit = New EngageAPI.Measures.HVS_HEAir_XEquip(lsv.ID, unitID, Project)
            LsvRUnit = New EngageAPI.Measures.HVS_HEAir_REquip(lsv.ID, unitID)
            For Condition = 0 To 1
                ' A condition whose unit count is 0 is skipped, so no row is written for it and
                ' any row saved earlier for that slot and condition stays. For example, slot 3
                ' with 2 existing and 0 replacement units writes only its condition 0 row.
                If Condition = 0 And lsvXUnit.IntXUnit_Count.Value = 0 Then Continue For
                If Condition = 1 And LsvRUnit.IntRUnit_Count.Value = 0 Then Continue For
                rs.Open("SELECT * FROM " & _
                                        "EngageSplitPackageProperties" & _
                                        " WHERE ID=" & SPCMeasureID & _
                                        " AND Condition=" & CStr(Condition) & _
                                        " AND EquipmentID=" & CStr(unitID), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.AddNew()
                    rs.Fields("ID").Value = SPCMeasureID
                End If
                rs.Fields("Condition").Value = Condition
                rs.Fields("EquipmentID").Value = unitID
                If Condition = 0 Then
                    'base condition
                    rs.Fields("YearManufactured").Value = lsvXUnit.IntXRUnt_ManufacYr.Value
                    ' Every base row overwrites the module year fields. After the loop they
                    ' therefore hold the years of the highest-numbered slot with existing units:
                    ' slots 0 and 5 with units leave slot 5's years. If no slot has existing
                    ' units, the fields keep the 0 and False set by SaveEngageMeasure.
                    yrManufactured = lsvXUnit.IntXRUnt_ManufacYr.Value
                    rs.Fields("Overhauled").Value = lsvXUnit.IntXRUnt_Overhauled.Value
                    ' The Integer overhaul flag converts to Boolean, so any nonzero value counts
                    ' as overhauled.
                    bOverhauled = lsvXUnit.IntXRUnt_Overhauled.Value
                    rs.Fields("YearOverhauled").Value = lsvXUnit.IntXRUnt_OverhaulYr.Value
                    iYearRebuilt = lsvXUnit.IntXRUnt_OverhaulYr.Value
                    rs.Fields("CoolingCapacity").Value = lsvXUnit.FltXUnit_ClSize.Value
                    rs.Fields("NumberUnits").Value = lsvXUnit.IntXUnit_Count.Value
                    rs.Fields("UnitType").Value = lsvXUnit.LstXUnit_Type.Text
                    rs.Fields("CoolEff").Value = lsvXUnit.FltXUnit_ClEff.Value
                    rs.Fields("StaticPressure").Value = lsvXUnit.FltXUnit_FanStatic.Value
                    rs.Fields("SupplyFlow").Value = lsvXUnit.FltXUnit_FlowPerTon.Value

                Else
                    'measure condition
                    rs.Fields("CoolingCapacity").Value = LsvRUnit.FltRUnit_ClSize.Value
                    rs.Fields("NumberUnits").Value = LsvRUnit.IntRUnit_Count.Value
                    rs.Fields("UnitType").Value = LsvRUnit.LstRUnit_Type.Text
                    rs.Fields("CoolEff").Value = LsvRUnit.FltRUnit_ClEff.Value
                    rs.Fields("StaticPressure").Value = LsvRUnit.FltRUnit_FanStatic.Value
                    rs.Fields("SupplyFlow").Value = LsvRUnit.FltRUnit_FlowPerTon.Value
                End If
                rs.Update()
                rs.Close()
            Next
        Next
        rs = Nothing
        ' Runs after both loops, so the Measure row receives the years left by the last base slot
        ' written.
        UpdateMeasureYrBuilt(SPCMeasureID, yrManufactured, bOverhauled, iYearRebuilt)
    End Sub

    ''' <summary>
    ''' Sets YearBuilt on the Measure row whose ID is mid, and sets YearRebuilt only when oh is
    ''' True. A unit that was not overhauled therefore leaves any earlier YearRebuilt in place. When
    ''' no Measure row has that ID, nothing is written.
    ''' </summary>
    Private Sub UpdateMeasureYrBuilt(ByRef mid As Short, ByRef mYr As Integer, ByRef oh As Boolean, ByRef yo As Integer)
        Dim rs As Recordset

        rs = New Recordset
        rs.Open("SELECT * FROM Measure  WHERE ID=" & mid, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            rs.Fields("YearBuilt").Value = mYr
            If oh Then rs.Fields("YearRebuilt").Value = yo
            rs.Update()
            rs.Close()
        End If
    End Sub

    ' 2010
    Private Sub SaveHVACSP_HEAirHP(ByRef Project As BuildingProject)
        ' Heat pump form of the split save. It writes to the same two tables as the air
        ' conditioner save and also stores the average and per-unit heating efficiency.
        Dim Condition As Short
        Dim unitID As Short
        Dim lsv As EngageAPI.Measures.HVS_HEAirHP
        Dim res As CalcResults.CALC_RESULTS2
        Dim rs As Recordset
        Dim LsvRUnit As EngageAPI.Measures.HVS_HEAir_REquip
        Dim lsvXUnit As EngageAPI.Measures.HVS_HEAir_XEquip

        'get  the values to save
        res = New CalcResults.CALC_RESULTS2
        lsv = New EngageAPI.Measures.HVS_HEAirHP(Project)

        'open values into the result set
        rs = New Recordset
        rs.Open("SELECT * FROM EngageSplitPackageMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("AreaServed").Value = lsv.IntPkg_MeasureArea.Value
        rs.Fields("BaseAvgCoolEff").Value = lsv.FltXAllU_ClEff.Value
        rs.Fields("BaseAvgHeatEff").Value = lsv.FltXAllU_HtEff.Value
        rs.Fields("BaseOverallCapacity").Value = lsv.FltXAllU_OverallCap.Value
        rs.Fields("BaseSfTon").Value = Utils.SafeCInt(lsv.RayLblXAllU_Messages(0).Value)
        rs.Fields("MsrAvgCoolEff").Value = lsv.FltRALLU_ClEff.Value
        rs.Fields("MsrAvgHeatEff").Value = lsv.FltRALLU_HtEff.Value
        rs.Fields("MsrOverallCapacity").Value = lsv.FltRALLU_OverallCap.Value
        rs.Fields("MsrSfTon").Value = Utils.SafeCInt(lsv.RayLblRALLU_Messages(0).Value)
        rs.Update()
        rs.Close()

        'save the rest of the data to the result set
        For unitID = 0 To 14
            lsvXUnit = New EngageAPI.Measures.HVS_HEAir_XEquip(lsv.ID, unitID, Project)
            LsvRUnit = New EngageAPI.Measures.HVS_HEAir_REquip(lsv.ID, unitID)
            For Condition = 0 To 1
                If Condition = 0 And lsvXUnit.IntXUnit_Count.Value = 0 Then Continue For
                If Condition = 1 And LsvRUnit.IntRUnit_Count.Value = 0 Then Continue For
                rs.Open("SELECT * FROM " & _
                                        "EngageSplitPackageProperties" & _
                                        " WHERE ID=" & SPCMeasureID & _
                                        " AND Condition=" & CStr(Condition) & _
                                        " AND EquipmentID=" & CStr(unitID), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.AddNew()
                    rs.Fields("ID").Value = SPCMeasureID
                End If
                rs.Fields("Condition").Value = Condition
                rs.Fields("EquipmentID").Value = unitID
                If Condition = 0 Then
                    'base condition
                    rs.Fields("YearManufactured").Value = lsvXUnit.IntXRUnt_ManufacYr.Value
                    ' As in the air conditioner save, the last base slot with units decides the
                    ' years later sent to the Measure table and the results.
                    yrManufactured = lsvXUnit.IntXRUnt_ManufacYr.Value
                    rs.Fields("Overhauled").Value = lsvXUnit.IntXRUnt_Overhauled.Value
                    bOverhauled = lsvXUnit.IntXRUnt_Overhauled.Value
                    rs.Fields("YearOverhauled").Value = lsvXUnit.IntXRUnt_OverhaulYr.Value
                    iYearRebuilt = lsvXUnit.IntXRUnt_OverhaulYr.Value
                    rs.Fields("CoolingCapacity").Value = lsvXUnit.FltXUnit_ClSize.Value
                    rs.Fields("NumberUnits").Value = lsvXUnit.IntXUnit_Count.Value
                    rs.Fields("UnitType").Value = lsvXUnit.LstXUnit_Type.Text
                    rs.Fields("CoolEff").Value = lsvXUnit.FltXUnit_ClEff.Value
                    rs.Fields("HeatEff").Value = lsvXUnit.FltXUnit_HtEff.Value
                    rs.Fields("StaticPressure").Value = lsvXUnit.FltXUnit_FanStatic.Value
                    rs.Fields("SupplyFlow").Value = lsvXUnit.FltXUnit_FlowPerTon.Value

                Else
                    'measure condition
                    rs.Fields("CoolingCapacity").Value = LsvRUnit.FltRUnit_ClSize.Value
                    rs.Fields("NumberUnits").Value = LsvRUnit.IntRUnit_Count.Value
                    rs.Fields("UnitType").Value = LsvRUnit.LstRUnit_Type.Text
                    rs.Fields("CoolEff").Value = LsvRUnit.FltRUnit_ClEff.Value
                    rs.Fields("HeatEff").Value = LsvRUnit.FltRUnit_HtEff.Value
                    rs.Fields("StaticPressure").Value = LsvRUnit.FltRUnit_FanStatic.Value
                    rs.Fields("SupplyFlow").Value = LsvRUnit.FltRUnit_FlowPerTon.Value
                End If
                rs.Update()
                rs.Close()
            Next
        Next
        rs = Nothing
        UpdateMeasureYrBuilt(SPCMeasureID, yrManufactured, bOverhauled, iYearRebuilt)
    End Sub

    ' 2010
    Private Sub SaveHVACSP_HEAirWSHP(ByRef Project As BuildingProject)
        ' Water-source heat pump form of the split save. Besides the heat pump fields, the summary
        ' row stores loop flow and pump control text for base and measure.
        Dim Condition As Short
        Dim unitID As Short
        Dim lsv As EngageAPI.Measures.HVS_HEWSHP
        Dim res As CalcResults.CALC_RESULTS2
        Dim rs As Recordset
        Dim LsvRUnit As EngageAPI.Measures.HVS_HEAir_REquip
        Dim lsvXUnit As EngageAPI.Measures.HVS_HEAir_XEquip

        'get  the values to save
        res = New CalcResults.CALC_RESULTS2
        lsv = New EngageAPI.Measures.HVS_HEWSHP(Project)

        'open values into the result set
        rs = New Recordset
        rs.Open("SELECT * FROM EngageSplitPackageMeasure  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        rs.Fields("AreaServed").Value = lsv.IntPkg_MeasureArea.Value
        rs.Fields("BaseAvgCoolEff").Value = lsv.FltXAllU_ClEff.Value
        rs.Fields("BaseAvgHeatEff").Value = lsv.FltXAllU_HtEff.Value
        rs.Fields("BaseOverallCapacity").Value = lsv.FltXAllU_OverallCap.Value
        rs.Fields("BaseSfTon").Value = Utils.SafeCInt(lsv.RayLblXAllU_Messages(0).Value)
        ' Loop flow and pump control are stored as displayed list text.
        rs.Fields("BaseLoopFlow").Value = lsv.LstXWSHP_LoopFlow.Text
        rs.Fields("BasePumpControl").Value = lsv.LstXWSHP_PumpCtrl.Text
        rs.Fields("MsrAvgCoolEff").Value = lsv.FltRALLU_ClEff.Value
        rs.Fields("MsrAvgHeatEff").Value = lsv.FltRALLU_HtEff.Value
        rs.Fields("MsrOverallCapacity").Value = lsv.FltRALLU_OverallCap.Value
        rs.Fields("MsrSfTon").Value = Utils.SafeCInt(lsv.RayLblRALLU_Messages(0).Value)
        rs.Fields("MsrLoopFlow").Value = lsv.LstRWSHP_LoopFlow.Text
        rs.Fields("MsrPumpControl").Value = lsv.LstRWSHP_PumpCtrl.Text
        rs.Update()
        rs.Close()

        'save the rest of the data to the result set
        For unitID = 0 To 14
            lsvXUnit = New EngageAPI.Measures.HVS_HEAir_XEquip(lsv.ID, unitID, Project)
            LsvRUnit = New EngageAPI.Measures.HVS_HEAir_REquip(lsv.ID, unitID)
            For Condition = 0 To 1
                If Condition = 0 And lsvXUnit.IntXUnit_Count.Value = 0 Then Continue For
                If Condition = 1 And LsvRUnit.IntRUnit_Count.Value = 0 Then Continue For
                rs.Open("SELECT * FROM " & _
                                        "EngageSplitPackageProperties" & _
                                        " WHERE ID=" & SPCMeasureID & _
                                        " AND Condition=" & CStr(Condition) & _
                                        " AND EquipmentID=" & CStr(unitID), Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.AddNew()
                    rs.Fields("ID").Value = SPCMeasureID
                End If
                rs.Fields("Condition").Value = Condition
                rs.Fields("EquipmentID").Value = unitID
                If Condition = 0 Then
                    'base condition
                    rs.Fields("YearManufactured").Value = lsvXUnit.IntXRUnt_ManufacYr.Value
                    yrManufactured = lsvXUnit.IntXRUnt_ManufacYr.Value
                    rs.Fields("Overhauled").Value = lsvXUnit.IntXRUnt_Overhauled.Value
                    bOverhauled = lsvXUnit.IntXRUnt_Overhauled.Value
                    rs.Fields("YearOverhauled").Value = lsvXUnit.IntXRUnt_OverhaulYr.Value
                    iYearRebuilt = lsvXUnit.IntXRUnt_OverhaulYr.Value
                    rs.Fields("CoolingCapacity").Value = lsvXUnit.FltXUnit_ClSize.Value
                    rs.Fields("NumberUnits").Value = lsvXUnit.IntXUnit_Count.Value
                    rs.Fields("UnitType").Value = lsvXUnit.LstXUnit_Type.Text
                    rs.Fields("CoolEff").Value = lsvXUnit.FltXUnit_ClEff.Value
                    rs.Fields("HeatEff").Value = lsvXUnit.FltXUnit_HtEff.Value
                    rs.Fields("StaticPressure").Value = lsvXUnit.FltXUnit_FanStatic.Value
                    rs.Fields("SupplyFlow").Value = lsvXUnit.FltXUnit_FlowPerTon.Value

                Else
                    'measure condition
                    rs.Fields("CoolingCapacity").Value = LsvRUnit.FltRUnit_ClSize.Value
                    rs.Fields("NumberUnits").Value = LsvRUnit.IntRUnit_Count.Value
                    rs.Fields("UnitType").Value = LsvRUnit.LstRUnit_Type.Text
                    rs.Fields("CoolEff").Value = LsvRUnit.FltRUnit_ClEff.Value
                    rs.Fields("HeatEff").Value = LsvRUnit.FltRUnit_HtEff.Value
                    rs.Fields("StaticPressure").Value = LsvRUnit.FltRUnit_FanStatic.Value
                    rs.Fields("SupplyFlow").Value = LsvRUnit.FltRUnit_FlowPerTon.Value
                End If
                rs.Update()
                rs.Close()
            Next
        Next
        rs = Nothing
        UpdateMeasureYrBuilt(SPCMeasureID, yrManufactured, bOverhauled, iYearRebuilt)
    End Sub

    ' **************************
    ' 123123
    Private Sub SaveBDE_CoolRoof(ByRef Project As BuildingProject)
        ' Saves the cool roof measure as a single EngageCoolRoof row. The row holds the roof area
        ' and the color, absorptance, reflectance and emittance for the existing, program and
        ' proposed roofs. No property rows or year fields are involved.
        Dim res As CalcResults.CALC_RESULTS2
        Dim lsv As EngageAPI.Measures.BDE_CoolRoof
        Dim rs As Recordset

        res = New CalcResults.CALC_RESULTS2
        lsv = New EngageAPI.Measures.BDE_CoolRoof(Project)

        'open values into the result set
        rs = New Recordset
        rs.Open("SELECT * FROM EngageCoolRoof  WHERE ID=" & SPCMeasureID, Working2012, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = SPCMeasureID
        End If
        ' The area is stored after an Integer conversion through Utils.SafeCInt.
        rs.Fields("CoolRoofArea").Value = Utils.SafeCInt(lsv.FltRoofArea.Value)
        rs.Fields("ExistingRoofColor").Value = Utils.SafeCStr(lsv.ExistingRoofColor.SelectedItem.sValue)
        rs.Fields("ExistingRoofAbsorptance").Value = Utils.SafeCDbl(lsv.ExistingAbsorptance.Value)
        ' Reflectance is not read from the object; it is the absolute value of 1 minus
        ' absorptance. An absorptance of 0.3 gives 0.7, and 1.2 gives 0.2 rather than a negative
        ' number.
        rs.Fields("ExistingRoofReflectance").Value = Utils.SafeCDbl(Math.Abs(1 - Utils.SafeCDbl(lsv.ExistingAbsorptance.Value)))
        rs.Fields("ExistingRoofEmittance").Value = Utils.SafeCDbl(lsv.ExistingEmittance.Value)
        rs.Fields("ProgramRoofColor").Value = Utils.SafeCStr(lsv.StrRoofColorProgram.Text)
        rs.Fields("ProgramRoofAbsorptance").Value = Utils.SafeCDbl(lsv.ProgramAbsorptance.Value)
        rs.Fields("ProgramRoofReflectance").Value = Utils.SafeCDbl(Math.Abs(1 - Utils.SafeCDbl(lsv.ProgramAbsorptance.Value)))
        rs.Fields("ProgramRoofEmittance").Value = Utils.SafeCDbl(lsv.ProgramEmittance.Value)
        rs.Fields("ProposedRoofColor").Value = Utils.SafeCStr(lsv.ProposedRoofColor.SelectedItem.sValue)
        rs.Fields("ProposedRoofAbsorptance").Value = Utils.SafeCDbl(lsv.ProposedAbsorptance.Value)
        rs.Fields("ProposedRoofReflectance").Value = Utils.SafeCDbl(Math.Abs(1 - Utils.SafeCDbl(lsv.ProposedAbsorptance.Value)))
        rs.Fields("ProposedRoofEmittance").Value = Utils.SafeCDbl(lsv.ProposedEmittance.Value)
        rs.Update()
        rs.Close()

        rs = Nothing

    End Sub

    ''' <summary>
    ''' Deletes the rows saved for the current measure. Specifications, seasons and operations go
    ''' for every type, then the type's own tables as chosen by the dispatch. The three split-system
    ''' types share DeleteHVACSP_HEAir because they share tables. Nothing here deletes the
    ''' EngageMeasure row holding the project bytes.
    ''' </summary>
    Public Sub DeletePrototype()
        Dim MType As GlobalVars.MeasureType

        MType = DatabaseFuncs.LookupMeasureType(SPCMeasureID)

        ' delete the specs, seasons, and ops
        DeleteBuildingSpecifications()
        DeleteBuildingSeasons()
        DeleteBuildingOperations()

        Select Case MType
            Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE
                DeleteHVACM_VSDTowerFans()

            Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE_ENGAGE
                DeleteHVACM_AirSideEcon()

            Case GlobalVars.MeasureType.TYPE_HVAC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE
                DeleteHVAC_HEChillers()

            Case GlobalVars.MeasureType.TYPE_VAV_RETROFIT_ENGAGE
                DeleteHVACM_VAVRetrofit()

            Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE
                DeleteLSHGCWindows()

            Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE
                DeleteHVACSP_HEAir()

            Case GlobalVars.MeasureType.TYPE_COOLROOF_ENGAGE
                DeleteBDE_CoolRoof()

        End Select

    End Sub

    Private Sub DeleteBuildingSpecifications()
        Dim sSQL As String

        ' Deletes run through WorkingDatabase.Execute, while the saves open recordsets on
        ' Working2012. A delete with no matching rows has no effect.
        sSQL = "DELETE FROM EngageSpecifications WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteBuildingSeasons()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageBuildingSeasons WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteBuildingOperations()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageBuildingOperations WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteLSHGCWindows()
        Dim sSQL As String

        ' The measure row and then all its property rows are removed by ID alone, so every
        ' condition and type row for the measure goes.
        sSQL = "DELETE FROM EngageLowSHGCWindowsMeasure WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE FROM EngageLowSHGCWindowsProperties WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteHVAC_HEChillers()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageHVACMeasure WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE FROM EngageHVACProperties WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteHVACM_AirSideEcon()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageEconoCycleMeasure WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE FROM EngageEconoCycleDetail WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteHVACM_VAVRetrofit()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageVavRetrofitMeasure WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE FROM EngageVavRetrofitProperties WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteHVACM_VSDTowerFans()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageVSDTowerFansMeasure WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE FROM EngageVSDTowerFansProperties WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteHVACSP_HEAir()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageSplitPackageMeasure WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
        sSQL = "DELETE FROM EngageSplitPackageProperties WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    Private Sub DeleteBDE_CoolRoof()
        Dim sSQL As String

        sSQL = "DELETE FROM EngageCoolRoof WHERE ID=" & SPCMeasureID
        WorkingDatabase.Execute(sSQL)
    End Sub

    ''' <summary>
    ''' Returns the ProgramVersion setting, or the built-in name when the setting is empty.
    ''' ProjectPath uses this value to name the projects folder.
    ''' </summary>
    Public ReadOnly Property ProgramVersion() As String
        Get
            Dim strProgVersion As String

            strProgVersion = My.MySettings.Default.ProgramVersion
            ' Comparing with vbNullString is true for both Nothing and an empty string, so either
            ' one falls back to the built-in name.
            If strProgVersion = vbNullString Then
                strProgVersion = "Engage-SPC 2008"
            End If

            Return strProgVersion
        End Get
    End Property

    ''' <summary>
    ''' Builds the projects root from the ProjectPath setting, or GlobalVars.sDocDir when that is
    ''' empty, followed by a folder named after ProgramVersion plus " Projects". With both settings
    ''' empty this is sDocDir\Engage-SPC 2008 Projects. The project folder and .spc08 path in this
    ''' module are built from it.
    ''' </summary>
    Public ReadOnly Property ProjectPath() As String
        Get
            Dim strProjPath As String

            strProjPath = My.MySettings.Default.ProjectPath
            If strProjPath = vbNullString Then
                strProjPath = GlobalVars.sDocDir
            End If
            strProjPath = strProjPath & "\" & ProgramVersion & " Projects"
            Return strProjPath
        End Get
    End Property

    ''' <summary>
    ''' Gives the project a fresh folder under ProjectPath by first deleting any existing folder
    ''' with all its contents. A failed delete is ignored; Create then returns without error on the
    ''' folder that still exists, so its old files remain. The result is True whenever Create does
    ''' not throw.
    ''' </summary>
    Public Function CreateProjectDirectory(ByRef ProjectName As String) As Boolean
        Dim di As System.IO.DirectoryInfo

        di = New System.IO.DirectoryInfo(ProjectPath & "\" & ProjectName)
        If di.Exists Then
            Try
                di.Delete(True)
            Catch ex As Exception

            End Try
        End If
        di.Create()
        Return True
    End Function

    ''' <summary>
    ''' Turns numeric month-and-day text into date text with the fixed year from the format pattern.
    ''' Empty input returns an empty string. Other input goes through CInt, so text that is not a
    ''' whole number throws to the caller.
    ''' </summary>
    Private Function FormatDate(ByVal dt As String) As String
        Dim lenDate As Integer

        lenDate = Len(dt)
        If lenDate = 0 Then
            FormatDate = ""
        Else
            ' The four digit placeholders take the number from the right: 1225 becomes 12/25, and
            ' 315 is padded by the leading 0 placeholder to 03/15, each followed by the pattern's
            ' year.
            FormatDate = Format(CInt(dt), "0#/##/1991")
        End If
    End Function

    ''' <summary>
    ''' Exposes SPCMeasID as a Short. Setting it picks which measure every save, write and delete in
    ''' this module works on.
    ''' </summary>
    Public Property SPCMeasureID() As Short
        Get
            SPCMeasureID = SPCMeasID
        End Get
        Set(ByVal Value As Short)
            SPCMeasID = Value
        End Set
    End Property


End Module
