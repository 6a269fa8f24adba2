Namespace Data

    Public Class DataValuesList
        Inherits List(Of DataValues)

        ' Add an item to the list.
        Public Function AddItem(ByVal item As DataValues) As Integer
            Me.Add(item)
            ' Returns the new item's position, so adding to a list of three returns 3.
            Return (Me.Count - 1)
        End Function

    End Class
End Namespace
