Imports System.IO
Imports Xunit
Imports CALRENEX

''' <summary>
''' Drives calculator flows against the 2012 databases and the forms that use them: create, import,
''' new project, report, mail, edit, delete, file open and import list. The constructor snapshots
''' global state and Dispose puts it back.
''' </summary>
Public Class CalculatorTests
    Implements IDisposable
    ' The calculator state these tests set is put back for the tests that follow.
    Private ReadOnly m_AppState As GlobalVars.ApplicationState, m_Year As Short, m_File As String
    ''' <summary>
    ''' The connections are kept by reference, so Dispose restores the same objects, whatever state
    ''' a test left them in.
    ''' </summary>
    Private ReadOnly m_Final As ADODB.Connection, m_Working As ADODB.Connection

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so this snapshot is
    ''' taken before, and restored after, every test in the class.
    ''' </summary>
    Public Sub New()
        TestDatabases.Start()
        m_AppState = GlobalVars.iAppState
        m_Final = GlobalVars.FinalDatabase
        m_Working = GlobalVars.WorkingDatabase
        m_Year = GlobalVars.iProjectYear
        m_File = GlobalVars.sCurrentDatabaseFile
    End Sub

    ''' <summary>
    ''' Only references and values are restored here: connections a test opened stay open, and rows
    ''' written to the databases stay for later tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        GlobalVars.iAppState = m_AppState
        GlobalVars.FinalDatabase = m_Final
        GlobalVars.WorkingDatabase = m_Working
        GlobalVars.iProjectYear = m_Year
        GlobalVars.sCurrentDatabaseFile = m_File
    End Sub

    ''' <summary>
    ''' Calls a non-public instance handler with Nothing as sender. A name that matches nothing
    ''' makes GetMethod return Nothing, so the call throws, and an exception inside the handler
    ''' arrives wrapped in a TargetInvocationException.
    ''' </summary>
    Private Shared Sub Run(ByVal o As Object, ByVal sName As String, ByVal e As EventArgs)
        o.GetType().GetMethod(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, {Nothing, e})
    End Sub

    ''' <summary>
    ''' GetField on a derived type does not return private fields of its base classes, so the lookup
    ''' starts from FileDialog, whichever dialog class o is.
    ''' </summary>
    Private Shared Function Field(ByVal o As Object, ByVal sName As String) As Object
        Return GetType(FileDialog).GetField(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o)
    End Function

    ' Answers in turn, as a user would, the message boxes (a button's caption) and the open-file dialog dlg
    ' (a file name to open, or "" to cancel) that the program shows; after 100 ticks it closes what is left.
    Friend Shared Function Answer(ByVal dlg As FileDialog, ParamArray sAnswers() As String) As Timer
        ' Answers are used strictly in order, at most one per tick; an answer with no matching
        ' button stays at the head of the queue for a later tick.
        Dim q As New Queue(Of String)(sAnswers)
        Dim iTicks As Integer
        ' A Windows Forms timer ticks through the UI thread's message loop, so it keeps firing
        ' while the program waits in a modal dialog or message box. 100 ticks of 300 ms put the
        ' forced close at about 30 s.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub()
                               iTicks += 1
                               ' From the 101st tick on, every tick drops the remaining answers
                               ' and closes each modal form, so a test caught in an unexpected
                               ' dialog still returns.
                               If iTicks > 100 Then
                                   q.Clear()
                                   ' ToList copies the forms first, because closing them changes
                                   ' Application.OpenForms while it is being enumerated.
                                   For Each o As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                       o.Close()
                                   Next
                               End If
                               If q.Count = 0 Then Return
                               Dim b As Button = Nothing
                               ' While the dialog's form shows, a non-empty answer is typed into
                               ' its file name box and selects the open button; an empty answer
                               ' selects the cancel button.
                               If dlg IsNot Nothing AndAlso DirectCast(Field(dlg, "form"), Form).Visible Then
                                   If q.Peek() <> "" Then DirectCast(Field(dlg, "fileNameComboBox"), ComboBox).Text = q.Peek()
                                   b = DirectCast(Field(dlg, If(q.Peek() = "", "cancelButton", "openSaveButton")), Button)
                               End If
                               ' A visible message box, found by type name, overrides any dialog
                               ' button chosen above. It selects the button whose caption without
                               ' the & mnemonic marker equals the answer, for example "&Yes" for
                               ' "Yes"; with no such button, b becomes Nothing.
                               For Each o As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm")
                                   b = o.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = q.Peek())
                               Next
                               If b Is Nothing Then Return
                               q.Dequeue()
                               ' The click is posted rather than performed here, so the tick
                               ' handler returns first. A click that opens the next modal dialog
                               ' then runs outside this handler, and later ticks can still answer
                               ' that dialog.
                               b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                           End Sub
        Return t
    End Function

    ' A copy of the blank database at sFile, open as conn and the final database, holding one measure named sName
    ' under project 0.
    Private Shared Function MeasureFile(ByVal sFile As String, ByVal sName As String, ByRef conn As ADODB.Connection) As Short
        ' The blank 2012 file is copied over sFile each time, so a file left by an earlier run
        ' brings no measures into this one.
        File.Copy(TestDatabases.OutDir & "CCT2012/DB/Blank2012.MDB", sFile, True)
        conn = New ADODB.Connection
        Assert.True(DatabaseFuncs.OpenDatabase(conn, sFile))
        ' CreateNewEmptyMeasure takes no connection, so FinalDatabase is pointed at conn before it
        ' runs. Every caller in this class points FinalDatabase elsewhere again afterwards.
        GlobalVars.FinalDatabase = conn
        MeasureFile = DatabaseFuncs.CreateNewEmptyMeasure(0)
        DatabaseFuncs.SetStringField("Name", "Measure", "ID=" & MeasureFile, sName, conn)
    End Function

    ' A measure kept under project 0, made as frmMeasure.PerformCreateCalcMeasure makes it.
    Private Function NewCalcMeasure(ByVal sName As String) As Short
        ' The working database is emptied and the measure row created under project 0. Only then
        ' are the current calc measure and the calculator state set for CopyToWorkingDB; the name
        ' and type are set after the copy.
        GlobalVars.FinalDatabase = GlobalVars.Final2012
        GlobalVars.WorkingDatabase = GlobalVars.Working2012
        DatabaseFuncs.ClearWorkingDB()
        Dim id As Short = DatabaseFuncs.CreateNewEmptyMeasure(0)
        GlobalVars.iCurCalcMeasure = id
        GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC
        DatabaseFuncs.CopyToWorkingDB("Energy Savings Calculator", Nothing)
        DatabaseFuncs.SetMeasureName(id, sName)
        DatabaseFuncs.SetMeasureType(id, GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION)
        Return id
    End Function

    <Fact>
    Public Sub CalculatorMeasureIsKeptUnderProjectZeroWithItsName()
        TestDatabases.Start()
        Dim id As Short = NewCalcMeasure("Calc Kept")
        DatabaseFuncs.CopyFromWorkingDB()
        Assert.Equal("Calc Kept", DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & id, "", GlobalVars.Final2012))
        ' -1 is the lookup's default, so a missing ProjectMeasure row reads as -1 and fails
        ' against the expected project 0.
        Assert.Equal(0S, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & id, -1, GlobalVars.Final2012))
    End Sub

    <Fact>
    Public Sub ImportedMeasureGetsANewIdUnderProjectZero()
        TestDatabases.Start()
        Dim conn As ADODB.Connection = Nothing
        ' MeasureFile leaves FinalDatabase on conn, the source file, and orig is the measure's ID
        ' in that file.
        Dim orig As Short = MeasureFile("/tmp/CALRENEX.Tests/DB/ImportSource.mdb", "Imported Calc", conn)
        ' As frmImport.cmdOK_Click does for a measure row.
        Dim newId As Integer = Import.getNewID("Measure", GlobalVars.Final2012, "ID")
        ' The measure is written into Final2012 under newId, which getNewID picked there; the test
        ' expects newId to differ from orig.
        Import.ImportMeasure(0, newId, GlobalVars.Final2012, CInt(orig), conn, False, True)
        conn.Close()
        ' FinalDatabase still points at the source connection, now closed, so it is pointed back
        ' at Final2012 before the lookups.
        GlobalVars.FinalDatabase = GlobalVars.Final2012
        Assert.NotEqual(CInt(orig), newId)
        Assert.Equal("Imported Calc", DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & newId, "", GlobalVars.Final2012))
        Assert.Equal(0S, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & newId, -1, GlobalVars.Final2012))
    End Sub

    <Fact>
    Public Sub SavedMeasureBecomesANewProject()
        TestDatabases.Start()
        Dim id As Short = NewCalcMeasure("Calc To Project")
        DatabaseFuncs.CopyFromWorkingDB()
        ' As frmMeasure.cmdNewProject_Click does.
        Dim proj As Short = DatabaseFuncs.CreateNewProject("Project From Calc", "", 0, "", 0, GlobalVars.iDefaultIncentiveProgram)
        DatabaseFuncs.LinkProjID2CalcMeasureID(proj, id)
        DatabaseFuncs.CreateNewEmptyCustomer(proj)
        DatabaseFuncs.CreateNewEmptySite(proj)
        ' The working database is emptied so that DoImport fills it with the new project alone.
        ' The link and the measure's name are then expected there under the measure's own ID.
        DatabaseFuncs.ClearWorkingDB()
        Import.DoImport(CInt(proj), GlobalVars.FinalDatabase, GlobalVars.WorkingDatabase, Nothing, True)
        Assert.Equal(proj, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & id, -1, GlobalVars.WorkingDatabase))
        Assert.Equal("Calc To Project", DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & id, "", GlobalVars.WorkingDatabase))
    End Sub

    <Fact>
    Public Sub AboutShowsVersionLogoNoticesAndSupport()
        TestDatabases.Start()
        Dim f As New frmAbout
        f.Show()
        ' The label is expected to read "Version " followed by the ProductVersion of the assembly
        ' file that holds frmAbout.
        Assert.Equal("Version " & FileVersionInfo.GetVersionInfo(GetType(frmAbout).Assembly.Location).ProductVersion, f.lblVersion.Text)
        Assert.NotNull(f.imgIcon.Image)
        Assert.Contains("Notices", f.rtbDisclaimers.Text)
        f.cmdSupport.PerformClick()
        Assert.StartsWith("For software support, contact", f.txtlblTitle.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub EndOfMeasureReportShowsTheCalculatorMeasure()
        TestDatabases.Start()
        NewCalcMeasure("Calc Reported")
        ' As FormStack.EndAppCalc asks for it through ShowSubmittal.
        Dim sFile As String = GlobalVars.sDocDir & "CalcReport.html"
        ReportFuncs.GenerateReport(sFile, 0, GlobalVars.ApplicationState.APP_CALC)
        Assert.Contains("Calc Reported", File.ReadAllText(sFile))
    End Sub

    <Fact>
    Public Sub EmailedMeasureFileLandsInTheOutbox()
        TestDatabases.Start()
        Dim id As Short = NewCalcMeasure("Calc Mailed")
        DatabaseFuncs.CopyFromWorkingDB()
        Dim sBox As String = "/tmp/CALRENEX.Tests/OutboxCalculator"
        ' The outbox is emptied first, so exactly one subdirectory should exist after the mail;
        ' Single below throws when there is none or more than one.
        If Directory.Exists(sBox) Then Directory.Delete(sBox, True)
        Environment.SetEnvironmentVariable("CALRENEX_OUTBOX", sBox)
        Dim f As New frmMeasure
        f.Show()
        f.optEmail.Checked = True
        f.lstMeasures.SelectedIndex = f.GetIndexForIDNum(CInt(id))
        ' Answers the .mdx prompt and the mail dialog as the user would; closes what is left after 30 s.
        Dim iTicks As Integer
        ' The mail dialog sets iTicks to 100, so modal forms close from the 201st tick, about 30 s
        ' after the dialog. If the dialog has not shown within 99 ticks it is no longer filled in,
        ' and the close comes at about 60 s.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub()
                               iTicks += 1
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf o Is frmOptionInputPrompt AndAlso o.Visible Then
                                       DirectCast(o, frmOptionInputPrompt).optUserInput2.Checked = True
                                       DirectCast(o, frmOptionInputPrompt).cmdOK.PerformClick()
                                   ElseIf TypeOf o Is frmAppEmail AndAlso o.Visible AndAlso iTicks < 100 Then
                                       iTicks = 100 ' once; clicked outside this handler, so a message box cannot stop the ticks
                                       DirectCast(o, frmAppEmail).txtTo.Text = "someone@example.com"
                                       DirectCast(o, frmAppEmail).txtSubject.Text = "Measure Mailed"
                                       o.BeginInvoke(New MethodInvoker(AddressOf DirectCast(o, frmAppEmail).cmdOK.PerformClick))
                                   ElseIf o.Modal AndAlso iTicks > 200 Then
                                       o.Close()
                                   End If
                               Next
                           End Sub
        ' Invoke returns only once the prompt and the mail dialog it shows are closed; the timer
        ' is disposed after that.
        f.GetType().GetMethod("cmdNextPage_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
        t.Dispose()
        f.Close()
        ' The mailed file is named after the measure with an .mdx extension. It is opened as a
        ' database to check that its Measure row kept the ID and name.
        Dim sDir As String = Directory.GetDirectories(sBox).Single()
        Dim cn As New ADODB.Connection
        Assert.True(DatabaseFuncs.OpenDatabase(cn, sDir & "/Calc Mailed.mdx"))
        Assert.Equal("Calc Mailed", CStr(cn.Execute("SELECT Name FROM Measure WHERE ID=" & id).Fields(0).Value))
        cn.Close()
    End Sub

    <Fact>
    Public Sub OpenedCalculatorMeasureIsChangedAndSaved()
        TestDatabases.Start()
        Dim id As Short = NewCalcMeasure("Calc Opened")
        ' The rest of what frmMeasure.PerformCreateCalcMeasure gives a drip irrigation measure.
        DatabaseFuncs.CreateMeasureEntry(id, "DripIrrigationMeasure", GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        DatabaseFuncs.SetMeasureCalcMethod(id, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        DatabaseFuncs.SetMeasureIncentiveProgram(id, GlobalVars.iDefaultIncentiveProgram)
        DatabaseFuncs.CopyFromWorkingDB()
        Dim f As New frmMeasure
        f.Show()
        f.optEdit.Checked = True
        f.lstMeasures.SelectedIndex = f.GetIndexForIDNum(CInt(id))
        ' With edit mode chosen, the next-page handler opens the measure in frmDripIrrigation1,
        ' and the test then uses that form's shared DefInstance.
        Run(f, "cmdNextPage_Click", EventArgs.Empty)
        Dim d As frmDripIrrigation1 = frmDripIrrigation1.DefInstance
        d.txtManufacturer.Text = "Maker Changed"
        d.txtManufacturer.DataBindings("Text").WriteValue() ' as leaving the box does
        Run(d, "cmdSave_Click", EventArgs.Empty)
        d.Close()
        FormStack.PopForm()
        f.Close()
        ' The value is read from Final2012, so the save is expected to reach that database; Trim
        ' removes surrounding spaces from the stored text before comparing.
        Assert.Equal("Maker Changed", Trim(DatabaseFuncs.LookupStringField("Manufacturer", "DripIrrigationMeasure", "ID=" & id, "", GlobalVars.Final2012)))
    End Sub

    <Fact>
    Public Sub DeletedCalculatorMeasureLeavesTheList()
        TestDatabases.Start()
        Dim id As Short = NewCalcMeasure("Calc Deleted")
        DatabaseFuncs.CopyFromWorkingDB()
        Dim f As New frmMeasure
        f.Show()
        f.optEdit.Checked = True
        f.lstMeasures.SelectedIndex = f.GetIndexForIDNum(CInt(id))
        ' No file dialog is answered here; the only answer is Yes to the confirmation the Delete
        ' key brings up, and Using stops the timer once the handler returns.
        Using Answer(Nothing, "Yes")
            Run(f, "lstMeasures_KeyUp", New KeyEventArgs(Keys.Delete))
        End Using
        Assert.DoesNotContain(f.lstMeasures.Items.Cast(Of String), Function(s) s.Contains("Calc Deleted"))
        f.Close()
        Assert.Equal(-1S, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & id, -1, GlobalVars.Final2012))
    End Sub

    <Fact>
    Public Sub FileOpenRefusesAnotherVersionAndUsesAGoodFile()
        TestDatabases.Start()
        Dim sOld As String = "/tmp/CALRENEX.Tests/DB/OldVersion.mdb", sGood As String = "/tmp/CALRENEX.Tests/DB/GoodVersion.mdb"
        File.Copy(TestDatabases.OutDir & "CCT2012/DB/Blank2012.MDB", sOld, True)
        Dim cn As New ADODB.Connection
        DatabaseFuncs.OpenDatabase(cn, sOld)
        ' A different DatabaseVersion message makes this copy a file of another version, which the
        ' open is expected to refuse.
        DatabaseFuncs.SetStringField("Message", "Messages", "Code='DatabaseVersion'", "11.0.0", cn)
        cn.Close()
        Dim id As Short = MeasureFile(sGood, "Opened File", cn)
        cn.Close()
        Dim s As frmStartScreen = frmStartScreen.DefInstance
        Dim cnOrig As ADODB.Connection = GlobalVars.Final2012, sFile As String = GlobalVars.sCurrentDatabaseFile, sTitle As String = s.Text
        ' MeasureFile left FinalDatabase on cn, which is now closed, so FinalDatabase is put back
        ' on the original connection before the start screen opens anything.
        GlobalVars.FinalDatabase = cnOrig
        Try
            ' Answers in order: the old file's name in the dialog, OK to the refusal message, then
            ' an empty answer that cancels the open-file dialog when it shows again.
            Using Answer(s.CommonDialog1, sOld, "OK", "")
                s.mnuFileOpen_Click(Nothing, EventArgs.Empty)
            End Using
            Assert.Same(cnOrig, GlobalVars.Final2012)
            Assert.Equal(sFile, GlobalVars.sCurrentDatabaseFile)
            Using Answer(s.CommonDialog1, sGood)
                s.mnuFileOpen_Click(Nothing, EventArgs.Empty)
            End Using
            ' Opening the good file is expected to replace Final2012 with a connection to it,
            ' which FinalDatabase also uses.
            Assert.Same(GlobalVars.Final2012, GlobalVars.FinalDatabase)
            Assert.Equal("Opened File", DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & id, "", GlobalVars.Final2012))
        Finally
            ' If the open replaced Final2012, the new connection is closed, and the original is
            ' reopened and put back, along with the start screen's caption, so later tests use the
            ' original database.
            If GlobalVars.Final2012 IsNot cnOrig Then
                GlobalVars.Final2012.Close()
                cnOrig.Open()
                GlobalVars.Final2012 = cnOrig
            End If
            s.Text = sTitle
        End Try
    End Sub

    ' File > Import lists a file's calculator measures (kept under project 0) with their type.
    <Fact>
    Public Sub ImportListsTheFilesCalculatorMeasures()
        Dim sFile As String = "/tmp/CALRENEX.Tests/DB/ImportList.mdb"
        Dim conn As ADODB.Connection = Nothing
        Dim id As Short = MeasureFile(sFile, "Listed Calc", conn)
        ' MeasureFile left FinalDatabase on conn; it is put back on the snapshot before conn runs
        ' the SQL update and is closed.
        GlobalVars.FinalDatabase = m_Final
        conn.Execute("UPDATE Measure SET MeasureTypeID=" & CInt(GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION) & " WHERE ID=" & id)
        conn.Close()
        Dim f As New frmImport
        ' The user picks the file in the open-file dialog.
        Using Answer(f.CD, sFile)
            Assert.True(f.getImportFile())
        End Using
        ' Each listed item joins the measure's name, its type text and the year 2012 with " - ".
        Assert.Contains("Listed Calc - " & DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION) & " - 2012", f.lstImport.Items.Cast(Of String))
    End Sub
End Class
