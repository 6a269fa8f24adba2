' Edits one process VSD measure: descriptive text, motor quantity, operating strategy, weekly
' schedule, duty cycle and two sets of 17 percentage boxes (existing and proposed). DoFormDisplay
' stores the project, sponsor, site and measure IDs in shared variables that every query here
' uses, then LoadPVSDData reads the PVSDMeasure row. Its DetailID and percentage IDs lead to the
' motor info, operating hours, results and percentage arrays. The TextChanged handlers copy edits
' into that shared state and refresh the derived labels, and SaveData writes the row and the state
' back to the working database. Each navigation pushes this form on FormStack before hiding it, so
' Back can return here.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmCMPVSD1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' DIRECT_DRIVE is 2 and the members after it take 3 to 7 in order, so no member has the value
	''' 1; these numbers are what SaveData stores in the Strategy column.
	''' </summary>
	Public Enum Strategies
		NOT_SELECTED = 0
		DIRECT_DRIVE = 2
		POS_DISPLACEMENT_PUMP
		CENTRIFUGAL_PUMP
		FAN_WITH_BYPASS
		FAN_WITH_OUTLET_DAMPERS
		FAN_WITH_INLET_VANES
	End Enum
	
	Public Shared Property DefInstance() As frmCMPVSD1
		Get
			' A new form is built only when none exists or the last one was disposed, so closing
			' the form and calling this again gives a fresh instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCMPVSD1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCMPVSD1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Public Shared Function StrategyIDToStr(ByVal iStrat As Strategies) As String
		' An ID with no entry in StrategyStrings gives an empty string, which then matches no
		' combo item.
		If StrategyStrings.Contains(iStrat) Then
			StrategyIDToStr = StrategyStrings(iStrat)
		Else
			StrategyIDToStr = ""
		End If
	End Function
	
	Public Shared Function StrategyStrToID(ByVal sStrat As String) As Strategies
		' Any text that is not a mapped value, typed or selected, comes back as NOT_SELECTED (0).
		If StrategyStrings.ContainsValue(sStrat) Then
			StrategyStrToID = CType(StrategyStrings.ReverseLookup(sStrat), Strategies)
		Else
			StrategyStrToID = Strategies.NOT_SELECTED
		End If
	End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		' ExitMeasure can veto leaving; unlike Home and Next, Back does not call SaveData.
		If Not CALRENEX.FormStack.ExitMeasure(Me) Then Exit Sub
		
		Call SavePosition(Me, False)
		CALRENEX.FormStack.GotoPrevPage((Me))
		
		' Only the preliminary and application levels redisplay the measure data form for the
		' current measure; the 1-year and install cases do nothing more.
		Select Case iSubmitLevel
			Case SubmittalLevel.SUBMIT_1YEAR
			Case SubmittalLevel.SUBMIT_PRELIM
				Call frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_APP
				Call frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_INSTALL
		End Select
		
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		CALRENEX.Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		' Home saves without CheckRequired, so missing fields only set the missing-data flag
		' inside SaveData.
		SaveData()
		Call SavePosition(Me, False)
		CALRENEX.FormStack.GotoMainPage((Me))
	End Sub

	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Next goes on only when the required fields are filled; it then saves, shows sheet 2,
		' pushes this form so Back returns here, and hides it.
		If Not CALRENEX.Utils.CheckRequired(Me) Then
			Exit Sub
		End If
		
		SaveData()
		Call SavePosition(Me, False)
		frmCMPVSD2.DefInstance.Show()
		CALRENEX.FormStack.PushForm((Me))
		Me.Visible = False
		
		frmCMPVSD2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		' After the working database is copied out, the reload puts stored values back in the
		' controls, for example dropping the trailing spaces SaveData appends.
		Call CALRENEX.DatabaseFuncs.CopyFromWorkingDB(Nothing)
		LoadPVSDData()
	End Sub
	
	' Display the form.  Just call the form name with DoFormDisplay from the calling sub
	' this inits any field data & sets the form caption.  File data are 0 for a new
	' measure or ID of an existing one.  Prior data are data from the previous form that
	' are needed by this form before we save data pending from the new form data.
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim iNumSheets As Short
		' This form is always visited first, so many things happen here that are
		' carried through other forms
		SpcNavBar1.FinishEnabled = False
		' bModifiedInit stays true only while LoadPVSDData pushes stored values into controls,
		' bracketing the TextChanged events that loading raises.
		bModifiedInit = True
		' Save IDs
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurMeasureID = iMeasID
		iCurSiteID = iSiteID
		' The sheet count uses the measure type and the measured-savings method; cmdMotor uses the
		' same count for its "Sheet 2 of N" header.
		iNumSheets = SheetsPerMeasure((DatabaseFuncs.LookupMeasureType(iCurMeasureID)), CalcMethod.METHOD_MEASURED_SAVINGS)
		SetFormHeader(Me, "VSD for Processes", "Sheet 1 of " & CStr(iNumSheets))
		
		LoadPVSDData()
		
		bModifiedInit = False
		Me.Visible = True
		
		' In step mode a return of 1 from ProcessStepByStep acts like pressing Next,
		' required-field check included.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If (InputBoxFuncs.ProcessStepByStep(Me) = 1) Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	
	Private Sub frmCMPVSD1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
		SavePosition(Me, False)
	End Sub
	
	Private Sub frmCMPVSD1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
		' Direct drive is always offered; the two pump strategies are added only when the
		' submittal level is none of NONE, PRELIM and APP.
		cboOperStrategy.Items.Add(StrategyIDToStr(Strategies.DIRECT_DRIVE))
		If iSubmitLevel <> SubmittalLevel.SUBMIT_NONE And iSubmitLevel <> SubmittalLevel.SUBMIT_PRELIM And iSubmitLevel <> SubmittalLevel.SUBMIT_APP Then
			cboOperStrategy.Items.Add(StrategyIDToStr(Strategies.POS_DISPLACEMENT_PUMP))
			cboOperStrategy.Items.Add(StrategyIDToStr(Strategies.CENTRIFUGAL_PUMP))
		End If
		' Setting the index raises SelectedIndexChanged, which sets bModified and enables or
		' disables the percentage boxes.
		cboOperStrategy.SelectedIndex = 0
		
		PositionForm(Me, False)
		
		SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060
		
		' The low four bits of wParam are masked off before the command is compared; when
		' HandleQueryUnload returns False the close message is swallowed and the window stays
		' open.
		If ((m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE)) Then
			If Not HandleQueryUnload(Me) Then

				'Cancel the unload if necessary

				Exit Sub
				
			End If
			
		End If
		MyBase.WndProc(m)
		Exit Sub
	End Sub
	
	Private Sub cmdMotor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMotor.Click
		Dim iNumSheets As Short
		SaveData()
		Call SavePosition(Me, False)
		iNumSheets = SheetsPerMeasure((DatabaseFuncs.LookupMeasureType(iCurMeasureID)), CalcMethod.METHOD_MEASURED_SAVINGS)
		
		
		' The detail ID is passed twice, and Me is passed with the title and sheet text;
		' afterwards this form is pushed and hidden as in Next.
		Call frmMotorDetails.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, iDetailID, iDetailID, iMeasurementID, True, "VSD for Processes - Motor Specification", "Sheet 2 of " & CStr(iNumSheets), Me)
		CALRENEX.FormStack.PushForm((Me))
		Me.Visible = False
	End Sub
	
	Private Sub txtDesignation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDesignation.TextChanged
		' Each text box is mirrored into its shared string as it changes.
		bModified = True
		strDesignation = txtDesignation.Text
	End Sub

	Private Sub txtFunction_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFunction.TextChanged
		bModified = True
		strFunction = txtFunction.Text
	End Sub

	Private Sub txtLocation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLocation.TextChanged
		bModified = True
		strLocation = txtLocation.Text
	End Sub

	Private Sub cboOperStrategy_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOperStrategy.SelectedIndexChanged
		bModified = True
		Dim iStrategy As Strategies
		Dim i As Short
		
		'positioned here because it is only executed if data changes
		iStrategy = StrategyStrToID(cboOperStrategy.Text)
		' For either pump strategy only boxes 1 to 4 of each set are zeroed and disabled; each
		' zeroing raises that box's TextChanged, which clears the array element and reruns
		' CalOpHours. Other strategies re-enable the boxes but do not restore earlier values.
		If iStrategy = Strategies.POS_DISPLACEMENT_PUMP Or iStrategy = Strategies.CENTRIFUGAL_PUMP Then
			For i = 1 To 4
				txtPctEx(i).Text = "0"
				txtPctEx(i).Enabled = False
				txtPctPro(i).Text = "0"
				txtPctPro(i).Enabled = False
			Next 
		Else
			For i = 1 To 4
				txtPctEx(i).Enabled = True
				txtPctPro(i).Enabled = True
			Next 
		End If
	End Sub
	
	Private Sub txtPctEx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPctEx.TextChanged
		Dim Index As Short = txtPctEx.GetIndex(eventSender)
		bModified = True
		If txtPctEx(Index).Text <> "" Then
			' Box i writes element i+3, so boxes 1 to 17 fill elements 4 to 20, the range
			' CalOpHours sums; for example txtPctEx(1) = "25" sets fExHrs(4) to 25. An empty box
			' counts as 0.
			fExHrs(Index + 3) = CSng(txtPctEx(Index).Text)
		Else
			fExHrs(Index + 3) = 0
		End If
		CalOpHours()
	End Sub
	
	Private Sub txtPctEx_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPctEx.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtPctEx.GetIndex(eventSender)
		With txtPctEx(Index)
			' TBIntegerOnly sets KeyAscii to 0 for a rejected key, and Handled = True then drops
			' the character.
			TBIntegerOnly(.Text, KeyAscii)
		End With
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtPctPro_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPctPro.TextChanged
		Dim Index As Short = txtPctPro.GetIndex(eventSender)
		bModified = True
		If txtPctPro(Index).Text <> "" Then
			fProHrs(Index + 3) = CSng(txtPctPro(Index).Text)
		Else
			fProHrs(Index + 3) = 0
		End If
		CalOpHours()
	End Sub
	
	Private Sub txtPctPro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPctPro.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtPctPro.GetIndex(eventSender)
		With txtPctPro(Index)
			TBIntegerOnly(.Text, KeyAscii)
		End With
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtQuantity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuantity.TextChanged
		bModified = True
		If txtQuantity.Text <> "" Then
			' Totals follow at once, e.g. 7.5 BHP per motor with quantity 4 shows 30.0 total.
			iQuantity = CSng(txtQuantity.Text)
		Else
			iQuantity = CSng(0)
		End If
		UpdateMotorParams()
	End Sub
	
	Private Sub txtQuantity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((txtQuantity.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtDays_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDays.TextChanged
		bModified = True
		If txtDays.Text <> "" Then
			' A value that fails the days-per-week limit stores 0, refocuses the box and returns
			' before UpdateTotHours, so the total label keeps its old value.
			If SafeMaxDateTime(DateTimeType.DAYS_PER_WEEK, txtDays.Text) Then
				CurMotOpHrs.fDays = CSng(txtDays.Text)
			Else
				CurMotOpHrs.fDays = 0
				txtDays.Focus()
				Exit Sub
			End If
		Else
			CurMotOpHrs.fDays = 0
		End If
		UpdateTotHours()
	End Sub
	
	Private Sub txtDays_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDays.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((txtDays.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtDutycycle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDutycycle.TextChanged
		bModified = True
		If txtDutycycle.Text <> "" Then
			' The entry is a percent stored as a fraction: "85" becomes 0.85. Above 100 the box is
			' reset to "100"; that assignment re-enters this handler, which stores 1.0 and
			' refreshes the total, so the Exit Sub skips nothing.
			If SafeCDbl(txtDutycycle.Text) > 100 Then
				MsgBox("Invalid input, Duty Cycle (%) must be between 1 and 100", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "CALRENEX")
				CurMotOpHrs.fDuty = 100
				txtDutycycle.Text = "100"
				txtDutycycle.Focus()
				Exit Sub
			Else
				CurMotOpHrs.fDuty = CSng(SafeCDbl(txtDutycycle.Text) / 100)
			End If
		Else
			CurMotOpHrs.fDuty = 0
		End If
		UpdateTotHours()
	End Sub

	Private Sub txtDutycycle_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDutycycle.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Unlike the other schedule boxes, duty cycle accepts decimals through TBDoubleOnly.
		TBDoubleOnly((txtDutycycle.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHours.TextChanged
		bModified = True
		If txtHours.Text <> "" Then
			' Same pattern as days, checked against the hours-per-day limit.
			If SafeMaxDateTime(DateTimeType.HOURS_PER_DAY, txtHours.Text) Then
				CurMotOpHrs.fHours = CSng(txtHours.Text)
			Else
				CurMotOpHrs.fHours = 0
				txtHours.Focus()
				Exit Sub
			End If
		Else
			CurMotOpHrs.fHours = 0
		End If
		UpdateTotHours()
	End Sub
	
	Private Sub txtHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHours.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((txtHours.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtWeeks_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWeeks.TextChanged
		bModified = True
		If txtWeeks.Text <> "" Then
			' Same pattern, checked against the weeks-per-year limit.
			If SafeMaxDateTime(DateTimeType.WEEKS_PER_YEAR, txtWeeks.Text) Then
				CurMotOpHrs.fWeeks = CSng(txtWeeks.Text)
			Else
				CurMotOpHrs.fWeeks = 0
				txtWeeks.Focus()
				Exit Sub
			End If
		Else
			CurMotOpHrs.fWeeks = 0
		End If
		UpdateTotHours()
	End Sub
	
	Private Sub txtWeeks_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWeeks.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((txtWeeks.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Public Sub EntryNumOnly(ByRef KeyAscii As Short)
		Dim sValid As String
		' Digits, the period and backspace (Chr(8)) pass; any other key is turned into 0 for the
		' caller to reject.
		sValid = "0123456789." & Chr(8)
		If InStr(sValid, Chr(KeyAscii)) = 0 Then
			KeyAscii = 0
		End If
	End Sub
	
	Public Sub LoadPVSDData()
		Dim rs As ADODB.Recordset
		Dim iStrategy As Strategies
		Dim i As Short
		' Site and measure names come from their own tables; a missing row leaves the label empty.
		rs = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID =" & CStr(iCurSiteID))
		If Not rs.EOF Then
			lblSiteName.Text = rs.Fields("Name").Value
		Else
			lblSiteName.Text = ""
		End If
		rs.Close()
		rs = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID = " & CStr(iCurMeasureID))
		If Not rs.EOF Then
			lblMeasureName.Text = rs.Fields("Name").Value
		Else
			lblMeasureName.Text = ""
		End If
		rs.Close()
		
		' Assigning the text boxes raises their TextChanged handlers, which fill strLocation,
		' iQuantity and the rest. With no row, the fields are blanked and all four IDs become 0.
		rs = WorkingDatabase.Execute("SELECT * FROM PVSDMeasure WHERE ID =" & CStr(iCurMeasureID))
		If Not rs.EOF Then
			txtLocation.Text = Trim(SafeCStr(rs.Fields("Location")))
			txtFunction.Text = Trim(SafeCStr(rs.Fields("Function")))
			txtDesignation.Text = Trim(SafeCStr(rs.Fields("Designation")))
			txtQuantity.Text = rs.Fields("Quantity").Value
			iStrategy = rs.Fields("Strategy").Value
			' Selecting the strategy text raises SelectedIndexChanged, which may zero and disable
			' the first four percentage boxes.
			cboOperStrategy.SelectedItem = StrategyIDToStr(iStrategy)
			iDetailID = rs.Fields("DetailID").Value
			iMeasurementID = rs.Fields("MeasurementID").Value
			iOpPctIDE = rs.Fields("OpPercentageIDE").Value
			iOpPctIDP = rs.Fields("OpPercentageIDP").Value
		Else
			txtLocation.Text = ""
			txtFunction.Text = ""
			txtDesignation.Text = ""
			txtQuantity.Text = ""
			cboOperStrategy.SelectedIndex = -1
			iDetailID = 0
			iMeasurementID = 0
			iOpPctIDE = 0
			iOpPctIDP = 0
		End If
		rs.Close()
		
		
		
		' These loads use the DetailID read above. If there is no PVSDMeasure row, the IDs are
		' 0.
		LoadMotorInfo(CurMotInfo, iDetailID)
		LoadMotorOpHours(CurMotOpHrs, iDetailID)
		LoadMotorResultInfo(CurMotRes, iDetailID)
		UpdateMotorParams()
		
		' The stored fraction is shown as a whole percent (0.85 becomes "85"); the handler then
		' parses the text back, so the stored value is replaced by its rounded form.
		txtDutycycle.Text = VB6.Format(CurMotOpHrs.fDuty * 100, "0")
		txtHours.Text = VB6.Format(CurMotOpHrs.fHours, "0.0")
		txtDays.Text = VB6.Format(CurMotOpHrs.fDays, "0")
		txtWeeks.Text = VB6.Format(CurMotOpHrs.fWeeks, "0")
		UpdateTotHours()
		
		LoadPercentages(fExHrs, iOpPctIDE)
		LoadPercentages(fProHrs, iOpPctIDP)
		For i = 1 To 17
			' Elements 4 to 20 go to boxes 1 to 17; since each box's handler reparses its text, a
			' stored 12.6 becomes 13 in memory.
			txtPctEx(i).Text = VB6.Format(fExHrs(i + 3), "0")
			txtPctPro(i).Text = VB6.Format(fProHrs(i + 3), "0")
		Next 
	End Sub
	
	Public Sub SaveData()
		Dim rs As ADODB.Recordset
		
		rs = New ADODB.Recordset
		' The pessimistic lock and dynamic cursor let the same recordset insert or update; with no
		' row, AddNew creates one keyed by the measure ID.
		rs.Open("SELECT * FROM PVSDMeasure WHERE ID =" & CStr(iCurMeasureID), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		If rs.EOF Then
			rs.AddNew()
			rs.Fields("ID").Value = iCurMeasureID
		End If
		' Text fields are stored with a trailing space, which LoadPVSDData trims off.
		rs.Fields("Location").Value = txtLocation.Text & " "
		rs.Fields("Function").Value = txtFunction.Text & " "
		rs.Fields("Designation").Value = txtDesignation.Text & " "
		rs.Fields("Quantity").Value = iQuantity
		rs.Fields("Strategy").Value = StrategyStrToID(cboOperStrategy.Text)
		rs.Update()
		rs.Close()
		
		' Only operating hours and both percentage sets are written here, under IDs read by
		' LoadPVSDData; motor info and results are only read on this form.
		SaveMotorOpHours(CurMotOpHrs, iDetailID)
		SavePercentages(fExHrs, iOpPctIDE)
		SavePercentages(fProHrs, iOpPctIDP)
		
		' ***** Set Missing data form-wide flag *****
		If GetMissingFields(Me) <> "" Then
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
		Else
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If
		' ********************************************
	End Sub
	
	Public Sub UpdateMotorDisplay()
		' Re-reads motor info and results for iDetailID and refreshes the labels, leaving hours
		' and percentages alone.
		LoadMotorInfo(CurMotInfo, iDetailID)
		LoadMotorResultInfo(CurMotRes, iDetailID)
		UpdateMotorParams()
	End Sub
	
	Public Sub UpdateMotorParams()
		' The percent format multiplies by 100, so a load of 0.753 shows "75.3%".
		lblLoad.Text = VB6.Format(CurMotRes.fLoad, "##0.0%")
		lblBHPPer.Text = VB6.Format(CurMotRes.fBHP, "##0.0")
		lblkWPer.Text = VB6.Format(CurMotRes.fKW, "##0.0")
		lblBHPTotal.Text = VB6.Format(CurMotRes.fBHP * iQuantity, "##0.0")
		lblKWTotal.Text = VB6.Format(CurMotRes.fKW * iQuantity, "##0.0")
	End Sub
	
	Public Sub UpdateTotHours()
		' TotOperHrs fills fTotalsHrs from the days, hours, weeks and duty in CurMotOpHrs.
		TotOperHrs(CurMotOpHrs)
		lblTotHours.Text = VB6.Format(CurMotOpHrs.fTotalsHrs, "#,##0")
	End Sub
	
	Public Sub CalOpHours()
		'position here because it is only executed if data changes
		Dim Exist_Perc, Pro_Perc As Single
		Dim Index As Short
		Exist_Perc = 0
		Pro_Perc = 0
		' Sums elements 4 to 20 of each array, the slots the 17 boxes write.
		For Index = 4 To 20
			Exist_Perc = Exist_Perc + fExHrs(Index)
			Pro_Perc = Pro_Perc + fProHrs(Index)
		Next 
		
		' When either sum passes 100 (e.g. 60 + 50 = 110) a warning shows and both total labels
		' keep their old text; the existing set is checked first, so at most one message appears.
		' Otherwise 75 becomes 0.75 and shows "75%".
		If Exist_Perc > 100 Then
			MsgBox(" Exceeds 100%!!!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
		ElseIf Pro_Perc > 100 Then 
			MsgBox(" Exceeds 100%!!!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
		Else
			lblTotPerExist.Text = VB6.Format(Exist_Perc / 100, "##0%")
			lblTotPerProp.Text = VB6.Format(Pro_Perc / 100, "##0%")
		End If
		
	End Sub
End Class
