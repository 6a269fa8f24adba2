''' <summary>
''' Keeps three change flags (replacement, operation change, removal) and a new operating mode for
''' one indexed entry, raising a change event from each setter. The three flags are saved as a
''' single integer column, so LoadFromDB and SaveToDB translate between the flags and the codes 1,
''' 2, 3, or 0 for none. Both methods use columns suffixed with the entry's index.
''' </summary>
<Serializable()>
Public Class AirCompressorReplacement
    '	====================================================================================================
    Private m_HasReplacement As Boolean = False
    Public Event HasReplacementChanged As EventHandler
    Public Property HasReplacement() As Boolean
        Get
            Return m_HasReplacement
        End Get
        Set(ByVal Value As Boolean)
            ' Setting one flag does not clear the others, but SaveToDB keeps only one of them,
            ' chosen by its priority order.
            m_HasReplacement = Value
            RaiseEvent HasReplacementChanged(Me, New System.EventArgs())
        End Set
    End Property

    '	====================================================================================================
    Private m_HasOperationChange As Boolean = False
    Public Event HasOperationChangeChanged As EventHandler
    Public Property HasOperationChange() As Boolean
        Get
            Return m_HasOperationChange
        End Get
        Set(ByVal Value As Boolean)
            m_HasOperationChange = Value
            RaiseEvent HasOperationChangeChanged(Me, New System.EventArgs())
        End Set
    End Property

    '	====================================================================================================
    Private m_IsRemoving As Boolean = False
    Public Event IsRemovingChanged As EventHandler
    Public Property IsRemoving() As Boolean
        Get
            Return m_IsRemoving
        End Get
        Set(ByVal Value As Boolean)
            m_IsRemoving = Value
            RaiseEvent IsRemovingChanged(Me, New System.EventArgs())
        End Set
    End Property

    '	====================================================================================================
    Private m_OperatingMode As AirCompressor.OperatingModes = AirCompressor.OperatingModes.TRIM_VARIABLE
    Public Event OperatingModeChanged As EventHandler
    Public Property OperatingMode() As AirCompressor.OperatingModes
        Get
            Return m_OperatingMode
        End Get
        Set(ByVal Value As AirCompressor.OperatingModes)
            m_OperatingMode = Value
            RaiseEvent OperatingModeChanged(Me, New System.EventArgs())
        End Set
    End Property
    '	====================================================================================================
    Public Sub LoadFromDB(ByVal Index As Integer, ByRef rs As ADODB.Recordset)
        Dim RF As Integer
        If Not rs.EOF Then
            ' Index picks the column pair, so Index 2 reads ReplacementFlags2 and NewOpMode2. At
            ' end of recordset nothing changes.
            RF = SafeCInt(rs.Fields("ReplacementFlags" & Index))
            ' Codes 1 to 3 each set exactly one flag; any other code leaves all three false.
            m_HasReplacement = IIf(RF = 1, True, False)
            m_HasOperationChange = IIf(RF = 2, True, False)
            m_IsRemoving = IIf(RF = 3, True, False)

            ' Assigned directly, so no OperatingModeChanged event fires while loading.
            m_OperatingMode = SafeCInt(rs.Fields("NewOpMode" & Index))
        End If
    End Sub
    '	====================================================================================================
    Public Sub SaveToDB(ByVal Index As Integer, ByRef rs As ADODB.Recordset)
        Dim RF As Integer
        If Not rs.EOF Then
            ' Flags are checked in priority order: if HasReplacement and IsRemoving are both true,
            ' code 1 is saved and IsRemoving is lost on reload.
            If m_HasReplacement Then
                RF = 1
            ElseIf m_HasOperationChange Then
                RF = 2
            ElseIf m_IsRemoving Then
                RF = 3
            Else
                RF = 0
            End If
            rs.Fields("ReplacementFlags" & Index).Value = RF

            rs.Fields("NewOpMode" & Index).Value = m_OperatingMode
        End If
    End Sub
End Class
