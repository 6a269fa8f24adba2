' Builds sections of an HTML project report by choosing a template file and handing it, with the
' ID of the record it describes, to GenericReport. The Generate routines pick a template from the
' project's peak-lighting status, project type, and the shared iProjectYear and iSubmitLevel
' values. They pass a project, sponsor, payee, customer or site ID as each template needs.
' ReplaceData fills a line's **name** marker with one measure's value, and ReplaceDataTotals fills
' it with a value from a totals recordset. Both read the shared WorkingDatabase connection.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Module ReportFuncs
	
	''' <summary>
	''' Template file names passed to GenericReport; each PEAK_ name is the peak-lighting
	''' counterpart of a standard template.
	''' </summary>
	Private Const HEADER_TEMPLATE As String = "ReportHeader.html"
	Private Const SPONSOR_TEMPLATE As String = "SponInfo.html"
	Private Const SAVINGS_SUMMARY_TEMPLATE As String = "MeasureSummary.html"
	Private Const SAVINGS_SUMMARY2_TEMPLATE As String = "MeasureSummary_2.html"
    Private Const SAVINGS_SUMMARY3_TEMPLATE As String = "MeasureSummary_3.html"
	Private Const CUSTOMER_TEMPLATE As String = "CustInfo.html"
	Private Const SITE_TEMPLATE As String = "SiteInfo.html"
    Private Const AFFIDAVIT_TEMPLATE As String = "Affidavit.html"
    Private Const PEAK_HEADER_TEMPLATE As String = "PeakReportHeader.html"
    Private Const PEAK_SAVINGS_SUMMARY2_TEMPLATE As String = "PeakSummary_2.html"
    Private Const PEAK_AFFIDAVIT_TEMPLATE As String = "PeakAffidavit.html"
    Private Const PEAK_SPONSOR_TEMPLATE As String = "PeakSponInfo.html"
    Private Const PEAK_SAVINGS_SUMMARY_PRE_TEMPLATE As String = "PeakSummary_Pre.html"
    Private Const PEAK_SAVINGS_SUMMARY_POST_TEMPLATE As String = "PeakSummary_Post.html"
    Private Const PGEDR_SAVINGS_SUMMARY_TEMPLATE As String = "PGEDRSummary.html"
    Private Const PGEDR_OPERATING_SUMMARY_TEMPLATE As String = "PGEDROpSummary.html"
    Private Const PAYEE_TEMPLATE As String = "PayeeInfo.html"
    
    '**************************************************************************
    '** This is the Replace function.  It will go through the given string and replace
    '** all data type markers  with the data.
    '** It returns the string with the imbedded info
    '*******************************************************************************
    Public Function ReplaceData(ByRef FileNum As Short, ByRef CurrentLine As String, ByRef CurrentID As Integer, ByRef CurrentNum As Integer, ByRef MeasureRs As Recordset) As String
        
        ' Positions and lengths are Short, so they hold line positions up to 32767.
        Dim BeginLoc As Short
        Dim EndLoc As Short
        Dim ReplaceStrLen As Short
        Dim NewLine As String
        Dim DataType As String
        Dim rs As Recordset
        
        ' this will find the data type marker **type-of-data**
        BeginLoc = InStr(1, CurrentLine, "**") + 2
        ' The closing marker is searched from two characters past the start of the name. For
        ' "<td>**Type**</td>", BeginLoc is 7, EndLoc is 11 and the name is "Type".
        EndLoc = InStr(BeginLoc + 2, CurrentLine, "**")
        ' Counts the characters after the closing "**". In the example, 17 - 11 - 1 = 5, which
        ' keeps "</td>".
        ReplaceStrLen = Len(CurrentLine) - EndLoc - 1
        ' Keeps the text before the opening "**": Left(4) gives "<td>". Only the first marker on
        ' the line is replaced per call.
        NewLine = VB.Left(CurrentLine, BeginLoc - 3)
        'this will give us data-of-data
        DataType = Mid(CurrentLine, BeginLoc, EndLoc - BeginLoc)
        ' A name with no matching case drops the marker and inserts nothing, so the line keeps
        ' only the text around it.
        Select Case DataType
            Case "Measure#"
                ' Prints the measure's running number (CurrentNum), not its database ID.
                NewLine = NewLine & VB6.Format(CurrentNum)
            Case "Type"
                ' Looks up the measure type name for this measure ID and HTML-escapes it before it
                ' is inserted.
                rs = WorkingDatabase.Execute("SELECT mt.Name FROM MeasureType mt, Measure m WHERE mt.ID = m.MeasureTypeID and m.ID =" & CurrentID)
                NewLine = NewLine & EscapeHTML(Trim(rs("Name").Value))
                rs.Close()
                rs = Nothing
            Case "InstIncentive"
                ' The "InstIncentive" markers show saved kWh and therms from the current MeasureRs
                ' row, formatted as whole numbers.
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("SavedKWh")), "###,##0")
            Case "InstIncentiveTherm"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("SavedTherm")), "###,##0")
            Case "Rate"
                NewLine = NewLine & VB6.Format(IncentiveFuncs.getMeasureIncentiveRate(Utils.SafeCInt(CurrentID)), "$###,##0.00")
                ' A measure type of 1 is priced per therm; any other type is priced per kWh.
                NewLine = NewLine & IIf(DatabaseFuncs.GetType_Renamed(CurrentID) = 1, "/Therm", "/KWh")
            Case "InstIncentiveEarned"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("Incentive")), "$###,##0.00")
            Case "InstDemandIncentive"
                NewLine = NewLine & VB6.Format(IncentiveFuncs.getMeasureDemandIncentive(Utils.SafeCInt(CurrentID)), "$###,##0.00")
            Case "Y1Incentive"
            ' First-year savings are computed from the measure ID, its type and the current
            ' measure row.
            NewLine = NewLine & VB6.Format(getY1Incentive(CurrentID, DatabaseFuncs.GetType_Renamed(CurrentID), MeasureRs), "###,##0")
            Case "Y1IncentiveTherm" ' Therms/Yr
            NewLine = NewLine & VB6.Format(getY1IncentiveTherm(CurrentID, DatabaseFuncs.GetType_Renamed(CurrentID), MeasureRs), "###,##0")
            Case "Y1IncentiveEarned"
                ' First-year earned incentive comes from the measure's Year1Measure row. If there
                ' is no row, the marker is removed and nothing is inserted.
                rs = WorkingDatabase.Execute("SELECT * FROM Year1Measure WHERE ID = " & CurrentID)
                If Not rs.EOF Then
                    If DatabaseFuncs.GetType_Renamed(CurrentID) = 1 Then
                        ' For therm measures the amount is recomputed as saved therms times the
                        ' rate. For example, 1,000 therms at $0.50 prints "$500.00".
                        NewLine = NewLine & VB6.Format(rs("SavedTherm").Value * IncentiveFuncs.getMeasureIncentiveRate(Utils.SafeCInt(CurrentID)), "$#,##0.00")
                    Else
                        NewLine = NewLine & VB6.Format(rs("Incentive").Value, "$#,##0.00")
                    End If
                End If
                rs.Close()
            Case "CostofMeasure"
                NewLine = NewLine & VB6.Format(SubmittalFuncs.getMeasureCost(Utils.SafeCInt(CurrentID)), "$###,##0.00")
        End Select
        ' Appends the text that followed the closing marker, completing the line.
        NewLine = NewLine & VB.Right(CurrentLine, ReplaceStrLen)
        ReplaceData = NewLine
    End Function

    ''' <summary>
    ''' Uses the same marker parsing as ReplaceData, but reads columns of MeasureRs named after each
    ''' marker. So the totals recordset must expose those column names.
    ''' </summary>
    Public Function ReplaceDataTotals(ByRef CurrentLine As String, ByRef MeasureRs As Recordset, ByRef CurrentID As Integer) As String

        Dim BeginLoc As Short
        Dim EndLoc As Short
        Dim ReplaceStrLen As Short
        Dim NewLine As String
        Dim DataType As String

        BeginLoc = InStr(1, CurrentLine, "**") + 2
        EndLoc = InStr(BeginLoc + 2, CurrentLine, "**")
        ReplaceStrLen = Len(CurrentLine) - EndLoc - 1
        'this will find the data type marker **type-of-data**
        NewLine = VB.Left(CurrentLine, BeginLoc - 3)
        'this will give us data-of-data
        DataType = Mid(CurrentLine, BeginLoc, EndLoc - BeginLoc)
        Select Case DataType
            Case "Measure#"
                ' The number column reads "Totals", and the Type and Rate columns are left blank
                ' on the totals row.
                NewLine = NewLine & "Totals"
            Case "Type"
                NewLine = NewLine & " "
            Case "InstIncentive"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("InstIncentive")), "###,##0")
            Case "InstIncentiveTherm"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("InstIncentiveTherm")), "###,##0")
            Case "Rate"
                NewLine = NewLine & " "
            Case "InstIncentiveEarned"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("InstIncentiveEarned")), "$###,##0.00")
            Case "InstDemandIncentive"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("InstDemandIncentive")), "$###,##0.00")
            Case "Y1Incentive"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("Y1Incentive")), "###,##0")
            Case "Y1IncentiveTherm"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("Y1IncentiveTherm")), "###,##0")
            Case "Y1IncentiveEarned"
                ' For therm-type projects, the earned total is recomputed as total first-year
                ' therms times the rate of the measure identified by CurrentID. Other types use
                ' the stored total.
                If DatabaseFuncs.GetType_Renamed(CurrentID) = 1 Then
                    NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("Y1IncentiveTherm").Value * IncentiveFuncs.getMeasureIncentiveRate(Utils.SafeCInt(CurrentID))), "$###,##0.00")
                Else
                    NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("Y1IncentiveEarned")), "$###,##0.00")
                End If
            Case "CostofMeasure"
                NewLine = NewLine & VB6.Format(Utils.SafeCDbl(MeasureRs("CostofMeasure")), "$###,##0.00")
        End Select
        NewLine = NewLine & VB.Right(CurrentLine, ReplaceStrLen)
        ReplaceDataTotals = NewLine

    End Function

	
	'******************************************************************
	'*  Name: GenerateReportHeader
	'*
	'*
	'*  Purpose: this function will return get the document ready and
	'*           print out the Global header information.
	'*  Inputs: File number to print out to
	'*
	'******************************************************************
	
    Public Sub GenerateReportHeader(ByRef FileNum As Short, ByRef ProjID As Short)

        ' Peak-lighting projects get their own header template; all others get the standard one.
        If DatabaseFuncs.bIsValidPeakLighting(ProjID) Then
            GenericReport(FileNum, PEAK_HEADER_TEMPLATE, ProjID)
        Else
            GenericReport(FileNum, HEADER_TEMPLATE, ProjID)
        End If

    End Sub
	
    Public Sub GenerateReportFooter(ByRef FileNum As Short, ByRef ProjID As Short)

        ' Both branches use the same footer template.
        If DatabaseFuncs.bIsValidPeakLighting(ProjID) Then
            GenericReport(FileNum, "ReportFooter.html", ProjID)
        Else
            GenericReport(FileNum, "ReportFooter.html", ProjID)
        End If

    End Sub
    Public Sub GenerateSponsorRpt(ByRef FileNum As Short, ByRef ProjID As Short)

        If DatabaseFuncs.bIsValidPeakLighting(ProjID) Then
            ' The sponsor template is filled from the sponsor record, so the project ID is mapped
            ' to its sponsor ID first.
            GenericReport(FileNum, PEAK_SPONSOR_TEMPLATE, DatabaseFuncs.ProjectID2SponsorID(ProjID))
        Else
            GenericReport(FileNum, SPONSOR_TEMPLATE, DatabaseFuncs.ProjectID2SponsorID(ProjID))
        End If

    End Sub

	Public Sub GeneratePayeeRpt(ByRef FileNum As Short, ByRef ProjID As Short)
		
        ' Payee data is keyed by payee ID, mapped from the project.
        GenericReport(FileNum, PAYEE_TEMPLATE, DatabaseFuncs.ProjectID2PayeeID(ProjID))

	End Sub

    Public Sub GenerateSavingsSummaryRpt(ByRef FileNum As Short, ByRef ProjID As Short)

        ' The order of checks decides the template. A 2001 project at application level always
        ' gets MeasureSummary.html, even if it is a DR project.
        If iProjectYear = 2001 And iSubmitLevel = SubmittalLevel.SUBMIT_APP Then
            GenericReport(FileNum, SAVINGS_SUMMARY_TEMPLATE, ProjID)
        ElseIf LookupProjectType(ProjID) = ApplicationType.JALNORIA_DR Then
            If iSubmitLevel = SubmittalLevel.SUBMIT_1YEAR Then
                GenericReport(FileNum, PGEDR_OPERATING_SUMMARY_TEMPLATE, ProjID)
            Else
                GenericReport(FileNum, PGEDR_SAVINGS_SUMMARY_TEMPLATE, ProjID)
            End If
        ElseIf iProjectYear >= 2004 And iSubmitLevel = SubmittalLevel.SUBMIT_1YEAR Then
            GenericReport(FileNum, SAVINGS_SUMMARY3_TEMPLATE, ProjID)
        ElseIf bIsValidPeakLighting(ProjID) Then
            If iSubmitLevel = SubmittalLevel.SUBMIT_APP Then
                GenericReport(FileNum, PEAK_SAVINGS_SUMMARY2_TEMPLATE, ProjID)
            ElseIf BELRAVELPeakLightingApp.MetDeadline(ProjID) Then
                GenericReport(FileNum, PEAK_SAVINGS_SUMMARY_PRE_TEMPLATE, ProjID)
            Else
                GenericReport(FileNum, PEAK_SAVINGS_SUMMARY_POST_TEMPLATE, ProjID)
            End If
        Else
            ' All remaining projects use MeasureSummary_2.
            GenericReport(FileNum, SAVINGS_SUMMARY2_TEMPLATE, ProjID)
        End If
        
    End Sub

    Public Sub GenerateCustomerRpt(ByRef FileNum As Short, ByRef Index As Short, ByRef CustID As Short)

        GenericReport(FileNum, CUSTOMER_TEMPLATE, CustID)
		
	End Sub
    Public Sub GenerateAffidavit(ByRef FileNum As Short, ByRef Index As Short, ByRef CustID As Short)
        ' The template is chosen by the project's peak-lighting status, so the customer is mapped
        ' to its project here. The template itself is still filled from the customer ID.
        Dim ProjID As Short = DatabaseFuncs.CustomerID2ProjectID(CustID)

        If DatabaseFuncs.bIsValidPeakLighting(ProjID) Then
            GenericReport(FileNum, PEAK_AFFIDAVIT_TEMPLATE, CustID)
        Else
            GenericReport(FileNum, AFFIDAVIT_TEMPLATE, CustID)
        End If

    End Sub


	
	Public Sub GenerateSiteRpt(ByRef FileNum As Short, ByRef Index As Short, ByRef SiteID As Short)
        Dim Temp As Short
		
		Temp = FileNum
		' Writes a numbered "Site #n Information" heading ahead of the site template, using Index
		' as the site's position in the report.
		PrintLineInt(Temp, "<font size='3'><b><i>Site #" & Utils.SafeCStr(Index) & " Information</i></b></font>")

        GenericReport(FileNum, SITE_TEMPLATE, SiteID)

		
	End Sub
	
End Module
