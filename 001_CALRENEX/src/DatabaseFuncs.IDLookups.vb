' Translates between names and numeric IDs for the program's database tables, reads and writes
' single columns of a Measure row, keeps per-record lists of incomplete forms, and counts and
' copies table rows. Most lookups hand a column, a table and a concatenated WHERE clause to
' LookupIntegerField, LookupStringField or LookupFloatField, with a last argument of -1, 0 or an
' empty string that UtilityID2FullName and IncentiveProgramID2FullName test for as the no-match
' result. Text values are wrapped in single quotes with embedded quotes doubled, while numeric IDs
' are appended unquoted. The setters open a one-column recordset on WorkingDatabase with a
' pessimistic lock, assign the field and call Update.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic

Partial Module DatabaseFuncs

    ''' <summary>
    ''' Embedded single quotes are doubled so the name stays one SQL literal: a name of A's Plan
    ''' becomes FullName='A''s Plan'.
    ''' </summary>
    Function ProgramTypeFullName2ID(ByRef sProgTypeName As String) As Short
        Return LookupIntegerField("ID", "ProgramType", "FullName='" + VB.Replace(sProgTypeName, "'", "''") + "'", -1)
    End Function

    ''' <summary>
    ''' Although typed String, the argument is appended without quotes, so it must hold numeric text
    ''' such as "3" to give a valid ID=3 clause.
    ''' </summary>
    Function ProgramTypeID2FullName(ByRef iProgTypeID As String) As String
        Return LookupStringField("FullName", "ProgramType", "ID=" + iProgTypeID, "")
    End Function

    Function UtilityFullName2ID(ByRef sUtilName As String) As Short
        Return LookupIntegerField("ID", "Utility", "FullName='" + VB.Replace(sUtilName, "'", "''") + "'", -1)
    End Function

    ''' <summary>
    ''' ID 0 short-circuits to "Unknown" without a query. Otherwise the -1 passed as the last
    ''' argument comes back as the text "-1", which is reported as "None Selected".
    ''' </summary>
    Function UtilityID2FullName(ByRef iUtilID As Short) As String
        Dim ans As String
        If iUtilID = 0 Then
            UtilityID2FullName = "Unknown"
        Else
            ans = LookupStringField("FullName", "Utility", "ID=" & iUtilID, -1)
            If ans = "-1" Then
                UtilityID2FullName = "None Selected"
            Else
                UtilityID2FullName = ans
            End If
        End If
    End Function

    ''' <summary>
    ''' Same 0 / "-1" handling as UtilityID2FullName, but the text comes from the Name column rather
    ''' than FullName.
    ''' </summary>
    Function IncentiveProgramID2FullName(ByRef iIncentiveProgramID As Short) As String
        Dim ans As String
        If iIncentiveProgramID = 0 Then
            IncentiveProgramID2FullName = "Unknown"
        Else

            ans = LookupStringField("Name", "IncentiveProgram", "ID=" & iIncentiveProgramID, -1)
            If ans = "-1" Then
                IncentiveProgramID2FullName = "None Selected"
            Else
                IncentiveProgramID2FullName = ans
            End If
        End If
    End Function

    Function CustomerID2ProjectID(ByRef iCustomerID As Short) As Short
        Return LookupIntegerField("ProjectID", "ProjectCustomer", "CustomerID=" & iCustomerID, -1)
    End Function

    Function SiteID2ProjectID(ByRef iSiteID As Short) As Short
        Return LookupIntegerField("ProjectID", "ProjectSite", "SiteID=" & iSiteID, -1)
    End Function

    ''' <summary>
    ''' Resolves in two hops, Meter to Site and then Site to Project. A meter that is not found
    ''' yields Site = -1, which is then looked up as SiteID=-1 in ProjectSite.
    ''' </summary>
    Function MeterID2ProjectID(ByRef iMeterID As Short) As Short
        Dim Site As Short
        Site = LookupIntegerField("SiteID", "Meter", "ID=" & iMeterID, -1)

        MeterID2ProjectID = SiteID2ProjectID(Site)
    End Function

    Function MeasureID2ProjectID(ByRef iMeasureID As Short) As Short
        Return LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & iMeasureID, -1)
    End Function

    ''' <summary>
    ''' The integer from LookupIntegerField is converted implicitly to the Approach enum, which
    ''' Option Strict Off permits. LookupMeasureApproach runs the identical query.
    ''' </summary>
    Function MeasureID2ApproachID(ByRef iMeasureID As Short) As Approach
        Return LookupIntegerField("ApproachID", "Measure", "ID=" & iMeasureID, -1)
    End Function

    Function MeasureTypeStrToID(ByRef sMeasureType As String) As Short
        Return LookupIntegerField("ID", "MeasureType", "Name='" & VB.Replace(sMeasureType, "'", "''") & "'", -1)
    End Function

    Function CalMeasureNameToID(ByRef sCalMeasName As String) As Short
        Dim rs As Recordset
        Dim SQL As String

        ' Only measures linked to project 0 in ProjectMeasure are searched, and this query runs on
        ' FinalDatabase rather than WorkingDatabase.
        SQL = "SELECT m.ID FROM Measure m, ProjectMeasure pm"
        SQL = SQL & " WHERE (pm.MeasureID = m.ID) AND (pm.ProjectID = " & 0 & ")"
        ' Both sides are trimmed, so "  Lighting " matches a stored "Lighting".
        SQL = SQL & " AND (TRIM(m.Name) = '" & VB.Replace(VB.Trim(sCalMeasName), "'", "''") & "')"
        rs = FinalDatabase.Execute(SQL)

        ' With no matching row the function is never assigned and returns 0, the default of Short.
        If rs.EOF = False Then
            CalMeasureNameToID = rs.Fields(0).Value
        End If

        rs.Close()

    End Function

    Function MeasureID2MeasureName(ByRef iMeasureID As Short) As String
        Return LookupStringField("Name", "Measure", "ID=" & iMeasureID, "")
    End Function

    Function MeasureTypeIDToStr(ByRef iMeasureType As Short) As String
        Return LookupStringField("Name", "MeasureType", "ID =" & iMeasureType, "")
    End Function

    Function LookupMeasureType(ByRef iMeasureID As Short) As MeasureType
        Return LookupIntegerField("MeasureTypeID", "Measure", "ID=" & iMeasureID, -1)
    End Function

    Function LookupMeasureCalcMethod(ByRef iMeasureID As Short) As CalcMethod
        Return LookupIntegerField("CalcMethodID", "Measure", "ID=" & iMeasureID, -1)
    End Function


    ''' <summary>
    ''' The result depends on the shared iProjectYear. For year 2005 with EarlyRetirement = 1 it
    ''' returns "Early Retirement". For year 2005 with EarlyRetirement = 0, or for year 2003 with
    ''' any flag, it returns the name CalcMethodID2Name gives for CalcMethodID.
    ''' </summary>
    Function LookupMeasureCalcMethodStr(ByRef iMeasureID As Short) As String
        If iProjectYear >= 2004 Then
            ' Early Retirement will show as Install Type
            If LookupIntegerField("EarlyRetirement", "Measure", "ID=" & iMeasureID, 0) <> 0 Then
                LookupMeasureCalcMethodStr = "Early Retirement"
            Else
                LookupMeasureCalcMethodStr = CalcMethodID2Name(LookupIntegerField("CalcMethodID", "Measure", "ID=" & iMeasureID, -1))
            End If
        Else
            LookupMeasureCalcMethodStr = CalcMethodID2Name(LookupIntegerField("CalcMethodID", "Measure", "ID=" & iMeasureID, -1))
        End If
    End Function

    Function LookupMeasureApproach(ByRef iMeasureID As Short) As Approach

        Return LookupIntegerField("ApproachID", "Measure", "ID=" & iMeasureID, -1)

    End Function

    Function LookupMeasureTypeStr(ByRef iMeasureID As Short) As String
        Dim SQL As String
        Dim rs As Recordset

        ' Joins Measure to MeasureType so the type name comes back in one query. A missing
        ' measure, or a MeasureTypeID with no MeasureType row, gives an empty string.
        SQL = "SELECT mt.Name FROM MeasureType mt, Measure m WHERE m.ID=" & iMeasureID
        SQL = SQL & " AND mt.ID=m.MeasureTypeID"
        rs = New Recordset
        rs.Open(SQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If rs.EOF = True Then
            LookupMeasureTypeStr = ""
        Else
            LookupMeasureTypeStr = rs.Fields("Name").Value
        End If
        rs.Close()
    End Function

    Function LookupMeasureInstallType(ByVal iMeasureID As Short) As InstallType

        ' This lookup and the next two pass 0, not -1, as the last argument.
        Return LookupIntegerField("InstallType", "Measure", "ID=" & iMeasureID, 0)

    End Function

    Function LookupMeasureDRType(ByVal imeasureID As Short) As MeasureDRType
        Return LookupIntegerField("DRType", "Measure", "ID=" & imeasureID, 0)
    End Function

    Function LookupMeasureEndUse(ByVal iMeasureID As Integer) As EndUseType
        Return LookupIntegerField("EndUseID", "Measure", "ID=" & iMeasureID, 0)
    End Function

    Function GetProjectCount() As Short
        Dim rs As Recordset

        ' Only IDs above 0 are counted, so the ID 0 row that CalMeasureNameToID searches under is
        ' excluded. The same filter applies in the other Get...Count functions.
        rs = FinalDatabase.Execute("SELECT COUNT(ID) FROM Project WHERE ID > 0")
        GetProjectCount = rs.Fields(0).Value

        rs.Close()
    End Function

    Function GetSponsorCount() As Short
        Dim rs As Recordset

        rs = FinalDatabase.Execute("SELECT COUNT(ID) FROM Sponsor WHERE ID > 0")
        GetSponsorCount = rs.Fields(0).Value

        rs.Close()
    End Function

    Function GetCustomerCount() As Short
        Dim rs As Recordset

        rs = FinalDatabase.Execute("SELECT COUNT(ID) FROM Customer WHERE ID > 0")
        GetCustomerCount = rs.Fields(0).Value

        rs.Close()
    End Function

    Function GetSiteCount() As Short
        Dim rs As Recordset

        rs = FinalDatabase.Execute("SELECT COUNT(ID) FROM Site WHERE ID > 0")
        GetSiteCount = rs.Fields(0).Value

        rs.Close()
    End Function

    Function GetMeasureCount() As Short
        Dim rs As Recordset

        rs = FinalDatabase.Execute("SELECT COUNT(ID) FROM Measure WHERE ID > 0")
        GetMeasureCount = rs.Fields(0).Value

        rs.Close()
    End Function

    ''' <summary>
    ''' Both weather lookups return ZoneID from WeatherZone: this one matches on the row ID, the
    ''' next on the Name text.
    ''' </summary>
    Function LookupWeatherIDZone(ByRef iCity As Short) As Short
        Return LookupIntegerField("ZoneID", "WeatherZone", "ID=" & iCity, -1)
    End Function

    Function LookupWeatherZone(ByRef sCity As String) As Short
        Return LookupIntegerField("ZoneID", "WeatherZone", "Name='" & VB.Replace(sCity, "'", "''") & "'", -1)
    End Function

    Function LookupClimateZoneTemp(ByVal Zone As Short, ByVal Month As String) As Double
        ' The Month argument is used as the column name to read, so it must exactly match a column
        ' of the weather table.
        Return LookupFloatField(Month, "TankinsWeatherData", "ZoneID=" & Zone, 0)
    End Function

    Function LookupAverageWindSpeed(ByVal Zone As Short, ByVal Month As String) As Double
        Return LookupFloatField(Month, "TankinsWindData", "ZoneID=" & Zone, 0)
    End Function

    Function LookupDirectSurfaceRadiation(ByVal Zone As Short, ByVal Month As String) As Double
        ' BTU/ft2 Per Month
        Dim TempDRHV As Double

        ' No last argument is passed here. The result is scaled by 3.4129 / 258.336: a stored
        ' value of 1000 becomes 3.4129 * 1000 / 258.336 ≈ 13.21.
        TempDRHV = LookupFloatField(Month, "TankinsDirectSolarRadiationData", "ZoneID=" & Zone)
        LookupDirectSurfaceRadiation = 3.4129 * TempDRHV / 258.336
    End Function

    Function LookupDiffuseSurfaceRadiation(ByVal Zone As Short, ByVal Month As String) As Double
        ' BTU/ft2 Per Month
        Dim TempDFRH As Double

        ' Uses the same scaling as LookupDirectSurfaceRadiation, applied to the diffuse table.
        TempDFRH = LookupFloatField(Month, "TankinsDiffuseSolarRadiationData", "ZoneID=" & Zone)
        LookupDiffuseSurfaceRadiation = 3.4129 * TempDFRH / 258.336
    End Function

    ''' <summary>
    ''' When no Measure row has this ID, nothing is written and no error is raised. Every Set...
    ''' routine below follows this rule.
    ''' </summary>
    Sub SetMeasureApproach(ByRef iMeasureID As Short, ByRef iApproach As Approach)
        Dim rs As ADODB.Recordset
        Dim SQL As String

        SQL = "SELECT ApproachID FROM Measure WHERE ID=" & iMeasureID
        rs = New ADODB.Recordset
        rs.Open(SQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF = False Then
            rs.Fields("ApproachID").Value = iApproach
            rs.Update()
        End If

        rs.Close()
    End Sub

    Sub SetMeasureType(ByRef iMeasureID As Short, ByRef iType As MeasureType)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT MeasureTypeID FROM Measure WHERE ID=" & iMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF = False Then
            rs.Fields("MeasureTypeID").Value = iType
            rs.Update()
        End If

        rs.Close()
    End Sub

    Sub SetMeasureCalcMethod(ByRef iMeasureID As Short, ByRef iMethod As CalcMethod)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT CalcMethodID FROM Measure WHERE ID=" & iMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF = False Then
            rs.Fields("CalcMethodID").Value = iMethod
            rs.Update()
        End If

        rs.Close()
    End Sub


    Sub SetMeasureEndUseType(ByRef iMeasureID As Short, ByRef iType As EndUseType)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT EndUseID FROM Measure WHERE ID=" & iMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If rs.EOF = False Then
            rs.Fields("EndUseID").Value = iType
            rs.Update()
        End If

        rs.Close()
    End Sub

    Sub SetMeasureInstallType(ByRef iMeasureID As Short, ByRef iInstallType As InstallType)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT InstallType FROM Measure WHERE ID=" & iMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF = False Then
            rs.Fields("InstallType").Value = iInstallType
            rs.Update()
        End If

        rs.Close()
    End Sub

    Sub SetMeasureProgramType(ByVal iMeasureID As Short, ByVal iProgramTypeID As ProgramType)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT ProgramTypeID FROM Measure WHERE ID=" & iMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If rs.EOF = False Then
            rs.Fields("ProgramTypeID").Value = iProgramTypeID
            rs.Update()
        End If

        rs.Close()
    End Sub


    Sub SetMeasureIncentiveProgram(ByVal iMeasureID As Short, ByVal iIncentiveProgramID As IncentiveProgram)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        rs.Open("SELECT IncentiveProgramID FROM Measure WHERE ID=" & iMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If rs.EOF = False Then
            rs.Fields("IncentiveProgramID").Value = iIncentiveProgramID
            rs.Update()
        End If

        rs.Close()
    End Sub

    Sub SetMeasureName(ByRef iMeasureID As Short, ByRef sMeasName As String)
        Dim rs As ADODB.Recordset
        Dim SQL As String

        SQL = "SELECT Name FROM Measure WHERE ID = " & iMeasureID
        rs = New ADODB.Recordset
        rs.Open(SQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF = False Then
            rs.Fields("Name").Value = sMeasName
            rs.Update()
        End If

        rs.Close()

    End Sub

    Sub LinkProjID2CalcMeasureID(ByRef iProjID As Short, ByRef iMeasureID As Short)
        '** used for linking a Measure To a Project when the Project is already in
        '** Liberty.  In this case, the ProjectID is NOT the same in CEF and
        '** LIberty and we need a way to link a Project ID from Liberty To a Measure
        '** in CEF.  So, the Project ID from CEF is actually stored as Zero in
        '** Liberty.  To overcome this problem, we store the actual CEF ProjectId
        '** in a new column called "ProjectID" in the Liberty ProjectMeasure table.
        Dim rs As ADODB.Recordset
        Dim SQL As String

        SQL = "SELECT ProjectID FROM ProjectMeasure WHERE MeasureID=" & iMeasureID
        rs = New ADODB.Recordset
        ' Unlike the other setters, this writes to FinalDatabase. Update runs only on the first
        ' row the recordset returns for the measure.
        rs.Open(SQL, FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF = False Then
            rs.Fields("ProjectID").Value = iProjID
            rs.Update()
        End If

        rs.Close()

    End Sub

    ''' <summary>
    ''' MissingData holds form names, each followed by a comma, such as "Site,Meter,". bMissing =
    ''' True appends a name and False removes it.
    ''' </summary>
    Sub SetMissingData(ByRef sFormName As String, ByRef iID As Short, ByRef iType As FormType, Optional ByRef bMissing As Boolean = True)
        Dim tblName As String
        Dim sql As String
        Dim missing As String

        tblName = String.Empty
        sql = String.Empty
        ' The same FormType-to-table mapping appears in GetMissingData, so a new form type must be
        ' added to both.
        Select Case iType
            Case FormType.FORM_PROJECT
                tblName = "Project"
            Case FormType.FORM_SPONSOR
                tblName = "Sponsor"
            Case FormType.FORM_CUSTOMER
                tblName = "Customer"
            Case FormType.FORM_PAYEE
                tblName = "ThirdPartyPayee"
            Case FormType.FORM_SITE
                tblName = "Site"
            Case FormType.FORM_MEASURE
                tblName = "Measure"
        End Select

        missing = VB.Trim(LookupStringField("MissingData", tblName, "ID=" & iID, ""))

        If bMissing = True Then
            ' A name is appended only when InStr finds it nowhere in the current text, so repeated
            ' calls do not duplicate it: "Site," plus "Cost" gives "Site,Cost,".
            If VB.InStr(missing, sFormName) = 0 Then
                missing = missing & sFormName & ","
            End If
        Else
            ' A comma is prepended so the first entry can be matched as ",name,". Removing Meter
            ' from "Site,Meter,Cost," works on ",Site,Meter,Cost,", which becomes ",Site,Cost,",
            ' and Mid from position 2 gives "Site,Cost,".
            missing = VB.Mid(VB.Replace("," & missing, "," & sFormName & ",", ","), 2)
            ' Handles a last entry with no trailing comma. Removing Meter from "Site,Meter": the
            ' replace changes nothing, ",Site,Meter" ends in ",Meter", and Left keeps 10 - 5 = 5
            ' characters, giving "Site,".
            If VB.Right("," & missing, VB.Len(sFormName) + 1) = "," & sFormName Then missing = VB.Left(missing, VB.Len(missing) - VB.Len(sFormName))
        End If

        ' The list is written back with a direct UPDATE on WorkingDatabase, with quotes doubled as
        ' in the lookups.
        sql = "UPDATE " & tblName & " SET MissingData='" & VB.Replace(missing, "'", "''") & "' WHERE ID=" & iID

        WorkingDatabase.Execute(sql)

    End Sub

    Function GetMissingData(ByRef iID As Short, ByRef iType As FormType) As String

        Dim tblName As String

        tblName = String.Empty
        Select Case iType
            Case FormType.FORM_PROJECT
                tblName = "Project"
            Case FormType.FORM_SPONSOR
                tblName = "Sponsor"
            Case FormType.FORM_CUSTOMER
                tblName = "Customer"
            Case FormType.FORM_PAYEE
                tblName = "ThirdPartyPayee"
            Case FormType.FORM_SITE
                tblName = "Site"
            Case FormType.FORM_MEASURE
                tblName = "Measure"
        End Select

        GetMissingData = VB.Trim(LookupStringField("MissingData", tblName, "ID=" & iID, ""))

    End Function

    ''' <summary>
    ''' Counts by walking the rows, because a record count is not read from the recordset. An empty
    ''' recordset has both BOF and EOF set, so it returns 0 without moving. Otherwise the cursor is
    ''' left on the first row, not where it started.
    ''' </summary>
    Function CountRecords(ByRef rs As ADODB.Recordset) As Short
        Dim cnt As Short
        cnt = 0
        If rs.BOF = False Or rs.EOF = False Then
            rs.MoveFirst()
            Do While Not rs.EOF
                cnt = cnt + 1
                rs.MoveNext()
            Loop
            rs.MoveFirst()
        End If
        CountRecords = cnt
    End Function

    Public Function CountCustomerFromProjectID(ByRef ProjectID As Short) As Short
        Dim rs As Recordset

        ' COUNT always returns one row, so Fields(0) can be read without an EOF check.
        rs = WorkingDatabase.Execute("SELECT COUNT(CustomerID) FROM ProjectCustomer WHERE ProjectID =" & ProjectID)
        CountCustomerFromProjectID = rs.Fields(0).Value

        rs.Close()

    End Function

    ''' <summary>
    ''' Every row of sTable is copied from SrcDB into DestDB, keyed on the ID column. A destination
    ''' row with the same ID is overwritten and a missing one is added. Every source column name
    ''' must also exist in the destination table.
    ''' </summary>
    Public Sub CopyAllTableData(ByRef sTable As String, ByRef DestDB As ADODB.Connection, ByRef SrcDB As ADODB.Connection)

        Dim srcField As ADODB.Field
        Dim SQL As String
        Dim Src As ADODB.Recordset
        Dim Dest As ADODB.Recordset

        SQL = "SELECT * FROM " & sTable

        Src = New ADODB.Recordset
        Src.Open(SQL, SrcDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

        Dest = New ADODB.Recordset
        Dest.Open(SQL, DestDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        Do While Not Src.EOF
            ' Find searches forward from the current row, so MoveFirst is needed for each source
            ' row to search the whole destination. An empty destination skips the search and is
            ' already at EOF.
            If Dest.EOF = False Then
                Dest.MoveFirst()
                Dest.Find("ID=" & Src.Fields("ID").Value)
            End If

            ' Find leaves the recordset at EOF when no row has the ID, and that is the case where
            ' a new row is added.
            If Dest.EOF = True Then Dest.AddNew()

            ' Columns are matched by name, not position, so the two tables may order their columns
            ' differently.
            For Each srcField In Src.Fields
                Dest.Fields(srcField.Name).Value = srcField.Value
            Next

            ' After Update the destination cursor sits on a real row, so the next source row again
            ' takes the MoveFirst-and-Find path.
            Dest.Update()
            Src.MoveNext()
        Loop

        Dest.Close()
        Src.Close()

    End Sub

End Module
