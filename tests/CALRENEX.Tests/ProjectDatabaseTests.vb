Imports System.IO
Imports Xunit
Imports CALRENEX

''' <summary>
''' Tests that a project moves between the final and working database files, that M&amp;V details
''' survive a save and load, and that UpdateTables brings an old schema up to the model's.
''' </summary>
Public Class ProjectDatabaseTests
    <Fact>
    Public Sub ProjectGoesToTheWorkingFileAndComesBackToTheFinalFile()
        TestDatabases.Start()
        DatabaseFuncs.CreateNewProject("ProjectDB Copy", "ProjectDB Sponsor", 0, DatabaseFuncs.ProgramTypeID2FullName("1"), GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.ClearWorkingDB()
        DatabaseFuncs.CopyToWorkingDB("ProjectDB Copy")
        ' −1 is the value returned when no row matches, so a missing project fails the sponsor
        ' lookups below.
        Dim iProj As Short = DatabaseFuncs.LookupIntegerField("ID", "Project", "Name='ProjectDB Copy'", -1, GlobalVars.WorkingDatabase)
        Dim iSpon As Short = DatabaseFuncs.LookupIntegerField("SponsorID", "Project", "ID=" & iProj, -1, GlobalVars.WorkingDatabase)
        Assert.Equal("ProjectDB Sponsor", DatabaseFuncs.LookupStringField("Name", "Sponsor", "ID=" & iSpon, "", GlobalVars.WorkingDatabase))
        ' An edit in the working file reaches the final file on Save.
        GlobalVars.WorkingDatabase.Execute("UPDATE Sponsor SET Name='ProjectDB Renamed' WHERE ID=" & iSpon)
        ' The rename was made only in the working file, so finding it in FinalDatabase shows the
        ' copy back. The SponsorID check shows the project still points at the same sponsor row.
        DatabaseFuncs.CopyFromWorkingDB()
        Assert.Equal("ProjectDB Renamed", DatabaseFuncs.LookupStringField("Name", "Sponsor", "ID=" & iSpon, "", GlobalVars.FinalDatabase))
        Assert.Equal(iSpon, DatabaseFuncs.LookupIntegerField("SponsorID", "Project", "Name='ProjectDB Copy'", -1, GlobalVars.FinalDatabase))
    End Sub

    ' M&V details saved with the most groups the page takes (25) load back with every group.
    <Fact>
    Public Sub MnVDetailsWithTwentyFiveGroupsLoadBack()
        TestDatabases.Start()
        Dim iMeas As Short = DatabaseFuncs.CreateNewEmptyMeasure(0)
        Dim Info As New MnVFuncs.MandVInfo
        Info.Initialize()
        Info.NumGroups = 25
        For j As Short = 1 To 25
            ' Population sizes 11 to 35; group 25 holds 10 + 25 = 35, the value checked after the
            ' reload.
            Info.PopSizes(j) = 10 + j
        Next
        MnVFuncs.SaveMnVInfo(iMeas, Info)
        Dim Back As New MnVFuncs.MandVInfo
        ' A fresh, initialized structure makes sure the 25 groups come from the database and not
        ' from Info.
        Back.Initialize()
        MnVFuncs.LoadMnVInfo(iMeas, Back)
        Assert.Equal(25S, Back.NumGroups)
        Assert.Equal(35S, Back.PopSizes(25))
    End Sub

    <Fact>
    Public Sub UpdateTablesBringsTheSchemaUpToTheModel()
        TestDatabases.Start()
        ' The blank database is copied to a scratch file and altered there, while the original
        ' blank database serves as the model.
        Dim sDir As String = "/tmp/CALRENEX.Tests/ProjectDB/"
        Directory.CreateDirectory(sDir)
        File.Copy(TestDatabases.OutDir & "CCT2012/DB/Blank2012.MDB", sDir & "old.mdb", True)
        Dim connDB As New ADODB.Connection, connModel As New ADODB.Connection
        connDB.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDir & "old.mdb")
        connModel.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TestDatabases.OutDir & "CCT2012/DB/Blank2012.MDB")
        ' The three changes leave one column missing, one extra column and one table missing;
        ' UpdateTables must put City back, drop Retired and create ThirdPartyPayee again.
        connDB.Execute("ALTER TABLE Sponsor DROP COLUMN City")
        connDB.Execute("ALTER TABLE Sponsor ADD COLUMN Retired TEXT")
        connDB.Execute("DROP TABLE ThirdPartyPayee")
        Assert.True(ADOXWrapper.UpdateTables(connDB, connModel))
        Dim rs As ADODB.Recordset = connDB.Execute("SELECT * FROM Sponsor")
        Dim names As New List(Of String)
        For Each f As ADODB.Field In rs.Fields
            names.Add(f.Name)
        Next
        rs.Close()
        Assert.Contains("City", names)
        Assert.DoesNotContain("Retired", names)
        ' A count of 0 shows the table exists again, newly made and empty.
        Assert.Equal(0, connDB.Execute("SELECT COUNT(*) FROM ThirdPartyPayee").Fields(0).Value)
        connDB.Close()
        connModel.Close()
    End Sub
End Class
