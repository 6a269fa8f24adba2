' Builds a grid with one row per compressor: an index, a display name, a units label and 24 hourly
' values. Each hourly value is copied from a profile taken from an AirCompressorMeasure and day
' type. The constructor keeps each row's source profile in m_CurProf. OnColumnChanged then uses
' the row's Index cell to write hourly edits back to that profile. The parameterless constructor
' only builds the columns; with no day type, edits on that table are not forwarded.
Imports System.Data

Public Class ACProfileTable
  Inherits DataTable

  Private m_MeasureInfo As AirCompressorMeasure
  Private m_DayType As AirCompressorDayType
  ''' <summary>
  ''' Source profile for each compressor index. The constructor fills it and OnColumnChanged writes
  ''' to it.
  ''' </summary>
  Private m_CurProf(2) As AirCompressorProfile
  ''' <summary>
  ''' Selects the row names: existing compressors through the measure's indexer, or
  ''' ProposedCompressors with a stand-by suffix.
  ''' </summary>
  Private m_Existing As Boolean

  Public Sub New()
    MyBase.New()
    m_MeasureInfo = Nothing
    m_DayType = Nothing
    m_Existing = True
    SetupSchema()
  End Sub

  Public Sub New(ByRef MeasureInfo As AirCompressorMeasure, ByRef DayType As AirCompressorDayType, ByVal bExisting As Boolean, Optional ByVal OtherUnits As Boolean = False)
    MyBase.New()
    Dim Formatter As AirCompressorFormatter
    m_MeasureInfo = MeasureInfo
    m_DayType = DayType
    m_Existing = bExisting
    Formatter = New AirCompressorFormatter
    SetupSchema()
    Clear()
    BeginLoadData()
    For I As Integer = 0 To m_MeasureInfo.Site.NumCompressors - 1
      Dim r As DataRow
      r = NewRow
      r.Item(0) = I
      If m_Existing Then
        r.Item(1) = m_MeasureInfo(I).CompressorID
      Else
        r.Item(1) = m_MeasureInfo.ProposedCompressors(I).CompressorID
        If m_MeasureInfo.ProposedCompressors(I).OperatingMode = AirCompressor.OperatingModes.STAND_BY Then
          r.Item(1) = r.Item(1) & " - Remove/Stand By"
        End If
      End If
      ' OtherUnits shows the alternate profile. With measure units KW_COMPRESSOR, the row gets the
      ' "ACFM" label and ProfileACFM. With measure units ACFM, it gets "KW - Package" and the day
      ' type's indexer.
      If OtherUnits Then
        If m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM Then
          r.Item(2) = Formatter.Format("Enum", AirCompressorMeasure.ProfileUnits.ACFM, Nothing)
          m_CurProf(I) = m_DayType.ProfileACFM(I)
        Else
          r.Item(2) = Formatter.Format("Enum", AirCompressorMeasure.ProfileUnits.KW, Nothing)
          m_CurProf(I) = m_DayType(I)
        End If
      Else
        r.Item(2) = Formatter.Format("Enum", m_MeasureInfo.Units, Nothing)
        If m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM Then
          m_CurProf(I) = m_DayType(I)
        Else
          m_CurProf(I) = m_DayType.ProfileACFM(I)
        End If
      End If
      ' Column 3 + J holds hour J, so hours 0 to 23 fill columns 3 to 26.
      For J As Integer = 0 To 23
        r.Item(3 + J) = m_CurProf(I).Item(J)
      Next
      Rows.Add(r)
    Next
    EndLoadData()
  End Sub

  Private Sub SetupSchema()
    Dim TimeVal As Date
    TableName = "ACProfile"
    Columns.Clear()
    Columns.Add("Index", GetType(Integer))
    Columns.Add("Compressor", GetType(String))
    Columns.Add("Units", GetType(String))
    ' The fixed date only drives the header text: "12:00 AM", "1:00 AM" and so on up to "11:00
    ' PM".
    TimeVal = CDate("01/01/2000 0:00")
    For I As Integer = 0 To 23
      Columns.Add(Format(TimeVal, "h:mm tt"), GetType(Double))
      TimeVal = TimeVal.AddHours(1)
    Next
  End Sub

  Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
    Dim Index As Integer
    ' Ordinals 0 to 2 are Index, Compressor and Units, so only hourly cells pass. The base
    ' handler, and with it the ColumnChanged event, runs only in that case.
    If Not m_DayType Is Nothing And e.Column.Ordinal > 2 Then
      Index = CInt(e.Row.Item(0))
      ' A cleared cell is stored as 0 in the profile. The hour is the ordinal minus 3; for
      ' example, column 5 is hour 2.
      m_CurProf(Index).Item(e.Column.Ordinal - 3) = If(IsDBNull(e.ProposedValue), 0, CDbl(e.ProposedValue))
      MyBase.OnColumnChanged(e)
    End If
  End Sub


End Class
