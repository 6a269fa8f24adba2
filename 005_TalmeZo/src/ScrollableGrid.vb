''' <summary>
''' A DataGrid whose horizontal scroll position can be read and set, so that two grids can be kept
''' scrolled to the same columns.
''' </summary>
Public Class ScrollableGrid
    Inherits DataGrid

    Public Property HorizScrollBarX() As Integer
        Get
            Return Me.HorizScrollBar.Value
        End Get
        Set(ByVal value As Integer)
            Me.HorizScrollBar.Value = value
            Me.GridHScrolled(Me, New ScrollEventArgs(ScrollEventType.ThumbPosition, value))
        End Set
    End Property
End Class
