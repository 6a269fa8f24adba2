' Reads and writes one measurement-and-verification record per measure ID in the MVDetail table.
' It also looks up default detail text for a measure and section, and turns a group population
' into a sample size. LoadMnVInfo and SaveMnVInfo share the MandVInfo layout. Group populations
' are stored as one comma-separated text column. Text fields are saved with a trailing space and
' trimmed again on load. MandVInfo.Initialize must run before LoadMnVInfo, because the load calls
' UBound on PopSizes.
Option Strict Off
Option Explicit On

Imports ADODB

Module MnVFuncs
	''' <summary>
	''' Holds one MVDetail row field for field. PopSizes uses slots 1 to 25 for group populations;
	''' the load and save code never reads or writes slot 0.
	''' </summary>
	Public Structure MandVInfo
		Public ContName As String
		Public ContTitle As String
		Public ContPhone As String
        Public LoadVerifApp As Short 'Refer to DataApprovals.txt
        Public LoadVerifDetail As String
		Public LoadVerifNotes As String
        Public HourVerifApp As Short
        Public HourVerifDetail As String
		Public HourVerifNotes As String
        Public EquipApp As Short
        Public EquipDetail As String
		Public EquipNotes As String
        Public ReportingApp As Short
        Public ReportingDetail As String
		Public ReportingNotes As String
        Public ScheduleApp As Short
        Public ScheduleDetail As String
		Public ScheduleNotes As String
        Public NumGroups As Short
        <VBFixedArray(25)> Public PopSizes() As Short
		
        ''' <summary>
        ''' ReDim to 25 gives 26 elements, indexes 0 to 25, which the loops in LoadMnVInfo rely on.
        ''' </summary>
        Public Sub Initialize()
            ReDim PopSizes(25)
        End Sub
    End Structure
	
	Sub LoadMnVInfo(ByRef iMeasureID As Short, ByRef CurInfo As MandVInfo)
		Dim sQuery As String
		Dim rs As Recordset
		Dim sNumList As String
		Dim vTokens() As String
        Dim J As Short
		
		sQuery = "SELECT * FROM MVDetail WHERE ID=" & iMeasureID
		rs = WorkingDatabase.Execute(sQuery)
		' The first matching row is read, and null columns are passed through SafeCStr and
		' SafeCInt.
		If Not (rs.EOF) Then
			With CurInfo
				.ContName = Trim(SafeCStr(rs.Fields("Name")))
				.ContTitle = Trim(SafeCStr(rs.Fields("Title")))
				.ContPhone = Trim(SafeCStr(rs.Fields("Phone")))
				.LoadVerifApp = CShort(SafeCInt(rs.Fields("LoadVerifApp")))
                .LoadVerifDetail = Trim(SafeCStr(rs.Fields("LoadVerifDetail")))
				.LoadVerifNotes = Trim(SafeCStr(rs.Fields("LoadVerifNotes")))
				.HourVerifApp = CShort(SafeCInt(rs.Fields("HourVerifApp")))
                .HourVerifDetail = Trim(SafeCStr(rs.Fields("HourVerifDetail")))
				.HourVerifNotes = Trim(SafeCStr(rs.Fields("HourVerifNotes")))
                .EquipApp = CShort(SafeCInt(rs.Fields("EquipApp")))
                .EquipDetail = Trim(SafeCStr(rs.Fields("EquipDetail")))
				.EquipNotes = Trim(SafeCStr(rs.Fields("EquipNotes")))
				.ReportingApp = CShort(SafeCInt(rs.Fields("ReportingApp")))
                .ReportingDetail = Trim(SafeCStr(rs.Fields("ReportingDetail")))
				.ReportingNotes = Trim(SafeCStr(rs.Fields("ReportingNotes")))
				.ScheduleApp = CShort(SafeCInt(rs.Fields("ScheduleApp")))
                .ScheduleDetail = Trim(SafeCStr(rs.Fields("ScheduleDetail")))
				.ScheduleNotes = Trim(SafeCStr(rs.Fields("ScheduleNotes")))
				.NumGroups = CShort(SafeCInt(rs.Fields("NumGroups")))
                sNumList = SafeCStr(rs.Fields("PopSizes"))
			End With
		Else
			' With no row for this ID, every approval code is set to 99, text fields are set to
			' empty and NumGroups to 0. sNumList becomes "0", so PopSizes(1) loads as 0.
			With CurInfo
				.ContName = ""
				.ContTitle = ""
				.ContPhone = ""
                .LoadVerifApp = 99
				.LoadVerifDetail = ""
				.LoadVerifNotes = ""
                .HourVerifApp = 99
				.HourVerifDetail = ""
				.HourVerifNotes = ""
                .EquipApp = 99
				.EquipDetail = ""
				.EquipNotes = ""
                .ReportingApp = 99
				.ReportingDetail = ""
				.ReportingNotes = ""
                .ScheduleApp = 99
				.ScheduleDetail = ""
				.ScheduleNotes = ""
				.NumGroups = 0
				sNumList = "0"
			End With
		End If
		' The recordset is closed before parsing, since everything needed is already in CurInfo
		' and sNumList.
		rs.Close()
		' Slots are cleared first, so a short stored list cannot leave values from an earlier load
		' in the higher slots.
		For J = 1 To UBound(CurInfo.PopSizes)
			CurInfo.PopSizes(J) = 0
		Next J
		' Token J goes to PopSizes(J + 1). Non-numeric tokens, including the blank last token
		' SaveMnVInfo writes, load as 0; tokens past slot 25 are dropped. Values must fit in a Short.
		vTokens = Split(sNumList, ",")
		For J = 0 To Math.Min(UBound(vTokens), UBound(CurInfo.PopSizes) - 1)
			If IsNumeric(vTokens(J)) Then
				CurInfo.PopSizes(J + 1) = CShort(vTokens(J))
			Else
				CurInfo.PopSizes(J + 1) = 0
			End If
		Next J
	End Sub
	
	''' <summary>
	''' iScreenNum of 1 limits the write to the contact, load and hour columns. Any other value,
	''' including the default 0, writes every column.
	''' </summary>
	Sub SaveMnVInfo(ByRef iMeasureID As Short, ByRef CurInfo As MandVInfo, Optional ByRef iScreenNum As Short = 0)
		Dim sQuery As String
		Dim rs As Recordset
		Dim sNumList As String
		Dim vTokens() As String
		Dim J As Short
		
		sQuery = "SELECT * FROM MVDetail WHERE ID=" & iMeasureID
		rs = New Recordset
		' Cursor type 2 and lock type 2 open an updatable recordset, which AddNew and Update need.
		rs.Open(sQuery, WorkingDatabase, 2, 2)
		' If no row exists for the ID, one is inserted and keyed to iMeasureID. Otherwise the
		' existing row is overwritten in place.
		If rs.EOF Then
			rs.AddNew()
			rs.Fields("ID").Value = iMeasureID
		End If
		
		' A trailing space is appended to each text value. LoadMnVInfo trims it off, so an empty
		' string is saved as " " and reads back as "".
		rs.Fields("Name").Value = CurInfo.ContName & " "
		rs.Fields("Title").Value = CurInfo.ContTitle & " "
		rs.Fields("Phone").Value = CurInfo.ContPhone & " "
		rs.Fields("LoadVerifApp").Value = CurInfo.LoadVerifApp
        rs.Fields("LoadVerifDetail").Value = CurInfo.LoadVerifDetail & " "
		rs.Fields("LoadVerifNotes").Value = CurInfo.LoadVerifNotes & " "
		rs.Fields("HourVerifApp").Value = CurInfo.HourVerifApp
        rs.Fields("HourVerifDetail").Value = CurInfo.HourVerifDetail & " "
		rs.Fields("HourVerifNotes").Value = CurInfo.HourVerifNotes & " "
        ' On screen 1 the equipment, reporting, schedule and population columns keep whatever the
        ' row already held.
        If iScreenNum <> 1 Then
		    rs.Fields("EquipApp").Value = CurInfo.EquipApp
            rs.Fields("EquipDetail").Value = CurInfo.EquipDetail & " "
		    rs.Fields("EquipNotes").Value = CurInfo.EquipNotes & " "
		    rs.Fields("ReportingApp").Value = CurInfo.ReportingApp
            rs.Fields("ReportingDetail").Value = CurInfo.ReportingDetail & " "
		    rs.Fields("ReportingNotes").Value = CurInfo.ReportingNotes & " "
		    rs.Fields("ScheduleApp").Value = CurInfo.ScheduleApp
            rs.Fields("ScheduleDetail").Value = CurInfo.ScheduleDetail & " "
		    rs.Fields("ScheduleNotes").Value = CurInfo.ScheduleNotes & " "
		    rs.Fields("NumGroups").Value = CurInfo.NumGroups
		    ' There is one more slot than groups, so Join ends with a comma. For NumGroups 3 with
		    ' 10, 20 and 30, this stores "10,20,30, ". NumGroups must not exceed 25, since
		    ' PopSizes(J) is read for J up to NumGroups.
		    ReDim vTokens(CurInfo.NumGroups)
		    For J = 1 To CurInfo.NumGroups
			    vTokens(J - 1) = CStr(CurInfo.PopSizes(J))
		    Next J
            sNumList = Join(vTokens, ",")
            rs.Fields("PopSizes").Value = sNumList & " "
        End If
		
		rs.Update()
		rs.Close()
	End Sub
	
	''' <summary>
	''' Returns the default detail text for the measure's type and calculation method in the given
	''' section and approach, or "" when nothing matches.
	''' </summary>
	Public Function LookupMVDetailText(ByRef sApproach As String, ByRef iMeasureID As Short, ByRef iSection As Short) As String
		Dim rs As Recordset
		Dim szQuery As String
		
		szQuery = "SELECT mv.Details FROM MVDefaults md, MVDefDetails mv, Measure m WHERE md.MeasureTypeID=m.MeasureTypeID"
		szQuery = szQuery & " AND md.CalcMethodID=m.CalcMethodID AND md.SectionID=" & iSection
		szQuery = szQuery & " AND md.DetailID=mv.ID AND m.ID=" & iMeasureID
		' Single quotes in the approach are doubled so it stays one SQL string literal.
		szQuery = szQuery & " AND mv.Approach='" & Replace(sApproach, "'", "''") & "'"
		
		rs = WorkingDatabase.Execute(szQuery)
		
		If Not (rs.EOF) Then
			' Only the first matching row is used.
			LookupMVDetailText = Trim(CStr(rs.Fields("Details").Value))
		Else
			LookupMVDetailText = ""
		End If
		rs.Close()
	End Function
	
	''' <summary>
	''' The result rises toward 11.225 as the population grows. A population of 10 gives 11.225 /
	''' 2.1225, about 5.29, which CShort rounds to 5. A population of 100 gives about 10.09, which
	''' rounds to 10. A population of 0 returns 0 without dividing.
	''' </summary>
	Public Function SampleSize(ByRef iGroupPop As Short) As Short
		Dim f As Double
		
		If iGroupPop = 0 Then
			SampleSize = 0
		Else
			f = 11.225
			SampleSize = CShort(f / (1 + f / iGroupPop))
		End If
	End Function
End Module
