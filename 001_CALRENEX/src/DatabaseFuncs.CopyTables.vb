' Copies project data from a source ADO connection into a destination connection, table by table,
' keyed by numeric ID. A few generic copiers do the row work, each with its own policy for
' existing destination rows: some replace every row for an ID, some overwrite or insert one row,
' some upsert rows by key, and some replace rows by ProjectID. The other routines build ID lists,
' usually from the source, and feed them to those copiers. Source and destination tables must
' share column names, because every value is assigned by the source field's name.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Module DatabaseFuncs
	''' <summary>
	''' Replaces all destination rows whose ID equals iID with the source rows carrying that ID, so
	''' it suits tables holding several rows per ID.
	''' </summary>
	Public Sub CopyLITableData(ByRef sTable As String, ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsDest As Recordset
		Dim rsSrc As Recordset
		Dim Fld As Field
		Dim sql As String
		Dim bEmpty As Boolean
		
		sql = "SELECT * FROM " & sTable & " WHERE ID=" & CStr(iID)
		rsSrc = New Recordset
		rsSrc.Open(sql, SrcDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
		' EOF straight after Open means no row matched; the flag is taken before the delete so the
		' branch below can skip opening a destination recordset.
		bEmpty = rsSrc.EOF
		
		' Clear the target table
		sql = "DELETE FROM " & sTable & " WHERE ID=" & CStr(iID)
		' The delete runs even when the source has no rows, so copying an ID the source lacks
		' removes it from the destination.
		DestDB.Execute(sql,  , )
		' If source table is empty, no need to do anything else
		If Not bEmpty Then
			rsSrc.MoveFirst()
			rsDest = New Recordset
			sql = "SELECT * FROM " & sTable & " WHERE ID=" & CStr(iID)
			' Reopened with the same filter after the delete, the destination set is empty, so
			' each source row is appended as a new row; pessimistic locking makes the recordset
			' updatable.
			rsDest.Open(sql, DestDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
			
			Do While Not rsSrc.EOF
				rsDest.AddNew()
				For	Each Fld In rsSrc.Fields
					' Matching is by column name, so every source column must exist in the
					' destination table; destination columns absent from the source are not
					' assigned.
					rsDest.Fields(Fld.Name).Value = Fld.Value
				Next Fld
				rsDest.Update()
				rsSrc.MoveNext()
			Loop 
			rsDest.Close()
		End If
		rsSrc.Close()
	End Sub
	
	''' <summary>
	''' Copies a single row: the source row with ID=iID overwrites the destination row with that ID,
	''' or is inserted when the destination has none. Nothing is deleted, and an ID missing from the
	''' source leaves the destination untouched.
	''' </summary>
	Public Sub CopyTableData(ByRef sTable As String, ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsDest As Recordset
		Dim rsSrc As Recordset
		Dim Fld As Field
		Dim sql, sMsg As String
		
		sql = "SELECT * FROM " & sTable & " WHERE ID=" & CStr(iID)
		rsSrc = New Recordset
		rsSrc.Open(sql, SrcDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
		rsDest = New Recordset
		rsDest.Open(sql, DestDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		
		If CountRecords(rsSrc) = 0 Then
			sMsg = "CopyTableData: Unable to read record " & CStr(iID) & " in table "
			sMsg = sMsg & sTable & " from " & SrcDB.DefaultDatabase
		Else
			If CountRecords(rsDest) = 0 Then
				rsDest.AddNew()
			Else
				' MoveFirst places the cursor on the matching row, so the assignments and Update
				' below edit it in place instead of adding a duplicate.
				rsDest.MoveFirst()
			End If
			For	Each Fld In rsSrc.Fields
				rsDest.Fields(Fld.Name).Value = Fld.Value
			Next Fld
			rsDest.Update()
		End If
		
		rsDest.Close()
		rsSrc.Close()
	End Sub
	
	''' <summary>
	''' Upserts every source row whose sKeyField column equals iID, matching each to a destination
	''' row with the same key by its own ID column. For example, with key value 5, a source row with
	''' ID 12 updates destination row 12 if it is among the key-5 rows, otherwise a new row is
	''' added; destination rows absent from the source stay.
	''' </summary>
	Public Sub CopySlaveTableData(ByRef sTable As String, ByRef iID As Short, ByRef sKeyField As Object, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsDest As Recordset
		Dim rsSrc As Recordset
		Dim Fld As Field
		Dim sql, sMsg As String
		
		' sKeyField is concatenated into the text, so it must hold a column name; the same filter
		' selects the rows on both connections.
		sql = "SELECT * FROM " & sTable & " WHERE " & sKeyField & "=" & CStr(iID)
		rsSrc = New Recordset
		rsSrc.Open(sql, SrcDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
		rsDest = New Recordset
		rsDest.Open(sql, DestDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		
		If CountRecords(rsSrc) = 0 Then
			sMsg = "CopyTableData: Unable to read record " & CStr(iID) & " in table "
			sMsg = sMsg & sTable & " from " & SrcDB.DefaultDatabase
		Else
			Do While Not rsSrc.EOF
				' Find only runs while the cursor sits on a row; MoveFirst restarts the forward
				' search from the top, because the previous pass left the cursor on the row it
				' just wrote.
				If Not rsDest.EOF Then
					rsDest.MoveFirst()
					rsDest.Find("ID=" & rsSrc.Fields("ID").Value,  , SearchDirectionEnum.adSearchForward)
				End If
				
				' EOF here means either the destination had no rows for this key or Find found no
				' row with this ID, so a new row is added.
				If rsDest.EOF Then
					rsDest.AddNew()
				End If
				For	Each Fld In rsSrc.Fields
					rsDest.Fields(Fld.Name).Value = Fld.Value
				Next Fld
				rsDest.Update()
				rsSrc.MoveNext()
			Loop 
		End If
		
		rsDest.Close()
		rsSrc.Close()
	End Sub
	
	''' <summary>
	''' Reads every sMasterIDField value from sMasterTable in the destination, not the source, then
	''' copies the source's sSlaveTable rows keyed by each value. The IDs are gathered and the
	''' recordset closed before copying starts, so no read cursor on the destination stays open
	''' while rows are written there.
	''' </summary>
	Public Sub CopySubordinateData(ByRef sMasterTable As String, ByRef sMasterIDField As String, ByRef sSlaveTable As String, ByRef sSlaveIDField As String, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsMaster As Recordset
		Dim vIDs As New ArrayList
		Dim iID As Integer
		
		'UPGRADE_WARNING: Couldn't resolve default property of object rsMaster. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		rsMaster = DestDB.Execute("SELECT " & sMasterIDField & " FROM " & sMasterTable,  ,  )
		Do While Not rsMaster.EOF
			'UPGRADE_WARNING: Couldn't resolve default property of object rsMaster().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			vIDs.Add(rsMaster.Fields(0).Value)
			rsMaster.MoveNext()
		Loop 
		rsMaster.Close()
		
		' For Each converts each list entry to Integer, and CShort then narrows it for
		' CopySlaveTableData; values above 32767 raise an overflow.
		For	Each iID In vIDs
			CopySlaveTableData(sSlaveTable, CShort(iID), sSlaveIDField, DestDB, SrcDB)
		Next iID
	End Sub
	
	''' <summary>
	''' Replaces the destination rows for a project with the source rows for iProjID. The delete
	''' only runs when the source has rows, so an empty source leaves the destination's rows in
	''' place, unlike CopyLITableData.
	''' </summary>
	Public Sub CopyLinkTables(ByRef sTable As String, ByRef iProjID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsSrc, rsDest As Recordset
		Dim Fld As Field
		Dim sSQL, sMsg As String
		Dim sDelSQL As String
		
		sSQL = "SELECT * FROM " & sTable & " WHERE ProjectID = " & CStr(iProjID)
		rsSrc = New Recordset
		rsSrc.Open(sSQL, SrcDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
		rsDest = New Recordset
		
		If CountRecords(rsSrc) = 0 Then
			sMsg = "CopyLinkTables: Unable to read records in table " & sTable
			sMsg = sMsg & " from " & SrcDB.DefaultDatabase
		Else
			sDelSQL = "DELETE * FROM " & sTable & " WHERE ProjectID = " & CStr(iProjID)
			DestDB.Execute(sDelSQL)
			' Opened after the delete with the same filter, the set starts empty, so each source
			' row becomes a new row.
			rsDest.Open(sSQL, DestDB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
			
			Do While Not rsSrc.EOF
				rsDest.AddNew()
				For	Each Fld In rsSrc.Fields
					rsDest.Fields(Fld.Name).Value = Fld.Value
				Next Fld
				rsDest.Update()
				rsSrc.MoveNext()
			Loop 
			rsDest.Close()
		End If
		
		rsSrc.Close()
	End Sub
	
	''' <summary>
	''' Copies each Customer row linked to the project through the source's ProjectCustomer table,
	''' one CopyTableData call per CustomerID, so existing destination customers are overwritten and
	''' missing ones inserted.
	''' </summary>
	Public Sub CopyCustomerTable(ByRef iProjID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsTemp As Recordset
		Dim aCustIDs As ArrayList
		Dim iCustomerID As Integer
		Dim sSQL As String
		
		rsTemp = New Recordset
		aCustIDs = New ArrayList
		sSQL = "SELECT CustomerID FROM ProjectCustomer WHERE ProjectID = " & CStr(iProjID)
		rsTemp.Open(sSQL, SrcDB, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		aCustIDs.Clear()
		Do While Not rsTemp.EOF
			aCustIDs.Add(rsTemp.Fields("CustomerID").Value)
			rsTemp.MoveNext()
		Loop 
		rsTemp.Close()
		
		For	Each iCustomerID In aCustIDs
			CopyTableData("Customer", CShort(iCustomerID), DestDB, SrcDB)
		Next iCustomerID
	End Sub
	
	''' <summary>
	''' Same pattern as CopyCustomerTable, for Site rows linked through ProjectSite, with the ID
	''' list read through Execute on the source connection.
	''' </summary>
	Public Sub CopySiteTable(ByRef iProjID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsTemp As Recordset
		Dim aSiteIDs As New ArrayList
		Dim iSiteID As Integer
		Dim sSQL As String
		
		sSQL = "SELECT SiteID FROM ProjectSite WHERE ProjectID = " & CStr(iProjID)
		'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		rsTemp = SrcDB.Execute(sSQL,  ,  )
		Do While Not rsTemp.EOF
			'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			aSiteIDs.Add(rsTemp.Fields("SiteID").Value)
			rsTemp.MoveNext()
		Loop 
		rsTemp.Close()
		
		For	Each iSiteID In aSiteIDs
			CopyTableData("Site", CShort(iSiteID), DestDB, SrcDB)
		Next iSiteID
	End Sub
	
	''' <summary>
	''' Copies each measure of a project with its per-type tables, then source building detail and
	''' building definitions. Every measure ID is passed to every per-type copier whatever its kind.
	''' Copiers using CopyTableData leave the destination alone when the source has no row, while
	''' CopyLITableData calls clear destination rows for that ID.
	''' </summary>
	Public Sub CopyMeasureTable(ByRef iProjID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim rsTemp As Recordset
		Dim aMeasIDs As New ArrayList
		Dim iMeasureID As Integer
		Dim sSQL As String
		
		' And evaluates both sides. For example, iProjID 7 in the APP_CALC state copies only
		' iCurCalcMeasure, not project 7's measures, and iProjID 0 does the same in any state.
		If iProjID <> 0 And iAppState <> GlobalVars.ApplicationState.APP_CALC Then
			sSQL = "SELECT MeasureID FROM ProjectMeasure WHERE ProjectID = " & CStr(iProjID)
			rsTemp = SrcDB.Execute(sSQL,  ,  )
			Do While Not rsTemp.EOF
				aMeasIDs.Add(rsTemp.Fields("MeasureID").Value)
				rsTemp.MoveNext()
			Loop 
			rsTemp.Close()
		Else 
			aMeasIDs.Add(iCurCalcMeasure)
		End If
		
		For	Each iMeasureID In aMeasIDs
			CopyTableData("Measure", CShort(iMeasureID), DestDB, SrcDB)
			CopyTableData("MVDetail", CShort(iMeasureID), DestDB, SrcDB)
			CopyIMMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyLMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			' Each iProjectYear threshold in this loop adds tables, so a later project year copies
			' a superset of an earlier one, except for the block limited to one exact year.
			If iProjectYear > 2001 Then
				CopyLCMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			End If
			CopyACMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyVSDMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyMMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyPVSDMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyBMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyHVACMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyCSMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyGSMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyEconoMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			CopyTableData("DairyPumpMeasure", CShort(iMeasureID), DestDB, SrcDB)
			If iProjectYear > 2002 Then
				CopyCoolRoofMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			End If
			If iProjectYear > 2003 Then
				CopyLITableData("PrescribedMeasureDetail", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("DCVMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("COSensorMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("WetCleaningMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("PCDMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("PumpOffControllerMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("PumpOffControllerDetail", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("DripIrrigationMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("DripIrrigationDetail", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("ThermalOxidizerMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("ThermalOxidizerDetail", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("ThermalOxidizerHXDetail", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("WasteWaterMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("ProcessChillerMeasure", CShort(iMeasureID), DestDB, SrcDB)
			End If
			If iProjectYear > 2004 Then
				CopyLITableData("TankinsMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("DataPerMonth", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("CoolingTowerVSDDetail", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("RCDoorMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("RCDoorDetail", CShort(iMeasureID), DestDB, SrcDB)
				' CopyLMeasureData already ran earlier in this pass; this second call rewrites the
				' same rows from the source, so the end state matches a single call.
				CopyLMeasureData(CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("MeasureDemandReduction", CShort(iMeasureID), DestDB, SrcDB)
			End If
			If iProjectYear = 2005 Then
				CopyPLMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			End If
			If iProjectYear > 2006 Then
				CopyLITableData("SteamTrapMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("LowSHGCWindowsMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("LowSHGCWindowsProperties", CShort(iMeasureID), DestDB, SrcDB)
				CopyTableData("PumpSystemMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("PumpSystemDetails", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("PumpSystemOperMode", CShort(iMeasureID), DestDB, SrcDB)
			End If
			If iProjectYear > 2007 Then
				CopyMTMeasureData(CShort(iMeasureID), DestDB, SrcDB)
				CopyEngageMeasureData(CShort(iMeasureID), DestDB, SrcDB)
			End If
			If iProjectYear > 2008 Then
				CopyTableData("FanSystemMeasure", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("FanSystemProperties", CShort(iMeasureID), DestDB, SrcDB)
				CopyLITableData("FanSystemOperatingMode", CShort(iMeasureID), DestDB, SrcDB)
			End If
			
		Next iMeasureID
		
		If iProjectYear = 2005 Then
			' Keyed by the project ID instead of a measure ID, so it is copied once, outside the
			' measure loop.
			CopyLITableData("PeakLightingControlDetail", iProjID, DestDB, SrcDB)
		End If
		aMeasIDs.Clear()
		' The query has no project filter, so every BuildingDetail row in the source is copied.
		sSQL = "SELECT ID FROM BuildingDetail"
		'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		rsTemp = SrcDB.Execute(sSQL,  ,  )
		Do While Not rsTemp.EOF
			'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			aMeasIDs.Add(rsTemp.Fields("ID").Value)
			rsTemp.MoveNext()
		Loop 
		rsTemp.Close()
		
		For	Each iMeasureID In aMeasIDs
			CopyTableData("BuildingDetail", CShort(iMeasureID), DestDB, SrcDB)
			' The StartStopTimes value read from the source BuildingDetail row is the ID of the
			' StartStopTimes row copied next, with -1 passed as the lookup's fallback argument.
			Dim iSSID As Short = LookupIntegerField("StartStopTimes", "BuildingDetail", "ID=" & iMeasureID, -1, SrcDB)
			CopyTableData("StartStopTimes", iSSID, DestDB, SrcDB)
		Next iMeasureID
		
		aMeasIDs.Clear()
		' Only BuildingDef IDs above 17 are copied; each ID also selects the rows with that ID in
		' the four related definition tables.
		sSQL = "SELECT ID FROM BuildingDef WHERE ID > 17"
		'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		rsTemp = SrcDB.Execute(sSQL,  ,  )
		Do While Not rsTemp.EOF
			'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			aMeasIDs.Add(rsTemp.Fields("ID").Value)
			rsTemp.MoveNext()
		Loop 
		rsTemp.Close()
		
		For	Each iMeasureID In aMeasIDs
			CopyTableData("BuildingDef", CShort(iMeasureID), DestDB, SrcDB)
			CopyTableData("WindowDef", CShort(iMeasureID), DestDB, SrcDB)
			CopyTableData("HVACDef", CShort(iMeasureID), DestDB, SrcDB)
			CopyTableData("WallDef", CShort(iMeasureID), DestDB, SrcDB)
			CopyTableData("DoorDef", CShort(iMeasureID), DestDB, SrcDB)
		Next iMeasureID
	End Sub
	
	Public Sub CopyIMMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		CopyTableData("InjectionMolderMeasure", iID, DestDB, SrcDB)
	End Sub
	
	''' <summary>
	''' Copies one LightingMeasure row, then replaces all rows for the ID in both lighting detail
	''' tables.
	''' </summary>
	Public Sub CopyLMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		CopyTableData("LightingMeasure", iID, DestDB, SrcDB)
		CopyLITableData("LightingDetail", iID, DestDB, SrcDB)
		CopyLITableData("LightingDetailCustom", iID, DestDB, SrcDB)
	End Sub
	
	''' <summary>
	''' Same shape as CopyLMeasureData for the lighting-control tables; CopyMeasureTable calls it
	''' only above its first year threshold.
	''' </summary>
	Public Sub CopyLCMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		CopyTableData("LightingControlMeasure", iID, DestDB, SrcDB)
		CopyLITableData("LightingControlDetail", iID, DestDB, SrcDB)
		CopyLITableData("LightingControlDetailCustom", iID, DestDB, SrcDB)
	End Sub
	
	Public Sub CopyPLMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		CopyTableData("PeakLightingMeasure", iID, DestDB, SrcDB)
		CopyLITableData("PeakLightingDetail", iID, DestDB, SrcDB)
		CopyLITableData("PeakLightingDetailCustom", iID, DestDB, SrcDB)
	End Sub
	
	''' <summary>
	''' Below the iProjectYear threshold, operating hours come from HoursPerMonth, found through the
	''' measure's OpHoursID. From that year on, two detail tables keyed by the measure ID are
	''' replaced instead.
	''' </summary>
	Public Sub CopyACMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim iOHID As Short
		
		CopyTableData("AirCompressorMeasure", iID, DestDB, SrcDB)
		If iProjectYear < 2004 Then
			iOHID = LookupIntegerField("OpHoursID", "AirCompressorMeasure", "ID=" & iID, -1, SrcDB)
			' An OpHoursID of 0 falls back to the measure's own ID, so measure 42 with OpHoursID 0
			' copies HoursPerMonth row 42.
			If iOHID = 0 Then
				iOHID = iID
			End If
			CopyTableData("HoursPerMonth", iOHID, DestDB, SrcDB)
		Else 
			CopyLITableData("AirCompressorDetails", iID, DestDB, SrcDB)
			CopyLITableData("AirCompressorDayType", iID, DestDB, SrcDB)
		End If
	End Sub
	
	''' <summary>
	''' Copies the VSDMeasure row, then follows its MotorDetail and MeasurementID columns, read from
	''' the source, to copy the referenced MotorDetails and MotorFieldMeasurement rows.
	''' </summary>
	Public Sub CopyVSDMeasureData(ByRef iID As Short, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)
		Dim iMDID, iMFMID As Short
		
		CopyTableData("VSDMeasure", iID, DestDB, SrcDB)
		iMDID = LookupIntegerField("MotorDetail", "VSDMeasure", "ID=" & iID, -1, SrcDB)
		CopyTableData("MotorDetails", iMDID, DestDB, SrcDB)
		iMFMID = LookupIntegerField("MeasurementID", "VSDMeasure", "ID=" & iID, -1, SrcDB)
		CopyTableData("MotorFieldMeasurement", iMFMID, DestDB, SrcDB)
	End Sub
End Module
