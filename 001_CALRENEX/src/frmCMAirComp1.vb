Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCMAirComp1
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCMAirComp1
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCMAirComp1
		Get
			' A disposed default instance is replaced. The flag tells the constructor to register
			' the new instance as the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCMAirComp1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCMAirComp1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	'Air Compressor
	Dim iCurProjID As Short 'Project ID
	Dim iCurSponID As Short 'Sponsor ID
	Dim iCurSiteID As Short 'Site ID
	Dim iCurMeasureID As Short 'Measure ID
	
	Dim ACData As modAirCompWrkSht.AirCompInfo
	
	Private Function isValidPressure() As Boolean
		
		'This funtcion checks the range of pressure
		'specified by the user based on the compressor
		'type and control type.  It's based off an
		'EPRI report called "Non Intrusive Inspection of Air Compressors"
		'If the pressure is not within the valid range, it returns
		'a False value.
		
		Dim sSQL As String
		Dim rsCompLib As ADODB.Recordset
		Dim bValidPressure As Boolean
		
		Dim fMinPressure As Single
		Dim fMaxPressure As Single
		
		' With no type or control chosen, the pressure is not checked and counts as valid.
		If cboCompStype.Text = "" Or cboModel.Text = "" Then
			isValidPressure = True
			Exit Function
		Else
			bValidPressure = True
		End If
		
		sSQL = "SELECT RatedPressure, HP FROM CompressorLib WHERE IDCompType =" & SafeCInt(ACData.iCompType) & " AND IDControlType =" & SafeCInt(ACData.iCompControl)
		rsCompLib = GlobalVars.WorkingDatabase.Execute(sSQL)
		
		' If no library row exists for this type and control pair, any pressure is accepted. Only
		' the row's existence matters, since its fields are never read.
		If rsCompLib.EOF Then
			isValidPressure = True
			rsCompLib.Close()
			Exit Function
		End If
		
		rsCompLib.Close()
		
		Select Case SafeCInt(ACData.iCompType)
			Case 1, 2
				fMinPressure = 100
				fMaxPressure = 200
			Case 3
				fMinPressure = 80
				fMaxPressure = 150
            Case 4, 5 'Not sure here
                fMinPressure = 80
                fMaxPressure = 125
		End Select
		
		' Both limits are inclusive. Example: type 3 accepts 80 to 150 psig, so 160 fails.
		If ACData.fCompPressure < fMinPressure Or ACData.fCompPressure > fMaxPressure Then
			bValidPressure = False
		End If
		
		isValidPressure = bValidPressure
	End Function
	
	Private Sub calBHP1()
		
		'This subroutine calculates the controlling value of the
		'BHP/100 ACFM based on a formula from the 1988 ASHRAE
		'HandBook - HVAC Systems and Equipment (Chapter 8.18, page 8.18)
		'(Horsepower_100 ~= 4.7 KP ln(Pout/Pin). Since "Pin" is essentially
		'standard atmospheric pressure, this is converted to simply a function of Pout)
		'(1.395 is the ratio of specific heats for dry air)
		
		Dim fHPTmp As Single
		Dim fBHP As Single
		Dim fHeatRatio As Object
		Dim fGamma As Object
		Dim fStandardAtmPressure As Single
		
		fHeatRatio = 1.395
		fGamma = (fHeatRatio - 1) / fHeatRatio
		fStandardAtmPressure = 14.5
		
		' With zero airflow fHPTmp stays 0, which avoids dividing by zero, and both labels then
		' show 0.00.
		If ACData.fCompAirflow > 0 Then
			fHPTmp = 100 * ACData.fCompBHP / ACData.fCompAirflow
		End If
		
		' A pressure of 0 would make the denominator 0, so the adjusted value is forced to 0
		' instead.
		If ACData.fCompPressure > 0 Then
			' Rescales the measured BHP/100 ACFM from the operating pressure to 100 psig, with
			' gamma = (k-1)/k ≈ 0.2832. Example: 100 BHP at 500 ACFM gives 20.00; at 125 psig the
			' ratio is (9.621^0.2832 - 1) / (7.897^0.2832 - 1) ≈ 0.899 / 0.796, so about 22.6. At
			' exactly 100 psig the ratio is 1 and both labels match.
			fBHP = fHPTmp * ((((100 + fStandardAtmPressure) / fStandardAtmPressure) ^ fGamma - 1) / (((ACData.fCompPressure + fStandardAtmPressure) / fStandardAtmPressure) ^ fGamma - 1))
		Else
			fBHP = 0
		End If
		
		lblBHP1.Text = VB6.Format(fHPTmp, "##0.00")
		lblBHP2.Text = VB6.Format(fBHP, "##0.00")
	End Sub
	
	
	
	Private Sub CheckStorage()
		
		Dim bFailStorageCriteria As Boolean
		bFailStorageCriteria = False
		' Any compressor type whose text contains "rotary" in any case is covered by the rule.
		If InStr(1, LCase(cboCompStype.Text), "rotary") > 0 Then
			If LCase(cboModel.Text) = "load/unload" Then
				' A rotary compressor on load/unload control needs at least 6 cubic feet of
				' storage per ACFM. Example: 200 ACFM needs 1200 cubic feet, and 1000 shows the
				' warning.
				bFailStorageCriteria = ACData.fCompStorage < 6 * ACData.fCompAirflow
			End If
		End If
		lblStorageWarning.Visible = bFailStorageCriteria
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		'Sets the parameters of the sheet, then loads the sheet data
		
		GlobalVars.bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		' Finish is disabled because this is sheet 1 of several.
		SpcNavBar1.FinishEnabled = False
		Dim measType As GlobalVars.MeasureType = LookupMeasureType(iCurMeasureID)
		Dim sheets As Short = SheetsPerMeasure(measType, CalcMethod.METHOD_MEASURED_SAVINGS)
		SetFormHeader(Me, "Air Compressor", "Sheet 1 of " & SafeCStr(sheets))
		
		LoadData()
		
		GlobalVars.bModifiedInit = False
		
		Me.Visible = True
		Me.Refresh()
		
		' In step-by-step mode, confirming the prompt advances straight to the next sheet.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then cmdNextPage_Click(Me, New System.EventArgs())
		End If
	End Sub
	
	Public Sub LoadData()
		
		'Retrieve the saved Air Compressor data and load the sheet
		'through the proper function calls.  If there is no data saved,
		'then set all the fields to the default '**'
		
		Dim rsTemp As ADODB.Recordset
		rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Site WHERE ID =" & SafeCStr(iCurSiteID))
		If Not rsTemp.EOF Then
			lblSiteName.Text = rsTemp.Fields("Name").Value
		End If
		rsTemp.Close()
		
		rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID = " & SafeCStr(iCurMeasureID))
		If Not rsTemp.EOF Then
			lblMeasureName.Text = rsTemp.Fields("Name").Value
		End If
		rsTemp.Close()
		
		cboCompStype.Items.Clear()
		
		'Run the query so we can get the data
		
		rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM CompType ORDER BY ID")
		While Not rsTemp.EOF
			If Trim(rsTemp.Fields("Description").Value) <> "" Then
				'update controls list label
				cboCompStype.Items.Add("" & rsTemp.Fields("Description").Value)
			End If
			rsTemp.MoveNext()
		End While
		
		rsTemp.Close()
		
		
		
		LoadAirCompData(iCurMeasureID, ACData)
		
		txtNumofUnits.Text = SafeCStr(ACData.iNumUnits)
		txtDescription.Text = SafeCStr(ACData.strDescription)
		txtManufacturer.Text = SafeCStr(ACData.strCompManuf)
		txtCompModel.Text = SafeCStr(ACData.strCompModel)
		
		' Stored types are 1-based, and the list holds CompType rows in ID order with blank
		' descriptions skipped. A stored 0 gives -1, which leaves nothing selected.
		cboCompStype.SelectedIndex = ACData.iCompType - 1
		
		'In some projects this field got filled in with
		'load/unload as a comptype and errored out.
		If ACData.iCompControl = 4 Then
			'Strictly a workaround
			SelMatchingItem(cboModel, "Load/Unload")
		Else
			cboModel.SelectedIndex = ACData.iCompControl - 1
		End If
		
		txtStorageSize.Text = SafeCStr(ACData.fCompStorage)
		txtPressure.Text = SafeCStr(ACData.fCompPressure)
		txtAirFlow.Text = SafeCStr(ACData.fCompAirflow)
		txtBHP.Text = SafeCStr(ACData.fCompBHP)
		
		' The handler is called directly because SelectedIndexChanged does not fire when the index
		' is unchanged. This call rebuilds the model list, sets iCompControl and refreshes the
		' storage warning.
		cboCompStype_SelectedIndexChanged(cboCompStype, New System.EventArgs())
		
	End Sub
	
	Public Sub SaveData()
		
		UpdateAirCompressorMeasure(iCurMeasureID, ACData, 1)
		
		Dim sMissing As String
		sMissing = GetMissingFields(Me)
		
		'Add this form to the list of incomplete forms if necessary
		If sMissing <> "" Then
			' The data is already saved at this point. Missing fields only mark the form as
			' incomplete.
			SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
		Else
			SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
		End If
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' If ExitMeasure returns False, navigation stops before the position is saved or the
		' previous page loads.
		If Not ExitMeasure(Me) Then Exit Sub
		
		'Save form position.
		SavePosition(Me, False)
		
		'Load the previous form
		GotoPrevPage(Me)
		
		' Only the preliminary and application levels reopen the measure data sheet.
		Select Case iSubmitLevel
			Case SubmittalLevel.SUBMIT_1YEAR
			Case SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_INSTALL
			Case Else
				
				'This situation should never occur
		End Select
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		' Home saves without the units, pressure or required-field checks that Next applies.
		SaveData()
		
		'Save form position.
		SavePosition(Me, False)
		
		'Load the main page
		GotoMainPage(Me)
		
	End Sub
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		'Call the next page for this measure
		Dim iResponse As Short
		
		' Zero or negative units stop the move before any other check or save.
		If SafeCInt((txtNumofUnits.Text)) <= 0 Then
			MsgBox("You have entered an invalid Number of Units.  Please fix and try again.", MsgBoxStyle.Exclamation, "CALRENEX")
			txtNumofUnits.Focus()
 			Exit Sub
 		End If
 		
		'Check validity of the range of values before moving on.
		If Not isValidPressure() Then
			' This is only a warning. Answering Yes continues with the out-of-range pressure.
			iResponse = MsgBox("Your Pressure is invalid based on your Compressor Type and Control Method." & vbCrLf & "Continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "CALRENEX")
			If iResponse = MsgBoxResult.No Then
				txtPressure.Focus()
				Exit Sub
			End If
		End If
		
		'Make sure all the required fields are filled in.
		If Not CheckRequired(Me) Then Exit Sub
		' The sheet is saved only after the required fields pass.
		SaveData()
		
		'Save form position.
		SavePosition(Me, False)
		
		'Load the next page
		frmCMAirComp2.DefInstance.Show()
		' The form is pushed and hidden before the next sheet loads its data.
		PushForm(Me)
		Me.Visible = False
		frmCMAirComp2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		' The sheet is written to the working database, copied to the project database, then
		' reloaded so the controls show what was stored.
		SaveData()
		'Copy this data to the database
		CopyFromWorkingDB(Nothing)
		
		LoadData()
		
	End Sub
	
	Private Sub cboCompStype_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCompStype.SelectedIndexChanged
		
		'update controls list label
		If ACData.iCompType <> (cboCompStype.SelectedIndex + 1) Then
			bModified = True
			ACData.iCompType = cboCompStype.SelectedIndex + 1
		End If
		
		'reload model combo
		ReloadcboModel(cboModel, CShort(cboCompStype.SelectedIndex), ACData.iCompControl - 1)
		
		cboModel_SelectedIndexChanged(cboModel, New System.EventArgs())
		
	End Sub
	
	Private Sub cboModel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboModel.SelectedIndexChanged
		Dim i As Short
		
		bModified = True
		
		i = cboModel.SelectedIndex + 1
		If cboModel.Text = "Load/Unload" Then
            ' Load/Unload is always stored as control code 4, whatever its position in the list.
            ' LoadData checks for code 4 and reselects this item by its text, not by index.
            i = 4
		End If
		ACData.iCompControl = i
		
		CheckStorage()
	End Sub
	
	Private Sub frmCMAirComp1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		'Position the form properly.
		PositionForm(Me, False)
		
	End Sub
	
	'UPGRADE_WARNING: Event frmCMAirComp1.Deactivate may fire when form is initialized.
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		'Save form position.
		SavePosition(Me, False)
	End Sub
	
	Private Sub frmCMAirComp1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
		PositionForm(Me, False)
		
		SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' WM_SYSCOMMAND with SC_CLOSE is the X box. Returning without calling the base cancels the
		' close.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then Exit Sub 'handles close via X box
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub txtAirFlow_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAirFlow.TextChanged
		bModified = True
		If txtAirFlow.Text <> "" Then
			' Empty text leaves the last airflow in ACData unchanged.
			ACData.fCompAirflow = CSng(txtAirFlow.Text)
			calBHP1()
		End If
	End Sub
	
	Private Sub txtAirFlow_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAirFlow.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((Me.txtAirFlow.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtBHP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBHP.TextChanged
		bModified = True
		
		If txtBHP.Text <> "" AndAlso IsNumeric(txtBHP.Text) Then
			ACData.fCompBHP = CSng(DefInstance.txtBHP.Text)
			calBHP1()
		End If
	End Sub
	
	Private Sub txtBHP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBHP.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' BHP accepts decimals, while the other numeric fields accept whole numbers only.
		TBDoubleOnly((Me.txtBHP.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtCompModel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompModel.TextChanged
		bModified = True
		If txtCompModel.Text <> "" Then
			ACData.strCompModel = NonEmptyString((txtCompModel.Text))
		End If
	End Sub
	
	Private Sub txtDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDescription.TextChanged
		bModified = True
		If txtDescription.Text <> "" Then
			ACData.strDescription = NonEmptyString((txtDescription.Text))
		End If
	End Sub
	
	Private Sub txtManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtManufacturer.TextChanged
		bModified = True
		If txtManufacturer.Text <> "" Then
			ACData.strCompManuf = NonEmptyString((txtManufacturer.Text))
		End If
	End Sub
	
	Private Sub txtNumofUnits_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumofUnits.TextChanged
		bModified = True
		If txtNumofUnits.Text <> "" Then
			ACData.iNumUnits = CSng(txtNumofUnits.Text)
		End If
	End Sub
	
	Private Sub txtNumofUnits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumofUnits.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((Me.txtNumofUnits.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtPressure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPressure.TextChanged
		bModified = True
		If txtPressure.Text <> "" Then
			ACData.fCompPressure = CSng(txtPressure.Text)
			' The operating pressure is kept equal to the compressor pressure.
			ACData.fOpPressure = ACData.fCompPressure
			calBHP1()
		End If
	End Sub
	
	Private Sub txtPressure_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPressure.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((Me.txtPressure.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtStorageSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStorageSize.TextChanged
		bModified = True
		If txtStorageSize.Text <> "" Then
			ACData.fCompStorage = CSng(txtStorageSize.Text)
		Else
			' Unlike the other fields, clearing storage sets it to 0, so the storage warning is
			' recalculated.
			ACData.fCompStorage = 0
		End If
		CheckStorage()
	End Sub
	
	Private Sub txtStorageSize_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtStorageSize.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBIntegerOnly((Me.txtStorageSize.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
