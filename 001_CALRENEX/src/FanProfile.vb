' Holds an integer per month index and raises MonthlyValueChanged after each write through the
' default indexer.
Imports LayoutEngine

<Serializable()> _
Public Class FanProfile
    Private _MonthlyValue(12) As Integer
    Public Event MonthlyValueChanged As EventHandler
    Public Sub New()
    End Sub
    Default Public Property MonthlyValue(ByVal idx As Integer) As Integer
        Get
            Return _MonthlyValue(idx)
        End Get
        Set(ByVal Value As Integer)
            _MonthlyValue(idx) = Value
            RaiseEvent MonthlyValueChanged(Me, New EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Returns the array itself, so writes through it skip MonthlyValueChanged.
    ''' </summary>
    Public ReadOnly Property MonthlyArray() As Integer()
        Get
            Return _MonthlyValue
        End Get
    End Property
End Class
