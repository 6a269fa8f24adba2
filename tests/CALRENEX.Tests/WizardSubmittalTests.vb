Imports System.IO
Imports Xunit
Imports CALRENEX

Public Class WizardSubmittalTests
    ''' <summary>
    ''' Calls a private instance event handler by name with a Nothing sender and EventArgs.Empty, so
    ''' a Click handler runs without its button; a wrong name makes GetMethod return Nothing and the
    ''' Invoke throw.
    ''' </summary>
    Private Shared Sub Run(ByVal o As Object, ByVal sName As String)
        o.GetType().GetMethod(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub

    ' Answers as a user would: OK to each input prompt (its text noted), the mail dialog's OK, sAnswer(text)
    ' to each message box (its text noted); closes any other modal form.
    Private Shared Function Answer(ByVal seen As List(Of String), ByVal sAnswer As Func(Of String, String)) As Timer
        ' A Windows Forms timer ticks on the UI thread whenever messages are pumped, including
        ' inside the modal loop of a prompt the code under test shows. It starts enabled, and the
        ' caller's Using disposes it, which stops the answers at End Using.
        Dim t As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler t.Tick, Sub()
                               ' ToList takes a snapshot because closing or clicking forms changes
                               ' OpenForms during the loop; hidden forms are skipped so pages kept
                               ' hidden between tests are never answered.
                               For Each o As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
                                   ' The prompt's lblPrompt label is searched through all child
                                   ' controls; a form without one notes its caption instead.
                                   Dim sText As String = If(o.Controls.Find("lblPrompt", True).FirstOrDefault()?.Text, o.Text)
                                   Dim b As Button = Nothing
                                   If o.Name.EndsWith("InputPrompt") OrElse TypeOf o Is frmAppEmail Then
                                       ' Input prompts are matched by a name ending and the mail
                                       ' dialog by type; both must have a cmdOK, or the index
                                       ' throws inside the tick.
                                       b = DirectCast(o.Controls.Find("cmdOK", True)(0), Button)
                                   ElseIf o.GetType().Name = "MessageBoxForm" Then
                                       sText = o.Controls.OfType(Of Label).FirstOrDefault()?.Text
                                       ' When the box has no Label, all its private string fields
                                       ' are joined with spaces, so the answer function still sees
                                       ' the message text.
                                       If sText Is Nothing Then sText = String.Join(" ", o.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(o))))
                                       ' The mnemonic ampersand is dropped before comparing, so
                                       ' "&No" matches an answer of "No"; when no button matches,
                                       ' the first button is clicked.
                                       b = If(o.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = sAnswer(sText)), o.Controls.OfType(Of Button).First())
                                   ElseIf o.Modal Then
                                       ' An unexpected modal form is closed without noting its
                                       ' text, so it cannot hold a test open.
                                       o.Close()
                                   End If
                                   ' A disabled button already has a click queued from an earlier
                                   ' tick; skipping it keeps one click and one noted text per
                                   ' prompt.
                                   If b Is Nothing OrElse Not b.Enabled Then Continue For
                                   seen.Add(sText)
                                   b.Enabled = False
                                   ' BeginInvoke runs the click after this tick returns, so a
                                   ' click that opens the next modal prompt starts its loop
                                   ' outside the timer handler.
                                   b.BeginInvoke(Sub()
                                                     ' Re-enabled first because PerformClick does nothing
                                                     ' on a disabled button.
                                                     b.Enabled = True
                                                     b.PerformClick()
                                                 End Sub)
                               Next
                           End Sub
        Return t
    End Function

    ' An empty required field on the sponsor page is named there and marks the sponsor incomplete at Generate Submittal.
    <Fact>
    Public Sub EmptySponsorContactIsNamedAndListedAtGenerateSubmittal()
        Dim iProj As Short = TestProject.Make("Wiz Sponsor", 100, 10)
        Dim f As frmProjSponsor1 = frmProjSponsor1.DefInstance
        f.Show()
        Run(f, "cmdSave_Click")
        ' GetMissingFields returns field names joined by commas; splitting lets Contains match one
        ' whole name.
        Assert.Contains("Sponsor's Contact Name", Utils.GetMissingFields(f).Split(","c))
        Dim seen As New List(Of String)
        ' Every message box is answered No; Single then requires CheckAllProjectData to have shown
        ' exactly one box, and it must name the sponsor section.
        Using Answer(seen, Function(s) "No")
            GenMeasureFuncs.CheckAllProjectData(iProj)
        End Using
        f.Hide()
        Assert.Contains("Sponsor Information", seen.Single())
    End Sub

    ' Step-by-Step prompts for the sponsor page's fields, then the site page's, one at a time.
    <Fact>
    Public Sub StepByStepWalksTheSponsorAndSitePages()
        TestProject.Make("Wiz Step", 100, 10)
        ' The entry mode is shared by every test in the run, so it is restored in Finally even if
        ' a page throws.
        Dim iMode As GlobalVars.DataEntryMode = GlobalVars.iEntryMode
        GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP
        Dim seen As New List(Of String)
        Try
            ' Stays on each page ("continue working?" Yes) and leaves the meter data for later.
            Using Answer(seen, Function(s) If(s.Contains("meter"), "No", "Yes"))
                frmProjSponsor1.DefInstance.DoFormDisplay()
                ' InitSiteData comes before DoFormDisplay(1), the same order the other site and
                ' measure tests use.
                frmSiteData1.DefInstance.InitSiteData()
                frmSiteData1.DefInstance.DoFormDisplay(1)
            End Using
        Finally
            GlobalVars.iEntryMode = iMode
            frmProjSponsor1.DefInstance.Hide()
            frmSiteData1.DefInstance.Hide()
        End Try
        ' Take(2) is compared element by element, so the sponsor page's first two fields must be
        ' asked first and in this order.
        Assert.Equal({"Sponsor's Company Name", "Sponsor's Federal Tax ID #"}, seen.Take(2))
        ' IndexOf gives -1 for an absent text, so a site page that never asks Site Name fails
        ' here.
        Assert.True(seen.IndexOf("Site Name") > seen.IndexOf("Sponsor's Contact Name"))
        Assert.Contains("Building Area (sq ft of Total Facility)", seen)
    End Sub

    ' No to "continue working on this meter data?" goes back to the site page, which then asks about its site.
    <Fact>
    Public Sub StepByStepMeterPageReturnsToTheSitePage()
        TestProject.Make("Wiz Meter", 100, 10)
        ' The stack is reset and a plain form pushed, so the site page has a page under it; that
        ' form is closed in Finally.
        FormStack.InitFormStack()
        Dim scope As New Form ' the page that opened the site page, under it on the stack
        FormStack.PushForm(scope)
        Dim iMode As GlobalVars.DataEntryMode = GlobalVars.iEntryMode
        GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP
        Dim seen As New List(Of String)
        Dim f As frmSiteData1 = frmSiteData1.DefInstance
        Try
            ' Only the meter page's "this meter data" question is answered No; every other box
            ' gets Yes, which keeps the wizard on its page.
            Using Answer(seen, Function(s) If(s.Contains("this meter data"), "No", "Yes"))
                f.InitSiteData()
                f.DoFormDisplay(1)
            End Using
            Assert.True(f.Visible)
        Finally
            GlobalVars.iEntryMode = iMode
            f.Hide()
            scope.Close()
        End Try
        ' The last noted prompt must be the site page's own question, asked after control came
        ' back from the meter page.
        Assert.StartsWith("Would you like to continue working on this site?", seen.Last())
    End Sub

    ' Step-by-Step on the measure page asks which of the project's sites the measure is at, then that site's meter.
    <Fact>
    Public Sub StepByStepAsksTheMeasuresSiteThenItsMeter()
        Dim iProj As Short = TestProject.Make("Wiz Measure Site", 100, 10)
        ' The project's first site gets two empty meters, and the project gets a second site, so
        ' the measure page has sites to choose among and the chosen site has meters.
        Dim iSite As Short = DatabaseFuncs.LookupIntegerField("SiteID", "ProjectSite", "ProjectID=" & iProj, 0, GlobalVars.WorkingDatabase)
        DatabaseFuncs.CreateNewEmptyMeter(iSite) : DatabaseFuncs.CreateNewEmptyMeter(iSite)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        Dim iMode As GlobalVars.DataEntryMode = GlobalVars.iEntryMode
        GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP
        Dim seen As New List(Of String)
        ' A new form instance is used rather than DefInstance, and it is closed in Finally.
        Dim f As New frmMeasureData1
        Try
            Using Answer(seen, Function(s) If(s.Contains("details"), "No", "Yes"))
                f.InitMeasureData()
                f.DoFormDisplay(1)
            End Using
        Finally
            GlobalVars.iEntryMode = iMode
            f.Close()
        End Try
        Assert.Equal({"Measure Name", "Customer Site for this Measure", "Meter ID"}, seen.Take(3))
    End Sub

    ' A third-party payee starts incomplete and is complete once its page is filled and saved.
    <Fact>
    Public Sub SavedPayeeIsComplete()
        Dim iProj As Short = TestProject.Make("Wiz Payee", 100, 10)
        Dim iPayee As Short = DatabaseFuncs.CreateNewEmptyPayee(CInt(iProj))
        ' PayeeTypeID=2 is the value both payee tests set, together with PayeeID, to have the
        ' project name a third-party payee.
        GlobalVars.WorkingDatabase.Execute("UPDATE Project SET PayeeTypeID=2, PayeeID=" & iPayee & " WHERE ID=" & iProj)
        Dim f As New frmThirdPartyPayee
        f.Show()
        f.txtPayeeName.Text = "Wiz Payee Co" : f.txtFedTaxID.Text = "98-7654321" : f.txtContactName.Text = "Pat"
        f.txtStreetAddress1.Text = "2 Elm St" : f.txtCity.Text = "Fresno" : f.txtZip.Text = "93702"
        ' The tax lists take their first entries and State its second.
        f.cmbTaxIDType.SelectedIndex = 0 : f.cmbTaxStatus.SelectedIndex = 0 : f.cmbState.SelectedIndex = 1
        Run(f, "cmdSave_Click")
        f.Close()
        ' An empty string from GetMissingData means no required payee field is left.
        Assert.Equal("", DatabaseFuncs.GetMissingData(iPayee, GlobalVars.FormType.FORM_PAYEE))
    End Sub

    ' A payee page whose project names no stored payee says that the edits could not be saved.
    <Fact>
    Public Sub PayeeThatCannotBeSavedIsReported()
        Dim iProj As Short = TestProject.Make("Wiz Lost Payee", 100, 10)
        GlobalVars.WorkingDatabase.Execute("UPDATE Project SET PayeeTypeID=2, PayeeID=32000 WHERE ID=" & iProj)
        Dim seen As New List(Of String)
        Dim f As New frmThirdPartyPayee
        ' Show is inside the Using so that a box raised while the page loads is answered as well.
        Using Answer(seen, Function(s) "OK")
            f.Show()
            f.txtPayeeName.Text = "Lost Payee Co"
            Run(f, "cmdSave_Click")
        End Using
        f.Close()
        ' Passes if any noted text begins with the save-failure message.
        Assert.Contains(seen, Function(s) s.StartsWith("The payee could not be saved"))
    End Sub

    ' An option step answered with OK leaves its button as it was.
    <Fact>
    Public Sub OptionStepKeepsTheButtonOnOK()
        TestDatabases.Start()
        Dim f As New Form
        Dim opt As New RadioButton With {.Name = "optCommercial", .Text = "Commercial"}
        f.Controls.Add(opt)
        f.Show()
        Dim shown As New List(Of Boolean)
        Using Answer(New List(Of String), Function(s) "OK")
            ' Both starting states are tried, so OK must leave the button unchecked in the first
            ' pass and checked in the second.
            For Each b As Boolean In {False, True}
                opt.Checked = b
                InputBoxFuncs.DoOptionStep(f, "optCommercial", "Customer type", "")
                shown.Add(opt.Checked)
            Next
        End Using
        f.Close()
        Assert.Equal({False, True}, shown)
    End Sub

    ' Without the blank submittal database, E-Mail and Submit To Utility report it and send nothing.
    <Fact>
    Public Sub ExportWithoutTheBlankDatabaseSendsNoMail()
        Dim iProj As Short = TestProject.Make("Wiz No Blank", 5000, 700)
        Dim sBox As String = "/tmp/CALRENEX.Tests/OutboxNoBlank"
        ' The outbox folder is read from this variable; the mail test reads message.txt from such
        ' a folder, and here the folder must never be created.
        Environment.SetEnvironmentVariable("CALRENEX_OUTBOX", sBox)
        ' Both globals are changed for this test and restored in Finally because later tests share
        ' them.
        Dim sBlank As String = GlobalVars.DEFAULT_SUBMITTAL_FILE, iLevel As GlobalVars.SubmittalLevel = GlobalVars.iSubmitLevel
        GlobalVars.DEFAULT_SUBMITTAL_FILE = "Missing.MDB"
        GlobalVars.iSubmitLevel = GlobalVars.SubmittalLevel.SUBMIT_APP
        Dim seen As New List(Of String)
        Try
            Using Answer(seen, Function(s) "OK")
                ' A fresh export form is used for each route, E-Mail first and then Submit To
                ' Utility.
                For Each bUtility As Boolean In {False, True}
                    Dim f As New frmAppExport
                    f.iProjID = iProj
                    f.fParentForm = frmApplicationScope.DefInstance
                    f.Show()
                    f.txtEmail.Text = "someone@example.com"
                    f.optEmailMDB.Checked = True : f.optUtilityMDX.Checked = True
                    If bUtility Then f.optSubmitToUtility.Checked = True Else f.optEmail.Checked = True
                    f.cmdOK.PerformClick()
                    f.Close()
                Next
            End Using
        Finally
            GlobalVars.DEFAULT_SUBMITTAL_FILE = sBlank
            GlobalVars.iSubmitLevel = iLevel
        End Try
        ' Two noted texts naming Missing.MDB means each route reported the missing database once.
        Assert.Equal(2, seen.Where(Function(s) s.Contains("Missing.MDB")).Count())
        Assert.False(Directory.Exists(sBox))
    End Sub

    ' Submit To Utility leaves the subject blank for this program; the mail still lands in the outbox.
    <Fact>
    Public Sub SubmitToUtilityLandsAMailInTheOutbox()
        Dim iProj As Short = TestProject.Make("Wiz Mail", 5000, 700)
        Dim sBox As String = "/tmp/CALRENEX.Tests/OutboxWiz"
        ' The outbox is emptied first so that Single below sees only this test's mail.
        If Directory.Exists(sBox) Then Directory.Delete(sBox, True)
        Environment.SetEnvironmentVariable("CALRENEX_OUTBOX", sBox)
        Dim iLevel As GlobalVars.SubmittalLevel = GlobalVars.iSubmitLevel, iProgram As GlobalVars.IncentiveProgram = GlobalVars.iDefaultIncentiveProgram
        GlobalVars.iSubmitLevel = GlobalVars.SubmittalLevel.SUBMIT_APP
        GlobalVars.iDefaultIncentiveProgram = GlobalVars.IncentiveProgram.PGE_SPC ' a Statewide Customized Offering program
        Try
            Using Answer(New List(Of String), Function(s) "OK")
                Dim f As New frmAppExport
                f.iProjID = iProj
                f.fParentForm = frmApplicationScope.DefInstance
                f.Show()
                f.optSubmitToUtility.Checked = True
                f.cmdOK.PerformClick()
            End Using
        Finally
            GlobalVars.iSubmitLevel = iLevel
            GlobalVars.iDefaultIncentiveProgram = iProgram
        End Try
        ' Single requires exactly one mail folder, which holds message.txt.
        Dim sMsg As String = File.ReadAllText(Directory.GetDirectories(sBox).Single() & "/message.txt")
        ' "Subject: " directly followed by a line feed means the subject line is empty.
        Assert.Contains("Subject: " & vbLf, sMsg)
    End Sub
End Class
