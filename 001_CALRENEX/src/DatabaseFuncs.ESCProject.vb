' Seeds the final database with one linked placeholder chain for the Energy Savings Calculator,
' and reads climate-zone demand dates from the working database. CreateESCProject inserts Sponsor,
' Customer, Site, Meter, Measure and Project rows that all use ID 0 and point at one another. It
' links them through the three Project join tables, then passes each main table to InitializeNulls
' so that no column of the new rows stays null. GetDemandHours works on its own: it scans
' CZDemandDates for a zone and turns the stored date for the current project year into a short
' range.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module DatabaseFuncs
	
	''' <summary>
	''' Insert order matters because each child row names its parent by ID 0. Sponsor comes before
	''' Customer, Customer before Site, Site before Meter and Measure, and the three join rows come
	''' after Project.
	''' </summary>
	Public Sub CreateESCProject()
		
		Dim iProjectType As GlobalVars.ProjectType
		Dim sTempGUID As String
		
		sTempGUID = MakeNewGUID()
		iProjectType = GlobalVars.ProjectType.PROJECT_SMALL
		
		Dim iProgramType As GlobalVars.ProgramType
		Dim iApplicationType As GlobalVars.ApplicationType
		Dim iTemp As Integer
		Dim iUtility As GlobalVars.Utility
		
		iProgramType = GlobalVars.ProgramType.PGE_SPC
		iApplicationType = GlobalVars.ApplicationType.ENERGY_CALCULATOR
		iUtility = ProgramTypeID2UtilityID(iProgramType)
		
		' PayeeTypeID gets 1 when the program type maps to the PGE utility and 0 otherwise. With
		' PGE_SPC fixed above, the outcome depends only on what ProgramTypeID2UtilityID returns
		' for it.
		iTemp = IIf(iUtility = GlobalVars.Utility.PGE, 1, 0)
		Dim iFy_EndUseID As GlobalVars.EndUseType
		Dim iFy_MeasureTypeID As GlobalVars.MeasureType
		Dim iFy_ApproachID As GlobalVars.Approach
		Dim iFy_CalcMethodID As GlobalVars.CalcMethod
		iFy_EndUseID = GlobalVars.EndUseType.UNKNOWN
		iFy_MeasureTypeID = GlobalVars.MeasureType.TYPE_GENERAL
		iFy_ApproachID = GlobalVars.Approach.APPROACH_UNKNOWN
		iFy_CalcMethodID = GlobalVars.CalcMethod.METHOD_GENERAL
		
		FinalDatabase.Execute("INSERT INTO Sponsor(ID, Name) VALUES (0, 'ESC Sponsor')")
		FinalDatabase.Execute("INSERT INTO Customer(ID, Name, SponsorID) VALUES (0, 'ESC Customer', 0)")
		FinalDatabase.Execute("INSERT INTO Site(ID, Name, CustomerID) VALUES (0, 'ESC Site', 0)")
		FinalDatabase.Execute("INSERT INTO Meter(ID, SiteID, UtilityID, RateSchedule, UtilityMeterNum, UtilityAcctNum, IntervalMeter) VALUES (0, 0, 1, 'ESC', 'ESC', 'ESC', 0)")
		
		' The measure's classification columns are filled from the numeric values of the enum
		' defaults chosen above, not from literals.
		FinalDatabase.Execute("INSERT INTO Measure(ID, Name, SiteID, MeterID, EndUseID, MeasureTypeID, ApproachID, CalcMethodID) VALUES (0, 'ESC Measure', 0, 0, " & CStr(iFy_EndUseID) & ", " & CStr(iFy_MeasureTypeID) & ", " & CStr(iFy_ApproachID) & ", " & CStr(iFy_CalcMethodID) & ")")
		
		FinalDatabase.Execute("INSERT INTO Project(ID, Name, Type, SponsorID, ProgramTypeID, GlobalID, ApplicationType, PayeeTypeID) VALUES (0, 'Energy Savings Calculator', " & CStr(iProjectType) & ", 0, " & CStr(iProgramType) & ", '" & sTempGUID & "', " & CStr(iApplicationType) & ", " & CStr(iTemp) & ")")
		FinalDatabase.Execute("INSERT INTO ProjectCustomer (ProjectID, CustomerID) VALUES (0, 0)")
		FinalDatabase.Execute("INSERT INTO ProjectSite (ProjectID, SiteID) VALUES (0, 0)")
		FinalDatabase.Execute("INSERT INTO ProjectMeasure (ProjectID, MeasureID) VALUES (0, 0)")
		
		' Only columns that the INSERT statements left unset are filled here; values written above
		' are kept.
		InitializeNulls("Sponsor", 0)
		InitializeNulls("Customer", 0)
		InitializeNulls("Site", 0)
		InitializeNulls("Meter", 0)
		InitializeNulls("Measure", 0)
		InitializeNulls("Project", 0)
		
	End Sub
	
	''' <summary>
	''' Opens the row with the given ID in the final database and replaces each null field in place
	''' before a single Update.
	''' </summary>
	Private Sub InitializeNulls(ByRef sTable As String, ByVal iID As Integer)
		
		Dim oField As ADODB.Field
		Dim EmptyBlob() As Byte
		Dim rs As New ADODB.Recordset
		
		rs.Open("SELECT * FROM " & sTable & " WHERE ID=" & CStr(iID), FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		
		' When no row has that ID, nothing is written and the recordset is just closed.
		If CountRecords(rs) > 0 Then
			For Each oField In rs.Fields
				If IsDBNull(oField.Value) OrElse oField.Value Is Nothing Then
					' Null string columns get a single space, byte-array columns get the EmptyBlob
					' array, and every other type gets 0.
					If IsStringType(oField.Type) Then
						oField.Value = " "
					ElseIf IsBlobType(oField.Type) Then
						oField.Value = EmptyBlob
					Else
						oField.Value = 0
					End If
				End If
			Next oField
			' One Update writes all the replaced fields of the row together.
			rs.Update()
		End If
		rs.Close()
		rs = Nothing
		
	End Sub
	
	'********************************************************************************
	' NAME: GetDemandHours
	' PURPOSE: This function returns the demand hours for the zone passed in.
	'********************************************************************************
	Public Function GetDemandHours(ByVal iZone As Short) As String
		
		Dim sReturnDates As String
		Dim sAdjustedDates As String
		Dim sDates As String
		Dim sSQL As String
		
		' The column name is built from the global project year, so year 2005 reads the
		' PrimDates2005 column.
		sDates = "PrimDates" & CStr(iProjectYear)
		Dim rs As New ADODB.Recordset
		sSQL = "SELECT * FROM CZDemandDates"
		rs.Open(sSQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		If CountRecords(rs) > 0 Then
			Do Until rs.EOF
				' Every row is scanned rather than filtered in SQL. If several rows match the
				' zone, the last one read wins.
				If SafeCInt(rs.Fields("Zone").Value) = iZone Then
					sReturnDates = SafeCStr(rs.Fields(sDates))
				End If
				rs.MoveNext()
			Loop
		End If
		rs.Close()
		rs = Nothing
		' we need to adjust the date a little
		sAdjustedDates = CStr(DatePart("m", sReturnDates, FirstDayOfWeek.Monday)) & "/" & CStr(DatePart("d", sReturnDates, FirstDayOfWeek.Monday)) & " to "
		' The stored date is cut to month/day and then followed by the date two days later. For
		' example, 7/15 in the column yields "7/15 to " plus CStr of the 7/17 date; the Monday
		' week start does not affect the month or day parts.
		sAdjustedDates = sAdjustedDates & CStr(DateAdd("d", 2, sReturnDates))
		GetDemandHours = sAdjustedDates
	End Function
End Module
