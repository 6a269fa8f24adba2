' Lets the user view and edit the second sheet of a wastewater retrofit measure: existing-case and
' proposed-case blower values, plus annual hours, capacity and a description. A caller opens it
' through DoFormDisplay, which stores the project, sponsor, site and measure IDs and calls
' LoadData. LoadData builds a WasteWaterMeasure, fills m_CurInfo from the working database and
' copies its values into the text boxes. The Back, Home, Finish and Save buttons all go through
' SaveData, which copies the boxes back into m_CurInfo, writes it and updates the missing-data
' flag. SaveData relies on LoadData having run first, because only LoadData creates
' m_WasteWaterMeasure.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Friend Class frmWasteWater2c
	Inherits System.Windows.Forms.Form
	'***************************************************************************
	'*
	'*  DESCRIPTION: Form to get Waste Water Treatment info from the user.
	'*
	'*  $Modtime:: 12/17/98 3:59p         $
	'*
	'***************************************************************************
	Dim iCurProjID As Short
	''' <summary>
	''' These IDs, together with the project ID above, are set only in DoFormDisplay. LoadData and
	''' SaveData read them later, so they must be set before either one runs.
	''' </summary>
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	
	''' <summary>
	''' A new instance is made on every LoadData, so nothing from a measure shown earlier carries
	''' over. SaveData uses whichever instance was made last.
	''' </summary>
	Private m_WasteWaterMeasure As WasteWaterMeasure
	''' <summary>
	''' After LoadFromDatabase, LoadData reads the fields from here, and SaveData writes the edited
	''' values back here before SaveToDatabase. The per-case arrays are indexed by iBaseID and
	''' iPropID.
	''' </summary>
	Private m_CurInfo As WasteWaterMeasure.WasteWaterInfo
	
	''' <summary>
	''' Slot 1 of every per-case array holds the existing equipment shown in the txtEx boxes. Annual
	''' hours and capacity use only this slot.
	''' </summary>
	Private Const iBaseID As Short = 1
	''' <summary>
	''' Slot 2 holds the proposed equipment shown in the txtPr boxes.
	''' </summary>
	Private Const iPropID As Short = 2
	
	
	Public m_PrevForm As System.Windows.Forms.Form 'Form type variable used to store the Form name of the previous form.
	
	
	''' <summary>
	''' Back saves before leaving, with no required-field check, so an empty numeric box is saved
	''' as zero.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		' The save happens while the boxes still hold the user's text, before the form leaves the
		' page stack.
		SaveData()
		
        ' The position is stored so that the next PositionForm call can put the window back where
        ' it was.
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub
	
	''' <summary>
	''' Home saves the same way as Back, and empty numeric fields are saved in the same way.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
	End Sub
	

	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		If (Not Utils.CheckRequired(Me)) Then
			'If not everything is filled in, don't say we're done.
			Exit Sub
		End If
		
		' This runs only after CheckRequired has passed, so Finish is the one exit that will not
		' save a sheet with required fields left empty.
		SaveData()
		
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
		
		' After leaving, the first sheet is shown again with the same four IDs, so it opens on
		' this same measure.
		frmWasteWater1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		' SaveData runs first so that the copy out of the working database already includes this
		' sheet's current values.
		SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        ' Reloading rebuilds m_WasteWaterMeasure and refills every box from the stored data. The
        ' form then shows what was actually saved, for example zero for a box that was left blank.
        LoadData()
    End Sub
	
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Each time the form comes to the front, it is placed at its saved position.
		Utils.PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		' The position is stored whenever the form loses focus, as well as when it is closed
		' through the navigation buttons.
		Utils.SavePosition(Me, False)
	End Sub
	
    Private Sub frmWasteWater2c_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Utils2.SetFormColors(Me)
		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)
	End Sub
	
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' Windows uses the low four bits of a WM_SYSCOMMAND wParam internally, so they are masked
		' off before the compare. For example, &HF063 And &HFFF0 gives &HF060, which is SC_CLOSE.
		If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
			' If HandleQueryUnload returns False, the close message never reaches the base class,
			' so the window stays open.
			If (Not Utils.HandleQueryUnload(Me)) Then
				Exit Sub
			End If
		End If
		' Every other message, and any close that was allowed, gets the default handling.
		MyBase.WndProc(m)
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' Only Back, Home, Finish, Save and Help are used from this sheet.
		SpcNavBar1.NextEnabled = False
		GlobalVars.bModifiedInit = True 'ensure that modified flag is never true during cct screen setup
		
		' The parameters are declared ByRef, but they are only read and copied into the form's own
		' fields.
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		' The header total comes from SheetsPerMeasure for the wastewater retrofit type with the
		' measured-savings method. If that call returns 3, the header reads "Sheet 2 of 3".
		Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO), "Sheet 2 of " & CStr(Utils.SheetsPerMeasure(GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)))
        
        ' LoadData runs while bModifiedInit is still True. The flag is cleared only after every
        ' box has been filled.
        LoadData()

        GlobalVars.bModifiedInit = False
		' The form is made visible before step-by-step processing, so that processing works on a
		' form that is already shown.
		Me.Visible = True
		If (GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP) Then
			' A result of 1 from ProcessStepByStep runs the Next handler as if the button had been
			' clicked.
			If (InputBoxFuncs.ProcessStepByStep(Me) = 1) Then
				Call cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	
	
	
	Private Sub LoadData()
		' Both names are looked up by ID in the working database, the same store that Save copies
		' from.
		lblSiteName.Text = DatabaseFuncs.LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", GlobalVars.WorkingDatabase)
		lblMeasureName.Text = DatabaseFuncs.LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", GlobalVars.WorkingDatabase)
		
		m_WasteWaterMeasure = New WasteWaterMeasure
		
		' The measure ID chooses which record is read into m_CurInfo.
		m_WasteWaterMeasure.LoadFromDatabase(iCurMeasureID, m_CurInfo)
		
		' CStr formats each Double with the current culture, and SafeCDbl in SaveData parses with
		' that same culture, so a value survives the round trip.
		txtExTemperature.Text = CStr(m_CurInfo.BETemperature(iBaseID))
		txtExBlowerEffcy.Text = CStr(m_CurInfo.BEBlowerEffcy(iBaseID))
		txtExMotorEffcy.Text = CStr(m_CurInfo.BEMotorEffcy(iBaseID))
		txtExInletPressure.Text = CStr(m_CurInfo.BEInletPressure(iBaseID))
		txtExOutletPressure.Text = CStr(m_CurInfo.BEOutletPressure(iBaseID))
		txtExFlowrate.Text = CStr(m_CurInfo.BEFlowrate(iBaseID))
		
		' Annual hours and capacity are read only from the base slot. No proposed-case box exists
		' for them.
		txtAnnualHours.Text = CStr(m_CurInfo.BEAnnualHours(iBaseID))
		txtCapacity.Text = CStr(m_CurInfo.BECapacity(iBaseID))
		
		
		txtPrTemperature.Text = CStr(m_CurInfo.BETemperature(iPropID))
		txtPrBlowerEffcy.Text = CStr(m_CurInfo.BEBlowerEffcy(iPropID))
		txtPrMotorEffcy.Text = CStr(m_CurInfo.BEMotorEffcy(iPropID))
		txtPrInletPressure.Text = CStr(m_CurInfo.BEInletPressure(iPropID))
		txtPrOutletPressure.Text = CStr(m_CurInfo.BEOutletPressure(iPropID))
		txtPrFlowrate.Text = CStr(m_CurInfo.BEFlowrate(iPropID))
		' The description is trimmed for display, but SaveData stores whatever the box then holds,
		' including any spaces the user typed.
		txtDescription.Text = Trim(m_CurInfo.BEDescription)
	End Sub
	
	
	''' <summary>
	''' An empty or non-numeric box is stored as zero, so Back, Home and Save all go on past a blank
	''' field. Only Finish checks required fields first.
	''' SafeCDbl also parses by the current culture's decimal separator.
	''' </summary>
	Private Sub SaveData()
		
		'Copy data from controls to arrays
		m_CurInfo.BEFlowrate(iBaseID) = Utils.SafeCDbl(txtExFlowrate.Text)
		m_CurInfo.BETemperature(iBaseID) = Utils.SafeCDbl(txtExTemperature.Text)
		m_CurInfo.BEBlowerEffcy(iBaseID) = Utils.SafeCDbl(txtExBlowerEffcy.Text)
		m_CurInfo.BEMotorEffcy(iBaseID) = Utils.SafeCDbl(txtExMotorEffcy.Text)
		m_CurInfo.BEInletPressure(iBaseID) = Utils.SafeCDbl(txtExInletPressure.Text)
		m_CurInfo.BEOutletPressure(iBaseID) = Utils.SafeCDbl(txtExOutletPressure.Text)
		m_CurInfo.BEAnnualHours(iBaseID) = Utils.SafeCDbl(txtAnnualHours.Text)
		m_CurInfo.BECapacity(iBaseID) = Utils.SafeCDbl(txtCapacity.Text)
		
		' The proposed-case values go to slot 2 in the same way. There are no proposed-case annual
		' hours or capacity to copy.
		m_CurInfo.BEFlowrate(iPropID) = Utils.SafeCDbl(txtPrFlowrate.Text)
		m_CurInfo.BETemperature(iPropID) = Utils.SafeCDbl(txtPrTemperature.Text)
		m_CurInfo.BEBlowerEffcy(iPropID) = Utils.SafeCDbl(txtPrBlowerEffcy.Text)
		m_CurInfo.BEMotorEffcy(iPropID) = Utils.SafeCDbl(txtPrMotorEffcy.Text)
		m_CurInfo.BEInletPressure(iPropID) = Utils.SafeCDbl(txtPrInletPressure.Text)
		m_CurInfo.BEOutletPressure(iPropID) = Utils.SafeCDbl(txtPrOutletPressure.Text)
		' The description is copied as typed, with no parsing.
		m_CurInfo.BEDescription = txtDescription.Text
		
		' The record is written before the missing-field check, so incomplete data is still saved.
		m_WasteWaterMeasure.SaveToDatabase(iCurMeasureID, m_CurInfo)
		
		' A non-empty result from GetMissingFields marks this form as missing data for the
		' measure. Otherwise the mark is cleared, so every save recomputes it from the current
		' boxes.
		If (Utils.GetMissingFields(Me) <> "") Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
	
	End Sub
	
	'When text changed on any of the text boxes or combo boxes, set the modified flag
	'so we will know to ask the user if they want to save when they leave the screen
	
	Private Sub txtExTemperature_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExTemperature.TextChanged
		' Every edit box on the sheet has a handler like this one, including the description,
		' annual hours and capacity boxes further down.
		GlobalVars.bModified = True
	End Sub
	
	Private Sub txtExBlowerEffcy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExBlowerEffcy.TextChanged
		GlobalVars.bModified = True
	End Sub
	
    Private Sub txtExMotorEffcy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExMotorEffcy.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtExInletPressure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExInletPressure.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtExOutletPressure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExOutletPressure.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtExFlowrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExFlowrate.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtPrFlowrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrFlowrate.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtPrTemperature_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrTemperature.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtPrBlowerEffcy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrBlowerEffcy.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtPrMotorEffcy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrMotorEffcy.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtPrInletPressure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrInletPressure.TextChanged
        GlobalVars.bModified = True
    End Sub
	
    Private Sub txtPrOutletPressure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrOutletPressure.TextChanged
        GlobalVars.bModified = True
    End Sub
	
	'UPGRADE_WARNING: Event txtExTemperature.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtExTemperature_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExTemperature.KeyPress
        ' Asc gives the character code of the key. With Option Strict Off, it is narrowed to Short
        ' without a cast.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' The extra parentheses pass the box's text as a value, so TBDoubleOnly cannot write back
        ' into the Text property. It can only change KeyAscii.
        Utils.TBDoubleOnly((Me.txtExTemperature.Text), KeyAscii)
        ' A KeyAscii of zero means TBDoubleOnly rejected the key. Setting Handled keeps the
        ' character out of the box. Every numeric box below repeats this same filter.
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

	'UPGRADE_WARNING: Event txtExBlowerEffcy.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtExBlowerEffcy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExBlowerEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtExBlowerEffcy.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtExMotorEffcy.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtExMotorEffcy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExMotorEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtExMotorEffcy.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtExInletPressure.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtExInletPressure_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExInletPressure.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtExInletPressure.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtExOutletPressure.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtExOutletPressure_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExOutletPressure.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtExOutletPressure.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtExFlowrate.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtExFlowrate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExFlowrate.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtExFlowrate.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtPrTemperature.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrTemperature_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrTemperature.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtPrTemperature.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtPrBlowerEffcy.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrBlowerEffcy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrBlowerEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtPrBlowerEffcy.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtPrMotorEffcy.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrMotorEffcy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrMotorEffcy.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtPrMotorEffcy.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtPrInletPressure.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrInletPressure_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrInletPressure.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtPrInletPressure.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtPrOutletPressure.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrOutletPressure_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrOutletPressure.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtPrOutletPressure.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	'UPGRADE_WARNING: Event txtPrFlowrate.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtPrFlowrate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrFlowrate.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Utils.TBDoubleOnly((Me.txtPrFlowrate.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        GlobalVars.bModified = True
    End Sub
	
	
	
	Private Sub txtAnnualHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnnualHours.TextChanged
		' Annual hours marks the form modified in the same way as the blower fields.
		GlobalVars.bModified = True
	End Sub
	
	Private Sub txtCapacity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCapacity.TextChanged
		GlobalVars.bModified = True
	End Sub
	
	''' <summary>
	''' Annual hours uses the same keystroke filter as the blower boxes.
	''' </summary>
	Private Sub txtAnnualHours_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualHours.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		Utils.TBDoubleOnly((txtAnnualHours.Text), KeyAscii)
        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub
	
	''' <summary>
	''' Capacity is filtered the same way, with the event arguments named eventArgs.
	''' </summary>
	Private Sub txtCapacity_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacity.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Utils.TBDoubleOnly((txtCapacity.Text), KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If
	End Sub
	
	
	Private Sub txtAnnualHours_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtAnnualHours.Validating
		' The result of SafeMaxDateTime decides whether focus goes back to the box.
		' eventArgs.Cancel is never set, so validation itself is not cancelled.
		Dim bValid As Boolean = Utils.SafeMaxDateTime(4, txtAnnualHours.Text)
		If Not bValid Then txtAnnualHours.Focus()
	End Sub
	
	Private Sub txtCapacity_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtCapacity.Validating
		
	End Sub
End Class
