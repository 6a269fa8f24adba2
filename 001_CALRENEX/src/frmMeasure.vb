' Lets the user create a new calculated measure, edit a saved one, e-mail a saved one, or build a
' project around one, and drives the next step for each. Load picks a starting mode in iMode and a
' panel. The option buttons then call createCalcMeasure, editCalcMeasure or emailCalcMeasure,
' which reset shared globals for the database year, rebuild lstMeasures through LoadRecords and
' swap the visible panel. On the create panel four combo boxes cascade (category, calculation
' method, install type, measure type), and EnableControls unlocks each box only once the boxes
' before it are chosen. Next dispatches on iMode to PerformCreateCalcMeasure or
' PerformEmailEditCalcMeasure, which fill the working database and open a measure form or an
' e-mail dialog.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports EngageAPI

Friend Class frmMeasure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One entry per row of lstMeasures, in the same order, so a list index addresses its record
    ''' directly. LoadRecords fills it, and PerformEmailEditCalcMeasure, cmdNewProject_Click, the
    ''' Delete key handler and GetIndexForIDNum read it.
    ''' </summary>
    Private pId() As TypeMeasureIDs

    ''' <summary>
    ''' One stand-alone measure as read by LoadRecords. name_Renamed is the trimmed measure name,
    ''' used both in the list text and as the e-mail file name. Util is derived from the program
    ''' type rather than read directly.
    ''' </summary>
    Private Structure TypeMeasureIDs
        Dim ID As Integer
        Dim MeasType As Short
        Dim measYear As Short
        Dim iCalcMethod As CALRENEX.GlobalVars.CalcMethod
        Dim HasEarlyRet As Boolean
        Dim Util As CALRENEX.GlobalVars.Utility
        Dim IncentiveProgram As Short
        Dim name_Renamed As String
    End Structure

    ''' <summary>
    ''' Values of iMode. The load and e-mail modes share PerformEmailEditCalcMeasure, which branches
    ''' on iMode again for its final step.
    ''' </summary>
    Const LOAD_CALC_MEASURE As Short = 0
    Const EMAIL_CALC_MEASURE As Short = 1
    Const CREATE_CALC_MEASURE As Short = 2

    ''' <summary>
    ''' Current action, chosen by Load or by the option buttons, and read by cmdNextPage_Click to
    ''' decide what Next does.
    ''' </summary>
    Dim iMode As Short

    Private Sub Measure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
        ' With Finish and Save disabled, the form moves on only through Next, Back or Home on the
        ' nav bar.
        SpcNavBar1.FinishEnabled = False
        SpcNavBar1.SaveEnabled = False

        ' With BELRAVEL as the default utility, creating measures and making projects are unavailable,
        ' and the form opens in edit mode.
        If iDefaultUtility = Utility.BELRAVEL Then
            cmdNewProject.Visible = False
        Else
            cmdNewProject.Visible = True
        End If

        ' Sets the shared project year before a mode is chosen, so the first list load and the
        ' create path see the same year.
        iProjectYear = 2012
        SetDefaultProjectYear(2012)

        If iDefaultUtility <> Utility.BELRAVEL Then
            iMode = CREATE_CALC_MEASURE
            LoadFormIntoPanel(pnlCreate, pnlMain)
            ' If Checked actually changes, CheckedChanged raises ActionChanged, which runs
            ' createCalcMeasure and reloads the list and panel.
            optCreate.Checked = True
        Else
            iMode = LOAD_CALC_MEASURE
            LoadFormIntoPanel(pnlCreate, pnlMain)
            ' If Checked actually changes, ActionChanged runs editCalcMeasure, which swaps
            ' pnlCreate for pnlMeasures and loads the saved measures.
            optEdit.Checked = True
            ' Disabling optCreate keeps the user from switching into create mode in this
            ' configuration.
            optCreate.Enabled = False
        End If

        ' Starts the combo cascade: the category box gets its placeholder at index 0, and its
        ' change handler rebuilds the boxes below it.
        LoadCategoryBox()
    End Sub

    ''' <summary>
    ''' Returning without calling the base class keeps the form open when HandleQueryUnload
    ''' refuses the close command.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of a WM_SYSCOMMAND wParam are used internally by Windows, so they are
        ' masked off before comparing with SC_CLOSE, which covers both the title-bar close button
        ' and the system-menu Close.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then Return
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Shows the form with its header. In step-by-step entry mode, a result of 1 from
    ''' ProcessStepByStep advances at once, exactly as if the user had pressed Next. The four ID
    ''' parameters are not read here.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SetFormHeader(Me, "New Measure", "")

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' First disables the three dependent boxes, then re-enables each one whose prerequisites are
    ''' all off their index-0 placeholder. For example, with a category chosen and the method still
    ''' at its placeholder, only cmbCalcMethod ends up enabled. cmbCategory itself is never
    ''' disabled.
    ''' </summary>
    Private Sub EnableControls()
        EnableControl(cmbCalcMethod, False)
        EnableControl(cmbNewInstall, False)
        EnableControl(cmbMeasureType, False)

        If cmbNewInstall.SelectedIndex <> 0 And cmbCalcMethod.SelectedIndex <> 0 And cmbCategory.SelectedIndex <> 0 Then
            EnableControl(cmbMeasureType, True)
        End If

        If cmbCalcMethod.SelectedIndex <> 0 And cmbCategory.SelectedIndex <> 0 Then
            EnableControl(cmbNewInstall, True)
        End If

        If cmbCategory.SelectedIndex <> 0 Then
            EnableControl(cmbCalcMethod, True)
        End If
    End Sub

    Private Sub Measure_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Measure_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Any exception from either Perform method is shown in a message box and stops there, so the
    ''' form stays open on its current panel.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        Try
            Select Case iMode
                Case LOAD_CALC_MEASURE
                    PerformEmailEditCalcMeasure()

                Case CREATE_CALC_MEASURE
                    PerformCreateCalcMeasure()

                Case EMAIL_CALC_MEASURE
                    PerformEmailEditCalcMeasure()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Accessing Measure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Hides both content panels so that only the one LoadFormIntoPanel shows next is visible.
    ''' </summary>
    Private Sub HidePanels()
        pnlCreate.Hide()
        pnlMeasures.Hide()
    End Sub

    ''' <summary>
    ''' Reparents the chosen panel into the host panel and docks it to fill it, after hiding both
    ''' panels. Colours are then reapplied to the whole form, now that the panel sits under a new
    ''' parent.
    ''' </summary>
    Private Sub LoadFormIntoPanel(ByRef ctrlChild As Panel, ByRef ctrlParent As Panel)
        HidePanels()
        ctrlChild.Parent = ctrlParent
        ctrlChild.Dock = DockStyle.Fill
        ctrlChild.Show()
        ctrlParent.Update()
        SetFormColors(Me)
    End Sub

    ''' <summary>
    ''' Dispatches on the sender's Name, so the option buttons must keep the names optCreate,
    ''' optEdit and optEmail for this to work.
    ''' </summary>
    Private Sub ActionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCreate.CheckedChanged, optEdit.CheckedChanged, optEmail.CheckedChanged

        Select Case sender.name
            Case "optCreate"
                createCalcMeasure()
            Case "optEdit"
                editCalcMeasure()
            Case "optEmail"
                emailCalcMeasure()
        End Select

    End Sub

    ''' <summary>
    ''' Switches to create mode. It resets the year and the working database, then reloads the
    ''' saved-measure list even though the create panel is shown, so lstMeasures holds current rows
    ''' with the first one selected.
    ''' </summary>
    Private Sub createCalcMeasure()
        iMode = CREATE_CALC_MEASURE

        iProjectYear = 2012
        SetDefaultProjectYear(2012)

        ' "Default" and the year call select the working database that the next steps use.
        sCurrentDatabaseFile = "Default"
        SetWorkingDataBasebyYear(2012)
        LoadRecords()

        If lstMeasures.Items.Count > 0 Then
            lstMeasures.SelectedIndex = 0
        End If

        LoadFormIntoPanel(pnlCreate, pnlMain)
        SetFormHeader(Me, "Create New Measure", "")
    End Sub

    ''' <summary>
    ''' Switches to edit mode. DEFAULT_SUBMITTAL_FILE is pointed at the blank template for the fixed
    ''' year, which SaveToDB later copies, and FinalDatabase is cleared. LoadRecords does not depend
    ''' on FinalDatabase, because it reads the year-specific connections directly.
    ''' </summary>
    Private Sub editCalcMeasure()
        iMode = LOAD_CALC_MEASURE

        iProjectYear = 0  'just to build the measure list
        DEFAULT_SUBMITTAL_FILE = "Blank" & 2012 & ".MDB"
        sCurrentDatabaseFile = "Default"
        FinalDatabase = Nothing
        SetWorkingDataBasebyYear(2012)
        Label2.Text = "Select the measure you would like to edit, and click 'Next'."
        LoadRecords()

        ' Preselects the first row so that Next works without a click. An empty list leaves
        ' SelectedIndex at -1, which the Perform method rejects with a message.
        If lstMeasures.Items.Count > 0 Then
            lstMeasures.SelectedIndex = 0
        End If

        LoadFormIntoPanel(pnlMeasures, pnlMain)
        SetFormHeader(Me, "Edit Measure", "")
    End Sub

    ''' <summary>
    ''' Same setup as editCalcMeasure, differing only in the mode and the prompt text.
    ''' PerformEmailEditCalcMeasure uses the mode to save a copy to a file instead of opening the
    ''' measure form.
    ''' </summary>
    Private Sub emailCalcMeasure()
        iProjectYear = 0  'just to build the measure list
        iMode = EMAIL_CALC_MEASURE

        DEFAULT_SUBMITTAL_FILE = "Blank" & 2012 & ".MDB"
        sCurrentDatabaseFile = "Default"
        FinalDatabase = Nothing
        SetWorkingDataBasebyYear(2012)
        Label2.Text = "Select the measure you would like to E-Mail, and click 'Next'."
        LoadRecords()

        If lstMeasures.Items.Count > 0 Then
            lstMeasures.SelectedIndex = 0
        End If

        LoadFormIntoPanel(pnlMeasures, pnlMain)
        SetFormHeader(Me, "Email Measure", "")
    End Sub

    ''' <summary>
    ''' A change of method rebuilds the install-type box, which in turn rebuilds the measure-type
    ''' box, and then the enabled state of each box is refreshed.
    ''' </summary>
    Private Sub cmbCalcMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCalcMethod.SelectedIndexChanged
        LoadNewInstallBox()
        EnableControls()
    End Sub

    Private Sub cmbMeasureType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMeasureType.SelectedIndexChanged
        EnableControls()
    End Sub

    ''' <summary>
    ''' A change of install type rebuilds only the measure-type box, the last step of the cascade.
    ''' </summary>
    Private Sub cmbNewInstall_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNewInstall.SelectedIndexChanged
        LoadMeasureTypeBox()
        EnableControls()
    End Sub

    ''' <summary>
    ''' A change of category rebuilds every box below it, by way of LoadCalcMethodBox and the
    ''' handlers that it calls.
    ''' </summary>
    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        LoadCalcMethodBox()
        EnableControls()
    End Sub

    ''' <summary>
    ''' If the category box has been left with no text, it is refilled and reset to its placeholder
    ''' before the enabled states are refreshed.
    ''' </summary>
    Private Sub txtMeasureName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMeasureName.Validated
        If cmbCategory.Text = "" Then
            LoadCategoryBox()
        End If

        EnableControls()
    End Sub

    ''' <summary>
    ''' Saves the window position before leaving, so the next Activated handler places the form
    ''' where the user left it.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub


    Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Returns True only for a name that is non-empty, not already used by a stand-alone measure
    ''' (linked to project 0, the same link LoadRecords lists), and free of illegal characters.
    ''' Blank and duplicate names show their own message first. Apostrophes are doubled so that a
    ''' quote in the name cannot end the SQL string literal.
    ''' </summary>
    Private Function ValidMeasureName(ByRef sMeasureName As String) As Boolean
        Dim rs As ADODB.Recordset
        ValidMeasureName = False
        Select Case sMeasureName
            Case ""
                MsgBox("Please Enter a Measure Name'", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
                Exit Function
            Case Else
                rs = New ADODB.Recordset
                ' The query runs against FinalDatabase, so it checks whichever connection that
                ' global holds at the time of the call.
                rs.Open("SELECT m.ID FROM Measure m, ProjectMeasure pm WHERE m.ID=pm.MeasureID AND pm.ProjectID=" & CLng(0) & " AND m.Name='" & Replace(sMeasureName, "'", "''") & "'", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
                If CountRecords(rs) > 0 Then
                    MsgBox("A measure named '" & sMeasureName & "' already exists", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
                    txtMeasureName.Focus()
                Else
                    ' A name that passes the duplicate check can still fail here if
                    ' bHasIllegalChars finds a forbidden character.
                    ValidMeasureName = (Not bHasIllegalChars(sMeasureName))
                End If

                rs.Close()
                Exit Function
        End Select

    End Function

    ''' <summary>
    ''' Lists the categories for the default utility after a placeholder at index 0. Setting index 0
    ''' can raise the change handler, which rebuilds the calculation-method box for the placeholder
    ''' text.
    ''' </summary>
    Private Sub LoadCategoryBox()
        Dim sCatArr() As String
        Dim sCat As String
        sCatArr = CategoryStrArr(iDefaultUtility)

        cmbCategory.Items.Clear()
        cmbCategory.Items.Add("---- Select Category ----")
        For Each sCat In sCatArr
            cmbCategory.Items.Add(sCat)
        Next sCat

        cmbCategory.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Maps the category text to an end-use type and lists the calculation methods allowed for it
    ''' and for the default utility.
    ''' </summary>
    Private Sub LoadCalcMethodBox()
        Dim iEndUseType As EndUseType
        Dim sCalcMethArr() As String
        Dim sCalcMeth As String

        iEndUseType = EndUseTypeStrToID(cmbCategory.Text)
        sCalcMethArr = CalcMethodStrArr(iDefaultUtility, iEndUseType)

        cmbCalcMethod.Items.Clear()
        cmbCalcMethod.Items.Add("---- Select Calculation Method ----")
        For Each sCalcMeth In sCalcMethArr
            cmbCalcMethod.Items.Add(sCalcMeth)
        Next sCalcMeth

        ' A count of 2 means the placeholder plus one real method, so that method is preselected.
        ' For example, if the array holds only one method, index 1 is chosen and the user skips
        ' this step.
        If cmbCalcMethod.Items.Count = 2 Then
            cmbCalcMethod.SelectedIndex = 1   ' select the measured savings or deemed savings option, but not both
        Else
            cmbCalcMethod.SelectedIndex = 0
        End If
        ' The explicit call rebuilds the install-type box from the new selection. The
        ' SelectedIndex assignment above may already have raised the same handler, so the rebuild
        ' can run more than once.
        cmbCalcMethod_SelectedIndexChanged(Me, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Lists the install types valid for the chosen category and method, auto-selecting the only
    ''' one when exactly one exists, and then forces the measure-type box to rebuild.
    ''' </summary>
    Private Sub LoadNewInstallBox()
        Dim iEndUseType As EndUseType
        Dim mCalcMeth As CalcMethod
        Dim sNewInstallArr() As String
        Dim sNewInstall As String

        iEndUseType = EndUseTypeStrToID(cmbCategory.Text)
        mCalcMeth = CalcMethodName2ID(cmbCalcMethod.Text)
        sNewInstallArr = InstallTypeStrArr(iEndUseType, mCalcMeth)

        cmbNewInstall.Items.Clear()
        cmbNewInstall.Items.Add("---- Select Install Type ----")
        For Each sNewInstall In sNewInstallArr
            cmbNewInstall.Items.Add(sNewInstall)
        Next sNewInstall

        If cmbNewInstall.Items.Count = 2 Then
            cmbNewInstall.SelectedIndex = 1   ' select the normal system measures option, not the early vs normal diff
        Else
            cmbNewInstall.SelectedIndex = 0
        End If

        cmbNewInstall_SelectedIndexChanged(Me, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Lists the measure types for the chosen category, method, install type and default utility.
    ''' It ends the cascade, so nothing further is rebuilt from here.
    ''' </summary>
    Private Sub LoadMeasureTypeBox()
        Dim iEndUseType As EndUseType
        Dim mCalcMeth As CalcMethod
        Dim iInstallType As InstallType
        Dim mSelApplicType As ApplicationType
        Dim sMeasureNameArr() As String
        Dim sMeasureName As String

        cmbMeasureType.Items.Clear()
        iEndUseType = EndUseTypeStrToID(cmbCategory.Text)
        mCalcMeth = CalcMethodName2ID(cmbCalcMethod.Text)
        iInstallType = InstallTypeStrToID(cmbNewInstall.Text)
        sMeasureNameArr = MeasureNamesToStrArr(iEndUseType, mCalcMeth, iInstallType, iDefaultUtility, mSelApplicType, True)

        cmbMeasureType.Items.Add("---- Select Measure Type ----")
        For Each sMeasureName In sMeasureNameArr
            cmbMeasureType.Items.Add(sMeasureName)
        Next sMeasureName

        ' As in the other boxes, a single real entry is preselected, which leaves all four boxes
        ' filled when each step has only one choice.
        If cmbMeasureType.Items.Count = 2 Then
            cmbMeasureType.SelectedIndex = 1   ' select the EE lighting option, not lighting with/without controls
        Else
            cmbMeasureType.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Creates a new calculated measure and opens its entry form. The steps are: validate the name
    ''' and the four boxes, convert the box texts to IDs, refuse blocked or missing measure forms,
    ''' clear the working database, create the measure and its questionnaire record, add
    ''' type-specific entries, copy to the working database, stamp the measure's attributes, and
    ''' then hand over to the measure form.
    ''' </summary>
    Private Sub PerformCreateCalcMeasure()
        Dim QuestionnaireForm As New EarlyRetirement.EarlyRetirementQuestionnaire
        Dim iApproach As Approach
        Dim iCalcMethod As CalcMethod
        Dim iInstallType As InstallType
        Dim iEndUseType As EndUseType
        Dim iMeasureType As MeasureType
        ' Only trailing spaces are removed, so leading spaces stay part of the name that is
        ' validated and saved.
        Dim sMeasureName As String = txtMeasureName.Text.TrimEnd(" "c)
        Dim f As Form


        If Not ValidMeasureName(sMeasureName) Then
            MsgBox("Measure name contains illegal characters, please remove any /, \, :, *, ?, """", <, >, or | characters")
            txtMeasureName.Focus()
            Exit Sub
        End If

        ' Runs after the name check, so a bad name is reported before any unselected box.
        If Not ValidMeasure() Then
            Exit Sub
        End If

        iEndUseType = EndUseTypeStrToID(cmbCategory.Text)                 'Find Category type
        iCalcMethod = CalcMethodName2ID(cmbCalcMethod.Text)              'Find Calculation Type
        iInstallType = InstallTypeStrToID(cmbNewInstall.Text)              'Find Install Type
        iMeasureType = CType(MeasureTypeStrToID(cmbMeasureType.Text), MeasureType)                 'Find Measure Type

        ' Every measure made on this form gets the calculated approach, whatever method was
        ' chosen.
        iApproach = Approach.APPROACH_CALCULATED                      ' not Prescriptive or project

        ' The questionnaire needs its type, year and customer type before SaveToDatabase writes it
        ' for the new measure ID.
        QuestionnaireForm.Type = iMeasureType
        QuestionnaireForm.ProjectYear = iProjectYear
        QuestionnaireForm.CustomerType = iProjType

        ' These gates run before any database change, so a refused measure leaves the working and
        ' final data as they were. The long list is blocked only when bAllowEngage is False and
        ' the method is measured savings.
        If iMeasureType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING Then
            BELRAVELPeakLightingApp.ShowUnallowedMessage()
            Exit Sub
        ElseIf (Not bAllowEngage And _
                iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS And (iMeasureType = MeasureType.TYPE_CHILLER_VSD Or iMeasureType = MeasureType.TYPE_COOLING_TOWER_VSD Or iMeasureType = MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE Or iMeasureType = MeasureType.TYPE_ECONO_CYCLE Or iMeasureType = MeasureType.TYPE_ECONO_CYCLE_ENGAGE Or iMeasureType = MeasureType.TYPE_HVAC Or iMeasureType = MeasureType.TYPE_HVAC_ENGAGE Or iMeasureType = MeasureType.TYPE_HVAC_VSD_ENGAGE Or iMeasureType = MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE Or iMeasureType = MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE Or iMeasureType = MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE Or iMeasureType = MeasureType.TYPE_VSD Or iMeasureType = MeasureType.TYPE_VAV_RETROFIT_ENGAGE Or iMeasureType = MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE Or iMeasureType = MeasureType.TYPE_COOLROOF_ENGAGE)) Then
            MsgBox("The selected measure is currently under development.", MsgBoxStyle.Information, gsAppName)
            Exit Sub
        Else
            ' getMeasureForm returns Nothing when no entry form exists for this type and method
            ' pair, and that ends creation with a message.
            f = getMeasureForm(iMeasureType, iCalcMethod)

            If f Is Nothing Then
                MsgBox("The selected measure is currently unavailable.", MsgBoxStyle.Information, gsAppName)
                Exit Sub
            End If
        End If

        ' The working database is emptied first, and iCurCalcMeasure then holds the new measure's
        ' ID, which every call below writes to.
        ClearWorkingDB()
        iCurCalcMeasure = CreateNewEmptyMeasure(0)

        QuestionnaireForm.SaveToDatabase(iCurCalcMeasure, FinalDatabase)

        ' Each measured-savings type gets its detail records here. Several HVAC-family types share
        ' CreateHVACEntry, most other types use CreateMeasureEntry with their own table name, and
        ' all the variants that use the EngageMeasure table pass their own type, so the shared
        ' table keeps them apart.
        If iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS Then                   'Measured savings ONLY
            Select Case iMeasureType
                Case MeasureType.TYPE_LIGHTING
                    CreateLightingEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_LIGHTING_CONTROL
                    CreateLightingControlEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_HVAC
                    CreateHVACEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_VSD
                    CreateVSDEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_BOILER
                    CreateBoilerEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_PVSD
                    CreatePVSDEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_INJ_MOLD
                    CreateInjMolderEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_MOTOR
                    CreateMotorEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_AIR_COMP
                    CreateAirCompEntry(iCurCalcMeasure, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_ECONO_CYCLE
                    CreateHVACEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_DAIRY_PUMP
                    CreateDairyPumpEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_COOLROOF
                    CreateCoolRoofEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_CHILLER_VSD
                    CreateHVACEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_DEMAND_CONTROL_VENT
                    CreateMeasureEntry(iCurCalcMeasure, "DCVMeasure", MeasureType.TYPE_DEMAND_CONTROL_VENT, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_GARAGE_CO_SENSOR
                    CreateMeasureEntry(iCurCalcMeasure, "COSensorMeasure", MeasureType.TYPE_GARAGE_CO_SENSOR, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_WET_CLEANING
                    CreateMeasureEntry(iCurCalcMeasure, "WetCleaningMeasure", MeasureType.TYPE_WET_CLEANING, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_PULSE_COOLING
                    CreateMeasureEntry(iCurCalcMeasure, "PCDMeasure", MeasureType.TYPE_PULSE_COOLING, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_DRIP_IRRIGATION
                    CreateMeasureEntry(iCurCalcMeasure, "DripIrrigationMeasure", MeasureType.TYPE_DRIP_IRRIGATION, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_PUMP_OFF_CONTROL
                    CreateMeasureEntry(iCurCalcMeasure, "PumpOffControllerMeasure", MeasureType.TYPE_PUMP_OFF_CONTROL, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_WASTEWATER_RETRO
                    CreateMeasureEntry(iCurCalcMeasure, "WastewaterMeasure", MeasureType.TYPE_WASTEWATER_RETRO, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_THERMAL_OXIDIZER
                    CreateMeasureEntry(iCurCalcMeasure, "ThermalOxidizerMeasure", MeasureType.TYPE_THERMAL_OXIDIZER, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_PROCESS_CHILLER
                    CreateMeasureEntry(iCurCalcMeasure, "ProcessChillerMeasure", MeasureType.TYPE_PROCESS_CHILLER, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_REFRIGERATED_TANK
                    CreateMeasureEntry(iCurCalcMeasure, "TankinsMeasure", MeasureType.TYPE_REFRIGERATED_TANK, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_COOLING_TOWER_VSD
                    CreateHVACEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_RAPID_CLOSE_DOORS
                    CreateMeasureEntry(iCurCalcMeasure, "RCDoorMeasure", MeasureType.TYPE_RAPID_CLOSE_DOORS, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                    CreatePeakLightingEntry(iCurCalcMeasure)

                Case MeasureType.TYPE_STEAM_TRAP
                    CreateMeasureEntry(iCurCalcMeasure, "SteamTrapMeasure", MeasureType.TYPE_STEAM_TRAP, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_LOW_SHGC_WINDOWS
                    CreateMeasureEntry(iCurCalcMeasure, "LowSHGCWindowsMeasure", MeasureType.TYPE_LOW_SHGC_WINDOWS, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_PUMPING_SYSTEM 'Pumping System Measure
                    CreateMeasureEntry(iCurCalcMeasure, "PumpSystemMeasure", MeasureType.TYPE_PUMPING_SYSTEM, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_ECONO_CYCLE_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_ECONO_CYCLE_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_HVAC_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_HVAC_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_HVAC_VSD_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_HVAC_VSD_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_VAV_RETROFIT_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_VAV_RETROFIT_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_FAN_SYSTEM 'Fan System Measure
                    CreateMeasureEntry(iCurCalcMeasure, "FanSystemMeasure", MeasureType.TYPE_FAN_SYSTEM, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case MeasureType.TYPE_COOLROOF_ENGAGE 'Engage Measures
                    CreateMeasureEntry(iCurCalcMeasure, "EngageMeasure", MeasureType.TYPE_COOLROOF_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)

                Case Else
                    MsgBox("This measure type does not exist.", MsgBoxStyle.Exclamation, gsAppName)
            End Select
        ElseIf iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then                           ' Rebate Measures
        End If

        ' Copies into the working database before the Set calls below, so the attributes are
        ' applied to the measure after it has been created there.
        CopyToWorkingDB("Energy Savings Calculator", Nothing)

        SetMeasureApproach(iCurCalcMeasure, iApproach)                     'update Approach value
        SetMeasureType(iCurCalcMeasure, iMeasureType)       'update measure type
        SetMeasureName(iCurCalcMeasure, sMeasureName)       'update measure name
        SetMeasureCalcMethod(iCurCalcMeasure, iCalcMethod)      'update Perscriptive and Project measure calculation method
        SetMeasureEndUseType(iCurCalcMeasure, iEndUseType)   'update Perscriptive and Project measure end use type
        SetMeasureInstallType(iCurCalcMeasure, iInstallType)    'update Perscriptive and Project measure Install Type
        ' Program type and incentive program come from the current defaults. Edit mode later
        ' refuses to open a measure whose incentive program differs from the default at that time.
        SetMeasureProgramType(iCurCalcMeasure, iDefaultProgramType)
        SetMeasureIncentiveProgram(iCurCalcMeasure, iDefaultIncentiveProgram)

        SavePosition(Me, False)
        ' The application state is switched to calculation mode before the measure form is shown.
        iAppState = ApplicationState.APP_CALC

        ' The measure form is shown first, this form is pushed on FormStack so that Back can
        ' return to it, and then this form is hidden. CallDoFormDisplay passes the new measure ID
        ' in the fourth position.
        f.Show()
        FormStack.PushForm(Me)
        Me.Visible = False

        CallDoFormDisplay(0, 0, 0, iCurCalcMeasure, f)


    End Sub

    ''' <summary>
    ''' Checks the boxes in cascade order and stops at the first one still on its index-0
    ''' placeholder, with a message and focus on that box, so the user fixes one box at a time.
    ''' </summary>
    Private Function ValidMeasure() As Boolean
        ValidMeasure = False
        If cmbCategory.SelectedIndex = 0 Then
            MsgBox("Please Select a Category'", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
            cmbCategory.Focus()
            Exit Function
        ElseIf cmbCalcMethod.SelectedIndex = 0 Then
            MsgBox("Please Select a Calculation Method'", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
            cmbCalcMethod.Focus()
            Exit Function
        ElseIf cmbNewInstall.SelectedIndex = 0 Then
            MsgBox("Please Select a Install Type'", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
            cmbNewInstall.Focus()
            Exit Function
        ElseIf cmbMeasureType.SelectedIndex = 0 Then
            MsgBox("Please Select a Measure Type'", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
            cmbMeasureType.Focus()
            Exit Function
        End If

        ValidMeasure = True
    End Function

    ''' <summary>
    ''' Loads the selected saved measure into the working database, then either opens its form (edit
    ''' mode) or saves it to a file and opens the e-mail dialog (e-mail mode). The gates below apply
    ''' only in edit mode.
    ''' </summary>
    Private Sub PerformEmailEditCalcMeasure()
        Dim iEndUseType As EndUseType
        Dim f As Form
        Dim sFileName, sFile As String
        Dim iRes As Short
        Dim ml As TypeMeasureIDs
        Dim iExt As Short

        If lstMeasures.SelectedIndex < 0 Then
            MsgBox("Please select a measure or press back to return to the main menu.", MsgBoxStyle.OkOnly, gsAppName)
            Exit Sub
        End If
        ' ml is taken from pId at the list index, which relies on LoadRecords adding list rows in
        ' pId order.
        ml = pId(lstMeasures.SelectedIndex)

        If iMode = LOAD_CALC_MEASURE Then
            ' The measure's incentive program must match the current default, and the message
            ' names the utility and program to switch to.
            If ml.IncentiveProgram <> iDefaultIncentiveProgram Then
                MsgBox("To work with this measure, you must select " & UtilityIDToName(ml.Util) & " as your utility and " & IncentiveProgramID2FullName(ml.IncentiveProgram) & " and as your incentive program.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, gsAppName)
                Exit Sub
            ElseIf Not bAllowEngage And ml.iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS And (ml.MeasType = 16 Or ml.MeasType = 29 Or ml.MeasType = 9 Or ml.MeasType = 2 Or ml.MeasType = 3) Then
                MsgBox("The selected measure is currently under development.", MsgBoxStyle.Information, gsAppName)
                Exit Sub
            ElseIf bBELRAVELSuper = False And (iDefaultProgramType <> ProgramType.BELRAVEL_COMMUNITY And iDefaultProgramType <> ProgramType.BELRAVEL_INSTITUTIONAL) And (ml.MeasType = 12 Or ml.MeasType = 43) Then
                MsgBox("The Cool Roof measure is no longer supported in the SPC2012 software.", MsgBoxStyle.Information, gsAppName)
                Exit Sub
            End If

            ' These four type IDs get the gas end-use type. Every other measure keeps
            ' iEndUseType's default value, and so does every measure in e-mail mode, because this
            ' block is skipped there.
            If ml.MeasType = 4 Or ml.MeasType = 33 Or ml.MeasType = 35 Or ml.MeasType = 24 Then
                iEndUseType = EndUseType.GAS
            End If
        End If

        ' The form is disabled before the Try, and the Finally re-enables it on every path,
        ' including an exception that then reaches the Catch in cmdNextPage_Click.
        Able(Me, False)
        Try
        Cursor.Current = Cursors.WaitCursor

        NewPercent(0, Me)
        picMessage.Visible = True
        lblMessage.Text = "Copying measure data to working file..."
        Application.DoEvents()

        ' The project year comes from the measure's row, so that later year-dependent calls match
        ' the measure.
        iProjectYear = ml.measYear
        SetDefaultProjectYear(iProjectYear)

        ClearWorkingDB()

        iProjType = ProjectType.PROJECT_SMALL

        f = getMeasureForm(ml.MeasType, ml.iCalcMethod)
        ' CShort throws OverflowException for an ID above 32767, and the Next handler then reports
        ' it as an error.
        iCurCalcMeasure = CShort(ml.ID)

        CopyToWorkingDB("Energy Savings Calculator", Me)
        SetMeasureEndUseType(iCurCalcMeasure, iEndUseType) 'reset the end use type (necessary for the enduse project within proj menu

        ' The measure has just been loaded and not yet edited, so the modified flag starts
        ' cleared.
        bModified = False

        picMessage.Visible = False
        Cursor.Current = Cursors.Default

        SavePosition(Me, False)
        ' Edit mode follows the same hand-over as creation: the application state is set, the form
        ' shown, this form pushed and hidden, and the measure ID passed to the form.
        If iMode = LOAD_CALC_MEASURE Then
            iAppState = ApplicationState.APP_CALC
            iApplicationType = ApplicationType.NORMAL_SPC
            f.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            CallDoFormDisplay(0, 0, 0, iCurCalcMeasure, f)
        ElseIf iMode = EMAIL_CALC_MEASURE Then
            sFile = "Some e-mail servers may block files with an .mdb extension.  In these cases, the user may select to use an .mdx extension instead of the .mdb extension.  Select the extension you want to use:"

            ' A result of 1 is required to continue. Otherwise nothing is saved and the working
            ' database keeps the measure.
            iRes = getOptionInput(sFile, ".mdb", ".mdx", False, Me, "", iExt)
            If (iRes = 1) Then
                ' An iExt of 1 picks .mdb and any other value picks .mdx. For example, a measure
                ' named Pump A with iExt 2 gives sDBDir & "Pump A.mdx".
                If (iExt = 1) Then
                    sFileName = sDBDir & ml.name_Renamed & ".mdb"
                Else
                    sFileName = sDBDir & ml.name_Renamed & ".mdx"
                End If
                ' The e-mail dialog opens only when the file was written. The working database is
                ' cleared afterwards whether or not the save succeeded.
                If SaveToDB(sFileName) Then
                    frmAppEmail.DefInstance.txtAttachment.Text = sFileName
                    frmAppEmail.DefInstance.ShowDialog()
                End If
                ClearWorkingDB()
            End If
        End If
        Finally
            Able(Me, True)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a stand-alone database file: the blank template named by DEFAULT_SUBMITTAL_FILE is
    ''' copied from sDBDir to sFile, and then the working data is copied into the copy. It returns
    ''' False after showing a message if either the copy or the open fails.
    ''' </summary>
    Private Function SaveToDB(ByVal sFile As String) As Boolean
        Dim db As ADODB.Connection
        db = New ADODB.Connection

        ' Resume Next lets the copy error be read from Err and reported as a message instead of
        ' raised.
        On Error Resume Next

        Err.Clear()
        FileCopy(sDBDir & DEFAULT_SUBMITTAL_FILE, sFile)
        If Err.Number > 0 Then
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, gsAppName)
            Err.Clear()
            SaveToDB = False
            Exit Function
        End If
        ' Normal error handling is restored, so any failure after the copy throws to the caller,
        ' whose Finally re-enables the form.
        On Error GoTo 0
        ' Resets the file attributes, so attributes carried over from the template, such as
        ' read-only, do not block writing to the copy.
        SetAttr(sFile, vbNormal)

        If OpenDatabase(db, sFile) = False Then
            MsgBox("An error has occurred while attempting to create the application submittal file. Please try again.", MsgBoxStyle.Exclamation, gsAppName)
            SaveToDB = False
            Exit Function
        End If

        CopyFromWorkingDB(db)

        db.Close()
        db = Nothing
        SaveToDB = True

    End Function

    ''' <summary>
    ''' Rebuilds lstMeasures and pId in two passes. The first reads the measure-type names from
    ''' Working2012 into MeasNames, indexed by type ID. The second reads the stand-alone measures
    ''' from Final2012, ordered by name, into pId. Each list row's text is then built from both.
    ''' </summary>
    Private Sub LoadRecords()
        Dim rs As ADODB.Recordset
        Dim TotalMeasureNum As Short
        Dim MeasNames() As String
        Dim m, i As Short
        Dim rec_Count As Short

        lstMeasures.Items.Clear()
        'Open RecordSet - Grab Names of Measures from MeasureType
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM MeasureType", Working2012, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        TotalMeasureNum = CountRecords(rs)
        If (TotalMeasureNum > 0) Then
            ' The array has indexes 0 to N for N rows, so every type ID must be at most the row
            ' count. For example, 40 rows with IDs 1 to 40 fit exactly.
            ReDim MeasNames(TotalMeasureNum)

            rs.MoveFirst()

            While Not rs.EOF
                m = CShort(SafeCInt(rs.Fields("ID").Value))
                MeasNames(m) = CStr(rs.Fields("Name").Value)
                rs.MoveNext()
            End While
        Else
            ' An empty MeasureType table leaves sixteen empty names, so the lookups below yield
            ' blank type text instead of failing.
            ReDim MeasNames(15)
            For m = 0 To 15
                MeasNames(m) = ""
            Next m
        End If
        rs.Close()


        'Open RecordSet - Grab Names of Measures from Measure
        rs.Open("SELECT m.* FROM Measure m, ProjectMeasure pm WHERE (m.ID > 0) AND (m.ID=pm.MeasureID) AND (pm.ProjectID=" & CLng(0) & ") AND (NOT TRIM(m.Name)='') ORDER BY m.Name", Final2012, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        ' Only measures with a positive ID, a link to project 0 and a non-blank name are counted.
        ' The delete handler relies on this filter, since it removes only the link row.
        TotalMeasureNum = CountRecords(rs)

        If (TotalMeasureNum > 0) Then
            ' pId is sized to the row count, with indexes 0 to count-1 matching the list rows
            ' added below.
            ReDim pId(TotalMeasureNum - 1)

            For m = 1 To TotalMeasureNum
                pId(m - 1).ID = CInt(SafeCLng(rs.Fields("ID")))
                pId(m - 1).MeasType = CShort(SafeCInt(rs.Fields("MeasureTypeID")))   'Measure.Type
                pId(m - 1).name_Renamed = Trim(CStr(rs.Fields("Name").Value))   'Measure.Name
                pId(m - 1).measYear = CShort(2012) 'measure.projectyear
                pId(m - 1).iCalcMethod = CType(SafeCInt(rs.Fields("CalcMethodID")), CalcMethod)  'Measure.CalcMethod
                pId(m - 1).HasEarlyRet = CBool(IIf(rs.Fields("EarlyRetirement").Value > 0, True, False)) 'Measure.EarlyRetireDetailID
                Dim iProgID As Integer
                iProgID = SafeCInt(rs.Fields("ProgramTypeID").Value)
                ' A missing program type (below 1) is repaired by copying the utility ID into it
                ' and writing that value back to the Measure row, so listing the measures can
                ' change Final2012.
                If iProgID < 1 Then
                    iProgID = SafeCInt(rs.Fields("UtilityID").Value)
                    SetIntegerField("ProgramTypeID", "Measure", "ID=" & pId(m - 1).ID, iProgID, Final2012)
                End If
                ' The utility is derived from the program type, so it follows the value repaired
                ' above.
                pId(m - 1).Util = ProgramTypeID2UtilityID(iProgID) 'Measure.UtilityID
                pId(m - 1).IncentiveProgram = CShort(SafeCInt(rs.Fields("IncentiveProgramID").Value)) 'Measure.IncentiveProgramID

                rs.MoveNext()
            Next m
            rec_Count = TotalMeasureNum
        End If

        rs.Close()

        ' Rows are added in pId order, which keeps each list index equal to its pId index.
        ' Early-retirement measures are matched first, then prescribed measures, and all others
        ' get a format that starts with the utility name.
        For i = 1 To rec_Count                                      'Display Early Retirement measures & Add them to the LIST
            If pId(i - 1).HasEarlyRet Then
                lstMeasures.Items.Add(pId(i - 1).name_Renamed & " - Early Retirement of " & MeasNames(pId(i - 1).MeasType) & " - " & UtilityIDToName(pId(i - 1).Util) & " - " & IncentiveProgramID2FullName(pId(i - 1).IncentiveProgram))
            ElseIf pId(i - 1).iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
                lstMeasures.Items.Add(pId(i - 1).name_Renamed & " - Itemized (Express Efficiency) Measure " & MeasNames(pId(i - 1).MeasType) & " - " & UtilityIDToName(pId(i - 1).Util) & " - " & IncentiveProgramID2FullName(pId(i - 1).IncentiveProgram))
            Else
                ' The separator after the utility name depends on which utility it is, so the text
                ' that follows can line up across rows.
                lstMeasures.Items.Add(UtilityIDToName(pId(i - 1).Util) & IIf(UtilityIDToName(pId(i - 1).Util) = "PG&E", "    - ", IIf(UtilityIDToName(pId(i - 1).Util) = "SDG&E", " - ", "       - ")) & IncentiveProgramID2FullName(pId(i - 1).IncentiveProgram).ToString & " - " & pId(i - 1).name_Renamed & " - " & MeasNames(pId(i - 1).MeasType))
            End If
        Next i

        rs = Nothing
    End Sub

    ''' <summary>
    ''' Linear search over pId that returns the first index whose ID matches, or -1 when none does.
    ''' </summary>
    Public Function GetIndexForIDNum(ByRef IDNum As Integer) As Integer
        Dim I As Short
        GetIndexForIDNum = -1
        For I = 0 To UBound(pId)
            If pId(I).ID = IDNum Then
                GetIndexForIDNum = I
                Exit For
            End If
        Next I
    End Function

    ''' <summary>
    ''' Makes a new project from the selected measure. The steps are: check the incentive program,
    ''' ask for a unique project name, optionally pick an existing sponsor, create the project and
    ''' link the measure to it, add an empty customer and site, import the project into the working
    ''' database, and move on to the submittal-level form.
    ''' </summary>
    Private Sub cmdNewProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewProject.Click

        Dim sNewProjName, sNewSponName, sNewSponsor As String
        Dim iRes, iNewProjType As Short
        Dim smNewProjID As Short
        Dim needNewName As Boolean
        Dim rs As ADODB.Recordset
        Dim ml As TypeMeasureIDs

        If lstMeasures.SelectedIndex < 0 Then
            MsgBox("Please select a measure or press back to return to the main menu.", MsgBoxStyle.OkOnly, gsAppName)
            Exit Sub
        End If
        ml = pId(lstMeasures.SelectedIndex)

        If ml.IncentiveProgram <> iDefaultIncentiveProgram Then
            MsgBox("To work with this measure, you must select " & UtilityIDToName(ml.Util) & " as your utility and " & IncentiveProgramID2FullName(ml.IncentiveProgram) & " and as your incentive program.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, gsAppName)
            Exit Sub
        End If

        iProjectYear = ml.measYear
        SetDefaultProjectYear(iProjectYear)

        needNewName = False

        ' Loops until needNewName turns True, which happens only when a name is non-blank, has no
        ' illegal characters and matches no existing project.
        Do While Not needNewName

            Able(Me, False)
            iRes = GetTextInput("Enter a name for the project", "", Me, "", sNewProjName, 100)
            Able(Me, True)

            ' A result of 2 cancels, and the same globals that editCalcMeasure sets are restored,
            ' with the working database pointed at Working2012, before leaving.
            If iRes = 2 Then
                iProjectYear = 0
                DEFAULT_SUBMITTAL_FILE = "Blank" & 2012 & ".MDB"
                sCurrentDatabaseFile = "Default"
                FinalDatabase = Nothing
                WorkingDatabase = Working2012
                Exit Sub
            End If

            If Len(Trim(sNewProjName)) = 0 Then
                MsgBox("A project name cannot be blank.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
            ElseIf bHasIllegalChars(sNewProjName) Then
                MsgBox("A project name cannot contain any of the following characters:" & vbCrLf & vbTab & vbTab & "\ / : * ? """" < > |", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
            Else
                rs = New ADODB.Recordset
                ' Project names are checked for duplicates in FinalDatabase with apostrophes
                ' doubled, the same way as measure names.
                rs.Open("SELECT ID FROM Project WHERE Name='" & Replace(sNewProjName, "'", "''") & "'", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
                If CountRecords(rs) > 0 Then
                    MsgBox("A project named '" & sNewProjName & "' already exists", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, gsAppName)
                Else
                    needNewName = True
                End If
                rs.Close()
                rs = Nothing
            End If
        Loop

        ' The sponsor string comes from the default program type, while the sponsor name is picked
        ' separately below.
        sNewSponsor = ProgramTypeID2FullName(iDefaultProgramType)

        iNewProjType = 0
        iProjType = iNewProjType
        sNewSponName = ""

        rs = New ADODB.Recordset
        rs.Open("SELECT Name FROM Sponsor WHERE ID > 0", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        ' The sponsor prompt appears only when sponsors exist. Cancelling it, or having no
        ' sponsors, leaves an empty sponsor name.
        If CountRecords(rs) > 0 Then
            Able(Me, False)
            iRes = GetComboInputDB("Select the project sponsor, or cancel if this is a new sponsor", "", rs, Me, "", sNewSponName)
            Able(Me, True)
            If iRes = 2 Then
                sNewSponName = ""
            End If
        End If
        rs.Close()

        Cursor.Current = Cursors.WaitCursor
        NewPercent(0, Me)
        picMessage.Visible = True
        lblMessage.Text = "Copying project data to working file..."
        Application.DoEvents()

        smNewProjID = CreateNewProject(sNewProjName, sNewSponName, iNewProjType, sNewSponsor, 0, iDefaultIncentiveProgram)
        LinkProjID2CalcMeasureID(smNewProjID, SafeCInt(ml.ID))

        CreateNewEmptyCustomer(smNewProjID)                                          'Create Empty Customer ID for Project
        CreateNewEmptySite(smNewProjID)
        ' The working database is emptied right before DoImport fills it with the new project, so
        ' that no data from an earlier measure mixes in.
        ClearWorkingDB()                                            'Clear out the Working Database before saving to it.
        DoImport(SafeCLng(smNewProjID), FinalDatabase, WorkingDatabase, Me, True)
        bModified = False
        picMessage.Visible = False
        Cursor.Current = Cursors.Default
        SavePosition(Me, False)
        iAppState = ApplicationState.APP_NEW
        iApplicationType = ApplicationType.NORMAL_SPC
        ' The next form is shown before this one closes, so the application keeps an open window.
        frmSubmittalLevel.DefInstance.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' A double-click acts like Next in whatever mode is current.
    ''' </summary>
    Private Sub lstMeasures_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMeasures.DoubleClick
        Call cmdNextPage_Click(Me, New System.EventArgs())
    End Sub

    Private Sub lstMeasures_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstMeasures.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim ml As TypeMeasureIDs
        Dim sMeas As String
        Dim iProjYear As Short
        Dim iResponse As Short

        ' Delete is the key named in the list's tooltip.
        If KeyCode = System.Windows.Forms.Keys.Delete Then
            If lstMeasures.SelectedIndex < 0 Then
                MsgBox("Please selected the measure you wish to delete.", MsgBoxStyle.OkOnly, gsAppName)
                Exit Sub
            End If

            ' The record is read from pId at the list index, and its year picks the year-specific
            ' final database below.
            ml = pId(lstMeasures.SelectedIndex)
            sMeas = ml.name_Renamed
            iProjYear = ml.measYear

            iResponse = MsgBox("Are you sure you want to delete measure " & sMeas & "?" & vbCrLf & "This operation cannot be undone.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Measure")

            If iResponse = MsgBoxResult.Yes Then

                On Error GoTo ErrHandler
                ' Years without their own connection, including the fixed year LoadRecords
                ' assigns, fall through to Final2012.
                If (iProjYear = 2001) Then
                    FinalDatabase = Final2001
                ElseIf (iProjYear = 2002) Then
                    FinalDatabase = Final2002
                ElseIf (iProjYear = 2003) Then
                    FinalDatabase = Final2003
                ElseIf (iProjYear = 2004) Then
                    FinalDatabase = Final2004
                ElseIf (iProjYear = 2005) Then
                    FinalDatabase = Final2005
                ElseIf (iProjYear = 2006) Then
                    FinalDatabase = Final2006
                ElseIf (iProjYear = 2007) Then
                    FinalDatabase = Final2007
                ElseIf (iProjYear = 2008) Then
                    FinalDatabase = Final2008
                ElseIf (iProjYear = 2009) Then
                    FinalDatabase = Final2009
                ElseIf (iProjYear = 2010) Then
                    FinalDatabase = Final2010
                ElseIf (iProjYear = 2011) Then
                    FinalDatabase = Final2011
                Else
                    FinalDatabase = Final2012
                End If

                ' Removes only the link between the measure and project 0. The Measure row stays,
                ' but LoadRecords lists only linked measures, so it drops out of the list.
                FinalDatabase.Execute("DELETE * FROM ProjectMeasure WHERE (MeasureID = " & ml.ID & ") AND (ProjectID = " & CLng(0) & ")")

                ' FinalDatabase is cleared again after the delete, and the list is rebuilt with
                ' its first row selected.
                FinalDatabase = Nothing
                LoadRecords()
                If lstMeasures.Items.Count > 0 Then
                    lstMeasures.SelectedIndex = 0
                End If
            End If
        End If
        Exit Sub

' Any error after the confirmation arrives here. FinalDatabase is cleared and the list rebuilt, so
' the display matches whatever the database now holds.
ErrHandler:
        MsgBox("Error deleting measure - " & Err.Description & vbCrLf & "You should shut down and restart the program.", MsgBoxStyle.OkOnly, gsAppName)
        FinalDatabase = Nothing
        LoadRecords()
        Exit Sub
    End Sub

End Class
