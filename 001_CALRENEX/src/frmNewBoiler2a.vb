Friend Class frmNewBoiler2a
	Inherits System.Windows.Forms.Form
	'**********************************************************************************
	'
	'				Memo to programmers of the 2002 CCT 10/20/2002:
	'
	' Some forms/reports in this project are dependent on others, so that
	' data changes to one must often be reflected on another.  Following are the
	' key dependencies:
	' - frmAccountDefaults		- rptEndUserForm.rpt
	'							- all frmNewXXXX forms
	' - (Form-specific logic)	- tblDefaults/CopyFromWorkingDB/CopyToWorkingDB
	'
	'**********************************************************************************

	Private Shared m_vb6FormDefInstance As frmNewBoiler2a
	''' <summary>
	''' Set only while DefInstance builds a new form, so the constructor adopts that instance as the
	''' default one.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short 'ID of current project
	Private iCurSponID As Short 'ID of current sponsor
	Private iCurSiteID As Short 'ID of current site
	Private iCurMeasureID As Short 'ID of current measure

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

	Public Shared Property DefInstance() As frmNewBoiler2a
		Get
			' A closed form is disposed, so a fresh default instance is built rather than handing
			' back the dead one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmNewBoiler2a()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmNewBoiler2a)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back and Home save without CheckRequired, so a sheet can be left incomplete; SaveData
		' records the missing-field flag instead.
		SaveData() 'save control contents to database
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData() 'save control contents to database
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Only Next insists on the required fields before anything is saved.
		If Utils.CheckRequired(Me) = False Then Exit Sub

		SaveData() 'save control contents to database
		Utils.SavePosition(Me, False)
		' The next sheet is shown before this form is pushed and hidden, and it gets the same IDs.
		frmNewBoiler3.DefInstance.Show()
		FormStack.PushForm(Me)
		Visible = False
		frmNewBoiler3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData() 'save control contents to database
		DatabaseFuncs.CopyFromWorkingDB(Nothing) 'copy database to Access database
		LoadData() 'repopulate controls

	End Sub

	Private Sub frmNewBoiler2a_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False) 'position this form on screen
	End Sub
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition(Me, False) 'save form position on screen
	End Sub
	Private Sub frmNewBoiler2a_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Utils2.SetFormColors(Me)
		Utils.PositionForm(Me, False) 'position this form on screen
		FormStack.SetToolTips(Me) 'set tooltips property for all controls
	End Sub

	Protected Overrides Sub WndProc(ByRef m As Message)
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060&

		' Swallowing the close command keeps the window open when HandleQueryUnload returns False;
		' all other messages pass through.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
			Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim iNumSheets As Short 'number of sheets for this form's measure type

		SpcNavBar1.FinishEnabled = False

		' Kept True while LoadData fills the boxes, since their TextChanged handlers set
		' bModified.
		bModifiedInit = True 'initializing, not yet modified
		iCurProjID = iProjID 'save current project ID
		iCurSponID = iSponID 'save current sponsor ID
		iCurSiteID = iSiteID 'save current site ID
		iCurMeasureID = iMeasID 'save current measure ID
		Dim measType As MeasureType = LookupMeasureType(iCurMeasureID)
		' The header counts sheets for the measured-savings method, e.g. 4 sheets gives "Sheet 2
		' of 4".
		iNumSheets = SheetsPerMeasure(measType, CalcMethod.METHOD_MEASURED_SAVINGS)
		Utils.SetFormHeader(Me, MeasureTypeIDToStr(measType), "Sheet 2 of " & CStr(iNumSheets))

		LoadData() 'load controls with data
		bModifiedInit = False 'has been initialized

		Visible = True


		If iEntryMode = DataEntryMode.MODE_STEP Then
			' In step mode, OK advances through the Next handler, so the required-field check
			' still applies.
			If InputBoxFuncs.ProcessStepByStep(Me) = vbOK Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If

	End Sub

	Private Sub LoadData()
		Dim LookupTable As ADODB.Recordset

		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", Nothing)

		LookupTable = WorkingDatabase.Execute("SELECT * FROM BoilerDetail WHERE ID=" & CStr(iCurMeasureID))
		' When no BoilerDetail row exists for this measure the boxes keep whatever text they had.
		If Not LookupTable.EOF Then
			txtAnnualLoad.Text = Trim(NonZeroString(LookupTable.Fields("AverageAnnualLoad")))
			txtAnnualHours.Text = Trim(NonZeroString(LookupTable.Fields("AnnualOperatingHours")))
		End If

		LookupTable.Close()
	End Sub

	Private Sub SaveData()
		Dim ds As ADODB.Recordset

		ds = New ADODB.Recordset
		' This only updates an existing row and never inserts one.
		ds.Open("SELECT * FROM BoilerDetail WHERE ID=" & CStr(iCurMeasureID), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If Not ds.EOF Then
			ds.Fields("AverageAnnualLoad").Value = SafeCInt((txtAnnualLoad.Text))
			ds.Fields("AnnualOperatingHours").Value = SafeCInt((txtAnnualHours.Text))
			ds.Update()
		End If
		ds.Close()

		' The missing-field flag is written on every save, even when no row was found to update.
		If GetMissingFields(Me) <> "" Then
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True) 'mark form as missing fields
		Else
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False) 'mark form as complete
		End If
	End Sub

	Private Sub txtAnnualHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualHours.TextChanged
		bModified = True

		' An empty box skips the hours range check.
		If txtAnnualHours.Text <> "" Then
			If SafeMaxDateTime(DateTimeType.DATETIME_HOURSDAY, txtAnnualHours.Text) = False Then
				txtAnnualHours.Focus()
			End If
		End If

	End Sub

	Private Sub txtAnnualHours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualHours.Enter
		SetSelected(txtAnnualHours)
	End Sub
	Private Sub txtAnnualHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualHours.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtAnnualHours.Text), KeyAscii)
		' A KeyAscii of 0 from TBIntegerOnly means the key was rejected, so it is dropped.
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

	Private Sub txtAnnualLoad_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualLoad.TextChanged
		bModified = True

		' Only values over 100 are caught here; the text stays as typed and focus returns to the
		' box.
		If SafeCLng((txtAnnualLoad.Text)) > 100 Then
			MsgBox("Invalid input! the average annual Load must be between 1 and 100.", MsgBoxStyle.Critical, "CALRENEX")
			txtAnnualLoad.Focus()
			Exit Sub
	
		End If
	End Sub

	Private Sub txtAnnualLoad_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnualLoad.Enter
		SetSelected(txtAnnualLoad)

	End Sub
	Private Sub txtAnnualLoad_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualLoad.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call TBIntegerOnly((txtAnnualLoad.Text), KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

End Class
