' Holds a storage upgrade's total added volume and its upstream and downstream percentages, each
' with its own change event. The values are read from and written to three recordset fields.
' Unlike the flow controller's volume pair, these percentages are independent: no setter changes
' the other, and nothing clamps them or keeps their sum at 100.
Option Strict On
Option Explicit On

Imports ADODB

<Serializable()> _
Public Class AirCompressorStorageUpgrade

  Private m_TotalAddedVolume As Double
  Private m_UpstreamPercentage As Double
  Private m_DownstreamPercentage As Double

  Public Event TotalAddedVolumeChanged As EventHandler
  Public Property TotalAddedVolume() As Double
    Get
      Return m_TotalAddedVolume
    End Get
    Set(ByVal Value As Double)
      m_TotalAddedVolume = Value
      RaiseEvent TotalAddedVolumeChanged(Me, New EventArgs)
    End Set
  End Property

  Public Event UpstreamPercentageChanged As EventHandler
  Public Property UpstreamPercentage() As Double
    Get
      Return m_UpstreamPercentage
    End Get
    Set(ByVal Value As Double)
      m_UpstreamPercentage = Value
      RaiseEvent UpstreamPercentageChanged(Me, New EventArgs)
    End Set
  End Property

  Public Event DownstreamPercentageChanged As EventHandler
  Public Property DownstreamPercentage() As Double
    Get
      Return m_DownstreamPercentage
    End Get
    Set(ByVal Value As Double)
      m_DownstreamPercentage = Value
      RaiseEvent DownstreamPercentageChanged(Me, New EventArgs)
    End Set
  End Property

  ''' <summary>
  ''' Reads only the current record. At EOF the fields keep their earlier values. Loading raises no
  ''' events, so listeners are not notified of loaded values.
  ''' </summary>
  Public Sub LoadFromDB(ByRef rs As Recordset)

    If Not rs.EOF Then
      m_TotalAddedVolume = SafeCDbl(rs.Fields("StorageVolume"))
      m_UpstreamPercentage = SafeCDbl(rs.Fields("StorageUp"))
      m_DownstreamPercentage = SafeCDbl(rs.Fields("StorageDown"))
    End If

  End Sub

  ''' <summary>
  ''' Writes the three fields of the current record as they stand. At EOF nothing is written.
  ''' </summary>
  Public Sub SaveToDB(ByRef rs As Recordset)
    If Not rs.EOF Then
      rs.Fields("StorageVolume").Value = m_TotalAddedVolume
      rs.Fields("StorageUp").Value = m_UpstreamPercentage
      rs.Fields("StorageDown").Value = m_DownstreamPercentage
    End If
  End Sub


End Class
