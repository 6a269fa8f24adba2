' Accepts one special value even outside the range and checks everything else against it. With
' value -1 and range 0 to 100, -1 passes and -2 throws.
Namespace Data

    Public Class DataValueOrRangeValidator(Of T)
        Inherits DataRangeValidator(Of T)

        Private m_Value As T

        Public Sub New(ByVal value As T, ByVal min As T, ByVal max As T, ByVal msg As String)
            MyBase.New(min, max, msg)
            m_Value = value
        End Sub

        Public Overrides Sub Validate(ByVal value As Object)
            If (value <> m_Value) Then
                MyBase.Validate(value)
            End If
        End Sub

    End Class

End Namespace
