Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module DatabaseFuncs


    ''' <summary>
    ''' All IDs in these measure routines are Short, so a measure or detail key above 32767 cannot
    ''' be passed or held.
    ''' </summary>
    Sub CopyMMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed motors,
        'including data about both the existing and proposed motor details
        Dim i, iDetailIDE, iDetailIDP, iMeasureID As Short
        Dim S, sTable, sField, sWhere As String

        'copy master record
        S = "MotorMeasure"
        ' The detail keys below are read from SrcDB, so the master row must still exist in the
        ' source. DetailIDE and DetailIDP name two separate MotorDetails rows, one for the
        ' existing motor and one for the proposed motor. Both go to the same table.
        CopyTableData(S, iID, DestDB, SrcDB)

        'lookup subordinate detail record key -- existing
        S = "DetailIDE"
        sTable = "MotorMeasure"
        sWhere = "ID=" & CStr(iID)
        iDetailIDE = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy detail record
        S = "MotorDetails"
        CopyTableData(S, iDetailIDE, DestDB, SrcDB)

        'lookup subordinate detail record key -- proposed
        S = "DetailIDP"
        sTable = "MotorMeasure"
        sWhere = "ID=" & CStr(iID)
        iDetailIDP = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy detail record
        S = "MotorDetails"
        CopyTableData(S, iDetailIDP, DestDB, SrcDB)

        'lookup subordinate field measurement record key
        S = "MeasurementID"
        sTable = "MotorMeasure"
        sWhere = "ID=" & CStr(iID)
        iMeasureID = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy field measurement record
        S = "MotorFieldMeasurement"
        CopyTableData(S, iMeasureID, DestDB, SrcDB)

    End Sub

    Sub CopyPVSDMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed PVSD
        Dim iDetailID, iMeasureID, iOpPercentageIDE, iOpPercentageIDP As Short
        Dim S, sTable, sField, sWhere As String

        'copy master record
        S = "PVSDMeasure"
        ' PVSD detail uses the MotorDetails and MotorFieldMeasurement tables shared with motor
        ' measures.
        CopyTableData(S, iID, DestDB, SrcDB)

        'lookup subordinate detail record key
        S = "DetailID"
        sTable = "PVSDMeasure"
        sWhere = "ID=" & CStr(iID)
        iDetailID = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy detail record
        S = "MotorDetails"
        CopyTableData(S, iDetailID, DestDB, SrcDB)

        'lookup subordinate field measurement record key
        S = "MeasurementID"
        sTable = "PVSDMeasure"
        sWhere = "ID=" & CStr(iID)
        iMeasureID = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy field measurement record
        S = "MotorFieldMeasurement"
        CopyTableData(S, iMeasureID, DestDB, SrcDB)

        'lookup subordinate detail record key
        S = "OpPercentageIDE"
        sTable = "PVSDMeasure"
        sWhere = "ID=" & CStr(iID)
        iOpPercentageIDE = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy detail record
        S = "OperatingPercentages"
        ' OperatingPercentages is copied twice, once under the existing key and once under the
        ' proposed key.
        CopyTableData(S, iOpPercentageIDE, DestDB, SrcDB)

        'lookup subordinate detail record key
        S = "OpPercentageIDP"
        sTable = "PVSDMeasure"
        sWhere = "ID=" & CStr(iID)
        iOpPercentageIDP = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy detail record
        S = "OperatingPercentages"
        CopyTableData(S, iOpPercentageIDP, DestDB, SrcDB)

    End Sub

    Sub CopyBMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed high efficiency
        'boiler-type measures based on project year.  2002 and below is BoilerMeasure, 2003 and up is
        'wrapped into BoilerDetail queries
        Dim i, iDetailID, iDetailIDE, iDetailIDP As Short
        Dim S, sTable, sField, sWhere As String

        ' iProjectYear is module state and must already hold the project's year. Up to 2002 the
        ' BoilerMeasure row points to separate existing and proposed BoilerDetail rows. From 2003
        ' on the BoilerDetail row is copied under the measure's own ID, and no BoilerMeasure row
        ' is copied.
        If iProjectYear <= 2002 Then
            'copy master record
            S = "BoilerMeasure"
            CopyTableData(S, iID, DestDB, SrcDB)

            'lookup subordinate detail record key
            S = "ExistingBoiler"
            sTable = "BoilerMeasure"
            sWhere = "ID=" & CStr(iID)
            iDetailIDE = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)
            'copy detail record
            sTable = "BoilerDetail"
            CopyTableData(sTable, iDetailIDE, DestDB, SrcDB)
            'lookup subordinate detail record key
            S = "ProposedBoiler"
            sTable = "BoilerMeasure"
            sWhere = "ID=" & CStr(iID)
            iDetailIDP = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)
            'copy detail record
            sTable = "BoilerDetail"
            CopyTableData(sTable, iDetailIDP, DestDB, SrcDB)
        Else
            'copy detail record
            sTable = "BoilerDetail"
            CopyTableData(sTable, iID, DestDB, SrcDB)
        End If

    End Sub

    Sub CopyHVACMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed high efficiency
        'HVAC-type measures
        Dim i, iDetailID, iDetailIDE As Short
        Dim S, sTable, sField, sWhere As String

        'copy master record
        S = "HVACMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)

        'lookup subordinate detail record key
        S = "HVACDetail"
        sTable = "HVACMeasure"
        sWhere = "ID=" & CStr(iID)
        iDetailID = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)

        'copy PROPOSED detail record
        sTable = "HVACDetail"
        CopyTableData(sTable, iDetailID, DestDB, SrcDB)

        'copy EXISTING detail record
        If iProjectYear >= 2005 Then
            S = "HVACDetailExist"
            sTable = "HVACMeasure"
            sWhere = "ID=" & CStr(iID)
            iDetailIDE = LookupIntegerField(S, sTable, sWhere, -1, SrcDB)
            If iDetailIDE > 0 Then
                sTable = "HVACDetail"
                CopyTableData(sTable, iDetailIDE, DestDB, SrcDB)
            End If
        End If

    End Sub

    Sub CopyCSMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed calculated savings
        'measures -- these do NOT have related MeasureDemand records
        Dim S As String

        'copy master record
        S = "CalcMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)

        'copy related detail record
        S = "CalcDetail"
        ' CalcDetail rows share the CalcMeasure ID and go through CopyLITableData rather than
        ' CopyTableData.
        CopyLITableData(S, iID, DestDB, SrcDB)

    End Sub

    Sub CopyGSMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed general
        'service measures -- these do NOT have related MeasureDemand or subordinate
        'records
        Dim S As String

        'copy master record
        S = "GeneralMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)

    End Sub

    Sub CopyMTMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed market transformation
        'measures -- these do NOT have related MeasureDemand or subordinate
        'records
        Dim S As String

        'copy master record
        S = "MarketTransformationMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)

    End Sub

    Sub CopyEconoMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed
        'economizer measures
        'copy master record
        CopyHVACMeasureData(iID, DestDB, SrcDB)

    End Sub

    Sub CopyCoolRoofMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed
        'cool roof measures -- these do NOT have related MeasureDemand or subordinate
        'records
        Dim S As String

        'copy master record
        S = "CoolRoofMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)

    End Sub

    Sub CopyEngageMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        'this routine copies all related information about proposed ENGAGE measures
        'they have not MeasureDemand records
        Dim S As String

        'copy master record
        S = "EngageMeasure"
        ' Every ENGAGE table is keyed by the same measure ID. The Properties and Detail tables and
        ' EngageBuildingOperations go through CopyLITableData.
        CopyTableData(S, iID, DestDB, SrcDB)
        'copy additional tables associated with ENGAGE measures
        S = "EngageSpecifications"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageBuildingSeasons"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageBuildingOperations"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageLowSHGCWindowsMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageLowSHGCWindowsProperties"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageHVACMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageHVACProperties"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageEconoCycleMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageEconoCycleDetail"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageVavRetrofitMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageVavRetrofitProperties"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageVSDTowerFansMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageVSDTowerFansProperties"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageSplitPackageMeasure"
        CopyTableData(S, iID, DestDB, SrcDB)
        S = "EngageSplitPackageProperties"
        CopyLITableData(S, iID, DestDB, SrcDB)
        S = "EngageCoolRoof"
        CopyTableData(S, iID, DestDB, SrcDB)

    End Sub

    Private Sub CopyToWorkingNewPct(ByRef Percent As Short, Optional ByRef Frm As Form = Nothing)

        Dim imgPercent As System.Windows.Forms.Control
        Dim lblPercent As System.Windows.Forms.Control

        If Frm Is Nothing Then
            With frmImport.DefInstance
                ' The bar is two pixels per percent, so 100% gives a width of 200. DoEvents lets
                ' the form repaint during the long copy, and it also lets any other queued UI
                ' events run mid-copy.
                .imgPercent.Width = Percent * 2
                .lblPercent.Text = CStr(Percent) & "%"
                System.Windows.Forms.Application.DoEvents()
            End With
        Else
            ' Controls are found by name, so any form passed in must carry controls with these
            ' names.
            imgPercent = GetControlByName(Frm, "imgPercent")
            lblPercent = GetControlByName(Frm, "lblpercent")
            With Frm
                imgPercent.Width = Percent * 2
                lblPercent.Text = CStr(Percent) & "%"
            End With
            System.Windows.Forms.Application.DoEvents()
        End If

    End Sub
    ''' <summary>
    ''' The progress bar is moved through fixed steps from 0 to 100 as each group of tables is
    ''' copied.
    ''' </summary>
    Sub CopyToWorkingDB(ByRef sProject As String, Optional ByRef Frm As Form = Nothing)

        'this routine copies the currently selected project along with all data related to
        'that project, including related records from many other tables.
        Dim i, iProject, iPayee, iSponsor As Short
        Dim S, sTable, sField, sWhere As String

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'do the import.  first establish the new project index
        CopyToWorkingNewPct(0, Frm)
        iProject = LookupProjectID(sProject)
        iSponsor = LookupProjSponsorID(sProject)
        'get payee ID
        sTable = "PayeeID"
        sField = "Project"
        ' Single quotes are doubled for the SQL literal, so a name A'B becomes Name='A''B'.
        sWhere = "Name='" & Replace(sProject, "'", "''") & "'"
        iPayee = LookupIntegerField(sTable, sField, sWhere, -1, FinalDatabase)

        'copy master project record
        sField = "Project"
        ' Every copy helper takes the destination first and the source second. Here rows flow from
        ' FinalDatabase into WorkingDatabase, the reverse of CopyFromWorkingDB.
        CopyTableData(sField, iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(5, Frm)

        'copy sponsor record
        sField = "Sponsor"
        CopyTableData(sField, iSponsor, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(10, Frm)

        'copy customer project ties
        sField = "ProjectCustomer"
        CopyLinkTables(sField, iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(15, Frm)

        'copy site project ties
        sField = "ProjectSite"
        CopyLinkTables(sField, iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(20, Frm)

        'copy measure project ties
        sField = "ProjectMeasure"
        CopyLinkTables(sField, iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(25, Frm)

        'copy customer & site tables
        CopyCustomerTable(iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(30, Frm)
        CopySiteTable(iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(35, Frm)

        'copy subordinate Meter records
        sTable = "Site"
        sField = "ID"
        S = "Meter"
        sWhere = "SiteID"
        ' Meter rows hang off Site through SiteID, so this call stays after the site copy.
        CopySubordinateData(sTable, sField, S, sWhere, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(40, Frm)

        'copy subordinate SiteEnergyUse records
        sWhere = "Site"
        sTable = "ID"
        sField = "SiteEnergyUse"
        S = "SiteID"
        ' The variables are reused in different roles, so only argument position counts here:
        ' parent table "Site", parent key "ID", child table "SiteEnergyUse", child link field
        ' "SiteID". This is the same shape as the Meter call above.
        CopySubordinateData(sWhere, sTable, sField, S, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(45, Frm)

        'copy ThirdPartyPayee record
        sWhere = "ThirdPartyPayee"
        CopyTableData(sWhere, iPayee, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(50, Frm)

        'copy all measure related records
        CopyMeasureTable(iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(60, Frm)

        'copy subordinate Measure INSTALL REPORT records
        sWhere = "InstallReport"
        ' InstallReport and Year1Report are copied under the project ID itself, not under a
        ' looked-up key.
        CopyTableData(sWhere, iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(70, Frm)
        sWhere = "Measure"
        sTable = "ID"
        sField = "InstallMeasure"
        S = "ID"
        ' InstallMeasure rows are reached through Measure.ID, so this call stays after the measure
        ' copy. The same holds for Year1Measure and MeasureDemand below.
        CopySubordinateData(sWhere, sTable, sField, S, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(80, Frm)

        'copy subordinate Measure YEAR 1 REPORT records
        sWhere = "Year1Report"
        CopyTableData(sWhere, iProject, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(90, Frm)
        sWhere = "Measure"
        sTable = "ID"
        sField = "Year1Measure"
        S = "ID"
        CopySubordinateData(sWhere, sTable, sField, S, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(95, Frm)

        'copy subordinate Measure MEASURE DEMAND records
        sWhere = "Measure"
        sTable = "ID"
        sField = "MeasureDemand"
        S = "ID"
        CopySubordinateData(sWhere, sTable, sField, S, WorkingDatabase, FinalDatabase)
        CopyToWorkingNewPct(100, Frm)

        'the database has been modified.
        bModified = False

    End Sub

    Sub CopyFromWorkingDB(Optional ByRef DestDatabase As ADODB.Connection = Nothing)

        'this routine copies all data in the temp database to the final project
        'database
        Dim S, sTable, sField, sWhere As String
        Dim iProject, iPayee, iSponsor As Short
        Dim team As ADODB.Recordset

        'copy all data in working database to final database
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'get the values for the importing project to be exported
        With WorkingDatabase
            S = "SELECT ID, SponsorID, PayeeID FROM Project"
            team = .Execute(S)
        End With

        'get key values
        If team.EOF Then
            team.Close()
            Exit Sub
        End If
        ' The working database is expected to hold a single project, and only the first Project
        ' row is read. Each key must fit in a Short, so an ID above 32767 or a null SponsorID or
        ' PayeeID raises an error here and nothing is copied.
        iProject = CType(team("ID").Value, Short)
        iSponsor = CType(team("SponsorID").Value, Short)
        iPayee = CType(team("PayeeID").Value, Short)

        team.Close()

        'copy from appropriate database to appropriate database
        If DestDatabase Is Nothing Then

            'copy master project record
            sField = "Project"
            CopyTableData(sField, iProject, FinalDatabase, WorkingDatabase)

            'copy sponsor record
            sField = "Sponsor"
            CopyTableData(sField, iSponsor, FinalDatabase, WorkingDatabase)

            'copy ThirdPartyPayee record
            sWhere = "ThirdPartyPayee"
            CopyTableData(sWhere, iPayee, FinalDatabase, WorkingDatabase)

            'copy customer project ties
            sField = "ProjectCustomer"
            CopyLinkTables(sField, iProject, FinalDatabase, WorkingDatabase)

            'copy site project ties
            sField = "ProjectSite"
            CopyLinkTables(sField, iProject, FinalDatabase, WorkingDatabase)

            'copy measure project ties
            sField = "ProjectMeasure"
            CopyLinkTables(sField, iProject, FinalDatabase, WorkingDatabase)

            'copy customer & site tables
            CopyCustomerTable(iProject, FinalDatabase, WorkingDatabase)
            CopySiteTable(iProject, FinalDatabase, WorkingDatabase)

            'copy subordinate Meter records
            sTable = "Site"
            sField = "ID"
            S = "Meter"
            sWhere = "SiteID"
            CopySubordinateData(sTable, sField, S, sWhere, FinalDatabase, WorkingDatabase)

            'copy subordinate SiteEnergyUse records
            sWhere = "Site"
            sTable = "ID"
            sField = "SiteEnergyUse"
            S = "SiteID"
            CopySubordinateData(sWhere, sTable, sField, S, FinalDatabase, WorkingDatabase)


            'copy all measure related records
            CopyMeasureTable(iProject, FinalDatabase, WorkingDatabase)

            'copy subordinate Measure INSTALL REPORT records
            sWhere = "InstallReport"
            CopyTableData(sWhere, iProject, FinalDatabase, WorkingDatabase)
            sWhere = "Measure"
            sTable = "ID"
            sField = "InstallMeasure"
            S = "ID"
            CopySubordinateData(sWhere, sTable, sField, S, FinalDatabase, WorkingDatabase)

            'copy subordinate Measure YEAR 1 REPORT records
            sWhere = "Year1Report"
            CopyTableData(sWhere, iProject, FinalDatabase, WorkingDatabase)
            sWhere = "Measure"
            sTable = "ID"
            sField = "Year1Measure"
            S = "ID"
            CopySubordinateData(sWhere, sTable, sField, S, FinalDatabase, WorkingDatabase)

            'copy subordinate Measure MEASURE DEMAND records
            sWhere = "Measure"
            sTable = "ID"
            sField = "MeasureDemand"
            S = "ID"
            CopySubordinateData(sWhere, sTable, sField, S, FinalDatabase, WorkingDatabase)

            'the database has been modified.
            bModified = False

        Else

            'copy master project record
            sWhere = "Project"
            CopyTableData(sWhere, iProject, DestDatabase, WorkingDatabase)

            'copy sponsor record
            sWhere = "Sponsor"
            CopyTableData(sWhere, iSponsor, DestDatabase, WorkingDatabase)

            'copy ThirdPartyPayee record
            sWhere = "ThirdPartyPayee"
            CopyTableData(sWhere, iPayee, DestDatabase, WorkingDatabase)

            'copy customer project ties
            sWhere = "ProjectCustomer"
            CopyLinkTables(sWhere, iProject, DestDatabase, WorkingDatabase)

            'copy site project ties
            sWhere = "ProjectSite"
            CopyLinkTables(sWhere, iProject, DestDatabase, WorkingDatabase)

            'copy measure project ties
            sWhere = "ProjectMeasure"
            CopyLinkTables(sWhere, iProject, DestDatabase, WorkingDatabase)

            'copy customer & site tables
            CopyCustomerTable(iProject, DestDatabase, WorkingDatabase)
            CopySiteTable(iProject, DestDatabase, WorkingDatabase)

            'copy subordinate Meter records
            sWhere = "Site"
            sTable = "ID"
            sField = "Meter"
            S = "SiteID"
            CopySubordinateData(sWhere, sTable, sField, S, DestDatabase, WorkingDatabase)

            'copy subordinate SiteEnergyUse records
            sWhere = "Site"
            sTable = "ID"
            sField = "SiteEnergyUse"
            S = "SiteID"
            CopySubordinateData(sWhere, sTable, sField, S, DestDatabase, WorkingDatabase)

            'copy all measure related records
            CopyMeasureTable(iProject, DestDatabase, WorkingDatabase)

            'copy subordinate Measure INSTALL REPORT records
            sWhere = "InstallReport"
            CopyTableData(sWhere, iProject, DestDatabase, WorkingDatabase)
            sWhere = "Measure"
            sTable = "ID"
            sField = "InstallMeasure"
            S = "ID"
            CopySubordinateData(sWhere, sTable, sField, S, DestDatabase, WorkingDatabase)

            'copy subordinate Measure YEAR 1 REPORT records
            sWhere = "Year1Report"
            CopyTableData(sWhere, iProject, DestDatabase, WorkingDatabase)
            sWhere = "Measure"
            sTable = "ID"
            sField = "Year1Measure"
            S = "ID"
            CopySubordinateData(sWhere, sTable, sField, S, DestDatabase, WorkingDatabase)

            'copy subordinate Measure MEASURE DEMAND records
            sWhere = "Measure"
            sTable = "ID"
            sField = "MeasureDemand"
            S = "ID"
            CopySubordinateData(sWhere, sTable, sField, S, DestDatabase, WorkingDatabase)

        End If

    End Sub

    'this code removes a measure record from the found project
    Sub ClearMeasureRecord(ByRef iMeasID As Short)

        Dim SQLstring As String

        ' Call SQL deleted statement
        SQLstring = "DELETE * FROM Measure WHERE ID = " & CStr(iMeasID)
        With FinalDatabase
            ' Only the Measure row is removed from FinalDatabase. Its ProjectMeasure tie and its
            ' detail rows are not touched here. DELETE * is Jet/Access SQL syntax.
            .Execute(SQLstring)
        End With

    End Sub

    'this code removes a measure record from the Unnamed Calc Measured project
    Sub ClearUnnameCalcMeasureRecord()

        Dim SQLstring As String

        ' Call SQL deleted statement
        SQLstring = "DELETE m.*, pm.* FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & CStr(0) & " AND (m.Name IS NULL OR m.Name = '')"

        With FinalDatabase
            .Execute(SQLstring)
        End With

    End Sub


End Module
