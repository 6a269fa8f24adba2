''' <summary>
''' Edits the first sheet of a boiler measure: one BoilerDetail row for the current measure is
''' loaded into the controls, edited, checked and written back. DoFormDisplay must run first,
''' because it stores the project, sponsor, site and measure IDs that every other routine reads and
''' it fills the application list before LoadData runs. Text and unit-combo handlers set the shared
''' bModified flag and keep eight cached BTU/hr and BHP values in step with the input and output
''' boxes. SaveData writes those cached values rather than the box text, and CheckRanges tests them.
''' The chosen boiler application decides which frames show, which existing fields can be edited,
''' and which form the Next button opens once validation and saving succeed.
''' </summary>
Friend Class frmNewBoiler1
        Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmNewBoiler1
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmNewBoiler1
        Get
            ' A new form is built when none exists yet or when the previous one was disposed, for
            ' example after the user closed it, so callers always get a usable instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised only while the constructor runs and is lowered right after
                ' it.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmNewBoiler1()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmNewBoiler1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The four IDs are set only by DoFormDisplay; LoadData, SaveData and the next-page calls all
    ''' use iCurMeasureID as the BoilerDetail key.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    ''' <summary>
    ''' Comes from LookupMeasureInstallType. It decides whether the economizer option is listed,
    ''' whether the existing-boiler frame is enabled and which CheckRanges rules apply.
    ''' </summary>
    Private iInstType As GlobalVars.InstallType
    ''' <summary>
    ''' Only cmbApplication_SelectedIndexChanged sets this, so it holds whatever entry the
    ''' application combo last selected.
    ''' </summary>
    Private iBoilerApplication As GlobalVars.BoilerApplication
    ''' <summary>
    ''' These cached values hold each existing (Ex) and proposed (Pr) input and output in both
    ''' BTU/hr and BHP, whichever unit was typed. The matching *Conv_SelectedIndexChanged handler
    ''' refreshes them each time the text or the unit changes.
    ''' </summary>
    Private fExInputBTU As Double
    Private fExOutputBTU As Double
    Private fPrInputBTU As Double
    Private fPrOutputBTU As Double
    Private fExInputBHP As Double
    Private fExOutputBHP As Double
    Private fPrInputBHP As Double
    Private fPrOutputBHP As Double

    ''' <summary>
    ''' The Back button leaves only if ExitMeasure allows it. It saves the window position, returns
    ''' to the previous page and, for some submittal levels, also refreshes the measure data form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        If ExitMeasure(Me) = False Then Exit Sub
        SavePosition(Me, False)
        GotoPrevPage(Me)
        ' For the preliminary and application levels the measure data form is redisplayed for this
        ' measure; the one-year and install levels need nothing more.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_1YEAR
                'do nothing

            Case SubmittalLevel.SUBMIT_PRELIM
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)

            Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)

            Case SubmittalLevel.SUBMIT_INSTALL
                'do nothing

        End Select
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Home saves without CheckRequired or CheckRanges, so out-of-range values can be stored this
    ''' way, unlike with Next.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Next saves only after the required-field check and the range check both pass. It then opens
    ''' the form that matches the application.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        If CheckRequired(Me) = False Then Exit Sub

        If CheckRanges() = False Then Exit Sub
        SaveData()
        SavePosition(Me, False)

        ' Each branch shows the next form, pushes this form onto the navigation stack, hides this
        ' form and only then calls DoFormDisplay, so the next form loads its data while visible.
        If iBoilerApplication = GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER Then
            frmNewBoiler2a.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmNewBoiler2a.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        ElseIf iBoilerApplication = GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER Then
            frmNewBoiler2b.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmNewBoiler2b.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        ElseIf iBoilerApplication = GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER Then
            ' Space-heating replacement goes on to the building definition form only when
            ' bAllowEngage is set; otherwise the user is told the measure is under development and
            ' stays here.
            If Not (bAllowEngage) Then
                MsgBox("The selected measure is currently under development.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "CALRENEX")
            Else
                frmBuildingDef1.DefInstance.Show()
                PushForm(Me)
                Me.Visible = False
                frmBuildingDef1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
            End If
        Else
            ' SaveData has already run by this point, so an unknown application is still saved
            ' before this message appears.
            MsgBox("Please select an application.", MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' Save writes the controls to the working database and copies it out with CopyFromWorkingDB.
    ''' LoadData then reloads the controls, so they show what was actually stored, with text trimmed
    ''' and blank numbers shown empty.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    ''' <summary>
    ''' Entry point for the form. The ByRef arguments are only read. The call order here matters:
    ''' the IDs and install type must be set before the application list is built and before
    ''' LoadData reads the row.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        'save the variables to be used by other routines
        SpcNavBar1.FinishEnabled = False
        ' bModifiedInit stays True while the form is being filled and is cleared after LoadData.
        ' The TextChanged and SelectedIndexChanged handlers still set bModified during the load.
        bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = LookupMeasureInstallType(iCurMeasureID)

        'show the form title
        Dim iMeasType As GlobalVars.MeasureType = LookupMeasureType(iCurMeasureID)
        ' The header shows "Sheet 1 of N", where N is the sheet count for this measure type under
        ' the measured-savings method.
        Dim iSheetsPerMeasure As Short = SheetsPerMeasure(iMeasType, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        SetFormHeader(Me, MeasureTypeIDToStr(iMeasType), "Sheet 1 of " & iSheetsPerMeasure)

        ' The list is rebuilt on each display because its contents depend on install type. Only
        ' RETROFIT measures are offered the economizer entry.
        cmbApplication.Items.Clear()
        cmbApplication.Items.Add(ApplicationIDToString(GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER))
        If iInstType = GlobalVars.InstallType.RETROFIT Then
            cmbApplication.Items.Add(ApplicationIDToString(GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER))
        End If
        cmbApplication.Items.Add(ApplicationIDToString(GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER))

        ' A new installation has no existing boiler, so the whole existing frame is disabled.
        ' frExisting_EnabledChanged then recolours its controls.
        If iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            frExisting.Enabled = False
        Else
            frExisting.Enabled = True
        End If

        'load field values
        LoadData()

        bModifiedInit = False
        Me.Visible = True

        ' In step-by-step mode, an Ok answer from ProcessStepByStep moves straight on through the
        ' Next handler, with its full validation.
        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the labels and controls from the Site, Measure and BoilerDetail tables. If no
    ''' BoilerDetail row exists, the detail controls keep their current contents.
    ''' </summary>
    Private Sub LoadData()
        Dim rs As ADODB.Recordset
        Dim iCurApplication As Short

        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
        rs = WorkingDatabase.Execute("SELECT * FROM BoilerDetail WHERE ID=" & iCurMeasureID)
        ' At most one row is read, the one keyed by the measure ID; EOF means that measure has no
        ' boiler detail yet.
        If Not (rs.EOF) Then
            iCurApplication = SafeCInt(rs.Fields("Application"))
            ' Stored application codes outside 1 to 3 are changed to 0, and ApplicationIDToString
            ' gives an empty string for any code it does not list. Setting the combo text to an
            ' entry in the list selects it and runs cmbApplication_SelectedIndexChanged, which
            ' sets iBoilerApplication and adjusts the frames.
            If iCurApplication < 1 Or iCurApplication > 3 Then iCurApplication = 0
            cmbApplication.Text = ApplicationIDToString(CType(iCurApplication, GlobalVars.BoilerApplication))

            ' Trim removes the trailing space that SaveData appends to each text column.
            txtExManufacturer.Text = Trim(SafeCStr(rs.Fields("ManufacturerE")))
            txtPropManufacturer.Text = Trim(SafeCStr(rs.Fields("ManufacturerP")))
            ' The economizer boxes read the same columns as the proposed manufacturer and model.
            ' In SaveData, only one of the two pairs is written, chosen by application.
            txtEconMan.Text = Trim(SafeCStr(rs.Fields("ManufacturerP")))

            txtExModelNumber.Text = Trim(SafeCStr(rs.Fields("ModelNumE")))
            txtPropModelNumber.Text = Trim(SafeCStr(rs.Fields("ModelNumP")))
            txtEconModel.Text = Trim(SafeCStr(rs.Fields("ModelNumP")))

            txtExNumofBoilers.Text = NonZeroString(rs.Fields("NumofBoilerE"))
            txtPropNumofBoilers.Text = NonZeroString(rs.Fields("NumofBoilerP"))

            ' Type codes are stored as combo index + 1. Only a stored 2 (index 1) selects BHP; 1,
            ' 0, null or any other value falls back to index 0, BTU/HR, and loads the BTU column.
            ' For example, a stored 5 gives index 4 and falls back to BTU.
            iCurApplication = SafeCInt(rs.Fields("InputTypeE")) - 1
            ' Setting the unit index before the text matters. The index change recomputes the
            ' caches from the old text, and the text assignment then fires TextChanged, which
            ' recomputes them again with the right unit.
            Select Case iCurApplication
                Case Is <= 0, Is > 1
                    cmbExInpConv.SelectedIndex = 0
                    txtExInput.Text = NonZeroString(rs.Fields("InputBtuE"))
                Case 1
                    cmbExInpConv.SelectedIndex = 1
                    txtExInput.Text = NonZeroString(rs.Fields("InputBhpE"))
            End Select

            iCurApplication = SafeCInt(rs.Fields("InputTypeP")) - 1
            Select Case iCurApplication
                Case Is <= 0, Is > 1
                    cmbPrInpConv.SelectedIndex = 0
                    txtPropInput.Text = NonZeroString(rs.Fields("InputBtuP"))
                Case 1
                    cmbPrInpConv.SelectedIndex = 1
                    txtPropInput.Text = NonZeroString(rs.Fields("InputBhpP"))
            End Select

            iCurApplication = SafeCInt(rs.Fields("OutputTypeE")) - 1
            Select Case iCurApplication
                Case Is <= 0, Is > 1
                    cmbExOutConv.SelectedIndex = 0
                    txtExOutput.Text = NonZeroString(rs.Fields("OutputBtuE"))
                Case 1
                    cmbExOutConv.SelectedIndex = 1
                    txtExOutput.Text = NonZeroString(rs.Fields("OutputBhpE"))
            End Select

            iCurApplication = SafeCInt(rs.Fields("OutputTypeP")) - 1
            Select Case iCurApplication
                Case Is <= 0, Is > 1
                    cmbPrOutConv.SelectedIndex = 0
                    txtPropOutput.Text = NonZeroString(rs.Fields("OutputBtuP"))
                Case 1
                    cmbPrOutConv.SelectedIndex = 1
                    txtPropOutput.Text = NonZeroString(rs.Fields("OutputBhpP"))
            End Select

            ' Steam or water output type uses the same +1 storage. Anything outside 0 or 1 after
            ' subtracting one becomes 0, the steam entry.
            iCurApplication = SafeCInt(rs.Fields("BoilerOutTypeE")) - 1
            If iCurApplication < 0 Or iCurApplication > 1 Then
                iCurApplication = 0
            End If
            cmbExOutput.SelectedIndex = iCurApplication

            iCurApplication = SafeCInt(rs.Fields("BoilerOutTypeP")) - 1
            If iCurApplication < 0 Or iCurApplication > 1 Then
                iCurApplication = 0
            End If
            cmbPrOutput.SelectedIndex = iCurApplication

            txtExSteam.Text = NonZeroString(rs.Fields("SteamPressureE"))
            txtPrSteam.Text = NonZeroString(rs.Fields("SteamPressureP"))

            txtExWater1.Text = NonZeroString(rs.Fields("SupplyWaterTempE"))
            txtPrWater1.Text = NonZeroString(rs.Fields("SupplyWaterTempP"))
            txtExWater2.Text = NonZeroString(rs.Fields("ReturnWaterTempE"))
            txtPrWater2.Text = NonZeroString(rs.Fields("ReturnWaterTempP"))

            txtExEfficiency.Text = NonZeroString(rs.Fields("BoilerEfficiencyE"))
            txtPrEfficiency.Text = NonZeroString(rs.Fields("BoilerEfficiencyP"))

            ' A null CustomBuilt leaves the check box as it was; otherwise the stored value is
            ' assigned to Checked.
            If Not (rs.Fields("CustomBuilt").Value Is DBNull.Value) Then
                chkCustomBuilt.Checked = rs.Fields("CustomBuilt").Value
            End If

        End If
        rs.Close()

    End Sub

    ''' <summary>
    ''' Writes the controls and the cached unit values back to the measure's BoilerDetail row, then
    ''' updates the missing-data flag for this form. If no row exists, nothing is written, but the
    ''' missing-data flag is still set.
    ''' </summary>
    Private Sub SaveData()
        Dim rs As New ADODB.Recordset

        ' A dynamic cursor with pessimistic locking is used so that field assignments can be
        ' written back by rs.Update.
        rs.Open("SELECT * FROM BoilerDetail WHERE ID=" & iCurMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If Not (rs.EOF) Then
            rs.Fields("Application").Value = iBoilerApplication

            ' A space is appended to each text column. LoadData trims it off again, so the box
            ' text round-trips unchanged.
            rs.Fields("ManufacturerE").Value = txtExManufacturer.Text & " "
            rs.Fields("ModelNumE").Value = txtExModelNumber.Text & " "

            ' An economizer has no proposed boiler, so the proposed manufacturer and model come
            ' from the economizer boxes and both boiler counts are stored as 0.
            If iBoilerApplication = GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER Then
                rs.Fields("ManufacturerP").Value = txtEconMan.Text & " "
                rs.Fields("ModelNumP").Value = txtEconModel.Text & " "
                rs.Fields("NumOfBoilerE").Value = 0
                rs.Fields("NumOfBoilerP").Value = 0
            Else
                rs.Fields("ManufacturerP").Value = txtPropManufacturer.Text & " "
                rs.Fields("ModelNumP").Value = txtPropModelNumber.Text & " "
                rs.Fields("NumOfBoilerE").Value = SafeCInt(txtExNumofBoilers.Text)
                rs.Fields("NumOfBoilerP").Value = SafeCInt(txtPropNumofBoilers.Text)
            End If

            ' Both the BTU and the BHP value are saved for every input and output, whatever unit
            ' is selected. The type column records which unit the user typed, so LoadData can show
            ' the same box again.
            rs.Fields("InputTypeE").Value = cmbExInpConv.SelectedIndex + 1
            rs.Fields("InputBtuE").Value = fExInputBTU
            rs.Fields("InputBhpE").Value = fExInputBHP

            rs.Fields("InputTypeP").Value = cmbPrInpConv.SelectedIndex + 1
            rs.Fields("InputBtuP").Value = fPrInputBTU
            rs.Fields("InputBhpP").Value = fPrInputBHP

            rs.Fields("OutputTypeE").Value = cmbExOutConv.SelectedIndex + 1
            rs.Fields("OutputBtuE").Value = fExOutputBTU
            rs.Fields("OutputBhpE").Value = fExOutputBHP

            rs.Fields("OutputTypeP").Value = cmbPrOutConv.SelectedIndex + 1
            rs.Fields("OutputBtuP").Value = fPrOutputBTU
            rs.Fields("OutputBhpP").Value = fPrOutputBHP

            ' Output type is stored as combo index + 1: index 0 (steam) is stored as 1 and index 1
            ' (water) as 2.
            rs.Fields("BoilerOutTypeE").Value = cmbExOutput.SelectedIndex + 1
            rs.Fields("BoilerOutTypeP").Value = cmbPrOutput.SelectedIndex + 1
            rs.Fields("SteamPressureE").Value = SafeCDbl(txtExSteam.Text)
            rs.Fields("SteamPressureP").Value = SafeCDbl(txtPrSteam.Text)

            rs.Fields("SupplyWaterTempE").Value = SafeCDbl(txtExWater1.Text)
            rs.Fields("SupplyWaterTempP").Value = SafeCDbl(txtPrWater1.Text)
            rs.Fields("ReturnWaterTempE").Value = SafeCDbl(txtExWater2.Text)
            rs.Fields("ReturnWaterTempP").Value = SafeCDbl(txtPrWater2.Text)

            rs.Fields("BoilerEfficiencyE").Value = SafeCDbl(txtExEfficiency.Text)
            rs.Fields("BoilerEfficiencyP").Value = SafeCDbl(txtPrEfficiency.Text)
            ' The efficiency type text is derived from the application, the proposed output type
            ' and the proposed input BTU. It is the same string lblEfficiency shows.
            rs.Fields("EfficiencyType").Value = GetBoilerEfficiencyTypeStr(iBoilerApplication, cmbPrOutput.SelectedIndex + 1, fPrInputBTU)
            ' The check box is stored as 1 or 0; LoadData assigns the stored value straight back
            ' to Checked.
            rs.Fields("CustomBuilt").Value = IIf(chkCustomBuilt.Checked, 1, 0)

            rs.Update()
        End If
        rs.Close()

        ' The missing-data flag is updated on each save, including saves from Home and Save that
        ' skip validation, so it reflects the fields as just stored.
        If GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If

    End Sub

    ''' <summary>
    ''' The form is placed from the saved position when it becomes active, and the position is saved
    ''' again when it is deactivated.
    ''' </summary>
    Private Sub frmNewBoiler1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' One-time setup of colours, position and tool tips when the form first loads.
    ''' </summary>
    Private Sub frmNewBoiler1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Intercepts the window's close command so HandleQueryUnload can cancel it.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' The low four bits of a system command's wParam are used by Windows itself, so they are
        ' masked off before the comparison with SC_CLOSE.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            ' Returning without calling the base procedure drops the message, so the window stays
            ' open when HandleQueryUnload refuses.
            If HandleQueryUnload(Me) = False Then Exit Sub
        End If

        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' Maps the chosen text to an application code and reshows the frames. The economizer shows its
    ''' own frame instead of the proposed one and locks the existing count and efficiency boxes.
    ''' </summary>
    Private Sub cmbApplication_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbApplication.SelectedIndexChanged
        iBoilerApplication = ApplicationStringToID(cmbApplication.Text)
        If iBoilerApplication = GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER Then
            frProposed.Visible = True
            frEconomizer.Visible = False
            ' Existing fields are re-enabled only while the existing frame is enabled, so a new
            ' installation keeps them locked.
            If frExisting.Enabled = True Then
                EnableTextBox(txtExNumofBoilers, True)
                EnableTextBox(txtExEfficiency, True)
            End If
        ElseIf iBoilerApplication = GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER Then
            frProposed.Visible = False
            frEconomizer.Visible = True
            EnableTextBox(txtExNumofBoilers, False)
            EnableTextBox(txtExEfficiency, False)
        Else
            frProposed.Visible = True
            frEconomizer.Visible = False
            If frExisting.Enabled = True Then
                EnableTextBox(txtExNumofBoilers, True)
                EnableTextBox(txtExEfficiency, True)
            End If
        End If
        ' The efficiency label is rebuilt here, in the proposed output and input handlers, because
        ' its text depends on the application, the proposed output type and fPrInputBTU.
        lblEfficiency.Text = "Boiler Efficiency (%) - " & GetBoilerEfficiencyTypeStr(iBoilerApplication, cmbPrOutput.SelectedIndex + 1, fPrInputBTU)
    End Sub

    ''' <summary>
    ''' Index 0 is steam and any other index is water. The fields for the unused medium are disabled
    ''' and cleared, so SaveData stores 0 for them.
    ''' </summary>
    Private Sub cmbExOutput_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbExOutput.SelectedIndexChanged
        ' Nothing changes while the existing frame is disabled, which leaves a new installation's
        ' existing fields as they are.
        If frExisting.Enabled = True Then
            If cmbExOutput.SelectedIndex = 0 Then
                'steam
                EnableTextBox(txtExSteam, True)
                EnableTextBox(txtExWater1, False)
                txtExWater1.Text = ""
                EnableTextBox(txtExWater2, False)
                txtExWater2.Text = ""
            Else
                'water
                EnableTextBox(txtExSteam, False)
                txtExSteam.Text = ""
                EnableTextBox(txtExWater1, True)
                EnableTextBox(txtExWater2, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the existing-output handler for the proposed boiler, but always runs, because the
    ''' proposed frame is never disabled here. It also refreshes the efficiency label, whose type
    ''' depends on the output type.
    ''' </summary>
    Private Sub cmbPrOutput_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPrOutput.SelectedIndexChanged
        If cmbPrOutput.SelectedIndex = 0 Then
            'steam
            EnableTextBox(txtPrSteam, True)
            EnableTextBox(txtPrWater1, False)
            txtPrWater1.Text = ""
            EnableTextBox(txtPrWater2, False)
            txtPrWater2.Text = ""
        Else
            'water
            EnableTextBox(txtPrSteam, False)
            txtPrSteam.Text = ""
            EnableTextBox(txtPrWater1, True)
            EnableTextBox(txtPrWater2, True)
        End If
        lblEfficiency.Text = "Boiler Efficiency (%) - " & GetBoilerEfficiencyTypeStr(iBoilerApplication, cmbPrOutput.SelectedIndex + 1, fPrInputBTU)
    End Sub

    ''' <summary>
    ''' Each TextChanged handler marks the form modified, and each Enter handler calls SetSelected
    ''' on its box.
    ''' </summary>
    Private Sub txtEconMan_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEconMan.TextChanged
        bModified = True
    End Sub

    Private Sub txtEconMan_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEconMan.Enter
        SetSelected(txtEconMan)
    End Sub

    Private Sub txtEconModel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEconModel.TextChanged
        bModified = True
    End Sub

    Private Sub txtEconModel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEconModel.Enter
        SetSelected(txtEconModel)
    End Sub

    ''' <summary>
    ''' Recomputes the cached BTU/BHP through the unit handler, which also tests it: Custom Built is
    ''' only allowed at or above 10,000,000 BTU/hr. At 9,999,999 it is unchecked and disabled.
    ''' </summary>
    Private Sub txtExInput_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExInput.TextChanged
        bModified = True
        ' Calling the unit handler on each keystroke keeps fExInputBTU and fExInputBHP current for
        ' SaveData and CheckRanges and re-applies the Custom Built gate.
        cmbExInpConv_SelectedIndexChanged(Me, New System.EventArgs())
    End Sub

    Private Sub txtExInput_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExInput.Enter
        SetSelected(txtExInput)
    End Sub

    ''' <summary>
    ''' Each numeric box filters keys through TBIntegerOnly. The parentheses pass the text as a
    ''' value, so the helper cannot change the box through that argument.
    ''' </summary>
    Private Sub txtExInput_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExInput.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtExInput.Text), KeyAscii)
        ' A KeyAscii returned as 0 means the key is rejected. Setting Handled stops the text box
        ' from inserting the character.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtExManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExManufacturer.TextChanged
        bModified = True
    End Sub

    Private Sub txtExManufacturer_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExManufacturer.Enter
        SetSelected(txtExManufacturer)
    End Sub

    Private Sub txtExModelNumber_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExModelNumber.TextChanged
        bModified = True
    End Sub

    Private Sub txtExModelNumber_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExModelNumber.Enter
        SetSelected(txtExModelNumber)
    End Sub

    Private Sub txtExNumofBoilers_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExNumofBoilers.TextChanged
        bModified = True
    End Sub

    Private Sub txtExNumofBoilers_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExNumofBoilers.Enter
        SetSelected(txtExNumofBoilers)
    End Sub

    Private Sub txtExNumofBoilers_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExNumofBoilers.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtExNumofBoilers.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Like the existing input, output text goes through its unit handler so the cached BTU and BHP
    ''' values follow each edit.
    ''' </summary>
    Private Sub txtExOutput_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExOutput.TextChanged
        bModified = True
        cmbExOutConv_SelectedIndexChanged(Me, New System.EventArgs())
    End Sub

    Private Sub txtExOutput_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExOutput.Enter
        SetSelected(txtExOutput)
    End Sub

    Private Sub txtExOutput_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExOutput.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtExOutput.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtExSteam_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExSteam.TextChanged
        bModified = True
    End Sub

    Private Sub txtExSteam_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExSteam.Enter
        SetSelected(txtExSteam)
    End Sub

    Private Sub txtExSteam_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExSteam.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtExSteam.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtExWater1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExWater1.TextChanged
        bModified = True
    End Sub

    Private Sub txtExWater1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExWater1.Enter
        SetSelected(txtExWater1)
    End Sub

    Private Sub txtExWater1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExWater1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtExWater1.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtExWater2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExWater2.TextChanged
        bModified = True
    End Sub

    Private Sub txtExWater2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExWater2.Enter
        SetSelected(txtExWater2)
    End Sub

    Private Sub txtExWater2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtExWater2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtExWater2.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The proposed input also refreshes the efficiency label, since the efficiency type depends on
    ''' fPrInputBTU.
    ''' </summary>
    Private Sub txtPropInput_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropInput.TextChanged
        bModified = True
        cmbPrInpConv_SelectedIndexChanged(Me, New System.EventArgs())
        lblEfficiency.Text = "Boiler Efficiency (%) - " & GetBoilerEfficiencyTypeStr(iBoilerApplication, cmbPrOutput.SelectedIndex + 1, fPrInputBTU)
    End Sub

    Private Sub txtPropInput_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropInput.Enter
        SetSelected(txtPropInput)
    End Sub

    Private Sub txtPropInput_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPropInput.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtPropInput.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPropManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropManufacturer.TextChanged
        bModified = True
    End Sub

    Private Sub txtPropManufacturer_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropManufacturer.Enter
        SetSelected(txtPropManufacturer)
    End Sub

    Private Sub txtPropModelNumber_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropModelNumber.TextChanged
        bModified = True
    End Sub

    Private Sub txtPropModelNumber_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropModelNumber.Enter
        SetSelected(txtPropModelNumber)
    End Sub

    Private Sub txtPropNumofBoilers_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropNumofBoilers.TextChanged
        bModified = True
    End Sub

    Private Sub txtPropNumofBoilers_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropNumofBoilers.Enter
        SetSelected(txtPropNumofBoilers)
    End Sub

    Private Sub txtPropNumofBoilers_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPropNumofBoilers.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtPropNumofBoilers.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Proposed output text is converted through its unit handler, keeping fPrOutputBTU current for
    ''' the size checks in CheckRanges.
    ''' </summary>
    Private Sub txtPropOutput_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropOutput.TextChanged
        bModified = True
        cmbPrOutConv_SelectedIndexChanged(Me, New System.EventArgs())
    End Sub

    Private Sub txtPropOutput_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPropOutput.Enter
        SetSelected(txtPropOutput)
    End Sub

    Private Sub txtPropOutput_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPropOutput.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtPropOutput.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPrSteam_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrSteam.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrSteam_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrSteam.Enter
        SetSelected(txtPrSteam)
    End Sub

    Private Sub txtPrSteam_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrSteam.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtPrSteam.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPrWater1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrWater1.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrWater1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrWater1.Enter
        SetSelected(txtPrWater1)
    End Sub

    Private Sub txtPrWater1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrWater1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtPrWater1.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtPrWater2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrWater2.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrWater2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrWater2.Enter
        SetSelected(txtPrWater2)
    End Sub

    Private Sub txtPrWater2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrWater2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtPrWater2.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure focuses its field, shows a message and returns
    ''' False. The BTU values are the cached doubles converted to Long, and the counts and
    ''' efficiencies are the box text converted with SafeCInt.
    ''' </summary>
    Private Function CheckRanges() As Boolean
        Dim iBtuIn As Long = fExInputBTU
        ' Despite its name, iBtuOut holds the proposed boiler's input, and it is compared with the
        ' proposed output below.
        Dim iBtuOut As Long = fPrInputBTU
        Dim iBtuExOut As Long = fExOutputBTU
        Dim iBtuPrOut As Long = fPrOutputBTU
        Dim iExNOB, iPrNOB As Integer
        Dim iExEFF, iPrEFF As Integer

        With txtExNumofBoilers
            iExNOB = SafeCInt(.Text)
        End With
        With txtPropNumofBoilers
            iPrNOB = SafeCInt(.Text)
        End With

        With txtExEfficiency
            iExEFF = SafeCInt(.Text)
        End With
        With txtPrEfficiency
            iPrEFF = SafeCInt(.Text)
        End With

        ' Existing output must not exceed existing input unless this is a new installation. For
        ' example, 1,000,000 in and 1,200,000 out fails here.
        If iBtuIn < iBtuExOut And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
            txtExOutput.Focus()
            MsgBox("Invalid data. Boiler output must be less than input.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Return False
        ElseIf iBtuOut < iBtuPrOut And iBoilerApplication <> GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER Then
            txtPropOutput.Focus()
            MsgBox("Invalid data. Boiler output must be less than input.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Return False
        ElseIf (iBtuExOut * iExNOB < iBtuPrOut * iPrNOB) And iBoilerApplication <> GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER And iInstType = GlobalVars.InstallType.RETROFIT Then
            txtPropOutput.Focus()
            MsgBox("Invalid data. Proposed boiler can not be larger than the existing boiler.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Return False
        ElseIf iBoilerApplication = GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER And (iExEFF < 1 Or iExEFF > 100) And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
            txtExEfficiency.Focus()
            MsgBox("Invalid data. Existing Boiler efficiency must be between 1% and 100%.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Return False
        ElseIf ((iExEFF < 78 And chkCustomBuilt.Enabled = False) Or (iExEFF < 1 And chkCustomBuilt.Enabled = True) Or iExEFF > 100) And iBoilerApplication = GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
            txtExEfficiency.Focus()
            If chkCustomBuilt.Enabled = False Then
                MsgBox("Invalid data. Existing Boiler efficiency must be between 78% and 100%.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Else
                MsgBox("Invalid data. Existing Boiler efficiency must be between 1% and 100%.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            End If
            Return False
        ElseIf (iExEFF < 78 And chkCustomBuilt.Enabled = True And chkCustomBuilt.Checked = False) And iBoilerApplication = GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER And iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
            txtExEfficiency.Focus()
            MsgBox("Invalid data. Custom Built must be selected if Existing Efficiency is less than 78%.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Return False
        ElseIf (iPrEFF < 1 Or iPrEFF > 100) And iBoilerApplication <> GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER Then
            txtPrEfficiency.Focus()
            MsgBox("Invalid data. Boiler efficiency must be between 1% and 100%.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Must use exactly the strings ApplicationIDToString produces, because the combo entries come
    ''' from that function. Any other text, including an empty selection, maps to UNKNOWN.
    ''' </summary>
    Private Function ApplicationStringToID(ByVal s As String) As GlobalVars.BoilerApplication
        If s = "Replace Process Boiler(s)" Then
            Return GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER
        ElseIf s = "Add Process Boiler Economizer" Then
            Return GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER
        ElseIf s = "Replace Space Heating Boiler(s)" Then
            Return GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER
        Else
            Return GlobalVars.BoilerApplication.UNKNOWN
        End If

    End Function

    ''' <summary>
    ''' Any code other than the three listed, including the 0 that LoadData substitutes for stored
    ''' codes outside 1 to 3, gives an empty string.
    ''' </summary>
    Private Function ApplicationIDToString(ByVal i As GlobalVars.BoilerApplication) As String
        Select Case i
            Case GlobalVars.BoilerApplication.REPLACE_PROCESS_BOILER
                Return "Replace Process Boiler(s)"
            Case GlobalVars.BoilerApplication.ADD_PROCESS_ECONOMIZER
                Return "Add Process Boiler Economizer"
            Case GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER
                Return "Replace Space Heating Boiler(s)"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Recolours every control in the existing frame except labels: white when the frame is enabled
    ''' and gray (128,128,128) when disabled.
    ''' </summary>
    Private Sub frExisting_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frExisting.EnabledChanged
        Dim ctl As Control
        Dim bg As System.Drawing.Color, fg As System.Drawing.Color

        bg = Color.White
        If frExisting.Enabled = True Then
            fg = Color.White
        Else
            fg = Color.FromArgb(128, 128, 128) 'gray
        End If
        For Each ctl In frExisting.Controls
            If Not (TypeOf (ctl) Is Label) Then
                ctl.BackColor = fg
            End If
        Next
    End Sub

    Private Sub txtExEfficiency_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExEfficiency.TextChanged
        bModified = True
    End Sub

    Private Sub txtExEfficiency_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExEfficiency.Enter
        SetSelected(txtExEfficiency)
    End Sub

    Private Sub txtExEfficiency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExEfficiency.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtExEfficiency.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPrEfficiency_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrEfficiency.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrEfficiency_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrEfficiency.Enter
        SetSelected(txtPrEfficiency)
    End Sub

    Private Sub txtPrEfficiency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrEfficiency.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtPrEfficiency.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub chkCustomBuilt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomBuilt.CheckedChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' The text is read in the selected unit, and the other unit is filled by conversion. If the
    ''' selected item is neither "BTU/HR" nor "BHP", the cached values keep their previous contents.
    ''' </summary>
    Private Sub cmbExInpConv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExInpConv.SelectedIndexChanged
        bModified = True
        Select Case cmbExInpConv.SelectedItem
            Case "BTU/HR"
                fExInputBTU = SafeCDbl(txtExInput.Text)
                fExInputBHP = ConvertBTU2BHP(SafeCDbl(txtExInput.Text))
            Case "BHP"
                fExInputBTU = ConvertBHP2BTU(SafeCDbl(txtExInput.Text))
                fExInputBHP = SafeCDbl(txtExInput.Text)
        End Select
        ' Only the existing input controls whether Custom Built is available. Below the limit the
        ' box is cleared before it is disabled, so a hidden tick cannot reach SaveData or
        ' CheckRanges.
        If fExInputBTU >= 10000000 Then
            chkCustomBuilt.Enabled = True
        Else
            chkCustomBuilt.Checked = False
            chkCustomBuilt.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Converts the existing output the same way, with no Custom Built gate.
    ''' </summary>
    Private Sub cmbExOutConv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExOutConv.SelectedIndexChanged
        bModified = True
        Select Case cmbExOutConv.SelectedItem
            Case "BTU/HR"
                fExOutputBTU = SafeCDbl(txtExOutput.Text)
                fExOutputBHP = ConvertBTU2BHP(SafeCDbl(txtExOutput.Text))
            Case "BHP"
                fExOutputBTU = ConvertBHP2BTU(SafeCDbl(txtExOutput.Text))
                fExOutputBHP = SafeCDbl(txtExOutput.Text)
        End Select
    End Sub

    ''' <summary>
    ''' After recomputing the proposed input, the efficiency label is rebuilt because its type uses
    ''' fPrInputBTU.
    ''' </summary>
    Private Sub cmbPrInpConv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrInpConv.SelectedIndexChanged
        bModified = True
        Select Case cmbPrInpConv.SelectedItem
            Case "BTU/HR"
                fPrInputBTU = SafeCDbl(txtPropInput.Text)
                fPrInputBHP = ConvertBTU2BHP(SafeCDbl(txtPropInput.Text))
            Case "BHP"
                fPrInputBTU = ConvertBHP2BTU(SafeCDbl(txtPropInput.Text))
                fPrInputBHP = SafeCDbl(txtPropInput.Text)
        End Select
        lblEfficiency.Text = "Boiler Efficiency (%) - " & GetBoilerEfficiencyTypeStr(iBoilerApplication, cmbPrOutput.SelectedIndex + 1, fPrInputBTU)
    End Sub

    ''' <summary>
    ''' Converts the proposed output in the same way as the other unit handlers.
    ''' </summary>
    Private Sub cmbPrOutConv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrOutConv.SelectedIndexChanged
        bModified = True
        Select Case cmbPrOutConv.SelectedItem
            Case "BTU/HR"
                fPrOutputBTU = SafeCDbl(txtPropOutput.Text)
                fPrOutputBHP = ConvertBTU2BHP(SafeCDbl(txtPropOutput.Text))
            Case "BHP"
                fPrOutputBTU = ConvertBHP2BTU(SafeCDbl(txtPropOutput.Text))
                fPrOutputBHP = SafeCDbl(txtPropOutput.Text)
        End Select
    End Sub
End Class
