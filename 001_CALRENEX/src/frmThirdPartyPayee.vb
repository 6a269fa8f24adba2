' Edits the third-party payee record of the current project, found through the PayeeID column of
' the Project table, as one page in a form-stack navigation flow. Load reads the project's ID and
' PayeeID from the working database and fills the controls through LoadPayeeData. The Back, Home,
' Finish and Save buttons write the controls back through SavePayeeData before they act. The
' change handlers set the shared bModified flag. CheckRequiredData lets other code fill the
' controls for any project and collect its missing fields without showing the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Friend Class frmThirdPartyPayee
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The shared instance that DefInstance hands out. The constructor stores itself here only
	''' while DefInstance is creating it, or when this form is the entry point's declaring type.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmThirdPartyPayee
	''' <summary>
	''' True only while the DefInstance getter runs New, so that the constructor knows to register
	''' itself as the default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	Dim iProjID As Short
	''' <summary>
	''' Key of the ThirdPartyPayee row that LoadPayeeData reads and SavePayeeData writes. It stays 0
	''' if no Project row has ever been read.
	''' </summary>
	Dim iPayeeID As Short
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' If there is no entry point, reading DeclaringType throws. The empty Catch
					' then leaves the form unregistered.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As frmThirdPartyPayee
		Get
			' A closed form is disposed, so it is rebuilt here and callers always get a live
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmThirdPartyPayee()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmThirdPartyPayee)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Every change handler below only raises the shared bModified flag. Loading the controls in
	''' LoadPayeeData fires them too.
	''' </summary>
	Private Sub cmbState_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbState.SelectedIndexChanged
		bModified = True
	End Sub
	
	''' <summary>
	''' Back saves without calling CheckRequired, unlike Finish, so incomplete data is still written
	''' before leaving.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		SavePayeeData()
		
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
		
        ' The preliminary and application levels both return to the application scope form. Any
        ' other level only pops the form stack.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                frmApplicationScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
            Case SubmittalLevel.SUBMIT_APP
                frmApplicationScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
            Case SubmittalLevel.SUBMIT_INSTALL
                frmInstallScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
            Case SubmittalLevel.SUBMIT_1YEAR
                frmYear1Scope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
        End Select
		
	End Sub

	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
	    SavePayeeData()
	    Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		' When CheckRequired fails, Finish stops here: nothing is saved and the form stays open.
		If CheckRequired(Me) = False Then
			Exit Sub
		End If
		
		SavePayeeData()
		
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                frmApplicationScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
            Case SubmittalLevel.SUBMIT_APP
                frmApplicationScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
            Case SubmittalLevel.SUBMIT_INSTALL
                frmInstallScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
            Case SubmittalLevel.SUBMIT_1YEAR
                frmYear1Scope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
        End Select
		
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SavePayeeData()
        ' The payee row must be written to the working database before CopyFromWorkingDB runs, or
        ' the copy would miss these edits.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub

	Private Sub frmThirdPartyPayee_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False)
	End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

	Private Sub frmThirdPartyPayee_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rsProj As Recordset

        ' bModifiedInit stays True from here until the end of loading, so it brackets all the
        ' control fills below.
        bModifiedInit = True

        ' The state list must be filled before LoadPayeeData, so that SelMatchingItem can find the
        ' stored state among the items.
        Utils.LoadStateList(Me.cmbState)
		
        Utils.SetFormHeader(Me, "Third Party Payee Summary Information", "")

        txtProjName.Text = lblProjName.Text

        rsProj = WorkingDatabase.Execute("SELECT * FROM Project")
        ' Only the first Project row is used. With no rows, iProjID and iPayeeID keep their
        ' previous values.
        If DatabaseFuncs.CountRecords(rsProj) > 0 Then
            iProjID = rsProj.Fields("ID").Value
            iPayeeID = rsProj.Fields("PayeeID").Value
        End If
        rsProj.Close()

        RearrangeInputFields()
        LoadPayeeData()

        Utils.PositionForm(Me, False)
        bModifiedInit = False

        FormStack.SetToolTips(Me)
        Utils2.SetFormColors(Me)
	End Sub
	
	Private Sub RearrangeInputFields()
        ' BeginInit followed straight by EndInit makes ScaleLayout1 run its end-of-initialisation
        ' step again on the current controls.
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
	
	''' <summary>
	''' The low four bits of a WM_SYSCOMMAND wParam are used by Windows, so they are masked off with
	''' &amp;HFFF0 before comparing against SC_CLOSE.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As Message)

        ' This catches a close from the title bar or system menu. When HandleQueryUnload returns
        ' False, the message is dropped and the window stays open.
        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
            If HandleQueryUnload(Me) = False Then
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)

	End Sub
	
	''' <summary>
	''' Shows the form with Next and Back disabled on the navigation bar. In step mode it walks the
	''' inputs one by one, then offers to leave. Answering No saves and returns exactly as the Back
	''' button does.
	''' </summary>
	Public Sub DoFormDisplay()
        Me.SpcNavBar1.NextEnabled = False
        Me.SpcNavBar1.BackEnabled = False
        Me.Visible = True
        Me.Refresh()
        If iEntryMode = DataEntryMode.MODE_STEP Then
            InputBoxFuncs.ProcessStepByStep(Me)
            Dim answer As Short
            answer = MsgBox("Would you like to continue working on this page?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
            If answer = MsgBoxResult.No Then
                SavePayeeData()

                Utils.SavePosition(Me, False)
                FormStack.GotoPrevPage(Me)
                Select Case iSubmitLevel
                    Case SubmittalLevel.SUBMIT_PRELIM
                        frmApplicationScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
                    Case SubmittalLevel.SUBMIT_APP
                        frmApplicationScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
                    Case SubmittalLevel.SUBMIT_INSTALL
                        frmInstallScope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
                    Case SubmittalLevel.SUBMIT_1YEAR
                        frmYear1Scope.DefInstance.ReturnFromForm("frmThirdPartyPayee")
                End Select
            End If
        End If
	End Sub
	
	
	''' <summary>
	''' Returns the text from Utils.GetMissingFields for the payee of iProjectID. SavePayeeData
	''' treats a non-empty result as missing data. This call overwrites iProjID and iPayeeID on this
	''' instance, so a later save from the same instance goes to that project's payee.
	''' </summary>
	Public Function CheckRequiredData(ByRef iProjectID As Short) As String
		Dim frmTitle As String
		
		' get window title in case we need it for an error message
		frmTitle = lblFormTitle.Text
		
		' The payee row is chosen by the PayeeID of the given project. This fills the controls so GetMissingFields
		' can inspect them without the form being shown.
		iProjID = iProjectID
		iPayeeID = DatabaseFuncs.ProjectID2PayeeID(iProjID)
		LoadPayeeData()
		
		CheckRequiredData = Utils.GetMissingFields(Me)
		
	End Function
	
	''' <summary>
	''' Reads the row whose ID is iPayeeID. Each column passes through Utils.SafeCStr and then Trim
	''' before reaching its control. The state is selected by matching, not assigned as text.
	''' </summary>
	Private Sub LoadPayeeData()
		Dim rsPayee As Recordset
		
		rsPayee = New Recordset
		
		rsPayee = WorkingDatabase.Execute("SELECT * FROM ThirdPartyPayee WHERE ID=" & iPayeeID)
		txtPayeeName.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Name")))
		cmbTaxIDType.Text = Trim(Utils.SafeCStr(rsPayee.Fields("TaxIDType")))
		txtFedTaxID.Text = Trim(Utils.SafeCStr(rsPayee.Fields("TaxID")))
		txtContactName.Text = Trim(Utils.SafeCStr(rsPayee.Fields("ContactName")))
		txtTitle.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Title")))
		txtStreetAddress1.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Address1")))
		txtStreetAddress2.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Address2")))
		txtCity.Text = Trim(Utils.SafeCStr(rsPayee.Fields("City")))
        Utils.SelMatchingItem(cmbState, Trim(Utils.SafeCStr(rsPayee.Fields("State"))))
        txtZip.Text = Trim(Utils.SafeCStr(rsPayee.Fields("ZIP")))
        mskPhone.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Phone")))
        mskFax.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Fax")))
        txtEmail.Text = Trim(Utils.SafeCStr(rsPayee.Fields("Email")))
		
		' TaxStatus and ExemptReason are read only for project years at or above this threshold.
		' For earlier years those controls keep their current contents. SavePayeeData uses the
		' same gate.
		If iProjectYear >= 2005 Then
			cmbTaxStatus.Text = Trim(Utils.SafeCStr(rsPayee.Fields("TaxStatus")))
			txtExemptReason.Text = Trim(Utils.SafeCStr(rsPayee.Fields("ExemptReason")))
		End If
		
		rsPayee.Close()
		
	End Sub
	
	''' <summary>
	''' Opens the payee row with a dynamic cursor and optimistic locking so it can be edited in
	''' place. Every control goes through Utils.NonEmptyString, and then a single Update writes the
	''' row.
	''' </summary>
	Private Sub SavePayeeData()
        Dim rsPayee As New Recordset
		
		rsPayee = New Recordset
		rsPayee.Open("SELECT * FROM ThirdPartyPayee WHERE ID=" & iPayeeID, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
		
        ' Errors raised by Open above still reach the caller. From here on, a failing assignment
        ' is skipped and the lines after it still run.
        On Error Resume Next

        rsPayee.Fields("Name").Value = Utils.NonEmptyString(txtPayeeName.Text)
        rsPayee.Fields("TaxIDType").Value = Utils.NonEmptyString(cmbTaxIDType.Text)
        rsPayee.Fields("TaxID").Value = Utils.NonEmptyString(txtFedTaxID.Text)
        rsPayee.Fields("ContactName").Value = Utils.NonEmptyString(txtContactName.Text)
        rsPayee.Fields("Title").Value = Utils.NonEmptyString(txtTitle.Text)
        rsPayee.Fields("Address1").Value = Utils.NonEmptyString(txtStreetAddress1.Text)
        rsPayee.Fields("Address2").Value = Utils.NonEmptyString(txtStreetAddress2.Text)
        rsPayee.Fields("City").Value = Utils.NonEmptyString(txtCity.Text)
        rsPayee.Fields("State").Value = Utils.NonEmptyString(cmbState.Text)
        rsPayee.Fields("ZIP").Value = Utils.NonEmptyString(txtZip.Text)
        rsPayee.Fields("Phone").Value = Utils.NonEmptyString(mskPhone.Text)
        rsPayee.Fields("Fax").Value = Utils.NonEmptyString(mskFax.Text)
        rsPayee.Fields("Email").Value = Utils.NonEmptyString(txtEmail.Text)
		
		' Below the threshold year the two tax columns are not assigned, so Update leaves whatever
		' they already hold.
		If iProjectYear >= 2005 Then
			rsPayee.Fields("TaxStatus").Value = Utils.NonEmptyString(cmbTaxStatus.Text)
			rsPayee.Fields("ExemptReason").Value = Utils.NonEmptyString(txtExemptReason.Text)
		End If
		
		rsPayee.Update()
		' A field or the Update that failed is reported, so the edits are not taken for saved.
		If Err.Number <> 0 Then MsgBox("The payee could not be saved: " & Err.Description, MsgBoxStyle.Exclamation, "CALRENEX")
		rsPayee.Close()
		' Recorded after every save, whether or not Update succeeded. The flag is keyed by form
		' name, payee ID and FORM_PAYEE, and it is True when GetMissingFields returns any text.
		Call SetMissingData(Me.Name, iPayeeID, FormType.FORM_PAYEE, GetMissingFields(Me) <> "")
		
	End Sub
	
	
	Private Sub mskFax_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mskFax.TextChanged
		bModified = True
	End Sub

	Private Sub mskPhone_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mskPhone.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtProjName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtProjName.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' KeyAscii is forced to 0, so Handled is always set and every keystroke in the project
		' name box is discarded.
		KeyAscii = 0
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtCity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCity.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtPayeeName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPayeeName.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtEmail_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmail.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtFax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		bModified = True
	End Sub
	
	Private Sub txtContactName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtContactName.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtContactPhone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		bModified = True
	End Sub
	
	Private Sub txtFedTaxID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFedTaxID.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtZip_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtZip.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtStreetAddress1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStreetAddress1.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtStreetAddress2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStreetAddress2.TextChanged
		bModified = True
	End Sub
	
    ''' <summary>
    ''' These hold the latest factors passed to ScaleCore and start at 1 until the form is scaled.
    ''' </summary>
    Dim scaleX As Double = 1
    Dim scaleY As Double = 1
	Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)
		MyBase.ScaleCore(x, y)
		scaleX = x
		scaleY = y
	End Sub
	
	Private Sub cmbTaxStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTaxStatus.SelectedIndexChanged
		
		bModified = True
		
		' The exempt reason box is enabled with the normal window colour only for "Exempt".
		' Otherwise it is disabled and greyed, but its text is kept, and SavePayeeData still
		' writes that text.
		If cmbTaxStatus.Text = "Exempt" Then
			txtExemptReason.BackColor = System.Drawing.SystemColors.Window
			txtExemptReason.Enabled = True
		Else
			txtExemptReason.BackColor = System.Drawing.Color.Silver
			txtExemptReason.Enabled = False
		End If
		
	End Sub
	
	Private Sub txtExemptReason_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExemptReason.TextChanged
		bModified = True
	End Sub
	
	Private Sub cmbTaxIDType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTaxIDType.SelectedIndexChanged
		bModified = True
	End Sub
	
	Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
		bModified = True
	End Sub
	
End Class
