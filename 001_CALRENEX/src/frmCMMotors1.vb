' Collects the existing and proposed equipment data for one high efficiency motor measure:
' location, function, designation, quantities, load type, operating schedule and, for retrofits,
' the year built and rebuilt. DoFormDisplay stores the project, sponsor, site and measure IDs and,
' for 2005 and later projects, loads the measure results. LoadData then reads the Site, Measure
' and MotorMeasure rows, plus the hours and results of two motor detail records, one existing and
' one proposed. Edits change the in-memory structures and refresh the calculated labels. SaveData
' writes hours, measure results and the MotorMeasure row back to the working database, while
' frmMotorDetails edits and recalculates the detail records themselves.
Option Strict Off
Option Explicit On

Imports AESC.Utility.Logging
Imports Engage_API.Engage
Imports CALRENEX.GlobalVars

Friend Class frmCMMotors1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' IDs of the project, sponsor, site and measure shown, set only by DoFormDisplay and used by
	''' every query and by the forms opened from here.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	''' <summary>
	''' Operating schedule and calculated results for the existing motor (E) and the proposed motor
	''' (P), each read from its own detail record by LoadData. TotOperHrs refreshes the total hours
	''' after each schedule edit.
	''' </summary>
	Private CurOpE As MotorOpHours
	Private CurResE As MotorResults
	Private CurOpP As MotorOpHours
	Private CurResP As MotorResults
	''' <summary>
	''' Proposed motor definition; CheckSizes compares its fHPSize against the upstream size cap.
	''' </summary>
	Private MotorDefP As MotorInfo
	
	Private strLocation As String
	Private strFunction As String
	Private strDesignation As String
	''' <summary>
	''' Motor counts. UpdateSavingsDisplay multiplies the per-motor BHP and kW by these to get the
	''' total columns.
	''' </summary>
	Private iQuantityE As Short
	Private iQuantityP As Short
	''' <summary>
	''' Detail record IDs for the existing and proposed motors, as stored in the MotorMeasure row.
	''' Both are 0 when that row does not exist yet.
	''' </summary>
	Private iDetailIDE As Short
	Private iDetailIDP As Short
	Private iMeasurementID As Short
	''' <summary>
	''' Load types are stored 1-based, while the combo boxes are 0-based. For example, index 0 is
	''' stored as 1, and a stored 0 maps back to index -1, which leaves the combo with no selection.
	''' </summary>
	Private iLoadTypeE As Short
	Private iLoadTypeP As Short
	''' <summary>
	''' Read from the Measure row. NEW_INSTALL hides the existing motor frame, and RETROFIT enables
	''' the year built/rebuilt fields and the remaining life calculation in SaveData.
	''' </summary>
	Private iInstallType As InstallType
	
	''' <summary>
	''' Measure-level results: years built and rebuilt, useful and remaining life, and the early
	''' retirement and upstream flags. They are loaded in DoFormDisplay and written back by
	''' SaveData.
	''' </summary>
	Private Results As New CalcResults.CALC_RESULTS2
	
	''' <summary>
	''' When True, the next UpdateMotorDisplay has frmMotorDetails recalculate both detail records
	''' before the labels are refreshed.
	''' </summary>
	Public bNeedProposedUpdate As Boolean
	
	Public Sub New()
		MyBase.New()
		' The first instance created either by DefInstance or as the start-up form becomes the
		' shared default instance. Other instances are left independent.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint can be Nothing when there is no managed entry assembly, so any
				' failure here is ignored and the instance simply does not become the default.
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
	Private Shared m_vb6FormDefInstance As frmCMMotors1
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' A shared default instance used by other forms. The getter creates a new one when none exists
	''' or the previous one was disposed, and the flag tells the constructor to register itself.
	''' </summary>
	Public Shared Property DefInstance() As frmCMMotors1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCMMotors1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCMMotors1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		' If ExitMeasure returns False the user stays on this page. Unlike Next and Home, going
		' back does not call SaveData.
		If Not ExitMeasure(Me) Then Exit Sub
        SavePosition(Me, False)

			GotoPrevPage(Me)
			' Which form is redisplayed depends on the submittal level. For preliminary and
			' application submittals, the measure entry page is re-filled for the current measure;
			' the other listed levels take no further action.
			Select Case iSubmitLevel
				Case SubmittalLevel.SUBMIT_1YEAR                'Do nothing (return to DI screen)
				Case SubmittalLevel.SUBMIT_PRELIM               'Prelim measure entry
					frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				Case SubmittalLevel.SUBMIT_APP               'App measure entry
					frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
                Case SubmittalLevel.SUBMIT_INSTALL
				
			End Select
		
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked

		HandleHelpButton(Me, "")
		
	End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        ' Saves without the required-field and size checks that Next performs, so incomplete data
        ' can still be stored when leaving for the main page.
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim CalcPage As Form

        ' Two gates run before moving on: missing required fields, then the upstream size rule.
        ' Either one failing keeps the user here with nothing saved.
        If Not CheckRequired(Me) Then Exit Sub
        If Not CheckSizes() Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        'if 2005 or later use frmCMMotors2a else use frmCMMotors2
        If GlobalVars.iProjectYear < 2005 Then
            CalcPage = frmCMMotors2.DefInstance
        Else
            CalcPage = frmCMMotors2a.DefInstance
        End If
        CalcPage.WindowState = WindowState
        CalcPage.Show()
        ' The calculation page is shown before this form is recorded with PushForm and hidden, and
        ' is then filled with the current IDs.
        PushForm(Me)
        Visible = False
        CallDoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID, CalcPage)

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		' Saves to the working database, runs CopyFromWorkingDB, then reloads so the controls
		' reflect what was stored.
		SaveData()
		CopyFromWorkingDB(Nothing)
		LoadData()
		
	End Sub
	
	
	Private Sub cmdMotorE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMotorE.Click
		Dim iMaxSheets As Short
		
		' Data is saved before the detail form opens, so that form works from the current schedule
		' and MotorMeasure row.
		SaveData()
		SavePosition(Me, False)
		frmMotorDetails.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		' The existing motor may change here, so the proposed results must be recalculated on the
		' next UpdateMotorDisplay. iMaxPercent 0 is the limit passed for the existing motor; the
		' proposed motor gets 105.
		bNeedProposedUpdate = True
		frmMotorDetails.DefInstance.iMaxPercent = 0
		
		iMaxSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
		frmMotorDetails.DefInstance.WindowState = Me.WindowState
		' The existing detail ID is passed twice. The True argument and the "Sheet 2" label mark
		' this as the existing equipment sheet.
		Call frmMotorDetails.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, iDetailIDE, iDetailIDE, iMeasurementID, True, "High Efficiency Motors - Existing Equipment", "Sheet 2 of " & iMaxSheets, Me)
		
	End Sub
	
	Private Sub cmdMotorP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMotorP.Click
		Dim iMaxSheets As Short
		
		SaveData()
		SavePosition(Me, False)
		frmMotorDetails.DefInstance.Show()
		PushForm(Me)
		Me.Visible = False
		bNeedProposedUpdate = False
		frmMotorDetails.DefInstance.iMaxPercent = 105
		
		iMaxSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
		
		' Opens the proposed detail record, passing the existing detail ID as the second ID
		' argument, with False and the "Sheet 3" label marking the proposed sheet.
		Call frmMotorDetails.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, iDetailIDP, iDetailIDE, iMeasurementID, False, "High Efficiency Motors - Proposed Equipment", "Sheet 3 of " & iMaxSheets, Me)
	End Sub
	
	Private Sub cboLoadTypeEx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoadTypeEx.SelectedIndexChanged
		bModified = True
        iLoadTypeE = cboLoadTypeEx.SelectedIndex + 1
		' Selecting an existing load type also sets the proposed combo to the same index, which
		' fires its handler and updates iLoadTypeP. The proposed load type can still be changed
		' afterwards.
		cboLoadTypePro.SelectedIndex = cboLoadTypeEx.SelectedIndex
	End Sub
	
	Private Sub cboLoadTypePro_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoadTypePro.SelectedIndexChanged
        bModified = True
        iLoadTypeP = cboLoadTypePro.SelectedIndex + 1
	End Sub
	
	'UPGRADE_ISSUE: Event frmCMMotors1.Activate was upgraded to frmCMMotors1.Activated. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Private Sub frmCMMotors1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Restores the saved window position each time the form is activated; Deactivate stores it
		' again.
		PositionForm(Me, False)
	End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        SavePosition(Me, False)
    End Sub

	Private Sub frmCMMotors1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		SetFormColors(Me)
		PositionForm(Me, False)
		SetToolTips(Me)
		
	End Sub


	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' Intercepts the window close command. The low four bits of wParam are masked off before
		' comparing, so a value such as &HF061 still matches SC_CLOSE (&HF060). Returning without
		' calling the base procedure cancels the close when HandleQueryUnload refuses it.
		Const WM_SYSCOMMAND As Int32 = &H112
		Const SC_CLOSE As Int32 = &HF060
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE AndAlso Not HandleQueryUnload(Me) Then
            Exit Sub
        End If
		MyBase.WndProc(m)
	End Sub
	
    Private Sub txtDesignation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDesignation.TextChanged
        bModified = True
        ' NonEmptyString normalises the text before it is kept for UpdateMotorMeasure.
        strDesignation = NonEmptyString(txtDesignation.Text)
    End Sub

	Private Sub txtFunction_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFunction.TextChanged
		bModified = True
        strFunction = NonEmptyString(txtFunction.Text)
	End Sub

    Private Sub txtLocation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLocation.TextChanged
        bModified = True
        strLocation = NonEmptyString(txtLocation.Text)
    End Sub
	
	Private Sub txtDays_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDays.TextChanged
		bModified = True
		' An empty box is ignored, so clearing the field keeps the last accepted value in CurOpE.
		If txtDays.Text <> vbNullString Then
			' SafeMaxDateTime checks the entry against the days-per-week limit. A rejected entry
			' only regains focus here; the stored value and the text are left as they were.
			If SafeMaxDateTime(DateTimeType.DAYS_A_WEEK, txtDays.Text) Then
				CurOpE.fDays = SafeCInt(txtDays.Text)
				Call TotOperHrs(CurOpE)
				Call UpdateSavingsDisplay()
			Else
				txtDays.Focus()
			End If
		End If
	End Sub
	''UPGRADE_WARNING: Event txtDays.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtDays_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDays.KeyPress
		' TBIntegerOnly filters the key and zeroes KeyAscii when the key is not allowed. Handled
		' then stops the character from reaching the text box. The other KeyPress handlers follow
		' the same pattern.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly(txtDays.Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

    Private Sub txtDutycycle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDutycycle.TextChanged
        bModified = True
        If txtDutycycle.Text <> vbNullString Then
            ' The percentage is stored as a fraction, for example 75 becomes 0.75. Values above
            ' 100 are replaced by 100, which fires this handler again with a valid value.
            If SafeCDbl(txtDutycycle.Text) <= 100# Then
                CurOpE.fDuty = SafeCDbl(txtDutycycle.Text) / 100
                Call TotOperHrs(CurOpE)
                Call UpdateSavingsDisplay()
            Else
                MsgBox("Invalid input, Duty Cycle (%) must be between 1 and 100", MsgBoxStyle.Exclamation, "CALRENEX")
                txtDutycycle.Text = "100"
                txtDutycycle.Focus()
            End If
        End If
    End Sub
    ''UPGRADE_WARNING: Event txtDutycycle.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtDutycycle_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDutycycle.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly(txtDutycycle.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
    Private Sub txtHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHours.TextChanged
        bModified = True
        If txtHours.Text <> vbNullString Then
            ' A rejected hours entry is reset to 24 in both the structure and the text box. Hours
            ' accept decimals via TBDoubleOnly and SafeCDbl, while days and weeks are whole
            ' numbers.
            If SafeMaxDateTime(DateTimeType.HOURS_A_DAY, txtHours.Text) Then
                CurOpE.fHours = SafeCDbl(txtHours.Text)
                Call TotOperHrs(CurOpE)
                Call UpdateSavingsDisplay()
            Else
                CurOpE.fHours = 24
                txtHours.Text = "24"
                txtHours.Focus()
            End If
        End If
    End Sub
    ''UPGRADE_WARNING: Event txtHours.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHours.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly(txtHours.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub txtQtyProp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQtyProp.TextChanged
		bModified = True
		If txtQtyProp.Text <> vbNullString Then
			' Only the displayed totals change with quantity. The quantity is written to
			' MotorMeasure on the next SaveData.
			iQuantityP = SafeCInt(txtQtyProp.Text)
			Call UpdateSavingsDisplay()
		End If
	End Sub
    ''UPGRADE_WARNING: Event txtQtyProp.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtQtyProp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyProp.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly(txtQtyProp.Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtWeeks_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWeeks.TextChanged
		bModified = True
		If txtWeeks.Text <> vbNullString Then
			' A rejected weeks entry is reset to 52, which re-fires this handler with an accepted
			' value.
			If SafeMaxDateTime(DateTimeType.WEEKS_A_YEAR, txtWeeks.Text) Then
				CurOpE.fWeeks = SafeCInt(txtWeeks.Text)
				Call TotOperHrs(CurOpE)
				Call UpdateSavingsDisplay()
			Else
				CurOpE.fWeeks = 52
				txtWeeks.Text = "52"
				txtWeeks.Focus()
			End If
		End If
	End Sub
    ''UPGRADE_WARNING: Event txtWeeks.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtWeeks_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWeeks.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly(txtWeeks.Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	'Proposed Operating Info:
	Private Sub txtDaysPro_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDaysPro.TextChanged
		bModified = True
		If txtDaysPro.Text <> vbNullString Then
			' A rejected proposed days entry is reset to 7, both in CurOpP and in the text box.
			If SafeMaxDateTime(DateTimeType.DAYS_A_WEEK, txtDaysPro.Text) Then
				CurOpP.fDays = SafeCInt(txtDaysPro.Text)
				Call TotOperHrs(CurOpP)
				Call UpdateSavingsDisplay()
			Else
				CurOpP.fDays = 7
				txtDaysPro.Text = "7"
				txtDaysPro.Focus()
			End If
		End If
	End Sub

    ''UPGRADE_WARNING: Event txtDaysPro.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtDaysPro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDaysPro.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly(txtDaysPro.Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    Private Sub txtDutycyclePro_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDutycyclePro.TextChanged
        bModified = True
        If txtDutycyclePro.Text <> vbNullString Then
            If SafeCDbl(txtDutycyclePro.Text) <= 100.0# Then
                CurOpP.fDuty = SafeCDbl(txtDutycyclePro.Text) / 100
                Call TotOperHrs(CurOpP)
                Call UpdateSavingsDisplay()
            Else
                MsgBox("Invalid input, Duty Cycle (%) must be between 1 and 100", MsgBoxStyle.Exclamation, "CALRENEX")
                txtDutycyclePro.Text = "100"
                txtDutycyclePro.Focus()
            End If
        End If
    End Sub
    ''UPGRADE_WARNING: Event txtDutycyclePro.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtDutycyclePro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDutycyclePro.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly(txtDutycyclePro.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub txtHoursPro_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHoursPro.TextChanged
		bModified = True
		If txtHoursPro.Text <> vbNullString Then
			If SafeMaxDateTime(DateTimeType.HOURS_A_DAY, txtHoursPro.Text) Then
				CurOpP.fHours = SafeCDbl(txtHoursPro.Text)
				Call TotOperHrs(CurOpP)
				Call UpdateSavingsDisplay()
			Else
				' A rejected proposed hours entry sets CurOpP.fHours to 0 but leaves the text
				' unchanged, and the totals are not recalculated.
				CurOpP.fHours = 0
				txtHoursPro.Focus()
			End If
		End If
	End Sub
    ''UPGRADE_WARNING: Event txtHoursPro.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtHoursPro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHoursPro.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly(txtHoursPro.Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtWeeksPro_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWeeksPro.TextChanged
		bModified = True
		If txtWeeksPro.Text <> vbNullString Then
			If SafeMaxDateTime(DateTimeType.WEEKS_A_YEAR, txtWeeksPro.Text) Then
				CurOpP.fWeeks = SafeCInt(txtWeeksPro.Text)
				Call TotOperHrs(CurOpP)
				Call UpdateSavingsDisplay()
			Else
				' A rejected proposed weeks entry sets fWeeks to 0 without touching the text or
				' recalculating the totals.
				CurOpP.fWeeks = 0
				txtWeeksPro.Focus()
			End If
		End If
	End Sub
	
	Private Sub txtWeeksPro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWeeksPro.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly(txtWeeksPro.Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	
    Private Sub txtQtyExist_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQtyExist.TextChanged
        bModified = True
        If txtQtyExist.Text <> vbNullString Then
            iQuantityE = SafeCInt(txtQtyExist.Text)
            Call UpdateSavingsDisplay()
        End If
    End Sub
    ''UPGRADE_WARNING: Event txtQtyExist.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtQtyExist_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyExist.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly(txtQtyExist.Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	''' <summary>
	''' The ByRef ID arguments are only read and copied into the form's fields.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim iMaxSheets As Short
		Dim strMeasureDesc As String
		
		' bModifiedInit stays True while the controls are filled below and is cleared once loading
		' is finished.
		SpcNavBar1.FinishEnabled = False
		bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

		iMaxSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
		
		strMeasureDesc = "High Efficiency Motors"
		' Results are loaded only for 2005 and later projects. For earlier projects Results keeps
		' whatever it held before, and early retirement is never shown in the header.
		If iProjectYear >= 2005 Then
			Call Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)
			If Results.HasEarlyRetirement Then
				strMeasureDesc = "Early Retirement of " & strMeasureDesc
			End If
		End If
		SetFormHeader(Me, strMeasureDesc, "Sheet 1 of " & iMaxSheets)
		
		' Sets the enabled state and colour of the rebuilt year box to match the checkbox before
		' the data is loaded.
		Call ckRebuilt_CheckedChanged(Me, New System.EventArgs())
		Call LoadData()
        ' New installations hide the existing motor frame entirely. Other install types show it,
        ' with the year fields visible only for retrofits.
        If iInstallType = InstallType.NEW_INSTALL Then
            HideExistingMotorInfo()
        Else
            Call ShowExistingMotorInfo()
        End If
		bModifiedInit = False
		Me.Visible = True
		
		' In step-by-step mode the sheets are run in sequence. The existing detail sheet opens,
		' messages are pumped until it is hidden, then the proposed sheet does the same, and
		' finally the calculation page opens.
		If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
                cmdMotorE_Click(cmdMotorE, New System.EventArgs())
                System.Windows.Forms.Application.DoEvents()
                Do While frmMotorDetails.DefInstance.Visible
                    System.Windows.Forms.Application.DoEvents()
                Loop
                cmdMotorP_Click(cmdMotorP, New System.EventArgs())
                System.Windows.Forms.Application.DoEvents()
                Do While frmMotorDetails.DefInstance.Visible
                    System.Windows.Forms.Application.DoEvents()
                Loop
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
		End If
		
	End Sub
	
	Public Sub LoadData()
		Dim rs As ADODB.Recordset
        ' The site and measure names fill the header labels. A missing row leaves the labels
        ' unchanged, and for the measure it also leaves iInstallType as it was.
        rs = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
        If rs.EOF = False Then
            lblSiteName.Text = rs.Fields("Name").Value
        End If
		rs.Close()
		rs = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
        If rs.EOF = False Then
            lblMeasureName.Text = rs.Fields("Name").Value
            iInstallType = rs.Fields("InstallType").Value
        End If
		rs.Close()
		rs = WorkingDatabase.Execute("SELECT * FROM MotorMeasure WHERE ID=" & iCurMeasureID)
		' If no MotorMeasure row exists, these members are reset to empty values. UpdateMotorMeasure
		' inserts the row on the next save.
		If rs.EOF = False Then
            strLocation = Trim(rs.Fields("Location").Value)
            strFunction = Trim(rs.Fields("Function").Value)
            strDesignation = Trim(rs.Fields("Designation").Value)
            iQuantityE = rs.Fields("QuantityE").Value
            iQuantityP = rs.Fields("Quantityp").Value
            iDetailIDE = rs.Fields("DetailIDE").Value
            iDetailIDP = rs.Fields("DetailIDP").Value
            iMeasurementID = rs.Fields("MeasurementID").Value
            iLoadTypeE = rs.Fields("LoadTypeE").Value
			' The proposed load type is always set equal to the existing one on load, even though
			' UpdateMotorMeasure also writes a LoadTypeP column.
			iLoadTypeP = iLoadTypeE
		Else
			strLocation = ""
			strFunction = ""
			strDesignation = ""
			iQuantityE = 0
			iQuantityP = 0
			iDetailIDE = 0
			iDetailIDP = 0
			iMeasurementID = 0
			iLoadTypeE = 0
			iLoadTypeP = 0
		End If
		rs.Close()
		
        ' The operating hours and results for each motor come from its own detail record. The
        ' motor definition is loaded only for the proposed motor, because CheckSizes needs its HP
        ' size.
        LoadMotorOpHours(CurOpE, iDetailIDE)
        LoadMotorResultInfo(CurResE, iDetailIDE)

        LoadMotorOpHours(CurOpP, iDetailIDP)
        LoadMotorResultInfo(CurResP, iDetailIDP)
		LoadMotorInfo(MotorDefP, iDetailIDP)
		
		' Each assignment below fires the matching TextChanged handler. Those handlers set
		' bModified, re-run TotOperHrs and refresh the labels, so the values pass through the same
		' validation as typed input.
		txtLocation.Text = strLocation
		txtFunction.Text = strFunction
		txtDesignation.Text = strDesignation
		' Duty is held as a fraction and shown as a whole percentage; for example, 0.85 is
		' displayed as 85.
		txtDutycycle.Text = String.Format("{0:N0}", CurOpE.fDuty * 100)
		txtHours.Text = String.Format("{0:N1}", CurOpE.fHours)
		txtDays.Text = String.Format("{0:N0}", CurOpE.fDays)
        txtWeeks.Text = String.Format("{0:N0}", CurOpE.fWeeks)
		txtQtyExist.Text = CStr(iQuantityE)
		cboLoadTypeEx.SelectedIndex = iLoadTypeE - 1
		
		' The year built is filled before the rebuilt checkbox. Checking the box requires a
		' non-empty year built, so this order avoids the "enter the year built first" prompt when
		' loading a stored rebuild year.
		txtYearBuilt.Text = SafeCStr(Results.YearBuilt)
		ckRebuilt.Checked = IIf(Results.YearRebuilt > 0, True, False)
		txtYearRebuilt.Text = SafeCStr(Results.YearRebuilt)
		
		txtDutycyclePro.Text = String.Format("{0:N0}", CurOpP.fDuty * 100)
		txtHoursPro.Text = String.Format("{0:N1}", CurOpP.fHours)
		txtDaysPro.Text = String.Format("{0:N0}", CurOpP.fDays)
        txtWeeksPro.Text = String.Format("{0:N0}", CurOpP.fWeeks)
		txtQtyProp.Text = CStr(iQuantityP)
		cboLoadTypePro.SelectedIndex = iLoadTypeP - 1
		
        ' UpdateMotorDisplay calls SaveData, so loading the form also writes the current values
        ' back to the working database.
        UpdateMotorDisplay()
				
	End Sub
	
	Public Sub SaveData()
        ' The hours are saved to each detail record first, then the measure results, then the
        ' MotorMeasure row.
        SaveMotorOpHours(CurOpE, iDetailIDE)
        SaveMotorOpHours(CurOpP, iDetailIDP)
		' For retrofits the remaining life is the useful life minus the age since the later of
		' build and rebuild. For example, in project year 2010 with a motor built in 2000 and
		' never rebuilt: 18 - min(10, 2010) = 8. If rebuilt in 2005 instead: 13 - min(10, 5) = 8.
		If iInstallType = InstallType.RETROFIT Then
			Dim iYearBuilt As Integer = Results.YearBuilt
			Dim iYearRebuilt As Integer = Results.YearRebuilt
			If iYearRebuilt > 0 Then
				Results.UsefulLife = 13
				Results.RemainingLife = Results.UsefulLife - Math.Min(iProjectYear - iYearBuilt, iProjectYear - iYearRebuilt)
			Else
				Results.UsefulLife = 18
				Results.RemainingLife = Results.UsefulLife - Math.Min(iProjectYear - iYearBuilt, iProjectYear - iYearRebuilt)
			End If
			' A remaining life of 5 years or more marks the measure as early retirement, which
			' changes the header text and exempts it from the upstream block in CheckSizes.
			If Results.RemainingLife >= 5 Then
				Results.HasEarlyRetirement = True
			Else
				Results.HasEarlyRetirement = False
			End If
		End If
		Call Results.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
		Call UpdateMotorMeasure()
        ' GetMissingFields returns an empty string when nothing is missing. The missing-data flag
        ' for this form and measure is set or cleared to match.
        If GetMissingFields(Me) <> vbNullString Then
			Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
		Else
			Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If
	End Sub
	
	Public Sub UpdateMotorMeasure()
		Dim rs As New ADODB.Recordset
		' A pessimistic, dynamic recordset is used so the row can be inserted or edited in place.
		rs.Open("SELECT * FROM MotorMeasure WHERE ID=" & iCurMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        ' This inserts the row on first save with the measure ID as its key, so a later LoadData
        ' finds it.
        If rs.EOF = True Then
            rs.AddNew()
            rs.Fields("ID").Value = iCurMeasureID
        End If
		With rs
            .Fields("Location").Value = strLocation
            .Fields("Function").Value = strFunction
            .Fields("Designation").Value = strDesignation
            .Fields("QuantityE").Value = iQuantityE
            .Fields("QuantityP").Value = iQuantityP
            .Fields("DetailIDE").Value = iDetailIDE
            .Fields("DetailIDP").Value = iDetailIDP
            .Fields("MeasurementID").Value = iMeasurementID
            .Fields("LoadTypeE").Value = iLoadTypeE
            .Fields("LoadTypeP").Value = iLoadTypeP
            .Update()
        End With
		rs.Close()
	End Sub
	
	Public Sub UpdateMotorDisplay()
		
		' Saving first ensures the quick updates below read the current schedule and MotorMeasure
		' values from the database.
		SaveData()
		
		If bNeedProposedUpdate Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The flag is cleared before the updates. Both detail records are recalculated: first
            ' the existing one, then the proposed one, each with the existing detail ID as the
            ' second argument.
            bNeedProposedUpdate = False
            frmMotorDetails.DefInstance.DoQuickUpdate(iCurProjID, iCurSponID, iCurMeasureID, iDetailIDE, iDetailIDE, iMeasurementID, Me)
            frmMotorDetails.DefInstance.DoQuickUpdate(iCurProjID, iCurSponID, iCurMeasureID, iDetailIDP, iDetailIDE, iMeasurementID, Me)
            System.Windows.Forms.Application.DoEvents()
		End If
		
        ' lblLoadP still holds the value from the previous refresh at this point. If the proposed
        ' load shown there exceeds 105, the proposed detail sheet is opened for correction.
        If SafeCDbl(lblLoadP.Text) > 105 Then
            cmdMotorP_Click(cmdMotorP, New System.EventArgs())
        End If
        ' Results are reloaded after any recalculation so the labels below show the stored values.
        LoadMotorResultInfo(CurResE, iDetailIDE)
        LoadMotorResultInfo(CurResP, iDetailIDP)
		LoadMotorInfo(MotorDefP, iDetailIDP)
		UpdateSavingsDisplay()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub
	
	Private Sub UpdateSavingsDisplay()
		' Per-motor figures are multiplied by the quantity for the totals. For example, 7.5 kW
		' with a quantity of 4 gives a total of 30.0 kW. The load is a fraction formatted as a
		' percentage, so 0.85 is shown as 85.0 percent.
		lblTotHours.Text = String.Format("{0:N0}", CurOpE.fTotalsHrs)
		lblLoadE.Text = String.Format("{0:P1}", CurResE.fLoad)
		lblBHPPerE.Text = String.Format("{0:N1}", CurResE.fBHP)
		lblkWPerE.Text = String.Format("{0:N1}", CurResE.fKW)
		lblBHPTotalE.Text = String.Format("{0:N1}", CurResE.fBHP * iQuantityE)
		lblKWTotalE.Text = String.Format("{0:N1}", CurResE.fKW * iQuantityE)
		
		lblTotHoursPro.Text = String.Format("{0:N0}", CurOpP.fTotalsHrs)
		lblLoadP.Text = String.Format("{0:P1}", CurResP.fLoad)
		lblBHPPerP.Text = String.Format("{0:N1}", CurResP.fBHP)
		lblkWPerP.Text = String.Format("{0:N1}", CurResP.fKW)
		lblBHPTotalP.Text = String.Format("{0:N1}", CurResP.fBHP * iQuantityP)
		lblKWTotalP.Text = String.Format("{0:N1}", CurResP.fKW * iQuantityP)
	End Sub
Public Sub ShowExistingMotorInfo()
    Me.fraExMotor.Visible = True
    ' The build and rebuild year controls are shown only for retrofits, the only case in which
    ' SaveData uses them to compute remaining life.
    If iInstallType = InstallType.RETROFIT Then
        Me.lblYearBuilt.Visible = True
        Me.lblRebuilt.Visible = True
        Me.lblYearRebuilt.Visible = True
        Me.txtYearBuilt.Visible = True
        Me.ckRebuilt.Visible = True
        Me.txtYearRebuilt.Visible = True
    Else
        Me.lblYearBuilt.Visible = False
        Me.lblRebuilt.Visible = False
        Me.lblYearRebuilt.Visible = False
        Me.txtYearBuilt.Visible = False
        Me.ckRebuilt.Visible = False
        Me.txtYearRebuilt.Visible = False
    End If
End Sub
Public Sub HideExistingMotorInfo()
    fraExMotor.Visible = False
End Sub
Private Function CheckSizes() As Boolean
    Dim dMinSize As Double
    Dim oMsg As HyperlinkMessageBox
    Dim strMsg As String
    Dim strLink As String

    Const PROJ_TYPE As String = "MotorUpstreamCap"
    Const PROG_TYPE As String = "IncentiveProgram"
    ' Selects the incentive program row for the default program type and program; its
    ' MotorUpstreamCap field gives the size limit.
    Dim SEARCH_ID As String = "ProgramTypeID=" & GlobalVars.iDefaultProgramType & " AND ID=" & GlobalVars.iDefaultIncentiveProgram

    dMinSize = LookupFloatField(PROJ_TYPE, PROG_TYPE, SEARCH_ID, 0, Nothing)

    ' A cap of 0 or less disables the rule. For example, with a 10 HP cap, a proposed 7.5 HP motor
    ' sets HasUpstream, while a 15 HP motor clears it.
    If dMinSize > 0 And MotorDefP.fHPSize <= dMinSize Then
        Results.HasUpstream = True
    Else
        Results.HasUpstream = False
    End If

    ' Upstream-eligible motors block moving to the next page, unless the measure is early
    ' retirement. The message links to the utility's page for more information.
    If Results.HasUpstream And Not Results.HasEarlyRetirement Then
        strLink = UtilityIDToURL(GlobalVars.iDefaultUtility)

        oMsg = New HyperlinkMessageBox
        strMsg = "Motors less than " & String.Format("{0:N1}", dMinSize) & " HP are ineligible Statewide Customized Offering incentives since they are included in the Upstream program."
        strMsg = strMsg & ControlChars.CrLf & "Please refer to " & strLink & " for more information."
        oMsg.ShowMessageWithLink(strMsg, strLink, MsgBoxStyle.OkOnly, "CALRENEX", Nothing)

        CheckSizes = False
    Else
        CheckSizes = True
    End If
End Function
Private Sub ckRebuilt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckRebuilt.CheckedChanged
    ' Checking the box without a year built shows a prompt and unchecks it again. That re-enters
    ' this handler through its unchecked branch, which clears the rebuilt year.
    If ckRebuilt.Checked Then 'Make sure year built is entered.
        If txtYearBuilt.Text = vbNullString Then
            Dim oMsg As New HyperlinkMessageBox
            Dim strMsg As String = "Please enter the year built first."
            oMsg.ShowMessageWithLink(strMsg, "", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)
            txtYearBuilt.Focus()
            ckRebuilt.Checked = False
        Else
            txtYearRebuilt.Enabled = True
            txtYearRebuilt.BackColor = System.Drawing.SystemColors.Window
        End If
    Else
        txtYearRebuilt.Enabled = False
        ' Unchecking disables and greys the rebuilt year box and zeroes Results.YearRebuilt.
        ' SaveData then bases the remaining life on the year built alone, with an 18-year useful
        ' life.
        txtYearRebuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txtYearRebuilt.Text = ""
        Results.YearRebuilt = 0
    End If
End Sub
Private Sub txtYearBuilt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearBuilt.TextChanged
    bModified = True
    ' Comparing with > vbNullString is True for any non-empty text. An empty box stores 0.
    If txtYearBuilt.Text > vbNullString Then
        Results.YearBuilt = SafeCInt(txtYearBuilt.Text)
    Else
        Results.YearBuilt = 0
    End If

    ' Every keystroke in the year fields triggers a full save and a recalculation of both detail
    ' records through UpdateMotorDisplay.
    bNeedProposedUpdate = True
    UpdateMotorDisplay()
End Sub
Private Sub txtYearBuilt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYearBuilt.KeyPress
    Dim KeyAscii As Short = Asc(e.KeyChar)
    TBIntegerOnly(txtYearBuilt.Text, KeyAscii)
    If KeyAscii = 0 Then
        e.Handled = True
    End If
End Sub

Private Sub txtYearRebuilt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearRebuilt.TextChanged
    bModified = True
    ' Like the year built, an empty rebuilt year stores 0, which SaveData treats as never rebuilt.
    If txtYearRebuilt.Text > vbNullString Then
        Results.YearRebuilt = SafeCInt(txtYearRebuilt.Text)
    Else
        Results.YearRebuilt = 0
    End If

    bNeedProposedUpdate = True
    UpdateMotorDisplay()
End Sub
Private Sub txtYearRebuilt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYearRebuilt.KeyPress
    Dim KeyAscii As Short = Asc(e.KeyChar)
    TBIntegerOnly(txtYearRebuilt.Text, KeyAscii)
    If KeyAscii = 0 Then
        e.Handled = True
    End If
End Sub
End Class
