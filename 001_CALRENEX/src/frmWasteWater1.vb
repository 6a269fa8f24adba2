' Serves as the first sheet of a wastewater-system measure: the user ticks which of four areas
' apply (aeration device, aeration controls, blower efficiency, pump efficiency) and opens a
' detail sheet for each. DoFormDisplay stores the project, sponsor, site and measure IDs, sets the
' header and calls LoadData. LoadData fills m_curInfo through a WasteWaterMeasure and copies its
' flags into the check boxes. SaveData copies the flags back, stores them and records whether
' fields are missing. Every navigation to a detail sheet saves first, pushes this form on
' FormStack, hides it and passes the same IDs on.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Friend Class frmWasteWater1
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Backs DefInstance, which builds a new form whenever this is Nothing or disposed, so callers
	''' always get a live instance.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmWasteWater1
	''' <summary>
	''' True only while the DefInstance getter is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWasteWater1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWasteWater1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWasteWater1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	''' <summary>
	''' These IDs are set only in DoFormDisplay and are passed unchanged to every following sheet.
	''' </summary>
	Private iCurProjID As Short 'Store the current project ID
	Private iCurSponID As Short 'Store the current sponsor ID
	Private iCurSiteID As Short 'Store the current site ID
	Private iCurMeasureID As Short 'Store the current measure ID
	''' <summary>
	''' Read from the database on each DoFormDisplay. It enables pnlRetrofit only for RETROFIT, and
	''' it forces the aeration device flag on for RETROFIT_INCREASED_LOAD.
	''' </summary>
	Private iInstallType As GlobalVars.InstallType 'Store the current measure install type
	
	
	'SHEET 2D
	Private Const iBaseID As Short = 1
	''' <summary>
	''' Array indices into the aeration-device fields of WasteWaterInfo, read only by the aeration
	''' controls check.
	''' </summary>
	Private Const iPropID As Short = 2
	
	''' <summary>
	''' Created in LoadData only when the measure ID is positive. SaveData calls it unguarded, so it
	''' depends on a prior load.
	''' </summary>
	Private m_WasteWaterMeasure As WasteWaterMeasure
	''' <summary>
	''' Filled by LoadFromDatabase and written by SaveToDatabase. Between calls it holds the flags
	''' as last loaded or saved.
	''' </summary>
	Private m_curInfo As WasteWaterMeasure.WasteWaterInfo
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' When ExitMeasure returns False, nothing is saved and the form stays put.
		If Not FormStack.ExitMeasure(Me) Then
			Exit Sub
		End If
		
		Utils.SavePosition(Me)
		
		FormStack.GotoPrevPage((Me))
		' Only the preliminary and application levels redisplay the measure data form; the 1-year
		' and install levels do nothing further.
		Select Case GlobalVars.iSubmitLevel
			'3rd PARTY
			Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
			Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				'QUALIFIED
			Case GlobalVars.SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				'POST INSTALL
			Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
			Case Else
				'Do nothing
		End Select
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me)
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		'SAVE DATA
		SaveData()
		'SAVE POSITION AND EXIT.
		Utils.SavePosition(Me)
		FormStack.GotoMainPage((Me))
	End Sub
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' A failed required-field check stops before saving, so nothing is stored.
		If Not Utils.CheckRequired((Me)) Then
			Exit Sub
		End If
		
		'SAVE DATA
		SaveData()
		
		'SAVE POSITION AND EXIT.
		Utils.SavePosition(Me)
		
		' At least one area must be ticked to reach frmWasteWater3; otherwise a message appears
		' and the user stays on this sheet.
		If (ckAerationDevice.Checked Or ckAerationControls.Checked Or ckBlowerEfficiency.Checked Or ckPumpEfficiency.Checked) Then
			
			' The target is shown, this form is pushed and hidden, and only then is the target
			' filled; each detail button follows the same order.
			frmWasteWater3.DefInstance.Show()
			FormStack.PushForm((Me))
			Me.Visible = False
			frmWasteWater3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		Else
			MsgBox("Please check and enter detail information for the measures you would like calculate the savings.", MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Left empty; DoFormDisplay disables the Finish button.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
	
	''' <summary>
	''' Saves, copies the working database out, then reloads so the controls match what was stored.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		'SAVE DATA NOW
		SaveData()
		'COPY DATABASE
		DatabaseFuncs.CopyFromWorkingDB(Nothing)
		'RE-LOAD DATA
		LoadData()
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.FinishEnabled = False
        ' Held True only while IDs and controls are being filled, and cleared before the form
        ' becomes visible.
        GlobalVars.bModifiedInit = True
        'SAVE LOCAL VARIABLES
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstallType = DatabaseFuncs.LookupMeasureInstallType(iMeasID)

        If iInstallType = GlobalVars.InstallType.RETROFIT Then
            pnlRetrofit.Enabled = True
        Else
            pnlRetrofit.Enabled = False
        End If

        'SET HEADER INFORMATION
        Utils.SetFormHeader((Me), DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.MEASURE_WastewaterSystem), "Sheet 1 of " & Utils.SheetsPerMeasure(GlobalVars.MeasureType.MEASURE_WastewaterSystem, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))


        'LOAD MEASURE
        LoadData()

        GlobalVars.bModifiedInit = False


        Me.Visible = True

        'CHECK FOR STEP-BY-STEP ENTRY MODE
        If (GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP) Then
            ' A result of 1 advances as if Next were pressed, including its required-field check.
            If (InputBoxFuncs.ProcessStepByStep((Me)) = 1) Then
                Me.cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

	Private Sub LoadData()


		'LOAD SITE AND EQUIPMENT NAMES
		Me.lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", GlobalVars.WorkingDatabase)
		Me.lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", GlobalVars.WorkingDatabase)

		' With a zero or negative ID, no measure is loaded and m_curInfo keeps whatever it held
		' before.
		If iCurMeasureID > 0 Then
			m_WasteWaterMeasure = New WasteWaterMeasure
			m_WasteWaterMeasure.LoadFromDatabase(iCurMeasureID, m_curInfo)
		End If
		
		' Applied after loading, so increased-load retrofits always show the aeration device
		' ticked, and the next SaveData stores it.
		If iInstallType = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD Then
			m_curInfo.ADChecked = True
		End If
		
		' Setting Checked raises CheckedChanged only when the value actually changes; that event
		' enables or disables the matching detail button.
		ckAerationDevice.Checked = m_curInfo.ADChecked
		ckAerationControls.Checked = m_curInfo.ACChecked
		ckBlowerEfficiency.Checked = m_curInfo.BEChecked
		ckPumpEfficiency.Checked = m_curInfo.PEChecked
		
		
	End Sub
	Private Sub SaveData()
		
		m_curInfo.ADChecked = ckAerationDevice.Checked
		m_curInfo.ACChecked = ckAerationControls.Checked
		m_curInfo.BEChecked = ckBlowerEfficiency.Checked
		m_curInfo.PEChecked = ckPumpEfficiency.Checked
		
		' Flags are stored before the missing-field check, so data is kept even when fields are
		' missing.
		m_WasteWaterMeasure.SaveToDatabase(iCurMeasureID, m_curInfo)
		
		'CHECK FOR MISSING FIELDs
		If Utils.GetMissingFields((Me)) <> "" Then
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
		
	End Sub
	
	
    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' The position is restored on every activation and saved on every deactivation, so each
        ' form reopens where it was left.
        Utils.PositionForm((Me))
    End Sub
	
	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition((Me))
	End Sub
	
	Private Sub frmWasteWater1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'SET THE FORM COLORS
		Utils2.SetFormColors((Me))
		
		'LOAD FORM POSITION
		Utils.PositionForm((Me))
		
		'CONNECT CONTROLS TO HELP FILE
		FormStack.SetToolTips((Me))
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of wParam are masked off before comparing with SC_CLOSE. A False from
		' HandleQueryUnload swallows the message and the window stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub

    Private Sub ckAerationDevice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAerationDevice.CheckedChanged

        ' Each check box gates its own detail button; the other three handlers follow this
        ' pattern.
        If ckAerationDevice.Checked = True Then
            cmdAerationDevice.Enabled = True
        Else
            cmdAerationDevice.Enabled = False

        End If
    End Sub

    Private Sub ckAerationControls_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAerationControls.CheckedChanged
        
        If ckAerationControls.Checked = True Then
            cmdAerationControls.Enabled = True
        Else
            cmdAerationControls.Enabled = False

        End If
    End Sub

    Private Sub ckBlowerEfficiency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBlowerEfficiency.CheckedChanged
 
        If ckBlowerEfficiency.Checked = True Then
            cmdBlowerEfficiency.Enabled = True
        Else
            cmdBlowerEfficiency.Enabled = False

        End If
    End Sub

    Private Sub ckPumpEfficiency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckPumpEfficiency.CheckedChanged

        If ckPumpEfficiency.Checked = True Then
            cmdPumpEfficiency.Enabled = True
        Else
            cmdPumpEfficiency.Enabled = False

        End If
    End Sub

    Private Sub cmdAerationDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAerationDevice.Click
        ' Saving first means the detail sheet sees the current flags in the database.
        SaveData()

        frmWasteWater2a.DefInstance.Show()
        FormStack.PushForm((Me))
        Me.Visible = False
        frmWasteWater2a.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    End Sub

    Private Sub cmdAerationControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAerationControls.Click

        ' Reads the stored info, not the checkbox, so it reflects the last load or save. Blocked
        ' only when aeration device is on and all eight fields for both iBaseID and iPropID are below
        ' zero; AndAlso binds looser than And, so ADChecked guards the whole chain.
        If ((m_curInfo.ADChecked = True AndAlso m_curInfo.ADAerationType(iBaseID) < 0 And m_curInfo.ADEffluentBOD(iBaseID) < 0 And m_curInfo.ADInfluentBOD(iBaseID) < 0 And m_curInfo.ADFlowrate(iBaseID) < 0 And m_curInfo.ADAerationType(iPropID) < 0 And m_curInfo.ADEffluentBOD(iPropID) < 0 And m_curInfo.ADInfluentBOD(iPropID) < 0 And m_curInfo.ADFlowrate(iPropID) < 0)) Then
            MsgBox("Please complete the Aeration Device information before continue.", MsgBoxStyle.OkOnly, "CALRENEX")
        Else

            ' Data is saved only after the check passes; a blocked click leaves the stored info
            ' untouched.
            SaveData()
            frmWasteWater2b.DefInstance.Show()
            FormStack.PushForm((Me))
            Me.Visible = False
            frmWasteWater2b.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        End If
    End Sub

    Private Sub cmdBlowerEfficiency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBlowerEfficiency.Click
        SaveData()
        frmWasteWater2c.DefInstance.Show()
        FormStack.PushForm((Me))
        Me.Visible = False
        frmWasteWater2c.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    Private Sub cmdPumpEfficiency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPumpEfficiency.Click
        ' Same save, push, hide and display sequence, aimed at the pump efficiency sheet.
        SaveData()
        frmWasteWater2d.DefInstance.Show()
        FormStack.PushForm((Me))
        Me.Visible = False
        frmWasteWater2d.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub
End Class
