' Rejects any value outside the inclusive range min to max by throwing DataValidationException
' with the stored message. With bounds 1 and 10, 10 passes and 11 throws.
Namespace Data

    Public Class DataRangeValidator(Of T)
        Implements IDataValidator

        Private m_min As T
        Private m_max As T
        Private m_msg As String

        Public Sub New(ByVal min As T, ByVal max As T, ByVal msg As String)
            m_min = min
            m_max = max
            m_msg = msg
        End Sub

        Public Overridable Sub Validate(ByVal value As Object) Implements IDataValidator.Validate
            If (value < m_min Or value > m_max) Then
                Throw New DataValidationException(m_msg)
            End If
        End Sub

    End Class

End Namespace
