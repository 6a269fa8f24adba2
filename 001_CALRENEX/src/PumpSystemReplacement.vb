' Records which part of a pump system is replaced (the pump, the motor, or both) and raises
' ReplacementChanged when the value is set through the property. LoadFromDB and SaveToDB map the
' value to the column "ReplacementType" followed by an index, so several replacements can share
' one recordset row.
Option Strict Off
Option Explicit On
<Serializable()> Public Class PumpSystemReplacement

    Public Enum ReplacementTypes
        PUMP = 0
        MOTOR = 1
        PUMP_AND_MOTOR = 2
    End Enum

    Dim m_Replacement As ReplacementTypes = 0

    Public Event ReplacementChanged As EventHandler

    Public Property Replacement() As ReplacementTypes
        Get
            Replacement = m_Replacement
        End Get
        Set(ByVal Value As ReplacementTypes)
            m_Replacement = Value
            RaiseEvent ReplacementChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' An Index of 2 reads "ReplacementType2". At EOF the value is left unchanged, and loading
    ''' raises no event.
    ''' </summary>
    Public Sub LoadFromDB(ByVal Index As Integer, ByRef rs As ADODB.Recordset)
        If rs.EOF = False Then
            With Me
                .m_Replacement = Utils.SafeCInt(rs.Fields("ReplacementType" & CStr(Index)))
            End With
        End If
    End Sub

    Public Sub SaveToDB(ByVal Index As Integer, ByRef rs As ADODB.Recordset)
        If rs.EOF = False Then
            rs.Fields("ReplacementType" & CStr(Index)).Value = m_Replacement
        End If
    End Sub
End Class
