Option Strict Off
Option Explicit On

Partial Module DatabaseFuncs
	#Region "Non-Lighting Entry Functions"
	'Purpose: These functions create database entries for new non-lighting measures
	'who have space in the FinalDatabase but can be customized by the auditor
	'and copied back to the Working database
	Public Function CreateLightingControlEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates a entry in the LightingControlMeasure Table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateLightingControlEntry As Returns the measure ID on success.  Returns -1 if the
		'               record already exists in the finaldatabase
		Dim objLightingControlEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		' iMeasID is a Short, so the ID in the SQL text is always a plain integer.
		objLightingControlEntry.Open("SELECT * FROM LightingControlMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		' An existing row means the ID is already in use. The function returns -1 without writing
		' anything.
		If Not objLightingControlEntry.EOF Then
			'Data already exists
			CreateLightingControlEntry = -1
			objLightingControlEntry.Close()
			Exit Function
		End If
		objLightingControlEntry.AddNew()
		' Every column gets a value, so none is left Null. ID takes the measure number, text
		' columns get a single space, and every other column gets 0.
		For	Each fld In objLightingControlEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		' The row is saved before CopyTableData so that the copy into the working database finds
		' it in FinalDatabase.
		objLightingControlEntry.Update()
		
		CreateLightingControlEntry = iMeasID
		
		' Defaults are set only after the copy; every creator here follows this order.
		CopyTableData("LightingControlMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		'Set default values in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_LIGHTING_CONTROL)
		objLightingControlEntry.Close()
		
	End Function
	
	Public Function CreateHVACEntry(ByRef iMeasID As Short) As Short
		'Purpose: Created a entry in the HVACMesure Table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateHVACEntry As Returns the  measure ID on SUCCESS
		'              Returns -1 on failure
		Dim objHVACEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		objHVACEntry.Open("SELECT * FROM HVACMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not objHVACEntry.EOF Then
			'Data already exists
			CreateHVACEntry = -1
			objHVACEntry.Close()
			Exit Function
		End If
		objHVACEntry.AddNew()
		For	Each fld In objHVACEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		Dim iHVACDetailID As Short
		Dim iBuildingDetailID As Short
		' The detail and building records are created while the new row is still pending. Their
		' IDs replace the 0s the loop wrote into the link columns.
		iHVACDetailID = CreateNewRecord("HVACDetail", True)
		iBuildingDetailID = CreateBuildingDetailEntry()
		objHVACEntry.Fields("HVACDetail").Value = iHVACDetailID
		objHVACEntry.Fields("BuildingDetail").Value = iBuildingDetailID
		If iProjectYear > 2004 Then objHVACEntry.Fields("HVACDetailExist").Value = 0
		objHVACEntry.Update()
		
		CreateHVACEntry = iMeasID
		
		CopyTableData("HVACMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_HVAC)
		objHVACEntry.Close()
		
	End Function
	
	Public Function CreateVSDEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates an entry in the VSDMeasure Table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateVSDEntry As Returns the Measure ID on SUCCESS
		'              Returns -1 on failure
		Dim objVSDEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		objVSDEntry.Open("SELECT * FROM VSDMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not objVSDEntry.EOF Then
			'Data already exists
			CreateVSDEntry = -1
			objVSDEntry.Close()
			Exit Function
		End If
		objVSDEntry.AddNew()
		For	Each fld In objVSDEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		'New items
		objVSDEntry.Fields("MotorDetail").Value = CreateNewRecord("MotorDetails", True)
		' Each link here is a fresh record that belongs to this measure alone, and it overwrites
		' the 0 from the loop.
		objVSDEntry.Fields("BuildingDetail").Value = CreateBuildingDetailEntry()
		objVSDEntry.Fields("MeasurementID").Value = CreateNewRecord("MotorFieldMeasurement", True)
		objVSDEntry.Update()
		
		CreateVSDEntry = iMeasID
		
		CopyTableData("VSDMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_VSD)
		objVSDEntry.Close()
		
	End Function
	
	Public Function CreateBoilerEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates database entries in the BoilerMeasure and BoilerDetail  tables
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateBoilerEntry As Returns the Measure ID on SUCCESS
		'              Returns -1 on failure
		Dim iExistingBoilerID As Short
		Dim iProposedBoilerID As Short
		Dim iBuildingDetailID As Short
		Dim objBoilerEntry As ADODB.Recordset
		Dim fld As ADODB.Field
		'******* check the OLD 2002 and before Boiler THEN the OK else the new line
		If iProjectYear <= 2002 Then
			objBoilerEntry = New ADODB.Recordset
			objBoilerEntry.Open("SELECT * FROM BoilerMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
				ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			If Not objBoilerEntry.EOF Then
				'Data already exists
				CreateBoilerEntry = -1
				objBoilerEntry.Close()
				Exit Function
			End If
			objBoilerEntry.AddNew()
			objBoilerEntry.Fields("ID").Value = iMeasID
			objBoilerEntry.Fields("Application").Value = 0
			' Two separate calls, so the existing and proposed boilers never share a detail row.
			iExistingBoilerID = CreateNewRecord("BoilerDetail", True)
			iProposedBoilerID = CreateNewRecord("BoilerDetail", True)
			iBuildingDetailID = CreateBuildingDetailEntry()
			objBoilerEntry.Fields("ExistingBoiler").Value = iExistingBoilerID
			objBoilerEntry.Fields("ProposedBoiler").Value = iProposedBoilerID
			objBoilerEntry.Fields("BuildingDetail").Value = iBuildingDetailID
			objBoilerEntry.Update()
			
			CreateBoilerEntry = iMeasID
			
			CopyTableData("BoilerMeasure", iMeasID, WorkingDatabase, FinalDatabase)
			
			'Set defaults in the table
			SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_BOILER)
			objBoilerEntry.Close()
		Else
			'**************new line
			iBuildingDetailID = CreateBuildingDetailEntry()
			' From 2003 on there is no BoilerMeasure row. The measure is a BoilerDetail row whose
			' ID is the measure number itself, and the only link filled in is the building detail.
			objBoilerEntry = New ADODB.Recordset
			objBoilerEntry.Open("SELECT * FROM BoilerDetail WHERE ID=" & CStr(iMeasID), FinalDatabase, _
				ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			If Not objBoilerEntry.EOF Then
				'Data already exists
				CreateBoilerEntry = -1
				objBoilerEntry.Close()
				Exit Function
			End If
			objBoilerEntry.AddNew()
			For	Each fld In objBoilerEntry.Fields
				If fld.Name = "ID" Then
					fld.Value = iMeasID
				Else 'Set to zero or blank
					If IsStringType(fld.Type) Then
						fld.Value = " "
					Else
						fld.Value = 0
					End If
					
				End If
			Next fld
			objBoilerEntry.Fields("BuildingDetail").Value = iBuildingDetailID
			objBoilerEntry.Update()
			
			CreateBoilerEntry = iMeasID
			
			CopyTableData("BoilerDetail", iMeasID, WorkingDatabase, FinalDatabase)
			'Set defaults in the table
			SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_BOILER)
			objBoilerEntry.Close()
		End If 'end  2003-2004 stuff *****************
	End Function
	Public Function CreatePVSDEntry(ByRef iMeasID As Short) As Short
		'Purpose: Created a entry in the PVSDMesure Table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreatePVSDEntry As Returns the  measure ID on SUCCESS
		'		  Returns -1 on failure
		Dim objPVSDEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		objPVSDEntry.Open("SELECT * FROM PVSDMeasure WHERE ID=" & CStr(iMeasID), _
			FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, _
			ADODB.LockTypeEnum.adLockOptimistic)
		If Not objPVSDEntry.EOF Then
			'Data already exists
			CreatePVSDEntry = -1
			objPVSDEntry.Close()
			Exit Function
		End If
		objPVSDEntry.AddNew()
		For	Each fld In objPVSDEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		' Each CreateNewRecord call adds its own row, so OpPercentageIDE and OpPercentageIDP
		' always point at two distinct OperatingPercentages records.
		objPVSDEntry.Fields("DetailID").Value = CreateNewRecord("MotorDetails", True)
		objPVSDEntry.Fields("MeasurementID").Value = CreateNewRecord("MotorFieldMeasurement", True)
		objPVSDEntry.Fields("OpPercentageIDE").Value = CreateNewRecord("OperatingPercentages", True)
		objPVSDEntry.Fields("OpPercentageIDP").Value = CreateNewRecord("OperatingPercentages", True)
		objPVSDEntry.Update()
		
		CreatePVSDEntry = iMeasID
		
		CopyTableData("PVSDMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_PVSD)
		objPVSDEntry.Close()
		
	End Function
	
	Public Function CreateInjMolderEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates a Measure entry in the InjectionMolderMeasure table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateInjMolderEntry As Returns the measure ID on SUCCESS
		'               Returns -1 on Failure
		Dim objInjMolderEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		
		objInjMolderEntry.Open("SELECT * FROM InjectionMolderMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not objInjMolderEntry.EOF Then
			'Data already exists
			CreateInjMolderEntry = -1
			objInjMolderEntry.Close()
			Exit Function
		End If
		objInjMolderEntry.AddNew()
		For	Each fld In objInjMolderEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
			End If
		Next fld
		' This measure has no linked detail records; only the blanked row itself is created.
		objInjMolderEntry.Update()
		
		CreateInjMolderEntry = iMeasID
		
		CopyTableData("InjectionMolderMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_INJ_MOLD)
		objInjMolderEntry.Close()
		
	End Function
	
	Public Function CreateMotorEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates an entry in the MotorMeasure Table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateMotorEntry As Returns the  measure ID on SUCCESS
		'              Returns -1 on failure
		Dim objMotorEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		objMotorEntry.Open("SELECT * FROM MotorMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not objMotorEntry.EOF Then
			'Data already exists
			CreateMotorEntry = -1
			objMotorEntry.Close()
			Exit Function
		End If
		objMotorEntry.AddNew()
		For	Each fld In objMotorEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		'******** 2003-2004
		objMotorEntry.Fields("DetailIDE").Value = CreateNewRecord("MotorDetails", True)
		' A second, separate MotorDetails row, so DetailIDE and DetailIDP never point at the same
		' record.
		objMotorEntry.Fields("DetailIDP").Value = CreateNewRecord("MotorDetails", True)
		objMotorEntry.Fields("MeasurementID").Value = CreateNewRecord("MotorFieldMeasurement", True)
		objMotorEntry.Update()
		
		CreateMotorEntry = iMeasID
		
		CopyTableData("MotorMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_MOTOR)
		objMotorEntry.Close()
		
	End Function
	
	''' <summary>
	''' CalcMeth is used only by SetInitialMeasureMissingData. It defaults to measured savings when
	''' the caller leaves it out.
	''' </summary>
	Public Function CreateAirCompEntry(ByRef iMeasID As Short, Optional ByRef CalcMeth As CalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS) As Short
		Dim objAirCompEntry As ADODB.Recordset
		Dim fld As ADODB.Field
		
		' Before 2004 the air compressor row is built here. From 2004 on, CreateMeasureEntry
		' builds it instead and returns its result unchanged.
		If iProjectYear < 2004 Then
			objAirCompEntry = New ADODB.Recordset
			objAirCompEntry.Open("SELECT * FROM AirCompressorMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
				ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			If Not objAirCompEntry.EOF Then
				'Data already exists
				CreateAirCompEntry = -1
				objAirCompEntry.Close()
				Exit Function
			End If
			objAirCompEntry.AddNew()
			For	Each fld In objAirCompEntry.Fields
				If fld.Name = "ID" Then
					fld.Value = iMeasID
				Else 'Set to zero or blank
					If IsStringType(fld.Type) Then
						fld.Value = " "
					Else
						fld.Value = 0
					End If
					
				End If
			Next fld
			'Point to the operating hours
			objAirCompEntry.Fields("OpHoursID").Value = iMeasID
			objAirCompEntry.Update()
			
			CreateAirCompEntry = iMeasID
			
			CopyTableData("AirCompressorMeasure", iMeasID, WorkingDatabase, FinalDatabase)
			
			'Set defaults in the table
			SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_AIR_COMP, CalcMeth)
			objAirCompEntry.Close()
		Else
			CreateAirCompEntry = CreateMeasureEntry(iMeasID, "AirCompressorMeasure", MeasureType.TYPE_AIR_COMP, CalcMeth)
		End If
	End Function
	
	Public Function CreateEconoCycleEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates an entry in the EconoCycleMeasure table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateEconoCycleEntry As Returns the Measure ID on SUCCESS
		'              Returns -1 on failure
		Dim objEconoCycleEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		objEconoCycleEntry.Open("SELECT * FROM EconoCycleMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not objEconoCycleEntry.EOF Then
			'Data already exists
			CreateEconoCycleEntry = -1
			objEconoCycleEntry.Close()
			Exit Function
		End If
		objEconoCycleEntry.AddNew()
		For	Each fld In objEconoCycleEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		Dim iEconoCycleDetailID As Short
		Dim iBuildingDetailID As Short
		' Both linked rows are created before Update, so the new measure row is saved already
		' pointing at them.
		iEconoCycleDetailID = CreateNewRecord("EconoCycleDetail", True)
		iBuildingDetailID = CreateBuildingDetailEntry
		objEconoCycleEntry.Fields("EconoCycleDetail").Value = iEconoCycleDetailID
		objEconoCycleEntry.Fields("BuildingDetail").Value = iBuildingDetailID
		objEconoCycleEntry.Update()
		
		CreateEconoCycleEntry = iMeasID
		
		CopyTableData("EconoCycleMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_ECONO_CYCLE)
		objEconoCycleEntry.Close()
		
	End Function
	
	Public Function CreateDairyPumpEntry(ByRef iMeasID As Short) As Short
		'Purpose: Creates a measure entry into the DairyPumpMeasure table
		'Inputs: iMeasID As Latest Measure Number
		'Outputs: CreateDairyPumpEntry as Returns the measure ID on SUCCESS
		'               Returns -1 on failure
		Dim objDairyPumpEntry As New ADODB.Recordset
		Dim fld As ADODB.Field
		objDairyPumpEntry.Open("SELECT * FROM DairyPumpMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
			ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not objDairyPumpEntry.EOF Then
			'Data already exists
			CreateDairyPumpEntry = -1
			objDairyPumpEntry.Close()
			Exit Function
		End If
		objDairyPumpEntry.AddNew()
		For	Each fld In objDairyPumpEntry.Fields
			If fld.Name = "ID" Then
				fld.Value = iMeasID
			Else 'Set to zero or blank
				If IsStringType(fld.Type) Then
					fld.Value = " "
				Else
					fld.Value = 0
				End If
				
			End If
		Next fld
		objDairyPumpEntry.Update()
		
		CreateDairyPumpEntry = iMeasID
		
		CopyTableData("DairyPumpMeasure", iMeasID, WorkingDatabase, FinalDatabase)
		
		'Set defaults in the table
		SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_DAIRY_PUMP)
		objDairyPumpEntry.Close()
	End Function
	
    ''' <summary>
    ''' Generic form of the per-table creators in this region. sTable is placed into the SQL text as
    ''' is, so it must be a bare table name with an ID column. Unlike the other creators, this one
    ''' also gives blob columns their own branch in the blanking loop.
    ''' </summary>
    Public Function CreateMeasureEntry(ByRef iMeasID As Short, ByVal sTable As String, ByRef iMeasType As MeasureType, ByRef iCalcMethod As CalcMethod) As Short
        'Purpose: Creates a database entry for a measure from tihs table
        'Inputs: iMeasID As Latest Measure Number
        '		   sTable As table name
        '		   iMeasType
        '		   iCalcMethod
        'Outputs: CreateMeasureEntry As Returns the Measure ID on SUCCESS
        '			 Returns -1 on failure
        Dim iBlob As Byte()

        Dim objMeasureEntry As New ADODB.Recordset
        Dim fld As ADODB.Field
        objMeasureEntry.Open("SELECT * FROM " & sTable & " WHERE ID=" & CStr(iMeasID), FinalDatabase, _
            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not objMeasureEntry.EOF Then
            'Data already exists
            CreateMeasureEntry = -1
            objMeasureEntry.Close()
            Exit Function
        End If
        objMeasureEntry.AddNew()
        For Each fld In objMeasureEntry.Fields
            If fld.Name = "ID" Then
                fld.Value = iMeasID
            Else 'Set to zero or blank
                If IsStringType(fld.Type) Then
                    fld.Value = " "
                ElseIf IsBlobType(fld.Type) Then
                    fld.Value = iBlob
                Else
                    fld.Value = 0
                End If
            End If
        Next fld
        objMeasureEntry.Update()

        ' Here the return value is set only after the copy and the defaults calls have run.
        CopyTableData(sTable, iMeasID, WorkingDatabase, FinalDatabase)

        'Set defaults in the table
        SetInitialMeasureMissingData(iMeasID, iMeasType, iCalcMethod)
        objMeasureEntry.Close()

        CreateMeasureEntry = iMeasID
    End Function

    Public Function CreateCoolRoofEntry(ByRef iMeasID As Short) As Short
        'Purpose: Created a entry in the CoolRoof Table
        'Inputs: iMeasID As Latest Measure Number
        'Outputs: CreateCoolRoofEntry As Returns the  measure ID on SUCCESS
        '              Returns -1 on failure
        Dim objCoolRoofEntry As New ADODB.Recordset
        Dim fld As ADODB.Field
        objCoolRoofEntry.Open("SELECT * FROM CoolRoofMeasure WHERE ID=" & CStr(iMeasID), FinalDatabase, _
            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not objCoolRoofEntry.EOF Then
            'Data already exists
            CreateCoolRoofEntry = -1
            objCoolRoofEntry.Close()
            Exit Function
        End If
        objCoolRoofEntry.AddNew()
        For Each fld In objCoolRoofEntry.Fields
            If fld.Name = "ID" Then
                fld.Value = iMeasID
            Else 'Set to zero or blank
                If IsStringType(fld.Type) Then
                    fld.Value = " "
                Else
                    fld.Value = 0
                End If
            End If
        Next fld
        objCoolRoofEntry.Update()

        CreateCoolRoofEntry = iMeasID

        CopyTableData("CoolRoofMeasure", iMeasID, WorkingDatabase, FinalDatabase)

        'Set defaults in the table
        SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_COOLROOF)
        objCoolRoofEntry.Close()
    End Function

    #End Region
End Module
