' A data-entry page that edits one measure's existing injection molder, thermolator and
' circulation pump details. LoadData looks up the site and measure names, loads or creates a
' PCDMeasure, and binds the text boxes to that measure's Site object. SaveData unbinds the
' controls, writes the measure to the working database and binds them again. The combo boxes are
' not bound: their 1-based codes are copied to and from the measure by hand, with the selected
' index equal to the code minus 1. Navigation-bar events move to the previous page or the main
' page, or hand the same PCDMeasure object on to frmPCD2.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmPCD1
	Inherits System.Windows.Forms.Form
	'
	' ************************************************************************************************
	' Form     : frmPCD1
	' Descript : Pulse Cooling for Injection Molding Machines
	'            1. Data collection sheet
	'            2. Existing injection Molder Information
	'            3. Existing Thermolator
	'            4. Circulation Pump
	' Update   : 03/27/02
	' ************************************************************************************************

	Private Shared m_vb6FormDefInstance As frmPCD1
	''' <summary>
	''' True only while DefInstance is building a new form, so the constructor records that instance
	''' as the shared default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	'*************************************************************************************************
	'VARIABLES
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	' Measures
	Private iCurMeasureID As Short
	''' <summary>
	''' The measure being edited. It is reused across loads when the measure ID is positive, and it
	''' is passed by reference to frmPCD2.
	''' </summary>
	Private m_PCDMeasure As PCDMeasure

    ''' <summary>
    ''' The measure's Site object, which every text box binds to. It is re-read from m_PCDMeasure on
    ''' each load.
    ''' </summary>
    Private m_PCDData As PCDData

	Public Sub New()
		MyBase.New()
		' An existing default instance is never replaced here. Otherwise this instance becomes the
		' default if DefInstance is creating it, or if this class is the entry point's type.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the entry-point check is swallowed, which leaves no default
				' instance.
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

	Public Shared Property DefInstance() As frmPCD1
		Get
			' A disposed form cannot be shown again, so a closed default is replaced with a new
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPCD1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPCD1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	'
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		SpcNavBar1.FinishEnabled = False
		' bModifiedInit is True only while the fields are filled from the database.
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		' SITES
		iCurMeasureID = iMeasID
		' This must follow the ID assignments, because LoadData queries the Site and Measure
		' tables by iCurSiteID and iCurMeasureID.
		LoadData()
		bModifiedInit = False
		Me.Visible = True
		' In step mode, a result of 1 from ProcessStepByStep advances the page at once through the
		' Next handler, which still runs CheckRequired.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = 1 Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	'
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		PositionForm(Me, False)
	End Sub
	'
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		SavePosition(Me, False)
	End Sub
	'
	Private Sub frmPCD1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
		SetFormHeader(Me, "Pulse Cooling for Injection Molders", "Sheet 1 of 3")
		PositionForm(Me, False)
		SetToolTips(Me)
		' If this runs before DoFormDisplay, the ID fields are still 0, so LoadData creates an
		' empty PCDMeasure.
		LoadData()
	End Sub
	'
	Private Sub frmPCD1_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
	End Sub
	'
	Public Sub UpdateFormDisplay()
		LoadData()
	End Sub
	'
	Private Sub LoadData()
		' The criteria string takes the form "ID=12" for site 12.
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", WorkingDatabase)
		' Measures
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", WorkingDatabase)

		' Bindings must be cleared first, because adding a second Text binding to a control that
		' already has one throws.
		UnbindControls()

		' A positive ID loads the stored measure. An ID of 0 or less starts a new, empty one.
		If (iCurMeasureID > 0) Then
			If m_PCDMeasure Is Nothing Then m_PCDMeasure = New PCDMeasure()
			m_PCDMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
		Else
			m_PCDMeasure = New PCDMeasure()
		End If

		m_PCDData = m_PCDMeasure.Site

		RebindControls()

	End Sub

	Private Sub SaveData()
		' Records for this form and measure whether GetMissingFields reported any empty required
		' field.
		If GetMissingFields(Me) <> "" Then
			SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
			SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
		'
		UnbindControls()

		m_PCDMeasure.SaveToDatabase(iCurMeasureID, WorkingDatabase)

		RebindControls()

	End Sub
	'
	' Go to Prev page
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' If ExitMeasure returns False, the page stays open and nothing is saved or navigated.
		If Not ExitMeasure(Me) Then
			Exit Sub
		End If
		SavePosition(Me, False)
		GotoPrevPage(Me)
		' Only the preliminary and application levels reopen frmMeasureData1 for this measure. The
		' 1-year and install levels do nothing after GotoPrevPage.
		Select Case iSubmitLevel
			Case SubmittalLevel.SUBMIT_1YEAR
			Case SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_INSTALL
		End Select
	End Sub
	'
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		' Home saves without CheckRequired, unlike Next, so incomplete data is still written.
		SaveData()
		SavePosition(Me, False)
		GotoMainPage(Me)
	End Sub
	'
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
	'
	'-------------------------------------------------------------------------------------------
	' Database functions
	'-------------------------------------------------------------------------------------------
	' save to the working database
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		' Pushes the working database through CopyFromWorkingDB before the reload.
		CopyFromWorkingDB(Nothing)
		' reload data to get assigned record IDs
		LoadData()
	End Sub
    '

    Private Sub RebindControls()
        If (Not (m_PCDData Is Nothing)) Then
            txtIMManufacturer.DataBindings.Add("Text", m_PCDData, "IMManufacturer")
            txtIMModel.DataBindings.Add("Text", m_PCDData, "IMModel")
            txtIMSerial.DataBindings.Add("Text", m_PCDData, "IMSerial")
            txtIMUnits.DataBindings.Add("Text", m_PCDData, "IMUnits")
            txtIMCapacity.DataBindings.Add("Text", m_PCDData, "IMUnitCapacity")

            txtThermManufacturer.DataBindings.Add("Text", m_PCDData, "ThermManufacturer")
            txtThermModel.DataBindings.Add("Text", m_PCDData, "ThermModel")
            txtThermSerial.DataBindings.Add("Text", m_PCDData, "ThermSerial")
            txtThermUnits.DataBindings.Add("Text", m_PCDData, "ThermUnits")

            ' The code is 1-based. For example, ThermType 2 selects index 1, and a code of 0 gives
            ' index -1 with no selection. The handler is called directly so the code is written
            ' back even when the index did not change and no event fired; index -1 writes back 0.
            cmbThermType.SelectedIndex = m_PCDMeasure.ThermType - 1
            cmbThermType_SelectedIndexChanged(Me, New System.EventArgs())

            txtThermInputPower.DataBindings.Add("Text", m_PCDData, "ThermInputPower")
            cmbThermEstMethod.SelectedIndex = m_PCDMeasure.ThermEstMethod - 1
            cmbThermEstMethod_SelectedIndexChanged(Me, New System.EventArgs())

            txtThermAnnualOpHours.DataBindings.Add("Text", m_PCDData, "ThermAnnualOpHours")

            txtPumpUnits.DataBindings.Add("Text", m_PCDData, "PumpUnits")
            txtPumpInputPower.DataBindings.Add("Text", m_PCDData, "PumpInputPower")

            ' The handler call also sets PumpEstMethod and the pump method label from the unit.
            cmbPumpInputUnit.SelectedIndex = m_PCDMeasure.PumpInputUnit - 1
            cmbPumpInputUnit_SelectedIndexChanged(Me, New System.EventArgs())
        End If
    End Sub

    Private Sub UnbindControls()
        'Unbind all first to prevent data from rebinding
        Dim ctl As Control

        ' Only the form's direct children are cleared, so a bound control placed inside a
        ' container would keep its binding.
        For Each ctl In Me.Controls
            ctl.DataBindings.Clear()
        Next
    End Sub

    Private Sub cmbPumpInputUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPumpInputUnit.SelectedIndexChanged
        If (Not (m_PCDMeasure Is Nothing)) Then

            ' Index -1, meaning no selection, stores 0.
            m_PCDMeasure.PumpInputUnit = cmbPumpInputUnit.SelectedIndex + 1

            'Set the estimation method based on units used.
            If (m_PCDMeasure.PumpInputUnit = PCDMeasure.PumpInputTypes.HP) Then
                m_PCDMeasure.PumpEstMethod = PCDMeasure.EstimationMethod.NAMEPLATERATING
                lblPumpEstMethod.Text = "Nameplate Rating"
            ElseIf (m_PCDMeasure.PumpInputUnit = PCDMeasure.PumpInputTypes.KW) Then
                m_PCDMeasure.PumpEstMethod = PCDMeasure.EstimationMethod.MEASUREWITHPOWERMETER
                lblPumpEstMethod.Text = "Measure with power meter"
            End If
        End If
    End Sub

    Private Sub cmbThermEstMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbThermEstMethod.SelectedIndexChanged
        If (Not (m_PCDMeasure Is Nothing)) Then
            m_PCDMeasure.ThermEstMethod = cmbThermEstMethod.SelectedIndex + 1
        End If
    End Sub

    Private Sub cmbThermType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbThermType.SelectedIndexChanged
        If (Not (m_PCDMeasure Is Nothing)) Then
            m_PCDMeasure.ThermType = cmbThermType.SelectedIndex + 1
        End If
    End Sub

    ' Go to next page
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim xfrm As Form

        xfrm = Me

        ' Missing required fields keep the user on this page, and nothing is saved.
        If (CheckRequired(xfrm) = False) Then
            Exit Sub
        End If
        ' save this measure
        SaveData()

        SavePosition(Me, False)

        'Grab the current measure from this form and activate the next form with it.
        'Use the same type of mechanism to store and move between forms as it would take
        'forever to completely re-write the application and everything in .NET.
        frmPCD2.DefInstance.PCDMeas = m_PCDMeasure
        frmPCD2.DefInstance.Show()

        PushForm(Me)

        ' enter this form into the "previous form" field of the next form
        frmPCD2.DefInstance.m_PrevForm = Me
        ' disable this window
        Me.Visible = False
        ' display the next screen
        frmPCD2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub
    ''' <summary>
    ''' TextChanged also fires when a binding fills the box during LoadData, so loading sets
    ''' bModified too.
    ''' </summary>
    Private Sub txtIMUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIMUnits.TextChanged
        bModified = True
    End Sub
    Private Sub txtIMUnits_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIMUnits.KeyPress
        ' The Text argument is in parentheses, so it is passed as a copy. TBIntegerOnly signals a
        ' rejected key by setting KeyAscii to 0, and the key is then discarded through e.Handled.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtIMUnits.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtIMCapacity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIMCapacity.TextChanged
        bModified = True
    End Sub
    Private Sub txtIMCapacity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIMCapacity.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtIMCapacity.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtThermUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThermUnits.TextChanged
        bModified = True
    End Sub
    Private Sub txtThermUnits_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThermUnits.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtThermUnits.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtThermAnnualOpHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThermAnnualOpHours.TextChanged
        bModified = True
    End Sub
    Private Sub txtThermAnnualOpHours_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThermAnnualOpHours.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtThermAnnualOpHours.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtThermInputPower_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThermInputPower.TextChanged
        bModified = True
    End Sub
    Private Sub txtThermInputPower_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThermInputPower.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Input power uses TBDoubleOnly, unlike the other numeric boxes on this page, which use
        ' TBIntegerOnly.
        TBDoubleOnly((txtThermInputPower.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPumpUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPumpUnits.TextChanged
        bModified = True
    End Sub
    Private Sub txtPumpUnits_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPumpUnits.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBIntegerOnly((txtPumpUnits.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of WParam in a system command are masked off before comparing it with
        ' SC_CLOSE, which the title-bar close button and Alt+F4 send. If HandleQueryUnload returns
        ' False, the message is dropped and the form stays open.
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' Listen for operating system messages; intercept the system close command.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE AndAlso Not HandleQueryUnload(Me) Then
            Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
End Class
