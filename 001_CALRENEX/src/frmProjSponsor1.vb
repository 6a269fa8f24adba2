' Runs a Windows Forms screen that edits one row of the Sponsor table in the working database. On
' load it reads the first Project row to get the project and sponsor IDs, lays out the fields by
' project year, and fills the controls from that sponsor row. The Back, Home, Finish, Save and
' step-by-step exit paths each write the controls back with SaveSponsorData and record whether
' required fields are missing. Back, Finish and step-by-step exit also return control to a scope
' form chosen by the submittal level. Every edit handler sets the shared bModified flag. A shared
' default instance lets other code reach the form without holding a reference.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' The form reads and writes the module-level iSponID and iProjID, so every database call targets
''' whichever sponsor the most recent load or CheckRequiredData selected.
''' </summary>
Friend Class frmProjSponsor1
    Inherits System.Windows.Forms.Form
    '
    ' PURPOSE: This form is used to capture Project Sponsor summary
    '          information, including company name, address, Federal tax
    '          ID, parent company information, contact information and
    '          California business license ID #.
    '
    ' MODULE:  CCT2011.MDB
    '
    ' START:   05/04/2001

    Private Shared m_vb6FormDefInstance As frmProjSponsor1
    ''' <summary>
    ''' Set only while DefInstance is building a new form, so the constructor knows to register that
    ''' new object as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Stays 0 if the Project table has no rows, because the Load handler assigns it only when a
    ''' row is found.
    ''' </summary>
    Private iProjID As Short 'Project ID
    ''' <summary>
    ''' Keys both the SELECT in LoadSponsorData and the update in SaveSponsorData, and is the ID
    ''' passed to SetMissingData.
    ''' </summary>
    Private iSponID As Short 'Sponsor ID

    Public Sub New()
        MyBase.New()
        ' An instance registers itself as the default only when no default exists yet, so later
        ' instances created with New stay independent.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the running assembly has no entry method, and reading
                ' DeclaringType then throws; the empty Catch leaves the default unset in that
                ' case.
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

    Public Shared Property DefInstance() As frmProjSponsor1
        Get
            ' A closed form is disposed, so the getter builds a fresh one rather than handing out
            ' a dead instance; the flag is raised around New so the constructor claims it.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmProjSponsor1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmProjSponsor1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    '------------------------------------------------------------------
    ' PURPOSE: Executed when user changes the selected state.
    '------------------------------------------------------------------
    Private Sub cmbState_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbState.SelectedIndexChanged
        bModified = True
    End Sub


    '------------------------------------------------------------------
    ' PURPOSE: Executed when user clicks on "Cancel" button. Takes user back
    '          to previous screen and depending upon submittal level.
    '------------------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Back saves the edits without running CheckRequired, so incomplete data is kept and only
        ' marked as missing by SaveSponsorData.
        SaveSponsorData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)

        ' Both preliminary and application levels return to the application scope form; any other
        ' level returns to no scope form after the page change.
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                frmApplicationScope.DefInstance.ReturnFromForm("frmProjSponsor1")
            Case SubmittalLevel.SUBMIT_APP
                frmApplicationScope.DefInstance.ReturnFromForm("frmProjSponsor1")
            Case SubmittalLevel.SUBMIT_INSTALL
                frmInstallScope.DefInstance.ReturnFromForm("frmProjSponsor1")
            Case SubmittalLevel.SUBMIT_1YEAR
                frmYear1Scope.DefInstance.ReturnFromForm("frmProjSponsor1")
        End Select
    End Sub
    '------------------------------------------------------------------
    ' PURPOSE: Executed when user clicks on "Help" button. Displays help page.
    ' PARAMETERS:  None
    '------------------------------------------------------------------
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub
    '------------------------------------------------------------------
    ' PURPOSE: Executed when user clicks on "Main Page" button. Takes user
    '          back to main screen.
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveSponsorData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
    End Sub

    '------------------------------------------------------------------
    ' PURPOSE: Executed when user clicks on "OK" button. Takes user back
    '          to previous screen depending on the submittal level.
    '------------------------------------------------------------------
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' When required fields are missing the handler stops here, so nothing is saved and the
        ' form stays open.
        If Not CheckRequired(Me) Then Exit Sub

        SaveSponsorData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                frmApplicationScope.DefInstance.ReturnFromForm("frmProjSponsor1")
            Case SubmittalLevel.SUBMIT_APP
                frmApplicationScope.DefInstance.ReturnFromForm("frmProjSponsor1")
            Case SubmittalLevel.SUBMIT_INSTALL
                frmInstallScope.DefInstance.ReturnFromForm("frmProjSponsor1")
            Case SubmittalLevel.SUBMIT_1YEAR
                frmYear1Scope.DefInstance.ReturnFromForm("frmProjSponsor1")
        End Select
    End Sub
    '------------------------------------------------------------------
    ' PURPOSE: Executed when user clicks on "Save" button.
    '------------------------------------------------------------------
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' SaveSponsorData runs first so the sponsor row in WorkingDatabase already holds the edits
        ' when CopyFromWorkingDB is called.
        SaveSponsorData()

        CopyFromWorkingDB(Nothing)
    End Sub
    Private Sub frmProjSponsor1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Pairs with the Deactivate handler, which stores the position that this call restores
        ' when the form is activated again.
        Utils.PositionForm(Me, False)
    End Sub

	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition(Me, False)
	End Sub

    '------------------------------------------------------------------
    ' PURPOSE: Loads the project sponsor record associated with
    '          the current project.
    '------------------------------------------------------------------
    Private Sub frmProjSponsor1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim rsTemp As ADODB.Recordset

        SetFormColors(Me)

        ' Held True while the controls are filled and reset at the end of Load, bracketing the
        ' text-change events that loading raises.
        bModifiedInit = True
        Utils.LoadStateList(cmbState)

        'Sets the texts of the labels at the header of the screen.
        If iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            Utils.SetFormHeader(Me, "Project Sponsor-Payee Summary Information", "")
        Else
            Utils.SetFormHeader(Me, "Project Sponsor Summary Information", "")
        End If

        ' Copies the project name shown in the header into the name box, which
        ' txtProjName_KeyPress keeps from being typed into.
        txtProjName.Text = lblProjName.Text

        'Opens the project record to get the project and sponsor IDs.
        rsTemp = WorkingDatabase.Execute("SELECT * FROM Project")
        ' Only the first Project row is read; the IDs must be set before RearrangeInputFields,
        ' which passes iProjID to bIsValidPeakLighting, and before LoadSponsorData, which queries
        ' by iSponID.
        If CountRecords(rsTemp) > 0 Then
            iProjID = rsTemp.Fields("ID").Value
            iSponID = rsTemp.Fields("SponsorID").Value
        End If
        rsTemp.Close()

        RearrangeInputFields()
        LoadSponsorData()

        Utils.PositionForm(Me, False)
        bModifiedInit = False

        FormStack.SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Shows or hides year-dependent fields and shifts the corporate parent rows to close gaps,
    ''' inside BeginInit/EndInit on ScaleLayout1 so the layout is applied once at the end.
    ''' </summary>
    Private Sub RearrangeInputFields()

        '--- Moves the CA Business License field
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        ' For years up to 2003 the license row stays and the parent rows sit one row lower; with
        ' scaleY 1.25 the offset is 24 * 1.25 = 30 units below the license controls.
        If iProjectYear < 2004 Then
            lblCABusLisc.Visible = True
            txtCABusLisc.Visible = True
            _lblSponCorpParentName_11.Top = lblCABusLisc.Top + (24 * scaleY)
            txtSponsorCorpParName.Top = txtCABusLisc.Top + (24 * scaleY)
            _Proj_sponsor_data_12.Top = _lblSponCorpParentName_11.Top + (24 * scaleY)
            txtCorpParFedTaxID.Top = txtSponsorCorpParName.Top + (24 * scaleY)
        Else
            lblCABusLisc.Visible = False
            txtCABusLisc.Visible = False
            _lblSponCorpParentName_11.Top = lblCABusLisc.Top
            txtSponsorCorpParName.Top = txtCABusLisc.Top
            _Proj_sponsor_data_12.Top = _lblSponCorpParentName_11.Top + (24 * scaleY)
            txtCorpParFedTaxID.Top = txtSponsorCorpParName.Top + (24 * scaleY)
        End If

        ' Tax status and exempt reason appear only from 2005 on, matching the year test that
        ' LoadSponsorData and SaveSponsorData use for those two columns.
        If iProjectYear < 2005 Then
            lblTaxStatus.Visible = False
            cmbTaxStatus.Visible = False
            lblExemptReason.Visible = False
            txtExemptReason.Visible = False
        End If

        ' For a valid peak-lighting project the four corporate parent controls are hidden, though
        ' their values are still loaded and saved.
        If bIsValidPeakLighting(iProjID) Then
            _lblSponCorpParentName_11.Visible = False
            txtSponsorCorpParName.Visible = False
            _Proj_sponsor_data_12.Visible = False
            txtCorpParFedTaxID.Visible = False
        End If

        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    '------------------------------------------------------------------
    ' PURPOSE: Checks whether the user has clicked the "X" button
    '          on the top right corner of the window.
    '          If user answers yes, it will quit.
    ' PARAMETERS: "m" represents the message from the user.
    '------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' The low four bits of a WM_SYSCOMMAND wParam are masked off before comparing, so &HF062
        ' still matches SC_CLOSE &HF060.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' Returning without calling the base WndProc drops the close command, so the window
            ' stays open when HandleQueryUnload returns False.
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    '------------------------------------------------------------------
    ' PURPOSE: Shows next page. Called from previous screen via FormStack mechanism.
    '------------------------------------------------------------------
    Public Sub DoFormDisplay()

        Dim msg As Short

        ' Next and Back are disabled while the page is shown this way, leaving Home, Finish, Save
        ' and Help as the ways out.
        SpcNavBar1.NextEnabled = False
        SpcNavBar1.BackEnabled = False
        Me.Visible = True
        Me.Refresh()
        If iEntryMode = DataEntryMode.MODE_STEP Then 'User does step-by-step data entry?
            ' In step mode the input prompts run first; answering No then saves and leaves by the
            ' same route as Finish but without the required-field check.
            InputBoxFuncs.ProcessStepByStep(Me)
            msg = MsgBox("Would you like to continue working on this page?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "CALRENEX")
            ' A Yes answer, or random entry mode, simply leaves the form open for editing.
            If msg = MsgBoxResult.No Then
                SaveSponsorData()
                Utils.SavePosition(Me, False)
                FormStack.GotoPrevPage(Me)
                Select Case iSubmitLevel
                    Case SubmittalLevel.SUBMIT_PRELIM
                        frmApplicationScope.DefInstance.ReturnFromForm("frmProjSponsor1")
                    Case SubmittalLevel.SUBMIT_APP
                        frmApplicationScope.DefInstance.ReturnFromForm("frmProjSponsor1")
                    Case SubmittalLevel.SUBMIT_INSTALL
                        frmInstallScope.DefInstance.ReturnFromForm("frmProjSponsor1")
                    Case SubmittalLevel.SUBMIT_1YEAR
                        frmYear1Scope.DefInstance.ReturnFromForm("frmProjSponsor1")
                End Select
            End If
        Else 'User is in random data entry mode.
        End If
    End Sub
    ''' <summary>
    ''' Points the form at the given project's sponsor, loads its data into the controls and returns
    ''' the text from GetMissingFields; iProjID and iSponID keep these new values afterwards, so
    ''' later saves from this instance write to that sponsor.
    ''' </summary>
    Public Function CheckRequiredData(ByRef iProjectID As Short) As String
        'Checks all the data in the form for missing values.

        Dim strFormTitle As String

        strFormTitle = lblFormTitle.Text

        iProjID = iProjectID
        iSponID = ProjectID2SponsorID(iProjID)

        LoadSponsorData()
        CheckRequiredData = Utils.GetMissingFields(Me)
    End Function


    '------------------------------------------------------------------
    ' PURPOSE: Load data in SPONSOR table for current project
    '------------------------------------------------------------------
    Private Sub LoadSponsorData()
        Dim rsTemp As ADODB.Recordset

        rsTemp = WorkingDatabase.Execute("SELECT * FROM Sponsor WHERE ID=" & CStr(iSponID))
        ' Each column passes through SafeCStr and Trim before reaching its control.
        txtSponsorCompName.Text = Trim(SafeCStr(rsTemp.Fields("Name")))
        txtSponsorFedTaxID.Text = Trim(SafeCStr(rsTemp.Fields("TaxID")))
        txtSponsorContName.Text = Trim(SafeCStr(rsTemp.Fields("ContactName")))
        txtStreetAddress1.Text = Trim(SafeCStr(rsTemp.Fields("Address1")))
        txtStreetAddress2.Text = Trim(SafeCStr(rsTemp.Fields("Address2")))
        txtSponsorCity.Text = Trim(SafeCStr(rsTemp.Fields("City")))
        ' The state is set by selecting the matching list entry, which needs LoadStateList to have
        ' filled cmbState first, as the Load handler does.
        Utils.SelMatchingItem(cmbState, Trim(SafeCStr(rsTemp.Fields("State"))))
        txtSponsorZip.Text = Trim(SafeCStr(rsTemp.Fields("ZIP")))
        mskPhone.Text = Trim(SafeCStr(rsTemp.Fields("Phone")))
        mskFax.Text = Trim(SafeCStr(rsTemp.Fields("Fax")))
        txtSponsorContEmail.Text = Trim(SafeCStr(rsTemp.Fields("Email")))
        txtCABusLisc.Text = Trim(SafeCStr(rsTemp.Fields("BusinessLicNum")))
        txtSponsorCorpParName.Text = Trim(SafeCStr(rsTemp.Fields("CorpParentName")))
        txtCorpParFedTaxID.Text = Trim(SafeCStr(rsTemp.Fields("CorpParentTaxID")))
        ' Tax status and exempt reason are read only for 2005 and later projects, when
        ' RearrangeInputFields shows those controls.
        If iProjectYear >= 2005 Then
            cmbTaxStatus.Text = Trim(SafeCStr(rsTemp.Fields("TaxStatus")))
            txtExemptReason.Text = Trim(SafeCStr(rsTemp.Fields("ExemptReason")))
        End If
        rsTemp.Close()
    End Sub
    '------------------------------------------------------------------
    ' PURPOSE: Save data in SPONSOR fields
    '------------------------------------------------------------------
    Private Sub SaveSponsorData()

        Dim rs As New ADODB.Recordset()

        ' A dynamic cursor with pessimistic locking is opened on the single sponsor row; this Open
        ' runs before the error trap, so a failure here is not suppressed.
        rs.Open("SELECT * FROM Sponsor WHERE ID=" & CStr(iSponID), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        ' From here to the end of the procedure any failing step, including Update, Close and the
        ' missing-data calls, is skipped and execution carries on with the next line.
        On Error Resume Next ' For corrupted or missing records
        rs.Fields("Name").Value = Utils.NonEmptyString(txtSponsorCompName.Text)
        rs.Fields("TaxID").Value = Utils.NonEmptyString(txtSponsorFedTaxID.Text)
        rs.Fields("ContactName").Value = Utils.NonEmptyString(txtSponsorContName.Text)
        rs.Fields("Address1").Value = Utils.NonEmptyString(txtStreetAddress1.Text)
        rs.Fields("Address2").Value = Utils.NonEmptyString(txtStreetAddress2.Text)
        rs.Fields("City").Value = Utils.NonEmptyString(txtSponsorCity.Text)
        rs.Fields("State").Value = Utils.NonEmptyString(cmbState.Text)
        rs.Fields("ZIP").Value = Utils.NonEmptyString(txtSponsorZip.Text)
        rs.Fields("Phone").Value = Utils.NonEmptyString(mskPhone.Text)
        rs.Fields("Fax").Value = Utils.NonEmptyString(mskFax.Text)
        rs.Fields("Email").Value = Utils.NonEmptyString(txtSponsorContEmail.Text)
        rs.Fields("BusinessLicNum").Value = Utils.NonEmptyString(txtCABusLisc.Text)
        rs.Fields("CorpParentName").Value = Utils.NonEmptyString(txtSponsorCorpParName.Text)
        rs.Fields("CorpParentTaxID").Value = Utils.NonEmptyString(txtCorpParFedTaxID.Text)
        If iProjectYear >= 2005 Then
            rs.Fields("TaxStatus").Value = Utils.NonEmptyString(cmbTaxStatus.Text)
            rs.Fields("ExemptReason").Value = Utils.NonEmptyString(txtExemptReason.Text)
        End If

        rs.Update()
        rs.Close()

        ' The missing-data flag is stored per sponsor: a non-empty list from GetMissingFields uses
        ' SetMissingData's default, and an empty one passes False.
        If Utils.GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iSponID, FormType.FORM_SPONSOR)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iSponID, FormType.FORM_SPONSOR, False)
        End If
    End Sub

    Private Sub mskFax_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mskFax.TextChanged
        bModified = True
    End Sub

    Private Sub mskPhone_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mskPhone.TextChanged
        bModified = True
    End Sub

    Private Sub txtCABusLisc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCABusLisc.TextChanged
        bModified = True
    End Sub

    Private Sub txtCorpParFedTaxID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCorpParFedTaxID.TextChanged
        bModified = True
    End Sub

    Private Sub txtProjName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtProjName.KeyPress
        ' Every key press is marked handled, so typed characters never reach the project name box.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSponsorCity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorCity.TextChanged
        bModified = True
    End Sub

    Private Sub txtSponsorCompName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorCompName.TextChanged
        bModified = True
    End Sub

    Private Sub txtSponsorContEmail_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorContEmail.TextChanged
        bModified = True
    End Sub

    Private Sub txtSponsorContFax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bModified = True
    End Sub

    Private Sub txtSponsorContName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorContName.TextChanged
        bModified = True
    End Sub

    Private Sub txtSponsorContPhone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bModified = True
    End Sub

    Private Sub txtSponsorCorpParName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorCorpParName.TextChanged
        bModified = True
    End Sub

    Private Sub txtSponsorFedTaxID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorFedTaxID.TextChanged
        bModified = True
    End Sub

    Private Sub txtSponsorZip_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSponsorZip.TextChanged
        bModified = True
    End Sub

    Private Sub txtStreetAddress1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStreetAddress1.TextChanged
        bModified = True
    End Sub

    Private Sub txtStreetAddress2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStreetAddress2.TextChanged
        bModified = True
    End Sub
    ''' <summary>
    ''' Both start at 1 so the 24-unit offsets in RearrangeInputFields are used unscaled until
    ''' ScaleCore runs.
    ''' </summary>
    Dim scaleX As Double = 1
    Dim scaleY As Double = 1
    ''' <summary>
    ''' Records the factors the form is scaled by, which RearrangeInputFields multiplies into its
    ''' row offsets so moved controls keep their spacing on scaled displays.
    ''' </summary>
    Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)
        MyBase.ScaleCore(x, y)
        scaleX = x
        scaleY = y
    End Sub

    Private Sub cmbTaxStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTaxStatus.SelectedIndexChanged
        bModified = True
        ' Only the exact text "Exempt" enables the reason box with the window colour; any other
        ' status greys it to Silver and disables it.
        If cmbTaxStatus.Text = "Exempt" Then
            txtExemptReason.BackColor = System.Drawing.SystemColors.Window
            txtExemptReason.Enabled = True
        Else
            txtExemptReason.BackColor = System.Drawing.Color.Silver
            txtExemptReason.Enabled = False
        End If
    End Sub

    Private Sub txtExemptReason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExemptReason.TextChanged
        bModified = True
    End Sub

End Class
