' Drives the first of three data-entry sheets for an air compressor measure: unit count,
' compressor type, control model, motor size, operating pressure and shifts. DoFormDisplay stores
' the project, sponsor, site and measure IDs, then LoadData fills the labels and lists from the
' working database and copies the stored ACData record into the controls. SaveData does the
' reverse, turning list indexes back into 1-based codes and storing the record. The navigation bar
' handlers decide when to save, validate, and hand the same IDs to the second sheet. Every edit
' handler sets GlobalVars.bModified.
Imports ADODB
Friend Class frmCSAirComp1
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	''' <summary>
	''' DefInstance creates one shared form on first use and creates a new one once the old one is
	''' disposed; m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmCSAirComp1
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCSAirComp1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCSAirComp1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	''' <summary>
	''' These are set by DoFormDisplay before LoadData runs, because the queries and the next sheet
	''' both depend on them.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	''' <summary>
	''' LoadAirCompCSData fills this record and SaveData writes it back, so it is shared state
	''' between loading and saving.
	''' </summary>
	Private ACData As AirCompCSInfo
	
	''' <summary>
	''' Reads the type's MinHP–MaxHP range, then lists each distinct nonzero motor size within it
	''' from that type's table, smallest first, and tries to keep the previous position.
	''' </summary>
	Private Sub LoadHPSize(ByRef CompType As Short)
		Dim SelSize As Short
		Dim MotorSize As Short
		Dim LastMotorSize As Short
		Dim MaxHp As Short
		Dim MinHP As Short
		Dim sSql As String
		Dim rs As Recordset
		
		SelSize = cmbSelSize.SelectedIndex
		cmbSelSize.Items.Clear()
		
		sSql = "SELECT MinHP, MaxHP FROM CompType WHERE ID =" & CompType
		rs = GlobalVars.WorkingDatabase.Execute(sSql)
		
		If Not rs.EOF Then
			MinHP = SafeCInt(rs.Fields("MinHP"))
			MaxHp = SafeCInt(rs.Fields("MaxHP"))
		End If
		
		rs.Close()
		
		' If the type row is missing or either bound is zero, the size list stays empty and the
		' old position is not restored.
		If (MinHP = 0) Or (MaxHp = 0) Then Exit Sub
		
		sSql = "SELECT MotorSize FROM " & AirCompCSType2Table(CompType) & " WHERE MotorSize >=" & CStr(MinHP) & " AND MotorSize <= " & CStr(MaxHp) & " ORDER BY MotorSize"
		rs = GlobalVars.WorkingDatabase.Execute(sSql)
		
		Do While Not rs.EOF
			MotorSize = SafeCInt(rs.Fields("MotorSize"))
			' Rows come back sorted, so comparing with the last added size drops repeats;
			' LastMotorSize starts at 0, so the first nonzero size is always added.
			If (MotorSize <> LastMotorSize) And (MotorSize <> 0) Then
				cmbSelSize.Items.Add(CStr(MotorSize))
				LastMotorSize = MotorSize
			End If
			rs.MoveNext()
		Loop 
		rs.Close()
		
		' An index of 2 is restored only if at least three sizes were listed; -1 (nothing
		' selected) always passes and leaves the list unselected.
		If SelSize < cmbSelSize.Items.Count Then
			cmbSelSize.SelectedIndex = SelSize
		End If
	End Sub
	
	Private Sub cboCompStype_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCompStype.SelectedIndexChanged
		GlobalVars.bModified = True
		
		' The list index is zero-based and the stored type code is one-based, so index 0 means
		' type 1.
		If ACData.iCompType <> cboCompStype.SelectedIndex + 1 Then
			ACData.iCompType = cboCompStype.SelectedIndex + 1
		End If
		' The model list is rebuilt for the new type, keeping the stored control as a zero-based
		' position, and then the size list is reloaded for the new type.
		ReloadcboModel(cboModel, (cboCompStype.SelectedIndex), (ACData.iCompControl - 1))
		cboModel_SelectedIndexChanged(cboModel, New System.EventArgs())
		Call LoadHPSize(ACData.iCompType)
	End Sub
	Private Sub cboModel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboModel.SelectedIndexChanged
		GlobalVars.bModified = True
	End Sub
	
	Private Sub cmbSelSize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSelSize.SelectedIndexChanged
		GlobalVars.bModified = True
	End Sub
	
	
	Private Sub cmbShifts_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbShifts.SelectedIndexChanged
		GlobalVars.bModified = True
		' Index 0 means one shift, so the hours label is looked up by shift count.
		lblHours.Text = AirCompCSHoursPerYear((cmbShifts.SelectedIndex + 1))
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' ExitMeasure can cancel going back; going back never saves. Preliminary and application
		' levels then reopen the measure data form for this measure.
		If Not ExitMeasure(Me) Then Exit Sub
        SavePosition(Me, False)
		GotoPrevPage(Me)
		
		Select Case GlobalVars.iSubmitLevel
			Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
			Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case GlobalVars.SubmittalLevel.SUBMIT_APP
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
		End Select
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		' Home saves without the checks that Next applies.
		SaveData()
        SavePosition(Me, False)
		GotoMainPage(Me)
	End Sub
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Checks run in order: units, then type, then model; the first one that fails shows a
		' message, moves focus there and stops.
		If SafeCInt(txtNumUnits.Text) <= 0 Then
			MsgBox("Invalid input, Number of Units must be 1 or greater.", MsgBoxStyle.Critical, "CALRENEX")
			txtNumUnits.Focus()
		ElseIf cboCompStype.SelectedIndex < 0 Then 
			MsgBox("You have not filled in the following required fields " & Chr(13) & Chr(10) & "  Compressor Type.", MsgBoxStyle.Critical, "CALRENEX")
			cboCompStype.Focus()
		ElseIf cboModel.SelectedIndex < 0 Then 
			MsgBox("You have not filled in the following required fields " & Chr(13) & Chr(10) & "  Compressor Model.", MsgBoxStyle.Critical, "CALRENEX")
			cboModel.Focus()
		Else
			' A pressure outside the valid range only warns; answering Yes continues, but
			' CheckRequired can still stop the move.
			If Not AirCompCSValidPressure(SafeCDbl(txtPressure.Text), ACData.iCompType) Then
				If MsgBox("Your Pressure is invalid based on your Size(HP), Compressor Type and Control Method." & Chr(13) & Chr(10) & "Your incentive will not be correct." & Chr(13) & Chr(10) & "Continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.No Then Exit Sub
			End If

            If Not CheckRequired(Me) Then Exit Sub
			SaveData()
            SavePosition(Me, False)
			frmCSAirComp2.DefInstance.Show()
			' The form is pushed before it is hidden, so Back on sheet two can return to it.
			PushForm(Me)
			Me.Visible = False
			frmCSAirComp2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		End If
		
	End Sub
	

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		' Saving commits the working database and then reloads, so the controls show the stored
		' values.
		CopyFromWorkingDB(Nothing)
		Call LoadData()
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		SpcNavBar1.FinishEnabled = False
		' This flag is held True while LoadData fills controls whose change handlers set
		' bModified.
		GlobalVars.bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
        SetFormHeader(Me, "Air Compressor", "Sheet 1 of 3")
		LoadData()
		GlobalVars.bModifiedInit = False
		
		Me.Visible = True
		Me.Refresh()
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
			
			' In step-by-step mode a result of 1 moves to the next sheet as if Next were clicked.
			If ProcessStepByStep(Me) = 1 Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
		
	End Sub
	
	Private Sub frmCSAirComp1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
	End Sub
	
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

	Private Sub frmCSAirComp1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
        PositionForm(Me, False)
		SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of wParam are masked off before comparing to SC_CLOSE; if
		' HandleQueryUnload returns False the close is swallowed and the form stays open.
		If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
			If Not HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		
		MyBase.WndProc(m)
	End Sub
	
	Private Sub LoadData()
		Dim rs As Recordset
		
		rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
		If Not rs.EOF Then
			lblSiteName.Text = rs.Fields("Name").Value
		End If
		rs.Close()
		rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
		If Not rs.EOF Then
			lblMeasureName.Text = rs.Fields("Name").Value
		End If
		rs.Close()
		
		cboCompStype.Items.Clear()
		' Types are added in ID order because the type list index plus one is later saved as the
		' type code.
		rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM CompType ORDER BY ID")
		Do While Not rs.EOF
			If Trim(rs.Fields("Description").Value) <> "" Then
				cboCompStype.Items.Add("" & rs.Fields("Description").Value)
			End If
			rs.MoveNext()
		Loop 
		rs.Close()
		
		Call LoadAirCompCSData(iCurMeasureID, ACData)
		
		txtNumUnits.Text = CStr(ACData.iNumUnits)
		cboCompStype.SelectedIndex = ACData.iCompType - 1
		
		' Control code 4 is chosen by its text "Load/Unload", not by position, since SaveData
		' turns that text into 4 wherever it sits in the list.
		If ACData.iCompControl = 4 Then
			Call SelMatchingItem(cboModel, "Load/Unload")
		Else
			cboModel.SelectedIndex = ACData.iCompControl - 1
		End If
		' Sizes are stored in the list as text, so the stored horsepower is matched as a string.
		Call SelMatchingItem(cmbSelSize, "" & ACData.fMotorHP)
		txtPressure.Text = CStr(ACData.fOpPressure)
		cmbShifts.SelectedIndex = ACData.iShifts - 1
		' This runs after the selections so the model and size lists are rebuilt for the loaded type.
		Call cboCompStype_SelectedIndexChanged(cboCompStype, New System.EventArgs())
		' The type handler above rebuilds the model list, so Load/Unload is selected again
		' afterwards.
		If ACData.iCompControl = 4 Then
			Call SelMatchingItem(cboModel, "Load/Unload")
		End If
		
	End Sub
	
	Private Sub SaveData()
		Dim iControl As Short
		
		' Codes are list index plus one, except the Load/Unload text, which always saves as 4; for
		' example, Load/Unload at index 1 saves 4, not 2.
		iControl = cboModel.SelectedIndex + 1
		If cboModel.Text = "Load/Unload" Then
			iControl = 4
		End If
		
		ACData.iNumUnits = SafeCInt(txtNumUnits.Text)
		ACData.iCompType = cboCompStype.SelectedIndex + 1
		ACData.iCompControl = iControl
        ACData.fMotorHP = SafeCLng(cmbSelSize.Text)
		ACData.fOpPressure = SafeCDbl(txtPressure.Text)
		ACData.iShifts = cmbShifts.SelectedIndex + 1
		
		' set rebate
		Call SaveAirCompCSData(iCurMeasureID, ACData, 1)
		
		' The measure is flagged as missing data whenever GetMissingFields returns any text, and
		' the flag is cleared otherwise.
		If GetMissingFields(Me) <> "" Then
			Call SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
			Call SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
	End Sub
	
	Private Sub txtNumUnits_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumUnits.TextChanged
		GlobalVars.bModified = True
	End Sub
	
	Private Sub txtNumUnits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumUnits.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtNumUnits.Text), KeyAscii)
        ' A KeyAscii of 0 after filtering marks the key as rejected, and setting Handled keeps
        ' that character out of the box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub txtPressure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPressure.TextChanged
		GlobalVars.bModified = True
	End Sub
	
    Private Sub txtPressure_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPressure.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtPressure.Text), KeyAscii)
        ' Same rule as the unit box, but with the decimal filter, so pressure accepts fractional
        ' values.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
End Class
