' Holds a flow controller's new upstream and downstream pressures and its existing upstream and
' downstream volume split. Every setter raises an event for each property value it touches. A
' pressure of -1 means "not changed", and the Boolean *Changed properties are read from that sign.
' The pressure setters take effect only once that flag is on, and they clamp values to zero or
' above. Each volume setter recomputes the other volume as 100 minus the new value, floored at 0.
' LoadFromDB and SaveToDB copy the four fields from or to the current record.
Option Strict On
Option Explicit On

Imports ADODB

<Serializable()> _
Public Class AirCompressorFlowController

  Private m_NewUpstreamPressure As Double
  Private m_NewDownstreamPressure As Double
  Private m_ExistingDownstreamVolume As Double
  Private m_ExistingUpstreamVolume As Double

  Public Event UpstreamPressureChangedChanged As EventHandler
  ''' <summary>
  ''' Turning the flag on moves a -1 to 0 but keeps an existing value: 35 stays 35. Turning it off
  ''' stores -1.
  ''' </summary>
  Public Property UpstreamPressureChanged() As Boolean
    Get
      Return m_NewUpstreamPressure >= 0
    End Get
    Set(ByVal Value As Boolean)
      If Not Value Then
        m_NewUpstreamPressure = -1
      ElseIf m_NewUpstreamPressure < 0 Then
        m_NewUpstreamPressure = 0
      End If
      RaiseEvent UpstreamPressureChangedChanged(Me, New EventArgs)
      ' The pressure value may have changed with the flag, so listeners on it are notified too.
      RaiseEvent NewUpstreamPressureChanged(Me, New EventArgs)
    End Set
  End Property
  Public Event NewUpstreamPressureChanged As EventHandler
  Public Property NewUpstreamPressure() As Double
    Get
      Return m_NewUpstreamPressure
    End Get
    Set(ByVal Value As Double)
      ' While the flag is off the assignment is ignored, but the event still fires. Flag off,
      ' setting 50 leaves -1; flag on, setting -5 stores 0.
      If m_NewUpstreamPressure >= 0 Then
        m_NewUpstreamPressure = Math.Max(0, Value)
      End If
      RaiseEvent NewUpstreamPressureChanged(Me, New EventArgs)
    End Set
  End Property

  Public Event DownstreamPressureChangedChanged As EventHandler
  Public Property DownstreamPressureChanged() As Boolean
    Get
      Return m_NewDownstreamPressure >= 0
    End Get
    Set(ByVal Value As Boolean)
      If Not Value Then
        m_NewDownstreamPressure = -1
      ElseIf m_NewDownstreamPressure < 0 Then
        m_NewDownstreamPressure = 0
      End If
      RaiseEvent DownstreamPressureChangedChanged(Me, New EventArgs)
      RaiseEvent NewDownstreamPressureChanged(Me, New EventArgs)
    End Set
  End Property
  Public Event NewDownstreamPressureChanged As EventHandler
  Public Property NewDownstreamPressure() As Double
    Get
      Return m_NewDownstreamPressure
    End Get
    Set(ByVal Value As Double)
      If m_NewDownstreamPressure >= 0 Then
        m_NewDownstreamPressure = Math.Max(0, Value)
      End If
      RaiseEvent NewDownstreamPressureChanged(Me, New EventArgs)
    End Set
  End Property

  Public Event ExistingUpstreamVolumeChanged As EventHandler
  Public Property ExistingUpstreamVolume() As Double
    Get
      Return m_ExistingUpstreamVolume
    End Get
    Set(ByVal Value As Double)
      m_ExistingUpstreamVolume = Value
      ' Setting 30 makes the downstream volume 70. Setting 120 makes it 0, so the pair then sums
      ' to 120.
      m_ExistingDownstreamVolume = Math.Max(0, 100 - Value)
      RaiseEvent ExistingUpstreamVolumeChanged(Me, New EventArgs)
      RaiseEvent ExistingDownstreamVolumeChanged(Me, New EventArgs)
    End Set
  End Property
  Public Event ExistingDownstreamVolumeChanged As EventHandler
  Public Property ExistingDownstreamVolume() As Double
    Get
      Return m_ExistingDownstreamVolume
    End Get
    Set(ByVal Value As Double)
      m_ExistingDownstreamVolume = Value
      ' This mirrors the upstream setter: 40 downstream gives 60 upstream.
      m_ExistingUpstreamVolume = Math.Max(0, 100 - Value)
      RaiseEvent ExistingDownstreamVolumeChanged(Me, New EventArgs)
      RaiseEvent ExistingUpstreamVolumeChanged(Me, New EventArgs)
    End Set
  End Property

  Public Sub LoadFromDB(ByRef rs As Recordset)

    If Not rs.EOF Then
      ' Loaded values go straight into the fields, with no clamping and no events. A stored -1
      ' pressure therefore reads back as "not changed".
      m_NewUpstreamPressure = SafeCDbl(rs.Fields("FCPressureUp"))
      m_NewDownstreamPressure = SafeCDbl(rs.Fields("FCPressureDown"))
      m_ExistingDownstreamVolume = SafeCDbl(rs.Fields("FCVolumeDown"))
      m_ExistingUpstreamVolume = SafeCDbl(rs.Fields("FCVolumeUp"))
    End If

  End Sub

  Public Sub SaveToDB(ByRef rs As Recordset)
    If Not rs.EOF Then
      ' Writes the raw fields, including -1 markers. At EOF nothing is written.
      rs.Fields("FCPressureUp").Value = m_NewUpstreamPressure
      rs.Fields("FCPressureDown").Value = m_NewDownstreamPressure
      rs.Fields("FCVolumeDown").Value = m_ExistingDownstreamVolume
      rs.Fields("FCVolumeUp").Value = m_ExistingUpstreamVolume
    End If
  End Sub


End Class
