' Stand-in for the ADODB COM library: what the Jet provider did and SQLite does not. Jet SQL is
' rewritten for SQLite, declared column types map to ADO types, values are coerced to those types,
' and .mdb paths (backslashes, any case) are resolved to the SQLite file.
' Storage: Yes/No as -1/0 (Jet's True), dates as text 'yyyy-MM-dd HH:mm:ss'.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

<Assembly: InternalsVisibleTo("ADOX")>

Friend Module Jet
    Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"
    Private ReadOnly DateFormats() As String = {DateFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}
    Private ReadOnly US As New CultureInfo("en-US")

    ''' <summary>Rewrites the Jet constructs the program sends: DELETE * FROM, #date#, True/False/Yes/No,
    ''' &amp; concatenation, "text" literals and the column name Index.</summary>
    Friend Function Translate(ByVal sql As String) As String
        Dim sb As New StringBuilder(sql.Length + 16)
        Dim i As Integer = 0, n As Integer = sql.Length, lastWord As String = ""
        While i < n
            Dim c As Char = sql(i)
            If c = "'"c Then
                Dim j As Integer = EndQuote(sql, i, "'"c)
                sb.Append(sql, i, j - i)
                i = j
                lastWord = ""
            ElseIf c = """"c Then
                Dim j As Integer = EndQuote(sql, i, """"c)
                Dim s As String = sql.Substring(i + 1, Math.Max(0, j - i - 2)).Replace("""""", """")
                sb.Append("'").Append(s.Replace("'", "''")).Append("'")
                i = j
                lastWord = ""
            ElseIf c = "["c Then
                Dim j As Integer = sql.IndexOf("]"c, i)
                If j < 0 Then j = n - 1
                sb.Append(sql, i, j - i + 1)
                i = j + 1
                lastWord = ""
            ElseIf c = "#"c Then
                Dim j As Integer = sql.IndexOf("#"c, i + 1)
                Dim d As Date
                If j > 0 AndAlso Date.TryParse(sql.Substring(i + 1, j - i - 1), US, DateTimeStyles.None, d) Then
                    sb.Append("'").Append(d.ToString(DateFormat, CultureInfo.InvariantCulture)).Append("'")
                    i = j + 1
                Else
                    sb.Append(c)
                    i += 1
                End If
                lastWord = ""
            ElseIf c = "&"c Then
                sb.Append("||")
                i += 1
                lastWord = ""
            ElseIf c = "*"c AndAlso lastWord = "DELETE" Then
                i += 1
                lastWord = ""
            ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                Dim j As Integer = i
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                    j += 1
                End While
                Dim w As String = sql.Substring(i, j - i)
                lastWord = w.ToUpperInvariant()
                Dim k As Integer = j
                While k < n AndAlso Char.IsWhiteSpace(sql(k))
                    k += 1
                End While
                Dim isCall As Boolean = k < n AndAlso sql(k) = "("c
                Dim qualified As Boolean = i > 0 AndAlso sql(i - 1) = "."c
                Select Case If(isCall, "", If(qualified AndAlso lastWord <> "INDEX", "", lastWord))
                    Case "TRUE", "YES" : sb.Append("-1")
                    Case "FALSE", "NO" : sb.Append("0")
                    Case "INDEX" : sb.Append("[").Append(w).Append("]")
                    Case Else : sb.Append(w)
                End Select
                i = j
            Else
                sb.Append(c)
                If Char.IsDigit(c) Then
                    ' A number with an exponent or suffix is copied whole, so "1e5" is no word.
                    i += 1
                    While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "."c)
                        sb.Append(sql(i))
                        i += 1
                    End While
                Else
                    i += 1
                End If
                If Not Char.IsWhiteSpace(c) Then lastWord = ""
            End If
        End While
        Return sb.ToString()
    End Function

    ' Index just past the closing quote (a doubled quote is part of the text).
    Private Function EndQuote(ByVal s As String, ByVal start As Integer, ByVal q As Char) As Integer
        Dim j As Integer = start + 1
        While j < s.Length
            If s(j) = q Then
                If j + 1 < s.Length AndAlso s(j + 1) = q Then
                    j += 2
                    Continue While
                End If
                Return j + 1
            End If
            j += 1
        End While
        Return s.Length
    End Function

    ''' <summary>The ADO type of a declared SQLite column type (adEmpty when there is none).</summary>
    Friend Function TypeOfDecl(ByVal decl As String) As DataTypeEnum
        Dim d As String = If(decl, "").ToUpperInvariant()
        If d = "" Then Return DataTypeEnum.adEmpty
        If d.Contains("MEMO") OrElse d.Contains("LONGTEXT") OrElse d.Contains("CLOB") Then Return DataTypeEnum.adLongVarWChar
        If d.Contains("CHAR") OrElse d.Contains("TEXT") OrElse d.Contains("STRING") Then Return DataTypeEnum.adVarWChar
        If d.Contains("BOOL") OrElse d.StartsWith("BIT") OrElse d.Contains("YESNO") OrElse d.Contains("LOGICAL") Then Return DataTypeEnum.adBoolean
        If d.Contains("BLOB") OrElse d.Contains("BINARY") OrElse d.Contains("IMAGE") OrElse d.Contains("OLEOBJECT") Then Return DataTypeEnum.adLongVarBinary
        If d.Contains("DATE") OrElse d.Contains("TIME") Then Return DataTypeEnum.adDate
        If d.Contains("CURRENCY") OrElse d.Contains("MONEY") Then Return DataTypeEnum.adCurrency
        If d.Contains("BIGINT") Then Return DataTypeEnum.adBigInt
        If d.Contains("SMALLINT") OrElse d.Contains("SHORT") Then Return DataTypeEnum.adSmallInt
        If d.Contains("TINYINT") OrElse d.Contains("BYTE") Then Return DataTypeEnum.adUnsignedTinyInt
        If d.Contains("INT") OrElse d.Contains("LONG") OrElse d.Contains("COUNTER") Then Return DataTypeEnum.adInteger
        If d.Contains("SINGLE") Then Return DataTypeEnum.adSingle
        Return DataTypeEnum.adDouble
    End Function

    ''' <summary>The declared SQLite type written for an ADO type (ADOX column creation).</summary>
    Friend Function DeclOfType(ByVal t As DataTypeEnum, ByVal size As Integer) As String
        Select Case t
            Case DataTypeEnum.adBoolean : Return "BOOLEAN"
            Case DataTypeEnum.adDate : Return "DATETIME"
            Case DataTypeEnum.adCurrency : Return "CURRENCY"
            Case DataTypeEnum.adBigInt, DataTypeEnum.adUnsignedBigInt : Return "BIGINT"
            Case DataTypeEnum.adSmallInt, DataTypeEnum.adUnsignedSmallInt : Return "SMALLINT"
            Case DataTypeEnum.adTinyInt, DataTypeEnum.adUnsignedTinyInt : Return "TINYINT"
            Case DataTypeEnum.adInteger, DataTypeEnum.adUnsignedInt : Return "INTEGER"
            Case DataTypeEnum.adSingle : Return "SINGLE"
            Case DataTypeEnum.adDouble, DataTypeEnum.adDecimal, DataTypeEnum.adNumeric, DataTypeEnum.adVarNumeric : Return "REAL"
            Case DataTypeEnum.adLongVarWChar, DataTypeEnum.adLongVarChar : Return "MEMO COLLATE NOCASE"
            Case DataTypeEnum.adBinary, DataTypeEnum.adVarBinary, DataTypeEnum.adLongVarBinary : Return "BLOB"
            Case Else : Return If(size > 0, "TEXT(" & size & ")", "TEXT") & " COLLATE NOCASE"
        End Select
    End Function

    ''' <summary>A value as ADO hands it out for a field of type t; a value that does not convert is kept as it is.</summary>
    Friend Function Coerce(ByVal v As Object, ByVal t As DataTypeEnum) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Try
            Select Case t
                Case DataTypeEnum.adBoolean : Return CBool(v)
                Case DataTypeEnum.adDate
                    If TypeOf v Is Date Then Return v
                    If TypeOf v Is String Then
                        Dim d As Date
                        If Date.TryParseExact(CStr(v), DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                        Return CDate(v)
                    End If
                    Return Date.FromOADate(CDbl(v))
                Case DataTypeEnum.adInteger, DataTypeEnum.adUnsignedInt
                    Dim l As Long = CLng(v)
                    If l >= Integer.MinValue AndAlso l <= Integer.MaxValue Then Return CInt(l)
                    Return l
                Case DataTypeEnum.adSmallInt, DataTypeEnum.adUnsignedSmallInt : Return CShort(v)
                Case DataTypeEnum.adTinyInt, DataTypeEnum.adUnsignedTinyInt : Return CByte(v)
                Case DataTypeEnum.adBigInt, DataTypeEnum.adUnsignedBigInt : Return CLng(v)
                Case DataTypeEnum.adDouble, DataTypeEnum.adDecimal, DataTypeEnum.adNumeric, DataTypeEnum.adVarNumeric
                    ' A Single keeps the digits it shows (0.8, not 0.800000011920929).
                    If TypeOf v Is Single Then Return CDbl(CDec(v))
                    Return CDbl(v)
                Case DataTypeEnum.adSingle : Return CSng(v)
                Case DataTypeEnum.adCurrency : Return CDec(v)
                Case DataTypeEnum.adBSTR, DataTypeEnum.adChar, DataTypeEnum.adWChar, DataTypeEnum.adVarChar, DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarChar, DataTypeEnum.adLongVarWChar
                    If TypeOf v Is Byte() Then Return v
                    Return CStr(v)
                Case DataTypeEnum.adEmpty
                    If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            End Select
        Catch ex As Exception
        End Try
        Return v
    End Function

    ''' <summary>A CLR value as it is stored in SQLite (Yes/No as -1/0, dates as ISO text).</summary>
    Friend Function ToDb(ByVal v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(CBool(v), -1L, 0L)
        If TypeOf v Is Date Then Return CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() OrElse TypeOf v Is String Then Return v
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is [Enum] Then Return CLng(v)
        Return v
    End Function

    ''' <summary>Reads column i of the current row as its declared type t.</summary>
    Friend Function ReadValue(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal t As DataTypeEnum) As Object
        If r.IsDBNull(i) Then Return DBNull.Value
        ' Without a declared type the provider hands out the stored value as it is.
        If t = DataTypeEnum.adEmpty Then Return Coerce(r.GetValue(i), t)
        If t = DataTypeEnum.adLongVarBinary Then Return r.GetValue(i)
        ' The provider converts by declared type (REAL to Single, bad dates throw), so the stored
        ' number or text is read directly and converted here.
        Dim raw As Object
        Try
            raw = r.GetDouble(i)
        Catch ex As InvalidCastException
            raw = r.GetString(i)
        End Try
        If TypeOf raw Is Double AndAlso IsStringType(t) Then raw = CDbl(raw).ToString(CultureInfo.CurrentCulture)
        Return Coerce(raw, t)
    End Function

    Friend Function IsStringType(ByVal t As DataTypeEnum) As Boolean
        Return t = DataTypeEnum.adVarWChar OrElse t = DataTypeEnum.adLongVarWChar
    End Function

    ''' <summary>The file a Jet Data Source names: backslashes become '/', and each part of the path
    ''' is matched to an existing name case-insensitively.</summary>
    Friend Function ResolvePath(ByVal p As String) As String
        p = p.Trim().Trim(""""c).Replace("\"c, "/"c)
        Dim cur As String = If(p.StartsWith("/"), "/", Directory.GetCurrentDirectory())
        For Each part As String In p.Split("/"c)
            If part = "" OrElse part = "." Then Continue For
            Dim cand As String = Path.Combine(cur, part)
            If Not File.Exists(cand) AndAlso Not Directory.Exists(cand) AndAlso Directory.Exists(cur) Then
                For Each e As String In Directory.GetFileSystemEntries(cur)
                    If String.Equals(Path.GetFileName(e), part, StringComparison.OrdinalIgnoreCase) Then
                        cand = e
                        Exit For
                    End If
                Next
            End If
            cur = cand
        Next
        Return cur
    End Function

    ''' <summary>Jet's FIRST() aggregate: the group's first value.</summary>
    <SqliteFunction(Name:="FIRST", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class FirstFunction
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return contextData
        End Function
    End Class
End Module
