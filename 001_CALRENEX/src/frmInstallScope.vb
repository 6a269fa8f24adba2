' Shows the scope screen of an installation report: project name and number, sponsor, customer and
' site counts, verification approach, load verification status and the incentive. Values are read
' from WorkingDatabase, and every edit made here is written to both WorkingDatabase and
' FinalDatabase so the two stay in step. Lowering the customer or site count in a combo box makes
' SaveData offer one removal at a time, and the removal deletes or detaches the related rows.
' Buttons hide this form and open another one through its DefInstance after PushForm. When that
' form returns it calls ReturnFromForm, which refreshes the labels, continues the express-entry or
' hybrid sequence, and reloads everything through LoadData.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmInstallScope
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared default instance handed out by DefInstance; other forms reach this screen through it,
    ''' for example when they call ReturnFromForm.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmInstallScope
    ''' <summary>
    ''' True only while the DefInstance getter is constructing a replacement, so the constructor
    ''' knows to register that new object as the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Project, sponsor and count values filled by LoadData; iNumCust and iNumSite are the counts
    ''' linked to the project, and SaveData lowers them as removals succeed.
    ''' </summary>
    Private sProjName As String
    Private sSponName As String
    Private iProjID As Short
    Private iSponID As Short
    Private iNumCust As Short
    Private iNumSite As Short
    Private iNumMeas As Short
    ''' <summary>
    ''' True for the duration of cmdGenSubmittal_Click, and cleared on both its normal and early
    ''' exit paths.
    ''' </summary>
    Public isSubmitting As Boolean
    ''' <summary>
    ''' Read from the project only for project years 2005 and later; otherwise LoadData sets it to
    ''' NORMAL_SPC.
    ''' </summary>
    Private iAppType As GlobalVars.ApplicationType
    ''' <summary>
    ''' Scale factors last passed to ScaleCore, starting at 1.0 for an unscaled form.
    ''' </summary>
    Private scaleX As Double = 1.0
    Private scaleY As Double = 1.0

    Public Sub New()
        MyBase.New()
        ' An instance registers itself as the default in two cases: it is being built by
        ' DefInstance, or this form's type declares the entry point. Any other instance created
        ' with New leaves the existing default alone.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' If the entry point cannot be read (for instance the assembly reports none and
                ' the property returns Nothing), the exception is swallowed and the instance
                ' simply does not become the default.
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

    Public Shared Property DefInstance() As frmInstallScope
        Get
            ' A disposed default is replaced, so callers that closed the form earlier get a fresh
            ' form the next time they read DefInstance rather than a dead object.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmInstallScope()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmInstallScope)
            ' Assigning Nothing here makes the next Get build a new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Lists the project's customers from WorkingDatabase and lets the user pick one from a combo.
    ''' After a second yes/no confirmation it passes the matching ID to RemoveCustomer. It returns
    ''' True only when a removal was carried out. Cancelling either prompt, or a choice that matches
    ''' no entry, returns False, and SaveData uses that to stop its removal loop.
    ''' </summary>
    Private Function QueryRemoveCustomer() As Boolean
        ' Starts with slots 0 to 50 and is enlarged by the loop below when a project has more
        ' customers.
        Dim iCustID(50) As Short
        Dim iNumChoices As Short
        Dim rsPCCust As Recordset
        Dim sCustomers As String
        Dim iConfirm As Short
        Dim iChoice As Short
        Dim bReturn As Boolean
        Dim sChoice As String

        sCustomers = "SELECT c.* FROM Customer c, ProjectCustomer pc WHERE pc.CustomerID = c.ID AND pc.ProjectID =" & VB6.Format(iProjID) & " ORDER BY c.ID"

        rsPCCust = WorkingDatabase.Execute(sCustomers)
        iNumChoices = 0

        Dim sCust() As String
        Do While Not rsPCCust.EOF

            ' sCust grows by one slot per row, so its upper bound always equals the number of rows
            ' read so far minus one.
            ReDim Preserve sCust(iNumChoices)
            If iNumChoices > UBound(iCustID) Then ReDim Preserve iCustID(iNumChoices)
            iCustID(iNumChoices) = rsPCCust.Fields("ID").Value
            sCust(iNumChoices) = Trim(rsPCCust.Fields("Name").Value)
            If Len(sCust(iNumChoices)) > 0 Then
                ' Numbering from 1 keeps the labels unique even when names repeat, which the text
                ' match below relies on. For example, the third row with a blank name becomes "3 -
                ' Unnamed".
                sCust(iNumChoices) = iNumChoices + 1 & " - " & sCust(iNumChoices)
            Else
                sCust(iNumChoices) = iNumChoices + 1 & " - Unnamed"
            End If
            rsPCCust.MoveNext()
            iNumChoices = iNumChoices + 1
        Loop

        ' sChoice receives the chosen label text, not an index, so the ID is recovered by
        ' comparing that text against sCust.
        If InputBoxFuncs.GetComboInput("Select the customer you would like to remove:", "", sCust, Me, "", sChoice) = vbOK Then
            iConfirm = MsgBox("Removing this customer will remove associated sites and measures.  This operation cannot be undone." & vbCrLf & "Do you want to continue?", vbYesNo + vbExclamation, "CALRENEX")
            If iConfirm = vbYes Then
                ' The first exact text match wins. If nothing matches, bReturn keeps its default
                ' of False and nothing is removed.
                For iChoice = 0 To iNumChoices - 1
                    If sChoice = sCust(iChoice) Then
                        Call RemoveCustomer(iCustID(iChoice))
                        bReturn = True
                        Exit For
                    End If
                Next iChoice
            Else
                bReturn = False
            End If
        Else
            bReturn = False
        End If

        QueryRemoveCustomer = bReturn
    End Function
    ''' <summary>
    ''' Runs three statements in order against the working database and then the final database.
    ''' First it drops the customer's ProjectCustomer links. The ProjectCustomer delete filters only
    ''' on CustomerID, so links from every project go. Next it keeps the customer's sites but sets
    ''' their CustomerID to 0. Only after that is the Customer row itself deleted, so no Site row is
    ''' left pointing at a deleted ID.
    ''' </summary>
    Private Sub RemoveCustomer(ByRef iCustID As Short)

        Dim sRemCust As String

        sRemCust = "DELETE FROM ProjectCustomer WHERE CustomerID=" & iCustID
        WorkingDatabase.Execute(sRemCust)
        FinalDatabase.Execute(sRemCust)
        sRemCust = "UPDATE Site SET CustomerID=0 WHERE CustomerID=" & iCustID
        WorkingDatabase.Execute(sRemCust)
        FinalDatabase.Execute(sRemCust)
        sRemCust = "DELETE FROM Customer WHERE ID=" & iCustID
        WorkingDatabase.Execute(sRemCust)
        FinalDatabase.Execute(sRemCust)
        ' Lets pending window messages, such as repaints from the closed dialogs, be processed
        ' before control returns to SaveData.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Same flow as QueryRemoveCustomer, applied to the project's sites through ProjectSite and
    ''' finishing in RemoveSite. It returns True only when a site was removed.
    ''' </summary>
    Private Function QueryRemoveSite() As Boolean
        Dim iSiteID(50) As Short
        Dim iNumChoices As Short
        Dim rsPSSite As Recordset
        Dim sSites As String
        Dim iConfirm As Short
        Dim iChoice As Short
        Dim bReturn As Boolean
        Dim sChoice As String

        sSites = "SELECT s.* FROM Site s, ProjectSite ps WHERE ps.SiteID = s.ID AND ps.ProjectID =" & VB6.Format(iProjID) & " ORDER BY s.ID"

        rsPSSite = WorkingDatabase.Execute(sSites)
        iNumChoices = 0

        Dim sSite() As String
        Do While Not rsPSSite.EOF

            ' One label per site row, numbered from 1 so duplicate or blank names still give
            ' distinct text for the match below.
            ReDim Preserve sSite(iNumChoices)
            iSiteID(iNumChoices) = rsPSSite.Fields("ID").Value
            sSite(iNumChoices) = Trim(rsPSSite.Fields("Name").Value)
            If Len(sSite(iNumChoices)) > 0 Then
                sSite(iNumChoices) = iNumChoices + 1 & " - " & sSite(iNumChoices)
            Else
                sSite(iNumChoices) = iNumChoices + 1 & " - Unnamed"
            End If
            rsPSSite.MoveNext()
            iNumChoices = iNumChoices + 1
        Loop

        ' As with customers, the selected label text is matched back to its position to find the
        ' site ID.
        If InputBoxFuncs.GetComboInput("Select the site you would like to remove:", "", sSite, Me, "", sChoice) = vbOK Then
            iConfirm = MsgBox("Removing this site will remove associated measures.  This operation cannot be undone." & vbCrLf & "Do you want to continue?", vbYesNo + vbExclamation, "CALRENEX")
            If iConfirm = vbYes Then
                For iChoice = 0 To iNumChoices - 1
                    If sChoice = sSite(iChoice) Then
                        Call RemoveSite(iSiteID(iChoice))
                        bReturn = True
                        Exit For
                    End If
                Next iChoice
            Else
                bReturn = False
            End If
        Else
            bReturn = False
        End If

        QueryRemoveSite = bReturn
    End Function

    ''' <summary>
    ''' Branches are tested in order. Year 2001 wins over any project type, and a valid
    ''' peak-lighting project uses the pre- or post-deadline figure. JALNORIA_DR differs from the
    ''' default only in the third argument.
    ''' </summary>
    Private Function NewIncentive(ByRef iProj As Short) As Double

        ' Callers show the result with the format "$###,###,##0.00"; for example, 12345.6 is
        ' displayed as $12,345.60.
        If iProjectYear = 2001 Then
            NewIncentive = IncentiveFuncs.getFullWithBonus(iProj, True)
        ElseIf bIsValidPeakLighting(iProj) Then
            If BELRAVELPeakLightingApp.MetDeadline(iProj) Then
                NewIncentive = BELRAVELPeakLightingApp.getPreIncentiveAdjusted(iProj)
            Else
                NewIncentive = BELRAVELPeakLightingApp.getPostIncentiveAdjusted(iProj)
            End If
        ElseIf LookupProjectType(iProj) = ApplicationType.JALNORIA_DR Then
            NewIncentive = IncentiveFuncs.getAdjustedTotal(iProj, True, True)
        Else
            NewIncentive = IncentiveFuncs.getAdjustedTotal(iProj, True, False)
        End If

    End Function
    ''' <summary>
    ''' Clears the site's dependants before the Site row itself. Measures have their MeterID and
    ''' SiteID set to 0 before the site's meters are deleted, so no measure keeps a reference to a
    ''' meter or site that no longer exists. Each step runs on the working database and then the
    ''' final database.
    ''' </summary>
    Private Sub RemoveSite(ByRef iSiteID As Short)

        Dim sRemSite As String              ' Parameter Query

        ' Remove Site from ProjectSite
        sRemSite = "DELETE FROM ProjectSite WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sRemSite)
        FinalDatabase.Execute(sRemSite)

        ' Delete related records in SiteEnergyUse table
        sRemSite = "DELETE FROM SiteEnergyUse WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sRemSite)
        FinalDatabase.Execute(sRemSite)

        ' Disassociate any measures connected to the site being removed
        sRemSite = "UPDATE Measure SET MeterID=0, SiteID=0 WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sRemSite)
        FinalDatabase.Execute(sRemSite)

        ' Remove Meters related to the site being deleted.
        sRemSite = "DELETE FROM Meter WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sRemSite)
        FinalDatabase.Execute(sRemSite)

        ' Remove The Site from the Site table.
        sRemSite = "DELETE FROM Site WHERE ID=" & iSiteID
        WorkingDatabase.Execute(sRemSite)
        FinalDatabase.Execute(sRemSite)
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Reads the first row of the Project table without a filter, so it takes whichever project is
    ''' first in the working database. From that row it fills the labels, rebuilds both count combos
    ''' and recomputes the incentive. bModifiedInit is set at the start and cleared at the end,
    ''' bracketing the combo selections made here.
    ''' </summary>
    Private Sub LoadData()

        Dim rsProjects As Recordset

        ' Set Modified Init to True
        bModifiedInit = True

        ' Open Project Recordset.  Loads the Project database parameters into local recordset.
        rsProjects = WorkingDatabase.Execute("SELECT * FROM Project")

        ' SafeCInt is used for the key fields; Name and ApplicationID are trimmed straight from
        ' Value.
        iProjID = SafeCInt(rsProjects.Fields("ID"))
        iProjType = SafeCInt(rsProjects.Fields("Type"))
        iSponID = SafeCInt(rsProjects.Fields("SponsorID"))

        sProjName = Trim(rsProjects.Fields("Name").Value)
        Me.lblProjectName.Text = sProjName

        lblProjectNumber.Text = Trim(rsProjects.Fields("ApplicationID").Value)

        ' From 2005 on the install date is shown, but a stored date before 1/1/2001 is blanked.
        ' For example, 12/31/2000 leaves the label empty, while 1/1/2001 is kept.
        If iProjectYear >= 2005 Then
            iAppType = SafeCInt(rsProjects.Fields("ApplicationType"))
            If Not IsDBNull(rsProjects.Fields("ActualInstallDate").Value) Then
                lblActualInstallDate.Text = CStr(rsProjects.Fields("ActualInstallDate").Value)
                If IsDate(lblActualInstallDate.Text) Then
                    Dim checkDate As Date = CDate(lblActualInstallDate.Text)

                    If checkDate < #1/1/2001# Then
                        lblActualInstallDate.Text = ""
                    End If
                End If
            Else
                lblActualInstallDate.Text = ""
            End If
        Else
            iAppType = ApplicationType.NORMAL_SPC
        End If
        ' Each recordset is closed before the variable is reused for the next query.
        rsProjects.Close()
        ' Open Sponsor Recordset.  Loads the Project Sponsor database parameters into local recordset.
        rsProjects = WorkingDatabase.Execute("Select Name FROM Sponsor WHERE ID=" & iSponID)

        ' Get Sponsor Name
        sSponName = Trim(rsProjects.Fields("Name").Value)

        Me.lblSponsorName.Text = sSponName

        rsProjects.Close() 'to avoid MS  memory errors in vista

        'Get number of customers
        rsProjects = WorkingDatabase.Execute("SELECT COUNT(ProjectID) FROM ProjectCustomer WHERE ProjectID=" & iProjID)
        ' The project's customer count drives both the combo contents and the starting selection
        ' below.
        iNumCust = rsProjects.Fields(0).Value
        rsProjects.Close() 'to avoid MS  memory errors in vista

        'Load cmbNumCust
        Me.cmbNumCust.Items.Clear()
        ' Items are the text "1" up to the count. With a count of 0 the loop does not run and the
        ' combo stays empty.
        For i As Short = 1 To iNumCust
            Me.cmbNumCust.Items.Add(VB6.Format(i))
        Next i
        ' Open Customer Recordset.  Loads the Project Customer database parameters into local recordset.
        ' 2004 code change
        rsProjects = WorkingDatabase.Execute("Select Name FROM Customer WHERE SponsorID=" & iSponID)
        ' Shows the name from the first customer row of the sponsor, not from the ProjectCustomer
        ' links.
        lblCustName.Text = SafeCStr(rsProjects.Fields("Name"))
        rsProjects.Close() 'to avoid MS  memory errors in vista


        'Get number of sites
        rsProjects = WorkingDatabase.Execute("SELECT COUNT(ProjectID) FROM ProjectSite WHERE ProjectID=" & iProjID)
        iNumSite = rsProjects.Fields(0).Value
        rsProjects.Close() 'to avoid MS  memory errors in vista


        'Load cmbNumSite
        Me.cmbNumSite.Items.Clear()
        For i As Short = 1 To iNumSite
            Me.cmbNumSite.Items.Add(VB6.Format(i))
        Next i

        'Get number of measures
        rsProjects = WorkingDatabase.Execute("SELECT COUNT(MeasureID) FROM ProjectMeasure WHERE ProjectID=" & iProjID)
        ' Measure count read through SafeCInt, while the customer and site counts above use the
        ' raw field value.
        iNumMeas = SafeCInt(rsProjects.Fields(0))
        rsProjects.Close() 'to avoid MS  memory errors in vista


        ' Update combo box displays
        cmbNumCust.SelectedIndex = iNumCust - 1
        cmbNumSite.SelectedIndex = iNumSite - 1
        ' Doubles the ampersand so the label shows "M&V" literally instead of treating "&" as a
        ' mnemonic prefix. cmdEditApproach_Click reverses this before comparing names.
        lblApproach.Text = Replace(ApproachID2Name(ProjectID2ApproachType(iProjID)), "M&V", "M&&V")
        '*****************************************************
        ' Load Verification Display
        '*****************************************************
        lblLoadVer.Text = IIf(frmInstallMeasure.DefInstance.isLoadVerified() = True, "All Measures Verified", "All Measures Not Verified")
        lblIncentive.Text = VB6.Format(NewIncentive(iProjID), "$###,###,##0.00")
        Me.Refresh()

        bModifiedInit = False

    End Sub

    ''' <summary>
    ''' Compares the number chosen in each combo with the stored count, and offers removals until
    ''' they agree. For example, with 4 customers and "2" selected, up to two removal prompts are
    ''' shown while the count goes 4, 3, 2. Sites are checked only when the customer count is
    ''' unchanged. A selection above the count removes or adds nothing.
    ''' </summary>
    Private Sub SaveData()

        '***************************************
        ' Function Level Declarations
        ' iSelCust     - Integer representing Selected customer from combo box
        ' iSelSite     - Integer representing Selected site from combo box
        '***************************************
        ' Functions Called From Here
        ' QueryRemoveCustomer() - Determine if user wants to remove selected customer
        ' QueryRemoveSite()     - Determine if user wants to remove selected site
        '***************************************

        Dim bSaveFlag As Boolean
        Dim iSelCust As Short
        Dim iSelSite As Short

        bSaveFlag = False

        ' Get the VALUES of the selected index
        iSelCust = cmbNumCust.SelectedIndex + 1
        iSelSite = cmbNumSite.SelectedIndex + 1

        If iSelCust <> iNumCust Then

            ' Each successful removal lowers the stored count by one. The loop ends when the count
            ' reaches the selection or when the user declines.
            Do While iSelCust < iNumCust

                If QueryRemoveCustomer() Then 'Edited conditions to remove subsequent carryover after directing user to save
                    iNumCust = iNumCust - 1
                Else
                    ' Push the index back to where it was
                    iSelCust = iNumCust
                    ' Restores the combo to the real count after a declined removal. This also
                    ' raises SelectedIndexChanged and sets bModified.
                    cmbNumCust.SelectedIndex = iSelCust - 1
                    Exit Do
                End If
            Loop
        Else
            If iSelSite <> iNumSite Then

                Do While iSelSite < iNumSite

                    If QueryRemoveSite() Then 'Edited conditions to remove subsequent carryover after directing user to save
                        iNumSite = iNumSite - 1
                    Else
                        ' Push the index back to where it was
                        iSelSite = iNumSite
                        cmbNumSite.SelectedIndex = iSelSite - 1
                        Exit Do
                    End If
                Loop
            End If
        End If

        If bSaveFlag Then

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Call CopyFromWorkingDB(Nothing)
            Call ClearWorkingDB()
            Call CopyToWorkingDB(sProjName, Nothing)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Called by another form when it closes back to this one, with that form's name. The incentive
    ''' and verification labels are refreshed first. Then either the express-entry chain or the
    ''' hybrid sequence may open the next step. Finally LoadData reloads every value.
    ''' </summary>
    Public Sub ReturnFromForm(ByRef frmName As String)

        If frmName = "frmInstallMeasure" Then
            lblLoadVer.Text = IIf(frmInstallMeasure.DefInstance.isLoadVerified() = True, "All Measures Verified", "All Measures Not Verified")
            lblIncentive.Text = VB6.Format(NewIncentive(iProjID), "$###,###,##0.00")
        ElseIf frmName = "frmInstallReport" Then
            lblIncentive.Text = VB6.Format(NewIncentive(iProjID), "$###,###,##0.00")
        End If

        ' Sets the express entry procedure.
        If bExpressEntry Then
            Select Case frmName

                Case "frmProjSponsor1"

                    ' OkCancel (1) plus AbortRetryIgnore (2) gives style 3, the Yes/No/Cancel
                    ' button set, so the three cases below are the only possible answers.
                    Select Case MsgBox("Would you like to edit customer information?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "CALRENEX")
                        Case vbYes
                            Call cmdEditCustomer_Click(cmdEditCustomer, New System.EventArgs())
                        Case vbNo
                            ' Answering No skips this step by recursing with the name of the step
                            ' just skipped, which asks the next question. Each recursive call ends
                            ' in its own LoadData.
                            ReturnFromForm("frmCustomerData1")
                        Case vbCancel
                            bExpressEntry = False
                    End Select

                Case "frmCustomerData1"

                    Select Case MsgBox("Would you like to edit site information?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "CALRENEX")
                        Case vbYes
                            Call cmdEditSite_Click(cmdEditSite, New System.EventArgs())
                        Case vbNo
                            ReturnFromForm("frmSiteData1")
                        Case vbCancel
                            bExpressEntry = False
                    End Select

                Case "frmSiteData1"

                    Select Case MsgBox("Would you like to edit measure verification information?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "CALRENEX")
                        Case vbYes
                            Call cmdMeasure_Click(cmdMeasure, New System.EventArgs())
                        Case vbNo
                            ReturnFromForm("frmInstallMeasure")
                        Case vbCancel
                            bExpressEntry = False
                    End Select

                Case "frmInstallMeasure"

                    Select Case MsgBox("Would you like to edit the incentive calculation?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "CALRENEX")
                        Case vbYes
                            Call cmdCalc_Click(cmdCalc, New System.EventArgs())
                        Case vbNo
                            ReturnFromForm("frmInstallReport")
                        Case vbCancel
                            bExpressEntry = False
                    End Select

                Case "frmInstallReport"
                    ' The chain ends at the report step, or at any name it does not recognise.
                    bExpressEntry = False

                Case Else
                    bExpressEntry = False

            End Select

        ElseIf iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            Select Case frmName
                Case "frmProjSponsor1"
                    Call cmdEditCustomer_Click(cmdEditCustomer, New System.EventArgs())
                Case "frmCustomerData1"
                    Call cmdEditSite_Click(cmdEditSite, New System.EventArgs())
                Case "frmSiteData1"
                    Call cmdMeasure_Click(cmdMeasure, New System.EventArgs())
                Case "frmInstallMeasure"
                    Call cmdCalc_Click(cmdCalc, New System.EventArgs())
                Case "frmInstallReport"
                    Call cmdGenSubmittal_Click(cmdGenSubmittal, New System.EventArgs())
            End Select

        End If

        ' Runs after any form opened above has been shown, so counts and labels reflect the
        ' database as it stands now.
        LoadData()

    End Sub


    Private Sub cmbNumCust_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumCust.SelectedIndexChanged
        ' Any selection change marks the project modified, including the programmatic changes made
        ' in LoadData and SaveData.
        bModified = True

    End Sub
    Private Sub cmbNumSite_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumSite.SelectedIndexChanged
        bModified = True

    End Sub

    ''' <summary>
    ''' Applies pending count removals, then records this form's position and pushes it for the
    ''' return trip. The project ID is handed to the report form before it is shown.
    ''' </summary>
    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
        Call SaveData()
        SavePosition(Me, False)
        PushForm(Me)
        frmInstallReport.DefInstance.iProjID = iProjID
        frmInstallReport.DefInstance.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' The Back button applies pending removals before moving to the previous page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        Call SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)

    End Sub

    ''' <summary>
    ''' Offers the approach names, worded by project year. If the user picks a different approach,
    ''' it is applied to every measure linked to the project. Cancelling, or choosing the name
    ''' already shown, exits without changes. Otherwise the incentive is recomputed, because the
    ''' approach is an input to it.
    ''' </summary>
    Private Sub cmdEditApproach_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditApproach.Click

        Dim sMsg As String

        '*******************************************************
        '* Added conditional procedure for 2004-5              *
        '*******************************************************
        If iProjectYear < 2004 Then
            sMsg = "Select a new measure approach"
        Else
            sMsg = "Select a new verification method"
        End If

        ' Undoes the label's doubled ampersand so the text can be compared with the plain approach
        ' names.
        Dim sAppr As String = Replace(lblApproach.Text, "M&&V", "M&V")

        Dim sOption As String

        Dim iCancel As Short
        Dim iAppr As GlobalVars.Approach
        Dim iMeas As Short
        Dim rsMeas As Recordset

        ' Locates the last VALUE selected.
        iCancel = GetComboInput(sMsg, sAppr, ApproachStrArr(), Me, "", sOption)

        ' Exit Sub if pressed and stay on same form
        If (iCancel = vbCancel) Or (sOption = sAppr) Then Exit Sub

        ' Takes the current approach from the database rather than the label. Measures are
        ' rewritten only when the chosen ID actually differs.
        iAppr = ProjectID2ApproachType(iProjID)

        ' If the new approach is different from the old approach, clear old item values.
        If iAppr <> ApproachName2ID(sOption) Then

            lblApproach.Text = Replace(sOption, "M&V", "M&&V")

            rsMeas = WorkingDatabase.Execute("SELECT MeasureID FROM ProjectMeasure WHERE ProjectID=" & iProjID)

            Do While Not rsMeas.EOF
                iMeas = SafeCInt(rsMeas.Fields(0))
                ' Every measure of the project receives the same new approach ID.
                Call SetMeasureApproach(iMeas, ApproachName2ID(sOption))
                rsMeas.MoveNext()
            Loop
            rsMeas.Close() 'to avoid MS  memory errors in vista
            bModified = True

        End If

        lblIncentive.Text = VB6.Format(NewIncentive(iProjID), "$###,###,##0.00")

    End Sub
    ''' <summary>
    ''' The customer form requires a chosen count. The data is initialised before Show, and
    ''' DoFormDisplay(1) runs only after this form is hidden and pushed.
    ''' </summary>
    Private Sub cmdEditCustomer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditCustomer.Click
        If cmbNumCust.SelectedIndex > -1 Then
            Call SaveData()
            frmCustomerData1.DefInstance.InitCustomerData()
            frmCustomerData1.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False

            frmCustomerData1.DefInstance.DoFormDisplay(1)
        Else
            MsgBox("You must set the number of customers before you can edit customer information.", MsgBoxStyle.Exclamation, "CALRENEX")
            cmbNumCust.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Prompts for a name of up to 100 characters and repeats the prompt while it is blank or
    ''' contains illegal characters. A name already used in FinalDatabase is refused with a message
    ''' and no retry. Apostrophes are doubled for the SQL text, so a'b is stored through 'a''b'.
    ''' </summary>
    Private Sub cmdEditProjName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditProjName.Click

        Dim btnResponse As Short
        Dim rsProj As Recordset
        Dim sNewName As String
        Dim iAllowed As Short = 100

        GetProjName:

        btnResponse = GetTextInput("Enter a new name for the project", sProjName, Me, "", sNewName, iAllowed)

        ' Exits sub if cancel or if sNewName = sLastName
        If btnResponse = vbCancel Or sNewName = sProjName Then

        ElseIf Len(Trim(sNewName)) = 0 Then 'Do not want a blank entry

            MsgBox("A project name cannot be blank.", MsgBoxStyle.Exclamation, "CALRENEX")
            GoTo GetProjName

        ElseIf bHasIllegalChars(sNewName) Then 'Do not want any illegal characters

            MsgBox("A project name cannot contain any of the following characters:" & vbCrLf & vbTab & vbTab & "\ / : * ? """" < > |", MsgBoxStyle.Exclamation, "CALRENEX")
            GoTo GetProjName

        Else 'It shall be acceptable then!!!

            rsProj = New Recordset

            ' Get a recordset of projects from the Final database with the same name
            rsProj.Open("SELECT ID FROM Project WHERE Name='" & _
                                Replace(sNewName, "'", "''") & "'", _
                                FinalDatabase, _
                                CursorTypeEnum.adOpenDynamic, _
                                LockTypeEnum.adLockPessimistic)

            ' If there are existing projects in the final database, then deny the ability to change
            ' project name.  Otherwise, change the name.
            If CountRecords(rsProj) > 0 Then
                MsgBox("A project named '" & sNewName & "' already exists", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                sProjName = sNewName
                Me.lblProjectName.Text = sNewName
                Me.lblProjName.Text = sNewName
                ' The same name is written to both databases so the duplicate check against
                ' FinalDatabase sees the change.
                WorkingDatabase.Execute("UPDATE Project SET Name='" & Replace(sProjName, "'", "''") & "' WHERE ID=" & iProjID)
                FinalDatabase.Execute("UPDATE Project SET Name='" & Replace(sProjName, "'", "''") & "' WHERE ID=" & iProjID)

                bModified = True

            End If
            rsProj.Close()

        End If

    End Sub
    ''' <summary>
    ''' Prompts for a project number of up to 20 characters and checks it for uniqueness in
    ''' FinalDatabase. A duplicate shows a message and prompts again. An empty number is always
    ''' accepted, even when other projects also have no number, so a number can be cleared.
    ''' </summary>
    Private Sub cmdEditProjNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditProjNumber.Click


        Dim btnResponse As Short
        Dim rsProj As Recordset
        Dim sNewCode As String

        GetProjNum:

        btnResponse = GetTextInput("Enter a new project number", (Me.lblProjectNumber.Text), Me, "", sNewCode, 20)

        ' Exits sub if cancel or if sNewName = sLastName
        If btnResponse = vbCancel Or sNewCode = Me.lblProjectNumber.Text Then
            Exit Sub
        End If

        rsProj = New Recordset

        ' Get a recordset of projects from the Final database with the same Project Code
        rsProj.Open("SELECT ID FROM Project WHERE ApplicationID='" & _
                            Replace(sNewCode, "'", "''") & "'", _
                            FinalDatabase, _
                            CursorTypeEnum.adOpenDynamic, _
                            LockTypeEnum.adLockPessimistic)

        ' If there are existing projects in the final database, then deny the ability to change
        ' project number.  Otherwise, change the number.
        If CountRecords(rsProj) > 0 And sNewCode <> "" Then 'Allow User to remove project number instead of connecting it to an existing project.

            ' The recordset is closed before jumping back, because each pass opens a new one.
            rsProj.Close()
            MsgBox("A project number '" & sNewCode & "' already exists", MsgBoxStyle.Exclamation, "CALRENEX")
            GoTo GetProjNum
        Else
            lblProjectNumber.Text = sNewCode
            WorkingDatabase.Execute("UPDATE Project SET ApplicationID='" & Replace(lblProjectNumber.Text, "'", "''") & "' WHERE ID=" & iProjID)
            FinalDatabase.Execute("UPDATE Project SET ApplicationID='" & Replace(lblProjectNumber.Text, "'", "''") & "' WHERE ID=" & iProjID)

            bModified = True
            rsProj.Close() 'to avoid MS  memory errors in vista

        End If

    End Sub
    ''' <summary>
    ''' Opens the site editor only when a count is selected and the number of customers linked to
    ''' the project equals the number shown in cmbNumCust. The mismatch test comes first, so "create
    ''' customer(s) first" appears only when both are 0. For example, "2" selected with one linked
    ''' customer gives the "finish updating" message.
    ''' </summary>
    Private Sub cmdEditSite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditSite.Click

        Dim bGoAhead As Boolean
        Dim sCheckSiteList As String
        Dim rsTemp As Recordset
        If cmbNumSite.SelectedIndex > -1 Then

            sCheckSiteList = "SELECT COUNT(CustomerID) FROM ProjectCustomer WHERE ProjectID =" & iProjID
            rsTemp = WorkingDatabase.Execute(sCheckSiteList)

            If rsTemp.Fields(0).Value <> SafeCInt((cmbNumCust.Text)) Then
                MsgBox("Please finish updating customer(s) first.", MsgBoxStyle.Exclamation, "CALRENEX")
            ElseIf rsTemp.Fields(0).Value = 0 Then
                MsgBox("Please create customer(s) first.", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                bGoAhead = True
            End If
            rsTemp.Close() 'to avoid MS  memory error in Vista

            If bGoAhead Then
                Call SaveData()
                frmSiteData1.DefInstance.InitSiteData()

                frmSiteData1.DefInstance.Show()

                PushForm(Me)
                Me.Visible = False

                frmSiteData1.DefInstance.DoFormDisplay(1)
            End If
        Else
            MsgBox("You must set the number of customer sites before you can edit customer site information.", MsgBoxStyle.Exclamation, "CALRENEX")
            cmbNumSite.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Pushes this form and hides it before DoFormDisplay, so the sponsor form can return here
    ''' through ReturnFromForm.
    ''' </summary>
    Private Sub cmdEditSponsor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditSponsor.Click
        Call SaveData()
        ' Sets the Form to which the program should return.
        frmProjSponsor1.DefInstance.Show()
        PushForm(Me)

        ' Hides the current form.
        Me.Visible = False
        ' Shows the Sponsor form.
        frmProjSponsor1.DefInstance.DoFormDisplay()

    End Sub
    ''' <summary>
    ''' Active only in step mode. Yes opens the sponsor form, No skips ahead through ReturnFromForm
    ''' as if the sponsor step had finished, and Cancel turns express entry off again.
    ''' </summary>
    Private Sub cmdExpressEntry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExpressEntry.Click

        'If defined, turns on Express Entry
        Dim response As Short
        If iEntryMode = DataEntryMode.MODE_STEP Then
            bExpressEntry = True
            response = MsgBox("Would you like to edit the sponsor information?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "CALRENEX")

            If response = vbCancel Then
                bExpressEntry = False
            ElseIf response = vbYes Then
                cmdEditSponsor_Click(cmdEditSponsor, New System.EventArgs())
            Else
                ReturnFromForm("frmProjSponsor1")
            End If
        End If

    End Sub

    ''' <summary>
    ''' A failing step skips the remaining steps and jumps to the handler, and the form is always
    ''' re-enabled at the end. isSubmitting is public so other screens can see that a submittal is
    ''' in progress.
    ''' </summary>
    Private Sub cmdGenSubmittal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenSubmittal.Click

        ' Local Variables
        Dim sFilesToSend(1) As String
        Dim Cnxn As New Connection
        Dim frmMeas As New frmInstallMeasure
        Dim frmRport As New frmInstallReport
        Dim rsTemp As Recordset
        Dim intResults As Short

        On Error GoTo SubmitErr
        ' Disables the whole form, then lets the UI repaint before the long database work starts.
        Call Able(Me, False)
        System.Windows.Forms.Application.DoEvents()
        isSubmitting = True

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        rsTemp = WorkingDatabase.Execute("SELECT m.* FROM Measure m, ProjectMeasure pm WHERE m.ID=pm.MeasureID AND pm.ProjectID=" & iProjID)

        ' With no measures linked, the button and cursor state is restored the same way as at
        ' SubmitDone before leaving.
        If rsTemp.EOF = True Then
            rsTemp.Close()
            MsgBox("No Measures found! Please create measure before generating Installation Report", MsgBoxStyle.OkOnly, "No Measures")
            Call Able(Me, True)
            If iEntryMode <> DataEntryMode.MODE_STEP Then
                cmdExpressEntry.Enabled = False
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            isSubmitting = False
            Exit Sub
        End If

        rsTemp.Close()
        ' Savings are recalculated before CheckAllProjectData runs, so the check sees current
        ' figures.
        Call UpdateAllSavings(iProjID)
        ' Check the data provided for this project.
        intResults = CheckAllProjectData(iProjID)
        ' If no data is missing, or the user wishes to proceed regardless, then submit the data.
        If intResults <> vbCancel Then

            '********************************************************************
            '* Must save all data before submitting                             *
            '********************************************************************
            frmInstallMeasure.DefInstance.LoadData()
            ' The measure form is loaded and saved before closing. Closing disposes the default
            ' instance, so the next DefInstance access builds a fresh one.
            frmInstallMeasure.DefInstance.SaveData()
            frmInstallMeasure.DefInstance.Close()
            ' The report form needs the project ID before LoadData can read the right project.
            frmInstallReport.DefInstance.iProjID = iProjID
            frmInstallReport.DefInstance.LoadData()
            '****************************************************
            '* Force Final Application Save                     *
            '****************************************************
            frmInstallReport.DefInstance.SaveData()
            '****************************************************
            '* Close Instance for future recall                 *
            '****************************************************
            frmInstallReport.DefInstance.Close()

            ' Saves this form's data and copies the working database to the final database before
            ' the export dialog opens.
            Call cmdSave_Click(Me, New System.EventArgs())

            Me.Cursor = System.Windows.Forms.Cursors.Default

            ' Mark this project as submitted 
            frmAppExport.DefInstance.iProjID = iProjID
            frmAppExport.DefInstance.fParentForm = Me
            ' Modal, so the cleanup at SubmitDone runs only after the export dialog closes.
            frmAppExport.DefInstance.ShowDialog()

        End If

SubmitDone:
        Call Able(Me, True)
        ' Outside step mode the express-entry button stays disabled, matching
        ' frmInstallScope_Load.
        If iEntryMode <> DataEntryMode.MODE_STEP Then
            cmdExpressEntry.Enabled = False
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        isSubmitting = False
        Exit Sub
SubmitErr:
        MsgBox("The submittal could not be completed." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "CALRENEX")
        ' Any runtime error in the steps above shows its description and then runs the same
        ' cleanup as a normal finish.
        Resume SubmitDone
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        ' Passes this form and an empty topic to the shared help handler.
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' The Home button applies pending removals before leaving for the main page.
        Call SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)

    End Sub
    ''' <summary>
    ''' In step mode the measure form also starts its own step-by-step input with DoFormDisplay(1).
    ''' </summary>
    Private Sub cmdMeasure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasure.Click
        Call SaveData()
        SavePosition(Me, False)
        PushForm(Me)
        frmInstallMeasure.DefInstance.Show()
        Me.Hide()
        If iEntryMode = DataEntryMode.MODE_STEP Then
            frmInstallMeasure.DefInstance.DoFormDisplay(1)
        End If
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' Finish behaves the same as Home: save the counts, record the position, go to the main
        ' page.
        Call SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Copies working data to the final database, but unlike SaveData's own branch it does not
        ' rebuild the working database.
        Call SaveData()
        Call CopyFromWorkingDB(Nothing)
    End Sub
    Private Sub frmInstallScope_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Restores the saved window position each time the form is activated; Deactivate stores it
        ' again.
        PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub
    Private Sub frmInstallScope_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The layout is arranged for the project year before LoadData fills the controls.
        Call SetFormColors(Me)

        isSubmitting = False

        Call RearrangeInputFields()

        Call PositionForm(Me, False)
        Call SetFormHeader(Me, "Installation Report", "")
        LoadData() 'Vista - can't do this before the form is visible (load ends fully) or grid FlexClass focus problems occur
        Call SetToolTips(Me)

        Me.Visible = True 'Vista - Moved from beginning
        System.Windows.Forms.Application.DoEvents()
        ' Express entry is offered only in step mode, because ReturnFromForm drives the chain only
        ' there.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            cmdExpressEntry.Enabled = True
        Else
            cmdExpressEntry.Enabled = False
        End If
        SpcNavBar1.NextEnabled = False 'Moved from designer

    End Sub
    ''' <summary>
    ''' Runs the opening prompts for a project. Step mode asks for the name, number and (from 2005)
    ''' the install date, then starts express entry. Hybrid mode asks for the number and install
    ''' date for any year, then opens the sponsor form. The sponsor form's return then drives the
    ''' remaining steps through ReturnFromForm.
    ''' </summary>
    Public Sub DoInputSteps() 'Conditional input procedures for Direct Pay

        If iEntryMode = DataEntryMode.MODE_STEP Then
            Call cmdEditProjName_Click(cmdEditProjName, New System.EventArgs())
            Call cmdEditProjNumber_Click(cmdEditProjNumber, New System.EventArgs())
            If iProjectYear >= 2005 Then
                Call cmdEditInstallDate_Click(cmdEditInstallDate, New System.EventArgs())
            End If
            ' PerformClick raises Click only when the button can be selected, so a hidden
            ' express-entry button (see RearrangeInputFields) skips the chain.
            cmdExpressEntry.PerformClick()

        ElseIf iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            Call cmdEditProjNumber_Click(cmdEditProjNumber, New System.EventArgs())
            Call cmdEditInstallDate_Click(cmdEditInstallDate, New System.EventArgs())
            Call cmdEditSponsor_Click(cmdEditSponsor, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Adjusts visible controls for the project year and application type between BeginInit and
    ''' EndInit on ScaleLayout1, so the layout is applied once at the end.
    ''' </summary>
    Private Sub RearrangeInputFields() 'Conditionals added for Submittal Years 2004 - 2005

        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()

        If iProjectYear = 2001 Then
            lblAppr.Visible = False
            lblApproach.Visible = False
            cmdEditApproach.Visible = False

            ' The gap between the hidden approach row and the next row. For example, tops of 120
            ' and 150 give 30, and every control below moves up by 30.
            Dim sZ As Integer = Label3.Top - lblAppr.Top

            Label3.Top = Label3.Top - sZ
            lblLoadVer.Top = lblLoadVer.Top - sZ
            cmdMeasure.Top = cmdMeasure.Top - sZ

            Label5.Top = Label5.Top - sZ
            lblIncentive.Top = lblIncentive.Top - sZ
            cmdCalc.Top = cmdCalc.Top - sZ

            cmdExpressEntry.Top = cmdExpressEntry.Top - sZ
            cmdGenSubmittal.Top = cmdGenSubmittal.Top - sZ

        End If

        ' From 2004 a project has a single customer. The count combo is hidden and fixed at 1, and
        ' the customer name label takes its place.
        If iProjectYear >= 2004 Then

            lblAppr.Text = "Verification"
            cmdEditApproach.Text = "Edit Verification Method"
            cmbNumCust.Visible = False
            cmbNumCust.Text = 1
            lblCustomer.Width = 168
            lblCustomer.Text = "Customer Company Name"
            lblCustName.Visible = True

        Else
            lblCustomer.Width = 377
            lblCustomer.Text = "How many customers does this project include"
            cmbNumCust.Visible = True
            lblCustName.Visible = False
        End If


        If iProjectYear >= 2005 Then

            cmdEditInstallDate.Visible = True

        Else
            cmdEditInstallDate.Visible = False

        End If

        If iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            ' Button is not part of the Step App process, as data is in a different form
            cmdExpressEntry.Visible = False
            ' The submittal button takes the empty slot left by the hidden express-entry button.
            cmdGenSubmittal.Top = cmdExpressEntry.Top
        End If
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message) ' Runs the focus/scroll change trap procedure if user selects the X in the app window.

        ' SC_CLOSE is tested after masking WParam with &HFFF0, because Windows uses the low four
        ' bits internally. For example, &HF062 still matches.
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060


        'Trap to see when user selects 'X' from form or SystemMenu... or does not Trap user and exits immediately
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            'If You Return Without calling the base WndProc... the user is essentially trapped, prevented from closing form
            If Not HandleQueryUnload(Me) Then
                ' Returning without calling the base procedure swallows the close request, so the
                ' form stays open when HandleQueryUnload refuses.
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' The base class scales first, then the factors it was given are stored in scaleX and scaleY.
    ''' </summary>
    Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)
        MyBase.ScaleCore(x, y)
        scaleX = x
        scaleY = y
    End Sub

    ''' <summary>
    ''' Starts the picker at the shown install date, or at today if the label holds no valid date.
    ''' Cancel exits. Otherwise the date part is stored in both databases and the incentive label is
    ''' refreshed.
    ''' </summary>
    Private Sub cmdEditInstallDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditInstallDate.Click

        Dim dtInitial As Date

        Dim dateResult As Date
        Dim btnResponse_date As MsgBoxResult

        If IsDate(lblActualInstallDate.Text) Then
            dtInitial = CDate(lblActualInstallDate.Text)
        Else
            dtInitial = Now
        End If


        btnResponse_date = GetDateInput("Please select an Actual installation date", dtInitial, Me, "", dateResult)

        ' Exits sub if cancel
        If btnResponse_date = MsgBoxResult.Cancel Or Not IsDate(dateResult) Then
            Exit Sub
        End If
        ' Drops the time of day so only the calendar date is stored and displayed.
        dateResult = dateResult.Date
        lblActualInstallDate.Text = FormatDateTime(dateResult, DateFormat.ShortDate)
        ' Writes an Access-style #MM/dd/yyyy# literal using the invariant culture, so the stored
        ' value does not depend on the user's locale. For example, 3 February 2006 becomes
        ' #02/03/2006#, while the label uses the local short date format.
        WorkingDatabase.Execute("UPDATE Project SET ActualInstallDate=#" & dateResult.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET ActualInstallDate=#" & dateResult.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# WHERE ID=" & iProjID)
        lblIncentive.Text = VB6.Format(NewIncentive(iProjID), "$###,###,##0.00")

    End Sub

    ''' <summary>
    ''' The label click handlers from here to the end of the class have empty bodies and do nothing
    ''' when clicked.
    ''' </summary>
    Private Sub lblIncentive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIncentive.Click

    End Sub

    Private Sub lblLoadVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLoadVer.Click

    End Sub

    Private Sub lblCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCustomer.Click

    End Sub

    Private Sub lblProjectNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProjectNumber.Click

    End Sub

    Private Sub lblApproach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblApproach.Click

    End Sub

    Private Sub lblCustName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCustName.Click

    End Sub

    Private Sub lblActualInstallDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblActualInstallDate.Click

    End Sub

    Private Sub lblProjectName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProjectName.Click

    End Sub

    Private Sub lblSponsorName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSponsorName.Click

    End Sub
End Class
