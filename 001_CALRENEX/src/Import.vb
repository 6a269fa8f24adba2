' Copies one project and the records that hang off it from an import ADO connection to an export
' connection, giving copied rows new IDs above each export table's current maximum and rewriting
' the foreign keys that point at them. DoImport runs the steps in a fixed order over the
' module-level iID and sName. initImport resets them, ImpLoadAllIDs collects every old ID the
' project reaches, ImpCreateNewBldgIds and ImpCreateNewIds pair each with a new ID, CheckValidity
' asks the user to settle name clashes, and ImpSaveProject copies rows and swaps old IDs for new
' ones. Each step reads pairs the earlier ones filled, so that order must be kept; in copy-only
' mode the ID creation and name check are skipped and rows keep their import IDs. ImportMeasure is
' a separate path that copies one measure and its dependent rows according to its calculation
' method and measure type.
Option Strict Off
Option Explicit On
Module Import
    
    ''' <summary>
    ''' Holds, for every kind of record an import touches, the pairing of its ID in the import
    ''' database with the ID it will get in the export database. Scalar members cover the single
    ''' project, sponsor and payee; array members cover records that can appear many times, filled
    ''' by ImpLoadIDs or ImpLoadIDsMulti and numbered by getNewIDMulti or ImpCreateNewBldgIds.
    ''' </summary>
    Private Structure ImportIDs
        ''' <summary>
        ''' Old is set by initImport from the ID given to DoImport; New_Renamed is filled by
        ''' ImpCreateNewIds, and CheckValidity refuses the import while it is still 0.
        ''' </summary>
        Dim Project As idSet
        ''' <summary>
        ''' Measure IDs listed in ProjectMeasure for the project; most ImpLoadIDsMulti lookups and
        ''' most per-measure copies in ImpSaveProject are driven off this array, so it must be
        ''' loaded first.
        ''' </summary>
        Dim Measure() As idSet
        Dim Customer() As idSet
        Dim Sponsor As idSet
        Dim ThirdPartyPayee As idSet
        Dim Site() As idSet
        Dim BuildingDetail() As idSet
        ''' <summary>
        ''' Building type IDs read from the BuildingDetail rows; only entries whose Old is above 17
        ''' are given a new ID, the rest keep New_Renamed at 0 and are not renumbered or copied.
        ''' </summary>
        Dim BldgType() As idSet
        ''' <summary>
        ''' Schedule IDs read from the StartStopTimes field of each loaded building; ImpSaveProject
        ''' remaps each building's StartStopTimes field through this array.
        ''' </summary>
        Dim StartStopTimes() As idSet
        Dim HoursPerMonth() As idSet
        ''' <summary>
        ''' Gathers motor detail IDs from MotorMeasure DetailIDE and DetailIDP, PVSDMeasure DetailID
        ''' and VSDMeasure MotorDetail, with duplicates removed, so a detail row referenced from
        ''' several places is copied once.
        ''' </summary>
        Dim MotorDetails() As idSet
        Dim MotorFieldMeasurement() As idSet
        Dim OperatingPercentages() As idSet
        Dim BoilerDetail() As idSet
        Dim HVACDetail() As idSet
        Dim EconoCycleDetail() As idSet
    End Structure
    
    Private Structure ImportNames
        Dim Project As String
        Dim Sponsor As String
        ''' <summary>
        ''' Parallel to iID.BldgType: entry i holds the name for building type i, which is why
        ''' ImpCreateNewBldgIds and CheckNameValidity size it to the same upper bound.
        ''' </summary>
        Dim Buildings() As String
    End Structure
    
    ''' <summary>
    ''' One old/new ID pair. A zero Old marks an unused slot: loaders leave a single zero slot when
    ''' nothing was found, and the copy and relation routines skip Old values of 0 or below.
    ''' </summary>
    Private Structure idSet
        Dim Old As Integer
        ''' <summary>
        ''' The ID in the export database; 0 means none was assigned, in which case ImpCopyTable and
        ''' ImpCreatePrjRelTbl keep the old ID, as happens throughout a copy-only import.
        ''' </summary>
        Dim New_Renamed As Integer
    End Structure

    ''' <summary>
    ''' Module-wide ID map shared by every step of DoImport; initImport resets only its scalar
    ''' members, and the array members are replaced by the loaders on each run.
    ''' </summary>
    Private iID As ImportIDs
    ''' <summary>
    ''' Module-wide names for the current import, read by ImpSaveProject when it copies the Project,
    ''' Sponsor and BuildingDef rows. CheckNameValid declares a local of the same name that hides
    ''' this field inside it.
    ''' </summary>
    Private sName As ImportNames
    ''' <summary>
    ''' Form whose progress controls NewPercent updates when no form is passed; DoImport sets it on
    ''' entry and clears it after the save.
    ''' </summary>
    Private fForm As System.Windows.Forms.Form
    
    '    Create a new ID for each incoming ID.

    '    Do not create IDs for these tables:
    '    DoorMaterial
    '    LightingDef
    '    LightingMeasureDef
    '    MaterialProperties
    '    MotorDetails
    '    MotorProdDef
    '    WindowFrameMaterial
    '    WindowMaterial

    '    Change to the new StartStopTimes ID for this part (Measure alone does not have one):
    '    BuildingDetail.StartStopTimes
    '    ProjectMonthlyUse.StartStopTimes      'ProjectMonthlyUse is a report table not used in import
    
    '---------------------------------------------------------------------------------------
    ' Procedure : NewPercent
    ' DateTime  : 3/9/2006 12:12
    ' Purpose   : To update the progress bar during the import
    '---------------------------------------------------------------------------------------
    '
    Public Sub NewPercent(ByRef Percent As Short, Optional ByRef Frm As System.Windows.Forms.Form = Nothing)
        ' Both controls are looked up by name on every call, so the form must contain controls
        ' named imgPercent and lblPercent. Example: Percent 33 gives a bar 66 units wide and the
        ' label text 33%; 100 gives width 200.
        Dim PercentBar As System.Windows.Forms.Control
        ' An explicit Frm takes precedence; otherwise the form stored by DoImport is used, and
        ' when neither exists only the event pump at the end runs.
        If Frm Is Nothing Then
            If Not Import.fForm Is Nothing Then
                PercentBar = Utils2.GetControlByName(Import.fForm, "imgPercent")
                PercentBar.Width = Percent * 2
                PercentBar = Utils2.GetControlByName(Import.fForm, "lblPercent")
                PercentBar.Text = CStr(Percent) & "%"
            End If
        Else
            PercentBar = Utils2.GetControlByName(Frm, "imgPercent")
            PercentBar.Width = Percent * 2
            PercentBar = Utils2.GetControlByName(Frm, "lblPercent")
            PercentBar.Text = CStr(Percent) & "%"
        End If
        ' Pumping window messages lets the new width and label text be drawn before the caller
        ' moves on to its next database step.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    
    '---------------------------------------------------------------------------------------
    ' Procedure : DoImport
    ' DateTime  : 3/9/2006 13:35
    ' Purpose   : To copy specified project info from an MS Access database (Impt.mdb by
    '           :  default) to the CCT Database.
    ' Inputs    : ProjectID refers to the ID of the project in the Impt.mdb database file
    '           : Conn is the database connection object
    '           : 2-Dec-08: bCopyOnly will copy data to an empty database
    '---------------------------------------------------------------------------------------
    '
    Public Function DoImport(ByRef ProjectID As Integer, ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection, ByRef Frm As System.Windows.Forms.Form, Optional ByRef bCopyOnly As Boolean = False) As Boolean
        
        'initialize variables
        If ProjectID <= 0 Then
            ' A zero or negative project ID imports nothing, and DoImport returns its default
            ' False.
            Exit Function
        End If
        
        ' Stored before the first NewPercent call, because all of DoImport's progress calls pass
        ' no form and depend on this field.
        Import.fForm = Frm
        
        '----Initialize the import
        Call initImport(ProjectID)
        
        NewPercent(5)
        
        ' Needs iID.Project.Old from initImport, since ImpLoadAllIDs first reads the sponsor and
        ' payee IDs from that project row and then walks outward from the project's measures.
        Call ImpLoadAllIDs(ImportConn)
        
        NewPercent(33)

        ' Runs in both modes. In copy-only mode it replaces iID.BldgType with every BuildingDef
        ' row of the import, each left at New_Renamed 0, so ImpSaveProject copies every one above
        ' 17 under its own old ID.
        Call ImpCreateNewBldgIds(ImportConn, ExportConn, bCopyOnly)

        ' Copy-only skips new ID creation and the name check, so copied rows keep their import
        ' IDs, and ImpCopyTable skips any key that already has rows in the target.
        If Not bCopyOnly Then
            Call ImpCreateNewIds(ExportConn)
            NewPercent(50)
    
            ' Fails when no new project ID was set or when the user cancels a rename prompt;
            ' nothing has been written to the export database before this point, and a failure
            ' jumps past the save.
            If Not CheckValidity(iID, sName, ImportConn, ExportConn) Then
                     GoTo ExitImport
            End If
        End If
        
        NewPercent(66)

        ' ImpSaveProject resumes past its own errors, so reaching DoImport = True below does not
        ' depend on every single table copy succeeding.
        Call ImpSaveProject(ImportConn, ExportConn)

        NewPercent(100)
        
        ' Cleared so that later NewPercent calls without a form leave this form alone.
        Import.fForm = Nothing

        ' Waits a quarter second with events still pumped, after the bar has been set to 100.
        Sleep(0.25)

        DoImport = True

' Target of the failed validity check; DoImport keeps its default False there.
ExitImport: 

    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Sleep
    ' Purpose   : Pauses for the given time
    '---------------------------------------------------------------------------------------
    '
    Public Function Sleep(ByRef dNumSeconds As Double)
        ' Polls Timer seconds while DoEvents keeps the form responsive. Example: Timer
        ' 100.0 with 0.25 loops until 100.25.
        Dim dStart As Double
        Dim dBegin As Double
        
        dBegin = DateAndTime.Timer
        dStart = dBegin + dNumSeconds
        ' DateAndTime.Timer counts seconds since midnight, so the second test ends the wait early
        ' if the clock wraps back to 0 during it, instead of waiting until the next day.
        Do While DateAndTime.Timer < dStart And DateAndTime.Timer >= dBegin
            System.Windows.Forms.Application.DoEvents()
            ' The 10 ms sleep keeps the loop from spinning between checks while DoEvents still
            ' runs about a hundred times a second.
            System.Threading.Thread.Sleep(10)
        Loop
        
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : initImport
    ' DateTime  : 3/16/2006 09:25
    ' Purpose   : Sets the ID data to their initial values
    '---------------------------------------------------------------------------------------
    '
    Private Function initImport(ByRef ProjectID As Integer)
        ' Only the project's Old ID is known here; the sponsor and payee Old IDs come from the
        ' Project row in ImpLoadAllIDs, and every New ID starts at 0 so CheckValidity can tell
        ' whether ImpCreateNewIds assigned one.
        iID.Project.New_Renamed = 0
        iID.Project.Old = ProjectID
        iID.Sponsor.New_Renamed = 0
        iID.Sponsor.Old = 0
        iID.ThirdPartyPayee.New_Renamed = 0
        iID.ThirdPartyPayee.Old = 0
        ' Empty names make CheckNameValid read each name from the import database rather than
        ' reuse a name chosen during an earlier import.
        sName.Project = ""
        sName.Sponsor = ""
    End Function
    
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpLoadIDs
    ' DateTime  : 8/23/05 16:49
    ' Purpose   : Loads all existing IDs from the table into the provided id array
    '---------------------------------------------------------------------------------------
    '
    Private Function ImpLoadIDs(ByRef IdArr() As idSet, ByRef sTable As String, ByRef ImportConn As ADODB.Connection, ByRef RelID As Integer, Optional ByRef sSELECT As String = "ID", Optional ByRef sWHERE As String = "ProjectID")
        
        Dim rsId As ADODB.Recordset
        Dim i As Integer
        Dim sSQL As String
        Dim NumRecs As Integer
        
        ' Resetting to one element means a query that returns no rows still leaves a single slot
        ' with Old 0, which later loops treat as an unused entry.
        ReDim IdArr(0)
        
        'Get IDs
        rsId = New ADODB.Recordset
        ' Example: sTable ProjectCustomer, sSELECT CustomerID, sWHERE ProjectID and RelID 12 give
        ' SELECT CustomerID FROM ProjectCustomer WHERE ProjectID =12 against the import
        ' connection.
        sSQL = "SELECT " & sSELECT & " FROM " & sTable & " WHERE " & sWHERE & " =" & CStr(RelID)
        rsId.Open(sSQL, ImportConn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        NumRecs = CountRecords(rsId)
        
        If NumRecs > 0 Then
            ' The count sizes the array exactly, so each row fills one slot in result order.
            ' Example: 3 rows make slots 0 to 2, each holding the row's value through SafeCLng,
            ' while New_Renamed stays 0 until a later step sets it.
            ReDim IdArr(NumRecs - 1)
            
            For i = 1 To NumRecs
        
                With IdArr(i - 1)
                    .Old = SafeCLng((rsId.Fields(sSELECT).Value))
                End With
        
                'Next record
                rsId.MoveNext()
            Next i
        End If

        rsId.Close()
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : bDoesIDExist
    ' DateTime  : 2/4/09 08:23
    ' Purpose   : Determines whether the given ID is already in the array
    '---------------------------------------------------------------------------------------
    '
    Private Function bDoesIDExist(ByRef lID As Integer, ByRef IdArr() As idSet) As Boolean
        ' Linear scan of every slot's Old value; the array needs at least slot 0, which
        ' ImpLoadIDsMulti always has. Example: Old values 4, 9, 0 with lID 9 return True at slot
        ' 1, and lID 0 also matches the unused zero slot.
        Dim lIDcheck As Integer
        For lIDcheck = 0 To UBound(IdArr)
            If IdArr(lIDcheck).Old = lID Then
                bDoesIDExist = True
                Exit Function
            End If
        Next lIDcheck
        bDoesIDExist = False
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpLoadIDsMulti
    ' DateTime  : 3/19/06 10:13
    ' Purpose   : Loads all existing IDs from the given table into the given id array when
    '           : multiple constraints exist
    '           : Pass the table that determines which IDs are needed in RelIDArr
    '           : Pass the table containing the IDs in IdArr to sTable and sFrom
    ' NOTE      : When the where field is ID, rows are sorted so that pieces of one
    '           : building are not mixed with pieces of a different building.
    '           : Only set bClearIDArr to False when absolutely needed.
    '           : If the dependent table does not have a set order, rows can become
    '           : mixed up between different parent IDs.
    '           : This is important for any tables that contain both BuildingDetail IDs
    '           : and Measure IDs
    '---------------------------------------------------------------------------------------
    '
    Private Function ImpLoadIDsMulti(ByRef IdArr() As idSet, ByRef sTable As String, ByRef ImportConn As ADODB.Connection, ByRef RelIDArr() As idSet, Optional ByRef sSELECT As String = "ID", Optional ByRef sWHERE As String = "ProjectID", Optional ByRef bClearIdArr As Boolean = True)
        
        Dim rsId As ADODB.Recordset
        Dim i As Integer
        Dim j As Integer
        Dim sSQL As String
        Dim NumRecs As Integer
        Dim lID As Integer

        ' With bClearIdArr True the array starts as one empty slot; with False the call appends to
        ' IDs already loaded by an earlier call for the same array, which is how several source
        ' tables are merged into iID.BuildingDetail or iID.MotorDetails.
        If bClearIdArr Then
            ReDim IdArr(0)
        End If
        
        'Get IDs
        rsId = New ADODB.Recordset
        ' When the parent array's first slot is empty, because the parent loader found nothing, no
        ' query runs and IdArr is left as cleared or as it was.
        If RelIDArr(0).Old > 0 Then
            For i = 0 To UBound(RelIDArr)
                ' One query per parent ID, and sWHERE may carry a join condition. Example: sTable
                ' 'HVACMeasure hm, BuildingDetail bd', sWHERE '(hm.BuildingDetail = bd.ID) AND
                ' hm.ID' and parent ID 7 give ... WHERE (hm.BuildingDetail = bd.ID) AND hm.ID =7,
                ' so only building references with a matching BuildingDetail row are read.
                sSQL = "SELECT " & sSELECT & " FROM " & sTable & " WHERE " & sWHERE & " =" & CStr(RelIDArr(i).Old)
                ' The same Recordset object is reopened for each parent ID and closed at the end
                ' of each pass, so Open and Close must stay paired inside the loop.
                rsId.Open(sSQL, ImportConn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                NumRecs = CountRecords(rsId)
                If NumRecs > 0 Then
                    For j = 1 To NumRecs
                        ' Duplicates are filtered only in append mode; a repeated ID takes no
                        ' slot, and MoveNext must still run before the jump so the next pass reads
                        ' the next row.
                        If bClearIdArr = False Then
                            lID = SafeCLng((rsId.Fields(sSELECT).Value))
                            If bDoesIDExist(lID, IdArr) Then
                                rsId.MoveNext()
                                GoTo SkipIncrement
                            End If
                        End If

                        ' A slot is added only when the last one is in use. Example: after
                        ' clearing, slot 0 has Old 0, so the first row fills slot 0; the second
                        ' row sees Old > 0 and grows the array to slot 1. A row whose value
                        ' converts to 0 leaves the last slot at 0, and the next row overwrites it.
                        If IdArr(UBound(IdArr)).Old > 0 Then
                            ReDim Preserve IdArr(UBound(IdArr) + 1)
                        End If

                        With IdArr(UBound(IdArr))
                            .Old = SafeCLng((rsId.Fields(sSELECT).Value))
                        End With

                        'Next record
                        rsId.MoveNext()
' Target of the duplicate skip; it sits after MoveNext so a skipped row is not advanced past
' twice.
SkipIncrement: 
                    Next j
                End If

                rsId.Close()
            Next i
        End If
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpLoadAllIDs
    ' DateTime  : 3/9/06 14:58
    ' Purpose   : Loads all the IDs from the import database into the iID variable structure
    '---------------------------------------------------------------------------------------
    '
    '
    Private Function ImpLoadAllIDs(ByRef ImportConn As ADODB.Connection) As Boolean
        ' Errors are resumed past, so a failing query leaves the affected array as its loader left
        ' it and the remaining loads still run; DoImport does not read the Boolean result.
        On Error Resume Next
        'initialize variables
        ImpLoadAllIDs = False
        Dim rs As ADODB.Recordset
        Dim bIsMotorDetailCustom As Boolean

        bIsMotorDetailCustom = False

        'Load sponsors and third party payees
        rs = New ADODB.Recordset
        ' Reads the single project row for its sponsor and payee; a PayeeID of 0 here later makes
        ' ImpSaveProject keep the copied project's PayeeID at 0.
        rs.Open("SELECT SponsorID, PayeeID FROM Project WHERE ID = " & CStr(iID.Project.Old), ImportConn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        iID.Sponsor.Old = SafeCLng((rs.Fields("SponsorID").Value))
        iID.ThirdPartyPayee.Old = SafeCLng((rs.Fields("PayeeID").Value))
        rs.Close()

        'Load all Project relationship tables
        Call ImpLoadIDs(iID.Customer, "ProjectCustomer", ImportConn, iID.Project.Old, "CustomerID", "ProjectID")
        Call ImpLoadIDs(iID.Site, "ProjectSite", ImportConn, iID.Project.Old, "SiteID", "ProjectID")
        ' Measures must be loaded before the ImpLoadIDsMulti calls below, which all query once per
        ' measure ID.
        Call ImpLoadIDs(iID.Measure, "ProjectMeasure", ImportConn, iID.Project.Old, "MeasureID", "ProjectID")
        NewPercent(10)
        ' Buildings are gathered from six tables that reference BuildingDetail: the first call
        ' clears the array and the other five append with duplicates removed, so a building used
        ' by several measures gets a single new ID.
        Call ImpLoadIDsMulti(iID.BuildingDetail, "BoilerMeasure bm, BuildingDetail bd", ImportConn, iID.Measure, "BuildingDetail", "(bm.BuildingDetail = bd.ID) AND bm.ID", True)
        Call ImpLoadIDsMulti(iID.BuildingDetail, "BoilerDetail bm, BuildingDetail bd", ImportConn, iID.Measure, "BuildingDetail", "(bm.BuildingDetail = bd.ID) AND bm.ID", False)
        Call ImpLoadIDsMulti(iID.BuildingDetail, "HVACMeasure hm, BuildingDetail bd", ImportConn, iID.Measure, "BuildingDetail", "(hm.BuildingDetail = bd.ID) AND hm.ID", False)
        Call ImpLoadIDsMulti(iID.BuildingDetail, "EconoCycleMeasure em, BuildingDetail bd", ImportConn, iID.Measure, "BuildingDetail", "(em.BuildingDetail = bd.ID) AND em.ID", False)
        Call ImpLoadIDsMulti(iID.BuildingDetail, "VSDMeasure vm, BuildingDetail bd", ImportConn, iID.Measure, "BuildingDetail", "(vm.BuildingDetail = bd.ID) AND vm.ID", False)
        Call ImpLoadIDsMulti(iID.BuildingDetail, "LowSHGCWindowsMeasure lswm, BuildingDetail bd", ImportConn, iID.Measure, "BuildingDetail", "(lswm.BuildingDetail = bd.ID) AND lswm.ID", False)
        ' Both lookups query BuildingDetail by ID for each loaded building, so they must follow
        ' the six building loads above.
        Call ImpLoadIDsMulti(iID.BldgType, "BuildingDetail", ImportConn, iID.BuildingDetail, "BldgType", "ID", True)
        Call ImpLoadIDsMulti(iID.StartStopTimes, "BuildingDetail", ImportConn, iID.BuildingDetail, "StartStopTimes", "ID", True)
        ' HoursPerMonth IDs come from the OpHoursID field of AirCompressorMeasure rows keyed by
        ' measure ID; ImpSaveProject remaps that field only for project years before 2004.
        Call ImpLoadIDsMulti(iID.HoursPerMonth, "AirCompressorMeasure", ImportConn, iID.Measure, "OpHoursID", "ID", True)
        NewPercent(20)
        ' The DetailIDE load clears the motor detail array, and every later motor detail load,
        ' including the VSDMeasure one further down, appends with duplicates removed.
        Call ImpLoadIDsMulti(iID.MotorDetails, "MotorMeasure", ImportConn, iID.Measure, "DetailIDE", "ID", True)
        Call ImpLoadIDsMulti(iID.MotorDetails, "MotorMeasure", ImportConn, iID.Measure, "DetailIDP", "ID", False)
        ' Field measurements follow the same pattern: cleared by the MotorMeasure load, then
        ' extended from PVSDMeasure and VSDMeasure.
        Call ImpLoadIDsMulti(iID.MotorFieldMeasurement, "MotorMeasure", ImportConn, iID.Measure, "MeasurementID", "ID", True)
        Call ImpLoadIDsMulti(iID.MotorDetails, "PVSDMeasure", ImportConn, iID.Measure, "DetailID", "ID", False)
        Call ImpLoadIDsMulti(iID.MotorFieldMeasurement, "PVSDMeasure", ImportConn, iID.Measure, "MeasurementID", "ID", False)
        ' The IDE and IDP fields share one array, and ImpSaveProject maps both PVSDMeasure fields
        ' through it.
        Call ImpLoadIDsMulti(iID.OperatingPercentages, "PVSDMeasure", ImportConn, iID.Measure, "OpPercentageIDE", "ID", True)
        Call ImpLoadIDsMulti(iID.OperatingPercentages, "PVSDMeasure", ImportConn, iID.Measure, "OpPercentageIDP", "ID", False)
        NewPercent(25)
        ' Both boiler fields of BoilerMeasure feed one array; ImpSaveProject copies these rows by
        ' boiler ID only for project years before 2003.
        Call ImpLoadIDsMulti(iID.BoilerDetail, "BoilerMeasure", ImportConn, iID.Measure, "ExistingBoiler", "ID", True)
        Call ImpLoadIDsMulti(iID.BoilerDetail, "BoilerMeasure", ImportConn, iID.Measure, "ProposedBoiler", "ID", False)
        Call ImpLoadIDsMulti(iID.HVACDetail, "HVACMeasure", ImportConn, iID.Measure, "HVACDetail", "ID", True)
        If iProjectYear >= 2005 Then
            'don't load HVACDetailExist before 2005 to avoid duplicate IDs
            Call ImpLoadIDsMulti(iID.HVACDetail, "HVACMeasure", ImportConn, iID.Measure, "HVACDetailExist", "ID", False)
        End If
        Call ImpLoadIDsMulti(iID.EconoCycleDetail, "EconoCycleMeasure", ImportConn, iID.Measure, "EconoCycleDetail", "ID", True)
        NewPercent(30)
        ' Appended last, so VSD motor references reuse IDs already taken from motor and PVSD
        ' measures rather than adding duplicates.
        Call ImpLoadIDsMulti(iID.MotorDetails, "VSDMeasure", ImportConn, iID.Measure, "MotorDetail", "ID", False)
        Call ImpLoadIDsMulti(iID.MotorFieldMeasurement, "VSDMeasure", ImportConn, iID.Measure, "MeasurementID", "ID", False)

        'Note that the return value is True only if the function was able to load the data
        ImpLoadAllIDs = True
    End Function
    
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Imp_CreateNewBldgIds
    ' DateTime  : 8/23/05 16:56
    ' Purpose   : Creates new IDs for implementing buildings and retrieves
    '           : the correct names for new or existing buildings
    ' NOTE      : Building IDs <= 17 happened in Engage and are the same as their ID
    '---------------------------------------------------------------------------------------
    '
    Public Function ImpCreateNewBldgIds(ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection, ByRef bCopyOnly As Boolean)
        Dim rsImp As ADODB.Recordset
        Dim i As Integer
        Dim NewBuildingID As Integer
        ' Names are sized to match the building types loaded by ImpLoadAllIDs; the copy-only
        ' branch then regrows both arrays together row by row.
        ReDim sName.Buildings(UBound(iID.BldgType))
        If bCopyOnly Then
            ' Copy-only takes every building definition in the import database, not only those the
            ' project uses, in ID order; slot i of the names and of iID.BldgType describe the same
            ' row.
            rsImp = ImportConn.Execute("SELECT * FROM BuildingDef ORDER BY ID")
            i = 0
            Do While Not rsImp.EOF
                ReDim Preserve sName.Buildings(i)
                ReDim Preserve iID.BldgType(i)
                sName.Buildings(i) = SafeCStr(rsImp.Fields("Name"))
                iID.BldgType(i).Old = CInt(rsImp.Fields("ID").Value)
                ' New_Renamed 0 makes ImpSaveProject copy each definition under its own import ID.
                iID.BldgType(i).New_Renamed = 0
                i = i + 1
                rsImp.MoveNext()
            Loop
            rsImp.Close()
        Else
            ' Start of a consecutive block above the export table's current maximum. Example:
            ' highest export BuildingDef ID 25 and types 3, 20, 31 give 3 unchanged (New 0), 20 to
            ' 26 and 31 to 27.
            NewBuildingID = getNewID("BuildingDef", ExportConn)
            For i = 0 To UBound(iID.BldgType)
                'Get names of existing Building Types from import DB & set new ID
                If iID.BldgType(i).Old > 17 Then
                    sName.Buildings(i) = LookupStringField("Name", "BuildingDef", "ID =" & CStr(iID.BldgType(i).Old), "", ImportConn)
                    iID.BldgType(i).New_Renamed = NewBuildingID
                    NewBuildingID = NewBuildingID + 1
                End If
            Next i
        End If
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Imp_getNewID
    ' DateTime  : 4/27/2005 12:26
    ' Purpose   : Based on the getNewID() function in modFunctions to get the new ID,
    '           : but using the Impt2003.mdb database connection
    '---------------------------------------------------------------------------------------
    '
    '
    Public Function getNewID(ByRef sTable As String, ByRef DBConn As ADODB.Connection, Optional ByRef IdName As String = "ID") As Integer
        'get the highest ID number in the table and +1 the new ID
        'this routine needs to be used instead of autonumber because the DAO command
        '"AddNew" doesn't reset the autonumber correctly after the row is updated
        Dim rs As ADODB.Recordset
        ' Uses the column maximum plus one rather than an autonumber, so callers that hand out
        ' several IDs before writing rows derive the rest themselves, as getNewIDMulti does with a
        ' consecutive block.
        rs = New ADODB.Recordset
        rs.Open("SELECT MAX(" & IdName & ") FROM " & sTable, DBConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockUnspecified)
        ' A maximum that converts to a nonzero number gives max + 1; a maximum that converts to 0,
        ' as on an empty table, gives 1. Example: max 57 returns 58.
        If SafeCInt(rs.Fields(0)) Then
            getNewID = rs.Fields(0).Value + 1
        Else
            getNewID = 1
        End If
        rs.Close()
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Imp_getNewIDMulti
    ' DateTime  : 3/15/06 11:37
    ' Purpose   : Gets new IDs for each member of an ID array
    '           : Returns the first new ID in the array
    ' Note      : The id array must be properly sized before calling this function:
    '           : Use ReDim IdArr(NumRecs - 1)
    '           : where NumRecs is the number of IDs needed
    '           : MAKE SURE The Old ID was loaded into id.Old or an error will occur
    '           : MAKE SURE the array is empty before beginning. Use "ReDim IdArr(0)" to
    '           :  erase the array
    '---------------------------------------------------------------------------------------
    '
    Private Function getNewIDMulti(ByRef sTable As String, ByRef IdArr() As idSet, ByRef DBConn As ADODB.Connection, Optional ByRef IdName As String = "ID") As Integer
        Dim j As Integer
        ' One MAX query per table, with the rest of the block derived from it. Example: Customer
        ' max 40 and three slots give 41, 42, 43. An unused zero slot also receives a number but
        ' is never copied, because ImpCopyTable returns at once for Old 0.
        IdArr(0).New_Renamed = getNewID(sTable, DBConn, IdName)
        For j = 1 To UBound(IdArr)
            IdArr(j).New_Renamed = IdArr(0).New_Renamed + j
        Next j
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpCreateNewIds
    ' DateTime  : 4/27/2005 13:34
    ' Purpose   : Creates new IDs for each id in the id array based on the Old ID value
    '           : getNewID returns the highest ID number in the table and +1 for the new ID
    '           : this routine needs to be used instead of autonumber because the DAO command
    '           : "AddNew" doesn't reset the autonumber correctly after the row is updated
    '---------------------------------------------------------------------------------------
    '
    Private Function ImpCreateNewIds(ByRef ExportConn As ADODB.Connection)
        ' All new IDs are worked out here before ImpSaveProject writes any row, so the maximum
        ' read for each table is the one from before the import; errors are resumed past.
        On Error Resume Next
        Dim i As Integer
        
        ' Project, sponsor and payee each get one ID; the sponsor's may later be replaced by an
        ' existing export ID if the user chooses reuse in CheckNameValid.
        iID.Project.New_Renamed = getNewID("Project", ExportConn)
        iID.Sponsor.New_Renamed = getNewID("Sponsor", ExportConn)
        iID.ThirdPartyPayee.New_Renamed = getNewID("ThirdPartyPayee", ExportConn)

        NewPercent(35)
        ' Building types are left out here because ImpCreateNewBldgIds numbers them separately,
        ' skipping IDs of 17 and below.
        Call getNewIDMulti("Customer", iID.Customer, ExportConn)
        Call getNewIDMulti("Site", iID.Site, ExportConn)
        Call getNewIDMulti("Measure", iID.Measure, ExportConn)

        NewPercent(37)
        Call getNewIDMulti("BuildingDetail", iID.BuildingDetail, ExportConn)
        Call getNewIDMulti("StartStopTimes", iID.StartStopTimes, ExportConn)

        NewPercent(40)
        Call getNewIDMulti("HoursPerMonth", iID.HoursPerMonth, ExportConn)
        Call getNewIDMulti("MotorDetails", iID.MotorDetails, ExportConn)
        Call getNewIDMulti("MotorFieldMeasurement", iID.MotorFieldMeasurement, ExportConn)
        Call getNewIDMulti("OperatingPercentages", iID.OperatingPercentages, ExportConn)

        NewPercent(45)
        Call getNewIDMulti("BoilerDetail", iID.BoilerDetail, ExportConn)
        Call getNewIDMulti("HVACDetail", iID.HVACDetail, ExportConn)
        Call getNewIDMulti("EconoCycleDetail", iID.EconoCycleDetail, ExportConn)

    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : UpdateName
    ' DateTime  : 02-Feb-90
    ' Purpose   : Updates the name of an Impt record prior to saving
    ' Inputs    : sTable -- The name of the parent table
    '           : sName -- The original name
    '           : ExpID -- The ExportID of the parent table
    '           : NewName -- The current name of the parent table
    '           : bAllowIDUpdate -- True if CALRENEX can be set as the name for a preexisting record
    ' Returns   : False -- If cancel was hit or the entered NewName is the same as Name
    '           : True Otherwise
    '---------------------------------------------------------------------------------------
    '
    Private Function UpdateName(ByRef sTable As String, ByRef sName As String, ByRef ExpID As Integer, ByRef NewName As String, Optional ByRef bAllowIDUpdate As Boolean = False) As String
        ' sName here is the clashing name passed in, not the module field; the prompt names both
        ' the table and the name already in use.
        Dim sPrompt As String
        sPrompt = "There is already a '" & sName & "' " & sTable & ".  Please enter a new name below."
        If (bAllowIDUpdate = True) Then
            ' Added only where reuse is allowed; the keyword itself is acted on by CheckNameValid,
            ' not here.
            sPrompt = sPrompt & "  TIP: You may use the current " & sTable & " by typing 'CALRENEX' (Without the quotes)."
        End If
        ' The Boolean from comparing the dialog result with vbOK is returned through the String
        ' result type and converted back to a Boolean where CheckNameValid tests it; NewName,
        ' passed by reference, is what the caller then reads as the user's answer.
        UpdateName = InputBoxFuncs.GetTextInput(sPrompt, "", frmImport.DefInstance, "", NewName, 100) = vbOK
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Imp_CheckNameValid
    ' Purpose   : Checks whether the given name already exists in ExportDB
    '---------------------------------------------------------------------------------------
    '
    Private Function CheckNameValid(ByRef sTable As String, ByRef CurID As idSet, ByRef NewName As String, ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection, Optional ByRef sSELECT As String = "Name", Optional ByRef bAllowIDUpdate As Boolean = False) As Boolean
        'If CheckNameValid = False show error to user and cancel this import
        'Note: Only allow the name CALRENEX to be used for Sponsor and BuildingDef
    
        Dim rsCheck As ADODB.Recordset
        ' Local name that hides the module-level sName while this function runs.
        Dim sName As String
        Dim sSQL As String
        rsCheck = New ADODB.Recordset
        'Get name to be checked
        If NewName = "" Then
            ' With no proposed name yet, the name is read from the import row with the old ID, so
            ' each recursive call made with NewName reset to empty checks the original name again
            ' and raises the same prompt again.
            sSQL = "SELECT " & sSELECT & " FROM " & sTable & " WHERE ID =" & CStr(CurID.Old)
            rsCheck.Open(sSQL, ImportConn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            sName = "" & rsCheck.Fields(sSELECT).Value
            rsCheck.Close()
        Else
            sName = NewName
        End If
        'Look for a record with the same name in ExportDB
        sSQL = "SELECT ID FROM " & sTable & " WHERE Name = '" & Replace(sName, "'", "''") & "'"
        'check for preexisting record with same name
        rsCheck.Open(sSQL, ExportConn, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        ' A returned row means the name is already used in the export table; no row means the name
        ' is free and the function returns True without asking.
        If Not rsCheck.BOF Then
            'this shouldn't happen since Advanced Mode already tests for this before import
            If UpdateName(sTable, sName, CInt(rsCheck.Fields("ID").Value), NewName, bAllowIDUpdate) Then
                ' Reached only when the user pressed OK; Cancel skips every branch and the
                ' function returns its default False, which stops the import.
                If Trim(NewName) = "" Then
                    MsgBox("Invalid Name. Please select another.",  MsgBoxStyle.Exclamation, "CALRENEX")
                    NewName = ""
                    ' The recursion restarts from the original import name, so the user is asked
                    ' again until a usable name is entered or Cancel is pressed.
                    CheckNameValid = CheckNameValid(sTable, CurID, NewName, ImportConn, ExportConn, sSELECT, bAllowIDUpdate)
                Else
                    If sTable = "Project" And Len(Trim(NewName)) = 0 Then
                        MsgBox("A project name cannot be blank.", MsgBoxStyle.Exclamation, "CALRENEX")
                        NewName = ""
                        CheckNameValid = CheckNameValid(sTable, CurID, NewName, ImportConn, ExportConn, sSELECT, bAllowIDUpdate)
                    ElseIf sTable = "Project" And bHasIllegalChars(NewName) Then
                        MsgBox("A project name cannot contain any of the following characters:" & vbNewLine & vbTab & vbTab & "\ / : * ? """" < > |",  MsgBoxStyle.Exclamation, "CALRENEX")
                        NewName = ""
                        CheckNameValid = CheckNameValid(sTable, CurID, NewName, ImportConn, ExportConn, sSELECT, bAllowIDUpdate)
                    Else
                        ' With reuse allowed, typing the keyword in any letter case takes the
                        ' clashing export row's ID as New_Renamed; ImpCopyTable later finds that
                        ' row already present under the ID and copies nothing over it.
                        If bAllowIDUpdate Then
                            'this time we allow CALRENEX to be used as a name
                            If LCase(NewName) = LCase("CALRENEX") Then
                                MsgBox("Using previously created " & sTable,  MsgBoxStyle.Information, "CALRENEX")
    
                                NewName = ""
                                ' NewName is cleared, and with the existing ID taken the later
                                ' copy finds a row under that key and leaves it as it is.
                                CurID.New_Renamed = rsCheck.Fields("ID").Value
                                CheckNameValid = True
                            Else
                                ' Any other typed name is checked the same way, now against the
                                ' export table only, and the recursion ends once a typed name is
                                ' free.
                                CheckNameValid = CheckNameValid(sTable, CurID, NewName, ImportConn, ExportConn, sSELECT, bAllowIDUpdate)
                            End If
                        Else
                            ' Where reuse is not allowed, CALRENEX is rejected as a name.
                            If LCase(NewName) = LCase("CALRENEX") Then
                                ' Where reuse is not allowed, as for the Project, the keyword is
                                ' refused like any unusable name and the prompt repeats.
                                MsgBox("Invalid Name. Please select another.",  MsgBoxStyle.Exclamation, "CALRENEX")
                                NewName = ""
                                CheckNameValid = CheckNameValid(sTable, CurID, NewName, ImportConn, ExportConn, sSELECT, bAllowIDUpdate)
                            Else
                                CheckNameValid = CheckNameValid(sTable, CurID, NewName, ImportConn, ExportConn, sSELECT, bAllowIDUpdate)
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' A free name leaves NewName as it was: empty when the import name did not clash, or
            ' the name the user typed, which ImpSaveProject then writes to the copied row.
            CheckNameValid = True
        End If
        ' Closes the clash query; in the recursive paths the deeper call opened and closed its own
        ' recordset, so this one is still open here.
        rsCheck.Close()
    End Function
    
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpCheckNameValidity
    ' DateTime  : 07-Feb-90
    ' Purpose   : Checks the name validity of the Project, Sponsor and Buildings
    '---------------------------------------------------------------------------------------
    '
    Private Function CheckNameValidity(ByRef CurIdSet As ImportIDs, ByRef CurNames As ImportNames, ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection) As Boolean
        ' Checks the Project first without reuse, then the Sponsor and building types with reuse
        ' allowed; a Cancel on the project prompt exits with the default False, just as the jumps
        ' to NameNOTValid do.
        Dim i As Integer
        
        'Check Project name validity
        If Not CheckNameValid("Project", CurIdSet.Project, CurNames.Project, ImportConn, ExportConn, "Name") Then Exit Function
    
        'Check Sponsor name validity
        If Not CheckNameValid("Sponsor", CurIdSet.Sponsor, CurNames.Sponsor, ImportConn, ExportConn, "Name", True) Then GoTo NameNOTValid
    
        ' Resized without Preserve, so every building name starts empty and CheckNameValid reads
        ' it from the import; a slot only holds text when the user typed a replacement.
        ReDim CurNames.Buildings(UBound(CurIdSet.BldgType))
            
        'Check BuildingDef name validity
        For i = 0 To UBound(CurIdSet.BldgType)
            ' Types of 17 and below are neither renumbered nor copied, so their names are not
            ' checked.
            If CurIdSet.BldgType(i).Old > 17 Then
                If Not CheckNameValid("BuildingDef", CurIdSet.BldgType(i), CurNames.Buildings(i), ImportConn, ExportConn, "Name", True) Then GoTo NameNOTValid
            End If
        Next i
    
        CheckNameValidity = True
        
        Exit Function
NameNOTValid: 
        CheckNameValidity = False
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Imp_CheckValidity
    ' Purpose   : Confirms that a new Project exists in the import database and has a valid name
    '---------------------------------------------------------------------------------------
    '
    Private Function CheckValidity(ByRef CurIdSet As ImportIDs, ByRef CurNames As ImportNames, ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection) As Boolean
        'Check Project name validity
        If iID.Project.New_Renamed = 0 Then Exit Function
        ' Reached only with a new project ID assigned; the name checks may prompt the user and can
        ' change iID.Sponsor and iID.BldgType through CurIdSet, which DoImport passes by
        ' reference.
        If CheckNameValidity(CurIdSet, CurNames, ImportConn, ExportConn) = False Then
            GoTo ExitFalse
        End If
    
        CheckValidity = True
    
        Exit Function
ExitFalse: 
        CheckValidity = False
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpAppendRecord
    ' DateTime  : 08-Aug-89
    ' Purpose   : fill values of export table which is already positioned to AddNew
    ' Inputs    : RsImp -- the original record
    '           : RsExp -- the export record pointer
    '           : NewId -- The new ID of the measure being appended
    '           : NewName -- The new name of the measure being appended
    '           : sIDName -- The ID field in the table
    '---------------------------------------------------------------------------------------
    '
    Public Sub AppendRecord(ByRef RsImp As ADODB.Recordset, ByVal RsExp As ADODB.Recordset, Optional ByRef NewId As Integer = 0, Optional ByRef NewName As String = "", Optional ByRef sIDName As String = "ID")
        ' Expects RsImp positioned on the row to copy and RsExp open for updating on the target
        ' table; fields are copied by name, so the target table must have a field for every field
        ' in the source row.
        Dim objField As ADODB.Field
        
        'cycle through all the fields in the current table

        RsExp.AddNew()
        For Each objField In RsImp.Fields
            RsExp.Fields(objField.Name).Value = objField.Value
        Next
        ' A positive NewId replaces the key field named by sIDName, which ImpCopyTable sets to its
        ' sWHERE field, so child rows keyed by a parent ID are re-pointed as well.
        If NewId > 0 Then
            RsExp.Fields(sIDName).Value = NewId
        End If
        ' Name is touched only when a replacement was chosen, so tables without a Name field are
        ' copied with NewName left empty.
        If NewName <> "" Then
            RsExp.Fields("Name").Value = NewName
        End If
        RsExp.Update()
    
    End Sub
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpCopyTable
    ' DateTime  : 16-Feb-90
    ' Purpose   : copy the table into export DB filling values except exportID
    ' Inputs    : sTable -- the table to be copied
    '           : OldID -- the original ID of the table row to be imported
    '           : NewID -- The new ID of the table to be imported
    '           : ImportConn -- The import database connection
    '           : ExportConn -- The database connection to the export database
    '           : bReturnRecSet -- True if recordset should be returned, otherwise close the recordset
    '           : NewName -- The new name of the table, if used
    '           : sWhere -- The name of the table's ID field
    ' Returns   : A recordset pointing to the exported table, if requested
    '---------------------------------------------------------------------------------------
    '
    Public Function ImpCopyTable(ByRef sTable As String, ByRef OldID As Integer, ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection, Optional ByRef NewId As Integer = 0, Optional ByRef bReturnRecSet As Boolean = False, Optional ByRef NewName As String = "", Optional ByRef sWHERE As String = "ID", Optional ByVal bOverwrite As Boolean = False)
        Dim sOldFilter As String
        Dim rsOldProj As ADODB.Recordset
        Dim rsNewProj As ADODB.Recordset
        
        'Error checking
        If OldID <= 0 Then
            ' An old ID of 0 or below, such as the unused slot of an empty ID array, copies
            ' nothing and returns Nothing.
            Exit Function
        End If
        
        'Erase any previous records in sTable
        If bOverwrite Then
            ' With bOverwrite, target rows under the key are deleted first; the key is NewId when
            ' positive, otherwise OldID.
            ExportConn.Execute("DELETE * FROM " & sTable & " WHERE " & sWHERE & " = " & IIf(NewId > 0, NewId, OldID))
        End If
        
        'Get records to import
        rsOldProj = New ADODB.Recordset
        rsNewProj = New ADODB.Recordset
        ' Example: sTable Meter, sWHERE SiteID, OldID 8 and NewId 31 read SELECT * FROM Meter
        ' WHERE SiteID =8 from the import and check SiteID =31 in the export.
        sOldFilter = "SELECT * FROM " & sTable & " WHERE " & sWHERE & " ="
        rsOldProj.Open(sOldFilter & CStr(OldID), ImportConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        rsNewProj.Open(sOldFilter & IIf(NewId > 0, NewId, OldID), ExportConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        'Save data only if no record exists yet for the ID
        If rsNewProj.BOF Then
            ' Rows are copied only when the target key has none yet, so a second copy for the same
            ' key adds nothing, and a reused existing sponsor or building type row is left as it
            ' is.
            Do While Not rsOldProj.EOF
                ' Every matching import row is appended, so tables with several rows per parent
                ' key copy all of them under the new key.
                AppendRecord(rsOldProj, rsNewProj, NewId, NewName, sWHERE)
                rsOldProj.MoveNext()
            Loop
        End If
        rsOldProj.Close()

        If bReturnRecSet Then
            ' When returned, the recordset stays open on the export rows and the caller must close
            ' it.
            ImpCopyTable = rsNewProj
        Else
            rsNewProj.Close()
        End If
    End Function
    
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpOldID2NewID
    ' DateTime  : 18-May-95
    ' Purpose   : Replaces the OLD ID with the New ID
    ' Inputs    : fld -- field from the Exported Database
    '           : IdArr -- the array containing the old and new IDs
    '---------------------------------------------------------------------------------------
    '
    Private Sub ImpOldID2NewID(ByVal fld As ADODB.Field, ByRef IdArr() As idSet)
        ' Rewrites one field in place: values of 0 or below are left alone, as is a value not
        ' found in the array. Example: field 12 with pairs (5,30) and (12,31) becomes 31, and the
        ' scan stops at the first match.
        Dim FoundID As Boolean
        Dim lngIDno As Short
        
        If SafeCInt(fld) <= 0 Then Exit Sub
        For lngIDno = 0 To UBound(IdArr)
            If IdArr(lngIDno).Old = fld.Value Then
                fld.Value = IdArr(lngIDno).New_Renamed
                FoundID = True
            End If
            If FoundID Then
                Exit For
            End If
        Next
    End Sub
    
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpCreatePrjRelTbl
    ' DateTime  : 08-Aug-89
    ' Purpose   : relational table for projects
    ' Inputs    : sTable -- the table to be created
    '           : ProjectID -- the new Project ID
    '           : TableRelation -- the field Description of the relational tbl
    '           : IDArr -- the array containing the old and new IDs of the relation tbl
    '           : ExportConn -- the export database connection
    '---------------------------------------------------------------------------------------
    '
    Private Function ImpCreatePrjRelTbl(ByRef sTable As String, ByRef ProjectID As idSet, ByRef TableRelation As String, ByRef IdArr() As idSet, ByRef ExportConn As ADODB.Connection)
        Dim rs As ADODB.Recordset
        Dim sFILTER As String
        Dim DeleteSQL As String
        Dim i As Short
    
        '-Erase any previous records in sTable
        DeleteSQL = "DELETE * FROM " & sTable & " WHERE ProjectID = " & IIf(ProjectID.New_Renamed > 0, ProjectID.New_Renamed, ProjectID.Old)
        ExportConn.Execute(DeleteSQL)
        rs = New ADODB.Recordset
        sFILTER = "SELECT * FROM " & sTable & " WHERE ProjectID =" & IIf(ProjectID.New_Renamed > 0, ProjectID.New_Renamed, ProjectID.Old)
        rs.Open(sFILTER, ExportConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        'Update Tables with the new ID
        For i = 0 To UBound(IdArr)
            With IdArr(i)
                ' Unused zero slots add no row.
                If .Old > 0 Then
                    ' After the delete the recordset is empty, so each kept slot adds a new row.
                    If rs.EOF Then
                        rs.AddNew()
                    End If
                    ' Example: new project ID 9 with customer pairs (4,30) and (5,31) produces
                    ' rows (9,30) and (9,31); with no new project ID the rows pair the old project
                    ' ID with 4 and 5.
                    If ProjectID.New_Renamed > 0 Then
                        rs.Fields("ProjectID").Value = ProjectID.New_Renamed
                        rs.Fields(TableRelation).Value = .New_Renamed
                    Else
                        rs.Fields("ProjectID").Value = ProjectID.Old
                        rs.Fields(TableRelation).Value = .Old
                    End If
                    rs.Update()
                    'Next record
                    rs.MoveNext()
                End If
            End With
        Next i
        rs.Close()
    End Function
    
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpUpdateID
    ' DateTime  : 14-Feb-90
    ' Purpose   : This procedure will get a recordset using the parameters provided.
    '           : It then assigns the field sSELECT the value of the new ID and updates the
    '           : table.
    ' Inputs    : sSELECT -- the field to receive the new ID
    '           : sFROM -- the name of the table
    '           : RelID -- the ID of the row to update
    '           : NewId -- the new ID value
    '           : ExportConn -- the export database connection
    '           : sWHERE -- the field to search for RelID
    '---------------------------------------------------------------------------------------
    '
    Public Sub ImpUpdateID(ByRef sSELECT As String, ByRef sFROM As String, ByRef RelID As Integer, ByRef NewId As Integer, ByRef ExportConn As ADODB.Connection, Optional ByRef sWHERE As String = "ID")
        Dim rs As ADODB.Recordset
        Dim sSQL As String
        rs = New ADODB.Recordset
        ' Errors are resumed past, so a missing row, such as RelID 0 when no new ID exists, leaves
        ' the table unchanged without stopping the caller.
        On Error Resume Next
        sSQL = "SELECT " & sSELECT & " FROM " & sFROM & " WHERE " & sWHERE & " =" & CStr(RelID)
        rs.Open(sSQL, ExportConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        ' Only the first matching row is changed.
        rs.Fields(sSELECT).Value = NewId
        rs.Update()
        rs.Close()
    End Sub
    
    '---------------------------------------------------------------------------------------
    ' Procedure : Imp_UpdateIDMulti
    ' DateTime  : 3/19/06 12:01
    ' Purpose   : This procedure will query the export table based on the given RelID.
    '           : It then assigns sSELECT the value of the new related ID and updates
    '           : the table for which the ID was obtained.
    ' Inputs    : ByRef sSELECT As String, the table to insert new ID into
    '           : ByRef sFROM As String, the table containing the row to update with a new ID
    '           : ByRef RelID As Integer, the ID to search for in sFrom
    '           : NewIDArr() As idSet, the array of all the IDs needed to be entered into sSELECT
    '           : ExportConn, a connection to the Export database.
    '           : sWhere As String, the table to search for RelID in the given table
    ' Notes     : This function assumes that the value of sSELECT in the row is exactly 0
    '           : when the row is created. This assumption is only true when dependent IDs
    '           : are created directly after the first ID of the dependent table
    '---------------------------------------------------------------------------------------
    '
    Private Sub ImpUpdateIDMulti(ByRef sSELECT As String, ByRef sFROM As String, ByRef RelID As Integer, ByRef NewIdArr() As idSet, ByRef ExportConn As ADODB.Connection, Optional ByRef sWHERE As String = "ID")
        Dim rsCriteria As ADODB.Recordset
        Dim sSQL As String
    
        rsCriteria = New ADODB.Recordset
        ' Example: sSELECT SiteID, sFROM Measure and RelID 120 give SELECT SiteID FROM Measure
        ' WHERE ID =120 on the export database, whose SiteID still holds the import's old site ID
        ' after ImpCopyTable.
        sSQL = "SELECT " & sSELECT & " FROM " & sFROM & " WHERE " & sWHERE & " =" & CStr(RelID)
        rsCriteria.Open(sSQL, ExportConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        'Update Tables
        If Not rsCriteria.EOF Then
            ' Only the first row is remapped; ImpOldID2NewID swaps the old ID for its new one from
            ' NewIdArr and leaves unknown or zero values as they are.
            Call ImpOldID2NewID(rsCriteria.Fields(sSELECT), NewIdArr)
            rsCriteria.Update()
        End If
    
        rsCriteria.Close()
    
    End Sub
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImpSavaProject
    ' DateTime  : 04-Aug-89
    ' Purpose   : This procedure will transfer information from the import table into
    '           : the main table
    ' Notes     : Finds the old ID & replaces it with the new value, then saves the
    '           : project's records to the new database
    '---------------------------------------------------------------------------------------
    '
    Private Function ImpSaveProject(ByRef ImportConn As ADODB.Connection, ByRef ExportConn As ADODB.Connection) As Object
        ' Errors are resumed past, so one failing table copy does not stop the rest. Parents come
        ' first: each row is copied under its new ID, then its foreign keys are remapped with
        ' ImpUpdateID or ImpUpdateIDMulti from the pairs in iID.
        On Error Resume Next
        Dim i As Short
        'Update Project Table
        Call ImpCopyTable("Project", iID.Project.Old, ImportConn, ExportConn, iID.Project.New_Renamed, , sName.Project)
        ' The copied project row still holds the import's SponsorID, which is overwritten with the
        ' sponsor's new ID or the reused existing ID.
        Call ImpUpdateID("SponsorID", "Project", iID.Project.New_Renamed, iID.Sponsor.New_Renamed, ExportConn)
        ' A project with no payee (old ID 0) keeps PayeeID 0 instead of receiving the unused new
        ' payee ID.
        Call ImpUpdateID("PayeeID", "Project", iID.Project.New_Renamed, IIf(iID.ThirdPartyPayee.Old = 0, iID.ThirdPartyPayee.Old, iID.ThirdPartyPayee.New_Renamed), ExportConn)
        
        'Update Sponsor Table
        Call ImpCopyTable("Sponsor", iID.Sponsor.Old, ImportConn, ExportConn, iID.Sponsor.New_Renamed, , sName.Sponsor)
        
        'Update ThirdPartyPayee Table
        Call ImpCopyTable("ThirdPartyPayee", iID.ThirdPartyPayee.Old, ImportConn, ExportConn, iID.ThirdPartyPayee.New_Renamed)
        
        'Update Customer Tables
        NewPercent(71)
        ' Each customer is copied under its new ID and pointed at the project's sponsor, whatever
        ' sponsor it had in the import.
        For i = 0 To UBound(iID.Customer)
            Call ImpCopyTable("Customer", iID.Customer(i).Old, ImportConn, ExportConn, iID.Customer(i).New_Renamed)
            Call ImpUpdateID("SponsorID", "Customer", iID.Customer(i).New_Renamed, iID.Sponsor.New_Renamed, ExportConn)
        Next
        
        'Update Site Tables
        NewPercent(72)
        For i = 0 To UBound(iID.Site)
            Call ImpCopyTable("Site", iID.Site(i).Old, ImportConn, ExportConn, iID.Site(i).New_Renamed)
            ' Each site's CustomerID is remapped through the customer pairs, then its meters are
            ' copied with SiteID switched to the new site ID.
            Call ImpUpdateIDMulti("CustomerID", "Site", iID.Site(i).New_Renamed, iID.Customer, ExportConn)
            Call ImpCopyTable("Meter", iID.Site(i).Old, ImportConn, ExportConn, iID.Site(i).New_Renamed, , , "SiteID")
        Next i
        
        'Update Measure Tables
        NewPercent(73)
        For i = 0 To UBound(iID.Measure)
            Call ImpCopyTable("Measure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            ' Each copied measure's SiteID is remapped through the site pairs.
            Call ImpUpdateIDMulti("SiteID", "Measure", iID.Measure(i).New_Renamed, iID.Site, ExportConn)
        Next i
        
        'Update Project Relational Tables
        NewPercent(74)
        ' The link tables are rebuilt from the ID arrays rather than copied, so they list exactly
        ' the loaded customers, sites and measures.
        Call ImpCreatePrjRelTbl("ProjectCustomer", iID.Project, "CustomerID", iID.Customer, ExportConn)
        Call ImpCreatePrjRelTbl("ProjectSite", iID.Project, "SiteID", iID.Site, ExportConn)
        Call ImpCreatePrjRelTbl("ProjectMeasure", iID.Project, "MeasureID", iID.Measure, ExportConn)

        'Update Site's Related Records
        NewPercent(75)
        For i = 0 To UBound(iID.Site)
            ' Site energy use rows are keyed by SiteID and copied under the new site ID.
            Call ImpCopyTable("SiteEnergyUse", iID.Site(i).Old, ImportConn, ExportConn, iID.Site(i).New_Renamed, , , "SiteID")
        Next i

        'Update BuildingDetail and StartStopTime Tables
        NewPercent(76)
        ' Each building is copied under its new ID, then BldgType and StartStopTimes are remapped.
        ' The BldgType update prefixes 'BldgType > 17 AND' to the key, giving WHERE BldgType > 17
        ' AND ID =n, because types of 17 and below have New_Renamed 0 and mapping them would write
        ' 0. The IIf falls back to the old building ID when no new one exists.
        For i = 0 To UBound(iID.BuildingDetail)
            Call ImpCopyTable("BuildingDetail", iID.BuildingDetail(i).Old, ImportConn, ExportConn, iID.BuildingDetail(i).New_Renamed)
            'Update the Building's Building Type
            Call ImpUpdateIDMulti("BldgType", "BuildingDetail", IIf(iID.BuildingDetail(i).New_Renamed > 0, iID.BuildingDetail(i).New_Renamed, iID.BuildingDetail(i).Old), iID.BldgType, ExportConn, "BldgType > 17 AND ID")
            'Update the Building's Time Schedule
            Call ImpUpdateIDMulti("StartStopTimes", "BuildingDetail", iID.BuildingDetail(i).New_Renamed, iID.StartStopTimes, ExportConn)
        Next i
        
        'Update StartStopTimes Table
        NewPercent(77)
        ' Schedules are copied after the buildings' fields were remapped; the order does not
        ' matter here because remapping reads the ID pairs, not the schedule rows.
        For i = 0 To UBound(iID.StartStopTimes)
            Call ImpCopyTable("StartStopTimes", iID.StartStopTimes(i).Old, ImportConn, ExportConn, iID.StartStopTimes(i).New_Renamed)
        Next i

        'Update Measure Tables
        NewPercent(78)
        For i = 0 To UBound(iID.Measure)
            ' From here on most tables are child tables keyed in their ID field by the measure ID,
            ' so each copy re-keys that table's rows for one measure to the measure's new ID.
            Call ImpCopyTable("AirCompressorMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)

            ' The project year picks the air compressor layout: before 2004 the measure points at
            ' a HoursPerMonth row through OpHoursID; from 2004 its details and day types are
            ' copied keyed by measure.
            If iProjectYear < 2004 Then
                'Update the Measure's OpHoursID
                Call ImpUpdateIDMulti("OpHoursID", "AirCompressorMeasure", iID.Measure(i).New_Renamed, iID.HoursPerMonth, ExportConn)
            Else
                'Or update the Measure's AirCompressorDetailID
                Call ImpCopyTable("AirCompressorDetails", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                'Update the Measure's AirCompressorDayTypeID
                Call ImpCopyTable("AirCompressorDayType", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If

            Call ImpCopyTable("LightingMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("LightingDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("LightingDetailCustom", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
        
            ' Lighting control tables are copied only for project years after 2001, and the peak
            ' lighting tables only for year 2005.
            If iProjectYear > 2001 Then
                Call ImpCopyTable("LightingControlMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("LightingControlDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("LightingControlDetailCustom", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            If iProjectYear = 2005 Then
                'Added 2005 energy efficiency measures
                Call ImpCopyTable("PeakLightingMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PeakLightingDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PeakLightingDetailCustom", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If

        Next i
        ' Peak lighting control detail is keyed by project ID rather than measure ID.
        If iProjectYear = 2005 Then
            Call ImpCopyTable("PeakLightingControlDetail", iID.Project.Old, ImportConn, ExportConn, iID.Project.New_Renamed)
        End If
        
        'Update HoursPerMonth Table
        NewPercent(80)
        ' Copied only for IDs found in AirCompressorMeasure; when none were found the array holds
        ' just its unused slot.
        For i = 0 To UBound(iID.HoursPerMonth)
            Call ImpCopyTable("HoursPerMonth", iID.HoursPerMonth(i).Old, ImportConn, ExportConn, iID.HoursPerMonth(i).New_Renamed)
        Next i

        'Update MeasureComponent Tables
        NewPercent(82)
        For i = 0 To UBound(iID.Measure)
            Call ImpCopyTable("MotorMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            
            ' DetailIDE and DetailIDP both map through the shared motor detail array, which is why
            ' duplicates were removed when it was loaded.
            Call ImpUpdateIDMulti("DetailIDE", "MotorMeasure", iID.Measure(i).New_Renamed, iID.MotorDetails, ExportConn)
            Call ImpUpdateIDMulti("DetailIDP", "MotorMeasure", iID.Measure(i).New_Renamed, iID.MotorDetails, ExportConn)
            Call ImpUpdateIDMulti("MeasurementID", "MotorMeasure", iID.Measure(i).New_Renamed, iID.MotorFieldMeasurement, ExportConn)

            Call ImpCopyTable("PVSDMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)

            Call ImpUpdateIDMulti("DetailID", "PVSDMeasure", iID.Measure(i).New_Renamed, iID.MotorDetails, ExportConn)
            Call ImpUpdateIDMulti("MeasurementID", "PVSDMeasure", iID.Measure(i).New_Renamed, iID.MotorFieldMeasurement, ExportConn)
            Call ImpUpdateIDMulti("OpPercentageIDE", "PVSDMeasure", iID.Measure(i).New_Renamed, iID.OperatingPercentages, ExportConn)
            Call ImpUpdateIDMulti("OpPercentageIDP", "PVSDMeasure", iID.Measure(i).New_Renamed, iID.OperatingPercentages, ExportConn)
            
        Next i
        
        'Update MotorDetails Table
        NewPercent(83)
        ' Detail tables are copied once per ID after every measure referencing them has been
        ' remapped, so a detail shared by two measures is stored once.
        For i = 0 To UBound(iID.MotorDetails)
            Call ImpCopyTable("MotorDetails", iID.MotorDetails(i).Old, ImportConn, ExportConn, iID.MotorDetails(i).New_Renamed)
        Next i

        'Update MotorFieldMeasurement Table
        NewPercent(84)
        For i = 0 To UBound(iID.MotorFieldMeasurement)
            Call ImpCopyTable("MotorFieldMeasurement", iID.MotorFieldMeasurement(i).Old, ImportConn, ExportConn, iID.MotorFieldMeasurement(i).New_Renamed)
        Next i

        'Update OperatingPercentages Table
        NewPercent(85)
        For i = 0 To UBound(iID.OperatingPercentages)
            Call ImpCopyTable("OperatingPercentages", iID.OperatingPercentages(i).Old, ImportConn, ExportConn, iID.OperatingPercentages(i).New_Renamed)
        Next i

        'Update Measure tables
        NewPercent(86)
        For i = 0 To UBound(iID.Measure)
            ' Before 2003 boilers are separate BoilerDetail rows referenced from BoilerMeasure;
            ' from 2003 BoilerDetail rows are keyed by measure ID and only their BuildingDetail
            ' field needs remapping.
            If iProjectYear < 2003 Then
                Call ImpCopyTable("BoilerMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpUpdateIDMulti("ExistingBoiler", "BoilerMeasure", iID.Measure(i).New_Renamed, iID.BoilerDetail, ExportConn)
                Call ImpUpdateIDMulti("ProposedBoiler", "BoilerMeasure", iID.Measure(i).New_Renamed, iID.BoilerDetail, ExportConn)
                Call ImpUpdateIDMulti("BuildingDetail", "BoilerMeasure", iID.Measure(i).New_Renamed, iID.BuildingDetail, ExportConn)
            Else
                Call ImpCopyTable("BoilerDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpUpdateIDMulti("BuildingDetail", "BoilerDetail", iID.Measure(i).New_Renamed, iID.BuildingDetail, ExportConn)
                Call ImpCopyTable("CoolRoofMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            ' Further tables are added by project year: after 2003, after 2004, after 2006 and
            ' after 2008, each gate copying the tables keyed by measure ID.
            If iProjectYear > 2003 Then
                Call ImpCopyTable("PrescribedMeasureDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("DCVMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("COSensorMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("WetCleaningMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PCDMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("DripIrrigationMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("DripIrrigationDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PumpOffControllerMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PumpOffControllerDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("ThermalOxidizerMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("ThermalOxidizerDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("ThermalOxidizerHXDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("WastewaterMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("WastewaterDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("ProcessChillerMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            If iProjectYear > 2004 Then
                Call ImpCopyTable("TankinsMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("DataPerMonth", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("CoolingTowerVSDDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("RCDoorMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("RCDoorDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("MeasureDemandReduction", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            If iProjectYear > 2006 Then
                Call ImpCopyTable("SteamTrapMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("LowSHGCWindowsMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("LowSHGCWindowsProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpUpdateIDMulti("BuildingDetail", "LowSHGCWindowsMeasure", iID.Measure(i).New_Renamed, iID.BuildingDetail, ExportConn)
                Call ImpCopyTable("PumpSystemMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PumpSystemDetails", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("PumpSystemOperMode", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            If iProjectYear > 2008 Then
                Call ImpCopyTable("FanSystemMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("FanSystemProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
                Call ImpCopyTable("FanSystemOperatingMode", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            ' HVAC and EconoCycle measures are copied for every year, each with its detail and
            ' building references remapped.
            Call ImpCopyTable("HVACMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpUpdateIDMulti("HVACDetail", "HVACMeasure", iID.Measure(i).New_Renamed, iID.HVACDetail, ExportConn)
            Call ImpUpdateIDMulti("BuildingDetail", "HVACMeasure", iID.Measure(i).New_Renamed, iID.BuildingDetail, ExportConn)

            Call ImpCopyTable("EconoCycleMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpUpdateIDMulti("EconoCycleDetail", "EconoCycleMeasure", iID.Measure(i).New_Renamed, iID.EconoCycleDetail, ExportConn)
            Call ImpUpdateIDMulti("BuildingDetail", "EconoCycleMeasure", iID.Measure(i).New_Renamed, iID.BuildingDetail, ExportConn)

            'Engage
            Call ImpCopyTable("EngageMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageSpecifications", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageBuildingSeasons", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageBuildingOperations", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageEconoCycleMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageEconoCycleDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageHVACMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageHVACProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageLowSHGCWindowsMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageLowSHGCWindowsProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageVavRetrofitMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageVavRetrofitProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageVSDTowerFansMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageVSDTowerFansProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageSplitPackageMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageSplitPackageProperties", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("EngageCoolRoof", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
        Next i
        
        'Update BoilerDetail Table
        NewPercent(87)
        ' Boiler details are copied by boiler ID only for project years before 2003; later years
        ' copied them keyed by measure above.
        If iProjectYear < 2003 Then
            For i = 0 To UBound(iID.BoilerDetail)
                Call ImpCopyTable("BoilerDetail", iID.BoilerDetail(i).Old, ImportConn, ExportConn, iID.BoilerDetail(i).New_Renamed)
            Next i
        End If
        
        'Update HVACDetail Table
        NewPercent(88)
        For i = 0 To UBound(iID.HVACDetail)
            Call ImpCopyTable("HVACDetail", iID.HVACDetail(i).Old, ImportConn, ExportConn, iID.HVACDetail(i).New_Renamed)
        Next i
        
        'Update EconoCycleDetail Table
        NewPercent(89)
        For i = 0 To UBound(iID.EconoCycleDetail)
            Call ImpCopyTable("EconoCycleDetail", iID.EconoCycleDetail(i).Old, ImportConn, ExportConn, iID.EconoCycleDetail(i).New_Renamed)
        Next i

        NewPercent(90)
        ' Building definitions above 17 are copied with their new ID and chosen name, together
        ' with their wall, window, door and HVAC definitions keyed by the same type ID.
        For i = 0 To UBound(iID.BldgType)
            If iID.BldgType(i).Old > 17 Then
                Call ImpCopyTable("BuildingDef", iID.BldgType(i).Old, ImportConn, ExportConn, iID.BldgType(i).New_Renamed, , sName.Buildings(i))
                Call ImpCopyTable("WallDef", iID.BldgType(i).Old, ImportConn, ExportConn, iID.BldgType(i).New_Renamed)
                Call ImpCopyTable("WindowDef", iID.BldgType(i).Old, ImportConn, ExportConn, iID.BldgType(i).New_Renamed)
                Call ImpCopyTable("DoorDef", iID.BldgType(i).Old, ImportConn, ExportConn, iID.BldgType(i).New_Renamed)
                Call ImpCopyTable("HVACDef", iID.BldgType(i).Old, ImportConn, ExportConn, iID.BldgType(i).New_Renamed)
            End If
        Next i

        'Update MeasureGeneral Table
        NewPercent(94)
        For i = 0 To UBound(iID.Measure)
            Call ImpCopyTable("InjectionMolderMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("CalcMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("VSDMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpUpdateIDMulti("MotorDetail", "VSDMeasure", iID.Measure(i).New_Renamed, iID.MotorDetails, ExportConn)
            Call ImpUpdateIDMulti("MeasurementID", "VSDMeasure", iID.Measure(i).New_Renamed, iID.MotorFieldMeasurement, ExportConn)
            Call ImpUpdateIDMulti("BuildingDetail", "VSDMeasure", iID.Measure(i).New_Renamed, iID.BuildingDetail, ExportConn)
            Call ImpCopyTable("CalcDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("MVDetail", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("GeneralMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            If iProjectYear > 2007 Then
                Call ImpCopyTable("MarketTransformationMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            End If
            ' Set inside the loop, so the bar shows 98 from the first measure on.
            NewPercent(98)
            Call ImpCopyTable("MeasureDemand", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("InstallMeasure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
            Call ImpCopyTable("Year1Measure", iID.Measure(i).Old, ImportConn, ExportConn, iID.Measure(i).New_Renamed)
        Next i

        'Update Project Reports
        NewPercent(99)
        ' Report tables are keyed by project ID.
        Call ImpCopyTable("InstallReport", iID.Project.Old, ImportConn, ExportConn, iID.Project.New_Renamed)
        Call ImpCopyTable("Year1Report", iID.Project.Old, ImportConn, ExportConn, iID.Project.New_Renamed)
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : ImportMeasure
    ' DateTime  : 7/20/2009 10:41
    ' Purpose   : Copies one measure that has an existing ID from one database to a destination measure
    '           : Useful if the specific measure ID is known
    '---------------------------------------------------------------------------------------
    '
    Public Function ImportMeasure(ByRef ProjectID As Integer, ByRef NewMeasureID As Integer, ByRef ExpConn As ADODB.Connection, ByRef OrigMeasureID As Integer, ByRef ImpConn As ADODB.Connection, Optional ByVal bOverwrite As Boolean = False, Optional ByVal bNewDependentIDs As Boolean = True)
    
        Dim iCalcMeth As GlobalVars.CalcMethod
        Dim iMeasType As GlobalVars.MeasureType
        Dim iBuildID As Short
        Dim rsMeasure As ADODB.Recordset
        Dim iUtilityID As Integer
        Dim iGroupID As Integer

        ' The measure row is always overwritten under NewMeasureID, whatever bOverwrite says;
        ' bOverwrite applies to the child tables copied below.
        Call ImpCopyTable("Measure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , True)

        'Set the ProgramTypeID to the Utility Company
        If LookupIntegerField("ProgramTypeID", "Measure", "ID=" & CStr(NewMeasureID), -1, ExpConn) < 1 Then
            ' When the copied measure's ProgramTypeID is below 1, its UtilityID is written into
            ' ProgramTypeID.
            iUtilityID = LookupIntegerField("UtilityID", "Measure", "ID=" & CStr(NewMeasureID), -1, ExpConn)
            SetIntegerField("ProgramTypeID", "Measure", "ID=" & CStr(NewMeasureID), iUtilityID, ExpConn)
        End If

        'Get the Calc method and measure type of the original measure
        iCalcMeth = LookupIntegerField("CalcMethodID", "Measure", "ID=" & CStr(OrigMeasureID), -1, ImpConn)
        ' Calc method and measure type are read from the import copy, so the branch follows the
        ' source measure even if the export row differs.
        iMeasType = LookupIntegerField("MeasureTypeID", "Measure", "ID=" & CStr(OrigMeasureID), -1, ImpConn)

        ' Calculated measures copy CalcMeasure and CalcDetail for the four listed types, or the
        ' air compressor table; other types copy nothing beyond the measure row.
        If iCalcMeth = GlobalVars.CalcMethod.METHOD_CALC_SAVINGS Then
            'This is a calculated measure
            Select Case iMeasType
                Case GlobalVars.MeasureType.TYPE_LIGHTING, GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.MeasureType.TYPE_VSD, GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL
                    Call ImpCopyTable("CalcMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("CalcDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                Case GlobalVars.MeasureType.TYPE_AIR_COMP
                    Call ImpCopyTable("AirCompressorMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

            End Select
        ElseIf iCalcMeth = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS Then
            'This is a measured measure
            Select Case iMeasType
                ' General measured measures copy no extra table.
                Case GlobalVars.MeasureType.TYPE_GENERAL

                Case GlobalVars.MeasureType.TYPE_LIGHTING
                    Call ImpCopyTable("LightingMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("LightingDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("LightingDetailCustom", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL
                    Call ImpCopyTable("LightingControlMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("LightingControlDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("LightingControlDetailCustom", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_HVAC
                    Call ImpCopyTable("HVACMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    
                    ' The parent HVACMeasure row is copied first so ImportDependentRecord can read
                    ' the old HVACDetail ID from it in the export database, copy that detail under
                    ' a fresh ID and write the fresh ID back to the parent.
                    Call ImportDependentRecord("HVACMeasure", "HVACDetail", NewMeasureID, "HVACDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    If iProjectYear >= 2005 Then
                        ' The HVACDetailExist link is imported only for 2005 and later and only
                        ' when the field holds a positive ID.
                        iGroupID = LookupIntegerField("HVACDetailExist", "HVACMeasure", "ID=" & CStr(NewMeasureID), -1, ExpConn)
                        If iGroupID > 0 Then
                            Call ImportDependentRecord("HVACMeasure", "HVACDetail", NewMeasureID, "HVACDetailExist", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        End If
                    End If
                    ' The building import returns the building's new ID, which becomes the parent
                    ' for importing its StartStopTimes schedule; this pairing repeats for every
                    ' type that has a building.
                    iBuildID = ImportDependentRecord("HVACMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    
                Case GlobalVars.MeasureType.TYPE_VSD
                    Call ImpCopyTable("VSDMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImportDependentRecord("VSDMeasure", "MotorDetails", NewMeasureID, "MotorDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("VSDMeasure", "MotorFieldMeasurement", NewMeasureID, "MeasurementID", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    iBuildID = ImportDependentRecord("VSDMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)

                Case GlobalVars.MeasureType.TYPE_BOILER
                    ' Up to 2002 the boiler pair and building hang off BoilerMeasure; later years
                    ' key BoilerDetail by measure ID and take the building from it.
                    If iProjectYear <= 2002 Then
                        Call ImpCopyTable("BoilerMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                        Call ImportDependentRecord("BoilerMeasure", "BoilerDetail", NewMeasureID, "ExistingBoiler", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        Call ImportDependentRecord("BoilerMeasure", "BoilerDetail", NewMeasureID, "ProposedBoiler", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        iBuildID = ImportDependentRecord("BoilerMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Else
                        Call ImpCopyTable("BoilerDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                        iBuildID = ImportDependentRecord("BoilerDetail", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    End If

                Case GlobalVars.MeasureType.TYPE_PVSD
                    Call ImpCopyTable("PVSDMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImportDependentRecord("PVSDMeasure", "MotorDetails", NewMeasureID, "DetailID", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("PVSDMeasure", "MotorFieldMeasurement", NewMeasureID, "MeasurementID", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("PVSDMeasure", "OperatingPercentages", NewMeasureID, "OpPercentageIDE", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("PVSDMeasure", "OperatingPercentages", NewMeasureID, "OpPercentageIDP", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)

                Case GlobalVars.MeasureType.TYPE_INJ_MOLD
                    Call ImpCopyTable("InjectionMolderMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_MOTOR
                    Call ImpCopyTable("MotorMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImportDependentRecord("MotorMeasure", "MotorDetails", NewMeasureID, "DetailIDE", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("MotorMeasure", "MotorDetails", NewMeasureID, "DetailIDP", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("MotorMeasure", "MotorFieldMeasurement", NewMeasureID, "MeasurementID", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)

                Case GlobalVars.MeasureType.TYPE_AIR_COMP
                    Call ImpCopyTable("AirCompressorMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    If iProjectYear < 2004 Then
                        ' iBuildID is reused to hold OpHoursID. A 0 means no separate hours row,
                        ' so HoursPerMonth rows keyed by the measure ID are copied instead;
                        ' otherwise the hours row is imported as a dependent record.
                        iBuildID = LookupIntegerField("OpHoursID", "AirCompressorMeasure", "ID=" & CStr(OrigMeasureID), -1, ImpConn)
                        If iBuildID = 0 Then
                            Call ImpCopyTable("HoursPerMonth", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                        Else
                            Call ImportDependentRecord("AirCompressorMeasure", "HoursPerMonth", NewMeasureID, "OpHoursID", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        End If
                    Else
                        Call ImpCopyTable("AirCompressorDetails", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                        Call ImpCopyTable("AirCompressorDayType", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    End If

                Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE
                    If iProjectYear < 2006 Then
                        'Econo Cycle was an HVAC-like measure before 2006
                        Call ImpCopyTable("EconoCycleMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                        Call ImportDependentRecord("EconoCycleMeasure", "EconoCycleDetail", NewMeasureID, "EconoCycleDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        iBuildID = ImportDependentRecord("EconoCycleMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Else
                        Call ImpCopyTable("HVACMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                        Call ImportDependentRecord("HVACMeasure", "HVACDetail", NewMeasureID, "HVACDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        If iProjectYear >= 2005 Then
                            Call ImportDependentRecord("HVACMeasure", "HVACDetail", NewMeasureID, "HVACDetailExist", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        End If
                        iBuildID = ImportDependentRecord("HVACMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                        Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    End If

                Case GlobalVars.MeasureType.TYPE_DAIRY_PUMP
                    Call ImpCopyTable("DairyPumpMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)


                Case GlobalVars.MeasureType.TYPE_COOLROOF
                    Call ImpCopyTable("CoolRoofMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                ' Chiller VSD reuses the HVAC tables and the building and schedule chain, without
                ' the HVACDetailExist step.
                Case GlobalVars.MeasureType.TYPE_CHILLER_VSD
                    Call ImpCopyTable("HVACMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImportDependentRecord("HVACMeasure", "HVACDetail", NewMeasureID, "HVACDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    iBuildID = ImportDependentRecord("HVACMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)

                Case GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT
                    Call ImpCopyTable("DCVMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR
                    Call ImpCopyTable("COSensorMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_WET_CLEANING
                    Call ImpCopyTable("WetCleaningMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_PULSE_COOLING
                    Call ImpCopyTable("PCDMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION
                    Call ImpCopyTable("DripIrrigationMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("DripIrrigationDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL
                    Call ImpCopyTable("PumpOffControllerMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("PumpOffControllerDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO
                    Call ImpCopyTable("WasteWaterMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER
                    Call ImpCopyTable("ThermalOxidizerMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("ThermalOxidizerDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("ThermalOxidizerHXDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_PROCESS_CHILLER
                    Call ImpCopyTable("ProcessChillerMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                ' Cooling tower VSD also copies CoolingTowerVSDDetail keyed by measure ID.
                Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD
                    Call ImpCopyTable("HVACMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImportDependentRecord("HVACMeasure", "HVACDetail", NewMeasureID, "HVACDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImpCopyTable("CoolingTowerVSDDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    iBuildID = ImportDependentRecord("HVACMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)

                Case GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK
                    Call ImpCopyTable("TankinsMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("DataPerMonth", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS
                    Call ImpCopyTable("RCDoorMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("RCDoorDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("DataPerMonth", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                    Call ImpCopyTable("PeakLightingMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("PeakLightingDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("PeakLightingDetailCustom", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_STEAM_TRAP
                    Call ImpCopyTable("SteamTrapMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS
                    Call ImpCopyTable("LowSHGCWindowsMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("LowSHGCWindowsProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    iBuildID = ImportDependentRecord("LowSHGCWindowsMeasure", "BuildingDetail", NewMeasureID, "BuildingDetail", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)
                    Call ImportDependentRecord("BuildingDetail", "StartStopTimes", iBuildID, "StartStopTimes", ExpConn, ImpConn, bOverwrite, bNewDependentIDs)

                Case GlobalVars.MeasureType.TYPE_PUMPING_SYSTEM
                    Call ImpCopyTable("PumpSystemMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("PumpSystemDetails", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("PumpSystemOperMode", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                ' Each of these types copies the four shared tables for measure, specifications,
                ' seasons and operations keyed by measure ID, then its own measure and property
                ' tables.
                Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageVSDTowerFansMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageVSDTowerFansProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
            
                Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageEconoCycleMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageEconoCycleDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_HVAC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageHVACMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageHVACProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    
                Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageLowSHGCWindowsMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageLowSHGCWindowsProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
            
                Case GlobalVars.MeasureType.TYPE_VAV_RETROFIT_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageVavRetrofitMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageVavRetrofitProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSplitPackageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSplitPackageProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
            
                Case GlobalVars.MeasureType.TYPE_FAN_SYSTEM
                    Call ImpCopyTable("FanSystemMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("FanSystemProperties", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("FanSystemOperatingMode", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)

                Case GlobalVars.MeasureType.TYPE_COOLROOF_ENGAGE
                    Call ImpCopyTable("EngageMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageSpecifications", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingSeasons", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageBuildingOperations", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
                    Call ImpCopyTable("EngageCoolRoof", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
            End Select
        ElseIf iCalcMeth = GlobalVars.CalcMethod.METHOD_PRESCRIBED Then
            'This is a prescribed measure
            Select Case iMeasType
                ' Prescribed measures of the listed types copy PrescribedMeasureDetail; any other
                ' prescribed type copies nothing beyond the measure row.
                Case GlobalVars.MeasureType.TYPE_GENERAL, GlobalVars.MeasureType.TYPE_LIGHTING, GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.MeasureType.TYPE_VSD, GlobalVars.MeasureType.TYPE_BOILER, GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL, GlobalVars.MeasureType.TYPE_FOOD_SVC, GlobalVars.MeasureType.TYPE_REFRIGERATION, GlobalVars.MeasureType.TYPE_AGRICULTURE
                    Call ImpCopyTable("PrescribedMeasureDetail", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
            End Select
        Else
            'This is a general measure - Fall Through
            Call ImpCopyTable("GeneralMeasure", OrigMeasureID, ImpConn, ExpConn, NewMeasureID, , , , bOverwrite)
        End If

        'Finally make sure the measure exists for the project
        rsMeasure = New ADODB.Recordset
        ' Adds the project-measure link only when it is missing, so importing the same measure
        ' again does not duplicate the link.
        rsMeasure.Open("SELECT * FROM ProjectMeasure WHERE ProjectID=" & CStr(ProjectID) & " AND MeasureID=" & CStr(NewMeasureID), ExpConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If rsMeasure.BOF Then
            rsMeasure.AddNew()
            rsMeasure.Fields("ProjectID").Value = ProjectID
            rsMeasure.Fields("MeasureID").Value = NewMeasureID
            rsMeasure.Update()
        End If
        rsMeasure.Close()

    End Function
    
    ''' <summary>
    ''' The child's old ID is read from the parent row in the export database, so the parent must
    ''' already have been copied there and still hold the import's child ID. Example: HVACMeasure 50
    ''' holds HVACDetail 7; with new IDs on and an HVACDetail maximum of 119, detail 7 is copied as
    ''' 120, the parent field is set to 120, and 120 is returned. IDs pass through Short values
    ''' here, which end at 32767.
    ''' </summary>
    Private Function ImportDependentRecord(ByVal ParentTable As String, ByVal ChildTable As String, ByVal ParentID As Short, ByVal ChildIDField As String, ByRef ExpConn As ADODB.Connection, ByRef ImpConn As ADODB.Connection, Optional ByVal bOverwrite As Boolean = False, Optional ByVal bNewDependentIDs As Boolean = True) As Short
        'Imports a table that is dependent on Parent table by ChildIDField.  The indexed portion of the field is deleted then reimported
        '   ParentTable  -- e.g. MotorMeasure
        '   ChildTable  -- e.g. MotorDetails
        '   ParentID -- The ID of the Parent record
        '   ChildIDField -- The name of the ID of the child table, e.g. DetailIDE
        'Returns the newly imported ChildID
        Dim iOldID As Short, iChildID As Short

        iOldID = LookupIntegerField(ChildIDField, ParentTable, "ID=" & CStr(ParentID), -1, ExpConn)

        ' With bNewDependentIDs False the child keeps its old ID, so ImpCopyTable skips the copy
        ' when that ID already has rows, unless bOverwrite deletes them first.
        iChildID = IIf(bNewDependentIDs, getNewID(ChildTable, ExpConn), iOldID)

        Call ImpCopyTable(ChildTable, iOldID, ImpConn, ExpConn, iChildID, , , , bOverwrite)
        ' The parent field is written even when the copy added nothing, so the parent always ends
        ' up pointing at iChildID.
        Call SetIntegerField(ChildIDField, ParentTable, "ID=" & CStr(ParentID), iChildID, ExpConn)
        ImportDependentRecord = iChildID
    End Function
    
    '---------------------------------------------------------------------------------------
    ' Procedure : SetIntegerField
    ' DateTime  : 11/29/2005 09:30
    ' Purpose   : Sets an integer field in an existing table
    '---------------------------------------------------------------------------------------
    '
    Private Sub SetIntegerField(ByVal sField As String, ByVal sTable As String, ByVal sCrit As String, ByVal iValue As Short, Optional ByRef DBConn As ADODB.Connection = Nothing)
        Dim rs As ADODB.Recordset
        Dim sSQL As String

        rs = New ADODB.Recordset
        sSQL = "SELECT * FROM " & sTable
        ' An empty or blank criterion selects the whole table, and only the first row is then
        ' changed.
        If Len(Trim(sCrit)) > 0 Then
            sSQL = sSQL & " WHERE " & sCrit
        End If
        ' Without a connection the module falls back to WorkingDatabase.
        If DBConn Is Nothing Then
            rs.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        Else
            rs.Open(sSQL, DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        End If
        ' No matching row means nothing is written and no error is raised.
        If Not rs.EOF Then
            rs.Fields(sField).Value = iValue
            rs.Update()
        End If
        rs.Close()
    End Sub
End Module
