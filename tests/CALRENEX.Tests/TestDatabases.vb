Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once per test run through its start screen (whose start-up runs InitGlobalVars),
''' on fresh copies of the databases the build made (DocumentDirectory in app.config names the folder).
''' The pages take their icon from the start screen, so it must be the one made here.
''' </summary>
Friend Module TestDatabases
    Private m_Started As Boolean

    Public ReadOnly Property OutDir() As String
        Get
            Return Path.GetDirectoryName(New Uri(GetType(TestDatabases).Assembly.CodeBase).LocalPath) & "/"
        End Get
    End Property

    Public Sub Start()
        If m_Started Then Exit Sub
        Dim DBDir As String = "/tmp/CALRENEX.Tests/DB/"
        If Directory.Exists(DBDir) Then Directory.Delete(DBDir, True)
        Directory.CreateDirectory(DBDir)
        File.Copy(OutDir & "CCT2012/DB/Blank2012.MDB", DBDir & "Blank2012.MDB")
        File.Copy(OutDir & "CCT2012/DB/working2012.mdb", DBDir & "working2012.mdb")
        CALRENEX.frmStartScreen.DefInstance.Hide()
        CALRENEX.GlobalVars.Splash.Close()
        ' Under the test host the program's folder is the test output.
        CALRENEX.GlobalVars.sBaseDir = OutDir
        CALRENEX.GlobalVars.sTemplateDir = OutDir & "Template2012/"
        CALRENEX.GlobalVars.sManualDir = OutDir & "Manual2012/"
        m_Started = True
    End Sub

    ''' <summary>A field (or expression) of a measure's row in the working database, where the result sheets store it.</summary>
    Public Function Stored(ByVal sField As String, ByVal iMeas As Short) As Double
        Return CALRENEX.DatabaseFuncs.LookupFloatField(sField, "Measure", "ID=" & iMeas, 0, CALRENEX.GlobalVars.WorkingDatabase)
    End Function
End Module
