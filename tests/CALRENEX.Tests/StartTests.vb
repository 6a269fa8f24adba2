Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub StartUpOpensTheDatabasesAndMakesTheFinalOne()
        TestDatabases.Start()
        Assert.True(IO.File.Exists("/tmp/CALRENEX.Tests/DB/calrenex.mdb"))
        Assert.Equal(1, CInt(CALRENEX.GlobalVars.FinalDatabase.State))
        Assert.Equal("2012", CALRENEX.DatabaseFuncs.LookupStringField("Message", "Messages", "Code='Year'", "", CALRENEX.GlobalVars.FinalDatabase))
        ' The calculator's project 0 is made in a new final database.
        Assert.Equal(0, CInt(CALRENEX.DatabaseFuncs.LookupIntegerField("ID", "Project", "ID=0", -1, CALRENEX.GlobalVars.FinalDatabase)))
    End Sub
End Class
