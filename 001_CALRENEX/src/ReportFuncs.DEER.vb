' Builds the demand-savings section of an HTML report for one measure and holds a cash-flow
' routine that computes payback, NPV and IRR. ShowDEERReport reads the measure's DEER fields from
' the Measure table through GlobalVars.WorkingDatabase, using the getDEER* functions, and writes
' table rows with PrintLineInt. getDEERCity parses the stored city text and, as a side effect,
' leaves any zip it finds in MyZip. getDEERPeriod calls getDEERCity first and only then reads
' MyZip, so that order must be kept. myIrr writes its results into the pBP, npv and myIrrRes
' properties, which callers read after it returns.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Module ReportFuncs


    ''' <summary>
    ''' Writes nothing for measures FormStack does not treat as DEER. Every other path opens and
    ''' closes exactly one table, and the City and Peak Demand Period rows appear only for eligible
    ''' measures.
    ''' </summary>
    Public Sub ShowDEERReport(ByVal FileNum As Integer, ByVal MeasID As Short)

        '**************************************************************
        'Create DEER(PG & E) Report as a percentage of peak electrical demand
        '**************************************************************

        If Not FormStack.IsDEERMeasure(MeasID) Then Exit Sub

        ' Eligibility is read once and decides both the Yes/No answer and whether the savings,
        ' incentive and reason rows follow.
        Dim DEEREligible As Boolean = getDEEREligible(MeasID)
        Dim DEERExplain As String
        Dim myExcessReason As Boolean = False

        PrintLineInt(FileNum, "<br />")

        PrintLineInt(FileNum, "<table border=""0"" width=""100%"">")

        PrintLineInt(FileNum, "<th colspan=""3"" align=""center"">")
        PrintLineInt(FileNum, "<font size=""3""><b>Measure Demand Savings</b></font>")
        PrintLineInt(FileNum, "</th>")

        If DEEREligible Then
            PrintLineInt(FileNum, "<tr>")
            PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2"">City: </font></td>")
            PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")
            ' getDEERCity also clears MyZip and may refill it from the parsed text.
            PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & getDEERCity(MeasID) & "</font></td>")
            PrintLineInt(FileNum, "</tr>")

            PrintLineInt(FileNum, "<tr>")
            PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2"">Peak Demand Period: </font></td>")
            PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")
            ' getDEERPeriod repeats the city parse itself, so the zip it uses does not depend on
            ' the call in the row above.
            PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & getDEERPeriod(MeasID) & "</font></td>")
            PrintLineInt(FileNum, "</tr>")
        End If

        PrintLineInt(FileNum, "<tr>")
        PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2"">Equipment operates during peak period?</font></td>")
        PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")
        PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & IIf(DEEREligible, "Yes", "No") & "</font></td>")
        PrintLineInt(FileNum, "</tr>")

        If DEEREligible Then

            DEERExplain = getDEERJustify(MeasID)

            ' In VB a Nothing string equals String.Empty, so a measure with no Measure row (where
            ' getDEERJustify returns Nothing) also gets no Excess kW Reason row, as does an empty
            ' or single-space justification.
            If DEERExplain = String.Empty Or DEERExplain = " " Then
                myExcessReason = False
            Else
                myExcessReason = True
            End If

            PrintLineInt(FileNum, "<tr>")
            PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2"">Qualified Peak Demand Savings</font></td>")
            PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")
            ' Shows one decimal place, e.g. 12.36 kW prints as "12.4".
            PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & VB6.Format(getDEERSavings(MeasID), "##0.0") & "</font></td>")
            PrintLineInt(FileNum, "</tr>")

            PrintLineInt(FileNum, "<tr>")
            PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2"">Qualified Peak Demand Incentive</font></td>")
            PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")
            ' Currency with thousands separators, e.g. 1234.5 prints as "$1,234.50".
            PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & VB6.Format(getDEERIncentive(MeasID), "$###,###,##0.00") & "</font></td>")
            PrintLineInt(FileNum, "</tr>")

            PrintLineInt(FileNum, "<tr>")
            PrintLineInt(FileNum, "</tr>")

            If myExcessReason Then
                PrintLineInt(FileNum, "<tr>")
                PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2"">Excess kW Reason:</font></td>")
                PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")
                PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & DEERExplain & "</font></td>")
                PrintLineInt(FileNum, "</tr>")
            End If

            PrintLineInt(FileNum, "</table>")

        Else

            PrintLineInt(FileNum, "</table>")

        End If


    End Sub


    ''' <summary>
    ''' Returns False when no row matches or when converting the field throws. Otherwise the field
    ''' goes through CStr and then CBool, so it must hold text CBool accepts, such as True/False or
    ''' a number.
    ''' </summary>
    Public Function getDEEREligible(ByRef iMeasID As Short) As Boolean

        '******************************************
        'Check to see if current selected measure has electrical savings AND demand savings
        'this info is stored in Measure table
        '******************************************
        Dim SQLStr As String
        Dim rs As Recordset
        Dim myRes As String = "False"

        ' The ID is a Short, so only digits and a minus sign can enter the SQL text.
        SQLStr = "SELECT m.DEEREligible FROM Measure m WHERE m.ID = " & CStr(iMeasID)

        rs = GlobalVars.WorkingDatabase.Execute(SQLStr)

        If Not rs.EOF Then
            Try
                myRes = CStr(rs.Fields(0).Value)
            Catch ex As Exception
                myRes = "False"
            End Try
        End If
        rs.Close()

        Return CBool(myRes)

    End Function


    ''' <summary>
    ''' Returns 0 when no Measure row matches, because myRes keeps the Double default.
    ''' getDEERIncentive below follows the same pattern.
    ''' </summary>
    Function getDEERSavings(ByRef iMeasID As Short) As Double

        '************************************************************
        'Get the Saving demand for the current DEER Measure
        '************************************************************

        Dim SQLStr As String
        Dim rs As Recordset
        Dim myRes As Double

        SQLStr = "SELECT m.DEERKWSavings FROM Measure m WHERE m.ID = " & CStr(iMeasID)

        rs = GlobalVars.WorkingDatabase.Execute(SQLStr)

        If Not rs.EOF Then
            myRes = Utils.SafeCDbl(rs.Fields(0))
        End If
        rs.Close()

        Return myRes

    End Function


    Function getDEERIncentive(ByRef iMeasID As Short) As Double

        '************************************************************
        'Get the incentive for the current DEER Measure
        '************************************************************

        Dim SQLStr As String
        Dim rs As Recordset
        Dim myRes As Double

        SQLStr = "SELECT m.DEERIncentive FROM Measure m WHERE m.ID = " & CStr(iMeasID)

        rs = GlobalVars.WorkingDatabase.Execute(SQLStr)
        If Not rs.EOF Then
            myRes = Utils.SafeCDbl(rs.Fields(0))
        End If
        rs.Close()

        Return myRes

    End Function


    ''' <summary>
    ''' Returns Nothing when no row matches, because myRes is never assigned in that case.
    ''' </summary>
    Function getDEERJustify(ByRef iMeasID As Short) As String

        '************************************************************
        'Get the excess demand justification for the current DEER Measure
        '************************************************************

        Dim myRes As String
        Dim SQLStr As String
        Dim rs As Recordset

        SQLStr = "SELECT m.DEERJustify FROM Measure m WHERE m.ID = " & CStr(iMeasID)
        rs = GlobalVars.WorkingDatabase.Execute(SQLStr)
        If Not rs.EOF Then
            myRes = Utils.SafeCStr(rs.Fields(0))
        End If
        rs.Close()

        Return myRes

    End Function


    ''' <summary>
    ''' Wraps the module field zipcode. getDEERCity writes it and getDEERPeriod reads it straight
    ''' after.
    ''' </summary>
    Public Property MyZip() As String
        Get

            Return zipcode
        End Get
        Set(ByVal Value As String)

            zipcode = Value
        End Set
    End Property


    ''' <summary>
    ''' Splits the stored text on spaces. The first word always starts the city, and each later word
    ''' is appended until one starts with "(", equals "Area" or contains a digit. A word with a
    ''' digit becomes MyZip. For example, "San Jose 95112" gives "San Jose" and MyZip "95112", and
    ''' "Oakland Area" gives "Oakland" with MyZip left empty.
    ''' </summary>
    Function getDEERCity(ByRef iMeasID As Short) As String

        '*********************************************************
        'Get the City for the current Measure from the Measure table
        '*********************************************************

        MyZip = ""

        Dim SQLStr As String
        Dim rs As Recordset
        Dim myRes As String
        Dim myArray() As String
        Dim PropMeasureID As Short
        Dim streetCity As String

        SQLStr = "SELECT m.DEERCity FROM Measure m WHERE m.ID = " & CStr(iMeasID)
        rs = GlobalVars.WorkingDatabase.Execute(SQLStr)
        If Not rs.EOF Then
            streetCity = Utils.SafeCStr(rs.Fields(0))
        End If
        rs.Close()

        myArray = streetCity.Split(" "c)
        myRes = myArray(0)

        ' Runs only when the text has at least two words. A single word is returned unchanged.
        If Not UBound(myArray) < 1 Then
            For PropMeasureID = 1 To UBound(myArray) Step 1
                If myArray(PropMeasureID).StartsWith("(") Then
                    Exit For
                ElseIf myArray(PropMeasureID) Like "*[0-9]*" Then  'contains numeric characters
                    MyZip = myArray(PropMeasureID)
                    Exit For
                ElseIf myArray(PropMeasureID) = "Area" Then
                    Exit For
                Else
                    myRes = myRes & " " & myArray(PropMeasureID) 'city name may have multiple words like two harbors
                End If
            Next
        End If

        Return myRes

    End Function


    ''' <summary>
    ''' Looks up the climate zone for the parsed city, narrowed to the parsed zip when there is one,
    ''' and returns GetDemandHours for that zone. Embedded quotes are doubled so names such as
    ''' O'Neals stay valid SQL literals.
    ''' </summary>
    Function getDEERPeriod(ByRef iMeasID As Short) As String

        '****************************************************
        'Get the peak I and Seasonal dates for the clientside based on city and zip code
        '****************************************************

        Dim myCity As String = getDEERCity(iMeasID)
        Dim SQLStr As String
        Dim myRecordset As Recordset
        Dim myZone As String
        Dim CriteriaName As String = ""
        Dim CriteriaValue As String = ""
        ' Must be read after the getDEERCity call above. Reading it earlier would pick up whatever
        ' zip the previous call left behind.
        Dim myZipCode As String = MyZip

        If myZipCode = String.Empty Then
            SQLStr = "SELECT * FROM DEERClimateZones WHERE City='" & Replace(myCity, "'", "''") & "' "
        Else
            SQLStr = "SELECT * FROM DEERClimateZones WHERE City='" & Replace(myCity, "'", "''") & "' AND ZIP='" & Replace(myZipCode, "'", "''") & "' "
        End If
        CriteriaName = "City"
        CriteriaValue = myCity

        myRecordset = New ADODB.Recordset
        myRecordset.Open(SQLStr, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        ' The first row whose City field equals the parsed city, ignoring case, supplies the zone.
        While Not myRecordset.EOF
            If StrComp(Utils.SafeCStr(myRecordset.Fields(CriteriaName)), CriteriaValue, CompareMethod.Text) = 0 Then
                myZone = CStr(myRecordset.Fields("Zone").Value)
                Exit While
            End If
            myRecordset.MoveNext()
        End While

        myRecordset.Close()
        ' When no row matches, the report shows an empty period. A zone that is found must be
        ' numeric text for CShort to succeed.
        If String.IsNullOrEmpty(myZone) Then Return String.Empty
        Return DatabaseFuncs.GetDemandHours(CShort(myZone))

    End Function

    ''' <summary>
    ''' Reads the column named from the project year, e.g. iProjectYear 3 reads "PrimDates3". It
    ''' returns "month/day to " followed by the full date two days later, in its default string
    ''' form.
    ''' </summary>
    Function GetDeerDates(ByRef izone As Integer) As String

        'get the dates for the Reporting time-periods for Demand (aka "primary Dates" for the current project year)
        Dim myDate As String
        Dim SQLStr As String
        Dim rs As Recordset
        Dim dStr As String
        Dim sDate As String
        Dim eDate As String

        dStr = "PrimDates" & CStr(GlobalVars.iProjectYear)

        SQLStr = "SELECT * from CZDemandDates cd WHERE cd.Zone=" & CStr(izone)

        rs = GlobalVars.WorkingDatabase.Execute(SQLStr)

        If Not rs.EOF Then
            myDate = Utils.SafeCStr(rs.Fields(dStr))
        End If
        rs.Close()

        ' FirstDayOfWeek has no effect on month and day parts.
        sDate = CStr(DatePart("m", myDate, FirstDayOfWeek.Monday)) & "/" & CStr(DatePart("d", myDate, FirstDayOfWeek.Monday)) & " to "
        eDate = sDate & CStr(DateAdd("d", 2, myDate))

        GetDeerDates = eDate

    End Function


    ''' <summary>
    ''' Arrays cover indices 0 to yrs+1, and the last slot stays 0. Dr is ByRef, so when it is given
    ''' as a percentage above 1 (e.g. 8 becomes 0.08) the caller's variable is changed as well. pBP,
    ''' npv and myIrrRes are cleared before being recomputed.
    ''' </summary>
    Public Sub myIrr(ByRef cost As Double, ByRef annSav As Double, ByRef yrs As Short, ByRef sValE As Double, ByRef sValP As Double, ByRef currRate As Double, ByRef Incent As Double, ByRef Comm As Boolean, ByRef Dr As Double, ByRef DEERincen As Double)
        '*********************************************
        'Calculates NPV, Payback Period & IRR
        '***********************************************
        Dim i As Short
        Dim infRate As Double
        Dim cashFlow() As Double
        Dim DiscFact() As Double
        Dim PBvals() As Double
        ReDim cashFlow(yrs + 1)
        ReDim DiscFact(yrs + 1)
        ReDim PBvals(yrs + 1)

        infRate = currRate
        For i = 0 To yrs + 1
            cashFlow(i) = 0
            DiscFact(i) = 0
            PBvals(i) = 0
        Next i
        pBP = 0
        myIrrRes = 0
        npv = 0

        If Dr > 1 Then
            Dr = Dr / 100
        End If

        ' Caps the incentive at half the cost; DEERincen is added uncapped. For example, with cost
        ' 1000 and Incent 700, 500 is used, giving -1000 + sValE + 500 + DEERincen.
        If Incent < cost / 2 Then
            cashFlow(0) = -1 * cost + sValE + Incent + DEERincen
        Else
            cashFlow(0) = -1 * cost + sValE + cost / 2 + DEERincen  'it's possible an incentive could be larger than the cost
        End If

        DiscFact(0) = cashFlow(0)
        PBvals(0) = cashFlow(0)

        ' Each year the rate grows through IteratedRate before it scales annSav, so savings
        ' compound. Salvage sValP is added only in the final year.
        For i = 1 To yrs
            'iterate from year 1 to yrs
            'iteration occurs annually
            infRate = IteratedRate(infRate, Comm)
            If i = yrs Then
                cashFlow(i) = annSav * infRate + sValP
            Else
                cashFlow(i) = annSav * infRate
            End If
            ' For example, with Dr 0.08 the year-2 flow is divided by 1.08^2 = 1.1664.
            DiscFact(i) = cashFlow(i) * (1 / ((1 + Dr) ^ i)) 'cash flow discounted by opportunity rate
            ' Running undiscounted balance while it is still negative; every year after it turns
            ' non-negative holds 0.
            PBvals(i) = IIf(PBvals(i - 1) >= 0, 0, PBvals(i - 1) + cashFlow(i))
        Next i

        'calculate IRR
        pBP = CalcPeriod(PBvals, DiscFact, yrs)
        ' Sums every DiscFact slot, including the always-zero index yrs+1.
        npv = Sumem(DiscFact)
        ' IRR is attempted only when a payback year was found, the initial flow is an outlay and
        ' some later flow is positive; otherwise it stays 0.
        If pBP > 0 Then
            If cashFlow(0) < 0 And chk4Pos(cashFlow) Then 'added: And chk4Pos Because microsoft IRR function does not allow all incoming values to be negative, or all positive
                myIrrRes = IRR(cashFlow)
            Else
                myIrrRes = 0
            End If
        Else
            myIrrRes = 0
        End If

    End Sub


    ''' <summary>
    ''' Returns True as soon as an element after index 0 is positive.
    ''' </summary>
    Function chk4Pos(ByRef arrg() As Double) As Boolean

        Dim iLast As Short
        Dim j As Short

        iLast = arrg.Length
        For j = 1 To iLast
            If arrg(j) > 0 Then
                chk4Pos = True
                Exit Function
            End If
        Next
        chk4Pos = False

    End Function

    ''' <summary>
    ''' pBP, myIrrRes and npv are module-level results filled by myIrr and read by callers
    ''' afterwards.
    ''' </summary>
    Public Property pBP() As Double
        Get

            Return _pBp
        End Get
        Set(ByVal Value As Double)

            _pBp = Value
        End Set
    End Property

    Public Property myIrrRes() As Double
        Get

            Return _myIrrRes
        End Get
        Set(ByVal Value As Double)

            _myIrrRes = Value
        End Set
    End Property

    Public Property npv() As Double
        Get

            Return _npv
        End Get
        Set(ByVal Value As Double)

            _npv = Value
        End Set
    End Property

    ''' <summary>
    ''' The parameter name npv hides the npv property inside this function.
    ''' </summary>
    Private Function Sumem(ByRef npv() As Double) As Double

        '********************************************************
        'Summation of array of type Double starting with element 0
        '********************************************************

        Dim npvTot As Double = 0
        Dim j As Short

        For j = 0 To npv.Length - 1
            npvTot = npvTot + npv(j)
        Next j
        Return npvTot

    End Function

    ''' <summary>
    ''' Finds the first year whose running balance rises to a positive value and interpolates within
    ''' that year using the discounted flow. For example, flows -1000 then 400 per year with Dr 0
    ''' give balances -1000, -600, -200, 200. At year 3 the result is 2 - (-200/400) = 2.5. If no
    ''' year qualifies, the result is 0.
    ''' </summary>
    Private Function CalcPeriod(ByRef pb() As Double, ByRef npv() As Double, ByRef yrs As Short) As Double

        '**********************************************************
        ' returns interpolated payback period
        '**********************************************************

        Dim i As Short
        Dim payBkPd As Double

        For i = 1 To yrs
            payBkPd = IIf(pb(i) > pb(i - 1), IIf(pb(i) > 0, i - 1 - (pb(i - 1) / npv(i)), 0), 0)
            If payBkPd > 0 Then Exit For
        Next i

        CalcPeriod = payBkPd

    End Function

    ''' <summary>
    ''' Multiplies the rate by one plus a fixed constant, with a different constant for commercial
    ''' and non-commercial. For example, 1.0 with Comm True gives about 1.02915.
    ''' </summary>
    Private Function IteratedRate(ByRef currRate As Double, ByRef Comm As Boolean) As Double

        '*********************************************
        'iterate earlier year dollars up before discounting
        '*********************************************

        Dim rIn As Double
        Dim rRes As Double
        Const rate As Double = 0.0291514312290863
        Const rateRes As Double = 0.0228412345571395

        rIn = currRate
        rRes = rIn + (IIf(Comm, rate * rIn, rateRes * rIn))
        IteratedRate = rRes

    End Function

    ''' <summary>
    ''' An empty div with page-break-after forces a page break when the HTML report is printed.
    ''' </summary>
    Private Sub RptNewPage(ByRef FileNum As Short)

        'start a new page in the report File
        '************************************
        PrintLineInt(FileNum, "<div align=""center"" style=""page-break-after: always"">")
        PrintLineInt(FileNum, "</div>")

    End Sub


End Module
