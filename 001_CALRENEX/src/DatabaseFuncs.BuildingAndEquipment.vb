' Creates rows for measures, buildings and equipment, and looks up IDs, descriptions and values by
' name or key. The create functions open the target table in FinalDatabase with a dynamic,
' pessimistically locked recordset. They take the next ID as the highest existing ID plus one, or
' use the ID the caller passes in, and fill columns with placeholders: a single space for strings
' and 0 for other types. After each Update they pass the table name and new ID to CopyTableData
' with both WorkingDatabase and FinalDatabase. CreateBuildingDetailEntry calls CreateNewRecord for
' its StartStopTimes link, and the custom-building routine writes five rows that share one ID. The
' lookups query WorkingDatabase and return a sentinel (-1, 0, "" or "N/A") when no row matches.
Imports ADODB
Partial Module DatabaseFuncs
    ''' <summary>
    ''' Returns -1 and writes nothing if GeneralMeasure already holds iMeasID in FinalDatabase.
    ''' Otherwise it inserts a placeholder row with that ID, copies it, flags its data as missing
    ''' and returns iMeasID.
    ''' </summary>
    Public Function CreateGeneralMeasure(ByRef iMeasID As Short) As Short
        ' Create a new measure record and fill with placeholder values
        Dim rs As New Recordset
        Dim f As Field
        rs.Open("SELECT * FROM GeneralMeasure WHERE ID=" & iMeasID, FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' The query is filtered on the requested ID, so any row at all means a duplicate.
        If Not rs.EOF Then
            CreateGeneralMeasure = -1
        Else
            rs.AddNew()
            For Each f In rs.Fields
                If f.Name = "ID" Then
                    f.Value = iMeasID
                Else
                    ' String columns get a single space and all other columns get 0. The loop
                    ' walks every field, so no column except ID keeps a database default.
                    If IsStringType(f.Type) Then
                        f.Value = " "
                    Else
                        f.Value = 0
                    End If
                End If
            Next
            rs.Update()
            CreateGeneralMeasure = iMeasID
            ' Runs only after Update has written the row, so CopyTableData sees the new record.
            CopyTableData("GeneralMeasure", iMeasID, WorkingDatabase, FinalDatabase)
            ' General measures always use the general type and the general calculation method.
            SetInitialMeasureMissingData(iMeasID, MeasureType.TYPE_GENERAL, CalcMethod.METHOD_GENERAL)
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Follows the same duplicate check and placeholder fill as CreateGeneralMeasure, on the
    ''' MarketTransformationMeasure table.
    ''' </summary>
    Public Function CreateMarketTransformationMeasure(ByRef iMeasID As Short) As Short
        ' Create a new measure record and fill with placeholder values
        Dim rs As New Recordset
        Dim f As Field
        rs.Open("SELECT * FROM MarketTransformationMeasure WHERE ID=" & iMeasID, FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If Not rs.EOF Then
            CreateMarketTransformationMeasure = -1
        Else
            rs.AddNew()
            For Each f In rs.Fields
                If f.Name = "ID" Then
                    f.Value = iMeasID
                Else
                    If IsStringType(f.Type) Then
                        f.Value = " "
                    Else
                        f.Value = 0
                    End If
                End If
            Next
            rs.Update()
            CreateMarketTransformationMeasure = iMeasID
            CopyTableData("MarketTransformationMeasure", iMeasID, WorkingDatabase, FinalDatabase)
            ' The measure's type (stored before the row is made) gives its one form as missing.
            SetInitialMeasureMissingData(iMeasID, LookupMeasureType(iMeasID), CalcMethod.METHOD_GENERAL)
        End If
        rs.Close()
    End Function
    Public Function CreateBuildingDetailEntry() As Short
        Dim iTempID As Short
        Dim rs As New Recordset
        ' Ordering by ID makes MoveLast land on the highest ID. For example, existing IDs 1, 2 and
        ' 5 give a new ID of 6, and an empty table gives 1.
        rs.Open("SELECT * FROM BuildingDetail ORDER BY ID", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If CountRecords(rs) > 0 Then
            rs.MoveLast()
            iTempID = rs.Fields("ID").Value + 1
        Else
            iTempID = 1
        End If
        rs.AddNew()
        rs.Fields("ID").Value = iTempID
        rs.Fields("City").Value = 0
        rs.Fields("BldgType").Value = 0
        rs.Fields("ConditionedArea").Value = 0
        ' Inserts a new placeholder StartStopTimes row first (copied, since the flag is True) and
        ' stores its ID here as the link to that row.
        rs.Fields("StartStopTimes").Value = CreateNewRecord("StartStopTimes", True)
        ' Unlike the other numeric fields, the weather correction starts at 1 rather than 0.
        rs.Fields("WeatherCorrection").Value = 1
        rs.Update()
        rs.Close()
        ' The copy happens after the recordset is closed, once the new row is committed.
        CopyTableData("BuildingDetail", iTempID, WorkingDatabase, FinalDatabase)
        CreateBuildingDetailEntry = iTempID
    End Function
    ''' <summary>
    ''' Creates one row each in BuildingDef, WallDef, WindowDef, DoorDef and HVACDef, all keyed by
    ''' the same new ID. When iBaseBldg is greater than 0, each row copies every column from the
    ''' base building's row in WorkingDatabase. Otherwise the rows get placeholders. Returns the new
    ''' ID.
    ''' </summary>
    Public Function CreateNewCustomBuilding(ByRef iBaseBldg As Short) As Short
        Dim f As Field
        Dim iCustomBldgType As Short
        Dim iNewBldgID As Short
        Dim rs As Recordset
        Dim rsTemp As Recordset
        ' Determine the ID for the custom building type
        iCustomBldgType = LookupIntegerField("ID", "BuildingType", "Name='Custom'", -1, Nothing)
        ' BldgType on the new BuildingDef row is later set to this value.
        rs = New Recordset
        'BuildingDef
        rs.Open("SELECT * FROM BuildingDef ORDER BY ID", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        rsTemp = WorkingDatabase.Execute("SELECT * FROM BuildingDef WHERE ID=" & iBaseBldg)
        ' Only BuildingDef is scanned for the next ID. The four child tables reuse it, which keeps
        ' the five rows linked by one key.
        If CountRecords(rs) > 0 Then
            rs.MoveLast()
            iNewBldgID = rs.Fields("ID").Value + 1
        Else
            iNewBldgID = 1
        End If
        rs.AddNew()
        For Each f In rs.Fields
            If f.Name = "ID" Then
                f.Value = iNewBldgID
            ElseIf iBaseBldg > 0 Then
                ' Copies by column name from the base row. This relies on WorkingDatabase having a
                ' row for iBaseBldg with the same column names.
                f.Value = rsTemp.Fields(f.Name).Value
            Else
                If IsStringType(f.Type) Then
                    f.Value = " "
                Else
                    f.Value = 0
                End If
            End If
        Next
        ' Overrides any copied name with a single space and marks the building as the custom type,
        ' so a copy of a base building is never saved under the base's name or type.
        rs.Fields("Name").Value = " "
        rs.Fields("BldgType").Value = iCustomBldgType
        rs.Update()
        rs.Close()
        rsTemp.Close()
        CopyTableData("BuildingDef", iNewBldgID, WorkingDatabase, FinalDatabase)
        'WallDef
        rs.Open("SELECT * FROM WallDef", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        rsTemp = WorkingDatabase.Execute("SELECT * FROM WallDef WHERE ID=" & iBaseBldg)
        rs.AddNew()
        For Each f In rs.Fields
            If f.Name = "ID" Then
                f.Value = iNewBldgID
            ElseIf iBaseBldg > 0 Then
                f.Value = rsTemp.Fields(f.Name).Value
            Else
                If IsStringType(f.Type) Then
                    f.Value = " "
                Else
                    f.Value = 0
                End If
            End If
        Next
        rs.Update()
        rs.Close()
        rsTemp.Close()
        CopyTableData("WallDef", iNewBldgID, WorkingDatabase, FinalDatabase)

        'WindowDef
        rs.Open("SELECT * FROM WindowDef", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        rsTemp = WorkingDatabase.Execute("SELECT * FROM WindowDef WHERE ID=" & iBaseBldg)
        rs.AddNew()
        For Each f In rs.Fields
            If f.Name = "ID" Then
                f.Value = iNewBldgID
            ElseIf iBaseBldg > 0 Then
                f.Value = rsTemp.Fields(f.Name).Value
            Else
                If IsStringType(f.Type) Then
                    f.Value = " "
                Else
                    f.Value = 0
                End If
            End If
        Next
        rs.Update()
        rs.Close()
        rsTemp.Close()
        CopyTableData("WindowDef", iNewBldgID, WorkingDatabase, FinalDatabase)
        'DoorDef
        rs.Open("SELECT * FROM DoorDef", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        rsTemp = WorkingDatabase.Execute("SELECT * FROM DoorDef WHERE ID=" & iBaseBldg)
        rs.AddNew()
        For Each f In rs.Fields
            If f.Name = "ID" Then
                f.Value = iNewBldgID
            ElseIf iBaseBldg > 0 Then
                f.Value = rsTemp.Fields(f.Name).Value
            Else
                If IsStringType(f.Type) Then
                    f.Value = " "
                Else
                    f.Value = 0
                End If
            End If
        Next
        rs.Update()
        rs.Close()
        rsTemp.Close()
        CopyTableData("DoorDef", iNewBldgID, WorkingDatabase, FinalDatabase)
        'HVACDefs
        rs.Open("SELECT * FROM HVACDef", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        rsTemp = WorkingDatabase.Execute("SELECT * FROM HVACDef WHERE ID=" & iBaseBldg)
        rs.AddNew()
        For Each f In rs.Fields
            If f.Name = "ID" Then
                f.Value = iNewBldgID
            ElseIf iBaseBldg > 0 Then
                f.Value = rsTemp.Fields(f.Name).Value
            Else
                If IsStringType(f.Type) Then
                    f.Value = " "
                Else
                    f.Value = 0
                End If
            End If
        Next
        ' These four HVAC values are written after the loop. They replace both copied and
        ' placeholder values, so every new custom building starts with them.
        rs.Fields("HVACEff").Value = 2.9
        rs.Fields("HVACCap").Value = 57
        rs.Fields("HeatEff").Value = 80
        rs.Fields("HeatCap").Value = 1116000
        rs.Update()
        rs.Close()
        rsTemp.Close()
        CopyTableData("HVACDef", iNewBldgID, WorkingDatabase, FinalDatabase)

        CreateNewCustomBuilding = iNewBldgID
    End Function
    ''' <summary>
    ''' Generic insert: sTable is concatenated directly into the SQL. The new ID is the highest
    ''' existing ID plus one, or 1 for an empty table. CopyTableData runs only when bCopyToWorking
    ''' is True.
    ''' </summary>
    Public Function CreateNewRecord(ByRef sTable As String, ByRef bCopyToWorking As Boolean) As Short
        Dim iTempID As Short
        Dim f As Field
        Dim rs As Recordset
        rs = New Recordset
        ' Get the next available ID number
        rs.Open("SELECT * FROM " & sTable & " ORDER BY ID", FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If CountRecords(rs) > 0 Then
            rs.MoveLast()
            iTempID = rs.Fields("ID").Value + 1
        Else
            iTempID = 1
        End If
        ' Fill in fields with placeholder values
        rs.AddNew()
        ' iData is declared but never filled, so blob columns are assigned this unset array.
        Dim iData() As Byte
        For Each f In rs.Fields
            If f.Name = "ID" Then
                f.Value = iTempID
            Else
                If IsStringType(f.Type) Then
                    f.Value = " "
                ElseIf IsBlobType(f.Type) Then
                    f.Value = iData
                Else
                    f.Value = 0
                End If
            End If
        Next
        rs.Update()
        rs.Close()
        If bCopyToWorking Then
            CopyTableData(sTable, iTempID, WorkingDatabase, FinalDatabase)
        End If
        CreateNewRecord = iTempID
    End Function
    ''' <summary>
    ''' Strips a " (Custom)" suffix before matching on Name. For example, "Office (Custom)" gives
    ''' InStr = 7, and Mid(…, 1, 6) yields "Office". Embedded quotes are doubled for the SQL
    ''' literal. Returns -1 when no building has that name.
    ''' </summary>
    Public Function LookupBuildingID(ByRef sBldg As String) As Short
        Dim rs As Recordset
        Dim iTempDB As Short
        Dim sTempDB As String
        iTempDB = InStr(sBldg, " (Custom)")
        If iTempDB > 0 Then
            sTempDB = Mid(sBldg, 1, iTempDB - 1)
        Else
            sTempDB = sBldg
        End If
        rs = WorkingDatabase.Execute("SELECT ID FROM BuildingDef WHERE Name='" & Replace(sTempDB, "'", "''") & "'")
        If rs.EOF Then
            LookupBuildingID = -1
        Else
            LookupBuildingID = rs.Fields("ID").Value
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Returns the TypeID of the named cooling system type, or -1 when the name is not found.
    ''' </summary>
    Public Function LookupCoolingSystemType(ByRef sName As String) As Short
        Dim rs As Recordset
        rs = WorkingDatabase.Execute("SELECT * FROM CoolSystemType WHERE Name='" & Replace(sName, "'", "''") & "'")
        If rs.EOF Then
            LookupCoolingSystemType = -1
        Else
            LookupCoolingSystemType = rs.Fields("TypeID").Value
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Returns StandardEff for the named cooling system type. -1 signals no match, so callers must
    ''' tell it apart from a real efficiency.
    ''' </summary>
    Public Function LookupCoolingSystemStdEff(ByRef sName As String) As Double
        Dim rs As Recordset
        rs = WorkingDatabase.Execute("SELECT * FROM CoolSystemType WHERE Name='" & Replace(sName, "'", "''") & "'")
        If rs.EOF Then
            LookupCoolingSystemStdEff = -1
        Else
            LookupCoolingSystemStdEff = rs.Fields("StandardEff").Value
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' iType picks which description table to search (lighting, HVAC or VSD). The function returns
    ''' "N/A" when no row has that ID.
    ''' </summary>
    Public Function LookupEquipCode(ByRef iID As Short, ByRef iType As MeasureType) As String
        Dim sqlCmd As String = "SELECT EquipmentCode FROM "
        Select Case iType
            Case MeasureType.TYPE_LIGHTING
                sqlCmd &= "LightingTableCS WHERE ID=" & iID
            Case MeasureType.TYPE_HVAC
                sqlCmd &= "HVACDescriptionCS WHERE ID=" & iID
            Case MeasureType.TYPE_VSD
                sqlCmd &= "VSDDescriptionCS WHERE ID=" & iID
        End Select
        Dim rs As Recordset
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupEquipCode = rs.Fields("EquipmentCode").Value
        Else
            LookupEquipCode = "N/A"
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Matches the message code together with the name of the form passed in, by joining Messages
    ''' to Forms. Returns "" when no message exists for that pair.
    ''' </summary>
    Public Function LookupMessage(ByRef Frm As Form, ByRef sCode As String) As String
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT Message FROM Messages m, Forms f WHERE m.Code='" & Replace(sCode, "'", "''") & "'"
        sqlCmd &= " AND m.FormID=f.ID AND f.Name='" & Frm.Name & "'"
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupMessage = rs.Fields("Message").Value
        Else
            LookupMessage = ""
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' sType is a LightingTable column name inserted unquoted into a subquery. The description is
    ''' returned only if iID actually appears in that column; otherwise the result is "".
    ''' </summary>
    Public Function LookupLightingDesc(ByRef iID As Short, ByRef sType As String) As String
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT * FROM LightingTableDefs WHERE ID=" & iID
        sqlCmd &= " AND ID in (SELECT DISTINCT " & sType & " FROM LightingTable)"
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupLightingDesc = rs.Fields("Description").Value
        Else
            LookupLightingDesc = ""
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Reverse of LookupLightingDesc: it finds the ID for a description among IDs used in the sType
    ''' column, and returns 0 when there is no match.
    ''' </summary>
    Public Function LookupLightingID(ByRef sDesc As String, ByRef sType As String) As Short
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT * FROM LightingTableDefs WHERE Description='" & Replace(sDesc, "'", "''") & "'"
        sqlCmd &= " AND ID in (SELECT DISTINCT " & sType & " FROM LightingTable)"
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupLightingID = rs.Fields("ID").Value
        Else
            LookupLightingID = 0
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Same pattern as LookupLightingDesc, run against PeakLightingTableDefs and PeakLightingTable.
    ''' </summary>
    Public Function LookupPeakLightingDesc(ByRef iID As Short, ByRef sType As String) As String
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT * FROM PeakLightingTableDefs WHERE ID=" & iID
        sqlCmd &= " AND ID in (SELECT DISTINCT " & sType & " FROM PeakLightingTable)"
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupPeakLightingDesc = rs.Fields("Description").Value
        Else
            LookupPeakLightingDesc = ""
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Same pattern as LookupLightingID, on the peak lighting tables. Returns 0 when nothing
    ''' matches.
    ''' </summary>
    Public Function LookupPeakLightingID(ByRef sDesc As String, ByRef sType As String) As Short
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT * FROM PeakLightingTableDefs WHERE Description='" & Replace(sDesc, "'", "''") & "'"
        sqlCmd &= " AND ID in (SELECT DISTINCT " & sType & " FROM PeakLightingTable)"
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupPeakLightingID = rs.Fields("ID").Value
        Else
            LookupPeakLightingID = 0
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Finds an HVAC equipment ID by exact description, returning 0 when none matches.
    ''' </summary>
    Public Function LookupEquipID(ByRef sDesc As String) As Short
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT * FROM HVACDescriptionCS WHERE Description ='" & Replace(sDesc, "'", "''") & "'"
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupEquipID = rs.Fields("ID").Value
        Else
            LookupEquipID = 0
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' All five component IDs must match one LightingTable row. The first matching row's
    ''' WattsPerFixture is returned, or 0 when the combination does not exist.
    ''' </summary>
    Public Function LookupWattsPerFix(ByRef iLampType As Short, ByRef iTubeLen As Short, ByRef iBallast As Short, ByRef iLampsPer As Short, ByRef iWattsPer As Short) As Double
        Dim rs As Recordset
        Dim sqlCmd As String = "SELECT WattsPerFixture FROM LightingTable WHERE"
        sqlCmd &= " LampTypeID=" & iLampType & " AND"
        sqlCmd &= " TubeLengthID=" & iTubeLen & " AND"
        sqlCmd &= " BallastTypeID=" & iBallast & " AND"
        sqlCmd &= " LampsPerFixID=" & iLampsPer & " AND"
        sqlCmd &= " WattsPerLampID=" & iWattsPer
        rs = WorkingDatabase.Execute(sqlCmd)
        If Not rs.EOF Then
            LookupWattsPerFix = rs.Fields("WattsPerFixture").Value
        Else
            LookupWattsPerFix = 0
        End If
        rs.Close()
    End Function
End Module
