' Runs the first of two data-entry sheets for a cool-roof measure: roof R-value, existing and
' proposed solar reflectance and infrared emittance, city, cooling and heating equipment, and roof
' areas. DoFormDisplay stores the project, sponsor, site and measure IDs, fills the city list and
' calls LoadData, which reads the site and measure names and the measure's detail record into the
' shared tCoolRoofInfo and the controls. Each input box marks the form modified on change, filters
' keystrokes and range-checks its value on leave. SaveData copies the controls back into
' tCoolRoofInfo, flags missing fields and writes the record. The navigation bar handlers save and
' then move to the second sheet, the main page or the previous form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmCoolRoof1
	Inherits System.Windows.Forms.Form
	
	' local variables used to maintain current data information
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	''' <summary>
	''' Holds the detail record between LoadData and SaveData; SaveData overwrites only the members
	''' it lists, so any other member keeps the value LoadCoolRoofDetail put there.
	''' </summary>
	Private tCoolRoofInfo As CoolRoofInfo
	
	Public Sub New()
		MyBase.New()
		' Registers this object as the shared default instance when there is none yet, either
		' because DefInstance is building it or because this form type declares the assembly's
		' entry point; any exception from the reflection check is swallowed, leaving the instance
		' unregistered.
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
	
	''' <summary>
	''' Sets the box's Enabled state and paints it white when enabled and mid grey when disabled.
	''' </summary>
	Private Sub EnableTextBox(ByRef box As System.Windows.Forms.TextBox, ByRef enabled_Renamed As Boolean)
		
		box.Enabled = enabled_Renamed
		If enabled_Renamed = True Then
			box.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
		Else
			box.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 128))
		End If
		
	End Sub
	
	Private Sub cmbAirCondEfficiencyUnits_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAirCondEfficiencyUnits.SelectedIndexChanged
		
		bModified = True
		
	End Sub
	
	Private Sub cmbCity_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCity.SelectedIndexChanged
		
		bModified = True
		
	End Sub
	
	''' <summary>
	''' Besides marking the form modified, selection 0 forces the heating efficiency to 100 and
	''' locks the box; other selections unlock it but keep whatever value it holds.
	''' </summary>
	Private Sub cmbHeatSource_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHeatSource.SelectedIndexChanged
		
		bModified = True
		If cmbHeatSource.SelectedIndex = 0 Then
			txtHeatingEfficiency.Text = "100"
			txtHeatingEfficiency.Enabled = False
		Else
			txtHeatingEfficiency.Enabled = True
		End If
		
	End Sub
	
	''' <summary>
	''' Builds two parallel ten-element arrays where element 0 of each is the column heading and
	''' elements 1 to 9 pair a surface type with its typical infrared emittance, then shows them as
	''' a two-column table.
	''' </summary>
	Private Sub cmdTypicalIE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTypicalIE.Click
		
		Dim iData(9) As String
		Dim sData(9) As String
		iData(0) = "Surface"
		iData(1) = "Highest SR white latex coating"
		iData(2) = "Average SR white latex coating"
		iData(3) = "Lowest SR white latex coating"
		iData(4) = "Highest SR aluminum coating"
		iData(5) = "Average SR aluminum coating"
		iData(6) = "Lowest SR aluminum coating"
		iData(7) = "Aluminized asphalt emulsion"
		iData(8) = "Aluminum metal capsheet"
		iData(9) = "Uncoated asphaltic surface"
		sData(0) = "IE (%)"
		sData(1) = "90"
		sData(2) = "90"
		sData(3) = "82"
		sData(4) = "52"
		sData(5) = "56"
		sData(6) = "68"
		sData(7) = "90"
		sData(8) = "11"
		sData(9) = "90"
		
		ShowFlexGridSummary("Typical Infrared Emittance for surface weather two years.", iData, sData, Me, "", 0, "", "")
		
	End Sub
	
	''' <summary>
	''' Same pattern as the emittance table with five rows: a heading plus four insulation types and
	''' their typical R-values.
	''' </summary>
	Private Sub cmdTypicalRValue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTypicalRValue.Click
		
		Dim iData(4) As String
		Dim sData(4) As String
		iData(0) = "Insulation Type"
		iData(1) = "1.5 in. wood fiberboard and no insulation"
		iData(2) = "2 in. foam insulation"
		iData(3) = "4 in. foam insulation"
		iData(4) = "5 in. foam insulation"
		sData(0) = "R-Value"
		sData(1) = "5"
		sData(2) = "13"
		sData(3) = "25"
		sData(4) = "32"
		
		ShowFlexGridSummary("Typical R-Value in U.S. units.", iData, sData, Me, "", 0, "", "")
		
	End Sub
	
	''' <summary>
	''' Lists the same nine surfaces as the emittance table, paired with typical solar reflectance
	''' percentages.
	''' </summary>
	Private Sub cmdTypicalSR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTypicalSR.Click
		
		Dim iData(9) As String
		Dim sData(9) As String
		iData(0) = "Surface"
		iData(1) = "Highest SR white latex coating"
		iData(2) = "Average SR white latex coating"
		iData(3) = "Lowest SR white latex coating"
		iData(4) = "Highest SR aluminum coating"
		iData(5) = "Average SR aluminum coating"
		iData(6) = "Lowest SR aluminum coating"
		iData(7) = "Aluminized asphalt emulsion"
		iData(8) = "Aluminum metal capsheet"
		iData(9) = "Uncoated asphaltic surface"
		sData(0) = "SR (%)"
		sData(1) = "70"
		sData(2) = "56"
		sData(3) = "48"
		sData(4) = "50"
		sData(5) = "39"
		sData(6) = "26"
		sData(7) = "33"
		sData(8) = "64"
		sData(9) = "5"
		
		ShowFlexGridSummary("Typical Solar Reflectances for surface weather two years.", iData, sData, Me, "", 0, "", "")
		
	End Sub
	
	''' <summary>
	''' Every TextChanged and SelectedIndexChanged handler on this form sets the shared modified
	''' flag, including changes made by code such as LoadData and the heat source handler.
	''' </summary>
	Private Sub txtAirConditionerEfficiency_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAirConditionerEfficiency.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtAirConditionerEfficiency_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAirConditionerEfficiency.Enter
		
		SetSelected(txtAirConditionerEfficiency)
		
	End Sub
	
	''' <summary>
	''' The keystroke is converted to a character code and passed with a copy of the current text to
	''' the numeric filter; when the filter sets the code to zero, the key press is marked handled
	''' so the character never reaches the box.
	''' </summary>
	Private Sub txtAirConditionerEfficiency_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAirConditionerEfficiency.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtAirConditionerEfficiency.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Leave handlers run the range check each time focus leaves the box; an out-of-range value
	''' pulls focus back and shows a message.
	''' </summary>
	Private Sub txtAirConditionerEfficiency_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAirConditionerEfficiency.Leave
		
		Call Me.ValidateInput(txtAirConditionerEfficiency)
		
	End Sub
	
	Private Sub txtBldgSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBldgSize.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtBldgSize_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBldgSize.Enter
		
		SetSelected(txtBldgSize)
		
	End Sub
	
	''' <summary>
	''' Roof area boxes use the integer filter rather than the decimal one, matching the
	''' whole-number conversion in SaveData.
	''' </summary>
	Private Sub txtBldgSize_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBldgSize.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBIntegerOnly((txtBldgSize.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtBldgSize_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBldgSize.Leave
		
		Call Me.ValidateInput(txtBldgSize)
		
	End Sub
	
	Private Sub txtTotalBldgSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalBldgSize.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtTotalBldgSize_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalBldgSize.Enter
		
		SetSelected(txtTotalBldgSize)
		
	End Sub
	
	Private Sub txtTotalBldgSize_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalBldgSize.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBIntegerOnly((txtTotalBldgSize.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTotalBldgSize_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalBldgSize.Leave
		
		Call Me.ValidateInput(txtTotalBldgSize)
		
	End Sub
	
	Private Sub txtHeatingEfficiency_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHeatingEfficiency.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtHeatingEfficiency_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHeatingEfficiency.Enter
		
		SetSelected(txtHeatingEfficiency)
		
	End Sub
	
	Private Sub txtHeatingEfficiency_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHeatingEfficiency.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtHeatingEfficiency.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtHeatingEfficiency_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHeatingEfficiency.Leave
		
		Call Me.ValidateInput(txtHeatingEfficiency)
		
	End Sub
	
	Private Sub txtInfraredEmittanceEx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfraredEmittanceEx.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtInfraredEmittanceEx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfraredEmittanceEx.Enter
		
		SetSelected(txtInfraredEmittanceEx)
		
	End Sub
	
	Private Sub txtInfraredEmittanceEx_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInfraredEmittanceEx.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtInfraredEmittanceEx.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtInfraredEmittanceEx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfraredEmittanceEx.Leave
		
		Call Me.ValidateInput(txtInfraredEmittanceEx)
		
	End Sub
	
	Private Sub txtInfraredEmittancePr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfraredEmittancePr.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtInfraredEmittancePr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfraredEmittancePr.Enter
		
		SetSelected(txtInfraredEmittancePr)
		
	End Sub
	
	Private Sub txtInfraredEmittancePr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInfraredEmittancePr.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtInfraredEmittancePr.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtInfraredEmittancePr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfraredEmittancePr.Leave
		
		Call Me.ValidateInput(txtInfraredEmittancePr)
		
	End Sub
	
	Private Sub txtRValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRValue.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtRValue_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRValue.Enter
		
		SetSelected(txtRValue)
		
	End Sub
	
	Private Sub txtRValue_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRValue.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtRValue.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRValue_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRValue.Leave
		
		Call Me.ValidateInput(txtRValue)
		
	End Sub
	
	Private Sub txtSolarReflectanceEx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSolarReflectanceEx.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtSolarReflectanceEx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSolarReflectanceEx.Enter
		
		SetSelected(txtSolarReflectanceEx)
		
	End Sub
	
	Private Sub txtSolarReflectanceEx_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSolarReflectanceEx.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtSolarReflectanceEx.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtSolarReflectanceEx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSolarReflectanceEx.Leave
		
		Call Me.ValidateInput(txtSolarReflectanceEx)
		
	End Sub
	
	Private Sub txtSolarReflectancePr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSolarReflectancePr.TextChanged
		
		bModified = True
		
	End Sub
	
	Private Sub txtSolarReflectancePr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSolarReflectancePr.Enter
		
		SetSelected(txtSolarReflectancePr)
		
	End Sub
	
	Private Sub txtSolarReflectancePr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSolarReflectancePr.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		TBDoubleOnly((txtSolarReflectancePr.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtSolarReflectancePr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSolarReflectancePr.Leave
		
		Call Me.ValidateInput(txtSolarReflectancePr)
		
	End Sub
	
	''' <summary>
	''' Back button: ExitMeasure can veto leaving; otherwise the position is saved and the previous
	''' form shown. Only for the preliminary and application submittal levels is the measure data
	''' form then redisplayed with this measure's ID; the other levels return without further
	''' action.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		If Not ExitMeasure(Me) Then Exit Sub
		
		' Save the current position before leaving
		SavePosition(Me, False)
		' redisplay the previous form
		GotoPrevPage(Me)
		
		Select Case iSubmitLevel
			Case SubmittalLevel.SUBMIT_1YEAR
				Exit Sub
			Case SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				Exit Sub
			Case SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				Exit Sub
			Case SubmittalLevel.SUBMIT_INSTALL
				Exit Sub
		End Select
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		
		HandleHelpButton(Me, "")
		
	End Sub
	
	''' <summary>
	''' Saves without running CheckRequired or the roof area comparison, so incomplete data is still
	''' written, with its missing-field flag set by SaveData.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		'save data and goto main page
		SaveData()
		SavePosition(Me, False)
		GotoMainPage(Me)
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
	End Sub
	
	''' <summary>
	''' Writes the record through SaveData, then calls CopyFromWorkingDB with Nothing; the form
	''' stays open.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		SaveData()
		CopyFromWorkingDB(Nothing)
	End Sub
	
	Private Sub frmCoolRoof1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		PositionForm(Me, False)
		
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
		
		SavePosition(Me, False)
		
	End Sub
	
	Private Sub frmCoolRoof1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'set the background color for the form
		SetFormColors(Me)
		PositionForm(Me, False)
		SetToolTips(Me)
		
	End Sub
	
	''' <summary>
	''' Intercepts the window's system close command so HandleQueryUnload can cancel it.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060
		
		' The low four bits of WParam are masked off before comparing with SC_CLOSE because
		' Windows uses them internally in system command values; when HandleQueryUnload returns
		' False the message is dropped and the window stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then Return
		End If
		MyBase.WndProc(m)
	End Sub

    'UPGRADE_NOTE: DefInstance was upgraded to m_vb6FormDefInstance. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
    Private Shared m_vb6FormDefInstance As frmCoolRoof1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared instance, creating a new form when none exists or the previous one was
    ''' disposed; the initializing flag is raised around the constructor call so the constructor
    ''' registers itself as the default.
    ''' </summary>
    Public Shared Property DefInstance() As frmCoolRoof1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCoolRoof1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCoolRoof1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	
	''' <summary>
	''' Entry point for showing the sheet: stores the IDs, disables Finish, loads the city list
	''' before LoadData so the saved city index can be selected, then shows and repaints the form.
	''' In step-by-step mode a result of 1 from ProcessStepByStep moves straight to the next sheet
	''' through the same handler as the Next button, including its validation.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		SpcNavBar1.FinishEnabled = False
		
		SetFormHeader(Me, "Cool Roof", "Sheet 1 of 2")
		LoadWeatherList(Me.cmbCity)
		
		Call LoadData()
		
		Me.Visible = True
		Me.Refresh()
		
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = 1 Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	
	''' <summary>
	''' Fills the name labels from the Site and Measure tables; when a query returns no row the
	''' label keeps its previous text. Each recordset is closed before the variable is reused.
	''' </summary>
	Private Sub LoadData()
		
		Dim rs As ADODB.Recordset
		
		' The numeric ID is concatenated directly into the SQL text.
		rs = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
		If Not rs.EOF Then
			lblSiteName.Text = rs.Fields("Name").Value
		End If
		rs.Close()
		
		rs = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
		If Not rs.EOF Then
			lblMeasureName.Text = rs.Fields("Name").Value
		End If
		rs.Close()
		
		Call LoadCoolRoofDetail(iCurMeasureID, tCoolRoofInfo)
		' Stored codes are 1-based while combo indexes are 0-based: a stored City of 3 selects
		' index 2, and a stored 0 gives index -1, which leaves the list with no selection.
		cmbCity.SelectedIndex = tCoolRoofInfo.City - 1
		txtRValue.Text = NonZeroString(tCoolRoofInfo.RValue)
		txtSolarReflectanceEx.Text = NonZeroString(tCoolRoofInfo.SolarReflectanceEx)
		txtSolarReflectancePr.Text = NonZeroString(tCoolRoofInfo.SolarReflectancePr)
		txtInfraredEmittanceEx.Text = NonZeroString(tCoolRoofInfo.InfraredEmittanceEx)
		txtInfraredEmittancePr.Text = NonZeroString(tCoolRoofInfo.InfraredEmittancePr)
		cmbAirCondEfficiencyUnits.SelectedIndex = tCoolRoofInfo.CoolingUnits - 1
		txtAirConditionerEfficiency.Text = NonZeroString(tCoolRoofInfo.CoolingCOP)
		cmbHeatSource.SelectedIndex = tCoolRoofInfo.HeatingSource - 1
		txtHeatingEfficiency.Text = NonZeroString(tCoolRoofInfo.HeatingEfficiency)
		txtBldgSize.Text = NonZeroString(tCoolRoofInfo.BldgSize)
        txtTotalBldgSize.Text = NonZeroString(tCoolRoofInfo.TotalBldgSize)
		
	End Sub
	
	''' <summary>
	''' Reverses LoadData: combo indexes are shifted back by one, so no selection (-1) is saved as 0
	''' and index 2 is saved as 3. Text boxes go through the safe numeric conversions, then the
	''' missing-field flag is updated before the record is written.
	''' </summary>
	Sub SaveData()
		
		tCoolRoofInfo.City = SafeCInt(cmbCity.SelectedIndex + 1)
		tCoolRoofInfo.RValue = SafeCDbl((txtRValue.Text))
		tCoolRoofInfo.SolarReflectanceEx = SafeCDbl((txtSolarReflectanceEx.Text))
		tCoolRoofInfo.SolarReflectancePr = SafeCDbl((txtSolarReflectancePr.Text))
		tCoolRoofInfo.InfraredEmittanceEx = SafeCDbl((txtInfraredEmittanceEx.Text))
		tCoolRoofInfo.InfraredEmittancePr = SafeCDbl((txtInfraredEmittancePr.Text))
		tCoolRoofInfo.CoolingUnits = cmbAirCondEfficiencyUnits.SelectedIndex + 1
		tCoolRoofInfo.CoolingCOP = SafeCDbl((txtAirConditionerEfficiency.Text))
		tCoolRoofInfo.HeatingSource = cmbHeatSource.SelectedIndex + 1
		tCoolRoofInfo.HeatingEfficiency = SafeCDbl((txtHeatingEfficiency.Text))
        ' The area is converted as a Long and narrowed to Integer; CInt raises OverflowException
        ' for values outside the Integer range.
        tCoolRoofInfo.BldgSize = CInt(SafeCLng((txtBldgSize.Text)))
        tCoolRoofInfo.TotalBldgSize = CInt(SafeCLng((txtTotalBldgSize.Text)))
		
		' find out if any fields are not completed
		If GetMissingFields(Me) <> "" Then
			SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
		Else
			SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If

		SaveCoolRoofDetail(iCurMeasureID, tCoolRoofInfo)
		
	End Sub
	
	''' <summary>
	''' Checks only non-empty text and picks the rule by the control's Name, so renaming a box
	''' silently drops its check. On failure focus returns to the box and a critical message box
	''' shows the reason; the value is not changed or cleared.
	''' </summary>
	Private Sub ValidateInput(ByRef ctr As System.Windows.Forms.TextBox)
		
		Dim ErrMsg As String
		ErrMsg = ""
		If ctr.Text <> "" Then
			Select Case ctr.Name
				Case "txtRValue"
                    ' Accepts 5 to 32 inclusive; for example 4.9 fails and 32 passes.
                    If SafeCDbl(ctr.Text) < 5 Or SafeCDbl(ctr.Text) > 32 Then
						ErrMsg = "R-Value should be between 5 and 32 h·ft²·°F/Btu!"
						ctr.Focus()
					End If
					
				Case "txtSolarReflectanceEx", "txtSolarReflectancePr"
					If SafeCDbl(ctr.Text) < 1 Or SafeCDbl(ctr.Text) > 100 Then
						ErrMsg = "Solar reflectance should be between 5 and 100 (%)!"
						ctr.Focus()
					End If
					
				Case "txtInfraredEmittanceEx", "txtInfraredEmittancePr"
                    If SafeCDbl(ctr.Text) < 5 Or SafeCDbl(ctr.Text) > 95 Then
						ErrMsg = "Infrared emittance should be between 5 and 95 (%)!"
						ctr.Focus()
					End If
					
				Case "txtAirConditionerEfficiency"
                    ' This check applies only while the units list has index 3 selected; with any
                    ' other units any value is accepted here.
                    If SafeCDbl(ctr.Text) < 0.5# And (cmbAirCondEfficiencyUnits.SelectedIndex = 3) Then
						ErrMsg = "Air conditioner efficiency must be greater than 0.5!"
						ctr.Focus()
					End If
					
				Case "txtHeatingEfficiency"
                    If SafeCDbl(ctr.Text) < 1 Or SafeCDbl(ctr.Text) > 100 Then
						ErrMsg = "Heating system efficiency must be between 1 and 100 (%)!"
						ctr.Focus()
					End If
					
			End Select
		End If
		' A string comparison that is True for any non-empty message.
		If ErrMsg > "" Then
			MsgBox("Invalid input, " & ErrMsg, MsgBoxStyle.Critical)
		End If
		
	End Sub
	
	''' <summary>
	''' Next button: required fields are checked first, then the two roof areas; either failure
	''' returns before anything is saved.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		Dim roofArea As Long
        Dim totalRoofArea As Long

		' Validate data entry
		If Not CheckRequired(Me) Then Exit Sub
        ' Check that roof area <= total roof area
        roofArea = SafeCLng(txtBldgSize.Text)
        totalRoofArea = SafeCLng(txtTotalBldgSize.Text)
        ' For example a conditioned roof area of 5000 with a total of 4000 is rejected, while
        ' equal areas pass.
        If roofArea > totalRoofArea Then
            MsgBox("Roof area over conditioned space can not be greater than total roof area.", MsgBoxStyle.Critical)
            Exit Sub
        End If

		' save all data
		SaveData()

        SavePosition(Me, False)
		
		' The second sheet is shown and this form pushed onto the navigation stack before it is
		' hidden, so Back on the second sheet can return here; the same four IDs are then passed
		' on.
		frmCoolRoof2.DefInstance.Show()
		PushForm(Me)

		Me.Visible = False
		frmCoolRoof2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		
	End Sub
End Class
