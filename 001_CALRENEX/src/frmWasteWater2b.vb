' Data-entry sheet for a wastewater measure. DoFormDisplay stores the project, sponsor, site and
' measure IDs. LoadData reads the measure's record into m_CurInfo and fills the controls, and
' SaveData copies the control values back and writes the record. Each field has two slots in
' m_CurInfo: index iBaseID for the existing case (the Ex controls) and iPropID for the proposed
' case (the Pr controls). When the record's ADChecked flag is set, the existing aeration data is
' shown read-only in labels, taken from the AD fields instead of the AC fields. Back, Home, Finish
' and Save each call SaveData first, and a change to any control that SaveData reads sets the
' shared bModified flag.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class frmWasteWater2b
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IDs of the record being edited, set by DoFormDisplay; LoadData, SaveData and the Finish
    ''' handler all read them, so DoFormDisplay must run before anything else.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    Private m_WasteWaterMeasure As WasteWaterMeasure
    ''' <summary>
    ''' Working copy of the measure's data. LoadData refills it from the database each time, and
    ''' SaveData overwrites its AC slots from the controls before writing it back.
    ''' </summary>
    Private m_CurInfo As WasteWaterMeasure.WasteWaterInfo

    ''' <summary>
    ''' Array indexes into m_CurInfo's per-case fields: 1 selects the existing (base) case and 2 the
    ''' proposed case.
    ''' </summary>
    Private Const iBaseID As Short = 1
    Private Const iPropID As Short = 2
    Public m_PrevForm As Form

    ''' <summary>
    ''' Before InitializeComponent, the constructor registers this instance as the shared default
    ''' instance, but only when DefInstance is building it or when this form type declares the
    ''' assembly's entry point. In an assembly without an entry point, EntryPoint is Nothing and the
    ''' resulting exception is swallowed, so no registration happens.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWasteWater2b
	Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates a fresh form when none exists or the previous one was disposed. The flag is
    ''' raised around the New call so that the constructor stores itself as the default instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmWasteWater2b
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWasteWater2b
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

    ''' <summary>
    ''' Back saves the sheet and its window position before the form stack returns to the previous
    ''' page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
    End Sub

    ''' <summary>
    ''' Finish stops here when CheckRequired fails, leaving the user on this sheet. Otherwise it
    ''' saves and goes back, then has frmWasteWater1's default instance redisplay the same four IDs
    ''' so it shows the values just written.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not Utils.CheckRequired(Me) Then
            Exit Sub
        End If
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
        frmWasteWater1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' The order matters: SaveData writes the edits into the working database before
    ''' CopyFromWorkingDB runs. LoadData then rebuilds m_WasteWaterMeasure and the controls from the
    ''' stored record.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' The two fan-type combos and the aeration combo are filled ORDER BY ID. SaveData depends on
    ''' that order because it turns a selected index into a record ID by adding one.
    ''' </summary>
    Private Sub frmWasteWater2b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)

        Utils.LoadComboBoxItems(cmbExAerationType, "AerationType", "WastewaterAeratorDef", "ORDER BY ID")

        Utils.LoadComboBoxItems(cmbExFanType, "Name", "WastewaterFanType", "ORDER BY ID")
        Utils.LoadComboBoxItems(cmbPrFanType, "Name", "WastewaterFanType", "ORDER BY ID")
    End Sub

    ''' <summary>
    ''' Intercepts Close from the system menu. Windows uses the low four bits of wParam internally,
    ''' so they are masked off before comparing with SC_CLOSE. When HandleQueryUnload returns False,
    ''' the message is dropped and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        'User Selected Close from the system menu
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
            Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' The ByRef arguments are only read. bModifiedInit is True only while LoadData fills the
    ''' controls, which raises the change handlers. In step-by-step entry mode, a ProcessStepByStep
    ''' result of 1 is passed on to the next-page handler.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.NextEnabled = False
        bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' The header shows this page's place in the measured-savings sequence for wastewater, for
        ' example "Sheet 2 of 3" when SheetsPerMeasure returns 3.
        Dim iSheets As Short = Utils.SheetsPerMeasure(GlobalVars.MeasureType.MEAS_WASTEWATER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.MEAS_WASTEWATER), "Sheet 2 of " & iSheets)

        LoadData()
        bModifiedInit = False
        Me.Visible = True

        If iEntryMode = DataEntryMode.MODE_STEP Then
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' The site and measure names come from WorkingDatabase; the other lookups pass Nothing as the
    ''' database. Combo selections are restored by looking up the stored ID's description text and
    ''' matching it with SelMatchingItem, not by setting an index. An ID of zero or less clears the
    ''' selection.
    ''' </summary>
    Private Sub LoadData()


        lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", WorkingDatabase)
        lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", WorkingDatabase)
        m_WasteWaterMeasure = New WasteWaterMeasure
        m_WasteWaterMeasure.LoadFromDatabase(iCurMeasureID, m_CurInfo)

        Dim Desc As String
        ' With ADChecked set, the existing aeration type, flow rate and capacity are shown in
        ' labels from the AD fields, and the BOD and TKN inputs are hidden. The hidden text boxes
        ' are still filled with AD values, and SaveData later reads those same boxes.
        If (m_CurInfo.ADChecked) Then
            'look up the air diffuser Aeration type for the existing
            If m_CurInfo.ADAerationType(iBaseID) > 0 Then
                Desc = DatabaseFuncs.LookupStringField("AerationType", "WasteWaterAeratorDef", "[ID]=" & m_CurInfo.ADAerationType(iBaseID), "", Nothing)
                Utils.SelMatchingItem(cmbExAerationType, Desc)
                lblAerationType.Text = Desc
            Else
                cmbExAerationType.SelectedIndex = -1
                lblAerationType.Text = ""
            End If
            cmbExAerationType.Visible = False
            lblAerationType.Visible = True
            lblInfluentBOD.Visible = False
            txtExInfluentBOD.Visible = False
            lblEffluentBOD.Visible = False
            txtExEffluentBOD.Visible = False
            lblInfluentTKN.Visible = False
            txtInfluentTKN.Visible = False
            txtCapacity.Visible = False
            lblCapacity.Visible = True
            txtExFlowrate.Visible = False
            lblExFlowrate.Visible = True
            txtExFlowrate.Text = m_CurInfo.ADFlowrate(iBaseID)
            lblExFlowrate.Text = m_CurInfo.ADFlowrate(iBaseID)
            txtExInfluentBOD.Text = m_CurInfo.ADInfluentBOD(iBaseID)
            txtExEffluentBOD.Text = m_CurInfo.ADEffluentBOD(iBaseID)
            txtInfluentTKN.Text = m_CurInfo.ADInfluentTKN(iBaseID)
            lblCapacity.Text = m_CurInfo.ADCapacity(iBaseID)
            txtCapacity.Text = m_CurInfo.ADCapacity(iBaseID)
        Else
            If m_CurInfo.ACAerationType(iBaseID) > 0 Then
                Desc = DatabaseFuncs.LookupStringField("AerationType", "WasteWaterAeratorDef", "[ID]=" & m_CurInfo.ACAerationType(iBaseID), "", Nothing)
                Utils.SelMatchingItem(cmbExAerationType, Desc)
            Else
                cmbExAerationType.SelectedIndex = -1
            End If
            cmbExAerationType.Visible = True
            lblAerationType.Visible = False
            lblInfluentBOD.Visible = True
            txtExInfluentBOD.Visible = True
            lblEffluentBOD.Visible = True
            txtExEffluentBOD.Visible = True
            lblInfluentTKN.Visible = True
            txtInfluentTKN.Visible = True
            txtCapacity.Visible = True
            lblCapacity.Visible = False
            txtExFlowrate.Visible = True
            lblExFlowrate.Visible = False
            txtExFlowrate.Text = m_CurInfo.ACFlowrate(iBaseID)
            txtExInfluentBOD.Text = m_CurInfo.ACInfluentBOD(iBaseID)
            txtExEffluentBOD.Text = m_CurInfo.ACEffluentBOD(iBaseID)
            txtInfluentTKN.Text = m_CurInfo.ACInfluentTKN(iBaseID)
            txtCapacity.Text = m_CurInfo.ACCapacity(iBaseID)
        End If

        ' The fan type, description and oxygen level are loaded from the AC fields whatever
        ' ADChecked holds. Descriptions are trimmed before display.
        If (m_CurInfo.ACFanType(iBaseID) > 0) Then
            Desc = DatabaseFuncs.LookupStringField("Name", "WastewaterFanType", "ID=" & m_CurInfo.ACFanType(iBaseID), "", Nothing)
            Utils.SelMatchingItem(cmbExFanType, Desc)
        Else
            cmbExFanType.SelectedIndex = -1
        End If
        txtExDescription.Text = Trim(m_CurInfo.ACDescription(iBaseID))
        txtExOxygenLevel.Text = m_CurInfo.ACOxygenLevel(iBaseID)


        If (m_CurInfo.ACFanType(iPropID) > 0) Then
            Desc = DatabaseFuncs.LookupStringField("Name", "WastewaterFanType", "ID=" & m_CurInfo.ACFanType(iPropID), "", Nothing)
            Utils.SelMatchingItem(cmbPrFanType, Desc)
        Else
            cmbPrFanType.SelectedIndex = -1
        End If
        txtPrDescription.Text = Trim(m_CurInfo.ACDescription(iPropID))
        txtPrOxygenLevel.Text = m_CurInfo.ACOxygenLevel(iPropID)

    End Sub

    ''' <summary>
    ''' Stores a combo's SelectedIndex plus one as its ID. For example, no selection (-1) is stored
    ''' as 0, which LoadData treats as "none", and the second item (index 1) is stored as 2. This
    ''' matches the row ID only when the IDs loaded ORDER BY ID run 1, 2, 3 and so on. Text fields
    ''' go through SafeCDbl and SafeCStr.
    ''' </summary>
    Private Sub SaveData()
        m_CurInfo.ACAerationType(iBaseID) = CShort(cmbExAerationType.SelectedIndex + 1)
        m_CurInfo.ACFanType(iBaseID) = CShort(cmbExFanType.SelectedIndex + 1)
        m_CurInfo.ACDescription(iBaseID) = Utils.SafeCStr(txtExDescription.Text)
        m_CurInfo.ACOxygenLevel(iBaseID) = Utils.SafeCDbl(txtExOxygenLevel.Text)
        m_CurInfo.ACFlowrate(iBaseID) = Utils.SafeCDbl(txtExFlowrate.Text)
        m_CurInfo.ACInfluentBOD(iBaseID) = Utils.SafeCDbl(txtExInfluentBOD.Text)
        m_CurInfo.ACEffluentBOD(iBaseID) = Utils.SafeCDbl(txtExEffluentBOD.Text)
        m_CurInfo.ACInfluentTKN(iBaseID) = Utils.SafeCDbl(txtInfluentTKN.Text)
        m_CurInfo.ACCapacity(iBaseID) = Utils.SafeCDbl(txtCapacity.Text)
        m_CurInfo.ACFanType(iPropID) = CShort(cmbPrFanType.SelectedIndex + 1)
        m_CurInfo.ACDescription(iPropID) = Utils.SafeCStr(txtPrDescription.Text)
        m_CurInfo.ACOxygenLevel(iPropID) = Utils.SafeCDbl(txtPrOxygenLevel.Text)
        m_WasteWaterMeasure.SaveToDatabase(iCurMeasureID, m_CurInfo)

        ' After each save, the missing-data flag for this form and measure is set when
        ' GetMissingFields reports any names and cleared when it returns an empty string.
        If Utils.GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If
    End Sub

    ''' <summary>
    ''' Change handlers for every control SaveData reads; each one only marks the data as modified.
    ''' </summary>
    Private Sub cmbExAerationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExAerationType.SelectedIndexChanged
        bModified = True
    End Sub

    Private Sub txtExDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExDescription.TextChanged
        bModified = True
    End Sub

    Private Sub txtExOxygenLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExOxygenLevel.TextChanged
        bModified = True
    End Sub

    Private Sub txtExFlowrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExFlowrate.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrDescription.TextChanged
        bModified = True
    End Sub

    Private Sub txtPrOxygenLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrOxygenLevel.TextChanged
        bModified = True
    End Sub
    ''' <summary>
    ''' KeyPress filters for the numeric boxes. The extra parentheses pass a copy of the text, so
    ''' TBDoubleOnly cannot change the box. When KeyAscii comes back as zero, setting Handled
    ''' discards the keystroke.
    ''' </summary>
    Private Sub txtExOxygenLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExOxygenLevel.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtExOxygenLevel.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtExFlowrate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExFlowrate.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtExFlowrate.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPrOxygenLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrOxygenLevel.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtPrOxygenLevel.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbExFanType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExFanType.SelectedIndexChanged
        bModified = True
    End Sub

    Private Sub cmbPrFanType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrFanType.SelectedIndexChanged
        bModified = True
    End Sub
    Private Sub txtExInfluentBOD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExInfluentBOD.TextChanged
        bModified = True
    End Sub

    Private Sub txtExEffluentBOD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExEffluentBOD.TextChanged
        bModified = True
    End Sub

    Private Sub txtInfluentTKN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInfluentTKN.TextChanged
        bModified = True
    End Sub

    Private Sub txtEffluentTKN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bModified = True
    End Sub

    Private Sub txtInfluentTKN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInfluentTKN.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtInfluentTKN.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtExInfluentBOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExInfluentBOD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtExInfluentBOD.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtExEffluentBOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExEffluentBOD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtExEffluentBOD.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCapacity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCapacity.TextChanged
        bModified = True
    End Sub

    ''' <summary>
    ''' Same numeric filter for the capacity box. The box is hidden while ADChecked is set, but
    ''' SaveData still reads it.
    ''' </summary>
    Private Sub txtCapacity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacity.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Utils.TBDoubleOnly((txtCapacity.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCapacity_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCapacity.Validating
    End Sub

End Class
