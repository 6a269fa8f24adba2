' Expands the "**...**" tags in a report template line into HTML text. ReplaceRptTags walks the
' line from left to right and copies the literal text as it goes. Each tag pair is replaced in one
' of two ways: a named value (a date, program details, or an incentive or adjustment amount
' computed by other report functions for the record that sCriteria selects), or a column read from
' WorkingDatabase for a "Table|Column[|...]" tag. Named values depend on shared state such as
' iSubmitLevel, iAppState and iProjectYear, so that state must be set before a line is expanded. A
' final pass changes table borders from 1 to 2 across the whole result.
Imports Microsoft.VisualBasic.Compatibility

Partial Module ReportFuncs
    ''' <summary>
    ''' Returns sLine with every closed tag pair replaced, and text outside tags is copied
    ''' unchanged. An opening "**" with no closing partner is kept, together with everything after
    ''' it. sCriteria serves two purposes: it is used directly as a SQL WHERE clause, and it is
    ''' passed to RptCrit2ID to get the ID that the named values are computed for.
    ''' </summary>
    Function ReplaceRptTags(ByRef sLine As String, ByRef sCriteria As String) As String
        ' rs is shared by every database branch in the loop; each such tag reassigns it and closes
        ' it after reading the first row.
        Dim sTable As String, sColumn As String, sSQL As String, iSpecialType As Short, i As Short, rs As ADODB.Recordset
        Dim iStart As Short, iEnd As Short, sSpecial() As String, sContents As String, sTemp As String = ""
        Dim ID As Short, tmpApproach As Approach

        ' iStart marks the next opening "**"; iEnd marks the first character not yet copied, so it
        ' starts at 1.
        iStart = InStr(1, sLine, "**")

        iEnd = 1
        While iStart > 0
            ' Copies the literal text between the previous tag (or the line start) and this one.
            ' Trace for "Date: **CURRENT DATE** end": iStart is 7, so positions 1 to 6, "Date: ",
            ' are copied.
            sTemp = sTemp & Mid(sLine, iEnd, iStart - iEnd)
            ' Looks for the closing marker after the opening pair. In the trace it is found at 21,
            ' so the contents are the 12 characters from 9 to 20, "CURRENT DATE".
            iEnd = InStr(iStart + 2, sLine, "**")
            If iEnd > 0 Then
                sContents = Mid(sLine, iStart + 2, iEnd - (iStart + 2))
                ' A single part selects a named value below; two or more parts form a Table|Column
                ' query with optional extra parts.
                sSpecial = Split(sContents, "|")

                ' Named tags. A name that matches none of these branches appends nothing, so that
                ' tag simply disappears from the output.
                If UBound(sSpecial) = 0 Then
                    If sSpecial(0) = "CURRENT DATE" Then
                        sTemp = sTemp & DateString
                    ElseIf sSpecial(0) = "SUBMITTAL LEVEL" Then
                        ' Application-level reports show only the level name; every other level
                        ' adds "Report" on a second line.
                        If iSubmitLevel = SubmittalLevel.SUBMIT_APP Then
                            sTemp = sTemp & SubmitLevelName(iSubmitLevel)
                        Else
                            sTemp = sTemp & SubmitLevelName(iSubmitLevel) & "<br>Report"
                        End If
                    ElseIf sSpecial(0) = "PROGRAMFULLNAME" Then
                        sTemp = sTemp & CurrentProgramName()
                    ElseIf sSpecial(0) = "PROGRAM VERSION" Then
                        sTemp = sTemp & SafeCStr(Application.ProductVersion) & IIf(False, " BETA", "")
                    ElseIf sSpecial(0) = "PROGRAM SIZE" Then
                        sTemp = sTemp & getProjectTypeToStrFull()
                    ElseIf sSpecial(0) = "METHOD" Then
                        sTemp = sTemp & LookupMeasureCalcMethodStr(RptCrit2ID(sCriteria))
                    ElseIf sSpecial(0) = "APPROACH" Then
                        ' Exit Function here drops all text built so far and returns Nothing, so
                        ' the whole line yields Nothing while the application is in the
                        ' calculation state.
                        If iAppState = ApplicationState.APP_CALC Then
                            Exit Function
                        End If
                        ' The criteria ID is mapped to its approach, and that approach's name is
                        ' printed.
                        tmpApproach = MeasureID2ApproachID(RptCrit2ID(sCriteria))
                        sTemp = sTemp & ApproachID2Name(tmpApproach)
                    ElseIf sSpecial(0) = "MEASURETYPE" Then
                        sTemp = sTemp & MeasureTypeIDToStr(LookupMeasureType(RptCrit2ID(sCriteria)))
                    ElseIf sSpecial(0) = "GETFULLPREBONUS" Then
                        ' Program year 2001 reports the full pre-bonus amount with adjustments;
                        ' every other year reports the project incentive instead.
                        If iProjectYear = 2001 Then
                            ' Currency tags use this format, so 1234.5 becomes "$1,234.50" and 0
                            ' becomes "$0.00".
                            sTemp = sTemp & VB6.Format(getFullPreBonus(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getProjectIncentive(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETDEMANDINCENT" Then
                        sTemp = sTemp & VB6.Format(getJOPeakBonus(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETPEAKBONUS" Then
                        sTemp = sTemp & VB6.Format(getPeakBonus(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETCUSTBONUS" Then
                        sTemp = sTemp & VB6.Format(getFTCustomerBonus(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETMEASUREDADDER" Then
                        sTemp = sTemp & VB6.Format(getIncentiveAdder(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETADJUSTMENTTOTAL" Then
                        sTemp = sTemp & VB6.Format(getAdjustment(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETFULLWITHBONUS" Then
                        sTemp = sTemp & VB6.Format(getFullWithBonus(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETY1FULLPREBONUS" Then
                        sTemp = sTemp & VB6.Format(getY1FullPreBonus(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETY1ADJUSTMENTTOTAL" Then
                        sTemp = sTemp & VB6.Format(getY1Adjustment(RptCrit2ID(sCriteria), True), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETY1COMPREHENSIVEADJUSTMENT" Then
                        sTemp = sTemp & VB6.Format(getComprehensiveAdjustment(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETY1CONTINGENCYADJUSTMENT" Then
                        sTemp = sTemp & VB6.Format(getY1ContingencyAdjustment(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETY1CAPITALCOSTADJUSTMENT" Then
                        sTemp = sTemp & VB6.Format(getY1CapitalCostAdjustment(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETY1ADJUSTEDTOTAL" Then
                        ' Three year bands apply. In 2001 the Y1 pre-bonus is added to the
                        ' incentive adder; 2004 and later use the Y1 adjusted total; any other
                        ' year, including years before 2001, uses getAdjustedTotal.
                        If iProjectYear = 2001 Then
                            sTemp = sTemp & VB6.Format(getY1FullPreBonus(RptCrit2ID(sCriteria), True) + getIncentiveAdder(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                        ElseIf iProjectYear >= 2004 Then
                            sTemp = sTemp & VB6.Format(getY1AdjustedTotalIncentive(RptCrit2ID(sCriteria)), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getAdjustedTotal(RptCrit2ID(sCriteria), True, False), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETFULLPREBONUSNOADJ" Then
                        ' The NOADJ tags call the same functions as their plain counterparts, but
                        ' pass False where those pass True.
                        sTemp = sTemp & VB6.Format(getFullPreBonus(RptCrit2ID(sCriteria), False), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETPEAKBONUSNOADJ" Then
                        sTemp = sTemp & VB6.Format(getPeakBonus(RptCrit2ID(sCriteria), False), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETCUSTBONUSNOADJ" Then
                        sTemp = sTemp & VB6.Format(getFTCustomerBonus(RptCrit2ID(sCriteria), False), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETFULLWITHBONUSNOADJ" Then
                        sTemp = sTemp & VB6.Format(getFullWithBonus(RptCrit2ID(sCriteria), False), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETMEASUREDSVADDED" Then
                        ' The criteria ID is mapped to a project ID. The amount appears only when
                        ' at most one customer belongs to that project; otherwise this tag writes
                        ' nothing at all.
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getMeasuredSavingsAdder(ID), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETFULLPREBONUSWCUSTID" Then
                        ' The WCUSTID tags share one pattern. Map the ID to the project, then
                        ' print the amount if the project has at most one customer. If several
                        ' customers share the project, print a blank fill-in line of underscores
                        ' instead.
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            If iProjectYear = 2001 Then
                                sTemp = sTemp & VB6.Format(getFullPreBonus(ID, True), "$###,###,##0.00")
                            Else
                                sTemp = sTemp & VB6.Format(getProjectIncentive(ID), "$###,###,##0.00")
                            End If
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETPEAKBONUSWCUSTID" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getPeakBonus(ID, True), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETCUSTBONUSWCUSTID" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getFTCustomerBonus(ID, True), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETMEASUREDADDERWCUSTID" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getMeasuredSavingsAdder(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETFULLWITHBONUSWCUSTID" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getFullWithBonus(ID, True), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETINCENTWITHADDER" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getIncentWithAdder(ID, True), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETCOMPREHENSIVEADJUSTMENT" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            ' Peak lighting projects take their adjustment from
                            ' BELRAVELPeakLightingApp. Other projects use the general calculation.
                            If bIsValidPeakLighting(ID) Then
                                sTemp = sTemp & VB6.Format(BELRAVELPeakLightingApp.getPreComprehensiveAdjustment(ID), "$###,###,##0.00")
                            Else
                                sTemp = sTemp & VB6.Format(getComprehensiveAdjustment(ID), "$###,###,##0.00")
                            End If
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETCOMPREHENSIVEADJUSTMENTPROJ" Then
                        ' The PROJ tags use the criteria ID directly as the project ID, with no
                        ' customer mapping and no customer count check, so they always print an
                        ' amount.
                        ID = RptCrit2ID(sCriteria)
                        If bIsValidPeakLighting(ID) Then
                            sTemp = sTemp & VB6.Format(BELRAVELPeakLightingApp.getPreComprehensiveAdjustment(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getComprehensiveAdjustment(ID), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETCAPITALCOSTADJUSTMENT" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            ' Only JALNORIA_DR projects pass True as the second argument.
                            If LookupProjectType(ID) = ApplicationType.JALNORIA_DR Then
                                ' The format literal puts "- " before the dollar sign, so 250
                                ' prints as "- $250.00".
                                sTemp = sTemp & VB6.Format(getCapitalCostAdjustment(ID, True), "- $###,###,##0.00")
                            Else
                                sTemp = sTemp & VB6.Format(getCapitalCostAdjustment(ID, False), "- $###,###,##0.00")
                            End If
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETCAPITALCOSTADJUSTMENTPROJ" Then
                        ID = RptCrit2ID(sCriteria)
                        If LookupProjectType(ID) = ApplicationType.JALNORIA_DR Then
                            sTemp = sTemp & VB6.Format(getCapitalCostAdjustment(ID, True), "- $###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getCapitalCostAdjustment(ID, False), "- $###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETADJUSTEDTOTAL" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            ' Project type JALNORIA_DR passes True as the third argument; every
                            ' other type passes False.
                            If LookupProjectType(ID) = ApplicationType.JALNORIA_DR Then
                                sTemp = sTemp & VB6.Format(getAdjustedTotal(ID, True, True), "$###,###,##0.00")
                            Else
                                sTemp = sTemp & VB6.Format(getAdjustedTotal(ID, True, False), "$###,###,##0.00")
                            End If
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "GETADJUSTEDTOTALPROJ" Then
                        ID = RptCrit2ID(sCriteria)
                        If LookupProjectType(ID) = ApplicationType.JALNORIA_DR Then
                            sTemp = sTemp & VB6.Format(getAdjustedTotal(ID, True, True), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getAdjustedTotal(ID, True, False), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETCOMPREHENSIVEADJUSTMENTPRE" Then
                        ' The PRE and POST tags differ only for valid peak lighting projects; for
                        ' any other project both print the same general comprehensive adjustment.
                        ID = RptCrit2ID(sCriteria)
                        If bIsValidPeakLighting(ID) Then
                            sTemp = sTemp & VB6.Format(BELRAVELPeakLightingApp.getPreComprehensiveAdjustment(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getComprehensiveAdjustment(ID), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETCOMPREHENSIVEADJUSTMENTPOST" Then
                        ID = RptCrit2ID(sCriteria)
                        If bIsValidPeakLighting(ID) Then
                            sTemp = sTemp & VB6.Format(BELRAVELPeakLightingApp.getPostComprehensiveAdjustment(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getComprehensiveAdjustment(ID), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETADJUSTEDTOTALPRE" Then
                        ID = RptCrit2ID(sCriteria)
                        If bIsValidPeakLighting(ID) Then
                            sTemp = sTemp & VB6.Format(BELRAVELPeakLightingApp.getPreIncentiveAdjusted(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getAdjustedTotal(ID, True, False), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETADJUSTEDTOTALPOST" Then
                        ID = RptCrit2ID(sCriteria)
                        If bIsValidPeakLighting(ID) Then
                            sTemp = sTemp & VB6.Format(BELRAVELPeakLightingApp.getPostIncentiveAdjusted(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & VB6.Format(getAdjustedTotal(ID, True, False), "$###,###,##0.00")
                        End If
                    ElseIf sSpecial(0) = "GETINSTALLADJUSTEDTOTAL" Then
                        ' Unlike GETADJUSTEDTOTAL, this tag uses the criteria ID directly, with no
                        ' customer mapping, no year check and no project type check.
                        sTemp = sTemp & VB6.Format(getAdjustedTotal(RptCrit2ID(sCriteria), True, False), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETDEERBONUS" Then
                        ' The DEER bonus is read straight from Measure.DEERIncentive, with
                        ' sCriteria as the WHERE clause. Unlike the generic branch, "WHERE" is
                        ' appended even when sCriteria is empty.
                        sTable = "Measure"
                        sColumn = "DEERIncentive"
                        sSQL = "SELECT " & sColumn & " FROM " & sTable & " WHERE " & sCriteria
                        ' Query errors are skipped. rs is cleared first, so a failed Execute
                        ' leaves it Nothing and the checks below then write nothing and close
                        ' nothing.
                        On Error Resume Next
                        rs = Nothing
                        rs = WorkingDatabase.Execute(sSQL)
                        If rs IsNot Nothing AndAlso Not rs.EOF Then
                            ' Only the first row's value is used; it is trimmed and escaped, then
                            ' given the currency format.
                            sTemp = sTemp & VB6.Format(EscapeHTML(Trim(SafeCStr(rs.Fields(0)))), "$###,###,##0.00")
                        End If
                        If rs IsNot Nothing Then rs.Close()
                        ' Restores normal error handling. The other database branches leave
                        ' resume-next in force for the rest of the call.
                        On Error GoTo 0
                    ElseIf sSpecial(0) = "GETDEERTOTAL" Then
                        ' The DEER total for the criteria ID comes from getDEERTotals rather than
                        ' from a single column.
                        ID = RptCrit2ID(sCriteria)
                        sTemp = sTemp & VB6.Format(getDEERTotals(ID), "$###,###,##0.00")
                    ElseIf sSpecial(0) = "GETFULLDEERWCUSTID" Then
                        ID = CustomerID2ProjectID(RptCrit2ID(sCriteria))
                        If CountCustomerFromProjectID(ID) <= 1 Then
                            sTemp = sTemp & VB6.Format(getDEERTotals(ID), "$###,###,##0.00")
                        Else
                            sTemp = sTemp & "__________________"
                        End If
                    ElseIf sSpecial(0) = "PaybackPeriod" Or sSpecial(0) = "NetPresentValue" Or sSpecial(0) = "InternalRateofReturn" Then
                        sTable = "Measure"
                        sColumn = sSpecial(0)
                        sSQL = "SELECT " & sColumn & " FROM " & sTable & " WHERE " & sCriteria
                        On Error Resume Next
                        rs = WorkingDatabase.Execute(sSQL)
                        If Not rs.EOF Then
                            If sSpecial(0) = "PaybackPeriod" Then
                                ' Payback is shown in years with two decimals, so 3.456 becomes
                                ' "3.46 years". Net present value gets the currency format, and
                                ' the rate of return gets a percent suffix.
                                sTemp = sTemp & VB6.Format(EscapeHTML(Trim(SafeCStr(rs.Fields(0)))), "##0.00") & " years"
                            ElseIf sSpecial(0) = "NetPresentValue" Then
                                sTemp = sTemp & VB6.Format(EscapeHTML(Trim(SafeCStr(rs.Fields(0)))), "$###,###,##0.00")
                            ElseIf sSpecial(0) = "InternalRateofReturn" Then
                                sTemp = sTemp & VB6.Format(EscapeHTML(Trim(SafeCStr(rs.Fields(0)))), "#,##0.00") & " %"
                            End If
                        End If
                        rs.Close()
                    End If
                Else
                    ' Generic form is Table|Column[|option...]. The first two parts name the
                    ' source, and any extra parts choose how the first row's value is rendered.
                    sTable = sSpecial(0)
                    sColumn = sSpecial(1)

                    sSQL = "SELECT " & sColumn & " FROM " & sTable

                    ' With empty criteria the query has no WHERE clause, and the first row of the
                    ' whole table is used.
                    If sCriteria <> "" Then
                        sSQL = sSQL & " WHERE " & sCriteria
                    End If

                    ' Resume-next stays in force for the rest of this call, including later tags
                    ' on the same line, because this branch does not restore normal handling.
                    On Error Resume Next
                    rs = Nothing
                    rs = WorkingDatabase.Execute(sSQL)

                    ' If there is no row, or the query failed, the tag produces no output.
                    If rs IsNot Nothing AndAlso Not rs.EOF Then
                        If UBound(sSpecial) = 1 Then
                            sTemp = sTemp & EscapeHTML(Trim(SafeCStr(rs.Fields(0))))
                        ElseIf UBound(sSpecial) = 2 Then
                            ' A third part is either a keyword for a special rendering or a format
                            ' string. For example, "Measure|Cost|0.0" turns 3.14159 into "3.1".
                            Select Case sSpecial(2)
                                Case "Time"
                                    sTemp = sTemp & Float2Time(rs.Fields(0).Value)
                                Case "PopTable"
                                    sTemp = sTemp & GenPopSizeTable(rs.Fields(0).Value)
                                Case "Message"
                                    ' Message text is not HTML-escaped. Its CR/LF line breaks
                                    ' become <br> tags, so multi-line text keeps its layout.
                                    sTemp = sTemp & SafeCStr(rs.Fields(0)).Replace(vbCrLf, "<br>")
                                Case Else
                                    sTemp = sTemp & Trim(VB6.Format(rs.Fields(0).Value, sSpecial(2)))
                            End Select
                        Else
                            ' Four or more parts mean either a lookup list or an underline field.
                            If sSpecial(2) <> "UnderlineSize" Then
                                If IsNumericType(rs.Fields(0).Type) Then
                                    iSpecialType = SafeCInt(rs.Fields(0))
                                    ' In a lookup list, the numeric value n selects part n+2. For
                                    ' "Project|Status|No|Yes", 0 gives "No" and 1 gives "Yes". A
                                    ' value of 5 or -1 falls outside parts 2 to 3, so the raw
                                    ' value is shown.
                                    i = iSpecialType + 2

                                    If i >= 2 And i <= UBound(sSpecial) Then
                                        ' List entries are inserted as written, without HTML
                                        ' escaping, so they may carry markup.
                                        sTemp = sTemp & Trim(sSpecial(i))
                                    Else
                                        sTemp = sTemp & Trim(SafeCStr(rs.Fields(0)))
                                    End If
                                Else
                                    ' A non-numeric column ignores the list and shows the escaped
                                    ' text instead.
                                    sTemp = sTemp & EscapeHTML(Trim(SafeCStr(rs.Fields(0))))
                                End If
                            Else
                                ' For UnderlineSize, sColumn is reused to hold the output, and
                                ' part 3 gives the blank's width.
                                sColumn = EscapeHTML(Trim(CStr(rs.Fields(0).Value)))
                                If SafeCInt(sSpecial(3)) > 0 And sColumn = "" Then
                                    ' The loop runs from 0 to N inclusive, so N = 10 prepends 11
                                    ' underscores. A non-empty value, or an N of zero or less, is
                                    ' wrapped in <u> tags instead.
                                    For i = Len(sColumn) To sSpecial(3)
                                        sColumn = "_" & sColumn
                                    Next
                                Else
                                    sColumn = "<u>" & sColumn & "</u>"
                                End If

                                sTemp = sTemp & sColumn
                            End If
                        End If
                    End If

                    If rs IsNot Nothing Then rs.Close()
                End If
            Else
                ' With no closing marker, iEnd is moved back to the opening "**". The final copy
                ' then keeps that marker and the rest of the line as literal text.
                iEnd = iStart
                Exit While
            End If
            ' Steps past the closing marker. In the trace, iEnd goes from 21 to 23, no further
            ' "**" is found, and the loop ends.
            iEnd = iEnd + 2
            iStart = InStr(iEnd, sLine, "**")

        End While
        ' Copies the text after the last tag, which is " end" in the trace.
        sTemp = sTemp & Mid(sLine, iEnd)

        ' This runs on the finished line, so it changes tables from the template text and tables
        ' produced by tags such as PopTable alike.
        sTemp = sTemp.Replace("<table border=""1""", "<table border=""2""")
        Return sTemp
    End Function


End Module
