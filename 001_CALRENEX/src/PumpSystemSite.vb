Option Strict Off
Option Explicit On
''' <summary>
''' Site and fluid data of a pump-system measure, stored in the PumpSystemMeasure row. City is the
''' 1-based position in the weather-zone list; pressures are psig, heads feet, flow gpm.
''' </summary>
<Serializable()> Public Class PumpSystemSite

    ''' <summary>
    ''' Stored as an integer in the PumpSystemType column, so renumbering changes what saved rows
    ''' mean. New sites default to CENTRIFUGAL.
    ''' </summary>
    Public Enum PumpingSystemTypes
        CENTRIFUGAL = 0
        POSITIVE_DISPLACEMENT = 1
    End Enum

    ''' <summary>
    ''' Defaults for a new site: specific gravity 1, one pump, and City 0, which matches no 1-based
    ''' position in the list.
    ''' </summary>
    Dim m_Name As String = ""
    Dim m_FluidType As String = ""
    Dim m_FluidTemp As Double = 0
    Dim m_FluidSpecificGravity As Double = 1
    Dim m_Flow As Double = 0
    Dim m_SupplyPressure As Double = 0
    Dim m_TotalDevelopedHead As Double = 0
    Dim m_StaticHead As Double = 0
    Dim m_NumPumps As Integer = 1
    Dim m_City As Integer = 0
    Dim m_PumpSystemType As PumpingSystemTypes = PumpingSystemTypes.CENTRIFUGAL

    ''' <summary>
    ''' NumPumps, City and PumpSystemType have no change event, so only the properties listed here
    ''' notify.
    ''' </summary>
    Public Event NameChanged As EventHandler
    Public Event FluidTypeChanged As EventHandler
    Public Event FluidTempChanged As EventHandler
    Public Event FluidSpecificGravityChanged As EventHandler
    Public Event FlowChanged As EventHandler
    Public Event SupplyPressureChanged As EventHandler
    Public Event TotalDevelopedHeadChanged As EventHandler
    Public Event StaticHeadChanged As EventHandler

    ''' <summary>
    ''' Persisted in the SiteName column.
    ''' </summary>
    Public Property Name() As String
        Get
            Name = m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
            RaiseEvent NameChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property FluidType() As String
        Get
            FluidType = m_FluidType
        End Get
        Set(ByVal Value As String)
            m_FluidType = Value
            RaiseEvent FluidTypeChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property FluidTemp() As Double
        Get
            FluidTemp = m_FluidTemp
        End Get
        Set(ByVal Value As Double)
            m_FluidTemp = Value
            RaiseEvent FluidTempChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property FluidSpecificGravity() As Double
        Get
            FluidSpecificGravity = m_FluidSpecificGravity
        End Get
        Set(ByVal Value As Double)
            m_FluidSpecificGravity = Value
            RaiseEvent FluidSpecificGravityChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Persisted in the SiteFlow column, not a column named Flow.
    ''' </summary>
    Public Property Flow() As Double
        Get
            Flow = m_Flow
        End Get
        Set(ByVal Value As Double)
            m_Flow = Value
            RaiseEvent FlowChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property SupplyPressure() As Double
        Get
            SupplyPressure = m_SupplyPressure
        End Get
        Set(ByVal Value As Double)
            m_SupplyPressure = Value
            RaiseEvent SupplyPressureChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property TotalDevelopedHead() As Double
        Get
            TotalDevelopedHead = m_TotalDevelopedHead
        End Get
        Set(ByVal Value As Double)
            m_TotalDevelopedHead = Value
            RaiseEvent TotalDevelopedHeadChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property StaticHead() As Double
        Get
            StaticHead = m_StaticHead
        End Get
        Set(ByVal Value As Double)
            m_StaticHead = Value
            RaiseEvent StaticHeadChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property NumPumps() As Integer
        Get
            NumPumps = m_NumPumps
        End Get
        Set(ByVal Value As Integer)
            m_NumPumps = Value
        End Set
    End Property

    Public Property City() As Integer
        Get
            City = m_City
        End Get
        Set(ByVal Value As Integer)
            m_City = Value
        End Set
    End Property

    Public Property PumpSystemType() As PumpingSystemTypes
        Get
            PumpSystemType = m_PumpSystemType
        End Get
        Set(ByVal Value As PumpingSystemTypes)
            m_PumpSystemType = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the current PumpSystemMeasure record; at EOF the values stay.
    ''' </summary>
    Public Sub LoadFromDB(ByRef rs As ADODB.Recordset)
        ' At EOF nothing is read. Fields are assigned directly, so loading raises none of the
        ' Changed events.
        If rs.EOF = False Then
            m_Name = Utils.SafeCStr(rs.Fields("SiteName"))
            m_FluidType = Utils.SafeCStr(rs.Fields("FluidType"))
            m_FluidTemp = Utils.SafeCDbl(rs.Fields("FluidTemp"))
            m_FluidSpecificGravity = Utils.SafeCDbl(rs.Fields("FluidSpecificGravity"))
            m_Flow = Utils.SafeCDbl(rs.Fields("SiteFlow"))
            m_SupplyPressure = Utils.SafeCDbl(rs.Fields("SupplyPressure"))
            m_TotalDevelopedHead = Utils.SafeCDbl(rs.Fields("TotalDevelopedHead"))
            m_StaticHead = Utils.SafeCDbl(rs.Fields("StaticHead"))
            ' Read through SafeCInt into an integer field; the stored value is used as is.
            m_NumPumps = Utils.SafeCInt(rs.Fields("NumPumps"))
            m_City = Utils.SafeCInt(rs.Fields("City"))
            ' Option Strict Off lets the stored integer go into the enum unchecked.
            m_PumpSystemType = Utils.SafeCInt(rs.Fields("PumpSystemType"))
        End If
    End Sub

    ''' <summary>
    ''' Writes the current record only; the caller issues Update.
    ''' </summary>
    Public Sub SaveToDB(ByRef rs As ADODB.Recordset)
        ' At EOF nothing is written. The caller must be on a record, either an existing one or one
        ' created by AddNew, before calling this.
        If rs.EOF = False Then
            rs.Fields("SiteName").Value = m_Name
            rs.Fields("FluidType").Value = m_FluidType
            rs.Fields("FluidTemp").Value = m_FluidTemp
            rs.Fields("FluidSpecificGravity").Value = m_FluidSpecificGravity
            ' Writes to SiteFlow, the same column that LoadFromDB reads back into m_Flow.
            rs.Fields("SiteFlow").Value = m_Flow
            rs.Fields("SupplyPressure").Value = m_SupplyPressure
            rs.Fields("TotalDevelopedHead").Value = m_TotalDevelopedHead
            rs.Fields("StaticHead").Value = m_StaticHead
            rs.Fields("NumPumps").Value = m_NumPumps
            rs.Fields("City").Value = m_City
            ' Written as the enum's integer value.
            rs.Fields("PumpSystemType").Value = m_PumpSystemType
        End If
    End Sub
End Class
