' Stand-in for the ADOX COM library: the catalog of an SQLite database opened through the ADODB
' stand-in. Tables, columns and indexes are read from SQLite's schema; appending or deleting them
' runs CREATE TABLE, ALTER TABLE ADD/DROP COLUMN, CREATE/DROP INDEX on the file. A column's Default
' is changed by editing the table's stored definition (SQLite's writable_schema procedure).
' Only explicitly created indexes are listed; those SQLite makes for table constraints are not.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Enum DataTypeEnum
    ''' <summary>
    ''' ADOX's DataTypeEnum defines every ADO data type; this stub defines only adVarWChar, with the
    ''' same value 202.
    ''' </summary>
    adVarWChar = 202
End Enum

Public Class Catalog
    Friend Conn As ADODB.Connection
    Private m_Tables As Tables

    ''' <summary>
    ''' In this stub ActiveConnection can only be set. ADOX also lets it be read.
    ''' </summary>
    Public WriteOnly Property ActiveConnection As Object
        Set(ByVal value As Object)
            Conn = DirectCast(value, ADODB.Connection)
            m_Tables = Nothing
        End Set
    End Property

    Public ReadOnly Property Tables As Tables
        Get
            If m_Tables Is Nothing Then m_Tables = New Tables(Me)
            Return m_Tables
        End Get
    End Property

    Friend Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Result
        Return ADODB.Connection.Query(Conn.Handle, sql, values)
    End Function

    Friend Shared Function Q(ByVal name As String) As String
        Return ADODB.Recordset.Q(name)
    End Function

    ''' <summary>Sets or drops the DEFAULT of one column in the table's stored CREATE TABLE text.</summary>
    Friend Sub SetColumnDefault(ByVal table As String, ByVal column As String, ByVal expr As String)
        Dim sql As String = CStr(Query("SELECT sql FROM sqlite_master WHERE type='table' AND name=?", table).Rows(0)(0))
        Dim open As Integer = sql.IndexOf("("c), close As Integer = sql.LastIndexOf(")"c)
        Dim defs As List(Of String) = SplitTop(sql.Substring(open + 1, close - open - 1))
        For i As Integer = 0 To defs.Count - 1
            Dim m As Match = Regex.Match(defs(i), "^(\s*(?:""(?:[^""]|"""")*""|\[[^\]]*\]|`[^`]*`|[^\s(]+))(.*)$", RegexOptions.Singleline)
            If Not String.Equals(m.Groups(1).Value.Trim().Trim(""""c, "["c, "]"c, "`"c), column, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim rest As String = Regex.Replace(m.Groups(2).Value, "\s+DEFAULT\s+(\((?:[^()]|\([^()]*\))*\)|'(?:[^']|'')*'|[-+]?[^\s,]+)", "", RegexOptions.IgnoreCase)
            defs(i) = m.Groups(1).Value & rest.TrimEnd() & If(expr Is Nothing, "", " DEFAULT " & expr)
        Next
        Dim version As Long = CLng(Query("PRAGMA schema_version").Rows(0)(0))
        Query("PRAGMA writable_schema=ON")
        Try
            Query("UPDATE sqlite_master SET sql=? WHERE type='table' AND name=?", sql.Substring(0, open + 1) & String.Join(",", defs) & sql.Substring(close), table)
            Query("PRAGMA schema_version=" & (version + 1))
        Finally
            Query("PRAGMA writable_schema=OFF")
        End Try
    End Sub

    ' Splits a column list at the commas outside parentheses and quotes.
    Private Shared Function SplitTop(ByVal body As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim depth As Integer, start As Integer, quote As Char = Nothing
        For i As Integer = 0 To body.Length - 1
            Dim c As Char = body(i)
            If quote <> Nothing Then
                If c = quote Then quote = Nothing
            ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                quote = c
            ElseIf c = "["c Then
                quote = "]"c
            ElseIf c = "("c Then
                depth += 1
            ElseIf c = ")"c Then
                depth -= 1
            ElseIf c = ","c AndAlso depth = 0 Then
                parts.Add(body.Substring(start, i - start))
                start = i + 1
            End If
        Next
        parts.Add(body.Substring(start))
        Return parts
    End Function
End Class

''' <summary>
''' This stub's Tables has only Item, Append and enumeration. ADOX's Tables also has Count, Delete
''' and Refresh.
''' </summary>
Public Class Tables
    Implements IEnumerable
    Private ReadOnly m_Cat As Catalog
    Private ReadOnly m_List As New List(Of Table)

    Friend Sub New(ByVal cat As Catalog)
        m_Cat = cat
        For Each r As Object() In cat.Query("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') ORDER BY name").Rows
            Dim name As String = CStr(r(0))
            m_List.Add(New Table(cat, name, If(CStr(r(1)) = "view", "VIEW", If(name.StartsWith("sqlite_", StringComparison.OrdinalIgnoreCase), "SYSTEM TABLE", "TABLE"))))
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Object) As Table
        Get
            If Not TypeOf Index Is String Then Return m_List(CInt(Index))
            Dim t As Table = m_List.Find(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
            ' An unknown name throws IndexOutOfRangeException in this stub. ADOX instead raises a
            ' COM error that carries this same message.
            If t Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return t
        End Get
    End Property

    ''' <summary>Creates the table with its columns and indexes.</summary>
    Public Sub Append(ByVal [Object] As Object)
        Dim t As Table = DirectCast([Object], Table)
        Dim defs As New List(Of String)
        For Each c As Column In t.Columns
            defs.Add(c.Definition())
        Next
        m_Cat.Query("CREATE TABLE " & Catalog.Q(t.Name) & " (" & String.Join(", ", defs) & ")")
        t.Attach(m_Cat)
        m_List.Add(t)
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_List.GetEnumerator()
    End Function
End Class

Public Class Table
    Friend Cat As Catalog
    Private m_Name As String
    Private ReadOnly m_Type As String = "TABLE"
    Private m_Columns As Columns
    Private m_Indexes As Indexes

    Public Sub New()
        m_Columns = New Columns(Me)
        m_Indexes = New Indexes(Me)
    End Sub

    Friend Sub New(ByVal cat As Catalog, ByVal name As String, ByVal type As String)
        Me.Cat = cat
        m_Name = name
        m_Type = type
    End Sub

    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Public ReadOnly Property Type As String
        Get
            Return m_Type
        End Get
    End Property

    Public ReadOnly Property Columns As Columns
        Get
            If m_Columns Is Nothing Then m_Columns = New Columns(Me)
            Return m_Columns
        End Get
    End Property

    Public ReadOnly Property Indexes As Indexes
        Get
            If m_Indexes Is Nothing Then m_Indexes = New Indexes(Me)
            Return m_Indexes
        End Get
    End Property

    ' A table built in code becomes part of the catalog once created: its columns and indexes are the file's.
    Friend Sub Attach(ByVal cat As Catalog)
        Me.Cat = cat
        For Each c As Column In m_Columns
            c.Table = Me
        Next
        Dim pending As New List(Of Index)
        For Each i As Index In m_Indexes
            pending.Add(i)
        Next
        m_Indexes = New Indexes(Me)
        For Each i As Index In pending
            m_Indexes.Append(i)
        Next
    End Sub
End Class

Public Class Columns
    Implements IEnumerable
    Private ReadOnly m_Table As Table
    Private m_List As New List(Of Column)

    ''' <summary>The columns of a table (read from the file when the table is in a catalog), or of an index when table is Nothing.</summary>
    Friend Sub New(ByVal table As Table)
        m_Table = table
        Refresh()
    End Sub

    Private ReadOnly Property Live As Boolean
        Get
            Return m_Table IsNot Nothing AndAlso m_Table.Cat IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return m_List.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As Column
        Get
            If Not TypeOf Index Is String Then Return m_List(CInt(Index))
            Dim c As Column = m_List.Find(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
            If c Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return c
        End Get
    End Property

    ''' <summary>Adds a column (a Column, or a name with Type and DefinedSize); on a table in a catalog it is added to the file.</summary>
    Public Sub Append(ByVal Item As Object, Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional ByVal DefinedSize As Integer = 0)
        Dim c As Column = TryCast(Item, Column)
        If c Is Nothing Then c = New Column With {.Name = CStr(Item), .Type = Type, .DefinedSize = DefinedSize}
        If Live Then
            m_Table.Cat.Query("ALTER TABLE " & Catalog.Q(m_Table.Name) & " ADD COLUMN " & c.Definition())
            c.Table = m_Table
        End If
        m_List.Add(c)
    End Sub

    Public Sub Delete(ByVal Item As Object)
        Dim c As Column = Me.Item(Item)
        If Live Then m_Table.Cat.Query("ALTER TABLE " & Catalog.Q(m_Table.Name) & " DROP COLUMN " & Catalog.Q(c.Name))
        m_List.Remove(c)
    End Sub

    Public Sub Refresh()
        If Not Live Then Return
        m_List = New List(Of Column)
        For Each r As Object() In m_Table.Cat.Query("PRAGMA table_info(" & Catalog.Q(m_Table.Name) & ")").Rows
            Dim decl As String = If(TypeOf r(2) Is DBNull, "", CStr(r(2)))
            Dim t As ADODB.DataTypeEnum = ADODB.Jet.TypeOfDecl(decl)
            Dim size As Match = Regex.Match(decl, "\(\s*(\d+)")
            m_List.Add(New Column With {.Name = CStr(r(1)), .Type = CType(CInt(t), DataTypeEnum), .Table = m_Table,
                .DefinedSize = If(size.Success, CInt(size.Groups(1).Value), If(t = ADODB.DataTypeEnum.adVarWChar, 255, 0)),
                .Attributes = If(CLng(r(3)) = 0, 2, 0), .DefaultExpr = If(TypeOf r(4) Is DBNull, Nothing, CStr(r(4)))})
        Next
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_List.GetEnumerator()
    End Function
End Class

Public Class Column
    Friend Table As Table
    Friend DefaultExpr As String
    Private m_Name As String

    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            If Table IsNot Nothing Then Table.Cat.Query("ALTER TABLE " & Catalog.Q(Table.Name) & " RENAME COLUMN " & Catalog.Q(m_Name) & " TO " & Catalog.Q(value))
            m_Name = value
        End Set
    End Property

    Public Property Type As DataTypeEnum
    Public Property DefinedSize As Integer
    ''' <summary>
    ''' Attributes is filled by Refresh but is never written to the file, because Definition ignores
    ''' it. In ADOX, setting adColNullable before the column is appended decides whether the new
    ''' column allows Nulls.
    ''' </summary>
    Public Property Attributes As Integer

    Public ReadOnly Property Properties As Properties
        Get
            Return New Properties(Me)
        End Get
    End Property

    ' The column as it is written in CREATE TABLE / ADD COLUMN.
    Friend Function Definition() As String
        Return Catalog.Q(m_Name) & " " & ADODB.Jet.DeclOfType(CType(CInt(Type), ADODB.DataTypeEnum), DefinedSize) & If(DefaultExpr Is Nothing, "", " DEFAULT " & DefaultExpr)
    End Function

    ''' <summary>A Default given as SQL text (as read from another column) or as a value.</summary>
    Friend Sub SetDefault(ByVal v As Object)
        Dim expr As String = Nothing
        If TypeOf v Is String Then
            expr = CStr(v)
            If Not Regex.IsMatch(expr, "^([-+]?[\d.]+|'(?:[^']|'')*'|NULL|\(.*\))$", RegexOptions.IgnoreCase Or RegexOptions.Singleline) Then expr = "(" & expr & ")"
        ElseIf TypeOf v Is Boolean Then
            expr = If(CBool(v), "-1", "0")
        ElseIf TypeOf v Is Date Then
            expr = "'" & CDate(v).ToString(ADODB.Jet.DateFormat, CultureInfo.InvariantCulture) & "'"
        ElseIf v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
            expr = Convert.ToString(v, CultureInfo.InvariantCulture)
        End If
        If expr = DefaultExpr Then Return
        If Table IsNot Nothing Then Table.Cat.SetColumnDefault(Table.Name, m_Name, expr)
        DefaultExpr = expr
    End Sub
End Class

Public Class Properties
    Private ReadOnly m_Column As Column

    Friend Sub New(ByVal column As Column)
        m_Column = column
    End Sub

    ''' <summary>The column's "Default" property; the stand-in has no other.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As [Property]
        Get
            If Not String.Equals(CStr(Index), "Default", StringComparison.OrdinalIgnoreCase) Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return New [Property](m_Column)
        End Get
    End Property
End Class

Public Class [Property]
    Private ReadOnly m_Column As Column

    Friend Sub New(ByVal column As Column)
        m_Column = column
    End Sub

    Public Property Value As Object
        Get
            Return m_Column.DefaultExpr
        End Get
        Set(ByVal v As Object)
            m_Column.SetDefault(v)
        End Set
    End Property
End Class

''' <summary>
''' Clustered and IndexNulls are stored but never read when the index is created. In ADOX they make
''' the index clustered and set how Null values are indexed.
''' </summary>
Public Class Index
    Private ReadOnly m_Columns As New Columns(Nothing)
    Public Property Name As String
    Public Property Clustered As Boolean
    Public Property IndexNulls As Integer
    Public Property PrimaryKey As Boolean
    Public Property Unique As Boolean

    Public ReadOnly Property Columns As Columns
        Get
            Return m_Columns
        End Get
    End Property
End Class

Public Class Indexes
    Implements IEnumerable
    Private ReadOnly m_Table As Table
    Private ReadOnly m_List As New List(Of Index)

    Friend Sub New(ByVal table As Table)
        m_Table = table
        If table.Cat Is Nothing Then Return
        For Each r As Object() In table.Cat.Query("PRAGMA index_list(" & Catalog.Q(table.Name) & ")").Rows
            If CStr(r(3)) <> "c" Then Continue For
            Dim idx As New Index With {.Name = CStr(r(1)), .Unique = CLng(r(2)) <> 0}
            For Each c As Object() In table.Cat.Query("PRAGMA index_info(" & Catalog.Q(idx.Name) & ")").Rows
                idx.Columns.Append(CStr(c(2)))
            Next
            m_List.Add(idx)
        Next
    End Sub

    ''' <summary>Adds an index (an Index, or a name with its column names); on a table in a catalog it is created in the file.</summary>
    Public Sub Append(ByVal Item As Object, Optional ByVal Columns As Object = Nothing)
        Dim idx As Index = TryCast(Item, Index)
        If idx Is Nothing Then
            idx = New Index With {.Name = CStr(Item)}
            For Each c As Object In If(TypeOf Columns Is String, {Columns}, DirectCast(Columns, IEnumerable))
                idx.Columns.Append(CStr(c))
            Next
        End If
        If m_Table.Cat IsNot Nothing Then
            Dim cols As New List(Of String)
            For Each c As Column In idx.Columns
                cols.Add(Catalog.Q(c.Name))
            Next
            ' Here PrimaryKey only adds UNIQUE to the index. In ADOX it makes the index the
            ' table's primary key.
            m_Table.Cat.Query("CREATE " & If(idx.Unique OrElse idx.PrimaryKey, "UNIQUE ", "") & "INDEX " & Catalog.Q(idx.Name) & " ON " & Catalog.Q(m_Table.Name) & " (" & String.Join(", ", cols) & ")")
        End If
        m_List.Add(idx)
    End Sub

    Public Sub Delete(ByVal Item As Object)
        Dim idx As Index = If(TypeOf Item Is String, m_List.Find(Function(x) String.Equals(x.Name, CStr(Item), StringComparison.OrdinalIgnoreCase)), m_List(CInt(Item)))
        If idx Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
        If m_Table.Cat IsNot Nothing Then m_Table.Cat.Query("DROP INDEX " & Catalog.Q(idx.Name))
        m_List.Remove(idx)
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_List.GetEnumerator()
    End Function
End Class
