' Second data-entry sheet for a boiler measure. DoFormDisplay receives the project, sponsor, site
' and measure IDs, sets the header, and calls LoadData to copy one BoilerDetail row into the text
' boxes and the energy-transfer combo. Each TextChanged handler sets the shared bModified flag,
' the KeyPress handlers filter keys through TBIntegerOnly, and the Leave handlers and
' isValidGasTemp range-check hours, load and flue gas temperatures. The navigation bar drives the
' flow: Back and Home save and leave, Save writes and then reloads, and Next checks the fields
' before saving and handing the same four IDs to frmNewBoiler3.
Option Strict Off
Option Explicit On
Friend Class frmNewBoiler2b
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' These are keys of the record being edited and are set only by DoFormDisplay. LoadData and
	''' SaveData select the BoilerDetail row by iCurMeasureID, and all four are passed on to the
	''' next sheet.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	''' <summary>
	''' Registers the default instance. When the DefInstance getter is building the form, this
	''' object becomes the default. Otherwise only the assembly's start-up form claims the slot, and
	''' any exception from that reflection check is swallowed.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
#Region "Upgrade Support "
	''' <summary>
	''' Backing field for DefInstance; every caller gets this same object until it is disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmNewBoiler2b
	''' <summary>
	''' True only while the DefInstance getter runs New, so the constructor knows to register
	''' itself.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmNewBoiler2b
		Get
			' A disposed form is replaced with a fresh one, so after the sheet is closed the next
			' access builds a new instance whose controls stay empty until DoFormDisplay loads
			' them.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmNewBoiler2b()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmNewBoiler2b)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Back saves the fields and the window position before returning to the previous page, so
	''' edits are kept even though required fields are not checked on this path.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		Call SaveData()
		
		Call SavePosition(Me, False)
		
		Call GotoPrevPage(Me)
	End Sub
	
	''' <summary>
	''' Passes an empty topic string to the shared help routine.
	''' </summary>
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub
	
	''' <summary>
	''' Home follows the same save-then-leave order as Back.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		Call SaveData()
		
		Call SavePosition(Me, False)
		
		Call GotoMainPage(Me)
	End Sub
	
	''' <summary>
	''' Next advances only when CheckRequired passes and, if both flue gas boxes hold text,
	''' isValidGasTemp accepts them. On success it saves the data and position, shows frmNewBoiler3,
	''' pushes this form onto the navigation stack, hides it, and then loads the next sheet with the
	''' same IDs.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		
		Dim RequireOK As Boolean
		
		RequireOK = CheckRequired(Me)
		
		' When required fields are missing, this handler never saves or navigates, and the form
		' stays where it is.
		If Not RequireOK Then
			If (IsDBNull(txtEnteringGasTemp.Text) And IsDBNull(txtLeavingGasTemp.Text)) Then
				If (Not isValidGasTemp()) Then
					Exit Sub
				End If
			End If
		Else
			' Comparing with vbNullString is true only for a non-empty box. For example, "400" and
			' "300" go to the range check, while "" and "300" skip it.
			If (txtEnteringGasTemp.Text > vbNullString And txtLeavingGasTemp.Text > vbNullString) Then
				If (Not isValidGasTemp()) Then
					Exit Sub
				End If
			End If
			
			Call SaveData()
			
			Call SavePosition(Me, False)
			
            ' The next sheet is shown before this one is pushed and hidden. DoFormDisplay runs
            ' last, so frmNewBoiler3 loads its data while it is already on screen.
            frmNewBoiler3.DefInstance.Show()
			Call PushForm(Me)
			Me.Visible = False
			
            frmNewBoiler3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		End If
	End Sub
	
	''' <summary>
	''' Save writes the fields to the working database and calls CopyFromWorkingDB. It then reloads
	''' the controls so they show what the row holds after the integer conversion in SaveData.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		Call SaveData()
		
		CopyFromWorkingDB(Nothing)
		
		Call LoadData()
	End Sub
	
	
	''' <summary>
	''' Activation restores the saved window position, and deactivation records it again.
	''' </summary>
	Private Sub frmNewBoiler2b_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Call PositionForm(Me, False)
	End Sub
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call SavePosition(Me, False)
	End Sub
	
	''' <summary>
	''' Colours, position and tool tips are applied on load; field values arrive later through
	''' DoFormDisplay.
	''' </summary>
	Private Sub frmNewBoiler2b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call SetFormColors(Me)
		
		Call PositionForm(Me, False)
		Call SetToolTips(Me)
	End Sub
	
	''' <summary>
	''' Intercepts the title-bar close command. The low four bits of WParam are masked off before
	''' comparing with SC_CLOSE. When HandleQueryUnload returns False, the message is dropped and
	''' the window stays open.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As Message)
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060&
		
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload((Me)) Then Exit Sub
		End If
		
		MyBase.WndProc(m)
	End Sub
	
	''' <summary>
	''' Entry point for this sheet; the ByRef parameters are only read. bModifiedInit stays True
	''' while LoadData fills the boxes and thereby raises the TextChanged handlers. The header shows
	''' the measure type and "Sheet 2 of N", where N comes from SheetsPerMeasure for the
	''' measured-savings method; for example, N = 4 gives "Sheet 2 of 4". In step-by-step mode, a
	''' result of 1 from ProcessStepByStep advances at once, as if Next were clicked.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		SpcNavBar1.FinishEnabled = False
		
		bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		Dim measType As MeasureType
		Dim NumRequired As Short
		
		measType = LookupMeasureType(iCurMeasureID)
		NumRequired = SheetsPerMeasure(measType, CalcMethod.METHOD_MEASURED_SAVINGS)
		
        SetFormHeader(Me, MeasureTypeIDToStr(measType), "Sheet 2 of " & NumRequired)
		
		Call LoadData()
		
		bModifiedInit = False
		
		Me.Visible = True
		
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If (ProcessStepByStep(Me)) = 1 Then
				Call cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	
	
	
	
	''' <summary>
	''' Puts the site and measure names in the labels and fills the controls from the BoilerDetail
	''' row whose ID equals the measure ID. If no row exists, the controls keep their previous text.
	''' Numeric values pass through NonZeroString before display.
	''' </summary>
	Private Sub LoadData()
		Dim rsLoad As ADODB.Recordset
		
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		
		rsLoad = WorkingDatabase.Execute("SELECT * FROM BoilerDetail WHERE ID=" & iCurMeasureID)
		
		If Not rsLoad.EOF Then
			txtEnteringGasTemp.Text = NonZeroString(rsLoad.Fields("EnteringFlueGasTemp"))
			txtLeavingGasTemp.Text = NonZeroString(rsLoad.Fields("LeavingFlueGasTemp"))
			
			txtEnteringWaterTemp.Text = NonZeroString(rsLoad.Fields("EnteringWaterTemp"))
			txtLeavingWaterTemp.Text = NonZeroString(rsLoad.Fields("LeavingWaterTemp"))
			
			txtFlueGasFlow.Text = NonZeroString(rsLoad.Fields("FlueGasFlow"))
			txtWaterFlow.Text = NonZeroString(rsLoad.Fields("WaterFlow"))
			
			txtEnergyTransferred.Text = NonZeroString(rsLoad.Fields("EnergyTransferred"))
			
			Dim energyXferIndex As Short
			' The stored type is 1-based while the combo is 0-based, and anything outside 1..2
			' maps to the first entry. For example, a stored 2 selects index 1, while a stored 5
			' gives 4, which is out of range, so index 0 is used.
			energyXferIndex = SafeCInt(rsLoad.Fields("EnergyTransferredType")) - 1
			If (energyXferIndex < 0 Or energyXferIndex > 1) Then energyXferIndex = 0
			
			cmbEnergyXferConv.SelectedIndex = energyXferIndex
			
			txtAnnualLoad.Text = NonZeroString(rsLoad.Fields("AverageAnnualLoad"))
			txtAnnualHours.Text = NonZeroString(rsLoad.Fields("AnnualOperatingHours"))
			
		End If
		rsLoad.Close()
	End Sub
	
	
	''' <summary>
	''' Opens the same row with a dynamic cursor and a pessimistic lock. It writes every text box as
	''' an integer through SafeCInt, stores the combo index plus one, and then updates the row. If
	''' the row does not exist, nothing is inserted.
	''' </summary>
	Private Sub SaveData()
		Dim rsSave As New ADODB.Recordset
		
		rsSave.Open("SELECT * FROM BoilerDetail WHERE ID=" & iCurMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		
		If Not rsSave.EOF Then
			rsSave.Fields("EnteringFlueGasTemp").Value = SafeCInt((txtEnteringGasTemp.Text))
			rsSave.Fields("LeavingFlueGasTemp").Value = SafeCInt((txtLeavingGasTemp.Text))
			rsSave.Fields("EnteringWaterTemp").Value = SafeCInt((txtEnteringWaterTemp.Text))
			rsSave.Fields("LeavingWaterTemp").Value = SafeCInt((txtLeavingWaterTemp.Text))
			
			rsSave.Fields("FlueGasFlow").Value = SafeCInt((txtFlueGasFlow.Text))
			rsSave.Fields("WaterFlow").Value = SafeCInt((txtWaterFlow.Text))
			
			rsSave.Fields("EnergyTransferred").Value = SafeCInt((txtEnergyTransferred.Text))
			rsSave.Fields("EnergyTransferredType").Value = cmbEnergyXferConv.SelectedIndex + 1 'zero based listbox
			
			rsSave.Fields("AverageAnnualLoad").Value = SafeCInt((txtAnnualLoad.Text))
			rsSave.Fields("AnnualOperatingHours").Value = SafeCInt((txtAnnualHours.Text))
			
			rsSave.Update()
		End If
		
		rsSave.Close()
		
		' The missing-data flag is set whenever GetMissingFields returns any text, whether or not
		' the row above existed.
		If GetMissingFields(Me) <> vbNullString Then
			SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
		Else
			SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If
	End Sub
	
	
	
	''' <summary>
	''' Each TextChanged handler does nothing but set the shared bModified flag.
	''' </summary>
	Private Sub txtAnnualHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualHours.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtAnnualHours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualHours.Enter
		SetSelected(txtAnnualHours)
	End Sub
	
	''' <summary>
	''' TBIntegerOnly may clear KeyAscii to 0. A zero marks the key as handled, so the character
	''' never reaches the box.
	''' </summary>
	Private Sub txtAnnualHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualHours.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtEnergyTransferred.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' 8760 is the number of hours in a 365-day year (365 × 24). When the value is exceeded, focus
	''' returns to the box and an error is shown, but the text is left as typed.
	''' </summary>
	Private Sub txtAnnualHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualHours.Leave
		
		If SafeCLng((txtAnnualHours.Text)) > 8760 Then
			Call txtAnnualHours.Focus()
			Call MsgBox("Invalid input. Annual Operating Hours cannot exceed 8760 hours per year!", MsgBoxStyle.Critical, "CALRENEX")
			Exit Sub
		End If
	End Sub
	
	Private Sub txtAnnualLoad_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualLoad.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtAnnualLoad_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualLoad.Enter
		SetSelected(txtAnnualLoad)
	End Sub
	
	Private Sub txtAnnualLoad_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualLoad.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TBIntegerOnly((txtEnergyTransferred.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
	
	Private Sub txtAnnualLoad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualLoad.Leave
		
		' Load is a percentage, so 100 is the ceiling. For example, "120" refocuses the box with
		' an error, while "100" passes.
		If SafeCLng((txtAnnualLoad.Text)) > 100 Then
			Call txtAnnualLoad.Focus()
			Call MsgBox("Invalid input. Average annual load cannot exceed 100 percent!", MsgBoxStyle.Critical, "CALRENEX")
		End If
	End Sub
	
	Private Sub txtEnergyTransferred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnergyTransferred.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtEnergyTransferred_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnergyTransferred.Enter
		SetSelected(txtEnergyTransferred)
	End Sub
	
	Private Sub txtEnergyTransferred_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEnergyTransferred.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TBIntegerOnly((txtEnergyTransferred.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
	
	Private Sub txtEnteringGasTemp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnteringGasTemp.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtEnteringGasTemp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnteringGasTemp.Enter
		SetSelected(txtEnteringGasTemp)
	End Sub
	
	Private Sub txtEnteringGasTemp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEnteringGasTemp.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtEnteringGasTemp.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEnteringWaterTemp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnteringWaterTemp.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtEnteringWaterTemp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnteringWaterTemp.Enter
		SetSelected(txtEnteringWaterTemp)
	End Sub
	
	Private Sub txtEnteringWaterTemp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEnteringWaterTemp.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtEnteringWaterTemp.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtFlueGasFlow_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlueGasFlow.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtFlueGasFlow_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlueGasFlow.Enter
		SetSelected(txtFlueGasFlow)
	End Sub
	
	Private Sub txtFlueGasFlow_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFlueGasFlow.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtEnteringWaterTemp.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtLeavingGasTemp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeavingGasTemp.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtLeavingGasTemp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeavingGasTemp.Enter
		SetSelected(txtLeavingGasTemp)
	End Sub
	
	Private Sub txtLeavingGasTemp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLeavingGasTemp.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtLeavingGasTemp.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtLeavingWaterTemp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeavingWaterTemp.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtLeavingWaterTemp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeavingWaterTemp.Enter
		SetSelected(txtLeavingWaterTemp)
	End Sub
	
	Private Sub txtLeavingWaterTemp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLeavingWaterTemp.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtLeavingWaterTemp.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtWaterFlow_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWaterFlow.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtWaterFlow_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWaterFlow.Enter
		SetSelected(txtWaterFlow)
	End Sub
	
	Private Sub txtWaterFlow_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWaterFlow.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtWaterFlow.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	''' <summary>
	''' Checks the entering and then the leaving flue gas temperature against the inclusive range
	''' 260 to 2560. The first value out of range gets focus and an error, and the result is False.
	''' For example, 300 and 250 fails on the leaving field, while 300 and 260 passes.
	''' </summary>
	Private Function isValidGasTemp() As Boolean
		' Long receives the SafeCLng results; values beyond the 260..2560 range are rejected
		' anyway.
		Dim enteringTemp, leavingTemp As Long
		
		enteringTemp = SafeCLng((txtEnteringGasTemp.Text))
		leavingTemp = SafeCLng((txtLeavingGasTemp.Text))
		
		If enteringTemp < 260 Or enteringTemp > 2560 Then
			Call txtEnteringGasTemp.Focus()
			Call MsgBox("Invalid input. Entering flue gas temperature must be between 260 and 2560.", MsgBoxStyle.Critical, "CALRENEX")
			Return False
		ElseIf leavingTemp < 260 Or leavingTemp > 2560 Then 
			Call txtLeavingGasTemp.Focus()
			Call MsgBox("Invalid input. Leaving flue gas temperature must be between 260 and 2560.", MsgBoxStyle.Critical, "CALRENEX")
			Return False
		Else
			Return True
		End If
		
	End Function
	''' <summary>
	''' Changing the conversion choice also sets bModified, the same as editing the text boxes.
	''' </summary>
	Private Sub cmbEnergyXferConv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEnergyXferConv.SelectedIndexChanged
		bModified = True
	End Sub
End Class
