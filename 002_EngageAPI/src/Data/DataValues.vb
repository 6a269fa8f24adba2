' Pairs an integer value with its display symbol for list data items. Equality uses only the
' integer, so List Contains and IndexOf find an entry from a DataValues built from the integer
' alone, whatever its text. ToString returns the text, so bound list controls show the symbol.
Namespace Data

    Public Class DataValues
        Implements IEquatable(Of DataValues)

        Private m_iValue As Integer
        Private m_sValue As String

        Public Sub New(ByVal iValue As Integer, ByVal sValue As String)
            m_iValue = iValue
            m_sValue = sValue
        End Sub

        Public Sub New(ByVal item As DataValues)
            m_iValue = item.iValue
            m_sValue = item.sValue
        End Sub

        Public Sub New(ByVal iValue As Integer)
            m_iValue = iValue
            m_sValue = ""
        End Sub

        Public Sub Copy(ByVal item As DataValues)
            m_iValue = item.iValue
            m_sValue = item.sValue
        End Sub

        Public ReadOnly Property iValue() As Integer
            Get
                Return m_iValue
            End Get
        End Property

        Public ReadOnly Property sValue() As String
            Get
                Return m_sValue
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Me.sValue
        End Function


        Public Overloads Function Equals(ByVal other As DataValues) As Boolean _
            Implements System.IEquatable(Of DataValues).Equals
            ' The text is ignored here: (3, "Low") equals (3, "").
            Return (Me.iValue = other.iValue)
        End Function

    End Class

End Namespace
