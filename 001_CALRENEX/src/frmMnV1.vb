' Runs the page of a measure's M&V plan that records the load-verification approach, the
' operating-hours-verification approach and a contact name, title and phone. DoFormDisplay must be
' called first: it stores the IDs, fills both approach combos from the MVDefaults/MVDefDetails
' join, then LoadData copies the stored record into CurInfo and onto the controls. Edit handlers
' write each change into CurInfo and set bModified. SaveData turns each combo choice back into an
' MVDefaults ID and writes CurInfo. Every navigation button except Help and Finish saves before
' leaving, and Next hands the same IDs on to frmMnV2.
Partial Friend Class frmMnV1
	Inherits System.Windows.Forms.Form
	'-----------------------------------------------------------------------------
	'$Workfile: frmMnV1.frm $
	'=======================================================================

	Dim iCurProjID As Short
	''' <summary>
	''' These IDs, with iCurProjID, are set only by DoFormDisplay and are passed unchanged to
	''' frmMnV2. iCurMeasureID also keys every query on this page.
	''' </summary>
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	
	''' <summary>
	''' Working copy of the measure's M&amp;V record: filled by LoadMnVInfo, updated by each
	''' TextChanged handler, and written back by SaveMnVInfo in SaveData.
	''' </summary>
	Dim CurInfo As MnVFuncs.MandVInfo

	Public Sub New()
		MyBase.New()
		' An instance becomes the shared default only if none exists yet. That happens when the
		' DefInstance getter is creating it (flag set) or when this form's type declares the
		' assembly entry point. Reflection failures are ignored.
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
		InitializeComponent()
	End Sub
	
	Private Sub cmbHourVerifApp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHourVerifApp.SelectedIndexChanged
		' Index -1 (nothing selected) changes nothing.
		If (cmbHourVerifApp.SelectedIndex >= 0) Then
			bModified = True
			' The last item is always the "Custom" entry appended by LoadCombos. Choosing it makes
			' the detail box editable and restores the user's own text. Any other choice shows the
			' default detail text for that approach; the 2 matches the SectionID this combo is
			' loaded with.
			If (cmbHourVerifApp.SelectedIndex = cmbHourVerifApp.Items.Count - 1) Then
				txtHourVerif.Tag = "ReadWrite"
				txtHourVerif.ReadOnly = False
				txtHourVerif.Text = CurInfo.HourVerifDetail
			Else
				' Tag is set before Text because the Text assignment fires
				' txtHourVerif_TextChanged. With "ReadOnly" already in place, that handler clears
				' HourVerifDetail instead of saving the default text as custom detail.
				txtHourVerif.Tag = "ReadOnly"
				txtHourVerif.ReadOnly = True
				txtHourVerif.Text = LookupMVDetailText((cmbHourVerifApp.Text), iCurMeasureID, 2)
			End If
		End If
	End Sub
	
	Private Sub cmbLoadVerifApp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLoadVerifApp.SelectedIndexChanged
		If (cmbLoadVerifApp.SelectedIndex >= 0) Then
			bModified = True
			' Same scheme as the hours combo, using section 1 for load verification.
			If (cmbLoadVerifApp.SelectedIndex = cmbLoadVerifApp.Items.Count - 1) Then
				txtLoadVerif.Tag = "ReadWrite"
				txtLoadVerif.ReadOnly = False
				txtLoadVerif.Text = CurInfo.LoadVerifDetail
			Else
				txtLoadVerif.Tag = "ReadOnly"
				txtLoadVerif.ReadOnly = True
				txtLoadVerif.Text = LookupMVDetailText((cmbLoadVerifApp.Text), iCurMeasureID, 1)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Back saves without the CheckRequired test that Next applies, so incomplete data can still be
	''' stored when going back.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		Dim w As System.Windows.Forms.Form
		SaveData()
		w = Me
		SavePosition(w, False)
		GotoPrevPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
		
	End Sub
	
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		Dim w As System.Windows.Forms.Form
		
		SaveData()
		
		w = Me
		SavePosition(w, False)
		GotoMainPage(Me)
		
	End Sub
	
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		Dim w As System.Windows.Forms.Form
		
		' Leaves the page only when CheckRequired passes; otherwise nothing is saved or changed.
		If Not CheckRequired(Me) Then Exit Sub
		
		SaveData()
		
		w = Me
		SavePosition(w, False)
		
		frmMnV2.DefInstance.Show()
		' Pushing this form lets frmMnV2 return here. It is hidden rather than closed so its state
		' survives.
		PushForm(Me)
		Me.Visible = False
		
		frmMnV2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub
	
    ''' <summary>
    ''' Finish does nothing on this page.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
	End Sub
	
    ''' <summary>
    ''' Saves, calls CopyFromWorkingDB, then reloads so the controls show what was stored.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		CopyFromWorkingDB(Nothing)
		LoadData()
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim sTitle As String
		Dim iNumPages As Short
        Dim mtype As GlobalVars.MeasureType
		
		' bModifiedInit stays True while combos and data are loaded, bracketing the change events
		' that loading fires.
		bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		mtype = LookupMeasureType(iCurMeasureID)
		iNumPages = SheetsPerMeasure(mtype, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
		
		sTitle = LookupMeasureTypeStr(iCurMeasureID) & " M&&V Plan"
		' Calc-savings measures get no header, and general measures get a fixed "Sheet 5 of 6".
		' Any other method shows the second-to-last sheet: if SheetsPerMeasure returns 7, the
		' header reads "Sheet 6 of 7".
		Select Case LookupMeasureCalcMethod(iCurMeasureID)
			Case GlobalVars.CalcMethod.METHOD_CALC_SAVINGS
				
			Case GlobalVars.CalcMethod.METHOD_GENERAL
				SetFormHeader(Me, sTitle, "Sheet 5 of 6")
				
			Case Else
                iNumPages = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
                SetFormHeader(Me, sTitle, "Sheet " & CStr(iNumPages - 1) & " of " & CStr(iNumPages))
		End Select
		
		' Combos must be filled before LoadData, which selects items in them by their text.
		LoadCombos()
		LoadData()
		
		bModifiedInit = False
		
		Me.Visible = True
		Me.Refresh()
		
		If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
			' In step-by-step mode, a result of 1 moves straight on as if Next were clicked, still
			' subject to CheckRequired.
			If ProcessStepByStep(Me) = 1 Then cmdNextPage_Click(Me, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Restores the saved position each time the form is activated; Deactivate below records it.
	''' </summary>
	Private Sub frmMnV1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        Dim w As System.Windows.Forms.Form = Me
        PositionForm(w, False)
		
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		
        Dim w As System.Windows.Forms.Form = Me

		SavePosition(w, False)
	End Sub
	
	Private Sub frmMnV1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors((Me))

        Dim w As System.Windows.Forms.Form = Me
		PositionForm(w, False)
		SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Masking WParam with &HFFF0 drops the low four bits Windows uses internally, so a close
        ' from the system menu, title bar or Alt+F4 is matched. If HandleQueryUnload returns
        ' False, the message is swallowed and the form stays open.
        If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
			If Not HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
        MyBase.WndProc(m)
    End Sub
	
	Private Sub txtHourVerif_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHourVerif.TextChanged
		bModified = True
		If txtHourVerif.Tag <> "ReadOnly" Then
			CurInfo.HourVerifDetail = txtHourVerif.Text
		Else
			CurInfo.HourVerifDetail = ""
		End If
	End Sub
	
	Private Sub txtHourVerif_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHourVerif.KeyPress
		' Zeroing the key and marking it handled drops every keystroke while the box shows default
		' text.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If txtHourVerif.Tag = "ReadOnly" Then
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

    End Sub
	
	Private Sub txtHourVerifNotes_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHourVerifNotes.TextChanged
		bModified = True
        CurInfo.HourVerifNotes = Me.txtHourVerifNotes.Text
	End Sub
	
	Private Sub txtLoadVerif_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLoadVerif.TextChanged
		bModified = True
		If txtLoadVerif.Tag <> "ReadOnly" Then
			CurInfo.LoadVerifDetail = txtLoadVerif.Text
		Else
			CurInfo.LoadVerifDetail = ""
		End If
	End Sub
	
	Private Sub txtLoadVerif_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLoadVerif.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If txtLoadVerif.Tag = "ReadOnly" Then
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

    End Sub
	
	Private Sub txtLoadVerifNotes_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLoadVerifNotes.TextChanged
		bModified = True
        CurInfo.LoadVerifNotes = Me.txtLoadVerifNotes.Text
	End Sub
	
	''' <summary>
	''' Section 1 fills the load combo and section 2 the hours combo, using the defaults for the
	''' measure's type and calc method. "Custom" is always appended last, so a measure with no
	''' defaults gets a combo holding only "Custom".
	''' </summary>
	Public Sub LoadCombos()
		
		Dim strMVList As String
		Dim myRecordSet As ADODB.Recordset
		
		strMVList = "SELECT mv.Approach FROM MVDefaults md, MVDefDetails mv, Measure m WHERE md.MeasureTypeID=m.MeasureTypeID"
		strMVList = strMVList & " AND md.CalcMethodID=m.CalcMethodID AND md.SectionID=1"
		strMVList = strMVList & " AND md.DetailID=mv.ID AND m.ID=" & CStr(iCurMeasureID)
		
		' The measure ID is concatenated as a number, so no quoting is needed.
		myRecordSet = WorkingDatabase.Execute(strMVList)
		cmbLoadVerifApp.Items.Clear()
		Do Until myRecordSet.EOF
			cmbLoadVerifApp.Items.Add(Trim(CStr(myRecordSet.Fields.Item("Approach").Value)))
			myRecordSet.MoveNext()
		Loop 
		
		cmbLoadVerifApp.Items.Add("Custom")
		myRecordSet.Close()
		
		strMVList = "SELECT mv.Approach FROM MVDefaults md, MVDefDetails mv, Measure m WHERE md.MeasureTypeID=m.MeasureTypeID"
		strMVList = strMVList & " AND md.CalcMethodID=m.CalcMethodID AND md.SectionID=2"
		strMVList = strMVList & " AND md.DetailID=mv.ID AND m.ID=" & CStr(iCurMeasureID)
		
		myRecordSet = WorkingDatabase.Execute(strMVList)
		cmbHourVerifApp.Items.Clear()
		Do Until myRecordSet.EOF
			cmbHourVerifApp.Items.Add(Trim(CStr(myRecordSet.Fields.Item("Approach").Value)))
			myRecordSet.MoveNext()
		Loop 
		
		cmbHourVerifApp.Items.Add("Custom")
		myRecordSet.Close()
		
	End Sub
	
	Public Sub LoadData()
		
		Dim myRecordSet As ADODB.Recordset
		Dim iMVID As Short
		Dim strTemp As String
		
		myRecordSet = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID =" & CStr(iCurSiteID))
		' A missing site or measure row leaves the label unchanged.
		If Not myRecordSet.EOF Then
            lblSiteName.Text = CStr(myRecordSet.Fields.Item("Name").Value)
		End If
		myRecordSet.Close()
		
		myRecordSet = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID = " & CStr(iCurMeasureID))
		If Not myRecordSet.EOF Then
            lblMeasureName.Text = CStr(myRecordSet.Fields.Item("Name").Value)
		End If
		myRecordSet.Close()
        LoadMnVInfo(iCurMeasureID, CurInfo)
        txtName.Text = CurInfo.ContName
        txtTitle.Text = CurInfo.ContTitle
        txtPhone.Text = CurInfo.ContPhone
        txtLoadVerifNotes.Text = CurInfo.LoadVerifNotes
        txtHourVerifNotes.Text = CurInfo.HourVerifNotes

        ' CurInfo.LoadVerifApp holds an MVDefaults ID. Its DetailID leads to the MVDefDetails row
        ' whose Approach text is selected. When either lookup finds no row, the defaults 9999 and
        ' then "Custom" apply, so "Custom" is selected. Selection fires the combo handler, which
        ' fills the detail box.
        iMVID = LookupIntegerField("DetailID", "MVDefaults", "ID=" & CStr(CurInfo.LoadVerifApp), 9999, Nothing)
        strTemp = LookupStringField("Approach", "MVDefDetails", "ID=" & CStr(iMVID), "Custom", Nothing)
        SelMatchingItem(cmbLoadVerifApp, Trim(strTemp))

        iMVID = LookupIntegerField("DetailID", "MVDefaults", "ID=" & CStr(CurInfo.HourVerifApp), 9999, Nothing)
        strTemp = LookupStringField("Approach", "MVDefDetails", "ID=" & CStr(iMVID), "Custom", Nothing)
        SelMatchingItem(cmbHourVerifApp, Trim(strTemp))

        txtLoadVerifNotes.Text = CurInfo.LoadVerifNotes
        txtHourVerifNotes.Text = CurInfo.HourVerifNotes
    End Sub
	
	Public Sub SaveData()
		
		Dim strTemp As String
		Dim myRecordSet As ADODB.Recordset
		
		' "Custom" (the last index) is stored as 9999. A combo with nothing selected (-1) falls to
		' the query branch and matches on its current Text.
		If cmbLoadVerifApp.SelectedIndex = cmbLoadVerifApp.Items.Count - 1 Then
			CurInfo.LoadVerifApp = 9999
		Else
			strTemp = "SELECT md.ID FROM MVDefaults md, MVDefDetails mdd, Measure m WHERE m.ID=" & CStr(iCurMeasureID)
			strTemp = strTemp & " AND md.MeasureTypeID=m.MeasureTypeID"
			strTemp = strTemp & " AND md.CalcMethodID=m.CalcMethodID"
			strTemp = strTemp & " AND md.SectionID=1"
			strTemp = strTemp & " AND md.DetailID=mdd.ID"
			' The approach text is wrapped in double quotes with embedded quotes doubled, so a
			' value like a"b is sent as "a""b".
			strTemp = strTemp & " AND mdd.Approach=" & Chr(34) & Replace(cmbLoadVerifApp.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
			
			myRecordSet = WorkingDatabase.Execute(strTemp)
			
			If Not myRecordSet.EOF Then
				' The first matching MVDefaults ID is kept. No match is stored as 9999, the same
				' as Custom.
				CurInfo.LoadVerifApp = myRecordSet.Fields.Item(0).Value
			Else
				CurInfo.LoadVerifApp = 9999
			End If
			
			myRecordSet.Close()
		End If
		
		If cmbHourVerifApp.SelectedIndex = cmbHourVerifApp.Items.Count - 1 Then
			CurInfo.HourVerifApp = 9999
		Else
			strTemp = "SELECT md.ID FROM MVDefaults md, MVDefDetails mdd, Measure m WHERE m.ID=" & CStr(iCurMeasureID)
			strTemp = strTemp & " AND md.MeasureTypeID=m.MeasureTypeID"
			strTemp = strTemp & " AND md.CalcMethodID=m.CalcMethodID"
			strTemp = strTemp & " AND md.SectionID=2"
			strTemp = strTemp & " AND md.DetailID=mdd.ID"
			strTemp = strTemp & " AND mdd.Approach=" & Chr(34) & Replace(cmbHourVerifApp.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
			
			myRecordSet = WorkingDatabase.Execute(strTemp)
			
			If Not myRecordSet.EOF Then
				CurInfo.HourVerifApp = myRecordSet.Fields.Item(0).Value
			Else
				CurInfo.HourVerifApp = 9999
			End If
			
			myRecordSet.Close()
		End If
		
        SaveMnVInfo(iCurMeasureID, CurInfo, 1)
		
		' Records for this form and measure whether required fields are still empty.
		If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
            SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
		
	End Sub
	
	''' <summary>
	''' Contact name, phone and title go straight into CurInfo; they are saved by SaveData.
	''' </summary>
	Private Sub txtName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtName.TextChanged
		bModified = True
        CurInfo.ContName = Me.txtName.Text
	End Sub
	
	Private Sub txtPhone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhone.TextChanged
		bModified = True
		CurInfo.ContPhone = txtPhone.Text
	End Sub
	
	Private Sub txtTitle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitle.TextChanged
		bModified = True
		CurInfo.ContTitle = txtTitle.Text
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmMnV1
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates a new default instance when none exists or the old one was disposed. The flag
	''' tells the constructor to register itself, and the setter replaces the shared instance
	''' outright.
	''' </summary>
	Public Shared Property DefInstance() As frmMnV1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMnV1
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMnV1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
End Class
