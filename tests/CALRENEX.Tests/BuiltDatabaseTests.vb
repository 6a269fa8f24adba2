Imports Xunit

Public Class BuiltDatabaseTests
    <Fact>
    Public Sub LightingFixtureWattsComeFromTheBuiltDatabase()
        TestDatabases.Start()
        Assert.Equal(86.0, CALRENEX.DatabaseFuncs.LookupWattsPerFix(1, 10, 20, 31, 40))
        Assert.Equal(112.0, CALRENEX.DatabaseFuncs.LookupWattsPerFix(2, 10, 21, 32, 41))
        ' Differs from the call above only in the last argument (40 instead of 41), and that
        ' combination is expected to give 0.0 rather than a wattage.
        Assert.Equal(0.0, CALRENEX.DatabaseFuncs.LookupWattsPerFix(2, 10, 21, 32, 40))
    End Sub
End Class
