' Holds one lighting line item in two-slot arrays, where slot 0 maps to database columns ending in
' "E" and slot 1 to columns ending in "P". FromLightingInfo and ToLightingInfo copy between these
' arrays and a LightingInfo plus two CustomFixture records, shifting LightingInfo's slots 1 and 2
' down to 0 and 1. LoadFromDB reads the LightingDetail and LightingDetailCustom rows keyed by ID
' and LineItem, and SaveToDB inserts, updates or deletes them. A LightingType of -1 marks "no
' record": loading sets it when no LightingDetail row exists, and saving with it deletes both
' rows.
Option Strict Off
Option Explicit On


Public Class CalcLightingInfo
	
	''' <summary>
	''' Stored in the database as MeasureType minus 1, so a stored 3 loads as 2 and a missing row
	''' gives -1.
	''' </summary>
	Friend LightingType As Short
	Public AreaDesc As String
	Public UsageGroup As String
	Public ControlType As Short
	Public SpaceType As Short
	''' <summary>
	''' Only the database methods read or write NumFixtures; the LightingInfo copy methods leave it
	''' untouched.
	''' </summary>
	Public NumFixtures(1) As Short
	Public LampType(1) As Short
	Public LampLength(1) As Short
	Public BallastType(1) As Short
	Public LampsPerFix(1) As Short
	Public WattsPerLamp(1) As Short
	Public WattsPerFix(1) As Double
	Public OpHours(1) As Double
	''' <summary>
	''' The Custom arrays are all strings, so LampsPerFix and WattsPerLamp hold numeric text that
	''' ToLightingInfo converts back.
	''' </summary>
	Public CustomLampType(1) As String
	Public CustomLampLength(1) As String
	Public CustomBallastType(1) As String
	Public CustomLampsPerFix(1) As String
	Public CustomWattsPerLamp(1) As String
	Public MaybeItemized As Boolean
	
	''' <summary>
	''' ControlType and SpaceType are copied here, but the database methods neither load nor save
	''' them.
	''' </summary>
	Friend Sub FromLightingInfo(ByRef info As LightingInfo, ByRef customPre As CustomFixture, ByRef customPost As CustomFixture)
		Dim i As Integer
		LightingType = info.MeasureType_Renamed
		AreaDesc = info.AreaDesc
		UsageGroup = info.UsageGroup
		ControlType = info.ControlType
		SpaceType = info.SpaceType
		MaybeItemized = info.MaybeItemized
		For i = 0 To 1
			LampType(i) = info.LampType(i + 1)
			LampLength(i) = info.LampLength(i + 1)
			BallastType(i) = info.BallastType(i + 1)
			LampsPerFix(i) = info.LampsPerFix(i + 1)
			WattsPerLamp(i) = info.WattsPerLamp(i + 1)
			WattsPerFix(i) = info.WattsPerFix(i + 1)
			OpHours(i) = info.OpHours(i + 1)
		Next 
		' customPre always fills slot 0 and customPost fills slot 1.
		CustomLampType(0) = customPre.LampType
		CustomLampLength(0) = customPre.TubeLength
		CustomBallastType(0) = customPre.BallastType
		CustomLampsPerFix(0) = CStr(customPre.LampsPerFix)
		CustomWattsPerLamp(0) = CStr(customPre.WattsPerLamp)
		CustomLampType(1) = customPost.LampType
		CustomLampLength(1) = customPost.TubeLength
		CustomBallastType(1) = customPost.BallastType
		CustomLampsPerFix(1) = CStr(customPost.LampsPerFix)
		CustomWattsPerLamp(1) = CStr(customPost.WattsPerLamp)
	End Sub
	
	Friend Sub ToLightingInfo(ByRef info As LightingInfo, ByRef customPre As CustomFixture, ByRef customPost As CustomFixture)
		Dim i As Integer
		info.MeasureType_Renamed = LightingType
		info.AreaDesc = AreaDesc
		info.UsageGroup = UsageGroup
		info.ControlType = ControlType
		info.SpaceType = SpaceType
		info.MaybeItemized = MaybeItemized
		For i = 0 To 1
			info.LampType(i + 1) = LampType(i)
			info.LampLength(i + 1) = LampLength(i)
			info.BallastType(i + 1) = BallastType(i)
			info.LampsPerFix(i + 1) = LampsPerFix(i)
			info.WattsPerLamp(i + 1) = WattsPerLamp(i)
			info.WattsPerFix(i + 1) = WattsPerFix(i)
			info.OpHours(i + 1) = OpHours(i)
		Next 
		customPre.LampType = CustomLampType(0)
		customPre.TubeLength = CustomLampLength(0)
		customPre.BallastType = CustomBallastType(0)
		' CShort and CDbl raise an error on non-numeric text; LoadCustFromRS writes "0" rather
		' than an empty string when no row exists, so loaded values convert.
		customPre.LampsPerFix = CShort(CustomLampsPerFix(0))
		customPre.WattsPerLamp = CDbl(CustomWattsPerLamp(0))
		customPost.LampType = CustomLampType(1)
		customPost.TubeLength = CustomLampLength(1)
		customPost.BallastType = CustomBallastType(1)
		customPost.LampsPerFix = CShort(CustomLampsPerFix(1))
		customPost.WattsPerLamp = CDbl(CustomWattsPerLamp(1))
	End Sub
	
	Public Sub LoadFromDB(ByVal ID As Integer, ByVal LineItem As Integer, ByRef Conn As ADODB.Connection)
		Dim rs As ADODB.Recordset
		Dim tbl As String
		Dim tblCustom As String
		
		tbl = "LightingDetail"
		tblCustom = "LightingDetailCustom"
		' ID and LineItem are numbers joined into the SQL text, so no quoting is needed.
		rs = Conn.Execute("SELECT * FROM " & tbl & " WHERE ID=" & CStr(ID) & " AND LineItem=" & CStr(LineItem))
		' When no row matches, LoadStdFromRS resets the fields and sets LightingType to -1.
		LoadStdFromRS(rs)
		rs.Close()
		
		rs = Conn.Execute("SELECT * FROM " & tblCustom & " WHERE ID=" & SafeCStr(ID) & " AND LineItem=" & SafeCStr(LineItem))
		LoadCustFromRS(rs)
		rs.Close()
	End Sub
	
	Public Sub SaveToDB(ByVal ID As Integer, ByVal LineItem As Integer, ByRef Conn As ADODB.Connection)
		Dim rs As ADODB.Recordset
		rs = New ADODB.Recordset
		' A dynamic, pessimistically locked cursor lets the matched row be edited or deleted in
		' place.
		rs.Open("SELECT * FROM LightingDetail WHERE ID=" & CStr(ID) & " AND LineItem=" & CStr(LineItem), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		' -1 means the item was removed, so any existing row is deleted and nothing is inserted.
		If LightingType = -1 Then
			If Not rs.EOF Then
				rs.Delete(ADODB.AffectEnum.adAffectCurrent)
			End If
		Else
			' With no matching row, a new one is added and given its key fields; otherwise the
			' first matching row is overwritten.
			If rs.EOF Then
				rs.AddNew()
				rs.Fields("ID").Value = ID
				rs.Fields("LineItem").Value = LineItem
			End If
			Call SaveStdToRS(rs)
			rs.Update()
		End If
		rs.Close()
		
		' The same Recordset object is reopened after Close for the custom table, which follows
		' the same delete-or-upsert rule.
		rs.Open("SELECT * FROM LightingDetailCustom WHERE ID=" & CStr(ID) & " AND LineItem=" & CStr(LineItem), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If LightingType = -1 Then
			If Not rs.EOF Then
				rs.Delete(ADODB.AffectEnum.adAffectCurrent)
			End If
		Else
			If rs.EOF Then
				rs.AddNew()
				rs.Fields("ID").Value = ID
				rs.Fields("LineItem").Value = LineItem
			End If
			Call SaveCustToRS(rs)
			rs.Update()
		End If
		rs.Close()
	End Sub
	
	Public Sub LoadStdFromRS(ByRef rs As ADODB.Recordset)
		Dim i As Integer
		
		' ControlType and SpaceType are not reset here and keep their previous values.
		If rs.EOF Then
			LightingType = -1
			AreaDesc = ""
			UsageGroup = ""
			For i = 0 To 1
				NumFixtures(i) = 0
				LampType(i) = 0
				LampLength(i) = 0
				BallastType(i) = 0
				LampsPerFix(i) = 0
				WattsPerLamp(i) = 0
				WattsPerFix(i) = 0
				OpHours(i) = 0
			Next 
			MaybeItemized = False
			Exit Sub
		End If
		
		' For example, a MeasureType of 1 gives LightingType 0.
		LightingType = CShort(rs.Fields("MeasureType").Value - 1)
		AreaDesc = Trim(SafeCStr(rs.Fields("AreaDescription")))
		UsageGroup = Trim(SafeCStr(rs.Fields("UsageGroup")))
		MaybeItemized = (SafeCInt(rs.Fields("MaybeItemized")) <> 0)
		For i = 0 To 1
			' IIf picks the column suffix, so i = 0 reads NumFixturesE and i = 1 reads
			' NumFixturesP.
			NumFixtures(i) = SafeCInt(rs.Fields("NumFixtures" & IIf(i = 0, "E", "P")))
			LampType(i) = SafeCInt(rs.Fields("LampTypeID" & IIf(i = 0, "E", "P")))
			LampLength(i) = SafeCInt(rs.Fields("LampLengthID" & IIf(i = 0, "E", "P")))
			BallastType(i) = SafeCInt(rs.Fields("BallastTypeID" & IIf(i = 0, "E", "P")))
			LampsPerFix(i) = SafeCInt(rs.Fields("LampsPerFixID" & IIf(i = 0, "E", "P")))
			WattsPerLamp(i) = SafeCInt(rs.Fields("WattsPerLampID" & IIf(i = 0, "E", "P")))
			WattsPerFix(i) = SafeCDbl(rs.Fields("WattsPerFix" & IIf(i = 0, "E", "P")))
			OpHours(i) = SafeCDbl(rs.Fields("OpHours" & IIf(i = 0, "E", "P")))
		Next 
	End Sub
	
	Public Sub LoadCustFromRS(ByRef rs As ADODB.Recordset)
		Dim i As Integer
		' With no custom row, the text fields become empty and the numeric ones become "0", which
		' keeps ToLightingInfo's conversions valid.
		If rs.EOF Then
			For i = 0 To 1
				CustomLampType(i) = ""
				CustomLampLength(i) = ""
				CustomBallastType(i) = ""
				CustomLampsPerFix(i) = CStr(0)
				CustomWattsPerLamp(i) = CStr(0)
			Next 
			Exit Sub
		End If
		
		For i = 0 To 1
			CustomLampType(i) = SafeCStr(rs.Fields("LampType" & IIf(i = 0, "E", "P")))
			CustomLampLength(i) = SafeCStr(rs.Fields("LampLength" & IIf(i = 0, "E", "P")))
			CustomBallastType(i) = SafeCStr(rs.Fields("BallastType" & IIf(i = 0, "E", "P")))
			' The values pass through SafeCInt or SafeCDbl before being turned into text, so the
			' arrays hold plain numeric strings.
			CustomLampsPerFix(i) = CStr(SafeCInt(rs.Fields("LampsPerFix" & IIf(i = 0, "E", "P"))))
			CustomWattsPerLamp(i) = CStr(SafeCDbl(rs.Fields("WattsPerLamp" & IIf(i = 0, "E", "P"))))
		Next 
	End Sub
	
	Protected Sub SaveStdToRS(ByRef rs As ADODB.Recordset)
		Dim i As Integer
		' Adding 1 undoes the subtraction in LoadStdFromRS, so -1 would be stored as 0; SaveToDB
		' deletes instead of calling this when the type is -1.
		rs.Fields("MeasureType").Value = LightingType + 1
		rs.Fields("AreaDescription").Value = NonEmptyString(AreaDesc)
		rs.Fields("UsageGroup").Value = NonEmptyString(UsageGroup)
		' Stored as 1 or 0; LoadStdFromRS treats any nonzero value as True.
		rs.Fields("MaybeItemized").Value = IIf(MaybeItemized, 1, 0)
		For i = 0 To 1
			rs.Fields("NumFixtures" & IIf(i = 0, "E", "P")).Value = NumFixtures(i)
			rs.Fields("LampTypeID" & IIf(i = 0, "E", "P")).Value = LampType(i)
			rs.Fields("LampLengthID" & IIf(i = 0, "E", "P")).Value = LampLength(i)
			rs.Fields("BallastTypeID" & IIf(i = 0, "E", "P")).Value = BallastType(i)
			rs.Fields("LampsPerFixID" & IIf(i = 0, "E", "P")).Value = LampsPerFix(i)
			rs.Fields("WattsPerLampID" & IIf(i = 0, "E", "P")).Value = WattsPerLamp(i)
			rs.Fields("WattsPerFix" & IIf(i = 0, "E", "P")).Value = WattsPerFix(i)
			rs.Fields("OpHours" & IIf(i = 0, "E", "P")).Value = OpHours(i)
		Next 
	End Sub
	
	Protected Sub SaveCustToRS(ByRef rs As ADODB.Recordset)
		Dim i As Integer
		For i = 0 To 1
			' Text fields go through NonEmptyString before storage, matching the standard fields.
			rs.Fields("LampType" & IIf(i = 0, "E", "P")).Value = NonEmptyString(CustomLampType(i))
			rs.Fields("LampLength" & IIf(i = 0, "E", "P")).Value = NonEmptyString(CustomLampLength(i))
			rs.Fields("BallastType" & IIf(i = 0, "E", "P")).Value = NonEmptyString(CustomBallastType(i))
			' The numeric columns receive the stored text directly, leaving the conversion to the
			' field.
			rs.Fields("LampsPerFix" & IIf(i = 0, "E", "P")).Value = CustomLampsPerFix(i)
			rs.Fields("WattsPerLamp" & IIf(i = 0, "E", "P")).Value = CustomWattsPerLamp(i)
		Next 
	End Sub
End Class
