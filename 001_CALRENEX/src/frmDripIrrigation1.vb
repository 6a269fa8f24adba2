' Shows and edits the first sheet of a drip-irrigation measure: site name, equipment, ET zone,
' well and pump figures. LoadData reads the measure into a DripIrrigationMeasure and binds the
' text boxes to its Site object, and SaveData unbinds and writes it back to the working database.
' The navigation bar's events drive the rest: Next saves and hands the same measure object to
' frmDripIrrigation2, Save also copies the working database back, and Back returns to the measure
' page. TextChanged handlers raise the shared bModified flag, which DoFormDisplay suppresses while
' loading by setting bModifiedInit.
Option Strict Off
Option Explicit On

Friend Class frmDripIrrigation1
	Inherits System.Windows.Forms.Form
	
	Public Sub New()
		MyBase.New()
		' An instance built by DefInstance always becomes the default instance; one built directly
		' becomes it only when this form type declares the program's entry point, and any
		' exception in that check leaves the default unset.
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
	Private Shared m_vb6FormDefInstance As frmDripIrrigation1
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates the form lazily when no instance exists or the last one was disposed, so callers get
	''' a live form after it is closed. The flag is raised around the constructor so that
	''' constructor stores itself as the default.
	''' </summary>
	Public Shared Property DefInstance() As frmDripIrrigation1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDripIrrigation1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDripIrrigation1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Record IDs copied in DoFormDisplay; they drive the name lookups, the measure load and save,
	''' and are passed on to the next sheet.
	''' </summary>
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	
	''' <summary>
	''' Reused across reloads when the measure ID is positive and shared with the second sheet, so
	''' both sheets edit one object.
	''' </summary>
	Private m_DripIrrigationMeasure as DripIrrigationMeasure
	''' <summary>
	''' The Site object of the current measure; all text box bindings and the ET zone selection
	''' point here.
	''' </summary>
	Private m_DripIrrigationData as DripIrrigationData
	
	''' <summary>
	''' The entry point for this sheet. The IDs are copied before LoadData because LoadData reads
	''' them.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		' Initialize members
      SpcNavBar1.FinishEnabled = False
		
		bModifiedInit = True    ' HACK to prevent 'Modified' from being triggered
		' by the Validated event
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		' Set the titles at the top of the form
		SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_DRIP_IRRIGATION), "Sheet 1 of " & SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS))
		
		' Load the data from the measure info record into the form
		LoadData()
		
		bModifiedInit = False
		
		' Display the form
		Me.Visible = True
		
		' If Step-by-Step, prompt user for next step
		If iEntryMode = DataEntryMode.MODE_STEP Then
			' A result of 1 from the step-by-step prompt moves straight on to the next sheet,
			' running the same checks and save as the Next button.
			If ProcessStepByStep(Me) = 1 Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub
	
	''' <summary>
	''' LoadData also runs from DoFormDisplay; the combo box must be filled first, because
	''' RebindControls only sets the ET zone when the list has items.
	''' </summary>
	Private Sub frmDripIrrigation1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Set the form's background color and position
        SetFormColors(Me)
		PositionForm(Me, False)
		
		' Set the tooltips
		SetToolTips(Me)
		
		LoadComboBoxItems(cmbETZone, "[ZoneID] & ' - ' & [Name] AS Expr1", "DripEToZonesDef", "ORDER BY ZoneID")
		LoadData()
	End Sub
	
	
	Private Sub frmDripIrrigation1_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
	End Sub
	
	


	''' <summary>
	''' Unbinding comes before loading because adding a second binding to the same Text property
	''' raises an exception, and because the old bindings point at the previous Site object.
	''' </summary>
	Private Sub LoadData()

		' Retrieve the site and measure names and display them
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", WorkingDatabase)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", WorkingDatabase)

		' Unbind the controls so that updates don't go to the database
		UnbindControls()

		' Load existing measure data if it exists
		If iCurMeasureID > 0 Then
			' For a positive ID the existing measure object is kept and reloaded; otherwise a
			' fresh one is created and loaded with the non-positive ID.
			If m_DripIrrigationMeasure Is Nothing Then m_DripIrrigationMeasure = New DripIrrigationMeasure
			m_DripIrrigationMeasure.LoadDripMeasureInfo(iCurMeasureID, WorkingDatabase)
		Else
			m_DripIrrigationMeasure = New DripIrrigationMeasure
			m_DripIrrigationMeasure.LoadDripMeasureInfo(iCurMeasureID, WorkingDatabase)
		End If
      m_DripIrrigationData = m_DripIrrigationMeasure.Site

		' Load data into the controls
      RebindControls()

	End Sub

	''' <summary>
	''' Bindings are cleared before the save and added back after it, so the controls show the same
	''' Site object afterwards.
	''' </summary>
	Private Sub SaveData()

		' Unbind the controls so that the updates don't go to the database
		UnbindControls()

      m_DripIrrigationMeasure.SaveDripMeasureInfo(iCurMeasureID, WorkingDatabase)

		' Rebind the controls
		RebindControls()

	End Sub
	
	''' <summary>
	''' Handles the Back button. If ExitMeasure returns False the form stays as it is and nothing is
	''' saved.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		If Not ExitMeasure(Me) Then
			Exit Sub
		End If
		
		' Save the current form position and set the focus on the main form
		SavePosition(Me, False)
		GotoPrevPage(Me)
		
		' Go to the correct form
		Select Case iSubmitLevel
			' Only the preliminary and application levels reopen the measure page for this
			' measure; the 1-year and install levels do nothing after GotoPrevPage.
			Case SubmittalLevel.SUBMIT_1YEAR
				
			Case SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				
			Case SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				
			Case SubmittalLevel.SUBMIT_INSTALL
		End Select
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		
		HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		SaveData()

      ' Save the current form position and set the focus on the main form
      SavePosition(Me, False)
      GotoMainPage(Me)

	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

	End Sub
	
	''' <summary>
	''' SaveData writes to the working database first, then the copy moves it to the original, and
	''' LoadData reloads the form from the stored record.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

      SaveData()

      ' Copy the working database back to the original DB
      CopyFromWorkingDB(Nothing)
      LoadData()

	End Sub

   Private Sub frmDripIrrigation1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
      PositionForm(Me, False)
   End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		SavePosition(Me, False)
	End Sub

	''' <summary>
	''' The combo box is not bound; its index is the zone number minus one, so ETZone 3 selects item
	''' 2, and the handler is called so the zone is written back as index plus one even when the
	''' index did not change.
	''' </summary>
	Private Sub RebindControls()

		If Not m_DripIrrigationData Is Nothing Then
			txtManufacturer.DataBindings.Add("Text", m_DripIrrigationData, "Manufacturer")
			txtModel.DataBindings.Add("Text", m_DripIrrigationData, "Model")
			txtDripTapeName.DataBindings.Add("Text", m_DripIrrigationData, "DripTapeName")
			If cmbETZone.Items.Count > 0 Then
			cmbETZone.SelectedIndex = m_DripIrrigationData.ETZone - 1
            Call cmbETZone_SelectedIndexChanged(Me, New System.EventArgs())
			End If
			txtWellDepth.DataBindings.Add("Text", m_DripIrrigationData, "WellDepth")
			txtPumpLift.DataBindings.Add("Text", m_DripIrrigationData, "PumpLift")
			txtDistanceWellPump.DataBindings.Add("Text", m_DripIrrigationData, "DistanceWellPump")
			txtFlow.DataBindings.Add("Text", m_DripIrrigationData, "Flow")
			txtPipeDiameter.DataBindings.Add("Text", m_DripIrrigationData, "PipeDiameter")
			txtPressureHead.DataBindings.Add("Text", m_DripIrrigationData, "PressureHead")
            txtOPE.DataBindings.Add("Text", m_DripIrrigationData, "OverallPumpEff")
		End If

	End Sub
	''' <summary>
	''' Clears bindings only on the form's direct child controls.
	''' </summary>
	Private Sub UnbindControls()

		Dim Control As System.Windows.Forms.Control

		For Each Control In Me.Controls
			Control.DataBindings.Clear()
		Next

	End Sub
	
	''' <summary>
	''' Maps the zero-based list position to the stored zone number: selecting the first item stores
	''' ETZone 1.
	''' </summary>
	Private Sub cmbETZone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbETZone.SelectedIndexChanged
		If Not m_DripIrrigationData Is Nothing Then
         m_DripIrrigationData.ETZone = cmbETZone.SelectedIndex + 1
		End If
	End Sub
	
	''' <summary>
	''' Nothing is saved or shown unless CheckRequired passes. The measure object is given to the
	''' second sheet before its DoFormDisplay, and this form is pushed and stored as its previous
	''' form so Back can return here.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		
		If Not CheckRequired(Me) Then Exit Sub
		
      SaveData()

      ' Save the current form position and show the next page
      SavePosition(Me, False)
      frmDripIrrigation2.DefInstance.DripIrrigationMeas = m_DripIrrigationMeasure
		frmDripIrrigation2.DefInstance.Show()
		PushForm(Me)
		frmDripIrrigation2.DefInstance.m_PrevForm = Me
		Me.Visible = False
      frmDripIrrigation2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
   End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		
		' WM_SYSCOMMAND with SC_CLOSE is the title-bar close. Returning without
		' calling the base procedure keeps the form open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then Exit Sub
		End If
		
		MyBase.WndProc(m)
	End Sub
	
	''' <summary>
	''' Each edited field sets bModified; bModifiedInit lets the load in DoFormDisplay run without
	''' counting as an edit.
	''' </summary>
	Private Sub txtManufacturer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtManufacturer.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModel.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtDripTapeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDripTapeName.TextChanged
		bModified = True
	End Sub
 
	Private Sub txtWellDepth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWellDepth.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtPumpLift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPumpLift.TextChanged
		bModified = True
	End Sub
	Private Sub txtDistanceWellPump_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDistanceWellPump.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtFlow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFlow.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtPipeDiameter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPipeDiameter.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtPressureHead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPressureHead.TextChanged
		bModified = True
	End Sub
 
 	Private Sub txtOPE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOPE.TextChanged
		      bModified = True
	End Sub
 
   Private Sub txtWellDepth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWellDepth.KeyPress
      ' The text is passed in parentheses, so it goes by value; the helper gets the current text
      ' and may set KeyAscii to 0, which marks the key handled so the box ignores it.
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBIntegerOnly((txtWellDepth.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
 
   Private Sub txtPumpLift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPumpLift.KeyPress
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBIntegerOnly((txtPumpLift.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
 
   Private Sub txtDistanceWellPump_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDistanceWellPump.KeyPress
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBIntegerOnly((txtDistanceWellPump.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
 
   Private Sub txtFlow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlow.KeyPress
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBIntegerOnly((txtFlow.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
 
   Private Sub txtPipeDiameter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPipeDiameter.KeyPress
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBIntegerOnly((txtPipeDiameter.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
 
   Private Sub txtPressureHead_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPressureHead.KeyPress
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBIntegerOnly((txtPressureHead.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
 
   ''' <summary>
   ''' Overall pump efficiency is the only field given the decimal helper; every other numeric field
   ''' here uses the integer one.
   ''' </summary>
   Private Sub txtOPE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPE.KeyPress
      Dim KeyAscii As Short = Asc(e.KeyChar)
      TBDoubleOnly((txtOPE.Text), KeyAscii)
      If KeyAscii = 0 Then
         e.Handled = True
      End If
   End Sub
      
 
	''' <summary>
	''' Runs after the value is accepted, so an out-of-range entry stays in the field; the message
	''' is shown and focus is put back. For example, 0.5 or 150 are rejected and 1 or 100 pass.
	''' </summary>
	Private Sub txtOPE_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOPE.Validated
		Dim Value As Double
		
		Value = SafeCDbl(txtOPE.Text)
		
		If Value < 1 Or Value > 100 Then
			MsgBox("Invalid Overall Pump Efficiency. Please enter a value between 1 and 100.", MsgBoxStyle.Critical, "Overall Pump Efficiency")
			txtOPE.Focus()
		End If
	End Sub
End Class
