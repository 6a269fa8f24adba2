' Stand-in for the ADODB COM library: Connection. A Jet connection string's Data Source names an
' SQLite database file, which is opened (never created) through Mono.Data.Sqlite.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class Connection
    Private m_ConnStr As String = ""
    Private m_File As String = ""
    Friend Db As SqliteConnection

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(Jet.FirstFunction))
    End Sub

    Public ReadOnly Property ConnectionString As String
        Get
            Return m_ConnStr
        End Get
    End Property

    Public ReadOnly Property DefaultDatabase As String
        Get
            Return m_File
        End Get
    End Property

    Public ReadOnly Property State As Integer
        Get
            Return If(Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
        End Get
    End Property

    ''' <summary>Opens the Data Source file. Provider and Persist Security Info are ignored; a Mode
    ''' that denies reading to others takes SQLite's exclusive lock for as long as the connection is open.</summary>
    Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
        If Db IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        If ConnectionString = "" Then ConnectionString = m_ConnStr
        Dim m As Match = Regex.Match(ConnectionString, "(?:^|;)\s*Data Source\s*=\s*(""[^""]*""|[^;]*)", RegexOptions.IgnoreCase)
        If Not m.Success OrElse m.Groups(1).Value.Trim() = "" Then Throw New ArgumentException("No Data Source in the connection string.")
        Dim file As String = Jet.ResolvePath(m.Groups(1).Value)
        If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file '" & file & "'.", file)
        Dim csb As New SqliteConnectionStringBuilder()
        csb.DataSource = file
        csb.FailIfMissing = True
        csb.DefaultTimeout = 2
        Dim cn As New SqliteConnection(csb.ToString())
        cn.Open()
        Try
            Dim exclusive As Boolean = Regex.IsMatch(ConnectionString, "Mode\s*=[^;]*(Deny Read|Exclusive)", RegexOptions.IgnoreCase)
            ' The probe fails at once for a file that is no database or that another connection holds exclusively.
            Query(cn, "SELECT count(*) FROM sqlite_master")
            If exclusive Then
                Query(cn, "PRAGMA locking_mode=EXCLUSIVE")
                Query(cn, "BEGIN EXCLUSIVE")
                Query(cn, "COMMIT")
            End If
        Catch
            cn.Dispose()
            Throw
        End Try
        Db = cn
        m_File = file
        m_ConnStr = ConnectionString
    End Sub

    Public Sub Close()
        If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        Db.Dispose()
        Db = Nothing
    End Sub

    ''' <summary>Runs Jet SQL. A query returns an open read-only Recordset, any other statement a closed one.</summary>
    Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
        Dim rs As New Recordset
        RecordsAffected = rs.Load(Me, CommandText, Nothing, False)
        Return rs
    End Function

    ''' <summary>Runs SQL with positional values and reads every row, each column as its declared type.</summary>
    Friend Shared Function Query(ByVal cn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Result
        Dim res As New Result
        Using cmd As SqliteCommand = cn.CreateCommand()
            cmd.CommandText = sql
            For Each v As Object In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = Jet.ToDb(v)})
            Next
            Using r As SqliteDataReader = cmd.ExecuteReader()
                Dim fc As Integer = r.FieldCount
                ReDim res.Names(fc - 1), res.Types(fc - 1)
                For k As Integer = 0 To fc - 1
                    res.Names(k) = r.GetName(k)
                    res.Types(k) = Jet.TypeOfDecl(r.GetDataTypeName(k))
                Next
                While fc > 0 AndAlso r.Read()
                    Dim row(fc - 1) As Object
                    For k As Integer = 0 To fc - 1
                        row(k) = Jet.ReadValue(r, k, res.Types(k))
                    Next
                    res.Rows.Add(row)
                End While
                r.Close()
                res.Affected = r.RecordsAffected
            End Using
        End Using
        Return res
    End Function

    Friend ReadOnly Property Handle As SqliteConnection
        Get
            If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Return Db
        End Get
    End Property
End Class

''' <summary>The columns and rows a statement returned.</summary>
Friend Class Result
    Friend Names() As String = {}
    Friend Types() As DataTypeEnum = {}
    Friend Rows As New List(Of Object())
    Friend Affected As Integer
End Class
