Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module DatabaseFuncs
	
	Private Const PEAK_STARTDATE As Date = #1/1/2005#
	Private Const PEAK_ENDDATE As Date = #8/31/2005#
	
	''' <summary>
	''' Blanks every column of the row whose ID is iID and writes it back. Strings become a single
	''' space, blob fields an empty byte array, and all other types 0; ID keeps its value. The row
	''' must already exist, because nothing is inserted. Without a connection it works on
	''' FinalDatabase, not WorkingDatabase.
	''' </summary>
	Public Sub ClearTable(ByRef sTableName As String, ByRef iID As Short, Optional ByRef CurConnection As ADODB.Connection = Nothing)
		Dim curField As ADODB.Field
		Dim sSQL As String
		Dim aChar() As Byte 'UPGRADE_WARNING: Dimension of aChar was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8DE0DCEE-0933-475B-B9CB-15A39258E3AA"'
		Dim rsMisc As New ADODB.Recordset
		
		sSQL = "SELECT * FROM " & sTableName & " WHERE ID = " & iID
		If CurConnection Is Nothing Then
			rsMisc.Open(sSQL, FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		Else
			rsMisc.Open(sSQL, CurConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		End If
		
		For	Each curField In rsMisc.Fields
			Select Case curField.Name
				Case "ID"
					curField.Value = iID
				Case Else
					If IsStringType(curField.Type) Then
						' A single space rather than an empty string. Readers that Trim, such as
						' LookupLastSubmittal, treat it as blank.
						curField.Value = " "
					ElseIf IsBlobType(curField.Type) Then 
						curField.Value = aChar
					Else
						curField.Value = 0
					End If
			End Select
		Next curField
		rsMisc.Update()
		rsMisc.Close()
	End Sub
	
	
	Public Function CanOpenDB(ByRef sDbFile As String, ByRef CurConnection As ADODB.Connection) As Boolean
		' Dir finds no match for a missing file, so the function returns False without touching
		' CurConnection.
		If Dir(sDbFile) = "" Then
			CanOpenDB = False
		Else
			Dim tmpConn As New ADODB.Connection
			'Open the DB, copied from ConnectToDB
			On Error Resume Next
			tmpConn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbFile & ";Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
			If Err.Number Then
				tmpConn.Open("Provider=Microsoft.Jet.OLEDB.3.51;Data Source=" & sDbFile & ";Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
			End If
			' The caller's connection is closed and replaced only after the new one is open, so a
			' failed open leaves it untouched.
			If tmpConn.State = ObjectStateEnum.adStateOpen Then
				' Errors are ignored here because CurConnection may be Nothing or already closed.
				On Error Resume Next
				CurConnection.Close()
				CurConnection = Nothing
				On Error GoTo 0
				CurConnection = tmpConn
				CanOpenDB = True
			Else
				CanOpenDB = False
			End If
		End If
	End Function
	
	'Open a database
	Public Function OpenDatabase(ByRef CurConnection As ADODB.Connection, ByRef sFileName As String) As Boolean
		On Error Resume Next
		
		Dim sConnect As String
		If CurConnection.State Then
			sConnect = CurConnection.ConnectionString
			CurConnection.Close()
		Else
			sConnect = ""
		End If
		' The path is wrapped in double quotes inside the connection string. Share Deny Read|Share
		' Deny Write opens the file exclusively, so no other process can open it while this
		' connection holds it.
		CurConnection.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & sFileName & """;Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
		' With On Error Resume Next in force, a failed Open raises no exception. The state check
		' also catches an attempt that left the connection closed without setting Err.
		If Err.Number > 0 Or CurConnection.State = Int(ADODB.ObjectStateEnum.adStateClosed) Then
			' Clearing Err here means the next check judges only the Jet 3.51 attempt, not the
			' failed 4.0 one.
			Err.Clear()
			CurConnection.Open("Provider=Microsoft.Jet.OLEDB.3.51;Data Source=""" & sFileName & """;Mode=Share Deny Read|Share Deny Write;Persist Security Info=False")
		End If
		
		' On failure the previous connection string is reopened, so the caller keeps its old
		' database. If the connection was closed on entry there is nothing to restore; any error
		' from that reopen is swallowed and the result is still False.
		If Err.Number > 0 Or CurConnection.State = Int(ADODB.ObjectStateEnum.adStateClosed) Then
			OpenDatabase = False
			CurConnection.Open(sConnect)
		Else
			OpenDatabase = True
		End If
	End Function
	
	''' <summary>
	''' WorkingDatabase and FinalDatabase are only released here, not closed. Each yearly connection
	''' is closed before being released, and ones never opened are skipped.
	''' </summary>
	Public Sub CloseAllDatabases()
		'UPGRADE_NOTE: Object WorkingDatabase may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		WorkingDatabase = Nothing
		'UPGRADE_NOTE: Object FinalDatabase may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		FinalDatabase = Nothing
		If Not Working2001 Is Nothing Then
			Working2001.Close()
			'UPGRADE_NOTE: Object Working2001 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2001 = Nothing
		End If
		If Not Final2001 Is Nothing Then
			Final2001.Close()
			'UPGRADE_NOTE: Object Final2001 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2001 = Nothing
		End If
		If Not Working2002 Is Nothing Then
			Working2002.Close()
			'UPGRADE_NOTE: Object Working2002 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2002 = Nothing
		End If
		If Not Final2002 Is Nothing Then
			Final2002.Close()
			'UPGRADE_NOTE: Object Final2002 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2002 = Nothing
		End If
		If Not Working2003 Is Nothing Then
			Working2003.Close()
			'UPGRADE_NOTE: Object Working2003 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2003 = Nothing
		End If
		If Not Final2003 Is Nothing Then
			Final2003.Close()
			'UPGRADE_NOTE: Object Final2003 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2003 = Nothing
		End If
		If Not Working2004 Is Nothing Then
			Working2004.Close()
			'UPGRADE_NOTE: Object Working2004 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2004 = Nothing
		End If
		If Not Final2004 Is Nothing Then
			Final2004.Close()
			'UPGRADE_NOTE: Object Final2004 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2004 = Nothing
		End If
		If Not Working2005 Is Nothing Then
			Working2005.Close()
			'UPGRADE_NOTE: Object Working2005 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2005 = Nothing
		End If
		If Not Final2005 Is Nothing Then
			Final2005.Close()
			'UPGRADE_NOTE: Object Final2005 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2005 = Nothing
		End If
		If Not Working2006 Is Nothing Then
			Working2006.Close()
			'UPGRADE_NOTE: Object Working2006 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2006 = Nothing
		End If
		If Not Final2006 Is Nothing Then
			Final2006.Close()
			'UPGRADE_NOTE: Object Final2006 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2006 = Nothing
		End If
		If Not Working2007 Is Nothing Then
			Working2007.Close()
			'UPGRADE_NOTE: Object Working2007 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2007 = Nothing
		End If
		If Not Final2007 Is Nothing Then
			Final2007.Close()
			'UPGRADE_NOTE: Object Final2007 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2007 = Nothing
		End If
		If Not Working2008 Is Nothing Then
			Working2008.Close()
			'UPGRADE_NOTE: Object Working2008 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2008 = Nothing
		End If
		If Not Final2008 Is Nothing Then
			Final2008.Close()
			'UPGRADE_NOTE: Object Final2008 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2008 = Nothing
		End If
		If Not Working2009 Is Nothing Then
			Working2009.Close()
			'UPGRADE_NOTE: Object Working2009 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2009 = Nothing
		End If
		If Not Final2009 Is Nothing Then
			Final2009.Close()
			'UPGRADE_NOTE: Object Final2009 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2009 = Nothing
		End If
		If Not Working2010 Is Nothing Then
			Working2010.Close()
			'UPGRADE_NOTE: Object Working2010 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Working2010 = Nothing
		End If
		If Not Final2010 Is Nothing Then
			Final2010.Close()
			'UPGRADE_NOTE: Object Final2010 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			Final2010 = Nothing
		End If
        If Not Working2011 Is Nothing Then
            Working2011.Close()
            'UPGRADE_NOTE: Object Working2011 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
            Working2011 = Nothing
        End If
        If Not Final2011 Is Nothing Then
            Final2011.Close()
            'UPGRADE_NOTE: Object Final2011 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
            Final2011 = Nothing
        End If
        If Not Working2012 Is Nothing Then
            Working2012.Close()
            'UPGRADE_NOTE: Object Working2012 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
            Working2012 = Nothing
        End If
        If Not Final2012 Is Nothing Then
            Final2012.Close()
            'UPGRADE_NOTE: Object Final2012 may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
            Final2012 = Nothing
        End If
	End Sub
	
	''' <summary>
	''' All the Lookup functions follow this pattern. sCrit is appended verbatim after WHERE, so
	''' callers must quote and escape literals themselves, as LookupProjectID does. Only the first
	''' row is read. A missing row, a non-numeric column or any error yields iDefault. Without
	''' DBConn the query runs on WorkingDatabase.
	''' </summary>
	Public Function LookupIntegerField(ByRef sField As String, ByRef sTable As String, ByRef sCrit As String, Optional ByRef iDefault As Short = 0, Optional ByRef DBConn As ADODB.Connection = Nothing) As Short
		Dim sSql As String
		Dim rsSql As ADODB.Recordset
		
		sSql = "SELECT " & sField & " FROM " & sTable
		
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		
		Try
			If DBConn Is Nothing Then
				rsSql = WorkingDatabase.Execute(sSql)
			Else
				rsSql = DBConn.Execute(sSql)
			End If
			If rsSql.EOF Then
				LookupIntegerField = iDefault
			Else
				If IsNumericType(rsSql.Fields(0).Type) Then
					LookupIntegerField = SafeCInt(rsSql.Fields(0).Value)
				Else
					LookupIntegerField = iDefault
				End If
			End If
			rsSql.Close()
		Catch ex As Exception
			LookupIntegerField = iDefault
		End Try
	End Function
	
	Public Function LookupFloatField(ByRef sField As String, ByRef sTable As String, ByRef sCrit As String, Optional ByRef fDefault As Double = 0, Optional ByRef DBConn As ADODB.Connection = Nothing) As Double
		Dim sSql As String
		Dim rsSql As ADODB.Recordset
		
		sSql = "SELECT " & sField & " FROM " & sTable
		
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		
		Try
			If DBConn Is Nothing Then
				rsSql = WorkingDatabase.Execute(sSql)
			Else
				rsSql = DBConn.Execute(sSql)
			End If
			If rsSql.EOF Then
				LookupFloatField = fDefault
			Else
				If IsNumericType(rsSql.Fields(0).Type) Then
					LookupFloatField = SafeCDbl(rsSql.Fields(0).Value)
				Else
					LookupFloatField = fDefault
				End If
			End If
			rsSql.Close()
		Catch ex As Exception
			LookupFloatField = fDefault
		End Try
	End Function
	
	Public Function LookupStringField(ByRef sField As String, ByRef sTable As String, ByRef sCrit As String, Optional ByRef sDefault As String = "", Optional ByRef DBConn As ADODB.Connection = Nothing) As String
		Dim sSql As String
		Dim rsSql As ADODB.Recordset
		
		sSql = "SELECT " & sField & " FROM " & sTable
		
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		
		Try
			If DBConn Is Nothing Then
				rsSql = WorkingDatabase.Execute(sSql)
			Else
				rsSql = DBConn.Execute(sSql)
			End If
			If rsSql.EOF OrElse IsDBNull(rsSql.Fields(0).Value) Then
				LookupStringField = sDefault
			Else
				If IsStringType(rsSql.Fields(0).Type) Then
					' The value is converted to String whatever the column type. A Null value
					' is caught before that conversion, so Null returns sDefault.
					LookupStringField = rsSql.Fields(0).Value
				Else
					LookupStringField = rsSql.Fields(0).Value
				End If
			End If
			rsSql.Close()
		Catch ex As Exception
			LookupStringField = sDefault
		End Try
	End Function
	
	Public Function LookupDateField(ByRef sField As String, ByRef sTable As String, ByRef sCrit As String, ByRef sDefault As Date, Optional ByRef DBConn As ADODB.Connection = Nothing) As Date
		Dim sSql As String
		Dim rsSql As ADODB.Recordset
		
		sSql = "SELECT " & sField & " FROM " & sTable
		
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		
		Try
			If DBConn Is Nothing Then
				rsSql = WorkingDatabase.Execute(sSql)
			Else
				rsSql = DBConn.Execute(sSql)
			End If
			If rsSql.EOF Then
				LookupDateField = sDefault
			Else
				If IsStringType(rsSql.Fields(0).Type) Then
					LookupDateField = CDate(rsSql.Fields(0).Value)
				Else
					' Non-text values pass through their text form before CDate. A Null value
					' fails CStr and returns sDefault.
					LookupDateField = CDate(CStr(rsSql.Fields(0).Value))
				End If
			End If
			rsSql.Close()
		Catch ex As Exception
			LookupDateField = sDefault
		End Try
	End Function
	
	Public Function LookupBooleanField(ByRef sField As String, ByRef sTable As String, ByRef sCrit As String, ByRef bDefault As Boolean, Optional ByRef DBConn As ADODB.Connection = Nothing) As Boolean
		Dim sSql As String
		Dim rsSql As ADODB.Recordset
		
		sSql = "SELECT " & sField & " FROM " & sTable
		
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		
		Try
			If DBConn Is Nothing Then
				rsSql = WorkingDatabase.Execute(sSql)
			Else
				rsSql = DBConn.Execute(sSql)
			End If
			If rsSql.EOF Then
				LookupBooleanField = bDefault
			Else
				If rsSql.Fields(0).Type = ADODB.DataTypeEnum.adBoolean Then
					' Numeric values convert with nonzero meaning True. A Null value fails CBool
					' and returns bDefault.
					LookupBooleanField = CBool(rsSql.Fields(0).Value)
				Else
					LookupBooleanField = CBool(rsSql.Fields(0).Value)
				End If
			End If
			rsSql.Close()
		Catch ex As Exception
			LookupBooleanField = bDefault
		End Try
	End Function
	
	''' <summary>
	''' All the Set subs follow this pattern. Only the first row matching sCrit is changed, and when
	''' no row matches the call does nothing. There is no error handling, so a bad field name or bad
	''' SQL raises to the caller. Without DBConn it writes to WorkingDatabase.
	''' </summary>
	Public Sub SetStringField(ByVal sField As String, ByVal sTable As String, ByVal sCrit As String, ByVal sValue As String, Optional ByRef DBConn As ADODB.Connection = Nothing)
		Dim sSql As String
		Dim rsSql As New ADODB.Recordset
		
		sSql = "SELECT * FROM " & sTable
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		If DBConn Is Nothing Then
			rsSql.Open(sSql, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		Else
			rsSql.Open(sSql, DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		End If
		
		If Not rsSql.EOF Then
			'UPGRADE_WARNING: Couldn't resolve default property of object rsSql.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			rsSql.Fields(sField).Value = sValue
			rsSql.Update()
		End If
		
		rsSql.Close()
	End Sub
	
	Public Sub SetIntegerField(ByVal sField As String, ByVal sTable As String, ByVal sCrit As String, ByVal iValue As Integer, Optional ByRef DBConn As ADODB.Connection = Nothing)
		Dim sSql As String
		Dim rsSql As New ADODB.Recordset
		
		sSql = "SELECT * FROM " & sTable
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		If DBConn Is Nothing Then
			rsSql.Open(sSql, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		Else
			rsSql.Open(sSql, DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		End If
		
		If Not rsSql.EOF Then
			'UPGRADE_WARNING: Couldn't resolve default property of object rsSql.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			rsSql.Fields(sField).Value = iValue
			rsSql.Update()
		End If
		
		rsSql.Close()
	End Sub
	
	Public Sub SetBooleanField(ByVal sField As String, ByVal sTable As String, ByVal sCrit As String, ByVal bValue As Boolean, Optional ByRef DBConn As ADODB.Connection = Nothing)
		Dim sSql As String
		Dim rsSql As New ADODB.Recordset
		
		sSql = "SELECT * FROM " & sTable
		If Len(Trim(sCrit)) > 0 Then
			sSql = sSql & " WHERE " & sCrit
		End If
		If DBConn Is Nothing Then
			rsSql.Open(sSql, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		Else
			rsSql.Open(sSql, DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		End If
		
		If Not rsSql.EOF Then
			'UPGRADE_WARNING: Couldn't resolve default property of object rsSql.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			rsSql.Fields(sField).Value = bValue
			rsSql.Update()
		End If
		
		rsSql.Close()
	End Sub
	
	'Project Table Info ******************************************************
	Public Function LookupProjectID(ByRef sName As String) As Short
		' Single quotes in the name are doubled so a name containing an apostrophe stays one SQL
		' literal. The ID comes from FinalDatabase; -1 means no project has that name.
		LookupProjectID = LookupIntegerField("ID", "Project", "Name='" & Replace(sName, "'", "''") & "'", -1, FinalDatabase)
	End Function
	
	Public Function LookupProjectName(ByRef iID As Short) As String
		LookupProjectName = LookupStringField("Name", "Project", "ID=" & iID, "", FinalDatabase)
	End Function
	
	Public Function LookupProjectType(ByRef iID As Short) As ApplicationType
		Dim sSql As String
		Dim rsMisc As ADODB.Recordset
		
		' NORMAL_SPC is the result both for a missing project and for any error.
		LookupProjectType = ApplicationType.NORMAL_SPC
		Try
			sSql = "SELECT ApplicationType FROM Project WHERE ID = " & iID
			
			rsMisc = WorkingDatabase.Execute(sSql)
			If Not rsMisc.EOF Then
				LookupProjectType = SafeCInt(rsMisc.Fields(0))
			End If
			rsMisc.Close()
		Catch ex As Exception
			LookupProjectType = ApplicationType.NORMAL_SPC
		End Try
	End Function
	
	Public Sub SetProjectType(ByVal iID As Short, ByVal iAppType As ApplicationType)
		Dim sSql As String
		' The enum is concatenated as its numeric value. An ID that matches no row updates nothing
		' and raises no error.
		sSql = "UPDATE Project " & "SET ApplicationType=" & iAppType & " " & "WHERE ID=" & iID
		
		WorkingDatabase.Execute(sSql)
	End Sub
	
	Public Function LookupProjSponsorID(ByRef sName As String) As Short
		LookupProjSponsorID = LookupIntegerField("SponsorID", "Project", "Name='" & Replace(sName, "'", "''") & "'", -1, FinalDatabase)
	End Function
	
	''' <summary>
	''' Reports the furthest stage reached by checking the latest stage first, so any
	''' Year1SubmitDate text wins even when the earlier dates are blank. Values are trimmed, so a
	''' field holding only spaces, as ClearTable leaves it, counts as not submitted. A missing
	''' project row gives blank text for all three fields and so SUBMIT_NONE.
	''' </summary>
	Public Function LookupLastSubmittal(ByRef iProjID As Short) As SubmittalLevel
		Dim sAppSubmitDate, sInstallSubmitDate, sYear1SubmitDate As String
		
		sAppSubmitDate = Trim(LookupStringField("AppSubmitDate", "Project", "ID=" & iProjID, ""))
		sInstallSubmitDate = Trim(LookupStringField("InstallSubmitDate", "Project", "ID=" & iProjID, ""))
		sYear1SubmitDate = Trim(LookupStringField("Year1SubmitDate", "Project", "ID=" & iProjID, ""))
		
		If sYear1SubmitDate <> "" Then
			LookupLastSubmittal = SubmittalLevel.SUBMIT_1YEAR
			
		ElseIf sInstallSubmitDate <> "" Then 
			LookupLastSubmittal = SubmittalLevel.SUBMIT_INSTALL
			
		ElseIf sAppSubmitDate <> "" Then 
			LookupLastSubmittal = SubmittalLevel.SUBMIT_APP
			
		Else
			LookupLastSubmittal = SubmittalLevel.SUBMIT_NONE
		End If
	End Function
	
	'Measure Table Info *****************************************************
	Public Function ProjectID2ApproachType(ByRef iProjID As Short) As Approach
		Dim iMeasAPP As Short
		Dim rsTemp2 As ADODB.Recordset
		
		' Only the first measure linked to the project is used; with several measures, the one
		' picked depends on row order. A project with no measures gives 0. Errors are not caught
		' here.
		rsTemp2 = WorkingDatabase.Execute("SELECT m.ApproachID FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID)
		If Not rsTemp2.EOF Then
			iMeasAPP = rsTemp2.Fields("ApproachID").Value
		End If
		rsTemp2.Close()
		
		ProjectID2ApproachType = iMeasAPP
	End Function
	
	Public Function bIsValidPeakLighting(ByRef iProjID As Short) As Boolean
		Dim sSql As String
		Dim rsMisc As ADODB.Recordset
		
		bIsValidPeakLighting = False
		Try
			sSql = "SELECT * FROM Project WHERE ID = " & iProjID
			rsMisc = WorkingDatabase.Execute(sSql)
			If Not rsMisc.EOF Then
				' A missing project and any error both leave the result False.
				If rsMisc.Fields("ApplicationType").Value = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
					bIsValidPeakLighting = True
				Else
					bIsValidPeakLighting = False
				End If
			End If
			rsMisc.Close()
		Catch ex As Exception
		End Try
	End Function
	
	'Utility Sponsor Table Info *********************************************
	Public Function ProjectID2SponsorID(ByRef iProjID As Short) As Short
		' Gives -1 when the project row is missing. This reads WorkingDatabase by ID, whereas
		' LookupProjSponsorID reads FinalDatabase by name.
		ProjectID2SponsorID = LookupIntegerField("SponsorID", "Project", "ID=" & iProjID, -1)
	End Function
	
	'Payee Table Info *******************************************************
	Public Function ProjectID2PayeeID(ByRef iProjID As Short) As Short
		ProjectID2PayeeID = LookupIntegerField("PayeeID", "Project", "ID=" & iProjID, -1)
	End Function
	
	'Utility Table Info *****************************************************
	Public Function ProjectID2UtilityID(ByRef iProjID As Short) As Short
		' The utility is reached through the project's program type. The result is -1 when the
		' project is missing or either link has no matching row.
		ProjectID2UtilityID = LookupIntegerField("U.ID", "Project P, ProgramType PT, Utility U", "P.ID=" & iProjID & " AND P.ProgramTypeID=PT.ID AND PT.UtilityID=U.ID", -1)
	End Function
	
	'Programtype Table Info *****************************************************
	Public Function ProjectID2ProgramTypeID(ByRef iProjID As Short) As Short
		' Gives -1 when the project is missing or its ProgramTypeID matches no ProgramType row.
		ProjectID2ProgramTypeID = LookupIntegerField("PT.ID", "Project P, ProgramType PT", "P.ID=" & iProjID & " AND P.ProgramTypeID=PT.ID", -1)
	End Function
	
	''' <summary>
	''' This is a fixed mapping that does not read the ProgramType table. IDs 3, 4 and 5 all map to
	''' utility 3, and any other ID gives 0.
	''' </summary>
	Public Function ProgramTypeID2UtilityID(ByRef iProgTypeID As Short) As Short
		Select Case iProgTypeID
			Case 1
				ProgramTypeID2UtilityID = 1
			Case 2
				ProgramTypeID2UtilityID = 2
			Case 3, 4, 5
				ProgramTypeID2UtilityID = 3
			Case Else
				ProgramTypeID2UtilityID = 0
		End Select
	End Function
	
	'Field types ****************************************************************
	Public Function IsStringType(ByVal t As ADODB.DataTypeEnum) As Boolean
		Select Case t
			Case DataTypeEnum.adBSTR, DataTypeEnum.adChar, DataTypeEnum.adVarChar, DataTypeEnum.adLongVarChar, DataTypeEnum.adWChar, DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarWChar
				IsStringType = True
		End Select
	End Function
	
	Public Function IsNumericType(ByVal t As ADODB.DataTypeEnum) As Boolean
		Select Case t
			Case DataTypeEnum.adTinyInt, DataTypeEnum.adSmallInt, DataTypeEnum.adInteger, DataTypeEnum.adBigInt, DataTypeEnum.adUnsignedTinyInt, DataTypeEnum.adUnsignedSmallInt, DataTypeEnum.adUnsignedInt, DataTypeEnum.adUnsignedBigInt, DataTypeEnum.adSingle, DataTypeEnum.adDouble, DataTypeEnum.adCurrency, DataTypeEnum.adDecimal, DataTypeEnum.adNumeric, DataTypeEnum.adVarNumeric
				IsNumericType = True
		End Select
	End Function
	
	Public Function IsBlobType(ByVal t As ADODB.DataTypeEnum) As Boolean
		Select Case t
			Case DataTypeEnum.adBinary, DataTypeEnum.adVarBinary, DataTypeEnum.adLongVarBinary
				IsBlobType = True
		End Select
	End Function
	
	''' <summary>
	''' The first field of the first row sSQL selects from WorkingDatabase, Nothing without a row.
	''' Each ? takes the next value, a String as text and anything else as an integer.
	''' </summary>
	Public Function LookupByParam(ByVal sSQL As String, ByVal ParamArray vValues() As Object) As Object
		Dim cmd As New ADODB.Command
		Dim rs As ADODB.Recordset
		Dim v As Object
		cmd.ActiveConnection = WorkingDatabase
		cmd.CommandText = sSQL
		For Each v In vValues
			cmd.Parameters.Append(cmd.CreateParameter("P" & cmd.Parameters.Count, IIf(TypeOf v Is String, DataTypeEnum.adVarWChar, DataTypeEnum.adInteger), ParameterDirectionEnum.adParamInput, 255, v))
		Next v
		rs = cmd.Execute()
		If Not rs.EOF Then LookupByParam = rs.Fields(0).Value
		rs.Close()
	End Function
	
	'Name/ID of a lookup table (Utility, CoolSystemType, WeatherZone, FanSystemFanTypes ...)
	Public Function Id2Name(ByVal id As Object, ByVal sTable As String) As String
		Id2Name = SafeCStr(LookupByParam("SELECT Name FROM " & sTable & " WHERE ID=?", SafeCInt(id)))
	End Function
	
	Public Function Name2ID(ByVal sName As String, ByVal sTable As String) As Short
		Name2ID = SafeCInt(LookupByParam("SELECT ID FROM " & sTable & " WHERE Name=?", sName))
	End Function
	
	Public Function iUtilityMeterNum2UtilityID(ByVal sMeterNum As String) As Short
		iUtilityMeterNum2UtilityID = SafeCInt(LookupByParam("SELECT UtilityID FROM Meter WHERE UtilityMeterNum=?", sMeterNum))
	End Function
	
	Public Function MeasureID2UtilityID(ByRef iMeasID As Short) As Short
		MeasureID2UtilityID = ProjectID2UtilityID(MeasureID2ProjectID(iMeasID))
	End Function
	
	'Lighting controls: control type of a line item, and the usage factor and name of a space type
	Public Function LineItem2ControlType(ByVal iItem As Short, ByVal iMeasID As Short) As Short
		LineItem2ControlType = SafeCInt(LookupByParam("SELECT ControlType FROM LightingControlDetail WHERE ID=? AND LineItem=?", CInt(iMeasID), CInt(iItem)))
	End Function
	
	Public Function SpaceType2UsagePerc(ByVal iSpaceType As Short) As Double
		SpaceType2UsagePerc = SafeCDbl(LookupByParam("SELECT Usage FROM LightingSpaceTypes WHERE ID=?", CInt(iSpaceType)))
	End Function
	
	Public Function SpaceType2Description(ByVal iSpaceType As Short) As String
		SpaceType2Description = SafeCStr(LookupByParam("SELECT Description FROM LightingSpaceTypes WHERE ID=?", CInt(iSpaceType)))
	End Function

	
	''' <summary>
	''' 1 when the measure's savings are counted in therms (a gas end use), 0 when in kWh.
	''' </summary>
	Public Function GetType_Renamed(ByVal iMeasID As Integer) As Short
		Dim endUse As EndUseType = LookupMeasureEndUse(iMeasID)
		GetType_Renamed = IIf(endUse = EndUseType.GAS Or endUse = EndUseType.MARKET_TRANSFORMATION_GAS, 1, 0)
	End Function
	
	''' <summary>
	''' Writes a calculated measure's results and its incentive to its Measure row.
	''' </summary>
	Public Sub SaveMeasureResults(ByRef iID As Short, ByRef Res As CalcResults.CALC_RESULTS, ByVal fIncentive As Double)
		Dim cmd As New ADODB.Command
		Dim rs As New ADODB.Recordset
		cmd.ActiveConnection = WorkingDatabase
		cmd.CommandText = "SELECT * FROM Measure WHERE ID=?"
		cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CInt(iID)))
		rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		If Not rs.EOF Then
			rs.Fields("BaselineKW").Value = Res.dBaselineKW
			rs.Fields("BaselineKWh").Value = Res.dBaselineKWH
			rs.Fields("BaselineTherm").Value = Res.dBaselineTherms
			rs.Fields("BaselineHours").Value = Res.dBaselineHourMod
			rs.Fields("BaselineHoursFL").Value = Res.dBaselineHourFL
			rs.Fields("ProposedKW").Value = Res.dProposedKW
			rs.Fields("ProposedKWh").Value = Res.dProposedKWH
			rs.Fields("ProposedTherm").Value = Res.dProposedTherms
			rs.Fields("ProposedHours").Value = Res.dProposedHourMod
			rs.Fields("ProposedHoursFL").Value = Res.dProposedHourFL
			rs.Fields("SavedKW").Value = Math.Max(0, Res.dBaselineKW - Res.dProposedKW)
			rs.Fields("SavedKWh").Value = Math.Max(0, Res.dBaselineKWH - Res.dProposedKWH)
			rs.Fields("SavedTherm").Value = Math.Max(0, Res.dBaselineTherms - Res.dProposedTherms)
			rs.Fields("InteractiveKw").Value = Res.dInteractiveKw
			rs.Fields("InteractiveKwh").Value = Res.dInteractiveKwh
			rs.Fields("InteractiveTherm").Value = Res.dInteractiveTherms
			rs.Fields("Incentive").Value = IIf(bBELRAVELSuper And iDefaultUtility = Utility.BELRAVEL, 0, Math.Max(0, fIncentive))
			rs.Update()
		End If
		rs.Close()
	End Sub
	
End Module
