' Edits one site record at a time from the working database. InitSiteData reads the Project, Site,
' Customer and BuildingTypeCode tables into 1-based arrays and combo boxes. Choosing a site in
' cmbSelSite first saves the site on screen with SaveSiteData, then reads the new one with
' LoadSiteData. iSiteNum and iCustNum are the shared positions in those arrays, with combo index
' equal to array slot minus one, and bLoading blocks nested site switches. The navigation handlers
' save the current site, then hand control through FormStack to the scope form for the submittal
' level, or to frmSiteData2 for meter data.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class frmSiteData1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sponsor ID taken from the first Project row in InitSiteData and passed to frmSiteData2
	''' together with iProjID.
	''' </summary>
	Private iSponID As Short
	''' <summary>
	''' True while a site is being switched to or checked. cmbSelSite_SelectedIndexChanged does no
	''' save or load while it is set, so the SelectedIndex assignment inside LoadSiteData cannot
	''' start a second save/load.
	''' </summary>
	Private bLoading As Boolean
	' *** Local variables ***
	Private iProjID As Short
	''' <summary>
	''' Counts of used slots in the customer and site arrays. Slots 1 to the count hold data and
	''' slot 0 is never filled.
	''' </summary>
	Private iProjNumCustomers As Short
	Private iProjNumSites As Short

	''' <summary>
	''' 1-based slot in iCustIDs of the customer chosen for the current site. It is set from the
	''' customer combo as its SelectedIndex + 1.
	''' </summary>
	Private iCustNum As Short
	''' <summary>
	''' Parallel arrays filled by InitSiteData from Customer in ID order. Slot i is shown as combo
	''' item i - 1.
	''' </summary>
	Private iCustIDs(50) As Short
	Private sCustNames(50) As String

	''' <summary>
	''' 1-based slot of the site on screen. 0 means no site is loaded, and then LoadSiteData and
	''' SaveSiteData return at once.
	''' </summary>
	Private iSiteNum As Short
	Private iSiteIDs(50) As Short
	Private sSiteNames(50) As String

	''' <summary>
	''' Set when, in step mode, the user agrees to enter meter data. DoFormDisplay then skips its
	''' "continue working" question.
	''' </summary>
	Public bDoingExpress As Boolean

    ''' <summary>
    ''' Becomes the default instance when built through DefInstance, or when this form's class holds
    ''' the program entry point. Any exception from the reflection check is swallowed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmSiteData1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form when there is none or the old one was disposed. m_InitializingDefInstance
    ''' tells New to record itself as the default.
    ''' </summary>
    Public Shared Property DefInstance() As frmSiteData1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSiteData1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmSiteData1)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region

    '************************************************************************************************************
    '  Procedure:  InitSiteData()
    '    Input:    none
    '    Output:   none
    '    Purpose:  initializes the form
    '************************************************************************************************************
	Public Sub InitSiteData()
		Dim rs As Recordset
		Dim sString As String
		'now populate the combo boxes and open the database

		GlobalVars.bModifiedInit = True
		'setup the state box
		cmbState.Items.Clear()
		' The state list holds a single entry, and index 0 selects it.
		cmbState.Items.Add("CA")
		cmbState.SelectedIndex = 0

		LoadPropertyTypeBox()

		'Now find the site ID for the selected project
		sString = "SELECT * FROM Project" & " WHERE ID > 0"
		' Only the first Project row with ID > 0 is read. If there is none, iProjID and iSponID
		' keep their earlier values.
		rs = GlobalVars.WorkingDatabase.Execute(sString)
		If CountRecords(rs) > 0 Then
			iProjID = rs.Fields("ID").Value
			iSponID = rs.Fields("SponsorID").Value
		End If
		rs.Close()

		'Now repopulate the site combobox array
		sString = "SELECT * FROM Site" & " WHERE ID > 0" & " ORDER BY ID"
		rs = GlobalVars.WorkingDatabase.Execute(sString)
		' The counter is raised before each store, so the first row lands in slot 1. For example,
		' Site rows with IDs 4, 7 and 9 give iSiteIDs(1..3) = 4, 7, 9 and combo items "1 - …" to
		' "3 - …".
		iProjNumSites = 0
		Do While Not rs.EOF
			iProjNumSites = iProjNumSites + 1
			iSiteIDs(iProjNumSites) = rs.Fields("ID").Value
			sSiteNames(iProjNumSites) = Trim(rs.Fields("Name").Value)
			rs.MoveNext()
		Loop 
		rs.Close()
		' LoadSiteBox builds the list from the arrays just filled, so it must come after the loop.
		LoadSiteBox()

		'Now repopulate the customer combobox array
		sString = "SELECT * FROM Customer" & " WHERE ID > 0" & " ORDER BY ID"
		rs = GlobalVars.WorkingDatabase.Execute(sString)
		iProjNumCustomers = 0
		Do While Not rs.EOF
			iProjNumCustomers = iProjNumCustomers + 1
			iCustIDs(iProjNumCustomers) = rs.Fields("ID").Value
			sCustNames(iProjNumCustomers) = Trim(rs.Fields("Name").Value)
			rs.MoveNext()
		Loop 
		rs.Close()
		LoadCustBox()

		'initialize internal counters
		iSiteNum = 0
		iCustNum = 0
		' Selecting item 0 raises cmbSelCust_SelectedIndexChanged, which sets iCustNum to 1.
		If cmbSelCust.Items.Count > 0 Then
			cmbSelCust.SelectedIndex = 0
		End If
		PositionForm(Me, False)
	End Sub

    '************************************************************************************************************
    '  Procedure:  cmbSelSite_SelectedIndexChanged
    '    Input:    cmbSelSite.ListIndex
    '    Output:   stores form data and loads new form data
    '    Purpose:  Used to change the displayed form data to data for a different site.
    '************************************************************************************************************
	Private Sub cmbSelSite_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSelSite.SelectedIndexChanged
		Dim iNewSiteNum As Short

		' Clearing the list in LoadSiteBox can give an index of -1, and that case is ignored.
		If cmbSelSite.SelectedIndex >= 0 Then
			'make sure that the buttons are the right color or scheme
			iNewSiteNum = cmbSelSite.SelectedIndex + 1
			'disable Back on the first site
			If iNewSiteNum = 1 Then
				SpcNavBar1.BackEnabled = False
			Else
				SpcNavBar1.BackEnabled = True
			End If
			' Next is off on the last site, and always off in MODE_BELRAVEL_HYBRID, where Finish
			' moves to meter entry instead.
			If iNewSiteNum = iProjNumSites Or GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
				SpcNavBar1.NextEnabled = False
			Else
				SpcNavBar1.NextEnabled = True
			End If

			' The old site must be saved while iSiteNum still points at it, because SaveSiteData
			' writes to iSiteIDs(iSiteNum). Example: going from site 2 to site 3 saves site 2,
			' then sets iSiteNum to 3 and loads it.
			If iSiteNum <> iNewSiteNum And Not bLoading Then
				GlobalVars.bModifiedInit = True
				bLoading = True

				SaveSiteData()

				iSiteNum = cmbSelSite.SelectedIndex + 1
				SetFormHeader((Me), "Site Summary Information", "Site " & CStr(iSiteNum) & " of " & CStr(iProjNumSites))
				LoadSiteData()
				GlobalVars.bModifiedInit = False

				' In step mode the user is offered meter data. cmdEditMeter_Click hides this form
				' and shows frmSiteData2, and the DoEvents loop pumps messages until that form is
				' hidden, so this handler returns only after meter entry ends.
				If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
					ProcessStepByStep(Me)
					If MsgBox("Would you like to enter the meter data for this site?", MsgBoxStyle.YesNo, "CALRENEX") = MsgBoxResult.Yes Then
						bDoingExpress = True
						cmdEditMeter_Click(cmdEditMeter, New System.EventArgs())
						System.Windows.Forms.Application.DoEvents()
						Do While frmSiteData2.DefInstance.Visible
							System.Windows.Forms.Application.DoEvents()
						Loop 
					Else
						bDoingExpress = False
					End If
				End If
				' Cleared only after the meter loop, so site switching stays blocked while
				' frmSiteData2 is open.
				bLoading = False
			End If
		End If
	End Sub

    '************************************************************************************************************
    '  Procedure:  cmbSelCust_SelectedIndexChanged
    '    Input:    cmbSelCust.ListIndex
    '    Output:   none
    '    Purpose:  Stores the selected customer for the current site.
    '************************************************************************************************************
	Private Sub cmbSelCust_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSelCust.SelectedIndexChanged
		GlobalVars.bModified = True
		' Combo index 0 maps to array slot 1.
		iCustNum = cmbSelCust.SelectedIndex + 1
	End Sub

	Private Sub cmbState_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbState.SelectedIndexChanged
		GlobalVars.bModified = True
	End Sub

	''' <summary>
	''' Back saves the current site, then returns to the previous page and tells the scope form for
	''' the submittal level. SUBMIT_PRELIM and SUBMIT_APP both go to frmApplicationScope.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveSiteData()
		SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
		Select Case GlobalVars.iSubmitLevel
			Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
				frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
			Case GlobalVars.SubmittalLevel.SUBMIT_APP
				frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
			Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
				frmInstallScope.DefInstance.ReturnFromForm("frmSiteData1")
			Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
				frmYear1Scope.DefInstance.ReturnFromForm("frmSiteData1")
		End Select
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub

	''' <summary>
	''' Home also saves the site and position before FormStack leaves the form.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveSiteData()
		SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Setting the index raises cmbSelSite_SelectedIndexChanged, which does the save and the
		' load.
		cmbSelSite.SelectedIndex = cmbSelSite.SelectedIndex + 1
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' These three checks run only for the Utility.PGE setting. Each failure focuses the field
		' and leaves without saving.
		If GlobalVars.iDefaultUtility = GlobalVars.Utility.PGE Then
			If txtSiteDescrip.Text = "" Then
				MsgBox("Please enter a brief facility description/type of this site before continue!", MsgBoxStyle.OkOnly, _
					   "CALRENEX")
				txtSiteDescrip.Focus()
				Exit Sub
			End If
			If cmbPropertyType.Text = "" Then
				MsgBox("Please select the property type for this site before continue!", MsgBoxStyle.OkOnly, _
					   "CALRENEX")
				cmbPropertyType.Focus()
				Exit Sub
			End If
			' "Other" needs text in txtOtherPropertyType. cmbPropertyType_SelectedIndexChanged
			' enables that box only for this choice.
			If cmbPropertyType.Text = "Other" AndAlso txtOtherPropertyType.Text = "" Then
				MsgBox("Please specify the property type for this site before continue!", MsgBoxStyle.OkOnly, _
					   "CALRENEX")
				txtOtherPropertyType.Focus()
				Exit Sub
			End If
		End If

        ' If CheckRequired reports a problem, Finish stops before anything is saved.
        If Not CheckRequired(Me) Then
            Exit Sub
        End If


        SaveSiteData()
        SavePosition(Me, False)

        ' In hybrid mode Finish opens meter entry for the current site instead of returning to the
        ' scope form.
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
            If (cmbSelSite.SelectedIndex < iProjNumSites) Then
                cmdEditMeter_Click(Me, New System.EventArgs())
            End If
        Else

            FormStack.GotoPrevPage(Me)

            Select Case GlobalVars.iSubmitLevel
                Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                    frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
                Case GlobalVars.SubmittalLevel.SUBMIT_APP
                    frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
                Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
                    frmInstallScope.DefInstance.ReturnFromForm("frmSiteData1")
                Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
                    frmYear1Scope.DefInstance.ReturnFromForm("frmSiteData1")
            End Select
        End If

	End Sub

    '************************************************************************************************************
    '  Procedure:  cmdSave_Click
    '    Input:    none
    '    Output:   none
    '    Purpose:  Stores the current form data in the working database
    '************************************************************************************************************
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' After the write and the copy, the site is read back so the controls show what is stored.
        SaveSiteData()
        CopyFromWorkingDB(Nothing)
        LoadSiteData()

	End Sub

	Private Sub cmdEditMeter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditMeter.Click
		SaveSiteData()
		SavePosition(Me, False)
		' The form is pushed onto FormStack and hidden before frmSiteData2 is shown. The step-mode
		' DoEvents loop waits on that hidden meter form.
		FormStack.PushForm(Me)
		Me.Visible = False
		' The meter form gets database IDs (project, sponsor, customer, site) plus the 1-based
		' site position and the site count.
		frmSiteData2.DefInstance.DoFormDisplay(iProjID, iSponID, iCustIDs(iCustNum), iSiteIDs(iSiteNum), iSiteNum, _
											   iProjNumSites)
    End Sub

	Private Sub frmSiteData1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Colours and position are reapplied each time the form is activated.
		SetFormColors((Me))
		PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
		SavePosition(Me, False)
	End Sub


	Private Sub frmSiteData1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		PositionForm(Me, False)


		lblSiteDescrip.Text = "Facility Description/Type"
		lblPropertyType.Visible = True
		cmbPropertyType.Visible = True

		FormStack.SetToolTips(Me)

		' Hybrid mode has no Next and no meter button on this form. Finish and DoFormDisplay drive
		' the site sequence instead.
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
			SpcNavBar1.NextEnabled = False
			cmdEditMeter.Visible = False
		End If
    End Sub

    ''' <summary>
    ''' Catches the window close command. WM_SYSCOMMAND with the low four bits of wParam masked
    ''' equals SC_CLOSE. The message is dropped, keeping the form open, when HandleQueryUnload
    ''' returns False.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub


    '************************************************************************************************************
    '  Function:  DoFormDisplay
    '    Input:   iSite = the number of the site to display
    '    Output:  none
    '    Purpose: This function causes the form to load and display its data.
    '************************************************************************************************************
	Public Sub DoFormDisplay(ByRef iSite As Short)
		Dim Response As Short

		' iSite is 1-based. For example, iSite = 2 with 3 items selects index 1.
		Me.Visible = True
		Me.Refresh()
		If cmbSelSite.Items.Count >= iSite Then
			cmbSelSite.SelectedIndex = iSite - 1
			' The handler is called directly because assigning the same index raises no event, and
			' the nav buttons still need setting.
			cmbSelSite_SelectedIndexChanged(Me, New System.EventArgs())
		Else
			' A site number past the list ends hybrid-mode stepping: the form saves and returns to
			' the scope form.
			If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
				SaveSiteData()
				SavePosition(Me, False)
				FormStack.GotoPrevPage(Me)
				Select Case GlobalVars.iSubmitLevel
					Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
						frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
					Case GlobalVars.SubmittalLevel.SUBMIT_APP
						frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
					Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
						frmInstallScope.DefInstance.ReturnFromForm("frmSiteData1")
					Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
						frmYear1Scope.DefInstance.ReturnFromForm("frmSiteData1")
				End Select
			End If
		End If

		' In step mode, unless the user went to meter entry, the user is asked whether to stay.
		' "No" shows the next site by recursion, or on the last site (for example iSite 3 of 3)
		' saves and returns to the scope form.
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP And iSite > 0 And Not bDoingExpress And Me.Visible Then
			Response = MsgBox("Would you like to continue working on this site?", _
							  MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX")
			If Response = MsgBoxResult.No Then
				If iSite < cmbSelSite.Items.Count Then
					SaveSiteData()
					DoFormDisplay(iSite + 1)
				Else
					SaveSiteData()
					SavePosition(Me, False)
					FormStack.GotoPrevPage(Me)
					Select Case GlobalVars.iSubmitLevel
						Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
							frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
						Case GlobalVars.SubmittalLevel.SUBMIT_APP
							frmApplicationScope.DefInstance.ReturnFromForm("frmSiteData1")
						Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
							frmInstallScope.DefInstance.ReturnFromForm("frmSiteData1")
						Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
							frmYear1Scope.DefInstance.ReturnFromForm("frmSiteData1")
					End Select
				End If
			End If
		End If
	End Sub

    '************************************************************************************************************
    '  Procedure:  CheckRequiredData
    '    Input:   iSiteIndex = the current site ID
    '    Output:  returns a string listing the missing required data
    '    Purpose: This proc loads the form data for the selected site, and then checks to
    '             make sure that all of the required fields for that data have been completed.
    '************************************************************************************************************
	Public Function CheckRequiredData(ByRef iSiteIndex As Short) As String
		Dim sMissingFields As String
		Dim sFormTitle As String

		sFormTitle = Me.lblFormTitle.Text

		'if the customer site has changed then save the old data
		'and load the new data
		bLoading = True
		iSiteNum = iSiteIndex
		' The controls and iSiteNum stay on the checked site after the function returns.
		LoadSiteData()

		sMissingFields = GetMissingFields(Me)
		bLoading = False

		CheckRequiredData = sMissingFields
	End Function

    '************************************************************************************************************
    '  Procedure:  CustID2CustNum
    '    Input:   iCustID = the current customer ID #
    '    Output:  returns an integer containing the customer index in the combobox
    '    Purpose: This function takes a known customer ID # and locates the associated combobox
    '             index
    '************************************************************************************************************
	Private Function CustID2CustNum(ByRef iCustID As Short) As Short
		Dim iSiteIndex As Short
		Dim i As Short

		' Linear search of slots 1 to iProjNumCustomers, returning 0 when the ID is absent.
		' Example: IDs {5, 8} and iCustID 8 give 2.
		iSiteIndex = 0
		For i = 1 To iProjNumCustomers
			If iCustID = iCustIDs(i) Then
				iSiteIndex = i
				Exit For
			End If
		Next i
		CustID2CustNum = iSiteIndex

	End Function

    '************************************************************************************************************
    '  Procedure:  LoadSiteData()
    '    Input:    none
    '    Output:   none
    '    Purpose:  Loads data from the database into the current form
    '************************************************************************************************************
	Private Sub LoadSiteData()
		Dim rs As Recordset
		Dim sString As String
		Dim iCustID As Short

		If iSiteNum <= 0 Then Exit Sub
		On Error GoTo LoadSiteData_ERR

		'add the items to the site combo box
		LoadSiteBox()
		' This raises the site handler, but iSiteNum already matches, so no save or load follows.
		cmbSelSite.SelectedIndex = iSiteNum - 1

		'select the site from the database
		sString = "SELECT * FROM Site WHERE ID=" & CStr(iSiteIDs(iSiteNum))
		rs = GlobalVars.WorkingDatabase.Execute(sString)
		' A null CustomerID, or one not found in the array, falls back to customer slot 1 below.
		If IsDBNull(rs.Fields("CustomerID").Value) Then
			iCustID = 0
			iCustNum = 0
		Else
			iCustID = rs.Fields("CustomerID").Value
			iCustNum = CustID2CustNum(iCustID)
		End If

		' If there is no customer id then select the first customer
		If iCustNum = 0 Then
			iCustNum = 1
			iCustID = iCustIDs(iCustNum)
		End If
		' If the index changes, cmbSelCust_SelectedIndexChanged runs and sets iCustNum again.
		cmbSelCust.SelectedIndex = iCustNum - 1

		txtSiteName.Text = Trim(SafeCStr(rs.Fields("Name")))
		txtStreetAddress1.Text = Trim(SafeCStr(rs.Fields("Address1")))
		txtStreetAddress2.Text = Trim(SafeCStr(rs.Fields("Address2")))
		txtSiteCity.Text = Trim(SafeCStr(rs.Fields("City")))
		SelMatchingItem(Me.cmbState, Trim(SafeCStr(rs.Fields("State"))))
		txtSiteZip.Text = Trim(SafeCStr(rs.Fields("Zip")))
		txtSiteContactName.Text = Trim(SafeCStr(rs.Fields("ContactName")))
		mskPhone.Text = Trim(SafeCStr(rs.Fields("ContactPhone")))
		txtEMail.Text = Trim(SafeCStr(rs.Fields("Email")))
		txtSiteDescrip.Text = Trim(SafeCStr(rs.Fields("Description")))
        SelMatchingItem(Me.cmbPropertyType, Trim(SafeCStr(rs.Fields("PropertyType"))))
		txtOtherPropertyType.Text = Trim(SafeCStr(rs.Fields("OtherPropertyType")))
		' Null or zero numbers show as blank text. SaveSiteData writes 0 for blank text, so blank
		' and 0 load the same way. Example: FacilityArea 0 shows as "".
		If Not IsDBNull(rs.Fields("FacilityArea").Value) AndAlso rs.Fields("FacilityArea").Value > 0 Then
			txtBldgArea.Text = SafeCStr(rs.Fields("FacilityArea"))
		Else
			txtBldgArea.Text = ""
		End If
		If Not IsDBNull(rs.Fields("FacilityAge").Value) AndAlso rs.Fields("FacilityAge").Value > 0 Then
			txtBldgAge.Text = SafeCStr(rs.Fields("FacilityAge"))
		Else
			txtBldgAge.Text = ""
		End If
		If Not IsDBNull(rs.Fields("NumFloors").Value) AndAlso rs.Fields("NumFloors").Value > 0 Then
			txtNoFloors.Text = SafeCStr(rs.Fields("NumFloors"))
		Else
			txtNoFloors.Text = ""
		End If
		rs.Close()

		Exit Sub
' Any load error closes the recordset and shows a message; the fields may be left partly filled.
LoadSiteData_ERR:
		If Not rs Is Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then
			rs.Close()
		End If
		MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", _
			   MsgBoxStyle.Critical, "CALRENEX")
	End Sub

    '************************************************************************************************************
    '  Procedure:  SaveSiteData()
    '    Input:    iSiteNum = current site index
    '    Output:   none
    '    Purpose:  Saves the current form data in the database
    '************************************************************************************************************
	Private Sub SaveSiteData()
		Dim rs As Recordset

		If iSiteNum <= 0 Then Exit Sub
		' The name is cached so the next LoadSiteBox lists the edited site name.
		sSiteNames(iSiteNum) = Trim(txtSiteName.Text)

		'select the site from the database
		rs = New Recordset
		' A dynamic cursor with pessimistic locking lets the fields below be assigned and written
		' back by Update.
		rs.Open("SELECT * FROM Site" & " WHERE ID=" & CStr(iSiteIDs(iSiteNum)), GlobalVars.WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

		'save the site data
		On Error GoTo SaveSiteData_ERR
		rs.Fields("Name").Value = NonEmptyString(txtSiteName.Text)
		' The customer is stored by its database ID, looked up from the current iCustNum.
		rs.Fields("CustomerID").Value = iCustIDs(iCustNum)
		rs.Fields("Address1").Value = NonEmptyString(txtStreetAddress1.Text)
		rs.Fields("Address2").Value = NonEmptyString(txtStreetAddress2.Text)
		rs.Fields("City").Value = NonEmptyString(txtSiteCity.Text)
		rs.Fields("State").Value = NonEmptyString(cmbState.Text)
		rs.Fields("ZIP").Value = NonEmptyString(txtSiteZip.Text)
		rs.Fields("ContactName").Value = NonEmptyString(txtSiteContactName.Text)
		rs.Fields("ContactPhone").Value = NonEmptyString(mskPhone.Text)
		rs.Fields("Email").Value = NonEmptyString(txtEMail.Text)
		rs.Fields("Description").Value = NonEmptyString(txtSiteDescrip.Text)
		rs.Fields("PropertyType").Value = NonEmptyString(cmbPropertyType.Text)
		rs.Fields("OtherPropertyType").Value = NonEmptyString(txtOtherPropertyType.Text)

		' Blank text is stored as 0, which LoadSiteData shows as blank again.
		If Len(Trim(txtBldgArea.Text)) > 0 Then
			rs.Fields("FacilityArea").Value = SafeCDbl(txtBldgArea.Text)
		Else
			rs.Fields("FacilityArea").Value = 0
		End If

		If Len(Trim(txtBldgAge.Text)) > 0 Then
			rs.Fields("FacilityAge").Value = SafeCInt(txtBldgAge.Text)
		Else
			rs.Fields("FacilityAge").Value = 0
		End If

		If Len(Trim(txtNoFloors.Text)) > 0 Then
			rs.Fields("NumFloors").Value = SafeCInt(txtNoFloors.Text)
		Else
			rs.Fields("NumFloors").Value = 0
		End If

		rs.Update()
		rs.Close()

		' After the write, records whether this site still lacks required fields, keyed by form
		' name, site ID and FORM_SITE.
		If GetMissingFields(Me) <> "" Then
			SetMissingData(Me.Name, iSiteIDs(iSiteNum), GlobalVars.FormType.FORM_SITE, True)
		Else
			SetMissingData(Me.Name, iSiteIDs(iSiteNum), GlobalVars.FormType.FORM_SITE, False)
		End If

		Exit Sub
SaveSiteData_ERR:
		' A pending edit is cancelled, so none of the field values are written, before the
		' recordset is closed and the user is told.
		If rs.State = ObjectStateEnum.adStateOpen Then
			If rs.EditMode <> EditModeEnum.adEditNone Then
				rs.CancelUpdate()
			End If
			rs.Close()
		End If
		MsgBox("The site data could not be saved.", MsgBoxStyle.Critical, "CALRENEX")
	End Sub

    Private Sub LoadSiteBox()
        Dim i As Short
        cmbSelSite.Items.Clear()
        ' Items are numbered from 1 in slot order, so item index + 1 is the array slot. An empty
        ' name shows as, for example, "2 - Unnamed".
        For i = 1 To iProjNumSites
            If Len(sSiteNames(i)) > 0 Then
                cmbSelSite.Items.Add(CStr(i) & " - " & sSiteNames(i))
            Else
                cmbSelSite.Items.Add(CStr(i) & " - Unnamed")
            End If
        Next i
    End Sub

    '************************************************************************************************************
    '  Procedure:  LoadCustBox()
    '    Input:    iProjNumCustomers = number of customers in the project
    '    Output:   none
    '    Purpose:  Loads the customer combobox
    '************************************************************************************************************
	Private Sub LoadCustBox()
		Dim i As Short
		cmbSelCust.Items.Clear()
		' Same numbering as LoadSiteBox, so cmbSelCust index + 1 is the iCustIDs slot.
		For i = 1 To iProjNumCustomers
			If Len(sCustNames(i)) > 0 Then
				cmbSelCust.Items.Add(CStr(i) & " - " & sCustNames(i))
			Else
				cmbSelCust.Items.Add(CStr(i) & " - Unnamed")
			End If
		Next i
	End Sub

    Private Sub LoadPropertyTypeBox()
        '*** Load the property type combobox with the building types ***
        Dim rs As Recordset
        Dim sString As String

        ' Building types are listed in the order the query returns them.
        sString = "SELECT BuildingType FROM BuildingTypeCode"
        rs = GlobalVars.WorkingDatabase.Execute(sString)

        cmbPropertyType.Items.Clear()

        Do While Not rs.EOF
            cmbPropertyType.Items.Add(rs.Fields("BuildingType").Value)
            rs.MoveNext()
        Loop

        rs.Close()
    End Sub

	Private Sub mskPhone_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mskPhone.TextChanged
		' This and the other TextChanged handlers set bModified, including when LoadSiteData fills
		' the controls.
		GlobalVars.bModified = True
	End Sub

	Private Sub txtBldgAge_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBldgAge.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtBldgArea_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBldgArea.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtBldgArea_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBldgArea.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The text is passed in parentheses, so only KeyAscii can come back changed. A KeyAscii of
		' 0 after the call is treated as a rejected key and marked handled, so it is not typed.
		TBDoubleOnly((txtBldgArea.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtBldgAge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBldgAge.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Same pattern as txtBldgArea, but with the integer-only check.
		TBIntegerOnly((txtBldgAge.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtNoFloors_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNoFloors.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtNoFloors_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNoFloors.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Same integer-only key filtering as txtBldgAge.
		TBIntegerOnly((txtNoFloors.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtSiteCity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSiteCity.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtSiteContactName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSiteContactName.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtOtherPropertyType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOtherPropertyType.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtSiteDescrip_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSiteDescrip.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtSiteName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSiteName.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtSiteZip_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSiteZip.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtStreetAddress1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStreetAddress1.TextChanged
		GlobalVars.bModified = True
	End Sub

	Private Sub txtStreetAddress2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStreetAddress2.TextChanged
		GlobalVars.bModified = True
	End Sub
    Private Sub txtEMail_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtEMail.TextChanged
        GlobalVars.bModified = True
    End Sub

    Private Sub cmbPropertyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPropertyType.SelectedIndexChanged
        ' Only "Other" enables the free-text box. Any other choice clears it, so older text is not
        ' saved with a different type.
        If cmbPropertyType.Text = "Other" Then
            txtOtherPropertyType.Enabled = True
            txtOtherPropertyType.BackColor = SystemColors.ActiveCaptionText
        Else
            txtOtherPropertyType.Enabled = False
            txtOtherPropertyType.Text = ""
            txtOtherPropertyType.BackColor = SystemColors.GrayText
        End If
    End Sub

End Class
