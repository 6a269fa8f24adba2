Option Strict Off
Option Explicit On
''' <summary>
''' Customer step of the application: the name and first-time-participant flag of each of the
''' project's customers (the Customer rows of the working database), one customer at a time as
''' frmSiteData1 does with the sites. Finish and Back return to the scope page of the submittal.
''' </summary>
Friend Class frmCustomerData1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The shared instance is created lazily by DefInstance, and m_InitializingDefInstance is True
	''' only while that constructor runs.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmCustomerData1
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' 1-based number of the customer now shown, used as an index into iCustIDs. It stays 0 until a
	''' customer is selected, and SaveCustomerData does nothing while it is 0.
	''' </summary>
	Private iCustNum As Short
	''' <summary>
	''' Filled from index 1 upward so the index equals the customer number; slot 0 is never written.
	''' </summary>
	Private iCustIDs(50) As Short
	Private iProjNumCustomers As Short

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmCustomerData1
		Get
			' A disposed form is replaced with a new one, so callers never get a closed instance
			' back.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCustomerData1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCustomerData1)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Reads the project's customers; the callers run it before DoFormDisplay.
	''' </summary>
	Public Sub InitCustomerData()
		Dim rs As ADODB.Recordset
		iCustNum = 0
		iProjNumCustomers = 0
		cmbSelCust.Items.Clear()
		' Every Customer row with a positive ID is listed in ID order. Combo item n-1, labelled
		' "Customer n", maps to iCustIDs(n).
		rs = WorkingDatabase.Execute("SELECT ID FROM Customer WHERE ID > 0 ORDER BY ID")
		Do While Not rs.EOF
			iProjNumCustomers = iProjNumCustomers + 1
			iCustIDs(iProjNumCustomers) = rs.Fields("ID").Value
			cmbSelCust.Items.Add("Customer " & CStr(iProjNumCustomers))
			rs.MoveNext()
		Loop
		rs.Close()
	End Sub

	Public Sub DoFormDisplay(ByRef iCust As Short)
		Me.Visible = True
		Me.Refresh()
		' iCust is 1-based. Setting SelectedIndex raises SelectedIndexChanged, which loads that
		' customer. When iCust exceeds the item count, nothing is selected and no customer loads.
		If cmbSelCust.Items.Count >= iCust Then cmbSelCust.SelectedIndex = iCust - 1
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Call ProcessStepByStep(Me)
		End If
	End Sub

	Private Sub cmbSelCust_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelCust.SelectedIndexChanged
		' Reselecting the current customer or clearing the selection returns early, so fields
		' being edited are not reloaded over.
		If cmbSelCust.SelectedIndex < 0 Or cmbSelCust.SelectedIndex + 1 = iCustNum Then Exit Sub
		' Must run before iCustNum changes, because the save writes to the row at
		' iCustIDs(iCustNum).
		SaveCustomerData()
		iCustNum = cmbSelCust.SelectedIndex + 1
		' Next is enabled only before the last customer. With 3 customers, choosing customer 3
		' disables it.
		SpcNavBar1.NextEnabled = iCustNum < iProjNumCustomers
		Call Utils.SetFormHeader(Me, "Customer Summary Information", "Customer " & CStr(iCustNum) & " of " & CStr(iProjNumCustomers))
		LoadCustomerData()
	End Sub

	Private Sub LoadCustomerData()
		Dim rs As ADODB.Recordset
		bModifiedInit = True
		rs = WorkingDatabase.Execute("SELECT * FROM Customer WHERE ID=" & CStr(iCustIDs(iCustNum)))
		If Not rs.EOF Then
			txtCustName.Text = Trim(SafeCStr(rs.Fields("Name")))
			' Only a stored 1 checks the box; 0, null or any other value leaves it unchecked.
			chkFTParticipant.Checked = (SafeCInt(rs.Fields("FTParticipant")) = 1)
		End If
		rs.Close()
		bModifiedInit = False
	End Sub

	Private Sub SaveCustomerData()
		Dim rs As New ADODB.Recordset
		If iCustNum <= 0 Then Exit Sub
		' A dynamic cursor with pessimistic locking lets the fields be assigned and written back
		' with Update.
		rs.Open("SELECT * FROM Customer WHERE ID=" & CStr(iCustIDs(iCustNum)), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If Not rs.EOF Then
			rs.Fields("Name").Value = NonEmptyString(txtCustName.Text)
			rs.Fields("FTParticipant").Value = IIf(chkFTParticipant.Checked, 1, 0)
			' The scope pages find the customer by the project's sponsor.
			rs.Fields("SponsorID").Value = LookupIntegerField("SponsorID", "Project", "ID > 0", 0, WorkingDatabase)
			rs.Update()
		End If
		rs.Close()
		' Records, by form name and customer ID, whether GetMissingFields found any missing
		' required fields. This runs even when the row was not found.
		Call SetMissingData(Me.Name, iCustIDs(iCustNum), FormType.FORM_CUSTOMER, GetMissingFields(Me) <> "")
	End Sub

	''' <summary>
	''' Saves, leaves the page and lets the scope page of the current submittal go on.
	''' </summary>
	Private Sub ReturnToScope()
		SaveCustomerData()
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
		' Only these submittal levels get a ReturnFromForm call; any other level just goes back a
		' page.
		Select Case iSubmitLevel
			Case SubmittalLevel.SUBMIT_PRELIM, SubmittalLevel.SUBMIT_APP
				frmApplicationScope.DefInstance.ReturnFromForm("frmCustomerData1")
			Case SubmittalLevel.SUBMIT_INSTALL
				frmInstallScope.DefInstance.ReturnFromForm("frmCustomerData1")
			Case SubmittalLevel.SUBMIT_1YEAR
				frmYear1Scope.DefInstance.ReturnFromForm("frmCustomerData1")
		End Select
	End Sub

	Private Sub Input_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustName.TextChanged, chkFTParticipant.CheckedChanged
		bModified = True
	End Sub

	Private Sub frmCustomerData1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub frmCustomerData1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of wParam are masked off before comparing with SC_CLOSE. When
		' HandleQueryUnload returns False, the message is swallowed and the form stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back saves and returns like Finish, but skips the required-field check.
		ReturnToScope()
	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveCustomerData()
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveCustomerData()
		' The customer is saved first so the working database already holds the edits when
		' CopyFromWorkingDB runs.
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Moving the combo raises SelectedIndexChanged, which saves and then loads the next
		' customer. Next is disabled on the last one, so the index stays within the list.
		cmbSelCust.SelectedIndex = cmbSelCust.SelectedIndex + 1
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' A failed required-field check keeps the user on this page with nothing saved.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		ReturnToScope()
	End Sub
End Class
