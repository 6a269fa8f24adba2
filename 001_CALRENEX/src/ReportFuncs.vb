Partial Module ReportFuncs

    '******************************************************************************
    'Relative (to PIERS folder) paths and file names for template files
    Const FOOTER_TEMPLATE = "ReportFooter.html"                                 'Report Footer Template Name
    'Compact Savings Worksheet Section
    Const M_AND_V_TEMPLATE = "MAndV.html"
    'Billing templates
    Const Y1_HOUR_VERIFICATION = "HourVer.html"
    Const IN_BILLING_SUMMARY = "InstBill.html"
    Const IN_BILLING_SUMMARY_TABLE = "InstBillTbl.html"
    Const Y1_BILLING_SUMMARY = "Y1Bill.html"
    Const Y1_BILLING_SUMMARY_TABLE = "Y1BillTbl.html"
    'Quick Lighting Calculator
    Const QUICK_CALC_HEADER_TEMPLATE = "QCalcHeader.html"
    'Generic Header Templates
    Const APPLICATION_STATEMENT_TEMPLATE = "ApplicationStatement.html"              'Generic Application Statement Template
    Const INSTALLATION_STATEMENT_TEMPLATE = "InstallationStatement.html"            'Generic Installation Statement Template
    Const OPERATING_STATEMENT_TEMPLATE = "OperatingStatement.html"                  'Generic Operating Statement Template
    'Peak Demand Response (PDR) template definitions
    ''' <summary>
    ''' This is the same file as FOOTER_TEMPLATE, so peak reports share the standard footer.
    ''' </summary>
    Const PEAK_FOOTER_TEMPLATE = "ReportFooter.html"
    Const PEAK_APPLICATION_STATEMENT_TEMPLATE = "PeakApplicationStatement.html"
    Const PEAK_INSTALLATION_STATEMENT_TEMPLATE = "PeakInstallationStatement.html"
    Const PEAK_LIGHTING_CONTROL_TEMPLATE = "PeakLightingControls.html"

    'PGE Demand Response template definitions
    Const PGEDR_HEADER_TEMPLATE = "PGEDRHeader.html"
    Const PGEDR_AFFIDAVIT_TEMPLATE = "PGEDRAffidavit.html"
    Const PGEDR_APPLICATION_STATEMENT_TEMPLATE = "PGEDRApplicationStatement.html"

    ''' <summary>
    ''' GenerateReport writes this into each report's head. Templates can use the font1 to font3
    ''' classes for 6, 8 and 10 point text.
    ''' </summary>
    Const REPORT_CSS = "<style type=""text/css"">" & vbCrLf & _
                       "<!--" & vbCrLf & _
                       "* {" & vbCrLf & _
                       "  font-family: arial;" & vbCrLf & _
                       "}" & vbCrLf & _
                       "table {" & vbCrLf & _
                       "  border-collapse: collapse;" & vbCrLf & _
                       "}" & vbCrLf & _
                       "h1 {" & vbCrLf & _
                       "  font-family: arial;" & vbCrLf & _
                       "  font-size: 24pt;" & vbCrLf & _
                       "  font-weight: bold;" & vbCrLf & _
                       "}" & vbCrLf & _
                       ".font1 {" & vbCrLf & _
                       "  font-size: 6pt;" & vbCrLf & _
                       "}" & vbCrLf & _
                       ".font2 {" & vbCrLf & _
                       "  font-size: 8pt;" & vbCrLf & _
                       "}" & vbCrLf & _
                       ".font3 {" & vbCrLf & _
                       "  font-size: 10pt;" & vbCrLf & _
                       "}" & vbCrLf & _
                       "-->" & vbCrLf & _
                       "</style>"

    Private zipcode As String
    Private _pBp As Double
    Private _myIrrRes As Double
    Private _npv As Double


    '**************************************************************************
    'Procedure Date:    7/20/97
    'Description    :   Main control logic for generating the report
    '**************************************************************************
    Sub GenerateReport(ByRef FileName As String, ByVal ProjID As Short, Optional ByRef iAppState As GlobalVars.ApplicationState = GlobalVars.ApplicationState.APP_NEW)
        'This sub actually produces the output
        Dim FileNum, i, NumMeasures, NumCust, NumSites, iRedux As Short
        ' Report order is header, savings summary, sponsor, customers, payee, sites and measures,
        ' then billing tables, then the statement and affidavits for the current submittal level.
        Dim CustNums() As Short
        Dim SiteNums(), MeasNums() As Short
        Dim payeeID As Short

        'Put the text data into the html file.
        'Load project measures and custs
        LoadProjCusts(ProjID, CustNums)
        LoadProjSites(ProjID, SiteNums)
        LoadProjMeasures(ProjID, MeasNums)
        ' A project without a Project row yields -1 here, which is not 1, so the payee section is
        ' still written.
        payeeID = LookupIntegerField("PayeeTypeID", "Project", "ID = " & CStr(ProjID), -1, Nothing)
        'Open the file
        FileNum = FreeFile()
        ' OpenMode.Output replaces any existing file at FileName.
        FileOpen(FileNum, FileName, OpenMode.Output)
        PrintLineInt(FileNum, "<html>" & vbCrLf)
        PrintLineInt(FileNum, "<head>" & vbCrLf)
        PrintLineInt(FileNum, "<title></title>" & vbCrLf)
        ' The stylesheet is written inline, so the report needs no separate CSS file.
        PrintLineInt(FileNum, REPORT_CSS & vbCrLf)
        PrintLineInt(FileNum, "</head>" & vbCrLf)
        PrintLineInt(FileNum, "<body>" & vbCrLf)

        ' In calculator mode only the quick-calc header, the current calculator measure and a
        ' footer are written, instead of the full project sections.
        If iAppState <> GlobalVars.ApplicationState.APP_CALC Then
            GenerateReportHeader(FileNum, ProjID)
            GenerateSavingsSummaryRpt(FileNum, ProjID)
            GenerateSponsorRpt(FileNum, ProjID)
            ' The customer, site and measure arrays are indexed from 1; element 0 is never
            ' printed.
            For i = 1 To UBound(CustNums)
                GenerateCustomerRpt(FileNum, i, CustNums(i))
            Next i
            ' Payee Report only for DI250 and later
            If payeeID <> 1 Then
                ' PayeeTypeID 1 suppresses the payee section.
                GeneratePayeeRpt(FileNum, ProjID)
            End If
            For i = 1 To UBound(SiteNums)
                GenerateSiteRpt(FileNum, i, SiteNums(i))
            Next i
            For i = 1 To UBound(MeasNums)
                GenerateMeasureRpt(FileNum, i, MeasNums(i), True)
            Next i
        Else
            GenericReport(FileNum, QUICK_CALC_HEADER_TEMPLATE, ProjID)
            GenerateMeasureRpt(FileNum, 1, iCurCalcMeasure, False)

            GenerateReportFooter(FileNum, ProjID)

        End If

        'Next, put any billing information
        If iProjectYear < 2004 And iSubmitLevel = SubmittalLevel.SUBMIT_INSTALL Then
            ' Billing tables appear only for projects before 2004. The installation summary
            ' appears at the installation stage, and the year-one summary at any level from 4 up.
            ' Each table is written before its summary text.
            GenerateBill(FileNum, IN_BILLING_SUMMARY_TABLE, ProjID)
            GenericReport(FileNum, IN_BILLING_SUMMARY, ProjID)
        End If

        If iProjectYear < 2004 And iSubmitLevel >= SubmittalLevel.SUBMIT_1YEAR Then
            GenerateBill(FileNum, Y1_BILLING_SUMMARY_TABLE, ProjID)
            GenericReport(FileNum, Y1_BILLING_SUMMARY, ProjID)
        End If

        'Report changes depending upon the state
        If iSubmitLevel = SubmittalLevel.SUBMIT_APP And iAppState <> GlobalVars.ApplicationState.APP_CALC Then

            'Finally, put the affadavit and certification.
            'This depends on the state of the project and the sponsor
            RptNewPage(FileNum)

            ' From 2004 on, affidavits come first, then one application statement (peak or plain),
            ' then a single footer.
            If iProjectYear > 2003 Then
                ' Per-customer affidavits are left out when the default utility is PGE.
                If iDefaultUtility <> GlobalVars.Utility.PGE Then
                    For i = 1 To UBound(CustNums)
                        GenerateAffidavit(FileNum, i, CustNums(i))
                    Next
                End If

                'If Peak Lighting measures are included then generate the 
                'Peak Application and Lighting Control pages
                If bIsValidPeakLighting(ProjID) Then
                    GenericReport(FileNum, PEAK_APPLICATION_STATEMENT_TEMPLATE, ProjID)

                    'If a peak lighting control measure is included then add
                    'the specific pages
                    If (BELRAVELPeakLightingApp.HasOccupancySensors(ProjID) Or BELRAVELPeakLightingApp.HasOtherControls(ProjID)) Then
                        RptNewPage(FileNum)

                        GenericReport(FileNum, PEAK_LIGHTING_CONTROL_TEMPLATE, ProjID)
                    End If
                Else
                    GenericReport(FileNum, APPLICATION_STATEMENT_TEMPLATE, ProjID)
                End If

                GenerateReportFooter(FileNum, ProjID)
            Else
                'Prior to 2004 we generate a Application/Affidavit for each customer
                GenericReport(FileNum, APPLICATION_STATEMENT_TEMPLATE, ProjID)

                'For 2001 program generate pre-printed form footer after application
                If iProjectYear = 2001 Then
                    ' For 2001 projects the application statement gets its own footer before the
                    ' affidavits.
                    GenerateReportFooter(FileNum, ProjID)
                End If

                ' Before 2004, each customer's affidavit is followed by its own footer.
                For i = 1 To UBound(CustNums)
                    GenerateAffidavit(FileNum, i, CustNums(i))
                    GenerateReportFooter(FileNum, ProjID)
                Next
            End If

            'Generate an installtion statement
        ElseIf iSubmitLevel = SubmittalLevel.SUBMIT_INSTALL Then
            ' At the installation stage, the statement follows the same peak-or-plain choice as at
            ' the application stage and ends with one footer.
            RptNewPage(FileNum)
            If bIsValidPeakLighting(ProjID) Then
                GenericReport(FileNum, PEAK_INSTALLATION_STATEMENT_TEMPLATE, ProjID)

                'If a peak lighting control measure is included then add
                'the specific pages
                If (BELRAVELPeakLightingApp.HasOccupancySensors(ProjID) Or BELRAVELPeakLightingApp.HasOtherControls(ProjID)) Then
                    RptNewPage(FileNum)

                    GenericReport(FileNum, PEAK_LIGHTING_CONTROL_TEMPLATE, ProjID)
                End If
            Else
                GenericReport(FileNum, INSTALLATION_STATEMENT_TEMPLATE, ProjID)
            End If

            GenerateReportFooter(FileNum, ProjID)

            'Create an operating statement
        ElseIf iSubmitLevel = SubmittalLevel.SUBMIT_1YEAR Then
            RptNewPage(FileNum)
            GenericReport(FileNum, OPERATING_STATEMENT_TEMPLATE, ProjID)
            GenerateReportFooter(FileNum, ProjID)
        End If

        System.Windows.Forms.Application.DoEvents()

        PrintLineInt(FileNum, "</body>")
        PrintLineInt(FileNum, "</html>")

        FileClose(FileNum)

        Exit Sub
    End Sub

    ''' <summary>
    ''' Takes the run of digits at the end of the criteria name, so "Site12" gives 12. An empty
    ''' name, or one with no trailing digits, returns 0.
    ''' </summary>
    Function RptCrit2ID(ByRef sCrit As String) As Short
        ' This function pulls the numeric ID (if any) off the end of the report criteria name.
        Dim i As Short
        Dim sID As String

        If Len(sCrit) = 0 Then Exit Function
        i = 1
        sID = ""
        ' Widens the suffix one character at a time and keeps the last form that was still
        ' numeric. For "Site12" this tries "2", then "12", and stops at "e12".
        While i <= Len(sCrit) AndAlso IsNumeric(Right(sCrit, i))
            sID = Right(sCrit, i)
            i = i + 1
        End While
        If Len(sID) > 0 Then RptCrit2ID = CShort(sID)
    End Function

    ''' <summary>
    ''' Returns the attachment instruction for the given submittal level. Any other level returns
    ''' Nothing.
    ''' </summary>
    Function GenerateRptMsg(ByRef rptSubmitLevel As GlobalVars.SubmittalLevel) As String
        Dim msg As String

        Select Case rptSubmitLevel
            Case SubmittalLevel.SUBMIT_APP
                msg = msg & "Attach the M and V Plan here to this application"

            Case SubmittalLevel.SUBMIT_INSTALL
                msg = msg & "Attach a summary of the pre/post installation measurements, as specified in the M and V plan, here in this application"

            Case SubmittalLevel.SUBMIT_1YEAR
                msg = msg & "Attach a summary of the operational data, as specified in the approved M&V plan."
        End Select

        GenerateRptMsg = msg
    End Function

    '**************************************************************************
    'Procedure Date:    8/6/97
    '**************************************************************************
    Public Sub GenerateBill(ByRef FileNum As Short, ByRef TemplFile As String, ByRef ProjID As Short)
        ' Copies a billing template into the report between the BEGIN and END markers. Each LOOP
        ' block is expanded into per-measure rows first, then into rows from the query held in the
        ' block.
        Dim iMeasID, i, row, iMeas As Integer
        Dim iItem1 As Short
        Dim MsgLines(), StrTemp As String
        Dim iCounter As Integer
        Dim MeasureRs As ADODB.Recordset
        Dim FullPath, ThisLine As String

        'Open the template file.
        iItem1 = FreeFile()
        ' Template names are appended directly to sTemplateDir, so it must end with a path
        ' separator. The template gets its own file number, so it and the report file stay open
        ' together.
        FullPath = sTemplateDir & TemplFile
        FileOpen(iItem1, FullPath, OpenMode.Input)

        'Look for the start of the report.
        While Not EOF(iItem1)
            ThisLine = LineInput(iItem1)
            If InStr(ThisLine, "<!-- BEGIN -->") > 0 Then Exit While
        End While

        'Read in the report description lines, replacing any filler value(XX) with the actual
        'value.

        While Not EOF(iItem1)
            ' END and END LOOP are compared after Trim, so they must stand alone on their line
            ' apart from surrounding spaces. BEGIN is found with InStr and may sit anywhere on its
            ' line.
            ThisLine = LineInput(iItem1)
            'Stop if this is the end marker.
            If Trim(ThisLine) = "<!-- END -->" Then Exit While

            'Set up section to handle loops
            If Trim(ThisLine) = "<!-- LOOP -->" Then
                'This is a two part query. First, put the result of this query into the temporary
                'Measure recordset. This must be done so that the first query is completed before
                ' moving on to the second.  This is a hack but will work for now.
                ThisLine = LineInput(iItem1)
                ' The query sits inside an HTML comment right after the LOOP marker. The opening
                ' marker is stripped here. Lines are then trimmed and joined with spaces up to the
                ' first line containing -->, so a query may span several lines.
                ThisLine = Replace(ThisLine, "<!--", "")
                'Catch all lines up till end of loop
                StrTemp = ""
                While InStr(ThisLine, "-->") = 0
                    StrTemp = StrTemp & Trim(ThisLine) & " "
                    ThisLine = LineInput(iItem1)
                End While
                StrTemp = StrTemp & Trim(Replace(ThisLine, "-->", ""))

                ' Every XX in the query text becomes the project ID. For example, "WHERE ProjID =
                ' XX" with ProjID 7 gives "WHERE ProjID = 7".
                StrTemp = Replace(StrTemp, "XX", Utils.SafeCStr(ProjID))
                'Get lines up to the next end of loop
                iCounter = -1
                While Not EOF(iItem1)
                    ThisLine = LineInput(iItem1)
                    'Stop if this is the end loop marker.
                    If Trim(ThisLine) = "<!-- END LOOP -->" Then Exit While
                    iCounter = iCounter + 1
                    ReDim Preserve MsgLines(iCounter)
                    MsgLines(iCounter) = ThisLine
                End While
                iMeas = 0
                ' The loop body is repeated for every Measure row in ID order. iMeas counts those
                ' rows from 1 and is passed to ReplaceData with the measure ID and the open
                ' recordset.
                MeasureRs = WorkingDatabase.Execute("SELECT * FROM Measure ORDER BY ID")
                While Not MeasureRs.EOF
                    iMeasID = MeasureRs.Fields("ID").Value
                    iMeas = iMeas + 1
                    For row = 0 To UBound(MsgLines)
                        ' Only lines containing ** go through ReplaceData; all other lines are
                        ' copied unchanged.
                        If InStr(1, MsgLines(row), "**") > 0 Then
                            PrintLineInt(FileNum, ReplaceData(FileNum, MsgLines(row), iMeasID, iMeas, MeasureRs))
                        Else
                            PrintLineInt(FileNum, MsgLines(row))
                        End If
                    Next
                    MeasureRs.MoveNext()
                End While
                'End of first part, close the measure recordset.
                MeasureRs.Close()
                MeasureRs = Nothing
                'Run the totals query and print out the results
                MeasureRs = WorkingDatabase.Execute(StrTemp)
                ' Each row of the totals query prints the whole loop body once more, through
                ' ReplaceDataTotals. iMeasID still holds the ID of the last measure read in the
                ' first pass.
                While Not MeasureRs.EOF
                    For row = 0 To UBound(MsgLines)
                        If InStr(1, MsgLines(row), "**") > 0 Then
                            PrintLineInt(FileNum, ReplaceDataTotals(MsgLines(row), MeasureRs, iMeasID))
                        Else
                            PrintLineInt(FileNum, MsgLines(row))
                        End If
                    Next
                    MeasureRs.MoveNext()
                End While
                'End of totals query, close the measure recordset
                MeasureRs.Close()
                MeasureRs = Nothing
            Else
                PrintLineInt(FileNum, ThisLine)
            End If

        End While
        FileClose(iItem1)
    End Sub
    '**************************************************************************
    'Procedure Date:    12/4/00
    'Description        Generates Y1 kWh savings based on measure ID
    '**************************************************************************
    Public Function getY1Incentive(ByRef CurrentID As Integer, ByRef CurrentType As Short, ByRef MeasureRs As ADODB.Recordset) As Double
        ' Reads SavedKWh from the Year1Measure row whose ID is CurrentID, passed through
        ' Utils.SafeCDbl. If no row matches, the result is 0.
        Dim tempRs As ADODB.Recordset
        Dim dTemp As Double

        tempRs = WorkingDatabase.Execute("SELECT SavedKWh FROM Year1Measure " &
                                         "WHERE ID = " & CurrentID)
        If Not tempRs.EOF Then
            dTemp = Utils.SafeCDbl(tempRs.Fields("SavedKWh"))
        End If
        tempRs.Close()
        getY1Incentive = dTemp
    End Function
    '**************************************************************************
    'Procedure Date:    12/4/00
    'Description        Generates Y1 therm savings based on measure ID and type
    '**************************************************************************
    Public Function getY1IncentiveTherm(ByRef CurrentID As Integer, ByRef CurrentType As Short, ByRef MeasureRs As ADODB.Recordset) As Double
        ' Reads SavedTherm from the Year1Measure row whose ID is CurrentID, passed through
        ' Utils.SafeCDbl. If no row matches, the result is 0.
        Dim tempRs As ADODB.Recordset
        Dim dTemp As Double

        tempRs = WorkingDatabase.Execute("SELECT SavedTherm FROM Year1Measure " &
                                         "WHERE ID = " & CurrentID)
        If Not tempRs.EOF Then
            dTemp = Utils.SafeCDbl(tempRs.Fields("SavedTherm"))
        End If
        tempRs.Close()
        getY1IncentiveTherm = dTemp
    End Function
    '**************************************************************************
    'Procedure Date:    12/4/00
    'Description        Generates Y1 $ incentive earned based on measure ID and type
    '**************************************************************************
    Public Function getY1IncentiveEarned(ByRef CurrentID As Integer, ByRef CurrentType As Short, ByRef MeasureRs As ADODB.Recordset) As Double
        ' Reads Incentive from the Year1Measure row whose ID is CurrentID, passed through
        ' Utils.SafeCDbl. If no row matches, the result is 0.
        Dim tempRs As ADODB.Recordset
        Dim dTemp As Double

        tempRs = WorkingDatabase.Execute("SELECT Incentive FROM Year1Measure " &
                                         "WHERE ID = " & CurrentID)
        If Not tempRs.EOF Then
            dTemp = Utils.SafeCDbl(tempRs.Fields("Incentive"))
        End If
        tempRs.Close()
        getY1IncentiveEarned = dTemp
    End Function

    ''' <summary>
    ''' The IDs of a project's customers, sites or measures in Nums(1 To n); Nums(0) is unused.
    ''' </summary>
    Private Sub LoadProjIDs(ByVal sSQL As String, ByVal ProjID As Short, ByRef Nums() As Short)
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        Dim n As Short
        cmd.ActiveConnection = WorkingDatabase
        cmd.CommandText = sSQL
        cmd.Parameters.Append(cmd.CreateParameter("ProjectID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(ProjID)))
        rs = cmd.Execute()
        ReDim Nums(0)
        Do While Not rs.EOF
            n = n + 1
            ReDim Preserve Nums(n)
            Nums(n) = SafeCInt(rs.Fields(0))
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Sub LoadProjCusts(ByVal ProjID As Short, ByRef CustNums() As Short)
        LoadProjIDs("SELECT CustomerID FROM ProjectCustomer WHERE ProjectID=? ORDER BY CustomerID", ProjID, CustNums)
    End Sub

    Sub LoadProjSites(ByVal ProjID As Short, ByRef SiteNums() As Short)
        LoadProjIDs("SELECT SiteID FROM ProjectSite WHERE ProjectID=? ORDER BY SiteID", ProjID, SiteNums)
    End Sub

    Sub LoadProjMeasures(ByVal ProjID As Short, ByRef MeasNums() As Short)
        LoadProjIDs("SELECT MeasureID FROM ProjectMeasure WHERE ProjectID=? ORDER BY MeasureID", ProjID, MeasNums)
    End Sub

End Module
