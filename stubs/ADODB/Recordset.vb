' Stand-in for the ADODB COM library: Recordset, Fields and Field. Open reads every row of the
' result into memory; a single-table SELECT opened with a writable lock type also reads each row's
' rowid, so AddNew/Update/Delete write straight back to that table.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class Recordset
    Private Class Row
        Public Values() As Object
        Public RowId As Object
        Public Deleted As Boolean
    End Class

    Private m_Conn As Connection
    Private m_Table As String
    Friend Names() As String = {}
    Friend Types() As DataTypeEnum = {}
    Private m_Rows As New List(Of Row)
    Private m_Pos As Integer
    Private m_Open As Boolean
    Private m_Fields As New Fields(Me, 0)
    Private m_Editing, m_New As Boolean
    Private m_Saved() As Object
    Private ReadOnly m_Dirty As New List(Of Integer)

    ''' <summary>Runs the Jet SQL; a query leaves the recordset open on its first row. Returns the rows affected.</summary>
    Friend Function Load(ByVal conn As Connection, ByVal source As String, ByVal values() As Object, ByVal writable As Boolean) As Integer
        If conn Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        Dim cn As SqliteConnection = conn.Handle
        Dim sql As String = Jet.Translate(source)
        If values Is Nothing Then values = New Object() {}
        Dim res As Result = Nothing
        m_Table = Nothing
        If writable Then
            Dim sel As Match = Regex.Match(sql, "^\s*SELECT\b(?!\s+(DISTINCT|ALL|TOP)\b)", RegexOptions.IgnoreCase)
            Dim tbl As Match = Regex.Match(sql, "\bFROM\s*(\[[^\]]+\]|""[^""]+""|\w+)", RegexOptions.IgnoreCase)
            If sel.Success AndAlso tbl.Success Then
                ' SQLite refuses the rowid of a join, union, view or subquery: those stay read-only.
                Try
                    res = Connection.Query(cn, sql.Insert(sel.Length, " _rowid_ AS ""__rowid"","), values)
                    m_Table = tbl.Groups(1).Value.Trim("[]""".ToCharArray())
                Catch ex As SqliteException
                End Try
            End If
        End If
        If res Is Nothing Then res = Connection.Query(cn, sql, values)
        If res.Names.Length = 0 Then Return res.Affected
        Dim off As Integer = If(m_Table Is Nothing, 0, 1)
        Dim n As Integer = res.Names.Length - off
        ReDim Names(n - 1), Types(n - 1)
        Array.Copy(res.Names, off, Names, 0, n)
        Array.Copy(res.Types, off, Types, 0, n)
        m_Rows = New List(Of Row)
        For Each r As Object() In res.Rows
            Dim v(n - 1) As Object
            Array.Copy(r, off, v, 0, n)
            m_Rows.Add(New Row With {.Values = v, .RowId = If(off = 1, r(0), Nothing)})
        Next
        ' A computed column takes its type from its first value.
        For k As Integer = 0 To n - 1
            If Types(k) <> DataTypeEnum.adEmpty Then Continue For
            For Each r As Row In m_Rows
                Dim v As Object = r.Values(k)
                If TypeOf v Is DBNull Then Continue For
                Types(k) = If(TypeOf v Is Integer, DataTypeEnum.adInteger, If(TypeOf v Is Long, DataTypeEnum.adBigInt,
                           If(TypeOf v Is Double, DataTypeEnum.adDouble, If(TypeOf v Is Byte(), DataTypeEnum.adLongVarBinary, DataTypeEnum.adVarWChar))))
                Exit For
            Next
        Next
        m_Conn = conn
        m_Fields = New Fields(Me, n)
        m_Pos = 0
        m_Editing = False
        m_Open = True
        Return res.Affected
    End Function

    ''' <summary>
    ''' CursorType and Options are ignored here, unlike ADO, where they choose the cursor kind and
    ''' how Source is read; only LockType counts, deciding whether rows can be written back.
    ''' </summary>
    Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
        If m_Open Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        Dim writable As Boolean = LockType <> LockTypeEnum.adLockReadOnly AndAlso LockType <> LockTypeEnum.adLockUnspecified
        Dim cmd As Command = TryCast(Source, Command)
        If cmd IsNot Nothing Then
            Load(If(TryCast(ActiveConnection, Connection), cmd.Conn), cmd.Text, cmd.Values(), writable)
        Else
            Load(TryCast(ActiveConnection, Connection), CStr(Source), Nothing, writable)
        End If
    End Sub

    Public Sub Close()
        CheckOpen()
        m_Open = False
        m_Editing = False
        m_Rows = New List(Of Row)
        m_Fields = New Fields(Me, 0)
    End Sub

    Public ReadOnly Property State As Integer
        Get
            Return If(m_Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            CheckOpen()
            Return m_Pos >= m_Rows.Count
        End Get
    End Property

    Public ReadOnly Property BOF As Boolean
        Get
            CheckOpen()
            Return m_Pos < 0 OrElse Not m_Rows.Exists(Function(r) Not r.Deleted)
        End Get
    End Property

    Public ReadOnly Property Fields As Fields
        Get
            Return m_Fields
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Return m_Fields(Index)
        End Get
    End Property

    Public Sub MoveFirst()
        Flush()
        m_Pos = NextLive(0)
    End Sub

    Public Sub MoveLast()
        Flush()
        m_Pos = m_Rows.FindLastIndex(Function(r) Not r.Deleted)
        If m_Pos < 0 Then m_Pos = m_Rows.Count
    End Sub

    Public Sub MoveNext()
        Flush()
        If m_Pos >= m_Rows.Count Then NoCurrent()
        m_Pos = NextLive(m_Pos + 1)
    End Sub

    ''' <summary>Moves to the first row from the current one on that meets "Field op value"; none leaves EOF.</summary>
    Public Sub Find(ByVal Criteria As String, Optional ByVal SkipRecords As Integer = 0, Optional ByVal SearchDirection As SearchDirectionEnum = SearchDirectionEnum.adSearchForward, Optional ByVal Start As Object = Nothing)
        Flush()
        ' Only the "Field op value" form is parsed, so a LIKE criterion, which ADO's Find accepts,
        ' throws ArgumentException here. SearchDirection and Start are ignored, so the search
        ' always runs forward from the current row, while ADO can also search backward or from a
        ' bookmark.
        Dim m As Match = Regex.Match(Criteria, "^\s*\[?([^\]=<>\s]+)\]?\s*(<>|<=|>=|=|<|>)\s*(.*?)\s*$")
        If Not m.Success Then Throw New ArgumentException("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.")
        Dim col As Integer = m_Fields.IndexOf(m.Groups(1).Value)
        Dim lit As String = m.Groups(3).Value
        If lit.Length >= 2 AndAlso (lit(0) = "'"c OrElse lit(0) = "#"c) Then lit = lit.Substring(1, lit.Length - 2)
        For i As Integer = Math.Max(m_Pos, 0) + SkipRecords To m_Rows.Count - 1
            If Not m_Rows(i).Deleted AndAlso Matches(m_Rows(i).Values(col), m.Groups(2).Value, lit) Then
                m_Pos = i
                Return
            End If
        Next
        m_Pos = m_Rows.Count
    End Sub

    Private Shared Function Matches(ByVal v As Object, ByVal op As String, ByVal lit As String) As Boolean
        If TypeOf v Is DBNull Then Return False
        Dim c As Integer
        If IsNumeric(v) AndAlso Not TypeOf v Is String AndAlso IsNumeric(lit) Then
            c = CDbl(v).CompareTo(CDbl(lit))
        ElseIf TypeOf v Is Date AndAlso IsDate(lit) Then
            c = CDate(v).CompareTo(CDate(lit))
        Else
            c = String.Compare(CStr(v), lit, StringComparison.OrdinalIgnoreCase)
        End If
        Select Case op
            Case "=" : Return c = 0
            Case "<>" : Return c <> 0
            Case "<" : Return c < 0
            Case ">" : Return c > 0
            Case "<=" : Return c <= 0
            Case Else : Return c >= 0
        End Select
    End Function

    Public Sub AddNew(Optional ByVal FieldList As Object = Nothing, Optional ByVal Values As Object = Nothing)
        CheckWrite()
        Flush()
        Dim v(Names.Length - 1) As Object
        For k As Integer = 0 To v.Length - 1
            v(k) = DBNull.Value
        Next
        m_Rows.Add(New Row With {.Values = v})
        m_Pos = m_Rows.Count - 1
        m_Editing = True
        m_New = True
        m_Dirty.Clear()
        If FieldList IsNot Nothing Then
            ' FieldList is taken as one name or position. An array of names with an array of
            ' Values, which ADO accepts here and in Update, fails in the Fields indexer, since
            ' CInt cannot convert an array.
            m_Fields(FieldList).Value = Values
            Update()
        End If
    End Sub

    ''' <summary>Writes the pending edit or new row to the table.</summary>
    Public Sub Update(Optional ByVal Fields As Object = Nothing, Optional ByVal Values As Object = Nothing)
        If Fields IsNot Nothing Then m_Fields(Fields).Value = Values
        CheckOpen()
        If Not m_Editing Then Return
        Dim r As Row = Current()
        Dim cn As SqliteConnection = m_Conn.Handle
        Dim vals As New List(Of Object)
        Dim cols As New StringBuilder
        For Each k As Integer In m_Dirty
            If cols.Length > 0 Then cols.Append(", ")
            cols.Append(Q(Names(k))).Append(If(m_New, "", "=?"))
            vals.Add(r.Values(k))
        Next
        If m_New Then
            If vals.Count = 0 Then
                Connection.Query(cn, "INSERT INTO " & Q(m_Table) & " DEFAULT VALUES")
            Else
                Connection.Query(cn, "INSERT INTO " & Q(m_Table) & " (" & cols.ToString() & ") VALUES (" & String.Join(", ", Enumerable.Repeat("?", vals.Count)) & ")", vals.ToArray())
            End If
            r.RowId = Connection.Query(cn, "SELECT last_insert_rowid()").Rows(0)(0)
            ' The columns not set take the table's defaults.
            Dim back As Result = Connection.Query(cn, "SELECT * FROM " & Q(m_Table) & " WHERE _rowid_=?", r.RowId)
            For k As Integer = 0 To back.Names.Length - 1
                Dim name As String = back.Names(k)
                Dim i As Integer = Array.FindIndex(Names, Function(s) String.Equals(s, name, StringComparison.OrdinalIgnoreCase))
                If i >= 0 AndAlso Not m_Dirty.Contains(i) AndAlso back.Rows.Count > 0 Then r.Values(i) = Jet.Coerce(back.Rows(0)(k), Types(i))
            Next
        ElseIf vals.Count > 0 Then
            vals.Add(r.RowId)
            Connection.Query(cn, "UPDATE " & Q(m_Table) & " SET " & cols.ToString() & " WHERE _rowid_=?", vals.ToArray())
        End If
        m_Editing = False
        m_New = False
        m_Dirty.Clear()
    End Sub

    Public ReadOnly Property EditMode As EditModeEnum
        Get
            Return If(Not m_Editing, EditModeEnum.adEditNone, If(m_New, EditModeEnum.adEditAdd, EditModeEnum.adEditInProgress))
        End Get
    End Property

    ''' <summary>Drops the pending edit: a new row goes, an edited row takes back its values.</summary>
    Public Sub CancelUpdate()
        CheckOpen()
        If m_New Then
            m_Rows.RemoveAt(m_Pos)
            ' ADO makes the row that was current before AddNew current again, while this stub
            ' moves to the first row that is not deleted.
            m_Pos = NextLive(0)
        ElseIf m_Editing Then
            Current().Values = m_Saved
        End If
        m_Editing = False
        m_New = False
        m_Dirty.Clear()
    End Sub

    Public Sub Delete(Optional ByVal AffectRecords As AffectEnum = AffectEnum.adAffectCurrent)
        CheckWrite()
        Dim r As Row = Current()
        If Not m_New Then Connection.Query(m_Conn.Handle, "DELETE FROM " & Q(m_Table) & " WHERE _rowid_=?", r.RowId)
        r.Deleted = True
        m_Editing = False
        m_New = False
    End Sub

    ''' <summary>Fills a DataTable from the current row to the end, as OleDbDataAdapter.Fill(DataTable, Recordset) did.
    ''' Missing columns are added; returns the number of rows added.</summary>
    Public Function Fill(ByVal dataTable As DataTable) As Integer
        Flush()
        Dim cols(Names.Length - 1) As DataColumn
        For k As Integer = 0 To Names.Length - 1
            cols(k) = If(dataTable.Columns(Names(k)), dataTable.Columns.Add(Names(k), ClrType(Types(k))))
        Next
        Dim added As Integer
        While m_Pos < m_Rows.Count
            Dim row As DataRow = dataTable.NewRow()
            For k As Integer = 0 To Names.Length - 1
                row(cols(k)) = m_Rows(m_Pos).Values(k)
            Next
            dataTable.Rows.Add(row)
            added += 1
            m_Pos = NextLive(m_Pos + 1)
        End While
        Return added
    End Function

    Private Shared Function ClrType(ByVal t As DataTypeEnum) As Type
        Select Case t
            Case DataTypeEnum.adInteger : Return GetType(Integer)
            Case DataTypeEnum.adSmallInt : Return GetType(Short)
            Case DataTypeEnum.adUnsignedTinyInt : Return GetType(Byte)
            Case DataTypeEnum.adBigInt : Return GetType(Long)
            Case DataTypeEnum.adDouble : Return GetType(Double)
            Case DataTypeEnum.adSingle : Return GetType(Single)
            Case DataTypeEnum.adCurrency : Return GetType(Decimal)
            Case DataTypeEnum.adBoolean : Return GetType(Boolean)
            Case DataTypeEnum.adDate : Return GetType(Date)
            Case DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarWChar : Return GetType(String)
            Case Else : Return GetType(Object)
        End Select
    End Function

    Friend Function GetValue(ByVal i As Integer) As Object
        Return Current().Values(i)
    End Function

    Friend Sub SetValue(ByVal i As Integer, ByVal v As Object)
        ' VB writes a ByRef argument such as SafeCInt(rs.Fields(0).Value) back: an equal value (Short 7 for Integer 7) is no write.
        If m_Table Is Nothing AndAlso Object.Equals(Current().Values(i), Jet.Coerce(v, Types(i))) Then Exit Sub
        CheckWrite()
        Dim r As Row = Current()
        If Not m_Editing Then
            m_Editing = True
            m_Dirty.Clear()
            m_Saved = CType(r.Values.Clone(), Object())
        End If
        r.Values(i) = Jet.Coerce(v, Types(i))
        If Not m_Dirty.Contains(i) Then m_Dirty.Add(i)
    End Sub

    ' Leaving a row saves its pending edit, as ADO does.
    Private Sub Flush()
        CheckOpen()
        If m_Editing Then Update()
    End Sub

    Private Function NextLive(ByVal i As Integer) As Integer
        While i < m_Rows.Count AndAlso m_Rows(i).Deleted
            i += 1
        End While
        Return i
    End Function

    Private Function Current() As Row
        CheckOpen()
        ' A row marked Deleted still counts as current here, so its old values can be read and
        ' edited, while ADO raises an error when the current record has been deleted.
        If m_Pos < 0 OrElse m_Pos >= m_Rows.Count Then NoCurrent()
        Return m_Rows(m_Pos)
    End Function

    Private Sub CheckOpen()
        If Not m_Open Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
    End Sub

    Private Sub CheckWrite()
        CheckOpen()
        If m_Table Is Nothing Then Throw New InvalidOperationException("Current Recordset does not support updating. This may be a limitation of the provider, or of the selected locktype.")
    End Sub

    Private Shared Sub NoCurrent()
        ' Errors here are .NET exceptions that carry ADO's message text. Real ADO under COM
        ' interop raises COMException, so a handler that catches COMException does not see them.
        Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
    End Sub

    Friend Shared Function Q(ByVal name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function
End Class

''' <summary>The same recordset under its COM class name.</summary>
Public Class RecordsetClass
    Inherits Recordset
End Class

Public Class Fields
    Implements IEnumerable
    Private ReadOnly m_Rs As Recordset
    Private ReadOnly m_List As New List(Of Field)

    Friend Sub New(ByVal rs As Recordset, ByVal count As Integer)
        m_Rs = rs
        For i As Integer = 0 To count - 1
            m_List.Add(New Field(rs, i))
        Next
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return m_List.Count
        End Get
    End Property

    ''' <summary>A field by name (any case) or by position.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            If TypeOf Index Is String Then Return m_List(IndexOf(CStr(Index)))
            Dim i As Integer = CInt(Index)
            If i < 0 OrElse i >= m_List.Count Then NotFound()
            Return m_List(i)
        End Get
    End Property

    Friend Function IndexOf(ByVal name As String) As Integer
        Dim i As Integer = Array.FindIndex(m_Rs.Names, Function(s) String.Equals(s, name, StringComparison.OrdinalIgnoreCase))
        If i < 0 OrElse i >= m_List.Count Then NotFound()
        Return i
    End Function

    Private Shared Sub NotFound()
        Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_List.GetEnumerator()
    End Function
End Class

Public Class Field
    Private ReadOnly m_Rs As Recordset
    Private ReadOnly m_Index As Integer

    Friend Sub New(ByVal rs As Recordset, ByVal index As Integer)
        m_Rs = rs
        m_Index = index
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return m_Rs.Names(m_Index)
        End Get
    End Property

    Public ReadOnly Property Type As DataTypeEnum
        Get
            Return m_Rs.Types(m_Index)
        End Get
    End Property

    ''' <summary>The current row's value: a CLR number, Boolean, Date, String or DBNull.</summary>
    Public Property Value As Object
        Get
            Return m_Rs.GetValue(m_Index)
        End Get
        Set(ByVal v As Object)
            m_Rs.SetValue(m_Index, v)
        End Set
    End Property
End Class
