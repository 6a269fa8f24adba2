' Removes customers, sites and measures from a project and saves individual project settings as
' the user edits this form. Every UPDATE and DELETE here runs the same SQL against WorkingDatabase
' and then FinalDatabase, while lookups read only WorkingDatabase. Removal cascades downward:
' RemoveCustomer calls RemoveSite for each of the customer's sites, and RemoveSite calls
' RemoveMeasure for each of the site's measures. CheckForm compares the project's link counts with
' the counts chosen in the combo boxes and calls the Query* prompts when there are too many links.
' The event handlers each write one Project column keyed by iProjID, and most also set
' GlobalVars.bModified.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Friend Class frmApplicationScope
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Site IDs are read first and each site is removed through RemoveSite before the customer's
    ''' own links are touched. The later UPDATE then detaches any Site rows that still point at this
    ''' customer, such as a row whose ID read as 0 and was skipped in the loop. iCustID is passed
    ''' ByRef but is never assigned.
    ''' </summary>
    Private Sub RemoveCustomer(ByRef iCustID As Short)
        Dim SiteRS As Recordset
        Dim iSiteID As Short
        Dim sSQL As String : sSQL = "SELECT ID FROM Site WHERE CustomerID=" & iCustID
        SiteRS = WorkingDatabase.Execute(sSQL)
        Do While Not SiteRS.EOF
            ' An ID of 0 means there is no usable site, so RemoveSite is not called for it.
            iSiteID = CShort(SafeCLng(SiteRS.Fields("ID")))
            If iSiteID <> 0 Then RemoveSite(iSiteID)
            SiteRS.MoveNext()
        Loop
        SiteRS.Close()
        SiteRS = Nothing
        'Update links
        sSQL = "DELETE FROM ProjectCustomer WHERE CustomerID=" & iCustID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        sSQL = "UPDATE Site SET CustomerID=0 WHERE CustomerID=" & iCustID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        'Delete the data
        sSQL = "DELETE FROM Customer WHERE ID=" & iCustID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        ' Lets the form repaint between chains of deletes, which can be long when a customer has
        ' many sites and measures.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Returns True only when the user picks a site and confirms the removal. A choice is matched
    ''' back to its ID by label text, so each label is prefixed with its 1-based position; two sites
    ''' both named "Main" become "1 - Main" and "2 - Main" and stay distinct.
    ''' </summary>
    Private Function QueryRemoveSite() As Boolean
        Dim SiteRS As Recordset
        Dim sSiteName() As String
        Dim iSiteID() As Short
        Dim iNumSites As Short
        Dim iSiteIndex As Short
        Dim sChoice As String
        Dim iTask As Short
        Dim bSuccess As Boolean
        'Make a list of the sites; selcase on the item they provide
        ReDim iSiteID(50)
        ' Only sites linked to the current project through ProjectSite are listed, ordered by ID
        ' so the numbering is the same on every call.
        Dim sSQL As String : sSQL = "SELECT s.* FROM Site s, ProjectSite ps WHERE ps.SiteID = s.ID AND ps.ProjectID =" & VB6.Format(iProjID, "") & " ORDER BY s.ID"
        SiteRS = WorkingDatabase.Execute(sSQL)
        iSiteIndex = 0
        Do While Not SiteRS.EOF
            ReDim Preserve sSiteName(iSiteIndex), iSiteID(iSiteIndex)
            iSiteID(iSiteIndex) = CShort(SiteRS.Fields("ID").Value)
            sSiteName(iSiteIndex) = Trim(CStr(SiteRS.Fields("Name").Value))
            If Len(sSiteName(iSiteIndex)) > 0 Then
                sSiteName(iSiteIndex) = (iSiteIndex + 1) & " - " & sSiteName(iSiteIndex)
            Else
                sSiteName(iSiteIndex) = (iSiteIndex + 1) & " - Unnamed"
            End If
            SiteRS.MoveNext()
            iSiteIndex = iSiteIndex + 1
        Loop
        iNumSites = iSiteIndex
        SiteRS.Close()
        ' A return value of 1 equals MsgBoxResult.Ok, and sChoice then holds the chosen label.
        If (GetComboInput("Select the site you would like to remove:", "", sSiteName, Me, "", sChoice) = 1) Then
            iTask = CShort(MsgBox("Removing this site will remove associated measures.  This operation cannot be undone." & vbNewLine & "Do you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "CALRENEX"))
            Select Case iTask
                Case MsgBoxResult.Yes
                    ' Labels are unique because of their numeric prefix, so the first match is the
                    ' only match.
                    For iSiteIndex = 0 To iNumSites - 1
                        If sChoice = sSiteName(iSiteIndex) Then
                            RemoveSite(iSiteID(iSiteIndex))
                            bSuccess = True
                            Exit For
                        End If
                    Next
                Case MsgBoxResult.No
                    bSuccess = False
            End Select
        Else
            bSuccess = False
        End If
        Return bSuccess
    End Function
    ''' <summary>
    ''' Each measure is handled by RemoveMeasure before the site's own links are cleared. The
    ''' Measure UPDATE clears MeterID as well as SiteID before the site's Meter rows are deleted, so
    ''' no measure is left pointing at a deleted meter. Measures are detached here, not deleted.
    ''' </summary>
    Private Sub RemoveSite(ByRef iSiteID As Short)
        Dim MeasRS As Recordset
        Dim iMeasID As Short
        Dim sSQL As String : sSQL = "SELECT ID FROM Measure WHERE SiteID=" & iSiteID
        MeasRS = WorkingDatabase.Execute(sSQL)
        Do While Not MeasRS.EOF
            iMeasID = CShort(SafeCLng(MeasRS.Fields("ID")))
            If iMeasID <> 0 Then RemoveMeasure(iMeasID)
            MeasRS.MoveNext()
        Loop
        MeasRS.Close()
        MeasRS = Nothing
        'Update links
        sSQL = "DELETE FROM ProjectSite WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        sSQL = "DELETE FROM SiteEnergyUse WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        ' Catches measures still tied to this site that the loop skipped, for example those whose
        ' ID read as 0.
        sSQL = "UPDATE Measure SET MeterID=0, SiteID=0 WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        sSQL = "DELETE FROM Meter WHERE SiteID=" & iSiteID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        'Delete the data
        sSQL = "DELETE FROM Site WHERE ID=" & iSiteID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Follows the same list-and-match steps as QueryRemoveSite but removes the chosen measure
    ''' without a confirmation prompt. Returns True only when a listed label matched the choice.
    ''' </summary>
    Private Function QueryRemoveMeasure() As Boolean
        Dim MeasRS As Recordset
        Dim sMeasName() As String
        Dim iMeasID() As Short
        Dim iNumMeasures As Short
        Dim iMeasIndex As Short
        Dim sChoice As String
        Dim bSuccess As Boolean
        'Make a list of the measures; selcase on the item they provide
        ReDim iMeasID(50)
        Dim sSQL As String : sSQL = "SELECT m.* FROM Measure m, ProjectMeasure pm WHERE pm.MeasureID = m.ID AND pm.ProjectID =" & VB6.Format(iProjID, "") & " ORDER BY m.ID"
        MeasRS = WorkingDatabase.Execute(sSQL)
        iMeasIndex = 0
        Do While Not MeasRS.EOF
            ReDim Preserve sMeasName(iMeasIndex), iMeasID(iMeasIndex)
            iMeasID(iMeasIndex) = CShort(MeasRS.Fields("ID").Value)
            sMeasName(iMeasIndex) = Trim(CStr(MeasRS.Fields("Name").Value))
            If Len(sMeasName(iMeasIndex)) > 0 Then
                sMeasName(iMeasIndex) = (iMeasIndex + 1) & " - " & sMeasName(iMeasIndex)
            Else
                sMeasName(iMeasIndex) = (iMeasIndex + 1) & " - Unnamed"
            End If
            MeasRS.MoveNext()
            iMeasIndex = iMeasIndex + 1
        Loop
        iNumMeasures = iMeasIndex
        MeasRS.Close()
        If (GetComboInput("Select the measure you would like to remove:", "", sMeasName, Me, "", sChoice) = 1) Then
            For iMeasIndex = 0 To iNumMeasures - 1
                If sChoice = sMeasName(iMeasIndex) Then
                    RemoveMeasure(iMeasID(iMeasIndex))
                    bSuccess = True
                    Exit For
                End If
            Next
        Else
            bSuccess = False
        End If
        Return bSuccess
    End Function
    ''' <summary>
    ''' Deletes only the project link and clears the measure's MeterID and SiteID. The Measure row
    ''' itself stays in both databases, detached.
    ''' </summary>
    Private Sub RemoveMeasure(ByRef iMeasID As Short)
        'Update Links
        Dim sSQL As String : sSQL = "DELETE FROM ProjectMeasure WHERE MeasureID=" & iMeasID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        sSQL = "UPDATE Measure SET MeterID=0, SiteID=0 WHERE ID=" & iMeasID
        WorkingDatabase.Execute(sSQL)
        FinalDatabase.Execute(sSQL)
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Returns True only when the project's site link count and customer link count each equal the
    ''' numbers chosen in cmbNumSite and cmbNumCust and are nonzero. Sites are checked before
    ''' customers, and the first failure jumps to Skip. For example, with 3 linked sites and "2"
    ''' selected, the user is asked to remove a site; even if that succeeds, bValidSite stays False,
    ''' so the call returns False and the check must run again.
    ''' </summary>
    Private Function CheckForm(Optional ByVal bCheckMeasures As Boolean = True) As Boolean
        Dim bSuccess As Boolean = False
        ' The measure count is required only when bCheckMeasures is True; passing False skips
        ' straight to the site and customer checks.
        If bCheckMeasures AndAlso cmbNumMeasure.SelectedIndex <= -1 Then
            ' form not finished
            MsgBox("You must set the number of measures before you can edit measure information.", MsgBoxStyle.Exclamation, "CALRENEX")
            cmbNumMeasure.Focus()
        Else
            Dim rs As Recordset
            ' check project sites
            Dim bValidSite As Boolean = False
            Dim sSQL As String : sSQL = "SELECT COUNT(SiteID) FROM ProjectSite WHERE ProjectID =" & iProjID
            rs = WorkingDatabase.Execute(sSQL)
            ' The zero branch is reached only when the count equals the combo value, which means
            ' both are 0.
            If rs.Fields(0).Value > SafeCInt((cmbNumSite.Text)) Then
                'Must query user if they want to delete the extra link(s)
                If QueryRemoveSite() Then
                    ' One site at most is removed per call, so the count drops by one.
                    iNumSite = iNumSite - 1
                End If
            ElseIf rs.Fields(0).Value < SafeCInt((cmbNumSite.Text)) Then
                'User must manually create more sites
                MsgBox("Please finish updating customer site(s) first.", MsgBoxStyle.Exclamation, "CALRENEX")
            ElseIf rs.Fields(0).Value = 0 Then
                'User must manually create more sites
                MsgBox("Please create customer site(s) first.", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                bValidSite = True
            End If
            rs.Close()
            If Not bValidSite Then GoTo Skip

            ' check project customers
            Dim bValidCust As Boolean = False
            sSQL = "SELECT COUNT(CustomerID) FROM ProjectCustomer WHERE ProjectID =" & iProjID
            rs = WorkingDatabase.Execute(sSQL)
            ' Mirrors the site check above using ProjectCustomer links and cmbNumCust.
            If rs.Fields(0).Value > SafeCInt((cmbNumCust.Text)) Then
                'Must query user if they want to delete the extra link(s)
                If QueryRemoveCustomer() Then
                    iNumCust = iNumCust - 1
                End If
            ElseIf rs.Fields(0).Value < SafeCInt((cmbNumCust.Text)) Then
                'User must manually create more customers
                MsgBox("Please finish updating customer(s) first.", MsgBoxStyle.Exclamation, "CALRENEX")
            ElseIf rs.Fields(0).Value = 0 Then
                'User must manually create more customers
                MsgBox("Please create customer(s) first.", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                bValidCust = True
            End If
            rs.Close()
            If Not bValidCust Then GoTo Skip

            ' valid input
            bSuccess = True

        End If
Skip:
        Return bSuccess
    End Function
    ''' <summary>
    ''' The picker starts from the date shown in the label when it parses, otherwise from today. On
    ''' cancel, dInstallDate is reset to that start date with the time dropped and nothing is
    ''' written. Otherwise the label and both databases are updated.
    ''' </summary>
    Private Sub cmdEditInstallDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditInstallDate.Click
        Dim dStartDate As Date
        If (IsDate(lblAnticipatedInstallDate.Text)) Then
            dStartDate = CDate(lblAnticipatedInstallDate.Text)
        Else
            dStartDate = Now()
        End If
        Dim dResult As Date
        Dim iTask As MsgBoxResult = GetDateInput("Please select an anticipated installation date", dStartDate, Me, "", dResult)
        If iTask = MsgBoxResult.Cancel Or Not IsDate(dResult) Then
            dInstallDate = dStartDate.Date
        Else
            dInstallDate = dResult.Date
            lblAnticipatedInstallDate.Text = FormatDateTime(dInstallDate, DateFormat.ShortDate)
            ' The date is formatted with the invariant culture as month/day/year inside #
            ' delimiters, so the SQL literal is written month first whatever the user's regional
            ' settings are.
            WorkingDatabase.Execute("UPDATE Project SET AnticipatedInstallDate=#" & dInstallDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# WHERE ID=" & iProjID)
            FinalDatabase.Execute("UPDATE Project SET AnticipatedInstallDate=#" & dInstallDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# WHERE ID=" & iProjID)
        End If
    End Sub


    ''' <summary>
    ''' Offers the entries of cmbNumSite in a combo prompt and, on OK, selects the matching entry.
    ''' Only the combo selection changes here.
    ''' </summary>
    Private Sub PromptNumSites()
        Dim iSiteIndex As Integer
        Dim sSiteSizes(cmbNumSite.Items.Count - 1) As String
        For iSiteIndex = 0 To cmbNumSite.Items.Count - 1
            sSiteSizes(iSiteIndex) = cmbNumSite.Items.Item(iSiteIndex)
        Next iSiteIndex
        Dim sCurrentNumSites As String = cmbNumSite.SelectedItem
        ' A missing selection compares equal to "" in Visual Basic string comparison, so the
        ' prompt defaults to "1".
        If sCurrentNumSites = "" Then sCurrentNumSites = CStr(1)
        Dim sDefault As String
        Dim iTask As MsgBoxResult
        iTask = GetComboInput("Enter the number of sites that are part of this project", sCurrentNumSites, sSiteSizes, Me, "", sDefault)
        If iTask = MsgBoxResult.Ok Then
            SelMatchingItem(cmbNumSite, sDefault)
        End If
    End Sub

    ''' <summary>
    ''' When the project has no occupancy sensors, the sensor form is skipped by calling
    ''' ReturnFromForm as though that form had just closed. Otherwise this form is pushed onto
    ''' FormStack and hidden before the sensor form loads its data.
    ''' </summary>
    Private Sub EditOccupancySensors()
        If Not BELRAVELPeakLightingApp.HasOccupancySensors(iProjID) Then
            Me.ReturnFromForm("PeakOccupancySensor")
            Exit Sub
        End If

        PeakOccupancySensor.DefInstance.Show()
        FormStack.PushForm(Me)
        Me.Visible = False
        PeakOccupancySensor.DefInstance.DoFormDisplay(iProjID, iSponID, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes IncludePaybackCalc as 0 or 1 and then calls SaveUtilityRate, so the stored rate
    ''' follows the checkbox state. Turning the checkbox off blanks txtDiscountRate only on screen,
    ''' because the DiscountRate column is written only by SaveDiscountRate.
    ''' </summary>
    Private Sub cbFinancials_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbFinancials.CheckStateChanged
        Dim iIncludePayback As Integer
        Select Case cbFinancials.Checked
            Case False
                'Turn off
                cmbUtilityRate.Enabled = False
                chkDiscountRate.Enabled = False
                txtDiscountRate.Text = String.Empty
                txtDiscountRate.Enabled = False
                iIncludePayback = 0
            Case True
                'Turn on
                cmbUtilityRate.Enabled = True
                chkDiscountRate.Enabled = True
                txtDiscountRate.Enabled = True
                iIncludePayback = 1
        End Select

        'Save changes to master project table
        WorkingDatabase.Execute("UPDATE Project SET IncludePaybackCalc=" & iIncludePayback & " WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET IncludePaybackCalc=" & iIncludePayback & " WHERE ID=" & iProjID)
        SaveUtilityRate()
        GlobalVars.bModified = True
    End Sub
    Private Sub cmbUtilityRate_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbUtilityRate.SelectedIndexChanged
        SaveUtilityRate()
    End Sub
    ''' <summary>
    ''' For projects before 2005 nothing is written. The rate comes from the combo position, so
    ''' index 0 gives 0.13 and index 2 gives 0.15. When financials are off, 0.13 is stored.
    ''' </summary>
    Private Sub SaveUtilityRate()
        If GlobalVars.iProjectYear < 2005 Then Exit Sub 'NOT NECESSARY; LOCKED CONTROL IN PRIOR VERSIONS
        Dim dUtilityRate As Double
        If cbFinancials.Checked Then
            dUtilityRate = (cmbUtilityRate.SelectedIndex + 13) * 0.01
        Else
            dUtilityRate = 0.13
        End If
        WorkingDatabase.Execute("UPDATE Project SET UtilityRate=" & dUtilityRate & " WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET UtilityRate=" & dUtilityRate & " WHERE ID=" & iProjID)
        GlobalVars.bModified = True
    End Sub

    ''' <summary>
    ''' Index 2 is the only choice that enables cmdEditPayee, and it creates an empty payee when the
    ''' project has none. Other indices write back whatever PayeeID ProjectID2PayeeID returns.
    ''' bModified is set only for index 2.
    ''' </summary>
    Private Sub cmbPayee_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPayee.SelectedIndexChanged
        Dim iPayeeType As Integer = cmbPayee.SelectedIndex
        Dim iPayeeID As Integer = ProjectID2PayeeID(iProjID)
        If iPayeeType = 2 Then
            If iPayeeID = 0 Then
                iPayeeID = CreateNewEmptyPayee(iProjID)
            End If
            cmdEditPayee.Enabled = True
            GlobalVars.bModified = True
        Else
            cmdEditPayee.Enabled = False
        End If

        WorkingDatabase.Execute("UPDATE Project SET PayeeTypeID =" & iPayeeType & ", PayeeID = " & iPayeeID & " WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET PayeeTypeID =" & iPayeeType & ", PayeeID = " & iPayeeID & " WHERE ID=" & iProjID)
    End Sub
    ''' <summary>
    ''' SaveData runs before leaving this form. The form is then pushed and hidden in the same order
    ''' used in EditOccupancySensors.
    ''' </summary>
    Private Sub cmdEditPayee_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditPayee.Click
        If cmbPayee.SelectedIndex = 2 Then
            SaveData()
            frmThirdPartyPayee.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            frmThirdPartyPayee.DefInstance.DoFormDisplay()
        Else
            cmbPayee.Focus()
        End If
    End Sub
    Private Sub chkDiscountRate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDiscountRate.CheckStateChanged
        SaveDiscountRate()
    End Sub
    ''' <summary>
    ''' For projects before 2009 nothing is written. When checked, the benchmark value of 6.25 is
    ''' stored and the text box is cleared and locked. When unchecked, the typed value is stored
    ''' through SafeCDbl. This is called both when the checkbox changes and when the text box loses
    ''' focus, so edits to the text are saved too.
    ''' </summary>
    Private Sub SaveDiscountRate()
        If GlobalVars.iProjectYear < 2009 Then Exit Sub 'NOT NECESSARY; LOCKED CONTROL IN PRIOR VERSIONS
        Dim dDiscountRate As Double
        Select Case chkDiscountRate.Checked
            Case False
                txtDiscountRate.Enabled = True
                dDiscountRate = SafeCDbl(txtDiscountRate.Text)
            Case True
                txtDiscountRate.Text = String.Empty 'Change things back to benchmark
                txtDiscountRate.Enabled = False
                dDiscountRate = 6.25
        End Select
        WorkingDatabase.Execute("UPDATE Project SET DiscountRate=" & dDiscountRate & " WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET DiscountRate=" & dDiscountRate & " WHERE ID=" & iProjID)
        GlobalVars.bModified = True
    End Sub
    Private Sub txtDiscountRate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDiscountRate.LostFocus
        SaveDiscountRate()
    End Sub
    ''' <summary>
    ''' Only index 2 stores 2; index 1, index 0 and no selection (-1) all store 1.
    ''' </summary>
    Private Sub SaveCustomerType()
        Dim iCustomerType As Short
        If cmbCustomerType.SelectedIndex = 1 Then
            iCustomerType = 1
        ElseIf cmbCustomerType.SelectedIndex = 2 Then
            iCustomerType = 2
        Else
            iCustomerType = 1
        End If
        WorkingDatabase.Execute("UPDATE Project SET CustomerType=" & iCustomerType & " WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET CustomerType=" & iCustomerType & " WHERE ID=" & iProjID)
        GlobalVars.bModified = True
    End Sub
    ''' <summary>
    ''' The flag is set before saving, although SaveCustomerType also sets it.
    ''' </summary>
    Private Sub cmbCustomerType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        GlobalVars.bModified = True
        SaveCustomerType()
    End Sub
    ''' <summary>
    ''' Handles both the checkbox change and the text box losing focus. Unchecking hides the SEP
    ''' fields and empties the text, so SepProject is saved as an empty string.
    ''' </summary>
    Private Sub SaveUCFinancing(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSEPProject.LostFocus, cbUCFinance.CheckedChanged
        If cbUCFinance.Checked = True Then
            lblSEPProject.Visible = True
            txtSEPProject.Visible = True
        Else
            lblSEPProject.Visible = False
            txtSEPProject.Visible = False
            txtSEPProject.Text = ""
        End If

        ' Single quotes in the text are doubled so they stay inside the SQL string literal. The
        ' Boolean is concatenated as its text form.
        WorkingDatabase.Execute("UPDATE Project SET UCFinancing=" & cbUCFinance.Checked & ", SepProject='" & Replace(txtSEPProject.Text, "'", "''") & "' WHERE ID=" & iProjID)
        FinalDatabase.Execute("UPDATE Project SET UCFinancing=" & cbUCFinance.Checked & ", SepProject='" & Replace(txtSEPProject.Text, "'", "''") & "' WHERE ID=" & iProjID)
    End Sub
End Class
