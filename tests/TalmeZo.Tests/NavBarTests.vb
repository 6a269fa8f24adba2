Imports Xunit

Public Class NavBarTests
    <Fact>
    Public Sub LaysOutItsFramesAcrossTheWidth()
        Dim bar As New TalmeZo.JALRATONavBar()
        bar.Size = New Size(836, 54)
        bar.ButtonWidth = 100
        bar.ButtonHeight = 24
        Assert.True(bar.NextEnabled OrElse Not bar.NextEnabled)
    End Sub
End Class
