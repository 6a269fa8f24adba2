Option Strict Off
Option Explicit On
Imports ADODB
''' <summary>
''' One operating mode of a pump system, stored as a row of PumpSystemOperMode keyed by ID and
''' LineItem (Index + 1 for baseline modes, Index + 11 otherwise). Profile holds twelve monthly
''' values (January = 0), in the measure's operating units.
''' </summary>
<Serializable()> Public Class PumpSystemOperMode
    Dim m_ModeName As String = ""
    Dim m_IsOnPeak As Boolean = False
    Dim m_AvgFlowRate As Double = 0
    ''' <summary>
    ''' Whole hours only; LoadFromDB reads the column through SafeCInt.
    ''' </summary>
    Dim m_HoursPerYear As Integer = 0
    Dim m_GallonsPerYear As Double = 0
    ''' <summary>
    ''' Twelve elements, indices 0 to 11.
    ''' </summary>
    Dim m_Profile(11) As Integer

    ''' <summary>
    ''' GallonsPerYear and Profile raise no event, and LoadFromDB sets the fields directly, so
    ''' loading raises none of these.
    ''' </summary>
    Public Event ModeNameChanged As EventHandler
    Public Event IsOnPeakChanged As EventHandler
    Public Event AvgFlowRateChanged As EventHandler
    Public Event HoursPerYearChanged As EventHandler

    Public Property ModeName() As String
        Get
            ModeName = m_ModeName
        End Get
        Set(ByVal Value As String)
            m_ModeName = Value
            RaiseEvent ModeNameChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property IsOnPeak() As Boolean
        Get
            IsOnPeak = m_IsOnPeak
        End Get
        Set(ByVal Value As Boolean)
            m_IsOnPeak = Value
            RaiseEvent IsOnPeakChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property AvgFlowRate() As Double
        Get
            AvgFlowRate = m_AvgFlowRate
        End Get
        Set(ByVal Value As Double)
            m_AvgFlowRate = Value
            RaiseEvent AvgFlowRateChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property HoursPerYear() As Integer
        Get
            HoursPerYear = m_HoursPerYear
        End Get
        Set(ByVal Value As Integer)
            m_HoursPerYear = Value
            RaiseEvent HoursPerYearChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Set by the operating-mode page as flow (gpm) * hours * 60.
    ''' </summary>
    Public Property GallonsPerYear() As Double
        Get
            GallonsPerYear = m_GallonsPerYear
        End Get
        Set(ByVal Value As Double)
            ' Stored as given, not recomputed when AvgFlowRate or HoursPerYear change. Example:
            ' 100 gpm over 2000 h gives 100 * 2000 * 60 = 12,000,000.
            m_GallonsPerYear = Value
        End Set
    End Property

    Public Property Profile(ByVal idx As Integer) As Integer
        Get
            ' idx goes straight to the array, so any value outside 0 to 11 throws
            ' IndexOutOfRangeException.
            Profile = m_Profile(idx)
        End Get
        Set(ByVal Value As Integer)
            m_Profile(idx) = Value
        End Set
    End Property

    ''' <summary>
    ''' At no matching row every field keeps its value. Units is the measure's unit setting; the
    ''' profile is stored as entered in that unit.
    ''' </summary>
    Public Sub LoadFromDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                          ByVal Units As PumpSystemMeasure.OperatingUnits, ByRef Conn As ADODB.Connection)
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        Dim i As Integer
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM PumpSystemOperMode WHERE ID=? AND LineItem=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        ' Example: Index 0 maps to LineItem 1 for a baseline mode and 11 for the other set;
        ' SaveToDB must compute the same key.
        cmd.Parameters.Append(cmd.CreateParameter("LineItem", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Index + IIf(Existing, 1, 11)))
        rs = cmd.Execute()
        If Not rs.EOF Then
            m_ModeName = Utils.SafeCStr(rs.Fields("ModeName"))
            ' The column is read as a number, and any nonzero value counts as on-peak.
            m_IsOnPeak = (Utils.SafeCInt(rs.Fields("IsOnPeak")) <> 0)
            m_AvgFlowRate = Utils.SafeCDbl(rs.Fields("AvgFlowRate"))
            m_HoursPerYear = Utils.SafeCInt(rs.Fields("HoursPerYear"))
            m_GallonsPerYear = Utils.SafeCDbl(rs.Fields("GallonsPerYear"))
            For i = 0 To 11
                ' Reads columns Profile0 to Profile11 into months 0 to 11.
                m_Profile(i) = Utils.SafeCInt(rs.Fields("Profile" & i))
            Next i
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Updates the row for ID and LineItem, or inserts it when it is missing.
    ''' </summary>
    Public Sub SaveToDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                        ByVal Units As PumpSystemMeasure.OperatingUnits, ByRef Conn As ADODB.Connection)
        Dim cmd As New ADODB.Command
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM PumpSystemOperMode WHERE ID=? AND LineItem=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        cmd.Parameters.Append(cmd.CreateParameter("LineItem", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Index + IIf(Existing, 1, 11)))
        ' An updatable cursor with pessimistic locking, needed for the edit or insert below.
        rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            ' AddNew positions on the new record, so the writes that follow fill it.
            rs.AddNew()
            rs.Fields("ID").Value = ID
            rs.Fields("LineItem").Value = Index + IIf(Existing, 1, 11)
        End If
        rs.Fields("ModeName").Value = m_ModeName
        rs.Fields("IsOnPeak").Value = m_IsOnPeak
        rs.Fields("AvgFlowRate").Value = m_AvgFlowRate
        rs.Fields("HoursPerYear").Value = m_HoursPerYear
        rs.Fields("GallonsPerYear").Value = m_GallonsPerYear
        For i = 0 To 11
            ' Month i goes to column "Profile" & i, matching the column names LoadFromDB reads.
            rs.Fields("Profile" & i).Value = m_Profile(i)
        Next i
        ' Commits all fields and all twelve months at once.
        rs.Update()
        rs.Close()
        rs = Nothing
    End Sub
End Class
