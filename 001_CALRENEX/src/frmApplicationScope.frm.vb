' Shows and edits the scope of the current project (sponsor, customer, site and measure counts,
' install date, payback options) and starts submittal generation. Load runs LoadData to read the
' Project row and the related counts into shared globals such as iProjID, iSponID, iNumCust,
' iNumSite and iNumMeas. It then runs RearrangeInputFields, which shows, hides or relabels
' controls by project year, peak-lighting status and incentive program. SaveData runs when the
' user leaves with Finish or Back: it compares the count combos with the loaded counts and adds or
' removes records to match. ReturnFromForm is called when an editor form returns, and in express
' or hybrid entry it chains the editors in a fixed order.
Partial Friend Class frmApplicationScope
	Inherits System.Windows.Forms.Form
	
    Private Sub cmdGenSubmittal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenSubmittal.Click
        Dim dbTest As ADODB.Connection
        Dim Response As MsgBoxResult

        dbTest = New ADODB.Connection

        ' An error skips the remaining steps and jumps to the handler, so the handler always
        ' reaches ExitSub and re-enables the form.
        On Error GoTo SubmitErr

        ' The form stays disabled while savings are recalculated and the project is checked.
        ' DoEvents lets the disabled state repaint before the long work starts.
        Call Utils.Able(Me, False)

        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' A peak-lighting project whose install date is on or after the cutoff only gets the
        ' deadline message. Nothing is recalculated or exported.
        If iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            If dInstallDate >= #1/1/2007# Then
                Call BELRAVELPeakLightingApp.ShowDeadlineMessage()
                GoTo ExitSub
            End If
        End If
        ' Savings are refreshed before CheckAllProjectData, so the check sees current values.
        Call UpdateAllSavings(iProjID)

        Response = CheckAllProjectData(iProjID)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Only a Yes from the project check saves the form and opens the export dialog. The dialog
        ' is modal, so the cleanup below runs after it closes.
        If Response = MsgBoxResult.Yes Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            cmdSave_Click(Me, New System.EventArgs())
            ' Load up the application export form
            frmAppExport.DefInstance.iProjID = iProjID
            frmAppExport.DefInstance.fParentForm = Me
            frmAppExport.DefInstance.ShowDialog()
        End If

ExitSub:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Call Utils.Able(Me, True)
        ' Matches the Load rule that express entry is usable only in step mode, undoing the
        ' general re-enable just above.
        If iEntryMode = DataEntryMode.MODE_PAGE Then
            Me.cmdExpressEntry.Enabled = False
        End If
        Exit Sub
SubmitErr:
        MsgBox("The submittal could not be completed." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "CALRENEX")
        Resume ExitSub
    End Sub

    ''' <summary>
    ''' Finish and Back both run SaveData first, so count changes in the combos are applied before
    ''' the page changes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        Call SaveData()
        Call Utils.SavePosition(Me, False)
        Call FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        Call SaveData()
        Call Utils.SavePosition(Me, False)
        Call FormStack.GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Home saves only the window position. Count changes in the combos are not applied on this
    ''' path.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call Utils.SavePosition(Me, False)
        Call FormStack.GotoMainPage(Me)
    End Sub

    Private Sub frmApplicationScope_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is re-placed each time it regains focus, not only
        ' at load.
        Call Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' This gets raised when the form is minimized...
        Call Utils.SavePosition(Me, False)
    End Sub

    Private Sub frmApplicationScope_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        ' This is the last scope page, so Next stays off.
        SpcNavBar1.NextEnabled = False

        ' Make sure that we are not in the express entry mode
        bExpressEntry = False

        ' The header text is the submittal level name followed by " Scope".
        Utils.SetFormHeader(Me, SubmitLevelName(iSubmitLevel) & " Scope", "")

        ' LoadData must run first: RearrangeInputFields calls bIsValidPeakLighting(iProjID) and
        ' needs iProjID loaded. Loading before the CheckedChanged handler is attached also keeps
        ' the cbUCFinance value set during load from triggering SaveUCFinancing.
        Call LoadData()
        Call RearrangeInputFields()

        ' Initialize opening formats
        Call Utils.PositionForm(Me, False)

        ' The form is shown and pumped before the express-entry state is set and tooltips are
        ' assigned.
        Me.Visible = True
        System.Windows.Forms.Application.DoEvents()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            Me.cmdExpressEntry.Enabled = True
        Else
            Me.cmdExpressEntry.Enabled = False
        End If

        ' Set form tooltips
        Call FormStack.SetToolTips(Me)
    End Sub

    ' Handles the input steps when we enter individual step or page
    Public Sub DoInputSteps()
        ' Step mode runs the editors one after another: name, utility, install date (newer project
        ' years only) and payee. The remaining steps then run through ProcessStepByStep, and the
        ' express entry button is clicked so ReturnFromForm keeps the chain going.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' Step by step entry.
            Call cmdEditProjName_Click(cmdEditProjName, New System.EventArgs())
            Call cmdEditUtility_Click(cmdEditUtility, New System.EventArgs())
            If iProjectYear >= 2005 Then
                Call cmdEditInstallDate_Click(cmdEditInstallDate, New System.EventArgs())
            End If
            Call cmdEditPayee_Click(cmdEditPayee, New System.EventArgs())
            Call ProcessStepByStep(Me)

            Call cmdExpressEntry.PerformClick()	' This will turn on the express entry mode
        ElseIf iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            ' Hybrid mode asks for the install date first. Its value decides whether the sponsor
            ' editor opens or the deadline message ends the sequence.
            Call cmdEditInstallDate_Click(cmdEditInstallDate, New System.EventArgs())

            If dInstallDate < #9/1/2005# Then
                ' Advance to next step automatically
                Call cmdEditSponsor_Click(cmdEditSponsor, New System.EventArgs())
            Else    ' Applies for project install date on or after 9/1/2005
                Call BELRAVELPeakLightingApp.ShowDeadlineMessage()
            End If
        End If
    End Sub

    Private Sub RearrangeInputFields()

        ' BeginInit/EndInit bracket every visibility, text and position change on the scaling
        ' layout component, so they are applied as one batch.
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()

        If iSubmitLevel <> SubmittalLevel.SUBMIT_INSTALL Then
            lblInstallReport.Visible = False
        Else
            lblInstallReport.Visible = True
        End If

        ' The year blocks are cumulative. A project year passes every threshold at or below it,
        ' and later blocks can overwrite text set by earlier ones.
        If iProjectYear >= 2003 Then
            lblProjType.Text = "Service Account/Agreement size"
            cmdEditProjType.Text = "Edit Size"
        Else
            lblProjType.Text = "Project Type"
            cmdEditProjType.Text = "Edit Project Type"
        End If

        If iProjectYear >= 2004 Then
            cmbNumCust.Visible = False
            ' From this year on there is always exactly one customer, so the combo is hidden and
            ' fixed at 1.
            cmbNumCust.Text = 1
            lblCustomer.Width = 200
            lblCustomer.Text = "Customer Company Name"
            lblCustName.Visible = True
        Else
            lblCustomer.Width = 368
            lblCustomer.Text = "Total Number of customers project"
            cmbNumCust.Visible = True
            lblCustName.Visible = False
        End If

        If iProjectYear >= 2005 Then
            cmdEditInstallDate.Visible = True
            lblPaybackCalc.Visible = True
            cbFinancials.Visible = True
            cmbUtilityRate.Visible = True
            lblPaybackDisclaimer.Visible = True

            ' The newest years replace the simple payback prompt with the financial analysis tool,
            ' which adds the discount rate and customer type inputs.
            If iProjectYear >= 2009 Then
                lblPaybackCalc.Text = "Financial Analysis Tool"
                chkDiscountRate.Visible = True
                txtDiscountRate.Visible = True
                pnlCustomerType.Visible = True
                lblCustomerType.Visible = True
            Else
                lblPaybackCalc.Text = "Include Simple Payback Calculation?"
                chkDiscountRate.Visible = False
                txtDiscountRate.Visible = False
                pnlCustomerType.Visible = False
                lblCustomerType.Visible = False
            End If
        Else
            cmdEditInstallDate.Visible = False
            lblPaybackCalc.Visible = False
            cbFinancials.Visible = False
            cmbUtilityRate.Visible = False
            lblPaybackDisclaimer.Visible = False
        End If

        ' Peak-lighting projects show the measure count as a label instead of a combo. The site,
        ' measure and submit rows move up 24 units times scaleY to close the gap left by the
        ' hidden project-type row.
        If bIsValidPeakLighting(iProjID) Then
            lblProjType.Visible = False
            lblProjectType.Visible = False
            lblMeasureNumber.Visible = True
            cmbNumMeasure.Visible = False
            cmdEditProjType.Visible = False
            cmdExpressEntry.Visible = False
            cmdImportMeasure.Visible = False
            lblSponsor.Text = "Project Sponsor-Payee"
            cmdEditSponsor.Text = "Edit Sponsor-Payee"

            ' The offsets are relative to the current Top values, so each call to this routine
            ' moves these controls up again.
            lblSite.Top = lblSite.Top - 24 * scaleY
            cmbNumSite.Top = cmbNumSite.Top - 24 * scaleY
            cmdEditSite.Top = cmdEditSite.Top - 24 * scaleY

            lblNumMeasure.Top = lblNumMeasure.Top - 24 * scaleY
            cmbNumMeasure.Top = cmbNumMeasure.Top - 24 * scaleY
            cmdEditMeasure.Top = cmdEditMeasure.Top - 24 * scaleY
            lblMeasureNumber.Top = cmdEditMeasure.Top

            ' The submit button is placed one row below the measure row.
            cmdGenSubmittal.Top = cmdEditMeasure.Top + 24 * scaleY
        Else
            lblMeasureNumber.Visible = False
            cmbNumMeasure.Visible = True
        End If

        ' This overrides the sponsor-payee wording set in the peak-lighting branch for newer
        ' project years.
        If iProjectYear >= 2006 Then
            lblSponsor.Text = "Project Sponsor"
            cmdEditSponsor.Text = "Edit Sponsor"
        End If

        If iDefaultIncentiveProgram = IncentiveProgram.BELRAVEL_INSTITUTIONAL_UC_CSU Then
            Me.cbUCFinance.Visible = True

            ' Each call attaches another handler, so a second call would make SaveUCFinancing run
            ' twice per change.
            AddHandler Me.cbUCFinance.CheckedChanged, AddressOf SaveUCFinancing
        Else
            Me.cbUCFinance.Visible = False
            Me.lblSEPProject.Visible = False
            Me.txtSEPProject.Visible = False
        End If

        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of wParam in WM_SYSCOMMAND are used by the system, so they are masked
        ' off before comparing with SC_CLOSE.
        Const WM_SYSCOMMAND As Int32 = &H112&
        Const SC_CLOSE As Int32 = &HF060&

        ' Only the title-bar close command is intercepted. Returning without calling the base
        ' WndProc swallows the message, so the form stays open when HandleQueryUnload returns
        ' False.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' User pressed the built in close box
            If Not HandleQueryUnload(Me) Then
                ' Do not let the form close
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' The form's scale factors are recorded so RearrangeInputFields can turn its 24-unit row
    ''' offsets into scaled pixels.
    ''' </summary>
    Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)

        MyBase.ScaleCore(x, y)
        scaleX = x
        scaleY = y

    End Sub

    Public Sub ReturnFromForm(ByRef sFormName As String)

        Dim rsObj As ADODB.Recordset

        ' The sponsor and customer labels are refreshed because the editor that just returned may
        ' have changed them. Ampersands are doubled so the Label shows them literally instead of
        ' treating them as mnemonic prefixes.
        rsObj = WorkingDatabase.Execute("Select Name FROM Sponsor WHERE ID=" & iSponID, , -1)
        If Not rsObj.EOF Then
            lblSponsorName.Text = Replace(Trim(rsObj.Fields("Name").Value), "&", "&&")
        End If
        rsObj.Close()

        ' Unlike the sponsor query above, no EOF check is made here before reading Name.
        rsObj = WorkingDatabase.Execute("Select Name FROM Customer WHERE SponsorID=" & iSponID, , -1)
        lblCustName.Text = Replace(SafeCStr(rsObj.Fields("Name")), "&", "&&")
        rsObj.Close()

        Dim Response As MsgBoxResult
        ' create input box to enter data
        If bExpressEntry Then
            ' Process express one by one
            If sFormName = "frmProjSponsor1" Then
                Response = MsgBox("Would you like to enter/edit customer information?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                If Response = MsgBoxResult.Yes Then
                    cmdEditCustomer_Click(cmdEditCustomer, New System.EventArgs())
                Else
                    ReturnFromForm("frmCustomerData1")
                End If
            ElseIf sFormName = "frmCustomerData1" Then
                Response = MsgBox("Would you like to enter/edit site information?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                If Response = MsgBoxResult.Yes Then
                    cmdEditSite_Click(cmdEditSite, New System.EventArgs())
                Else
                    ReturnFromForm("frmSiteData1")
                End If
            ElseIf sFormName = "frmSiteData1" Then
                Response = MsgBox("Would you like to enter/edit measure information?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                If Response = MsgBoxResult.Yes Then
                    cmdEditMeasure_Click(cmdEditMeasure, New System.EventArgs())
                Else
                    ReturnFromForm("frmMeasureData1")
                End If
            Else
                bExpressEntry = False
            End If
        ElseIf iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            If sFormName = "frmProjSponsor1" Then
                cmdEditCustomer_Click(cmdEditCustomer, New System.EventArgs())
            ElseIf sFormName = "frmCustomerData1" Then
                PromptNumSites()
                cmdEditSite_Click(cmdEditSite, New System.EventArgs())
            ElseIf sFormName = "frmSiteData1" Then
                cmdEditMeasure_Click(cmdEditMeasure, New System.EventArgs())
            ElseIf sFormName = "frmMeasureData1" Then
                EditOccupancySensors()
            ElseIf sFormName = "PeakOccupancySensor" Then
                cmdGenSubmittal_Click(cmdGenSubmittal, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub LoadData()
        Dim rsTemp As ADODB.Recordset
        Dim sqlstr As String
        Dim iUtilType As Integer

        ' bModifiedInit is True while this routine fills the controls and is cleared at its end.
        bModifiedInit = True

        ' Only the first Project row is read, so the working database is expected to hold the
        ' current project as that row.
        rsTemp = WorkingDatabase.Execute("SELECT * FROM Project")

        iProjID = SafeCInt(rsTemp.Fields("ID"))
        sProjName = Trim(rsTemp.Fields("Name").Value)
        iSponID = SafeCInt(rsTemp.Fields("SponsorID"))
        lblProjectName.Text = Replace(sProjName, "&", "&&")
        iProgramType = SafeCInt(rsTemp.Fields("ProgramTypeID"))
        iUtility = ProgramTypeID2UtilityID(iProgramType)
        lblUtility.Text = Replace(UtilityID2FullName(iUtility), "&", "&&")
        iProjType = SafeCInt(rsTemp.Fields("Type"))
        lblProjectType.Text = getProjectTypeToStr()

        Call LoadPayeeList(cmbPayee)
        If iProjectYear >= 2005 Then
            iAppType = SafeCInt(rsTemp.Fields("ApplicationType"))
            lblAnticipatedInstallDate.Text = SafeCStr(rsTemp.Fields("AnticipatedInstallDate"))

            If IsDate(lblAnticipatedInstallDate.Text) Then
                ' A date before the minimum is shown as blank, but dInstallDate keeps the parsed
                ' value, so the deadline checks still use it.
                dInstallDate = lblAnticipatedInstallDate.Text
                If dInstallDate < #1/1/2001# Then
                    lblAnticipatedInstallDate.Text = ""
                End If
            End If

            cbFinancials.Checked = (SafeCInt(rsTemp.Fields("IncludePaybackCalc")) > 0)
            cbFinancials.Visible = True
            ' The stored rate is turned into a combo index as rate*100-13, e.g. 0.15 gives 15-13 =
            ' 2. A result below 0 or past the list end falls back to index 0.
            iUtilType = CInt(SafeCDbl(rsTemp.Fields("UtilityRate")) * 100 - 13)
            If iUtilType < 0 Or cmbUtilityRate.Items.Count <= iUtilType Then iUtilType = 0
            cmbUtilityRate.SelectedIndex = iUtilType
            ' The rate, discount checkbox and discount text follow the payback checkbox, so they
            ' are editable only when financials are included.
            cmbUtilityRate.Enabled = cbFinancials.Checked
            chkDiscountRate.Enabled = cbFinancials.Checked
            txtDiscountRate.Enabled = cbFinancials.Checked

            If iProjectYear >= 2009 Then
                If cbFinancials.Checked Then
                    ' A stored rate of exactly 6.25 is shown as the checked default. Any other
                    ' value unchecks the box and shows the rate in the text box.
                    If SafeCDbl(rsTemp.Fields("DiscountRate")) = 6.25 Then
                        chkDiscountRate.Checked = True
                    Else
                        chkDiscountRate.Checked = False
                        txtDiscountRate.Text = CStr(SafeCDbl(rsTemp.Fields("DiscountRate")))
                    End If
                End If

                Select Case SafeCInt(rsTemp.Fields("CustomerType"))
                    ' A stored type of 0 is shown as index 1 and written back immediately through
                    ' SaveCustomerType, so the default becomes the saved value.
                    Case 0
                        cmbCustomerType.SelectedIndex = 1
                        SaveCustomerType()
                    Case 1
                        cmbCustomerType.SelectedIndex = 1
                    Case 2
                        cmbCustomerType.SelectedIndex = 2
                End Select
                If rsTemp.Fields("SepProject").Value IsNot System.DBNull.Value Then
                    Me.txtSEPProject.Text = CStr(rsTemp.Fields("SepProject").Value)
                Else
                    Me.txtSEPProject.Text = ""
                End If

                ' CBool is applied to the raw field value, with no DBNull check as SepProject has
                ' above.
                Me.cbUCFinance.Checked = CBool(rsTemp.Fields("UCFinancing").Value)
            End If
            cmbPayee.SelectedIndex = SafeCInt(rsTemp.Fields("PayeeTypeID"))
        Else
            iAppType = ApplicationType.NORMAL_SPC
            cbFinancials.Checked = False
            cbFinancials.Visible = False
        End If

        rsTemp.Close()

        rsTemp = WorkingDatabase.Execute("Select Name FROM Sponsor WHERE ID=" & iSponID)
        lblSponsorName.Text = Replace(SafeCStr(rsTemp.Fields("Name")), "&", "&&")
        rsTemp.Close()

        ' The customer, site and measure counts come from the ProjectX link tables joined to their
        ' item tables.
        sqlstr = "SELECT COUNT(c.ID) FROM Customer c, ProjectCustomer pc WHERE pc.CustomerID = c.ID AND pc.ProjectID =" & Format(iProjID)
        rsTemp = WorkingDatabase.Execute(sqlstr)
        iNumCust = rsTemp.Fields(0).Value
        rsTemp.Close()

        rsTemp = WorkingDatabase.Execute("Select Name FROM Customer WHERE SponsorID=" & iSponID)
        lblCustName.Text = Replace(SafeCStr(rsTemp.Fields("Name")), "&", "&&")
        rsTemp.Close()

        sqlstr = "SELECT COUNT(s.ID) FROM Site s, ProjectSite ps WHERE ps.SiteID = s.ID AND ps.ProjectID =" & Format(iProjID)
        rsTemp = WorkingDatabase.Execute(sqlstr)
        iNumSite = rsTemp.Fields(0).Value
        rsTemp.Close()

        sqlstr = "SELECT COUNT(m.ID) FROM Measure m, ProjectMeasure pm WHERE pm.MeasureID = m.ID AND pm.ProjectID =" & Format(iProjID)
        rsTemp = WorkingDatabase.Execute(sqlstr)
        iNumMeas = rsTemp.Fields(0).Value
        rsTemp.Close()

        ' The combos are zero-based, so a count of 3 selects index 2. A count of 0 gives index -1,
        ' which leaves the combo with no selection.
        cmbNumCust.SelectedIndex = iNumCust - 1
        cmbNumSite.SelectedIndex = iNumSite - 1
        cmbNumMeasure.SelectedIndex = iNumMeas - 1
        lblMeasureNumber.Text = iNumMeas

        bModifiedInit = False

    End Sub

    Private Sub SaveData()
        Dim TmpNumCust As Short
        Dim TmpNumSite As Short
        Dim TmpNumMeas As Short
        Dim Response As Boolean
        ' Older project years take the customer count from the combo. Newer ones always use 1,
        ' matching the hidden combo.
        If iProjectYear < 2004 Then
            TmpNumCust = cmbNumCust.SelectedIndex + 1
        Else
            TmpNumCust = 1
        End If
        TmpNumSite = cmbNumSite.SelectedIndex + 1
        ' For peak lighting the measure count follows the site combo, one measure per site.
        If bIsValidPeakLighting(iProjID) Then
            TmpNumMeas = cmbNumSite.SelectedIndex + 1
        Else
            TmpNumMeas = cmbNumMeasure.SelectedIndex + 1
        End If
        Response = False
        ' Only the first differing count is applied, in the order customers, sites, measures. A
        ' site change made alongside a customer change waits for a later save.
        If TmpNumCust <> iNumCust Then
            While TmpNumCust > iNumCust
                CreateNewEmptyCustomer(iProjID)
                iNumCust = iNumCust + 1
            End While
            ' Each removal asks the user which record to delete. A cancel stops the loop and
            ' resets the combo to the count actually kept, e.g. a combo of 2 against 4 customers,
            ' cancelled after one removal, ends at 3.
            While TmpNumCust < iNumCust
                If QueryRemoveCustomer Then
                    iNumCust = iNumCust - 1
                Else
                    TmpNumCust = iNumCust
                    cmbNumCust.SelectedIndex = TmpNumCust - 1
                    Exit While
                End If
            End While
        ElseIf TmpNumSite <> iNumSite Then
            While TmpNumSite > iNumSite
                CreateNewEmptySite(iProjID)
                iNumSite = iNumSite + 1
            End While
            While TmpNumSite < iNumSite
                If QueryRemoveSite Then
                    iNumSite = iNumSite - 1
                    ' A peak-lighting site carries its single measure, so removing a site also
                    ' lowers the measure count.
                    If iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
                        iNumMeas = iNumMeas - 1
                    End If
                Else
                    TmpNumSite = iNumSite
                    cmbNumSite.SelectedIndex = TmpNumSite - 1
                    Exit While
                End If
            End While
        ElseIf TmpNumMeas <> iNumMeas Then
            While TmpNumMeas > iNumMeas
                CreateNewEmptyMeasure(iProjID)
                iNumMeas = iNumMeas + 1
            End While
            While TmpNumMeas < iNumMeas
                If QueryRemoveMeasure Then
                    iNumMeas = iNumMeas - 1
                Else
                    TmpNumMeas = iNumMeas
                    cmbNumMeasure.SelectedIndex = TmpNumMeas - 1
                    Exit While
                End If
            End While
        End If
        If Response Then
            ' Need to back up current database here...
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            CopyFromWorkingDB(Nothing)
            ClearWorkingDB()
            CopyToWorkingDB(sProjName, Nothing)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Function QueryRemoveCustomer() As Boolean

        Dim Response As MsgBoxResult
        Dim UsedID() As Short
        Dim numItems As Short
        Dim rsTemp As ADODB.Recordset
        Dim ItemList() As String
        Dim CustIndex As Short
        Dim sTestItem As String
        ReDim UsedID(50)

        ' Records are ordered by ID, so each list position maps back to the matching ID in UsedID
        ' by index.
        rsTemp = WorkingDatabase.Execute("SELECT c.* FROM Customer c, ProjectCustomer pc WHERE pc.CustomerID = c.ID AND pc.ProjectID =" & Format(iProjID) & " ORDER BY c.ID")

        numItems = 0
        Do Until rsTemp.EOF
            ReDim Preserve ItemList(numItems)

            UsedID(numItems) = rsTemp.Fields("ID").Value
            ' Concatenating with "" turns a Null name into an empty string before trimming. An
            ' empty name is listed as "Unnamed".
            ItemList(numItems) = Trim("" & rsTemp.Fields("Name").Value)
            If Len(ItemList(numItems)) > 0 Then
                ' List entries are numbered from 1 (e.g. "2 - Acme"), so equal names still give
                ' distinct strings for the text match below.
                ItemList(numItems) = numItems + 1 & " - " & ItemList(numItems)
            Else
                ItemList(numItems) = numItems + 1 & " - " & "Unnamed"
            End If
            rsTemp.MoveNext()
            numItems = numItems + 1
        Loop

        ' A return of 1 from GetComboInput is taken as a choice. sTestItem is then matched against
        ' the list text to find the customer ID.
        If GetComboInput("Select the customer you would like to remove:", "", ItemList, Me, "", sTestItem) = 1 Then
            Response = MsgBox("Removing this customer will remove associated sites and measures.  This operation cannot be undone." & vbCrLf & "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "CALRENEX")
            ' The function returns True only when a matching entry is removed. A No, or a choice
            ' that matches no entry, leaves it at the default False, so SaveData stops removing.
            If Response = MsgBoxResult.Yes Then
                For CustIndex = 0 To numItems - 1
                    If sTestItem = ItemList(CustIndex) Then
                        RemoveCustomer(UsedID(CustIndex))
                        QueryRemoveCustomer = True
                        Exit For
                    End If
                Next
            Else
                ' They choose not to delete
            End If
        Else
            ' User canceled...
            QueryRemoveCustomer = False
        End If

    End Function

End Class
