' Holds one operating mode of an air compressor (schedule figures, baseline and proposed notes,
' flow values) plus two sets of three 24-hour profiles, one in kW and one in ACFM. It moves this
' data to and from the AirCompressorDayType table through ADODB. The connection overloads of
' LoadFromDB and SaveToDB find the row by ID and LineItem, then pass the recordset to the
' recordset overloads, which map the columns. Each call reads or writes only one profile set,
' chosen by the units argument. Property setters raise a matching Changed event, but loading
' assigns the fields directly, so the day type's own events stay silent during a load.
Option Strict Off
Option Explicit On

Imports ADODB

<Serializable()> Public Class AirCompressorDayType
    Private m_ModeName As String
    Private m_HasWeekdayOps As Boolean
    Private m_DaysPerWeek As Integer
    Private m_WeeksPerYear As Integer
    Private m_BaselineNotes As String
    Private m_ProposedNotes As String
    Private m_AirflowIncrease As Integer
    Private m_AverageFlow As Double
    Private m_PeakFlow As Double
    Private m_HoursPerDay As Integer

    ''' <summary>
    ''' Each array has slots 0 to 2. The constructor fills every slot, so the summing properties and
    ''' the load and save loops can use them without null checks unless a setter stores Nothing.
    ''' </summary>
    Private m_ProfileKW(2) As AirCompressorProfile
    Private m_ProfileACFM(2) As AirCompressorProfile

    Event ModeNameChanged As EventHandler
    Event HasWeekdayOpsChanged As EventHandler
    Event DaysPerWeekChanged As EventHandler
    Event WeeksPerYearChanged As EventHandler
    Event BaselineNotesChanged As EventHandler
    Event ProposedNotesChanged As EventHandler
    Event AirflowIncreaseChanged As EventHandler
    Event AverageFlowChanged As EventHandler
    Event PeakFlowChanged As EventHandler
    Event HoursPerDayChanged As EventHandler
    Event ProfileKWChanged As EventHandler
    Event ProfileACFMChanged As EventHandler

    ''' <summary>
    ''' Only the profile slots and the string, flag and schedule fields are set here;
    ''' AirflowIncrease, AverageFlow, PeakFlow and HoursPerDay keep their type default of 0.
    ''' </summary>
    Public Sub New()
        m_ProfileKW(0) = New AirCompressorProfile
        m_ProfileKW(1) = New AirCompressorProfile
        m_ProfileKW(2) = New AirCompressorProfile

        m_ProfileACFM(0) = New AirCompressorProfile
        m_ProfileACFM(1) = New AirCompressorProfile
        m_ProfileACFM(2) = New AirCompressorProfile

        m_ModeName = ""
        m_HasWeekdayOps = False
        m_DaysPerWeek = 0
        m_WeeksPerYear = 0
        m_BaselineNotes = ""
        m_ProposedNotes = ""
    End Sub

    Public Property ModeName() As String
        Get
            Return m_ModeName
        End Get
        Set(ByVal Value As String)
            m_ModeName = Value
            RaiseEvent ModeNameChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property HasWeekdayOps() As Boolean
        Get
            Return m_HasWeekdayOps
        End Get
        Set(ByVal Value As Boolean)
            m_HasWeekdayOps = Value
            RaiseEvent HasWeekdayOpsChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property DaysPerWeek() As Integer
        Get
            Return m_DaysPerWeek
        End Get
        Set(ByVal Value As Integer)
            m_DaysPerWeek = Value
            RaiseEvent DaysPerWeekChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property WeeksPerYear() As Integer
        Get
            Return m_WeeksPerYear
        End Get
        Set(ByVal Value As Integer)
            m_WeeksPerYear = Value
            RaiseEvent WeeksPerYearChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property BaselineNotes() As String
        Get
            Return m_BaselineNotes
        End Get
        Set(ByVal Value As String)
            m_BaselineNotes = Value
            RaiseEvent BaselineNotesChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property ProposedNotes() As String
        Get
            Return m_ProposedNotes
        End Get
        Set(ByVal Value As String)
            m_ProposedNotes = Value
            RaiseEvent ProposedNotesChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property AirflowIncrease() As Integer
        Get
            Return m_AirflowIncrease
        End Get
        Set(ByVal Value As Integer)
            m_AirflowIncrease = Value
            RaiseEvent AirflowIncreaseChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property AverageFlow() As Double
        Get
            Return m_AverageFlow
        End Get
        Set(ByVal Value As Double)
            m_AverageFlow = Value
            RaiseEvent AverageFlowChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property PeakFlow() As Double
        Get
            Return m_PeakFlow
        End Get
        Set(ByVal Value As Double)
            m_PeakFlow = Value
            RaiseEvent PeakFlowChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Property HoursPerDay() As Integer
        Get
            Return m_HoursPerDay
        End Get
        Set(ByVal Value As Integer)
            m_HoursPerDay = Value
            RaiseEvent HoursPerDayChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' As the default property, dayType(1) returns the kW profile in slot 1. Any idx outside 0 to 2
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Default Public Property ProfileKW(ByVal idx As Integer) As AirCompressorProfile
        Get
            Return m_ProfileKW(idx)
        End Get
        Set(ByVal Value As AirCompressorProfile)
            m_ProfileKW(idx) = Value
            RaiseEvent ProfileKWChanged(Me, New System.EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Read-only path to the same kW slots as ProfileKW.
    ''' </summary>
    Public ReadOnly Property KWProfile(ByVal idx As Integer) As AirCompressorProfile
        Get
            Return m_ProfileKW(idx)
        End Get
    End Property

    ''' <summary>
    ''' Adds hour hr from all three kW profiles, so hr must be 0 to 23; with values 10, 5 and 0 the
    ''' result is 15.
    ''' </summary>
    Public ReadOnly Property HourlyKW(ByVal hr As Integer) As Double
        Get
            Return m_ProfileKW(0).HourlyValue(hr) + m_ProfileKW(1).HourlyValue(hr) + m_ProfileKW(2).HourlyValue(hr)
        End Get
    End Property

    Public Property ProfileACFM(ByVal idx As Integer) As AirCompressorProfile
        Get
            Return m_ProfileACFM(idx)
        End Get
        Set(ByVal Value As AirCompressorProfile)
            m_ProfileACFM(idx) = Value
            RaiseEvent ProfileACFMChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Same three-way sum as HourlyKW, taken over the ACFM profiles.
    ''' </summary>
    Public ReadOnly Property HourlyACFM(ByVal hr As Integer) As Double
        Get
            Return m_ProfileACFM(0).HourlyValue(hr) + m_ProfileACFM(1).HourlyValue(hr) + m_ProfileACFM(2).HourlyValue(hr)
        End Get
    End Property


    Public Sub LoadFromDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, ByVal Units As AirCompressorMeasure.ProfileUnits, ByRef Conn As Connection)
        Dim strSQL As String
        Dim rs As Recordset

        ' LineItem is Index + 1 for existing rows and Index + 11 otherwise, so Index 0 maps to row
        ' 1 or row 11 and the two groups share one table without clashing while Index stays below
        ' 10.
        strSQL = "SELECT * FROM AirCompressorDayType WHERE ID=" & ID & " AND LineItem=" & Index + IIf(Existing, 1, 11)
        rs = Conn.Execute(strSQL)
        ' If no row matches, the recordset overload changes nothing and the object keeps its
        ' current values.
        LoadFromDB(Units, rs)
        rs.Close()
        rs = Nothing
    End Sub

    Public Sub LoadFromDB(ByVal Units As AirCompressorMeasure.ProfileUnits, ByRef rs As Recordset)
        Dim s As String
        Dim i As Integer
        Dim j As Integer
        Dim Prof As AirCompressorProfile

        If Not rs.EOF Then
            m_ModeName = SafeCStr(rs.Fields("ModeName"))
            ' The column is read as an integer and implicitly converted to Boolean under Option
            ' Strict Off, so any nonzero value becomes True.
            m_HasWeekdayOps = SafeCInt(rs.Fields("HasWeekdayOps"))
            m_DaysPerWeek = SafeCInt(rs.Fields("DaysPerWeek"))
            m_WeeksPerYear = SafeCInt(rs.Fields("WeeksPerYear"))
            m_BaselineNotes = SafeCStr(rs.Fields("BaselineNotes"))
            m_ProposedNotes = SafeCStr(rs.Fields("ProposedNotes"))
            m_AirflowIncrease = SafeCInt(rs.Fields("AirflowIncrease"))
            m_HoursPerDay = SafeCInt(rs.Fields("HoursPerDay"))
            m_AverageFlow = SafeCDbl(rs.Fields("AverageFlow"))
            m_PeakFlow = SafeCDbl(rs.Fields("PeakFlow"))

            For i = 0 To 2
                ' Only the ACFM unit selects the ACFM set; any other Units value loads into the kW
                ' profiles. Prof refers to the stored profile, so writing through it updates this
                ' object. Each write raises the profile's HourlyValueChanged event.
                Prof = IIf(Units <> AirCompressorMeasure.ProfileUnits.ACFM, m_ProfileKW(i), m_ProfileACFM(i))
                For j = 0 To 23
                    ' Columns are named Profile0_0 through Profile2_23, which is 72 columns
                    ' covering three profiles of 24 hours.
                    s = "Profile" & i & "_" & j
                    Prof.HourlyValue(j) = SafeCDbl(rs.Fields(s))
                Next j
            Next i
        End If
    End Sub

    Public Sub SaveToDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, ByVal Units As AirCompressorMeasure.ProfileUnits, ByRef Conn As Connection)
        Dim strSQL As String
        Dim rs As Recordset = New Recordset

        ' Builds the same ID and LineItem key as LoadFromDB, so a save and a later load address
        ' the same row.
        strSQL = "SELECT * FROM AirCompressorDayType WHERE ID=" & ID & " AND LineItem=" & Index + IIf(Existing, 1, 11)
        ' A dynamic cursor with optimistic locking lets the recordset add a row or edit the
        ' current one.
        rs.Open(strSQL, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' When no row exists, AddNew creates one and sets its key columns. The new record becomes
        ' current, so the recordset overload's EOF check passes and the data fields are filled.
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = ID
            rs.Fields("LineItem").Value = Index + IIf(Existing, 1, 11)
        End If
        SaveToDB(Units, rs)

        ' Commits either the new row or the edits to the existing one.
        rs.Update()

        rs.Close()
        rs = Nothing
    End Sub

    Public Sub SaveToDB(ByVal Units As AirCompressorMeasure.ProfileUnits, ByRef rs As Recordset)
        Dim s As String
        Dim i As Integer
        Dim j As Integer
        Dim Prof As AirCompressorProfile

        ' On an empty recordset nothing is written.
        If Not rs.EOF Then
            rs.Fields("ModeName").Value = m_ModeName
            rs.Fields("HasWeekdayOps").Value = m_HasWeekdayOps
            rs.Fields("DaysPerWeek").Value = m_DaysPerWeek
            rs.Fields("WeeksPerYear").Value = m_WeeksPerYear
            rs.Fields("BaselineNotes").Value = m_BaselineNotes
            rs.Fields("ProposedNotes").Value = m_ProposedNotes
            rs.Fields("AirflowIncrease").Value = m_AirflowIncrease
            rs.Fields("HoursPerDay").Value = m_HoursPerDay
            rs.Fields("AverageFlow").Value = m_AverageFlow
            rs.Fields("PeakFlow").Value = m_PeakFlow

            For i = 0 To 2
                ' Writes only the set chosen by Units. The other set is not stored in the row and
                ' keeps whatever the row already held.
                Prof = IIf(Units <> AirCompressorMeasure.ProfileUnits.ACFM, m_ProfileKW(i), m_ProfileACFM(i))
                For j = 0 To 23
                    s = "Profile" & i & "_" & j
                    rs.Fields(s).Value = Prof.HourlyValue(j)
                Next j
            Next i
        End If
    End Sub

End Class

<Serializable()> Public Class AirCompressorProfile
    ''' <summary>
    ''' Holds 24 hourly slots, indexes 0 to 23.
    ''' </summary>
    Private m_HourlyValue(23) As Double

    Event HourlyValueChanged As EventHandler

    ''' <summary>
    ''' Every write raises HourlyValueChanged, including each of the 24 writes a database load
    ''' makes.
    ''' </summary>
    Default Public Property HourlyValue(ByVal idx As Integer) As Double
        Get
            Return m_HourlyValue(idx)
        End Get
        Set(ByVal Value As Double)
            m_HourlyValue(idx) = Value
            RaiseEvent HourlyValueChanged(Me, New System.EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Alias that goes through HourlyValue, so writes still raise the change event.
    ''' </summary>
    Public Property HourlyACFM(ByVal idx As Integer) As Double
        Get
            Return HourlyValue(idx)
        End Get
        Set(ByVal Value As Double)
            HourlyValue(idx) = Value
        End Set
    End Property
    ''' <summary>
    ''' A second alias that also goes through HourlyValue.
    ''' </summary>
    Public Property Item(ByVal idx As Integer) As Double
        Get
            Return HourlyValue(idx)
        End Get
        Set(ByVal Value As Double)
            HourlyValue(idx) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the internal array itself rather than a copy. Writes made through it change the
    ''' profile without raising HourlyValueChanged.
    ''' </summary>
    Public ReadOnly Property HourlyArray() As Double()
        Get
            Return m_HourlyValue
        End Get
    End Property
End Class
