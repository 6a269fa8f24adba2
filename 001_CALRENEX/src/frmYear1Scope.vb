' Shows one project's name, number and sponsor, pick-lists for how many customers and sites it
' has, and its Year 1 incentive total. From here the user opens the sponsor, customer, site,
' measure and report forms, renames or renumbers the project, and builds a submittal. On load,
' LoadData reads the project from the working database, and CheckToInitYear1Data then loads and
' saves the Year 1 measure and report forms before the incentive label is filled. SaveData treats
' a lowered count in a pick-list as a request to delete customers or sites, one at a time, from
' both the working and final databases. Express entry moves through sponsor, customer, site,
' measure and report steps by way of ReturnFromForm, with state kept in GlobalVars.
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Friend Class frmYear1Scope
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Single shared instance handed out by DefInstance; it is replaced whenever it is Nothing or
    ''' has been disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmYear1Scope
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates the instance lazily, so a caller reaching for the form after it was closed and
    ''' disposed gets a fresh one instead of a dead object. Setting Nothing forces a new instance on
    ''' the next Get.
    ''' </summary>
    Public Shared Property DefInstance() As frmYear1Scope
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmYear1Scope()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmYear1Scope)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	
	Private sProjName As String
	Private sSponName As String
	''' <summary>
	''' Project and sponsor ids come from LoadData; iProjID is used as the key in every project
	''' query and is passed on to the report forms.
	''' </summary>
	Private iProjID As Short
	Private iSponID As Short
	''' <summary>
	''' Customer and site counts as last read from or written to the database; SaveData compares the
	''' pick-list selection against them and lowers them as each removal succeeds.
	''' </summary>
	Private iNumCust As Short
	Private iNumSite As Short
	''' <summary>
	''' Public flag that is True only while cmdGenSubmittal_Click is running.
	''' </summary>
	Public isSubmitting As Boolean
	
	''' <summary>
	''' Held True for the whole of the Load handler.
	''' </summary>
	Private bLoading As Boolean
	
    ''' <summary>
    ''' Finds whether the project already has a ProjectMeasure row, then loads and saves the measure
    ''' form and the report form with a progress picture on screen. Both branches return True. The
    ''' branch with an existing measure also opens that Year1Measure record and runs the loads and
    ''' saves in page mode.
    ''' </summary>
    Private Function CheckToInitYear1Data() As Boolean
        Dim rs As Recordset
        CheckToInitYear1Data = False
        ' -1 marks "no measure found"; it is replaced only by the MeasureID of the first row
        ' returned, and the query has no ordering.
        Dim i As Integer = -1
        rs = New Recordset
        rs.Open("SELECT * FROM ProjectMeasure WHERE ProjectID = " & CStr(iProjID), GlobalVars.WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        If Not rs.EOF Then
            i = rs.Fields("MeasureID").Value
        End If
        rs.Close()
        rs = Nothing
        ' No measures are linked to this project yet.
        If i = -1 Then
            CheckToInitYear1Data = True
            ' The form is shown and messages are pumped before and after picMessage is made
            ' visible, so the picture paints before the long load and save calls hold the UI
            ' thread.
            Call Me.Show()
            System.Windows.Forms.Application.DoEvents()
            picMessage.Visible = True
            System.Windows.Forms.Application.DoEvents()
            frmYear1Measure.DefInstance.LoadData()
            frmYear1Measure.DefInstance.SaveData()
            frmYear1Measure.DefInstance.Close()
            System.Windows.Forms.Application.DoEvents()
            ' The report form gets this project's id before its LoadData runs.
            frmYear1Report.DefInstance.iProjID = iProjID
            frmYear1Report.DefInstance.LoadData()
            frmYear1Report.DefInstance.SaveData()
            frmYear1Report.DefInstance.Close()
            System.Windows.Forms.Application.DoEvents()
            picMessage.Visible = False
        Else
            rs = New Recordset
            ' This record stays open under a pessimistic lock until the whole load and save
            ' sequence below is finished.
            rs.Open("SELECT * FROM Year1Measure WHERE ID = " & CStr(i), GlobalVars.WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            CheckToInitYear1Data = True
            Me.Show()
            System.Windows.Forms.Application.DoEvents()
            picMessage.Visible = True
            System.Windows.Forms.Application.DoEvents()
            ' The entry mode is forced to MODE_PAGE for the load and saves in this branch, and the
            ' caller's mode is restored after the Year 1 report is saved.
            Dim ot As GlobalVars.DataEntryMode = GlobalVars.iEntryMode
            GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_PAGE
            frmYear1Measure.DefInstance.LoadData()
            frmYear1Measure.DefInstance.SaveData()
            frmYear1Measure.DefInstance.Close()
            System.Windows.Forms.Application.DoEvents()
            frmYear1Report.DefInstance.iProjID = iProjID
            frmYear1Report.DefInstance.LoadData()
            frmYear1Report.DefInstance.SaveData()
            frmYear1Report.DefInstance.Close()
            GlobalVars.iEntryMode = ot
            System.Windows.Forms.Application.DoEvents()
            picMessage.Visible = False
            rs.Close()
            rs = Nothing
        End If
	End Function
	
    ''' <summary>
    ''' Reads only the first row of the Project table, so the working database is expected to hold
    ''' the one project being edited. Fills the header labels and the sponsor name, then counts the
    ''' project's customers and sites to build the two pick-lists. GlobalVars.bModifiedInit stays
    ''' True while the controls are filled and is cleared at the end.
    ''' </summary>
    Private Sub LoadData()
        Dim rsProj As Recordset
        Dim i As Short

        GlobalVars.bModifiedInit = True

        rsProj = WorkingDatabase.Execute("SELECT * FROM Project")
        iProjID = SafeCInt(rsProj.Fields("ID"))
        GlobalVars.iProjType = SafeCInt(rsProj.Fields("Type"))
        iSponID = SafeCInt(rsProj.Fields("SponsorID"))
        sProjName = Trim(rsProj.Fields("Name").Value)
        Me.lblProjectName.Text = sProjName
        Me.lblProjectNumber.Text = Trim(rsProj.Fields("ApplicationID").Value)

        rsProj.Close()

        ' Sponsor name is looked up through the SponsorID just read, so the project row has to be
        ' read first.
        rsProj = WorkingDatabase.Execute("Select Name FROM Sponsor WHERE ID=" & CStr(iSponID))
        sSponName = Trim(rsProj.Fields("Name").Value)
        Me.lblSponsorName.Text = sSponName
        rsProj.Close()

        rsProj = WorkingDatabase.Execute("SELECT COUNT(ProjectID) FROM ProjectCustomer WHERE ProjectID=" & CStr(iProjID))
        iNumCust = SafeCInt(rsProj.Fields(0))
        rsProj.Close()
        cmbNumCust.Items.Clear()
        ' Items are "1" to "n", so list index k stands for a count of k+1; for example, 3
        ' customers give "1","2","3" with index 2 selected.
        For i = 1 To iNumCust
            cmbNumCust.Items.Add(VB6.Format(i))
        Next
        rsProj = WorkingDatabase.Execute("SELECT COUNT(ProjectID) FROM ProjectSite WHERE ProjectID=" & CStr(iProjID))
        iNumSite = SafeCInt(rsProj.Fields(0))
        rsProj.Close()
        cmbNumSite.Items.Clear()
        For i = 1 To iNumSite
            cmbNumSite.Items.Add(VB6.Format(i))
        Next

        ' A count of 0 gives SelectedIndex -1, which leaves nothing selected; the edit-customer
        ' and edit-site buttons check for this.
        cmbNumCust.SelectedIndex = iNumCust - 1
        cmbNumSite.SelectedIndex = iNumSite - 1

        Me.Refresh()

        GlobalVars.bModifiedInit = False
    End Sub

    ''' <summary>
    ''' Applies a lowered count in the pick-lists by asking the user which customer or site to
    ''' remove, once for each unit of difference. A raised count removes nothing and leaves iNumCust
    ''' or iNumSite as it was.
    ''' </summary>
    Private Sub SaveData()
        Dim bCancel As Boolean
        Dim iNewCust As Short, iNewSite As Short
        bCancel = False

        ' Index to count: index 1 means 2; no selection (-1) means 0.
        iNewCust = cmbNumCust.SelectedIndex + 1
        iNewSite = cmbNumSite.SelectedIndex + 1

        ' Because of the ElseIf, a changed site count is handled only in a save where the customer
        ' count did not change.
        If iNewCust <> iNumCust Then
            ' Example: 3 stored and "1" selected asks up to twice. Each confirmed removal lowers
            ' iNumCust by one. A refusal resets the list to the current iNumCust and stops the
            ' loop.
            Do While (iNewCust < iNumCust)
                If QueryRemoveCustomer() = True Then
                    iNumCust = iNumCust - 1
                Else
                    iNewCust = iNumCust
                    cmbNumCust.SelectedIndex = iNewCust - 1
                    Exit Do
                End If
            Loop
        ElseIf iNewSite <> iNumSite Then
            Do While (iNewSite < iNumSite)
                If QueryRemoveSite() = True Then
                    iNumSite = iNumSite - 1
                Else
                    iNewSite = iNumSite
                    cmbNumSite.SelectedIndex = iNewSite - 1
                    Exit Do
                End If
            Loop
        End If

        ' The cancel path copies the working database out, clears it and copies sProjName back in,
        ' under a wait cursor.
        If bCancel Then
            Me.Cursor = Cursors.WaitCursor
            Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
            Call DatabaseFuncs.ClearWorkingDB()
            Call DatabaseFuncs.CopyToWorkingDB(sProjName, Nothing)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Runs the express-entry chain. It takes the name of the step just finished and asks about the
    ''' next one: Yes opens that step's form, No calls itself with the next step's name so the
    ''' following question comes at once, and Cancel ends express entry. The order is sponsor,
    ''' customer, site, measure, report. Nothing happens unless GlobalVars.bExpressEntry is set.
    ''' </summary>
    Sub ReturnFromForm(ByRef frmName As String)
        If GlobalVars.bExpressEntry Then
            Select Case frmName
                Case "frmProjSponsor1"
                    Select Case MsgBox("Would you like to edit customer information?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "CALRENEX")
                        Case MsgBoxResult.Yes
                            Call cmdEditCustomer_Click(cmdEditCustomer, New System.EventArgs())
                        Case MsgBoxResult.No
                            Call ReturnFromForm("frmCustomerData1")
                        Case MsgBoxResult.Cancel
                            GlobalVars.bExpressEntry = False
                    End Select

                Case "frmCustomerData1"
                    Select Case MsgBox("Would you like to edit site information?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "CALRENEX")
                        Case MsgBoxResult.Yes
                            Call cmdEditSite_Click(cmdEditSite, New System.EventArgs())
                        Case MsgBoxResult.No
                            Call ReturnFromForm("frmSiteData1")
                        Case MsgBoxResult.Cancel
                            GlobalVars.bExpressEntry = False
                    End Select

                Case "frmSiteData1"
                    Select Case MsgBox("Would you like to edit measure verification information?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "CALRENEX")
                        Case MsgBoxResult.Yes
                            Call cmdMeasure_Click(cmdMeasure, New System.EventArgs())
                        Case MsgBoxResult.No
                            Call ReturnFromForm("frmYear1Measure")
                        Case MsgBoxResult.Cancel
                            GlobalVars.bExpressEntry = False
                    End Select

                Case "frmYear1Measure"
                    Select Case MsgBox("Would you like to view the incentive calculation?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "CALRENEX")
                        Case MsgBoxResult.Yes
                            ' The flag is cleared before the report opens, so viewing the
                            ' calculation ends the chain.
                            GlobalVars.bExpressEntry = False
                            Call cmdCalc_Click(cmdCalc, New System.EventArgs())

                        Case MsgBoxResult.No
                            Call ReturnFromForm("frmYear1Report")
                        Case MsgBoxResult.Cancel
                            GlobalVars.bExpressEntry = False
                    End Select

                ' Last step: refreshes the incentive label the same way the Load handler does and
                ' ends express entry.
                Case "frmYear1Report"
                    ' Projects of year 2001 show the full pre-bonus Year 1 figure, and all others
                    ' show the adjusted total. The format turns 12345.6 into "$12,345.60".
                    If GlobalVars.iProjectYear = 2001 Then
                        lblIncentive.Text = VB6.Format(getY1FullPreBonus(iProjID, True), "$###,###,##0.00")
                    Else
                        lblIncentive.Text = VB6.Format(getAdjustedTotal(iProjID, True, False), "$###,###,##0.00")
                    End If
                    GlobalVars.bExpressEntry = False

                Case Else
                    GlobalVars.bExpressEntry = False

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Lists the project's customers in a combo prompt, asks for confirmation, and maps the chosen
    ''' label back to a customer id for RemoveCustomer. Returns True only when a customer was
    ''' actually removed. Labels carry the row position, so two customers both named "Acme" appear
    ''' as "1 - Acme" and "2 - Acme" and stay apart.
    ''' </summary>
    Private Function QueryRemoveCustomer() As Boolean
        Dim iMsg As Short
        Dim i As Short
        Dim rsTmp As Recordset
        Dim CustList() As Short
        Dim CustNames() As String
        Dim sTmp As String
        Dim sInput As String

        Dim txt As String
        Dim Caption As String

        QueryRemoveCustomer = False
        sTmp = "SELECT c.* FROM Customer c, ProjectCustomer pc WHERE pc.CustomerID = c.ID AND pc.ProjectID =" & VB6.Format(iProjID) & " ORDER BY c.ID"
        rsTmp = WorkingDatabase.Execute(sTmp)
        i = 0
        Do While Not rsTmp.EOF
            i = i + 1
            ' Each row grows both arrays by one; index 0 is never filled, so entries are 1-based
            ' and line up with the numbers in the labels.
            ReDim Preserve CustNames(i)
            ReDim Preserve CustList(i)
            CustList(i) = rsTmp.Fields("ID").Value
            CustNames(i) = Trim(rsTmp.Fields("Name").Value)
            If Len(CustNames(i)) > 0 Then
                CustNames(i) = CStr(i) & " - " & CustNames(i)
            Else
                CustNames(i) = CStr(i) & " - " & "Unnamed"
            End If
            rsTmp.MoveNext()
        Loop

        rsTmp.Close()
        txt = "Select the customer you would like to remove:"
        Caption = ""
        ' Only a return of 1 from the combo prompt goes on; any other value counts as cancel.
        If (InputBoxFuncs.GetComboInput(txt, Caption, CustNames, Me, "", sInput) = 1) Then
            iMsg = MsgBox("Removing this customer will remove associated sites and measures.  THis operation cannot be undone." & vbCrLf & "Do you want to continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "CALRENEX")

            If iMsg = MsgBoxResult.Yes Then
                ' Matches the full label text, number prefix included, to find the id at the same
                ' index.
                For i = 1 To UBound(CustNames)
                    If sInput = CustNames(i) Then
                        Call RemoveCustomer(CustList(i))
                        QueryRemoveCustomer = True
                        Exit For
                    End If
                Next i
            Else
                QueryRemoveCustomer = False
            End If
        Else
            QueryRemoveCustomer = False
        End If


    End Function

    ''' <summary>
    ''' Runs each statement on the working database and then on the final database, so both lose the
    ''' customer together. Link rows go first, the customer's sites are detached by zeroing their
    ''' CustomerID rather than deleted, and the customer row is removed last.
    ''' </summary>
    Private Sub RemoveCustomer(ByRef iCustID As Short)
        Dim sTmp As String

        sTmp = "DELETE FROM ProjectCustomer WHERE CustomerID=" & CStr(iCustID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        sTmp = "UPDATE Site SET CustomerID=0 WHERE CustomerID=" & CStr(iCustID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        sTmp = "DELETE FROM Customer WHERE ID=" & CStr(iCustID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same flow as QueryRemoveCustomer, applied to the project's sites and ending in RemoveSite.
    ''' </summary>
    Private Function QueryRemoveSite() As Boolean
        Dim iMsg As Short
        Dim i As Short
        Dim rsTmp As Recordset
        Dim SiteList() As Short
        Dim SiteNames() As String
        Dim sTmp As String
        Dim sInput As String

        Dim txt As String
        Dim Caption As String

        QueryRemoveSite = False
        sTmp = "SELECT s.* FROM Site s, ProjectSite ps WHERE ps.SiteID = s.ID AND ps.ProjectID =" & VB6.Format(iProjID) & " ORDER BY s.ID"
        rsTmp = WorkingDatabase.Execute(sTmp)
        i = 0
        Do While Not rsTmp.EOF
            i = i + 1
            ReDim Preserve SiteNames(i)
            ReDim Preserve SiteList(i)
            SiteList(i) = rsTmp.Fields("ID").Value
            SiteNames(i) = Trim(rsTmp.Fields("Name").Value)
            If Len(SiteNames(i)) > 0 Then
                SiteNames(i) = CStr(i) & " - " & SiteNames(i)
            Else
                SiteNames(i) = CStr(i) & " - " & "Unnamed"
            End If
            rsTmp.MoveNext()
        Loop

        rsTmp.Close()
        txt = "Select the site you would like to remove:"
        Caption = ""
        If (InputBoxFuncs.GetComboInput(txt, Caption, SiteNames, Me, "", sInput) = 1) Then
            iMsg = MsgBox("Removing this site will remove associated measures.  This operation caqnnot be undone." & vbCrLf & "Do you want to continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "CALRENEX")

            If iMsg = MsgBoxResult.Yes Then
                For i = 1 To UBound(SiteNames)
                    If sInput = SiteNames(i) Then
                        Call RemoveSite(SiteList(i))
                        QueryRemoveSite = True
                        Exit For
                    End If
                Next i
            Else
                QueryRemoveSite = False
            End If
        Else
            QueryRemoveSite = False
        End If

    End Function

    ''' <summary>
    ''' Removes a site from both databases in dependency order: project link, energy use, then
    ''' measures detached by zeroing MeterID and SiteID before the site's meters are deleted, and
    ''' the site row last.
    ''' </summary>
    Private Sub RemoveSite(ByRef iSiteID As Short)
        Dim sTmp As String

        sTmp = "DELETE FROM ProjectSite WHERE SiteID=" & CStr(iSiteID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        sTmp = "DELETE FROM SiteEnergyUse WHERE SiteID=" & CStr(iSiteID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        sTmp = "UPDATE Measure SET MeterID=0, SiteID=0 WHERE SiteID=" & CStr(iSiteID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        sTmp = "DELETE FROM Meter WHERE SiteID=" & CStr(iSiteID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)

        sTmp = "DELETE FROM Site WHERE ID=" & CStr(iSiteID)
        WorkingDatabase.Execute(sTmp)
        FinalDatabase.Execute(sTmp)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Totals saved kW, kWh, therms and incentive over the Year1Measure rows linked to the project
    ''' through ProjectMeasure, then stamps them and today's date onto the Project row in the
    ''' working database.
    ''' </summary>
    Private Sub UpdateSubmittalData(ByRef iProjectID As Short)
        Dim rsTmp As Recordset
        Dim sTmp As String
        Dim sDate As String

        Dim sumIncent As Double, sumKW As Double
        Dim sumKWh As Double, sumTherm As Double

        ' DateString gives the current system date as text in month-day-year form.
        sDate = DateString


        sTmp = "SELECT SUM(m.SavedKW) as SumKW, SUM(m.SavedKWh) as SumKWh, SUM(m.SavedTherm) as SumTherm, SUM(m.Incentive) as SumIncentive"
        sTmp = sTmp & " FROM Year1Measure m, ProjectMeasure pm WHERE pm.ProjectID=" & iProjectID
        sTmp = sTmp & " AND m.ID=pm.MeasureID"


        rsTmp = WorkingDatabase.Execute(sTmp)
        ' The sums are read only when the query returns a row; otherwise they stay at their
        ' default of 0.
        If Not rsTmp.EOF Then
            sumKW = CDbl(rsTmp.Fields("SumKW").Value)
            sumKWh = CDbl(rsTmp.Fields("SumKWh").Value)
            sumTherm = CDbl(rsTmp.Fields("SumTherm").Value)
            sumIncent = CDbl(rsTmp.Fields("SumIncentive").Value)

        End If
        rsTmp.Close()

        sTmp = "SELECT * FROM Project WHERE ID=" & iProjectID

        rsTmp = New Recordset
        ' Opened with an optimistic lock; the changed fields are written by Update only when the
        ' project row exists.
        rsTmp.Open(sTmp, GlobalVars.WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not rsTmp.EOF Then
            rsTmp.Fields("Year1SubmitDate").Value = sDate

            rsTmp.Fields("Year1SavedKW").Value = sumKW
            rsTmp.Fields("Year1SavedKWh").Value = sumKWh
            rsTmp.Fields("Year1SavedTherm").Value = sumTherm

            rsTmp.Fields("Year1Incentive").Value = sumIncent

            rsTmp.Update()

        End If
        rsTmp.Close()
    End Sub

    ''' <summary>
    ''' Saves pending count changes, records this form's position, pushes it with PushForm and
    ''' passes the project id to the report form before showing it and hiding this one.
    ''' </summary>
    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
        Call SaveData()
        Call SavePosition(Me, False)
        Call PushForm(Me)
        frmYear1Report.DefInstance.iProjID = iProjID
        Call System.Windows.Forms.Application.DoEvents()
        Call frmYear1Report.DefInstance.Show()
        Call Me.Hide()
    End Sub

    ''' <summary>
    ''' Back does not call SaveData, so a changed count in the pick-lists is not applied when
    ''' leaving this way.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        Call SavePosition(Me, False)
        Call GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Needs a selected customer count. SaveData runs first so any removals are done before the
    ''' customer form initialises its data; that form is then shown, this one is pushed and hidden,
    ''' and display starts at 1.
    ''' </summary>
    Private Sub cmdEditCustomer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditCustomer.Click
        If cmbNumCust.SelectedIndex > -1 Then
            Call SaveData()
            Call frmCustomerData1.DefInstance.InitCustomerData()
            Call frmCustomerData1.DefInstance.Show()
            Call PushForm(Me)
            Me.Visible = False
            Call frmCustomerData1.DefInstance.DoFormDisplay(1)
        Else
            MsgBox("You must set the number of customers before you can edit customer information.", MsgBoxStyle.Exclamation, "CALRENEX")
            cmbNumCust.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps prompting, by jumping back to ProjNameEntry, until the user cancels or enters a name
    ''' that is not blank, has no illegal characters and is not already used by a project in the
    ''' final database. The accepted name is written to both databases and both name labels, and
    ''' GlobalVars.bModified is set.
    ''' </summary>
    Private Sub cmdEditProjName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditProjName.Click
        Dim iMsg As Short
        Dim sNewName As String
        Dim rsTmp As Recordset
        Dim txt As String
        Dim Caption As String

ProjNameEntry:
        txt = "Enter a new name for the project"
        Caption = ""
        iMsg = GetTextInput(txt, sProjName, Me, Caption, sNewName, 100)
        ' A return of 2 means cancel, and re-entering the current name is treated the same way.
        If (iMsg = 2) Or (sNewName = sProjName) Then
            'cancel option chosen
        ElseIf Len(Trim(sNewName)) = 0 Then
            iMsg = MsgBox("A project name cannot be blank.", MsgBoxStyle.Exclamation, "CALRENEX")

            GoTo ProjNameEntry

        ElseIf bHasIllegalChars(sNewName) Then
            iMsg = MsgBox("A project name cannot contain any of the following characters:" & vbCrLf & vbTab & vbTab & "\ / : * ? """" < > |", MsgBoxStyle.Exclamation, "CALRENEX")

            GoTo ProjNameEntry
        Else
            rsTmp = New Recordset
            ' Single quotes are doubled so the name can sit inside the SQL literal.
            rsTmp.Open("SELECT ID FROM Project WHERE Name='" & Replace(sNewName, "'", "''") & "'", GlobalVars.FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            ' The recordset is closed before jumping back, since the next pass opens a new one.
            If CountRecords(rsTmp) > 0 Then
                rsTmp.Close()
                iMsg = MsgBox("A project named '" & sNewName & "' already exists", MsgBoxStyle.Exclamation, "CALRENEX")
                GoTo ProjNameEntry
            End If
            sProjName = sNewName
            Me.lblProjectName.Text = sNewName

            lblProjName.Text = sNewName

            WorkingDatabase.Execute("UPDATE Project SET Name='" & Replace(sProjName, "'", "''") & "' WHERE ID=" & CStr(iProjID))

            FinalDatabase.Execute("UPDATE Project SET Name='" & Replace(sProjName, "'", "''") & "' WHERE ID=" & CStr(iProjID))

            GlobalVars.bModified = True

            rsTmp.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same prompt loop as the project name, with a 20-character limit and no blank or character
    ''' checks. A blank number is accepted without the duplicate check, because the second condition
    ''' of the And is False for "".
    ''' </summary>
    Private Sub cmdEditProjNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditProjNumber.Click
        Dim iMsg As Short
        Dim sNewNumber As String
        Dim sOldNumber As String
        Dim rsTmp As Recordset
        Dim txt As String
        Dim Caption As String

ProjNameEntry:
        txt = "Enter a new project number"
        sOldNumber = Me.lblProjectNumber.Text
        Caption = ""
        iMsg = GetTextInput(txt, sOldNumber, Me, Caption, sNewNumber, 20)
        If (iMsg = 2) Or (sNewNumber = Me.lblProjectNumber.Text) Then
            'cancel option chosen

        Else
            rsTmp = New Recordset
            rsTmp.Open("SELECT ID FROM Project WHERE ApplicationID='" & Replace(sNewNumber, "'", "''") & "'", GlobalVars.FinalDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            If CountRecords(rsTmp) > 0 And sNewNumber <> "" Then
                rsTmp.Close()
                iMsg = MsgBox("A project number '" & sNewNumber & "' already exists", MsgBoxStyle.Exclamation, "CALRENEX")
                GoTo ProjNameEntry
            End If
            Me.lblProjectNumber.Text = sNewNumber

            WorkingDatabase.Execute("UPDATE Project SET ApplicationID='" & Replace(Me.lblProjectNumber.Text, "'", "''") & "' WHERE ID=" & CStr(iProjID))

            FinalDatabase.Execute("UPDATE Project SET ApplicationID='" & Replace(Me.lblProjectNumber.Text, "'", "''") & "' WHERE ID=" & CStr(iProjID))

            GlobalVars.bModified = True

            rsTmp.Close()

        End If

    End Sub

    ''' <summary>
    ''' Site version of cmdEditCustomer_Click: requires a selected site count and saves before the
    ''' site form initialises.
    ''' </summary>
    Private Sub cmdEditSite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditSite.Click
        If cmbNumSite.SelectedIndex > -1 Then
            Call SaveData()
            Call frmSiteData1.DefInstance.InitSiteData()
            Call frmSiteData1.DefInstance.Show()
            Call PushForm(Me)
            Me.Visible = False
            Call frmSiteData1.DefInstance.DoFormDisplay(1)
        Else
            MsgBox("You must set the number of customer sites before you can edit customer site information.", MsgBoxStyle.Exclamation, "CALRENEX")
            cmbNumSite.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike customers and sites, the sponsor form opens without a guard; it is shown, this form
    ''' is pushed and hidden, then DoFormDisplay runs.
    ''' </summary>
    Private Sub cmdEditSponsor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditSponsor.Click
        Call SaveData()
        Call frmProjSponsor1.DefInstance.Show()
        Call PushForm(Me)
        Me.Visible = False
        Call frmProjSponsor1.DefInstance.DoFormDisplay()
    End Sub

    ''' <summary>
    ''' Starts express entry only in step mode. Yes opens the sponsor form, and No passes
    ''' "frmProjSponsor1" to ReturnFromForm so the chain goes straight to the customer question.
    ''' </summary>
    Private Sub cmdExpressEntry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExpressEntry.Click
        Dim iMsg As Short

        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            GlobalVars.bExpressEntry = True

            iMsg = MsgBox("Would you like to edit the sponsor information?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "CALRENEX")

            If iMsg = MsgBoxResult.Cancel Then
                GlobalVars.bExpressEntry = False
            ElseIf iMsg = MsgBoxResult.Yes Then
                Call cmdEditSponsor_Click(cmdEditSponsor, New System.EventArgs())
            Else
                Call ReturnFromForm("frmProjSponsor1")
            End If

        End If
    End Sub

    ''' <summary>
    ''' The report path is sDocDir, the trimmed project name, "-", the name of iSubmitLevel and
    ''' ".html"; for project "Alpha" and level name L it is sDocDir &amp; "Alpha-L.html".
    ''' </summary>
    Private Sub cmdGenReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenReport.Click
        Dim repName As String
        Dim s(4) As String
        s(0) = sDocDir
        s(1) = Trim(LookupProjectName(iProjID))
        s(2) = "-"
        s(3) = SubmitLevelName(iSubmitLevel)
        s(4) = ".html"
        repName = s(0) & s(1) & s(2) & s(3) & s(4)
        Call ShowSubmittal(Me, repName, iProjID, GlobalVars.ApplicationState.APP_NEW)
    End Sub

    ''' <summary>
    ''' Builds the final submittal. Savings are recalculated, then the project is checked, and only
    ''' a check result of Yes goes on. Fresh measure and report form instances, not DefInstance, are
    ''' loaded and saved. Then the totals are stamped on the project, the save runs, and the export
    ''' dialog opens.
    ''' </summary>
    Private Sub cmdGenSubmittal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenSubmittal.Click
        Dim repName(1) As String
        Dim dbConn As Connection
        Dim fMeasFormy1 As frmYear1Measure, fForm1y1 As frmYear1Report
        Dim iErr As Short

        dbConn = New Connection
        fMeasFormy1 = New frmYear1Measure
        fForm1y1 = New frmYear1Report

        ' An error skips the remaining steps and jumps to the handler, so the Able(Me, True),
        ' cursor reset and isSubmitting reset at the end run even when a step fails.
        On Error GoTo SubmitErr
        Call Able(Me, False)
        System.Windows.Forms.Application.DoEvents()
        isSubmitting = True

        Me.Cursor = Cursors.WaitCursor

        Call UpdateAllSavings(iProjID)

        iErr = CheckAllProjectData(iProjID)

        ' Any result other than Yes falls through to SubmitDone without saving or exporting.
        If iErr <> MsgBoxResult.Yes Then

        Else
            fMeasFormy1.LoadData()
            fMeasFormy1.SaveData()
            fMeasFormy1.Close()

            fForm1y1.iProjID = iProjID
            fForm1y1.LoadData()
            fForm1y1.SaveData()
            fForm1y1.Close()

            Call Me.UpdateSubmittalData(iProjID)
            ' Called after UpdateSubmittalData, so the stamped totals are already in the working
            ' database when CopyFromWorkingDB is called.
            Call Me.cmdSave_Click(Me, New System.EventArgs())

            Me.Cursor = Cursors.Default
            frmAppExport.DefInstance.iProjID = iProjID
            ' The export dialog is modal and gets the project id and this form as parent; the
            ' cleanup below waits until it closes.
            frmAppExport.DefInstance.fParentForm = Me
            frmAppExport.DefInstance.ShowDialog()
        End If
SubmitDone:
        Call Able(Me, True)
        Me.Cursor = Cursors.Default
        ' Both the form's cursor and the current cursor are reset, since the wait cursor was set
        ' earlier in the method.
        System.Windows.Forms.Cursor.Current = Cursors.Default
        isSubmitting = False
        Exit Sub
SubmitErr:
        ' Err.Description is shown, and Resume SubmitDone clears the error and continues at the
        ' cleanup.
        MsgBox("The submittal could not be completed." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "CALRENEX")
        Resume SubmitDone

    End Sub


    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")

    End Sub

    ''' <summary>
    ''' Home saves count changes before leaving; Finish below does the same.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Saves and pushes this form, hands the project id to frmInstallReport, then shows the measure
    ''' form; in step mode its guided display starts at 1.
    ''' </summary>
    Private Sub cmdMeasure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasure.Click
        Call SaveData()
        Call SavePosition(Me, False)
        Call PushForm(Me)
        frmInstallReport.DefInstance.iProjID = iProjID
        Call frmYear1Measure.DefInstance.Show()
        Call Me.Hide()
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            Call frmYear1Measure.DefInstance.DoFormDisplay(1)
            Exit Sub
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' SaveData runs before CopyFromWorkingDB, so any removals it makes are in the working database
    ''' before the copy call.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub

    ''' <summary>
    ''' Runs on every activation: express entry is available only in step mode, and Next and Back
    ''' stay disabled.
    ''' </summary>
    Private Sub frmYear1Scope_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call SetFormColors(Me)
        cmdExpressEntry.Enabled = (GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP)
        SpcNavBar1.NextEnabled = False
        SpcNavBar1.BackEnabled = False
        Call PositionForm(Me, False)

    End Sub
    ''' <summary>
    ''' Position is recorded each time the form loses focus, as well as in the navigation handlers.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' LoadData has to run before CheckToInitYear1Data because it sets iProjID, which that method's
    ''' query uses. The incentive label is computed after the Year 1 forms have been loaded and
    ''' saved. The form is disabled with Able while this runs.
    ''' </summary>
    Private Sub frmYear1Scope_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        bLoading = True
        isSubmitting = False
        Call PositionForm(Me, False)
        Call SetFormHeader(Me, "Operating Report", "")
        Call Able(Me, False)
        Call Me.LoadData()

        Call CheckToInitYear1Data()

        If GlobalVars.iProjectYear = 2001 Then
            lblIncentive.Text = VB6.Format(getY1FullPreBonus(iProjID, True), "$###,###,##0.00")
        Else
            lblIncentive.Text = VB6.Format(getAdjustedTotal(iProjID, True, False), "$###,###,##0.00")
        End If

        Call Able(Me, True)
        cmdExpressEntry.Enabled = (GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP)
        SpcNavBar1.BackEnabled = False
        SpcNavBar1.NextEnabled = False

        Call SetToolTips(Me)

        Me.Visible = True

        System.Windows.Forms.Application.DoEvents()

        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            cmdExpressEntry.Enabled = True
        Else
            cmdExpressEntry.Enabled = False
        End If
        bLoading = False
    End Sub

    ''' <summary>
    ''' Public entry for step mode: asks for the project name, then the number, then clicks Express
    ''' Entry. PerformClick raises the click only when the button can be selected, meaning enabled
    ''' and visible.
    ''' </summary>
    Public Sub DoInputSteps()
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            Call cmdEditProjName_Click(Me.cmdEditProjName, New System.EventArgs())
            Call cmdEditProjNumber_Click(Me.cmdEditProjNumber, New System.EventArgs())
            Me.cmdExpressEntry.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' This catches the title-bar close and Alt+F4. When HandleQueryUnload returns False the
    ''' message is swallowed and the form stays open. All other messages go to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of a WM_SYSCOMMAND WParam are used by Windows itself, so they are
        ' masked off with &HFFF0 before comparing with SC_CLOSE.
        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    
End Class
