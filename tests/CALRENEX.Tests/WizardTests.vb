Imports Xunit
Imports CALRENEX

''' <summary>
''' Every test calls Start and then works in the final and working databases it opened, so rows made
''' here stay for later tests; each test uses its own project names because pages and lookups find
''' projects by name.
''' </summary>
Public Class WizardTests
    <Fact>
    Public Sub IncentiveProgramMenuSavesTheChosenUtilityAndItsProgramType()
        TestDatabases.Start()
        ' The three defaults are put back in Finally and then saved, so later tests see the
        ' original utility both in memory and in the final database.
        Dim iUtil = GlobalVars.iDefaultUtility, iProg = GlobalVars.iDefaultProgramType, iInc = GlobalVars.iDefaultIncentiveProgram
        Try
            Dim menu As New StartScreenMenu(False)
            menu.Show()
            ' Items are read late-bound through iValue; the PGE entry is selected, and if none
            ' matches, the selection is left as it was.
            For i As Integer = 0 To menu.cbUtility.Items.Count - 1
                If menu.cbUtility.Items(i).iValue = GlobalVars.Utility.PGE Then menu.cbUtility.SelectedIndex = i
            Next
            menu.ButtonOK.PerformClick()
            menu.Close()
            ' Messages stores values as text, so the saved utility is compared as a string.
            Assert.Equal("1", DatabaseFuncs.LookupStringField("Message", "Messages", "Code='DefaultUtility'", "", GlobalVars.FinalDatabase))
            ' The program type follows the new utility.
            Dim sProg As String = DatabaseFuncs.LookupStringField("Message", "Messages", "Code='DefaultProgramType'", "", GlobalVars.FinalDatabase)
            ' The saved program type ID goes straight into the filter; its ProgramType row must
            ' carry the same utility that was chosen.
            Assert.Equal(1, CInt(DatabaseFuncs.LookupIntegerField("UtilityID", "ProgramType", "ID=" & sProg, -1, GlobalVars.FinalDatabase)))
        Finally
            GlobalVars.iDefaultUtility = iUtil : GlobalVars.iDefaultProgramType = iProg : GlobalVars.iDefaultIncentiveProgram = iInc
            GlobalVars.SaveGlobalVars()
        End Try
    End Sub

    <Fact>
    Public Sub NewProjectRefusesIllegalNamesAndTakesATypedOrChosenSponsor()
        TestDatabases.Start()
        ' A slash counts as an illegal character in a project name, while a space does not.
        Assert.True(Utils.bHasIllegalChars("Bad/Name"))
        Assert.False(Utils.bHasIllegalChars("Good Name"))
        Dim sProg As String = DatabaseFuncs.ProgramTypeID2FullName("1")
        ' Both calls pass the same sponsor name and 0 as the sponsor ID.
        Dim iA As Short = DatabaseFuncs.CreateNewProject("Wizard A", "Wizard New Sponsor", 0, sProg, GlobalVars.ApplicationType.NORMAL_SPC, 1)
        Dim iB As Short = DatabaseFuncs.CreateNewProject("Wizard B", "Wizard New Sponsor", 0, sProg, GlobalVars.ApplicationType.NORMAL_SPC, 1)
        ' A missing project row gives -1 here, which would then find no sponsor name.
        Dim iSponA As Short = DatabaseFuncs.LookupIntegerField("SponsorID", "Project", "ID=" & iA, -1, GlobalVars.FinalDatabase)
        Assert.Equal("Wizard New Sponsor", DatabaseFuncs.LookupStringField("Name", "Sponsor", "ID=" & iSponA, "", GlobalVars.FinalDatabase))
        ' The second project chose the sponsor the first one typed.
        Assert.Equal(iSponA, DatabaseFuncs.LookupIntegerField("SponsorID", "Project", "ID=" & iB, -1, GlobalVars.FinalDatabase))
    End Sub

    <Fact>
    Public Sub CustomerPageSavesTheCustomerUnderTheSponsorIntoTheFinalDatabase()
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject("Wizard Pages", "Wizard Pages Sponsor", 0, DatabaseFuncs.ProgramTypeID2FullName("1"), GlobalVars.ApplicationType.NORMAL_SPC, 1)
        ' The project is made in the final database, then copied alone into the cleared working
        ' database, where the page edits it; the assertion reads the final database, so the save
        ' must carry the customer across.
        DatabaseFuncs.ClearWorkingDB()
        DatabaseFuncs.CopyToWorkingDB("Wizard Pages")
        ' The empty customer row must exist before InitCustomerData so the page has a customer to
        ' show.
        DatabaseFuncs.CreateNewEmptyCustomer(iProj)
        Dim frm As frmCustomerData1 = frmCustomerData1.DefInstance
        frm.InitCustomerData()
        frm.DoFormDisplay(1)
        frm.txtCustName.Text = "Wizard Customer"
        frm.SpcNavBar1.cmdSave.PerformClick()
        frm.Close()
        Dim iSpon As Short = DatabaseFuncs.LookupIntegerField("SponsorID", "Project", "ID=" & iProj, -1, GlobalVars.FinalDatabase)
        ' The customer is looked up by the project's SponsorID, so it must be stored under that
        ' sponsor.
        Assert.Equal("Wizard Customer", DatabaseFuncs.LookupStringField("Name", "Customer", "SponsorID=" & iSpon, "", GlobalVars.FinalDatabase))
    End Sub

    <Fact>
    Public Sub PromptOkLeavesTheOwnerEnabledForTheNextPrompt()
        ' newApp asks for the name right after the Create/Edit choice; the second prompt needs its owner enabled.
        TestDatabases.Start()
        Dim owner As New Form
        owner.Show()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' Stopped at its first tick, so OK is clicked on the text prompt
                               ' exactly once while GetTextInput's modal loop runs.
                               t.Stop()
                               frmTextInputPrompt.DefInstance.cmdOK.PerformClick()
                           End Sub
        t.Start()
        Dim sName As String = ""
        ' OK is clicked without typing, so the prompt's default text is what comes back through
        ' sName, and GetTextInput returns 1.
        Assert.Equal(1, CInt(InputBoxFuncs.GetTextInput("Name", "Wizard Typed", owner, "", sName)))
        Assert.Equal("Wizard Typed", sName)
        Assert.True(owner.Enabled)
        owner.Close()
    End Sub

    <Fact>
    Public Sub MeasureListOpensTheFirstCalculatorFormOfEachChosenType()
        TestDatabases.Start()
        Dim n As Integer = 0
        ' One project is made per measured-savings retrofit measure type in each category of the
        ' default utility.
        For Each sCat As String In Utils.ApplicationCategoryStrArr(GlobalVars.iDefaultUtility)
            For Each sType As String In Utils.MeasureNamesToStrArr(Utils.EndUseTypeStrToID(sCat), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS, GlobalVars.InstallType.RETROFIT, GlobalVars.iDefaultUtility, GlobalVars.ApplicationType.NORMAL_SPC, True)
                ' n makes each project name unique, such as "Wizard Measures 3", because
                ' CopyToWorkingDB selects by name.
                n += 1
                Dim iProj As Short = DatabaseFuncs.CreateNewProject("Wizard Measures " & n, "Wizard Meas Sponsor", 0, DatabaseFuncs.ProgramTypeID2FullName("1"), GlobalVars.ApplicationType.NORMAL_SPC, 1)
                DatabaseFuncs.ClearWorkingDB()
                DatabaseFuncs.CopyToWorkingDB("Wizard Measures " & n)
                ' The site ID returned by CreateNewEmptySite becomes the new meter's site.
                DatabaseFuncs.CreateNewEmptyMeter(DatabaseFuncs.CreateNewEmptySite(iProj))
                DatabaseFuncs.CreateNewEmptyMeasure(iProj)
                Dim frm As frmMeasureData1 = frmMeasureData1.DefInstance
                frm.InitMeasureData()
                frm.DoFormDisplay(1)
                frm.cmbSelSite.SelectedIndex = 0
                frm.txtName.Text = "Wizard Measure"
                frm.cmbCategory.Text = sCat
                frm.cmbCalcMethod.Text = Utils.CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
                frm.cmbNewInstall.SelectedIndex = 0
                frm.cmbMeasureType.Text = sType
                frm.txtCost.Text = "1000"
                ' Measure Details saves the page first; the measure type stored in the working
                ' database must match the chosen name.
                frm.cmdMeasureDetails.PerformClick()
                ' The list hides itself behind the calculator form FormStack names for the saved type.
                Dim iType As Short = DatabaseFuncs.LookupIntegerField("MeasureTypeID", "Measure", "ID IN (SELECT MeasureID FROM ProjectMeasure WHERE ProjectID=" & iProj & ")", -1, GlobalVars.WorkingDatabase)
                Assert.Equal(DatabaseFuncs.MeasureTypeStrToID(sType), iType)
                Dim dlg As Form = FormStack.getMeasureForm(iType, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
                Assert.False(frm.Visible, sType)
                ' sType is the failure message, so a failing case names its measure type.
                Assert.True(dlg IsNot Nothing AndAlso dlg.Visible, sType)
                ' Closed, not hidden: a hidden page keeps the focus, and the prompts later tests answer would not get it.
                dlg.Close()
            Next
        Next
    End Sub

    <Fact>
    Public Sub ImportCopiesACalculatorMeasureIntoTheProjectUnderANewID()
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject("Wizard Import", "Wizard Imp Sponsor", 0, DatabaseFuncs.ProgramTypeID2FullName("1"), GlobalVars.ApplicationType.NORMAL_SPC, 1)
        ' Project 0 is the calculator's, so this is a calculator measure of the kind the import
        ' lists.
        Dim iCal As Short = DatabaseFuncs.CreateNewEmptyMeasure(0)
        ' One column is set per UPDATE, taking the current default program type and incentive
        ' program.
        For Each f In {"Name='Wizard Calc'", "ProgramTypeID=" & GlobalVars.iDefaultProgramType, "IncentiveProgramID=" & GlobalVars.iDefaultIncentiveProgram, "MeasureTypeID=1", "CalcMethodID=1"}
            GlobalVars.FinalDatabase.Execute("UPDATE Measure SET " & f & " WHERE ID=" & iCal)
        Next
        DatabaseFuncs.ClearWorkingDB()
        DatabaseFuncs.CopyToWorkingDB("Wizard Import")
        DatabaseFuncs.CreateNewEmptyCustomer(iProj)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        Dim frm As frmApplicationScope = frmApplicationScope.DefInstance
        frm.Show()
        ' Unlike Answer, this timer keeps clicking until stopped after the import returns: the
        ' combo takes "Wizard Calc" when offered, and a text prompt gets "10".
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each p As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not p.Visible Then Continue For
                                   If TypeOf p Is frmComboInputPrompt Then
                                       Dim c = DirectCast(p, frmComboInputPrompt)
                                       If c.cmbUserInput.Items.Contains("Wizard Calc") Then c.cmbUserInput.Text = "Wizard Calc"
                                       c.cmdOK.PerformClick()
                                   ElseIf TypeOf p Is frmTextInputPrompt Then
                                       DirectCast(p, frmTextInputPrompt).txtUserInput.Text = "10"
                                       DirectCast(p, frmTextInputPrompt).cmdOK.PerformClick()
                                   ElseIf TypeOf p Is frmMultiTextInputPrompt Then
                                       DirectCast(p, frmMultiTextInputPrompt).cmdOK.PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        frm.cmdImportMeasure.PerformClick()
        t.Stop()
        frm.Close()
        Dim iNew As Short = DatabaseFuncs.LookupIntegerField("MeasureID", "ProjectMeasure", "ProjectID=" & iProj, -1, GlobalVars.WorkingDatabase)
        Assert.NotEqual(iCal, iNew)
        Assert.Equal("Wizard Calc", DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & iNew, "", GlobalVars.WorkingDatabase))
        ' The "10" typed into the text prompt is what becomes the new measure's cost.
        Assert.Equal(10.0, CDbl(DatabaseFuncs.LookupStringField("Cost", "Measure", "ID=" & iNew, "", GlobalVars.WorkingDatabase)))
        ' The calculator measure still belongs to project 0 in the final database, so it was
        ' copied, not moved.
        Assert.Equal(0S, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & iCal, -1, GlobalVars.FinalDatabase))
    End Sub

    <Fact>
    Public Sub LoweringTheMeasureCountRemovesTheChosenMeasureFromTheProject()
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject("Wizard Delete", "Wizard Del Sponsor", 0, DatabaseFuncs.ProgramTypeID2FullName("1"), GlobalVars.ApplicationType.NORMAL_SPC, 1)
        DatabaseFuncs.CreateNewEmptyCustomer(iProj)
        DatabaseFuncs.CreateNewEmptySite(iProj)
        ' Two empty measures are made: iKeep first, then iGone.
        Dim iKeep As Short = DatabaseFuncs.CreateNewEmptyMeasure(iProj), iGone As Short = DatabaseFuncs.CreateNewEmptyMeasure(iProj)
        DatabaseFuncs.ClearWorkingDB()
        DatabaseFuncs.CopyToWorkingDB("Wizard Delete")
        Dim frm As frmApplicationScope = frmApplicationScope.DefInstance
        frm.Show()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each p As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If p.Visible AndAlso TypeOf p Is frmComboInputPrompt Then
                                       ' Every combo prompt takes its second entry, which the
                                       ' assertions below expect to be iGone.
                                       DirectCast(p, frmComboInputPrompt).cmbUserInput.SelectedIndex = 1
                                       DirectCast(p, frmComboInputPrompt).cmdOK.PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        ' The first count entry lowers the count below the two measures made, so saving asks which
        ' one to drop.
        frm.cmbNumMeasure.SelectedIndex = 0
        frm.SpcNavBar1.cmdSave.PerformClick()
        t.Stop()
        frm.Close()
        ' Both databases are checked; -1 is the fallback when no ProjectMeasure row matches, so
        ' the dropped measure must have lost its link in each.
        For Each db In {GlobalVars.WorkingDatabase, GlobalVars.FinalDatabase}
            Assert.Equal(-1S, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & iGone, -1, db))
            Assert.Equal(iProj, DatabaseFuncs.LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & iKeep, -1, db))
        Next
    End Sub
End Class
