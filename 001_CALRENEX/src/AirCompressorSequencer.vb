''' <summary>
''' Holds a sequencer's control type, three integer ordering slots and an optional pressure
''' reduction, raising a change event from each setter, and maps them to Sequencer* columns of the
''' current recordset row. The pressure reduction uses -1 to mean none. HasPressureReduction is
''' derived from that value, and PressureReduction accepts a new amount only while a reduction is
''' enabled.
''' </summary>
<Serializable()>
Public Class AirCompressorSequencer
    '	====================================================================================================
    Public Enum SequencerTypes
        TARGET_PRESSURE = 0
        CASCADE_PRESSURE = 1
    End Enum

    Private m_Type As SequencerTypes = SequencerTypes.TARGET_PRESSURE
    Public Event SequencerTypeChanged As EventHandler
    Public Property SequencerType() As SequencerTypes
        Get
            Return m_Type
        End Get
        Set(ByVal Value As SequencerTypes)
            m_Type = Value
            RaiseEvent SequencerTypeChanged(Me, New System.EventArgs())
        End Set
    End Property


    ''' <summary>
    ''' First, Second and Third default to 1, 2 and 3 and are stored without checks, so duplicate or
    ''' out-of-range numbers are kept as given.
    ''' </summary>
    Private m_First As Integer = 1
    Public Event FirstChanged As EventHandler
    Public Property First() As Integer
        Get
            Return m_First
        End Get
        Set(ByVal Value As Integer)
            m_First = Value
            RaiseEvent FirstChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_Second As Integer = 2
    Public Event SecondChanged As EventHandler
    Public Property Second() As Integer
        Get
            Return m_Second
        End Get
        Set(ByVal Value As Integer)
            m_Second = Value
            RaiseEvent SecondChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_Third As Integer = 3
    Public Event ThirdChanged As EventHandler
    Public Property Third() As Integer
        Get
            Return m_Third
        End Get
        Set(ByVal Value As Integer)
            m_Third = Value
            RaiseEvent ThirdChanged(Me, New System.EventArgs())
        End Set
    End Property


    ''' <summary>
    ''' -1 means no pressure reduction; any value of 0 or more means one is enabled, and the value
    ''' is its amount.
    ''' </summary>
    Private m_PressureReduction As Double = -1
    Public Event HasPressureReductionChanged As EventHandler
    Public Event PressureReductionChanged As EventHandler
    Public Property HasPressureReduction() As Boolean
        Get
            Return m_PressureReduction >= 0
        End Get
        Set(ByVal Value As Boolean)
            ' Disabling resets to -1; enabling keeps an existing non-negative amount and only
            ' turns -1 into 0. Both events fire even when nothing changed, so listeners on the
            ' amount also refresh.
            If Not Value Then
                m_PressureReduction = -1
            ElseIf m_PressureReduction < 0 Then
                m_PressureReduction = 0
            End If
            RaiseEvent HasPressureReductionChanged(Me, New System.EventArgs())
            RaiseEvent PressureReductionChanged(Me, New System.EventArgs())
        End Set
    End Property
    Public Property PressureReduction() As Double
        Get
            Return m_PressureReduction
        End Get
        Set(ByVal Value As Double)
            ' While disabled the new value is ignored, though the event still fires; while
            ' enabled, negatives clamp to 0, so -5 becomes 0 and 12 stays 12.
            If m_PressureReduction >= 0 Then
                m_PressureReduction = Math.Max(0, Value)
            End If
            RaiseEvent PressureReductionChanged(Me, New System.EventArgs())
        End Set
    End Property
    '	====================================================================================================
    Public Sub LoadFromDB(ByRef rs As ADODB.Recordset)
        If Not rs.EOF Then
            m_Type = SafeCInt(rs.Fields("SequencerType"))
            m_First = SafeCInt(rs.Fields("SequencerFirst"))
            m_Second = SafeCInt(rs.Fields("SequencerSecond"))
            m_Third = SafeCInt(rs.Fields("SequencerThird"))
            ' A stored negative value loads as disabled; fields are set directly, so no change
            ' events are raised.
            m_PressureReduction = SafeCDbl(rs.Fields("SequencerPressureDrop"))
        End If
    End Sub
    '	====================================================================================================
    Public Sub SaveToDB(ByRef rs As ADODB.Recordset)
        If Not rs.EOF Then
            rs.Fields("SequencerType").Value = m_Type
            rs.Fields("SequencerFirst").Value = m_First
            rs.Fields("SequencerSecond").Value = m_Second
            rs.Fields("SequencerThird").Value = m_Third
            ' A disabled reduction is saved as -1, which LoadFromDB reads back as disabled.
            rs.Fields("SequencerPressureDrop").Value = m_PressureReduction
        End If
    End Sub

End Class
