''' <summary>
''' Describes one operating mode of a fan system: a description, an on-peak flag, operating data,
''' hours per year, baseline and proposed notes, a twelve-entry profile, and kW and kWh figures.
''' Each setter stores its value and raises a matching Changed event. LoadFromDB and SaveToDB map
''' the mode to one FanSystemOperatingMode row keyed by ID and Index, with the profile spread over
''' columns Profile0 to Profile11. Unlike FanProperties, the Index is used as given, with no offset
''' for existing or proposed systems.
''' </summary>
<Serializable()> _
Public Class OperatingMode

#Region " Private data members "
    Private _Description As String = ""
    Private _IsOnPeak As Boolean = False
    Private _AvgOperatingData As Double = 0.0
    Private _EstOperatingData As Double = 0.0
    Private _HoursPerYear As Integer = 0
    Private _BaselineNotes As String = ""
    Private _ProposedNotes As String = ""
    ''' <summary>
    ''' Each mode gets its own profile object. LoadFromDB fills it and SaveToDB reads it entry by
    ''' entry through its default indexer, for positions 0 to 11.
    ''' </summary>
    Private _Profile As New FanProfile
    Private _KW As Double
    Private _KWh As Double
#End Region

#Region " Public events "
    Public Event DescriptionChanged As EventHandler
    Public Event IsOnPeakChanged As EventHandler
    Public Event AvgOperatingDataChanged As EventHandler
    Public Event EstOperatingDataChanged As EventHandler
    Public Event HoursPerYearChanged As EventHandler
    Public Event BaselineNotesChanged As EventHandler
    Public Event ProposedNotesChanged As EventHandler
    Public Event ProfileChanged As EventHandler
    Public Event KWChanged As EventHandler
    Public Event KWhChanged As EventHandler
#End Region

#Region " Public properties "
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
            RaiseEvent DescriptionChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property IsOnPeak() As Boolean
        Get
            Return _IsOnPeak
        End Get
        Set(ByVal Value As Boolean)
            _IsOnPeak = Value
            RaiseEvent IsOnPeakChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' The getter prefers the estimate: with an average of 50 and an estimate of 0 it returns 50,
    ''' but once the estimate is 60 it returns 60. The setter changes only the stored average, so
    ''' reading back right after setting can give a different number while an estimate above zero is
    ''' present.
    ''' </summary>
    Public Property AvgOperatingData() As Double
        Get
            If _EstOperatingData > 0 Then
                Return _EstOperatingData
            Else
                Return _AvgOperatingData
            End If
        End Get
        Set(ByVal Value As Double)
            _AvgOperatingData = Value
            RaiseEvent AvgOperatingDataChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property EstOperatingData() As Double
        Get
            Return _EstOperatingData
        End Get
        Set(ByVal Value As Double)
            _EstOperatingData = Value
            RaiseEvent EstOperatingDataChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property HoursPerYear() As Integer
        Get
            Return _HoursPerYear
        End Get
        Set(ByVal Value As Integer)
            _HoursPerYear = Value
            RaiseEvent HoursPerYearChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property BaselineNotes() As String
        Get
            Return _BaselineNotes
        End Get
        Set(ByVal Value As String)
            _BaselineNotes = Value
            RaiseEvent BaselineNotesChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property ProposedNotes() As String
        Get
            Return _ProposedNotes
        End Get
        Set(ByVal Value As String)
            _ProposedNotes = Value
            RaiseEvent ProposedNotesChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property Profile() As FanProfile
        Get
            Return _Profile
        End Get
        Set(ByVal Value As FanProfile)
            _Profile = Value
            RaiseEvent ProfileChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property KW() As Double
        Get
            Return _KW
        End Get
        Set(ByVal Value As Double)
            _KW = Value
            RaiseEvent KWChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property KWh() As Double
        Get
            Return _KWh
        End Get
        Set(ByVal Value As Double)
            _KWh = Value
            RaiseEvent KWhChanged(Me, New System.EventArgs)
        End Set
    End Property
#End Region

#Region " Public methods "
    ''' <summary>
    ''' When no row matches, the fields keep their current values, and nothing signals the miss
    ''' because this Sub returns nothing. Fields are set directly, so loading raises no Changed
    ''' events.
    ''' </summary>
    Public Sub LoadFromDB(ByVal ID As Integer, ByVal Index As Integer, ByRef Conn As ADODB.Connection)
        Dim RS As ADODB.Recordset
        Dim SQL As String
        Dim FieldName As String
        Dim intIndex As Integer

        SQL = "SELECT * FROM FanSystemOperatingMode WHERE ID=" & ID & " AND Index=" & Index
        RS = Conn.Execute(SQL)

        If Not RS.EOF Then
            _Description = SafeCStr(RS.Fields("Description").Value)
            _IsOnPeak = SafeCInt(RS.Fields("IsOnPeak").Value)
            _AvgOperatingData = SafeCDbl(RS.Fields("AvgOperatingData").Value)
            _HoursPerYear = SafeCInt(RS.Fields("HoursPerYear").Value)
            _BaselineNotes = SafeCStr(RS.Fields("BaselineNotes").Value)
            _ProposedNotes = SafeCStr(RS.Fields("ProposedNotes").Value)
            ' Columns Profile0 through Profile11 fill profile positions 0 to 11 in order, each
            ' converted through SafeCInt. A table lacking any of these twelve columns makes the
            ' field lookup fail here.
            For intIndex = 0 To 11
                FieldName = "Profile" & intIndex
                _Profile(intIndex) = SafeCInt(RS.Fields(FieldName).Value)
            Next
        End If

        RS.Close()
        RS = Nothing
    End Sub

    ''' <summary>
    ''' Edits the matching row or adds one, so saving twice with the same ID and Index keeps a
    ''' single row.
    ''' </summary>
    Public Sub SaveToDB(ByVal ID As Integer, ByVal Index As Integer, ByRef Conn As ADODB.Connection)
        Dim RS As New ADODB.Recordset
        Dim SQL As String
        Dim FieldName As String
        Dim intIndex As Integer

        SQL = "SELECT * FROM FanSystemOperatingMode WHERE ID=" & ID & " AND Index=" & Index
        ' The two 2 arguments are ADO's adOpenDynamic cursor and adLockPessimistic lock, the same
        ' editable mode that FanProperties.SaveToDB names explicitly.
        RS.Open(SQL, Conn, 2, 2)
        If RS.EOF Then
            RS.AddNew()
            RS.Fields("ID").Value = ID
            RS.Fields("Index").Value = Index
        End If

        RS.Fields("Description").Value = _Description
        RS.Fields("IsOnPeak").Value = _IsOnPeak
        ' The stored average field is written, not the AvgOperatingData getter, so an estimate
        ' above zero does not replace the saved average.
        RS.Fields("AvgOperatingData").Value = _AvgOperatingData
        RS.Fields("HoursPerYear").Value = _HoursPerYear
        RS.Fields("BaselineNotes").Value = _BaselineNotes
        RS.Fields("ProposedNotes").Value = _ProposedNotes
        ' Writes the twelve profile positions back to the same Profile0 to Profile11 columns that
        ' LoadFromDB reads, keeping the two in step.
        For intIndex = 0 To 11
            FieldName = "Profile" & intIndex
            RS.Fields(FieldName).Value = _Profile(intIndex)
        Next

        ' Update commits the new or edited row before the recordset is closed.
        RS.Update()
        RS.Close()
        RS = Nothing
    End Sub
#End Region

End Class
