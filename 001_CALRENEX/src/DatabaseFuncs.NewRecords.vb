Option Strict Off
Option Explicit On

Imports ADODB

Partial Module DatabaseFuncs
	
    ''' <summary>
    ''' Adds one sponsor row to FinalDatabase with every field defaulted except ID and Name, and
    ''' returns the new ID. This function does not copy the row to WorkingDatabase or link it to a
    ''' project.
    ''' </summary>
    Public Function CreateNewEmptySponsor(ByRef sNewSponsor As String) As Short
	'Purpose: This function will create a Sponsor with default values.
	'This Sponsor will automatically have it's Name changed to sNewSponsor
	'Inputs:
	'     sNewSponsor - Name of the new Sponsor
	
        Dim oRsTable As Recordset
        Dim oFld As Field
        Dim iNewID As Short
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM Sponsor ORDER BY ID", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The new ID is the highest existing ID plus one, because the rows are ordered by ID and
        ' the last one is read. For example, IDs 1, 2 and 7 give 8. An empty table gives 1.
        If CountRecords(oRsTable) > 0 Then
            oRsTable.MoveLast()
            ' The result is stored in a Short, so a last ID of 32767 makes the conversion throw an
            ' OverflowException.
            iNewID = oRsTable.Fields("ID").Value + 1
        Else
            iNewID = 1
        End If
		
        oRsTable.AddNew()
        ' Every field except ID and Name is set to a non-Null default: a single space for string
        ' types and 0 for all others.
        For Each oFld In oRsTable.Fields
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            ElseIf oFld.Name = "Name" Then 
                oFld.Value = sNewSponsor
            Else
                If IsStringType(oFld.Type) Then
                    oFld.Value = " "
                Else
                    oFld.Value = 0
                End If
            End If
        Next
		
        ' This is set after the loop so it overrides the single space written there. It marks
        ' frmProjSponsor1 as still needing input.
        oRsTable.Fields("MissingData").Value = "frmProjSponsor1,"
		
        ' Update commits the AddNew row; closing without it would discard the row.
        oRsTable.Update()
        oRsTable.Close()
		
        CreateNewEmptySponsor = iNewID
		
    End Function
	
    Public Function CreateNewEmptyPayee(ByRef iProjID As Integer) As Short
	'Purpose: This function will create a new third party payee
	'that has no values. The ID is returned so that it may be used.
	'The new record is copied to the Working Database so that we will
	'know that the data has been modified.
	'Inputs: iProjID = ID of the project (not used).
	'Outputs: Returns the ID of the new payee
	
        Dim oRsTable As Recordset
        Dim oFld As Field
        Dim iNewID As Short
        Dim sTableName As String
        Dim sSQL As String

        ' getNewID returns a wider value that CShort narrows, so a value above 32767 throws here.
        iNewID = CShort(getNewID("ThirdPartyPayee", FinalDatabase, "ID"))
		
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM ThirdPartyPayee ORDER BY ID", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        oRsTable.AddNew()
		
        For Each oFld In oRsTable.Fields
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            Else
                If IsStringType(oFld.Type) Then
                    oFld.Value = " "
                Else
                    oFld.Value = 0
                End If
            End If
        Next

        oRsTable.Fields("MissingData").Value = "frmThirdPartyPayee,"
        ' The row must be committed before CopyTableData runs so the copy finds it in
        ' FinalDatabase.
        oRsTable.Update()
        oRsTable.Close()

        'Copy the newly added data to the WORKING database. Now we know it
        'changed...
        CopyTableData("ThirdPartyPayee", iNewID, WorkingDatabase, FinalDatabase)
		
        CreateNewEmptyPayee = iNewID
		
    End Function
	
    Public Function CreateNewEmptyCustomer(ByRef iProjectID As Short) As Short
	'Purpose: To create a new Customer that is empty of data and link
	'it to current Project
	'Inputs:  iProjectID - ID of the project in which the new Customer will be linked to.
	'Outputs: ID of the newly added Customer
	
        Dim oRsTable As Recordset
        Dim oFld As Field
        Dim iNewID As Short
        Dim sTableName As String
	
        oRsTable = New Recordset
	
        ' get max id number
        oRsTable.Open("SELECT MAX(ID) FROM Customer", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' MAX(ID) returns a single NULL row when the table is empty, so the new ID then depends on
        ' what SafeCInt returns for that field.
        iNewID = SafeCInt(oRsTable.Fields(0)) + 1
        oRsTable.Close()
		
        ' The same Recordset object can be reopened once it has been closed.
        oRsTable.Open("SELECT * FROM Customer ORDER BY ID", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        oRsTable.AddNew()
		
        For Each oFld In oRsTable.Fields
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            Else
                If IsStringType(oFld.Type) Then
                    oFld.Value = " "
                Else
                    oFld.Value = 0
                End If
            End If
        Next
		
        oRsTable.Fields("MissingData").Value = "frmCustomerData1,"
		
        oRsTable.Update()
        oRsTable.Close()
		
        'Copy the newly added CUSTOMER data to the WORKING database. Now we know it
        'changed...
        sTableName = "Customer"
        ' The customer row is copied before its link row exists, and the link table is copied
        ' afterwards by project ID.
        CopyTableData(sTableName, iNewID, WorkingDatabase, FinalDatabase)
		
        ' This adds the ProjectCustomer row that ties the new customer to iProjectID.
        oRsTable.Open("SELECT * FROM ProjectCustomer", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        oRsTable.AddNew()

        oRsTable.Fields("ProjectID").Value = iProjectID
        oRsTable.Fields("CustomerID").Value = iNewID
        oRsTable.Update()
        oRsTable.Close()
		
        sTableName = "ProjectCustomer"
        ' CopyLinkTables is keyed by project, not by the new customer, so it covers that project's
        ' link rows.
        CopyLinkTables(sTableName, iProjectID, WorkingDatabase, FinalDatabase)
		
        CreateNewEmptyCustomer = iNewID
		
    End Function
	
    Public Function CreateNewEmptySite(ByRef iProjectID As Short) As Short
	'Purpose: This function will create a Site with default values.
	'Inputs:
	'     iProjectID - ID of Project in which the new Site will be linked to
	
	'Details:
	'Creating a new Site will consist of three steps:
	'1) Adding the new Site table
	'2) Adding a new ProjectID to table ProjectSite
	'3) Linking both together
	
        Dim oRsTable As Recordset
        Dim oFld As Field
        Dim iNewID As Short
        Dim nDataType As DataTypeEnum
        Dim sTableName As String
	
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM Site ORDER BY ID", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Site IDs use the same last-ID-plus-one rule as sponsors.
        If CountRecords(oRsTable) > 0 Then
            oRsTable.MoveLast()
		    iNewID = oRsTable.Fields("ID").Value + 1
        Else
            iNewID = 1
        End If
		
        oRsTable.AddNew()
        For Each oFld In oRsTable.Fields
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            Else
                If IsStringType(oFld.Type) Then
                    oFld.Value = " "
                Else
                    oFld.Value = 0
                End If
            End If
        Next
		
        ' A new site has both site data forms pending.
        oRsTable.Fields("MissingData").Value = "frmSiteData1,frmSiteData2,"
        oRsTable.Update()
        oRsTable.Close()
		
        'Copy the newly added data to the WORKING database. Now we know it
        'changed...
        sTableName = "Site"
        CopyTableData(sTableName, iNewID, WorkingDatabase, FinalDatabase)
		
        ' insert into Project link table
        oRsTable.Open("SELECT * FROM ProjectSite", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        oRsTable.AddNew()
		
        oRsTable.Fields("ProjectID").Value = iProjectID
        oRsTable.Fields("SiteID").Value = iNewID
        oRsTable.Update()
        oRsTable.Close()
		
        sTableName = "ProjectSite"
        CopyLinkTables(sTableName, iProjectID, WorkingDatabase, FinalDatabase)
		
        CreateNewEmptySite = iNewID
		
    End Function
	
    Public Function CreateNewEmptyMeter(ByRef iSiteID As Short) As Short
	'Purpose: This function will create a Meter with default values.
	'Inputs:
	'     iSiteID - ID of the Site in which the new Meter will be linked to
	
        Dim oRsTable As Recordset
        Dim oFld As Field
        Dim iNewID As Short
        Dim iProjectID As Short
        Dim nDataType As DataTypeEnum
        Dim sTableName As String
	
        iProjectID = CShort(SiteID2ProjectID(iSiteID))
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM Meter ORDER BY ID", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CountRecords(oRsTable) > 0 Then
            oRsTable.MoveLast()
            iNewID = oRsTable.Fields("ID").Value + 1
        Else
            iNewID = 1
        End If
		
        oRsTable.AddNew()
        For Each oFld In oRsTable.Fields
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            ElseIf oFld.Name = "SiteID" Then 
                oFld.Value = iSiteID
            Else
                If IsStringType(oFld.Type) Then
                    oFld.Value = " "
                Else
                    oFld.Value = 0
                End If
            End If
        Next
		
        ' This function writes no MissingData entry for meters.
        oRsTable.Update()
        oRsTable.Close()
		
        'Copy the newly added data to the WORKING database. Now we know it
        'changed...
        sTableName = "Meter"
        CopyTableData(sTableName, iNewID, WorkingDatabase, FinalDatabase)
		
        CreateNewEmptyMeter = iNewID
		
    End Function
	
	
    Public Function CreateNewEmptyMeasure(ByRef iProjectID As Short) As Short
	'Purpose: This function will create a Measure with default values for
	'the specified Project. The calling function must then fill in values
	'for the Measure after calling this function.
	'Inputs:
	'     iProjectID - ID of Project in which the new Measure will be linked to
	'OutPuts:
	'     ID of newly added measure
	
	'Details:
	'Creating a new Measure will consist of three steps:
	'1) Adding the new Measure table
	'2) Adding a new ProjectID to table ProjectMeasure
	'3) Linking both together
	
        Dim oRsTable As Recordset
        Dim oFld As Field
        Dim iNewID As Short
        Dim nDataType As DataTypeEnum
        Dim sTableName As String
	
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM Measure ORDER BY ID", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CountRecords(oRsTable) > 0 Then
            oRsTable.MoveLast()
            iNewID = oRsTable.Fields("ID").Value + 1
        Else
            iNewID = 1
        End If
		
        oRsTable.AddNew()
        For Each oFld In oRsTable.Fields
            ' DEEREligible is skipped by the loop, so it keeps whatever value the new row starts
            ' with.
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            Else
                'Leave this field alone for now
                If oFld.Name = "DEEREligible" Then
                Else
                    If IsStringType(oFld.Type) Then
                        oFld.Value = " "
                    Else
                        oFld.Value = 0
                    End If
                End If
            End If
        Next
		
        ' Only the general measure form is listed at first. SetInitialMeasureMissingData later
        ' adds the type-specific forms and keeps this one.
        oRsTable.Fields("MissingData").Value = "frmMeasureData1,"
        oRsTable.Update()
        oRsTable.Close()
		
        ' MVDetail shares its ID with the measure. If a row with that ID already exists, it is
        ' reset to defaults rather than added a second time.
        oRsTable.Open("SELECT * FROM MVDetail WHERE ID=" & CStr(iNewID), FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CountRecords(oRsTable) = 0 Then oRsTable.AddNew()
        For Each oFld In oRsTable.Fields
            If oFld.Name = "ID" Then
                oFld.Value = iNewID
            Else
                If IsStringType(oFld.Type) Then
                    oFld.Value = " "
                Else
                    oFld.Value = 0
                End If
            End If
        Next
        oRsTable.Update()
        oRsTable.Close()
		
        'Copy the newly added data to the WORKING database. Now we know it
        'changed...
        sTableName = "Measure"
        ' Both rows are copied only after both have been committed to FinalDatabase.
        CopyTableData(sTableName, iNewID, WorkingDatabase, FinalDatabase)
        sTableName = "MVDetail"
        CopyTableData(sTableName, iNewID, WorkingDatabase, FinalDatabase)
		
        ' insert into Project link table
        oRsTable.Open("SELECT * FROM ProjectMeasure", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' This adds the ProjectMeasure row that ties the new measure to iProjectID.
        oRsTable.AddNew()
        oRsTable.Fields("ProjectID").Value = iProjectID
        oRsTable.Fields("MeasureID").Value = iNewID
        oRsTable.Update()
        oRsTable.Close()
		
        sTableName = "ProjectMeasure"
        CopyLinkTables(sTableName, iProjectID, WorkingDatabase, FinalDatabase)
		
        CreateNewEmptyMeasure = iNewID
		
    End Function
	
	
    ''' <summary>
    ''' Rebuilds the measure's MissingData list, a comma-separated list of the data-entry forms
    ''' still to be filled in, from its measure type and calculation method. The result replaces the
    ''' previous value, and only frmMeasureData1 is carried over from it.
    ''' </summary>
    Public Sub SetInitialMeasureMissingData(ByRef iMeasID As Short, ByRef iType As CALRENEX.MeasureType, Optional ByRef iCalc As CALRENEX.CalcMethod = CALRENEX.CalcMethod.METHOD_MEASURED_SAVINGS)
		
        Dim sMD As String
        Dim sOldMD As String

        ' The old value is read before anything is written so that a still-pending frmMeasureData1
        ' can be kept.
        sOldMD = LookupStringField("MissingData", "Measure", "ID=" & CStr(iMeasID), "", Nothing)
        sMD = ""

        ' For calculated savings, only the air compressor type gets its own form. Every other
        ' type, including TYPE_LIGHTING as passed by CreateCSEntry, gets frmCalcSavings1.
        If iCalc = CALRENEX.CalcMethod.METHOD_CALC_SAVINGS Then
            Select Case iType
                Case CALRENEX.MeasureType.TYPE_AIR_COMP
                    sMD = "frmCSAirComp1,"
                Case Else
                    sMD = "frmCalcSavings1,"
            End Select
        ElseIf iCalc = CALRENEX.CalcMethod.METHOD_MEASURED_SAVINGS Then
            ' A measured-savings type with no Case here leaves sMD empty, so no type-specific
            ' forms are listed for it.
            Select Case iType
                Case CALRENEX.MeasureType.TYPE_LIGHTING
                    sMD = "frmLighting1,frmLighting2,"

                Case CALRENEX.MeasureType.TYPE_HVAC
                    sMD = "frmHVACClgUnit1,frmBuildingDef1,"

                Case CALRENEX.MeasureType.TYPE_VSD
                    sMD = "frmHvacVSD1,frmMotorDetailsEx,frmBuildingDef1,"

                Case CALRENEX.MeasureType.TYPE_BOILER
                    ' The boiler forms depend on the project year: projects up to and including
                    ' 2002 use frmBoiler1 and frmBoiler2, and later projects use frmNewBoiler1.
                    If CALRENEX.iProjectYear <= 2002 Then
                        sMD = "frmBoiler1,frmBoiler2,"
                    Else
                        sMD = "frmNewBoiler1"
                    End If
                Case CALRENEX.MeasureType.TYPE_PVSD
                    sMD = "frmCMPVSD1,frmMotorDetailsEx,"
                Case CALRENEX.MeasureType.TYPE_INJ_MOLD
                    sMD = "frmInjMolder1"
                Case CALRENEX.MeasureType.TYPE_MOTOR
                    sMD = "frmCMMotors1,frmMotorDetailsEx,frmMotorDetailsPr,"
                Case CALRENEX.MeasureType.TYPE_AIR_COMP
                    ' Air compressor projects before 2004 use the two frmCMAirComp forms. From
                    ' 2004 on they use the five frmAirComp04 forms.
                    If CALRENEX.iProjectYear < 2004 Then
                        sMD = "frmCMAirComp1,frmCMAirComp2,"
                    Else
                        sMD = "frmAirComp04_1,frmAirComp04_2,frmAirComp04_4,frmAirComp04_5,frmAirComp04_6,"
                    End If
                Case CALRENEX.MeasureType.TYPE_ECONO_CYCLE
                    sMD = "frmHVACClgUnit1,frmBuildingDef1,"
                Case CALRENEX.MeasureType.TYPE_DAIRY_PUMP
                    sMD = "frmCSDairyPumps1,"
                Case CALRENEX.MeasureType.TYPE_COOLROOF
                    sMD = "frmCoolRoof1"
                Case CALRENEX.MeasureType.TYPE_LIGHTING_CONTROL
                    sMD = "frmLightingControl1,frmLightingControl2,"
                Case CALRENEX.MeasureType.TYPE_DEMAND_CONTROL_VENT
                    sMD = "frmDCV1"
                Case CALRENEX.MeasureType.TYPE_GARAGE_CO_SENSOR
                    sMD = "frmCOSensor1"
                Case CALRENEX.MeasureType.TYPE_PULSE_COOLING
                    sMD = "frmPCD1"
                Case CALRENEX.MeasureType.TYPE_DRIP_IRRIGATION
                    sMD = "frmDripIrrigation1"
                Case CALRENEX.MeasureType.TYPE_PUMP_OFF_CONTROL
                    sMD = "frmPumpOffController1"
                Case CALRENEX.MeasureType.TYPE_THERMAL_OXIDIZER
                    sMD = "frmThermalOxidizers1"
                Case CALRENEX.MeasureType.TYPE_WASTEWATER_RETRO
                    sMD = "frmWasteWater1, frmWasteWater2a, frmWasteWater2b, frmWasteWater2c, frmWasteWater2d"
                Case CALRENEX.MeasureType.TYPE_PROCESS_CHILLER
                    sMD = "frmProcessChiller1"
                Case CALRENEX.MeasureType.TYPE_REFRIGERATED_TANK
                    sMD = "Tankins1,Tankins2,Tankins3"
                Case CALRENEX.MeasureType.TYPE_COOLING_TOWER_VSD
                    sMD = "frmHVACClgUnit1, CoolingTowerVSD2, frmBuildingDef1,"
                Case CALRENEX.MeasureType.TYPE_RAPID_CLOSE_DOORS
                    sMD = "RCDoors1, RCDoors2, RCDoors3"
                Case CALRENEX.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                    sMD = "frmPeakLighting1,frmPeakLighting2,"
                Case CALRENEX.MeasureType.TYPE_STEAM_TRAP
                    sMD = "SteamTrap1,SteamTrap2,"
                Case CALRENEX.MeasureType.TYPE_LOW_SHGC_WINDOWS
                    sMD = "LowSHGCWindows1,frmBuildingDef1,"
                Case CALRENEX.MeasureType.TYPE_PUMPING_SYSTEM
                    sMD = "PumpSystem1, PumpSystem2, PumpSystem3,"
                Case CALRENEX.MeasureType.TYPE_FAN_SYSTEM
                    sMD = "FanSystem1, FanSystem2, FanSystem3,"
            End Select
        ElseIf iCalc = CALRENEX.CalcMethod.METHOD_PRESCRIBED Then
            ' Prescribed measures start with no method-specific forms pending.
            sMD = ""
        Else
            ' Any other calculation method falls back to the three general forms; a market
            ' transformation type has its own one.
            Select Case iType
                Case CALRENEX.MeasureType.TYPE_INT_BALLAST_CMH_LAMP, CALRENEX.MeasureType.TYPE_RETRO_T5_LIGHTING, CALRENEX.MeasureType.TYPE_ECM_CONDENSOR_FAN, CALRENEX.MeasureType.TYPE_HIGH_EFF_POOL_HEATER, CALRENEX.MeasureType.TYPE_COMMERCIAL_LAUNDRY
                    sMD = "frmMarketTransformation,"
                Case Else
                    sMD = "frmGeneral1,frmGeneral2,frmGeneral3,"
            End Select
        End If
		
        ' The match ignores case. frmMeasureData1 is put back at the front so it stays first in
        ' the list.
        If InStr(1, sOldMD, "frmMeasureData1", CompareMethod.Text) > 0 Then
            sMD = "frmMeasureData1," & sMD
        End If
		
        ' Only WorkingDatabase is updated here. Single quotes are doubled so the list stays a
        ' valid SQL string literal.
        WorkingDatabase.Execute("UPDATE Measure SET MissingData='" & Replace(sMD, "'", "''") & "' WHERE ID=" & CStr(iMeasID))
		
    End Sub
	
	
    ''' <summary>
    ''' The CalcMeasure row uses the measure's own ID, so each measure has at most one such row.
    ''' Calling this a second time changes nothing and returns -1.
    ''' </summary>
    Public Function CreateCSEntry(ByRef iMeasID As Short) As Short
	'Purpose: Create an entry for CalcMeasures in the Working database and copy it
	'         over to the Final database
	'Inputs:  iMeasID - ID of measure
	'Outputs: -1 if a calcmeasure entry already exists otherwise returns iMeasID
		
        Dim oFld As Field
        Dim oRsTable As Recordset

        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM CalcMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If a row already exists, nothing is written and MissingData is left as it is.
        If oRsTable.EOF = False Then
            CreateCSEntry = -1
        Else
            oRsTable.AddNew()
		
            With oRsTable
                For Each oFld In .Fields
                    If oFld.Name = "ID" Then
                        oFld.Value = iMeasID
                    Else
                        If IsStringType(oFld.Type) Then
                            oFld.Value = " "
                        Else
                            oFld.Value = 0
                        End If
                    End If
                Next
            End With
		
            oRsTable.Update()
		
            CreateCSEntry = iMeasID

            CopyTableData("CalcMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
            ' The type passed here only matters for air compressors, so this call sets the pending
            ' list to frmCalcSavings1, keeping frmMeasureData1 if it was still pending.
            SetInitialMeasureMissingData(iMeasID, CALRENEX.MeasureType.TYPE_LIGHTING, CALRENEX.CalcMethod.METHOD_CALC_SAVINGS)
        End If
		
        ' This runs on both paths, so the recordset is closed whether or not a row was added.
        oRsTable.Close()
		
    End Function
	
	
    ''' <summary>
    ''' The LightingMeasure row uses the measure's own ID. If a row already exists, the function
    ''' returns -1 and writes nothing.
    ''' </summary>
    Public Function CreateLightingEntry(ByRef iMeasID As Short) As Short
	'Purpose: Create an entry for Lighting measures in the Working database and copy it
	'         over to the Final database
	'Inputs:  iMeasID - ID of measure
	'Outputs: -1 if a lighting measure entry already exists otherwise returns iMeasID
	
        Dim oFld As Field
        Dim oRsTable As Recordset
		
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM LightingMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRsTable.EOF = False Then
            CreateLightingEntry = -1
        Else
            oRsTable.AddNew()
		
            With oRsTable
                For Each oFld In .Fields
                    If oFld.Name = "ID" Then
                        oFld.Value = iMeasID
                    Else
                        If IsStringType(oFld.Type) Then
                            oFld.Value = " "
                        Else
                            oFld.Value = 0
                        End If
                    End If
                Next
            End With
		
            oRsTable.Update()
            CreateLightingEntry = iMeasID
		
            CopyTableData("LightingMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
            ' This sets the pending list to the two lighting forms, keeping frmMeasureData1 if it
            ' was still pending.
            SetInitialMeasureMissingData(iMeasID, CALRENEX.MeasureType.TYPE_LIGHTING, CALRENEX.CalcMethod.METHOD_MEASURED_SAVINGS)
        End If
		
        oRsTable.Close()
		
    End Function

    ''' <summary>
    ''' The PeakLightingMeasure row uses the measure's own ID. If a row already exists, the function
    ''' returns -1 and writes nothing.
    ''' </summary>
    Public Function CreatePeakLightingEntry(ByRef iMeasID As Short) As Short
	'Purpose: Create an entry for Peak Lighting measures in the Working database and copy it
	'         over to the Final database
	'Inputs:  iMeasID - ID of measure
	'Outputs: -1 if a peak lighting measure entry already exists otherwise returns iMeasID
	
        Dim oFld As Field
        Dim oRsTable As Recordset
		
        oRsTable = New Recordset
        oRsTable.Open("SELECT * FROM PeakLightingMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If oRsTable.EOF = False Then
            CreatePeakLightingEntry = -1
        Else
            oRsTable.AddNew()
		
            With oRsTable
                For Each oFld In .Fields
                    If oFld.Name = "ID" Then
                        oFld.Value = iMeasID
                    Else
                        If IsStringType(oFld.Type) Then
                            oFld.Value = " "
                        Else
                            oFld.Value = 0
                        End If
                    End If
                Next
            End With
		
            oRsTable.Update()
            CreatePeakLightingEntry = iMeasID
		
            CopyTableData("PeakLightingMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
            ' This sets the pending list to the two peak lighting forms, keeping frmMeasureData1
            ' if it was still pending.
            SetInitialMeasureMissingData(iMeasID, CALRENEX.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING, CALRENEX.CalcMethod.METHOD_MEASURED_SAVINGS)
        End If
		
        oRsTable.Close()
		
    End Function

End Module
