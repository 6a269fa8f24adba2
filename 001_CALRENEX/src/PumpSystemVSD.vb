' Stores three variable-speed-drive settings: full-load efficiency, minimum operating speed, and
' efficiency at that minimum speed. Each raises its own change event when set through its
' property. LoadFromDB and SaveToDB map them to the fixed columns VSDFullLoadEfficiency,
' VSDMinOperatingSpeed and VSDEfficiencyMinSpeed of the current row, and do nothing at EOF.
Option Strict On
Option Explicit On
<Serializable()> Public Class PumpSystemVSD
    Dim m_FullLoadEfficiency As Double
    Dim m_MinOperatingSpeed As Double
    Dim m_EfficiencyMinSpeed As Double

    Public Event FullLoadEfficiencyChanged As EventHandler
    Public Event MinOperatingSpeedChanged As EventHandler
    Public Event EfficiencyMinSpeedChanged As EventHandler

    Public Property FullLoadEfficiency() As Double
        Get
            FullLoadEfficiency = m_FullLoadEfficiency
        End Get
        Set(ByVal Value As Double)
            ' Unlike the motor's Efficiency setter, this stores the value exactly as given, with
            ' no fraction-to-percent scaling. Whether it holds 0.95 or 95 depends entirely on the
            ' caller.
            m_FullLoadEfficiency = Value
            RaiseEvent FullLoadEfficiencyChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property MinOperatingSpeed() As Double
        Get
            MinOperatingSpeed = m_MinOperatingSpeed
        End Get
        Set(ByVal Value As Double)
            m_MinOperatingSpeed = Value
            RaiseEvent MinOperatingSpeedChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property EfficiencyMinSpeed() As Double
        Get
            EfficiencyMinSpeed = m_EfficiencyMinSpeed
        End Get
        Set(ByVal Value As Double)
            m_EfficiencyMinSpeed = Value
            RaiseEvent EfficiencyMinSpeedChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' The fields are written directly, so none of the three change events fire after a load.
    ''' Listeners that display these values must refresh on their own.
    ''' </summary>
    Public Sub LoadFromDB(ByRef rs As ADODB.Recordset)
        If rs.EOF = False Then
            With Me
                .m_FullLoadEfficiency = Utils.SafeCDbl(rs.Fields("VSDFullLoadEfficiency"))
                .m_MinOperatingSpeed = Utils.SafeCDbl(rs.Fields("VSDMinOperatingSpeed"))
                .m_EfficiencyMinSpeed = Utils.SafeCDbl(rs.Fields("VSDEfficiencyMinSpeed"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' This only assigns the three column values; committing the row to the database is left to the
    ''' caller.
    ''' </summary>
    Public Sub SaveToDB(ByRef rs As ADODB.Recordset)
        If rs.EOF = False Then
            rs.Fields("VSDFullLoadEfficiency").Value = m_FullLoadEfficiency
            rs.Fields("VSDMinOperatingSpeed").Value = m_MinOperatingSpeed
            rs.Fields("VSDEfficiencyMinSpeed").Value = m_EfficiencyMinSpeed
        End If
    End Sub
End Class
