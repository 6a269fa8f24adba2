' Lets the user edit the summary fields of each measure in the project held in the working
' database: site, meter, category, calculation method, install type, measure type, cost, salvage
' values, life and description. InitMeasureData reads the project, its measures and its sites into
' 1-based parallel arrays. Picking a measure in cmbSelMeasure saves the outgoing measure through
' SaveData and shows the new one through LoadData. The category, calculation method, install type
' and measure type combos form a chain: each handler rebuilds the next list and calls the next
' handler directly. cmdMeasureDetails checks the entries, creates the detail record for the chosen
' method and type, refreshes the working database and hides this form behind the detail form;
' DoFormDisplay shows it again. The flags bLoading and bModifiedInit bracket every change the code
' makes itself, so handlers neither mark the data as modified nor re-enter the save and load
' steps.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmMeasureData1
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	''' <summary>
	''' The one shared instance that DefInstance hands out; it is replaced whenever it is Nothing or
	''' has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmMeasureData1
	''' <summary>
	''' True only while DefInstance is constructing a replacement instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the shared form, building a new one on first use or after the previous one was
	''' disposed; the setter replaces it outright.
	''' </summary>
	Public Shared Property DefInstance() As frmMeasureData1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMeasureData1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMeasureData1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private iProjID As Short 'the project record's ID
	Private iSponID As Short 'the project's sponsor's ID
	''' <summary>
	''' Program type read from the Project row; iUtil is derived from it once, in InitMeasureData.
	''' </summary>
	Private iProgType As ProgramType
	''' <summary>
	''' Utility that filters the category, calculation method and measure type lists built in
	''' LoadCategoryBox, LoadCalcMethodBox and LoadMeasureTypeBox.
	''' </summary>
	Private iUtil As Utility
	''' <summary>
	''' Read from the Project row only for project years 2005 and later, otherwise fixed to the
	''' normal type; the peak lighting value makes SaveData and cmdMeasureDetails ignore the combos
	''' and force the measure type and method.
	''' </summary>
	Private iAppType As ApplicationType
	Private iProjNumMeasures As Short 'total number of measures for project
    ''' <summary>
    ''' Filled from index 1 by LoadMeasures, so measure n sits in slot n and at combo index n-1;
    ''' slot 0 is never used and at most 50 measures fit.
    ''' </summary>
    Private iMeasIDs(50) As Short 'record ID of the lines/measures
    ''' <summary>
    ''' Names parallel to iMeasIDs; LoadMeasureBox builds the combo text from them, and SaveData and
    ''' the selection handler keep them current.
    ''' </summary>
    Private sMeasNames(50) As String
	''' <summary>
	''' 1-based position of the measure shown in the controls; 0 means none yet, and SaveData does
	''' nothing while it is 0.
	''' </summary>
	Private iMeasNum As Short 'current line/measure
	Private iProjNumSites As Short 'total number of sites for project
    ''' <summary>
    ''' Site record IDs, filled from index 1 in InitMeasureData in the same way as iMeasIDs.
    ''' </summary>
    Private iSiteIDs(50) As Short 'record ID of the sites
    Private sSiteNames(50) As String
	''' <summary>
	''' 1-based position of the selected site; 0 means none, which blocks cmdMeasureDetails and
	''' leaves the meter list empty.
	''' </summary>
	Private iSiteNum As Short 'current site
	
	''' <summary>
	''' True while the code itself fills controls; the measure selection handler then skips its save
	''' and load step, and the site handler does not set bModified.
	''' </summary>
	Private bLoading As Boolean
	''' <summary>
	''' Set when the user in step mode agrees to enter details straight after picking a measure;
	''' DoFormDisplay then skips its "continue" prompt.
	''' </summary>
	Private bDoingExpress As Boolean
	
	''' <summary>
	''' Approach read from the measure row in LoadData; SaveData writes it back unchanged only when
	''' iAppState is above 3.
	''' </summary>
	Private iApproach As Short
	
	''' <summary>
	''' Early retirement answers for the current measure; loaded in LoadData and saved in SaveData,
	''' both only for project years 2004 and later.
	''' </summary>
	Private EarlyRetQ As New EarlyRetirement.EarlyRetirementQuestionnaire
	''' <summary>
	''' SaveData writes EarlyRetQ only while this is True; both LoadData and SaveData reset it to
	''' False.
	''' </summary>
	Private bSaveEarlyRetQ As Boolean
	
	''' <summary>
	''' Horizontal and vertical factors of the last scaling, recorded by ScaleCore.
	''' </summary>
	Private scaleX As Double = 1.0
	Private scaleY As Double = 1.0
	
    ''' <summary>
    ''' Calculation method each measure had when last synchronized, indexed like iMeasIDs; when the
    ''' current method differs, SetInitialMeasureMissingData runs for that measure and this entry is
    ''' updated.
    ''' </summary>
    Private iLastCalcMethod(50) As CalcMethod
	
	''' <summary>
	''' Prepares the form for a project: fills the life list, reads the first project row, loads
	''' measures and sites and fills the site and category combos, all inside the loading flags.
	''' </summary>
	Sub InitMeasureData()
		Dim year As Short
		Dim rs As ADODB.Recordset
        ' 2001 projects get lives of 0 to 20 years and every other year 5 to 25, so 21 entries
        ' either way; LoadData selects the stored life by its text.
        If iProjectYear = 2001 Then
            For year = 0 To 20
                cmbLife.Items.Add((CStr(year)))
            Next year
        Else
            For year = 5 To 25
                cmbLife.Items.Add((CStr(year)))
            Next year
        End If

        ' Both flags are raised before any combo is filled, so the handlers fired by that filling
        ' are not treated as user edits.
        bDoingExpress = False
        bModifiedInit = True
        bLoading = True

        ' Only the first returned project row is used; with no row the IDs stay 0 and the measure
        ' and site queries below run with project ID 0.
        rs = WorkingDatabase.Execute("SELECT * FROM Project WHERE ID > 0")
        If DatabaseFuncs.CountRecords(rs) > 0 Then
            iProjID = rs.Fields("ID").Value
            iSponID = rs.Fields("SponsorID").Value
            iProgType = SafeCInt(rs.Fields("ProgramTypeID"))
            iUtil = ProgramTypeID2UtilityID(iProgType)
            ' Project years before 2005 have no application type column value to use, so the
            ' normal type is assumed.
            If iProjectYear >= 2005 Then
                iAppType = SafeCInt(rs.Fields("ApplicationType"))
            Else
                iAppType = ApplicationType.NORMAL_SPC
            End If
        End If
		rs.Close()
        ' LoadMeasures filters on iProjID, so it must run after the project row has been read.
        LoadMeasures()
        LoadMeasureBox()

		' Sites are joined through ProjectSite and ordered by ID, so site n is the nth row; the
		' same ordering defines the site numbers LoadData looks up.
		rs = WorkingDatabase.Execute("SELECT s.* FROM Site s, ProjectSite ps WHERE s.ID > 0 AND ps.ProjectID = " & iProjID & " AND ps.SiteID = s.ID ORDER BY ID")
		
		iProjNumSites = 0
		Do Until rs.EOF
			iProjNumSites = iProjNumSites + 1
            iSiteIDs(iProjNumSites) = rs.Fields("ID").Value
            sSiteNames(iProjNumSites) = Trim(rs.Fields("Name").Value)
			rs.MoveNext()
		Loop 
		rs.Close()
		' No site is current until LoadData reads one, unless LoadSiteBox below auto-selects a
		' sole site.
		iSiteNum = 0
        ' With exactly one site, LoadSiteBox selects it; that runs the site handler and loads its
        ' meters, and since bLoading is still True, bModified is not set.
        LoadSiteBox()
        ' The category list gets no selection here, so the category chain first runs when LoadData
        ' selects the category of a measure.
        LoadCategoryBox()

		Utils.SetFormHeader(Me, "Measure Summary Information", "")
		bLoading = False
        PositionForm(Me, False)
        ' Clearing the flags only at the end keeps every change made during initialisation from
        ' counting as a user edit.
        bModifiedInit = False

    End Sub
	
	''' <summary>
	''' Any user change of life marks the form as modified; the same pattern recurs in the other
	''' simple change handlers.
	''' </summary>
	Private Sub cmbLife_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLife.SelectedIndexChanged
		bModified = True
	End Sub
	
    ''' <summary>
    ''' A new measure type can change whether the demand response box is locked and whether cost and
    ''' life are editable, so both are re-evaluated; LoadMeasureTypeBox also calls this handler
    ''' directly.
    ''' </summary>
    Private Sub cmbMeasureType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMeasureType.SelectedIndexChanged
		bModified = True
        EnableHasDR()
        EnableCostField()
	End Sub
	
	Private Sub cmbMeter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMeter.SelectedIndexChanged
		bModified = True
	End Sub
	
	''' <summary>
	''' Switches the current measure: sets the navigation buttons, saves the outgoing measure,
	''' rebuilds the list so an edited name shows, and loads the incoming one; for example, going
	''' from measure 2 to combo index 3 saves measure 2, reselects index 3, sets iMeasNum to 4 and
	''' shows "Measure 4 of N".
	''' </summary>
	Private Sub cmbSelMeasure_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSelMeasure.SelectedIndexChanged
        Dim newMeas As Short
        ' Clearing the combo also raises this event with index -1, which is ignored here.
        If cmbSelMeasure.SelectedIndex >= 0 Then
            newMeas = cmbSelMeasure.SelectedIndex + 1
            If newMeas = 1 Then
                SpcNavBar1.BackEnabled = False
            Else
                SpcNavBar1.BackEnabled = True
            End If
            ' Next is disabled on the last measure and always in hybrid mode, where the Finish
            ' action moves on instead.
            If newMeas = iProjNumMeasures Or iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
                SpcNavBar1.NextEnabled = False
            Else
                SpcNavBar1.NextEnabled = True
            End If
            ' Only a real change made outside loading triggers the save and load; this keeps the
            ' reselection below and the direct calls from DoFormDisplay from saving twice.
            If iMeasNum <> newMeas And bLoading = False Then
                bModifiedInit = True
                bLoading = True
                ' On the first selection after Load, iMeasNum is 0 and nothing needs saving.
                If iMeasNum > 0 Then
                    sMeasNames(iMeasNum) = txtName.Text
                    SaveData()
                    ' LoadMeasureBox clears the items, which drops the selection; it is set again
                    ' so the combo keeps showing the chosen measure, and the re-raised event is
                    ' ignored because bLoading is True.
                    LoadMeasureBox()
                    cmbSelMeasure.SelectedIndex = newMeas - 1
                End If
                iMeasNum = newMeas
                ' The total in the header is the number of combo items, which equals
                ' iProjNumMeasures after LoadMeasureBox.
                Utils.SetFormHeader(Me, "Measure Summary Information", "Measure " & iMeasNum & " of " & cmbSelMeasure.Items.Count)
                LoadData()
                bModifiedInit = False
                bLoading = False
                ' In step mode the step-by-step helper runs first; with express entry, a Yes
                ' answer opens the detail form at once by clicking the details button.
                If iEntryMode = DataEntryMode.MODE_STEP Then
                    ProcessStepByStep(Me)
                    If bExpressEntry Then
                        Dim result As MsgBoxResult = MsgBox("Would you like to enter the details for this measure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                        If result = MsgBoxResult.Yes Then
                            bDoingExpress = True
                            Me.cmdMeasureDetails.PerformClick()
                        Else
                            bDoingExpress = False
                        End If

                    End If
                End If
            End If
        End If
    End Sub
	
	''' <summary>
	''' Site numbers are 1-based, so a cleared selection (index -1) gives 0 and LoadMeterBox then
	''' leaves the meter list empty.
	''' </summary>
	Private Sub cmbSelSite_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSelSite.SelectedIndexChanged

		If Not bLoading Then bModified = True
		iSiteNum = cmbSelSite.SelectedIndex + 1
        ' The label mirrors the combo text because in hybrid mode the combo is hidden and the
        ' label is shown instead.
        lblSelectedSite.Text = cmbSelSite.Text
        LoadMeterBox()
    End Sub
	
	''' <summary>
	''' Back saves the current measure and the form position before returning to the previous page
	''' and telling the application scope form that this form is done.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
        frmApplicationScope.DefInstance.ReturnFromForm("frmMeasureData1")
	End Sub
	
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub
	
    ''' <summary>
    ''' Home saves the measure and the position like Back but goes to the main page without
    ''' notifying the application scope form.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub


    ''' <summary>
    ''' Checks the entries, warns about eligibility, then creates the detail record that matches the
    ''' calculation method and measure type, refreshes the working database and opens the detail
    ''' form over this one; each failed check shows a message and returns before anything is opened.
    ''' </summary>
    Private Sub cmdMeasureDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasureDetails.Click
        Dim newMeas As Short, doContinue As Boolean
        Dim sMsg As String
        Dim iMeasType As MeasureType
        Dim dlg As System.Windows.Forms.Form
        Dim iCalcMethod As CalcMethod
        Dim iUtility As Utility
        Dim utilName As String
        Dim stregMsg As String
        Dim linkMsgBox As New HyperlinkMessageBox
        Dim utility2URLString As String

        iMeasType = DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text)
        ' Not binds more loosely than =, so this rejects the peak lighting measure type whenever
        ' the project is not a peak lighting application.
        If Not iAppType = ApplicationType.BELRAVEL_PEAK_LIGHTING And iMeasType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING Then
            BELRAVELPeakLightingApp.ShowUnallowedMessage()
            Exit Sub
        End If
        ' A name of only spaces counts as empty.
        If Trim(txtName.Text) = "" Then
            MsgBox("Please give this measure a name.", MsgBoxStyle.Exclamation, "CALRENEX")
            Exit Sub
        End If
        If Utils.bHasIllegalChars(txtName.Text) Then
            MsgBox("Measure name contains illegal characters, please remove any /, \, :, *, ?, """", <, >, or | characters")
            txtName.Focus()
            Exit Sub
        End If
        ' BELRAVEL peak lighting projects skip the calc method and cost checks.
        If Not iAppType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            'cost not required for PrescribedMeasures, calcmethod not required for BELRAVEL PeakLighting projects
            If cmbCalcMethod.Enabled And (cmbCalcMethod.SelectedIndex < 0 Or RTrim(cmbCalcMethod.Text) = "") Then
                MsgBox("Invalid Calulation Method.", MsgBoxStyle.Exclamation, "CALRENEX")
                Exit Sub
            End If
            ' A parsed cost of zero or less is rejected, and focus moves to the cost box.
            If txtCost.Enabled And SafeCDbl(txtCost.Text) <= 0# Then
                MsgBox("The cost of this measure is required.", MsgBoxStyle.Exclamation, "CALRENEX")
                txtCost.Focus()
                Exit Sub
            End If
        End If
        ' Every measure must have a meter, even when cost and method checks were skipped.
        If Trim(cmbMeter.Text) = "" Then
            MsgBox("Meter ID is required for this measure.", MsgBoxStyle.Exclamation, "CALRENEX")
            Exit Sub
        End If
        If iMeasType = MeasureType.TYPE_BOILER Then
            'check to make sure that if the utility is BELRAVEL, they're not trying to put in a gas measure
            If Id2Name(iUtilityMeterNum2UtilityID(Trim(Mid(cmbMeter.Text, InStr(cmbMeter.Text, " - ") + 3))), "Utility") = "BELRAVEL" Then
                newMeas = MsgBox("Gas measures are not eligible in BELRAVEL's service territory." & vbCrLf & "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                If newMeas = MsgBoxResult.No Then Exit Sub
            End If
        End If
        'determine if this is a EngageMeasure, the dlg to be displayed after edit button is clicked
        If iAppType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            ' The forced values match what SaveData writes for this application type, so the
            ' checks and the dispatch below agree with the stored row.
            iMeasType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
            iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS
        Else
            iCalcMethod = CalcMethodName2ID(cmbCalcMethod.Text)
            iMeasType = DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text)
        End If

        ' A method different from the one last synchronized reinitializes the measure's
        ' missing-data record before the save; iLastCalcMethod is then brought up to date so this
        ' runs once per change.
        If iCalcMethod <> iLastCalcMethod(iMeasNum) Then
            DatabaseFuncs.SetInitialMeasureMissingData(iMeasIDs(iMeasNum), iMeasType, iCalcMethod)
            iLastCalcMethod(iMeasNum) = iCalcMethod
        End If

        ' The measure is saved before the eligibility prompts, so answering No below still keeps
        ' the entered summary data.
        SaveData()
        SavePosition(Me, False)
        ' doContinue records whether the working database must be refreshed; dlg stays Nothing
        ' when no detail form fits, and then no form opens.
        doContinue = False
        dlg = Nothing

        ' show some interesting information if tiggered
        iUtility = ProjectID2UtilityID(iProjID)
        utilName = Id2Name(iUtility, "Utility")
        utility2URLString = Utils.UtilityIDToURL(iUtility)

        ' For 2001 projects only three measure types are warned about, and only for two fixed
        ' utility names.
        If iProjectYear = 2001 Then
            If iMeasType = MeasureType.TYPE_LIGHTING Or iMeasType = MeasureType.TYPE_VSD Or iMeasType = MeasureType.TYPE_HVAC Then
                If (utilName = "BELRAVEL") Or (utilName = "PG&E") Then
                    stregMsg = "The Statewide Customized Offering program for " & utilName & " may consider the selected measure ineligible as it is included in the Express Efficiency program." & vbCrLf & "Please refer to " & utility2URLString
                    stregMsg = stregMsg & " for further information." & vbCrLf & vbCrLf & "Do you wish to continue?"

                    newMeas = linkMsgBox.ShowMessageWithLink(stregMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)
                    If newMeas = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        ElseIf iProjectYear = 2002 Then

            ' For 2002 a boiler in the named utility gets the gas warning; otherwise, because this
            ' is an ElseIf, any non-large project gets the other-program warning unless its type
            ' is air compressor, economizer cycle or general.
            If (iMeasType = MeasureType.TYPE_BOILER) And (utilName = "BELRAVEL") Then

                stregMsg = "Gas measures are not eligible in BELRAVEL's service territory."
                stregMsg = stregMsg & vbCrLf & vbCrLf & "Do you wish to continue?"

                newMeas = linkMsgBox.ShowMessageWithLink(stregMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)

                If newMeas = MsgBoxResult.No Then
                    Exit Sub
                End If

            ElseIf (iProjType <> ProjectType.PROJECT_LARGE) And _
                            iMeasType <> MeasureType.TYPE_AIR_COMP And _
                            iMeasType <> MeasureType.TYPE_ECONO_CYCLE And _
                            iMeasType <> MeasureType.TYPE_GENERAL Then
                stregMsg = "The Statewide Customized Offering program for " & utilName & " may consider the selected measure ineligible as it is included in the Express Efficiency program." & vbCrLf & "Please refer to " & utility2URLString
                stregMsg = stregMsg & " for further information." & vbCrLf & vbCrLf & "Do you wish to continue?"

                newMeas = linkMsgBox.ShowMessageWithLink(stregMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)
                If newMeas = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        ElseIf iProjectYear = 2003 Then

            ' 2003 repeats the 2002 rules, also exempts dairy pumps, and gives cool roofs their
            ' own text.
            If (iMeasType = MeasureType.TYPE_BOILER) And (utilName = "BELRAVEL") Then

                stregMsg = "Gas measures are not eligible in BELRAVEL's service territory."
                stregMsg = stregMsg & vbCrLf & vbCrLf & "Do you wish to continue?"

                newMeas = linkMsgBox.ShowMessageWithLink(stregMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)

                If newMeas = MsgBoxResult.No Then
                    Exit Sub
                End If

            ElseIf (iProjType <> ProjectType.PROJECT_LARGE) And _
                            iMeasType <> MeasureType.TYPE_AIR_COMP And _
                            iMeasType <> MeasureType.TYPE_ECONO_CYCLE And _
                            iMeasType <> MeasureType.TYPE_DAIRY_PUMP And _
                            iMeasType <> MeasureType.TYPE_GENERAL Then

                ' The cool roof text replaces the generic warning; both end with the same continue
                ' question and link.
                If iMeasType = MeasureType.TYPE_COOLROOF Then
                    stregMsg = "The installation of a Cool Roof on an existing building is eligible for Statewide Customized Offering incentives. The Cool Roof can be installed on an existing roof or installed as part of a renovation project involving the roof. " & _
                                    " Cool Roof installed as part of a new construction project are not eligible. Sites with Service Agreements less than 500 kW are required to apply to the Express Efficiency Program. " & _
                                    "Contact the Utility Administer for more information. " & vbCrLf & "Please refer to " & utility2URLString
                    stregMsg = stregMsg & " for further information." & vbCrLf & vbCrLf & "Do you wish to continue?"
                Else
                    stregMsg = "The Statewide Customized Offering program for " & utilName & " may consider the selected measure ineligible as it is included in the Express Efficiency program." & vbCrLf & "Please refer to " & utility2URLString
                    stregMsg = stregMsg & " for further information." & vbCrLf & vbCrLf & "Do you wish to continue?"
                End If

                newMeas = linkMsgBox.ShowMessageWithLink(stregMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)
                If newMeas = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        Else
            'for year 2004 and beyond
            If iMeasType = MeasureType.TYPE_BOILER AndAlso utilName = "BELRAVEL" Then

                stregMsg = "Gas measures are not eligible in BELRAVEL's service territory."
                stregMsg = stregMsg & vbCrLf & vbCrLf & "Do you wish to continue?"

                newMeas = linkMsgBox.ShowMessageWithLink(stregMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)

                If newMeas = MsgBoxResult.No Then
                    Exit Sub
                End If

            End If
        End If

        ' Lighting measures get the 20 percent rule prompt in one wording for 2002 and another for
        ' 2003 to 2005; later years get none.
        If iMeasType = MeasureType.TYPE_LIGHTING Then
            If iProjectYear = 2002 Then
                sMsg = "Lighting measures may only be performed as part of a comprehensive retrofit. "
                sMsg = sMsg & "At least 20% of the total project savings must come from other non-lighting or "
                sMsg = sMsg & "lighting control measures such as occupancy sensors, daylighting, "
                sMsg = sMsg & "AC&R, VSD, refrigeration, etc."
                sMsg = sMsg & vbCrLf & vbCrLf & "Do you wish to continue?"

                newMeas = linkMsgBox.ShowMessageWithLink(sMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)

                If newMeas = MsgBoxResult.No Then Exit Sub
            ElseIf iProjectYear > 2002 And iProjectYear < 2006 Then
                sMsg = "Projects that include T-12 to T-8 fluorescent lighting replacement measures must include other measures (lighting controls, HID lighting, or non-lighting measures such as, occupancy sensors, daylighting, AC&&R, VSD, etc.) that account for at least 20 percent of the project’s total energy savings. (See Section 2.3.1)" & vbCrLf & vbCrLf & "Do you wish to continue?"
                newMeas = linkMsgBox.ShowMessageWithLink(sMsg, utility2URLString, MsgBoxStyle.YesNo, "CALRENEX", Nothing)
                If newMeas = MsgBoxResult.No Then Exit Sub
            End If
        End If

        ' With bAllowEngage off, measured savings for the listed HVAC, VSD, window and cool roof
        ' types stops here with an information message, after the summary data has already been
        ' saved.
        If Not bAllowEngage And iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS Then
            If (iMeasType = MeasureType.TYPE_CHILLER_VSD _
                 Or iMeasType = MeasureType.TYPE_COOLING_TOWER_VSD _
                 Or iMeasType = MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_ECONO_CYCLE _
                 Or iMeasType = MeasureType.TYPE_ECONO_CYCLE_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_HVAC _
                 Or iMeasType = MeasureType.TYPE_HVAC_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_HVAC_VSD_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_VSD _
                 Or iMeasType = MeasureType.TYPE_VAV_RETROFIT_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE _
                 Or iMeasType = MeasureType.TYPE_COOLROOF_ENGAGE) Then
                MsgBox("The selected measure is currently under development.", MsgBoxStyle.Information, "CALRENEX")
                Exit Sub
            End If
        End If

        ' Both a measure and a site must be chosen, because the dispatch and CallDoFormDisplay
        ' index iMeasIDs and iSiteIDs with them.
        If iMeasNum > 0 And iSiteNum > 0 Then
            ' Calculated savings supports only lighting, lighting control, HVAC, VSD and air
            ' compressor measures; the listed unsupported types get a message, and any unlisted
            ' type falls through with no form.
            Select Case iCalcMethod
                Case CalcMethod.METHOD_CALC_SAVINGS
                    Select Case iMeasType
                        Case MeasureType.TYPE_GENERAL
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for general measures.")
                        Case MeasureType.TYPE_LIGHTING
                            ' A creation result of -1 only leaves doContinue False; dlg is still
                            ' assigned, so the form opens unless a type or method change below
                            ' sets doContinue.
                            If CreateCSEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCalcSavings1.DefInstance
                        Case MeasureType.TYPE_LIGHTING_CONTROL
                            If CreateCSEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCalcSavings1.DefInstance
                        Case MeasureType.TYPE_HVAC
                            If CreateCSEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCalcSavings1.DefInstance
                        Case MeasureType.TYPE_VSD
                            If CreateCSEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCalcSavings1.DefInstance
                        Case MeasureType.TYPE_BOILER
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for boiler replacement.")
                        Case MeasureType.TYPE_PVSD
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for process VSD.")
                        Case MeasureType.TYPE_INJ_MOLD
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for injection molders.")
                        Case MeasureType.TYPE_MOTOR
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for motor replacement.")
                        Case MeasureType.TYPE_AIR_COMP
                            If CreateAirCompEntry(iMeasIDs(iMeasNum), CalcMethod.METHOD_CALC_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmCSAirComp1.DefInstance
                        Case MeasureType.TYPE_ECONO_CYCLE
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) _
                                        & " can not be used for " _
                                        & DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_ECONO_CYCLE) & ".")
                        Case MeasureType.TYPE_DAIRY_PUMP
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " can not be used for dairy pumps.")
                    End Select
                ' Measured savings creates the type's own detail record; economizer cycle, chiller
                ' VSD and cooling tower VSD reuse the HVAC record and form, and every engage type
                ' shares the EngageMeasure table and one container form, told apart by the type
                ' passed in.
                Case CalcMethod.METHOD_MEASURED_SAVINGS
                    Select Case iMeasType
                        Case MeasureType.TYPE_GENERAL
                            MsgBox(CalcMethodID2Name(CalcMethod.METHOD_MEASURED_SAVINGS) & " can not be used for general measures.")
                        Case MeasureType.TYPE_LIGHTING
                            If CreateLightingEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmLighting1.DefInstance
                        Case MeasureType.TYPE_LIGHTING_CONTROL
                            If CreateLightingControlEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmLightingControl1.DefInstance
                        Case MeasureType.TYPE_HVAC
                            If CreateHVACEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmHVACClgUnit1.DefInstance
                        Case MeasureType.TYPE_VSD
                            If CreateVSDEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmHvacVSD1.DefInstance
                        Case MeasureType.TYPE_BOILER
                            If CreateBoilerEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmNewBoiler1.DefInstance
                        Case MeasureType.TYPE_PVSD
                            If CreatePVSDEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCMPVSD1.DefInstance
                        Case MeasureType.TYPE_INJ_MOLD
                            If CreateInjMolderEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmInjMolder1.DefInstance
                        Case MeasureType.TYPE_MOTOR
                            If CreateMotorEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCMMotors1.DefInstance
                        Case MeasureType.TYPE_AIR_COMP
                            If CreateAirCompEntry(iMeasIDs(iMeasNum), CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            ' Air compressor measures use one form up to 2003 and another from
                            ' 2004.
                            If iProjectYear <= 2003 Then
                                dlg = frmCMAirComp1.DefInstance
                            Else
                                dlg = frmAirComp04_1.DefInstance
                            End If
                        Case MeasureType.TYPE_ECONO_CYCLE
                            If CreateHVACEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmHVACClgUnit1.DefInstance
                        Case MeasureType.TYPE_DAIRY_PUMP
                            If CreateDairyPumpEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCSDairyPumps1.DefInstance
                        Case MeasureType.TYPE_COOLROOF
                            If CreateCoolRoofEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmCoolRoof1.DefInstance
                        Case MeasureType.TYPE_CHILLER_VSD
                            If CreateHVACEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmHVACClgUnit1.DefInstance
                        Case MeasureType.TYPE_DEMAND_CONTROL_VENT
                            ' CreateMeasureEntry is given the detail table name, the type and the
                            ' method, so many measure types share one creation routine.
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "DCVMeasure", MeasureType.TYPE_DEMAND_CONTROL_VENT, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmDCV1.DefInstance
                        Case MeasureType.TYPE_GARAGE_CO_SENSOR
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "COSensorMeasure", MeasureType.TYPE_GARAGE_CO_SENSOR, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmCOSensor1.DefInstance
                        Case MeasureType.TYPE_WET_CLEANING
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "WetCleaningMeasure", MeasureType.TYPE_WET_CLEANING, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmWetCleaning1.DefInstance
                        Case MeasureType.TYPE_PULSE_COOLING
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "PCDMeasure", MeasureType.TYPE_PULSE_COOLING, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmPCD1.DefInstance
                        Case MeasureType.TYPE_DRIP_IRRIGATION
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "DripIrrigationMeasure", MeasureType.TYPE_DRIP_IRRIGATION, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmDripIrrigation1.DefInstance
                        Case MeasureType.TYPE_PUMP_OFF_CONTROL
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "PumpOffControllerMeasure", MeasureType.TYPE_PUMP_OFF_CONTROL, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmPumpOffController1.DefInstance
                        Case MeasureType.TYPE_WASTEWATER_RETRO
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "WastewaterMeasure", MeasureType.TYPE_WASTEWATER_RETRO, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmWasteWater1.DefInstance
                        Case MeasureType.TYPE_THERMAL_OXIDIZER
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "ThermalOxidizerMeasure", MeasureType.TYPE_THERMAL_OXIDIZER, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmThermalOxidizers1.DefInstance
                        Case MeasureType.TYPE_PROCESS_CHILLER
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "ProcessChillerMeasure", MeasureType.TYPE_PROCESS_CHILLER, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmProcessChiller1.DefInstance
                        Case MeasureType.TYPE_REFRIGERATED_TANK
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "TankinsMeasure", MeasureType.TYPE_REFRIGERATED_TANK, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = Tankins1.DefInstance
                        Case MeasureType.TYPE_COOLING_TOWER_VSD
                            If CreateHVACEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmHVACClgUnit1.DefInstance
                        Case MeasureType.TYPE_RAPID_CLOSE_DOORS
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "RCDoorMeasure", MeasureType.TYPE_RAPID_CLOSE_DOORS, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = RCDoors1.DefInstance
                        Case MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                            If CreatePeakLightingEntry(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmPeakLighting1.DefInstance
                        Case MeasureType.TYPE_STEAM_TRAP
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "SteamTrapMeasure", MeasureType.TYPE_STEAM_TRAP, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = SteamTrap1.DefInstance
                        Case MeasureType.TYPE_LOW_SHGC_WINDOWS
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "LowSHGCWindowsMeasure", MeasureType.TYPE_LOW_SHGC_WINDOWS, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = LowSHGCWindows1.DefInstance
                        Case MeasureType.TYPE_PUMPING_SYSTEM
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "PumpSystemMeasure", MeasureType.TYPE_PUMPING_SYSTEM, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = PumpSystem1.DefInstance
                        Case MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_ECONO_CYCLE_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_ECONO_CYCLE_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_HVAC_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_HVAC_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_HVAC_VSD_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_HVAC_VSD_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_VAV_RETROFIT_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_VAV_RETROFIT_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                        Case MeasureType.TYPE_FAN_SYSTEM
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "FanSystemMeasure", MeasureType.TYPE_FAN_SYSTEM, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = FanSystem1.DefInstance
                        Case MeasureType.TYPE_COOLROOF_ENGAGE
                            If CreateMeasureEntry(iMeasIDs(iMeasNum), "EngageMeasure", MeasureType.TYPE_COOLROOF_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS) <> -1 Then doContinue = True
                            dlg = frmEngageMeasureContainer
                    End Select
                ' Prescribed measures create no record here and always force a refresh before the
                ' prescribed form opens.
                Case CalcMethod.METHOD_PRESCRIBED
                    doContinue = True
                    dlg = frmPrescribedMeasures1.DefInstance
                ' Any other method is chosen by type: demand response opens the incentive form,
                ' five market transformation types get their own record, and every other type
                ' becomes a general measure.
                Case Else
                    Select Case iMeasType
                        Case MeasureType.TYPE_PGE_DEMAND_RESPONSE
                            dlg = PeakIncentive.DefInstance
                            doContinue = True
                        Case MeasureType.TYPE_INT_BALLAST_CMH_LAMP, MeasureType.TYPE_RETRO_T5_LIGHTING, MeasureType.TYPE_ECM_CONDENSOR_FAN, MeasureType.TYPE_HIGH_EFF_POOL_HEATER, MeasureType.TYPE_COMMERCIAL_LAUNDRY
                            If CreateMarketTransformationMeasure(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmMarketTransformation
                            ' The end use from the category combo is stored on the new record,
                            ' since these types do not derive it from the measure type alone.
                            SetIntegerField("EndUseID", "MarketTransformationMeasure", "ID=" & iMeasIDs(iMeasNum), Utils.EndUseTypeStrToID(cmbCategory.Text), Nothing)
                        Case Else
                            If CreateGeneralMeasure(iMeasIDs(iMeasNum)) <> -1 Then doContinue = True
                            dlg = frmGeneral1.DefInstance
                            SetIntegerField("EndUseID", "GeneralMeasure", "ID=" & iMeasIDs(iMeasNum), Utils.EndUseTypeStrToID(cmbCategory.Text), Nothing)
                    End Select
            End Select
            ' A stored type or method that differs from the form is corrected and forces a
            ' refresh, so changing either always reloads the working data.
            If DatabaseFuncs.LookupMeasureType(iMeasIDs(iMeasNum)) <> iMeasType Then
                SetMeasureType(iMeasIDs(iMeasNum), iMeasType)
                doContinue = True
            End If
            If LookupMeasureCalcMethod(iMeasIDs(iMeasNum)) <> iCalcMethod Then
                DatabaseFuncs.SetMeasureCalcMethod(iMeasIDs(iMeasNum), iCalcMethod)
                doContinue = True
            End If
            ' The working data is copied out first, then cleared, then reloaded for the project;
            ' labels show "&&" as a single "&", so the name is converted back before use.
            If doContinue Then
                CopyFromWorkingDB(Nothing)
                ClearWorkingDB()

                CopyToWorkingDB(Replace(lblProjName.Text, "&&", "&"), Nothing)
            End If
            ' BeginMeasure records which measure the detail form belongs to; this form is pushed
            ' on the stack and hidden, and the detail form receives the project, sponsor, site and
            ' measure IDs.
            If dlg IsNot Nothing Then

                'Sets current form and corresponding measure ID for use in tracking each others assessments.
                FormStack.BeginMeasure((iMeasIDs(iMeasNum)))

                dlg.Show()
                FormStack.PushForm(Me)
                Me.Visible = False
                CallDoFormDisplay(iProjID, iSponID, iSiteIDs(iSiteNum), iMeasIDs(iMeasNum), dlg)
            End If

        Else
            ' Reached when no measure or no site is chosen.
            MsgBox("Please enter all data before editing measure.", MsgBoxStyle.Exclamation, "CALRENEX")
        End If
    End Sub
	
	''' <summary>
	''' Moves to the next measure and lets the selection handler do the save and load; Next is
	''' disabled on the last measure, so the index stays in range.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		cmbSelMeasure.SelectedIndex = cmbSelMeasure.SelectedIndex + 1
	End Sub

    ''' <summary>
    ''' Finishes editing: runs the required-field check and the gas warning, saves, resynchronizes
    ''' the calculation method of every stored measure, then either opens details in hybrid mode or
    ''' returns to the previous page.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        Dim measCalcMethod As CalcMethod
        Dim i As Short, result As Short
        Dim sql As String
        Dim rs As ADODB.Recordset
        If Not CheckRequired(Me) Then Exit Sub
        ' Measure type ID 4 gets the same utility name check as the details button, but only when
        ' a meter is selected.
        If DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text) = 4 Then
            If cmbMeter.SelectedIndex >= 0 Then
                'check to make sure that if the utility is BELRAVEL, they're not trying to put in a gas measure
                If Id2Name(iUtilityMeterNum2UtilityID(Trim(Mid(cmbMeter.Text, InStr(cmbMeter.Text, " - ") + 3))), "Utility") = "BELRAVEL" Then
                    result = MsgBox("Gas retrofits are ineligible in BELRAVEL's service territory." & vbCrLf & "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                    If result = MsgBoxResult.No Then Exit Sub
                End If
            End If
        End If

        SaveData()

        ' The loop covers the whole array up to its upper bound of 50, not just iProjNumMeasures,
        ' and skips slots whose ID is 0 or less.
        For i = 1 To UBound(iMeasIDs)
            If iMeasIDs(i) > 0 Then
                sql = "SELECT CalcMethodID FROM Measure WHERE ID =" & iMeasIDs(i)
                rs = WorkingDatabase.Execute(sql)
                ' A measure with no row gives an empty recordset, so BOF skips it without reading
                ' a field.
                If Not rs.BOF Then
                    measCalcMethod = CInt(rs.Fields("CalcMethodID").Value)
                    If measCalcMethod <> iLastCalcMethod(i) Then
                        ' The stored method is compared with the last synchronized one, so
                        ' measures changed in other forms are reinitialized too.
                        DatabaseFuncs.SetInitialMeasureMissingData(iMeasIDs(i), LookupMeasureType(iMeasIDs(i)), measCalcMethod)
                        iLastCalcMethod(i) = measCalcMethod
                    End If
                End If
                rs.Close()
                rs = Nothing
            End If

        Next i

        SavePosition(Me, False)

        ' In hybrid mode Finish goes through the full details handler, with all its checks,
        ' instead of leaving the form.
        If iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            cmdMeasureDetails_Click(cmdMeasureDetails, New System.EventArgs())
        Else
            FormStack.GotoPrevPage(Me)
            frmApplicationScope.DefInstance.ReturnFromForm("frmMeasureData1")
        End If
    End Sub
	
	''' <summary>
	''' Saves without leaving: the current measure is written, the list is rebuilt, the working data
	''' is copied out, and the measure is reloaded from the database.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		Dim newMeas As Short
		' The same BELRAVEL warning as in cmdOK_Click; answering No skips the save.
		If DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text) = 4 Then
            If cmbMeter.SelectedIndex >= 0 Then
                'check to make sure that if the utility is BELRAVEL, they're not trying to put in a gas measure
                If Id2Name(iUtilityMeterNum2UtilityID(Trim(Mid(cmbMeter.Text, InStr(cmbMeter.Text, " - ") + 3))), "Utility") = "BELRAVEL" Then
                    newMeas = MsgBox("Gas retrofits are ineligible in BELRAVEL's service territory." & vbCrLf & "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
                    If newMeas = MsgBoxResult.No Then Exit Sub
                End If
            End If
        End If
        ' A No answer above returns before this point, so nothing is saved.
        SaveData()
		If iMeasNum > 0 Then
			sMeasNames(iMeasNum) = txtName.Text
			' bLoading stops the selection handler from saving and reloading while the rebuilt
			' list is reselected.
			bLoading = True
			
			LoadMeasureBox()
			cmbSelMeasure.SelectedIndex = iMeasNum - 1
			bLoading = False
		End If
        ' After copying out, LoadData rereads the row so the controls show the stored, formatted
        ' values.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub
	
	Private Sub frmMeasureData1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' The form is repositioned on each activation, matching the saves done on deactivation and
        ' when leaving.
        PositionForm(Me, False)
	End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Layout is adjusted before the data load so the demand response box is visible when
    ''' InitMeasureData fills the controls; EarlyRetQ gets the project year and customer type before
    ''' any measure is loaded into it.
    ''' </summary>
    Private Sub frmMeasureData1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        RearrangeFields()

        SetFormColors(Me)

        EarlyRetQ.ProjectYear = iProjectYear
        EarlyRetQ.CustomerType = iProjType
        bSaveEarlyRetQ = False
        InitMeasureData()
        ' In hybrid mode each measure has its own site shown in a label, Next is off, and details
        ' open only through Finish.
        If iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            SpcNavBar1.NextEnabled = False
            lblSelectedSite.Visible = True
            cmbSelSite.Visible = False
            cmdMeasureDetails.Visible = False
        End If
        ' Reset after InitMeasureData so the first measure selection finds nothing to save.
        iMeasNum = 0
        SetToolTips(Me)
    End Sub


    ''' <summary>
    ''' For the demand response application the measure type combo takes half the install combo's
    ''' width to leave room for the check box; for example, 300 pixels gives 150, while other
    ''' applications use the full width and hide the box.
    ''' </summary>
    Private Sub RearrangeFields()

        'rearranges form components when the application is of the 'demand response' type

        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()

        'need to rearrange measure types to make room for extra checkbox
        If iApplicationType = ApplicationType.PGE_DR Then
            cmbMeasureType.Width = CInt(Me.cmbNewInstall.Width / 2)
            lblHasDR.Visible = True
            chkHasDR.Visible = True
        Else
            cmbMeasureType.Width = Me.cmbNewInstall.Width
            lblHasDR.Visible = False
            chkHasDR.Visible = False
        End If

        ' The Begin and End init calls bracket the resizing so the scaling layout handles the
        ' changes together.
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub


    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' WM_SYSCOMMAND with SC_CLOSE is the close from the title bar or system menu. When
        ' HandleQueryUnload returns False the message is dropped and the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Shows the form again on measure iMeasure (1-based): reloads the measure list, selects that
    ''' measure, and in step mode asks whether to stay on it; a No moves on to the next measure or
    ''' leaves after the last one.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iMeasure As Short)
        Dim newMeas As Short
        Me.Visible = True
        Me.Refresh()
        ' The list is reread from the working database so changes made while the form was hidden
        ' appear.
        LoadMeasures()
        LoadMeasureBox()
        ' Setting the index fires the handler only if it changes, so the handler is also called
        ' directly; its save and load step still runs only when iMeasure differs from iMeasNum.
        If cmbSelMeasure.Items.Count >= iMeasure Then
            cmbSelMeasure.SelectedIndex = iMeasure - 1
            Call cmbSelMeasure_SelectedIndexChanged(Me, New System.EventArgs)
        ElseIf iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            SaveData()
            SavePosition(Me, False)
            FormStack.GotoPrevPage(Me)
            frmApplicationScope.DefInstance.ReturnFromForm("frmMeasureData1")
        End If


        ' The prompt appears only in step mode, for a real measure, when details were not just
        ' opened in express mode, and while the form is still visible.
        If iEntryMode = DataEntryMode.MODE_STEP And iMeasure > 0 And Not bDoingExpress And Me.Visible Then

            newMeas = MsgBox("Would you like to continue working on this measure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")

            If newMeas = MsgBoxResult.No Then
                If iMeasure < cmbSelMeasure.Items.Count Then
                    SaveData()
                    ' Recursion moves one measure forward per No answer; after the last measure
                    ' the else branch leaves the page.
                    DoFormDisplay(CType(iMeasure + 1, Short))
                Else
                    SaveData()
                    SavePosition(Me, False)
                    FormStack.GotoPrevPage(Me)
                    Call frmApplicationScope.DefInstance.ReturnFromForm("frmMeasureData1")
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Finds the 1-based position of a measure ID and shows that measure, or in hybrid mode the
    ''' next one; for example, an ID at position 2 shows measure 3, or leaves when there are only 2.
    ''' An unknown ID changes nothing.
    ''' </summary>
    Public Sub DoFormDisplayID(ByRef iMeasureID As Short)
        Dim i As Short

        ' Cleared so the step mode prompt in DoFormDisplay can appear.
        bDoingExpress = False
        For i = 1 To iProjNumMeasures
            If iMeasIDs(i) = iMeasureID Then
                If iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
                    DoFormDisplay(CType((i + 1), Short))
                Else
                    DoFormDisplay(i)
                End If
                Exit For
            End If
        Next i
    End Sub
	
	''' <summary>
	''' Makes measure iMeasureIndex current, loads it into the controls and returns the text of
	''' GetMissingFields, empty when nothing is missing; the form stays on that measure afterwards.
	''' </summary>
	Public Function CheckRequiredData(ByRef iMeasureIndex As Short) As String
		Dim sTitle As String
		Dim result As String
		
		sTitle = lblFormTitle.Text
		bLoading = True
        iMeasNum = iMeasureIndex
        LoadData()
        result = GetMissingFields(Me)
        bLoading = False
		
		CheckRequiredData = result
	End Function
	
	''' <summary>
	''' Fills every control from the Measure row of the current measure, using defaults for missing
	''' rows and null columns; the combos are set in chain order so each rebuilt list already
	''' matches before the next selection.
	''' </summary>
	Private Sub LoadData()
		Dim rs As ADODB.Recordset
		Dim iSite As Short
        Dim iMeter As Short
        Dim iMeasType As MeasureType
		Dim iCalcMethod As Short
		Dim sMeasName As String
		Dim dCost, dSalvageValEx, dSalvageValPro As Double
		Dim iLife As Short
		Dim sDescription As String
		Dim iInstallType As InstallType
		Dim eDRType As MeasureDRType

        bLoading = True
		bModifiedInit = True
		
		' Defaults are a general measure, retrofit install, no demand response, no site or meter
		' and zero amounts; with iMeasNum 0 they are what gets shown.
		iSite = 0
		iMeter = 0
		iMeasType = MeasureType.TYPE_GENERAL
		iApproach = 0
		iCalcMethod = 0
		iInstallType = InstallType.RETROFIT
		
		sMeasName = ""
		dCost = 0#
		dSalvageValEx = 0#
        dSalvageValPro = 0#
		iLife = 0
		sDescription = ""
        eDRType = MeasureDRType.NONE
		
		If iMeasNum > 0 Then
			rs = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iMeasIDs(iMeasNum))
			If Not rs.EOF Then
				' A null site gives site number 0, and a site ID not in the project list also maps
				' to 0 in SiteID2SiteNum.
				If IsDbNull(rs.Fields("SiteID").Value) Then
					iSite = 0
					iSiteNum = 0
				Else
					iSite = rs.Fields("SiteID").Value
					iSiteNum = SiteID2SiteNum(iSite)
				End If
				If Not IsDbNull(rs.Fields("MeterID").Value) Then iMeter = rs.Fields("MeterID").Value
				If Not IsDbNull(rs.Fields("MeasureTypeID").Value) Then iMeasType = rs.Fields("MeasureTypeID").Value
                If Not IsDbNull(rs.Fields("ApproachID").Value) Then iApproach = rs.Fields("ApproachID").Value
                If Not IsDbNull(rs.Fields("CalcMethodID").Value) Then iCalcMethod = rs.Fields("CalcMethodID").Value
				If Not IsDbNull(rs.Fields("Name").Value) Then sMeasName = Trim(rs.Fields("Name").Value)
				If Not IsDbNull(rs.Fields("Cost").Value) Then dCost = rs.Fields("Cost").Value
				If Not IsDbNull(rs.Fields("SalvageValueExisting").Value) Then dSalvageValEx = rs.Fields("SalvageValueExisting").Value
                If Not IsDbNull(rs.Fields("SalvageValueProposed").Value) Then dSalvageValPro = rs.Fields("SalvageValueProposed").Value
                If Not IsDbNull(rs.Fields("Life").Value) Then iLife = rs.Fields("Life").Value
                If Not IsDbNull(rs.Fields("Description").Value) Then sDescription = Trim(rs.Fields("Description").Value)
                If Not IsDbNull(rs.Fields("InstallType").Value) Then iInstallType = rs.Fields("InstallType").Value
                If Not IsDbNull(rs.Fields("DRType").Value) Then eDRType = rs.Fields("DRType").Value
			End If
            rs.Close()
            ' Early retirement answers are loaded only from 2004, matching the save in SaveData.
            If iProjectYear >= 2004 Then
                EarlyRetQ.LoadFromDatabase(iMeasIDs(iMeasNum), WorkingDatabase)
                bSaveEarlyRetQ = False
            End If

        End If
        ' In hybrid mode measure n always uses site n, and the handler is called directly so the
        ' label and meters update even when the index did not change.
        If iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            cmbSelSite.SelectedIndex = iMeasNum - 1
            cmbSelSite_SelectedIndexChanged(cmbSelSite, New System.EventArgs())
        Else
            ' A site number of 0 sets index -1, which clears the site and its meter list.
            cmbSelSite.SelectedIndex = iSiteNum - 1
        End If
		' The site is set first because the meter list belongs to the selected site.
		SelectMeter(iMeter)
        ' Category is derived from the measure type; selecting it rebuilds the method list, the
        ' method rebuilds the install list, and the install type rebuilds the measure type list.
        SelMatchingItem(cmbCategory, Utils.EndUseTypeIDToStr(MeasureTypeToEndUseType(iMeasType)))
        SelMatchingItem(cmbCalcMethod, Utils.CalcMethodID2Name(iCalcMethod))
        SelMatchingItem(cmbNewInstall, Utils.InstallTypeIDToStr(iInstallType))
        SelMatchingItem(cmbMeasureType, DatabaseFuncs.MeasureTypeIDToStr(iMeasType))
        ' Any demand response type other than NONE shows as checked.
        If eDRType = MeasureDRType.NONE Then
            chkHasDR.Checked = False
        Else
            chkHasDR.Checked = True
        End If
		txtName.Text = sMeasName

        ' Amounts are written only into enabled boxes, since EnableCostField may have put "N/A"
        ' text in a disabled one; 1234.5 shows as "$1,234.50" and 0 as "$0.00".
        If txtCost.Enabled Then
            txtCost.Text = VB6.Format(dCost, "$###,###,##0.00")
        End If

        If txtSalvageValueExisting.Enabled Then
            txtSalvageValueExisting.Text = VB6.Format(dSalvageValEx, "$###,###,##0.00")
        End If

        If txtSalvageValueProposed.Enabled Then
            txtSalvageValueProposed.Text = VB6.Format(dSalvageValPro, "$###,###,##0.00")
        End If

        ' The life is matched as text, so a life of 0 has a list entry only in the 2001 range.
        SelMatchingItem(cmbLife, CStr(iLife))
        txtDescription.Text = sDescription

        bModifiedInit = False
        bLoading = False
    End Sub
	
	''' <summary>
	''' Writes the controls into the Measure row of the current measure, adding the row with that ID
	''' if it is missing, then saves early retirement answers and sets the missing-data flag for
	''' this form.
	''' </summary>
	Private Sub SaveData()
		Dim rs As ADODB.Recordset
		
        Dim iSite As Short
        Dim iMeter As Short
        Dim iMeasType As Short
        Dim iCalcMethod As CalcMethod
        Dim iInstallType As InstallType
        Dim iDRType As MeasureDRType

        ' Nothing is current before the first selection, so there is nothing to save.
        If iMeasNum <= 0 Then Exit Sub

        If iSiteNum > 0 Then
            iSite = iSiteIDs(iSiteNum)
        Else
            iSite = 0
        End If

        ' 0 when no meter is selected.
        iMeter = GetSelectedMeter()

        'start measure type logic here: if this is a SCEI or SCEP project measure type is set here
        If iAppType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            ' Peak lighting applications always store the peak lighting type, measured savings and
            ' retrofit, whatever the combos show.
            iMeasType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
            iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS
            iInstallType = InstallType.RETROFIT
        Else
            iMeasType = DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text)
            ' A blank method is stored as 0.
            If Trim(cmbCalcMethod.Text) <> "" Then
                iCalcMethod = CalcMethodName2ID(cmbCalcMethod.Text)
            Else
                iCalcMethod = 0
            End If
            With cmbNewInstall
                iInstallType = InstallTypeStrToID(.Text)
            End With
        End If

        'start DR logic here: if user checks 'hasDR' the type is STATIC
        If chkHasDR.Checked Then
            If iAppType = ApplicationType.PGE_DR Then
                iDRType = MeasureDRType.PGE_DR
            Else
                iDRType = MeasureDRType.NONE
            End If
        Else
            iDRType = MeasureDRType.NONE
        End If

        rs = New ADODB.Recordset
        ' A dynamic cursor with pessimistic locking lets the row be edited in place and written
        ' with Update.
        rs.Open("SELECT * FROM Measure WHERE ID=" & iMeasIDs(iMeasNum), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If rs.EOF Then
			rs.AddNew()
			rs.Fields("ID").Value = iMeasIDs(iMeasNum)
		End If
		rs.Fields("SiteID").Value = iSite
		rs.Fields("MeterID").Value = iMeter
        rs.Fields("MeasureTypeID").Value = iMeasType
        ' Projects before 2002 leave ApproachID untouched; later ones keep the loaded approach
        ' only when iAppState is above 3 and otherwise store the calculated approach.
        If iProjectYear >= 2002 Then
            If iAppState > 3 Then
                rs.Fields("ApproachID").Value = iApproach
            Else
                rs.Fields("ApproachID").Value = Approach.APPROACH_CALCULATED
            End If

        End If
        rs.Fields("CalcMethodID").Value = iCalcMethod
        rs.Fields("Name").Value = txtName.Text
        ' Prescribed measures store a life of 0, matching the disabled life combo.
        If iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
            rs.Fields("Life").Value = 0
        Else
            rs.Fields("Life").Value = SafeCInt(cmbLife.Text)
        End If

        ' A disabled box keeps the stored amount rather than parsing its "N/A" text.
        If txtCost.Enabled Then
            rs.Fields("Cost").Value = SafeCDbl(txtCost.Text)
        End If

        If txtSalvageValueExisting.Enabled Then
            rs.Fields("SalvageValueExisting").Value = SafeCDbl(txtSalvageValueExisting.Text)
        End If

        If txtSalvageValueProposed.Enabled Then
            rs.Fields("SalvageValueProposed").Value = SafeCDbl(txtSalvageValueProposed.Text)
        End If

        ' The description gets one trailing space; LoadData trims it, so loading and saving do not
        ' grow it.
        rs.Fields("Description").Value = txtDescription.Text & " "
        rs.Fields("InstallType").Value = iInstallType
        rs.Fields("DRType").Value = iDRType
        rs.Fields("ProgramTypeID").Value = iDefaultProgramType
        rs.Fields("IncentiveProgramID").Value = iDefaultIncentiveProgram
        rs.Update()
        rs.Close()

        If iProjectYear >= 2004 And bSaveEarlyRetQ Then
            EarlyRetQ.SaveToDatabase(iMeasIDs(iMeasNum), WorkingDatabase)
            bSaveEarlyRetQ = False
        End If

        ' Updating the cached name lets LoadMeasureBox show the new name at once.
        sMeasNames(iMeasNum) = txtName.Text
		' The flag is based on the controls as they are after the save, so this form's missing
		' fields decide it.
		If GetMissingFields(Me) <> "" Then
			SetMissingData("frmMeasureData1", iMeasIDs(iMeasNum), FormType.FORM_MEASURE, True)
		Else
			SetMissingData("frmMeasureData1", iMeasIDs(iMeasNum), FormType.FORM_MEASURE, False)
		End If
	End Sub
	
	''' <summary>
	''' Reads the project's measures through ProjectMeasure ordered by ID, fills the arrays from
	''' index 1 and resets iLastCalcMethod from the stored methods; slots above the new count keep
	''' their old values.
	''' </summary>
	Private Sub LoadMeasures()
		Dim rs As ADODB.Recordset
		
		rs = WorkingDatabase.Execute("SELECT m.* FROM Measure m, ProjectMeasure pm WHERE m.ID > 0 AND pm.ProjectID =" & iProjID & " AND pm.MeasureID = m.ID ORDER BY ID")
		
		iProjNumMeasures = 0
		Do Until rs.EOF
			iProjNumMeasures = iProjNumMeasures + 1
            iMeasIDs(iProjNumMeasures) = rs.Fields("ID").Value
            iLastCalcMethod(iProjNumMeasures) = SafeCInt(rs.Fields("CalcMethodID"))
            If Not IsDbNull(rs.Fields("Name").Value) Then
                sMeasNames(iProjNumMeasures) = Trim(rs.Fields("Name").Value)
            Else
                sMeasNames(iProjNumMeasures) = ""
            End If
            rs.MoveNext()
		Loop 
		rs.Close()
	End Sub
	
	''' <summary>
	''' Items read "n - name", or "n - Unnamed" for an empty name, so the combo index is always the
	''' measure number minus 1.
	''' </summary>
	Private Sub LoadMeasureBox()
		Dim i As Short
        cmbSelMeasure.Items.Clear()
        For i = 1 To iProjNumMeasures
            If Len(sMeasNames(i)) > 0 Then
                cmbSelMeasure.Items.Add(CStr(i) & " - " & sMeasNames(i))
            Else
                cmbSelMeasure.Items.Add(CStr(i) & " - Unnamed")
            End If
        Next i
	End Sub

    ''' <summary>
    ''' Lists sites in the same "n - name" form and selects the only site when exactly one exists.
    ''' </summary>
    Private Sub LoadSiteBox()
        Dim i As Short
        cmbSelSite.Items.Clear()
        For i = 1 To iProjNumSites
            If Len(sSiteNames(i)) > 0 Then
                cmbSelSite.Items.Add(CStr(i) & " - " & sSiteNames(i))
            Else
                cmbSelSite.Items.Add(CStr(i) & " - Unnamed")
            End If
        Next i
        If cmbSelSite.Items.Count = 1 Then cmbSelSite.SelectedIndex = 0

    End Sub
	
	''' <summary>
	''' Lists the selected site's meters as "ID - UtilityMeterNum"; SelectMeter and GetSelectedMeter
	''' parse the ID back from that text, and a sole meter is selected automatically.
	''' </summary>
	Private Sub LoadMeterBox()
		Dim rs As ADODB.Recordset
        cmbMeter.Items.Clear()
        If iSiteNum > 0 Then
            rs = WorkingDatabase.Execute("SELECT * FROM Meter WHERE SiteID = " & iSiteIDs(iSiteNum) & " ORDER BY ID")
            Do Until rs.EOF
                cmbMeter.Items.Add(rs.Fields("ID").Value & " - " & rs.Fields("UtilityMeterNum").Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        If cmbMeter.Items.Count = 1 Then cmbMeter.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Rebuilds the measure types allowed for the current category, method, install type, utility
    ''' and application type; a single result is selected, and the type handler is called directly
    ''' so cost and demand response settings update even without a selection change.
    ''' </summary>
    Private Sub LoadMeasureTypeBox()
        Dim iCalcMethod As CalcMethod
        Dim iEndUse As EndUseType
        Dim iInstallType As InstallType
        Dim varItem As Object

        cmbMeasureType.Items.Clear()

        iEndUse = Utils.EndUseTypeStrToID(cmbCategory.Text)
        iCalcMethod = CalcMethodName2ID(cmbCalcMethod.Text)
        iInstallType = InstallTypeStrToID(cmbNewInstall.Text)

        For Each varItem In Utils.MeasureNamesToStrArr(iEndUse, iCalcMethod, iInstallType, Me.iUtil, Me.iAppType, True)
            cmbMeasureType.Items.Add(varItem)
        Next
        If cmbMeasureType.Items.Count = 1 Then cmbMeasureType.SelectedIndex = 0

        cmbMeasureType.DropDownWidth = cmbNewInstall.Width

        cmbMeasureType_SelectedIndexChanged(Me, New System.EventArgs())
    End Sub

	''' <summary>
	''' Linear search for a site's 1-based position; for IDs 12 and 15 in slots 1 and 2, ID 15 gives
	''' 2, and an ID not found gives 0.
	''' </summary>
	Private Function SiteID2SiteNum(ByRef iSiteID As Short) As Short
		Dim i As Short
		SiteID2SiteNum = 0
        For i = 1 To iProjNumSites
            If iSiteID = iSiteIDs(i) Then
                SiteID2SiteNum = i
                Exit For
            End If
        Next i
	End Function
	
	''' <summary>
	''' Clears the selection, then selects the first item whose leading ID equals iMeterID; for "17
	''' - A123" the ID is 17, and no match leaves nothing selected.
	''' </summary>
	Private Sub SelectMeter(ByRef iMeterID As Short)
		Dim i As Short
		cmbMeter.SelectedIndex = -1
		For i = 0 To cmbMeter.Items.Count - 1
			If iMeterID = SafeCInt(Split(VB6.GetItemString(cmbMeter, i), " - ")(0)) Then
				cmbMeter.SelectedIndex = i
				Exit For
			End If
		Next 
	End Sub
	
	''' <summary>
	''' Returns the leading ID of the selected meter item, or 0 when none is selected.
	''' </summary>
	Private Function GetSelectedMeter() As Short
		GetSelectedMeter = 0
		If cmbMeter.SelectedIndex >= 0 Then
			GetSelectedMeter = SafeCInt(Split(VB6.GetItemString(cmbMeter, cmbMeter.SelectedIndex), " - ")(0))
		End If
	End Function

	Private Sub txtCost_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCost.TextChanged
		bModified = True
	End Sub

    Private Sub txtSalvageValueExisting_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSalvageValueExisting.TextChanged
        bModified = True
    End Sub

    Private Sub txtSalvageValueProposed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSalvageValueProposed.TextChanged
        bModified = True
    End Sub

    Private Sub txtCost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCost.Enter
		SetSelected(txtCost)
	End Sub
	
	''' <summary>
	''' TBDoubleOnly gets a copy of the text, because the extra parentheses pass an expression, and
	''' sets KeyAscii to 0 for a rejected key, which is then marked handled so it never reaches the
	''' box.
	''' </summary>
	Private Sub txtCost_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly((txtCost.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Reformats on leaving; 1234.5 becomes "$1,234.50", and 0.5 becomes "$.50" because the format
	''' forces no digit before the point.
	''' </summary>
	Private Sub txtCost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCost.Leave
		txtCost.Text = VB6.Format(txtCost.Text, "$#,###.00")
	End Sub

    Private Sub txtSalvageValueExisting_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSalvageValueExisting.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtSalvageValueExisting.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSalvageValueExisting_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSalvageValueExisting.Leave
        txtSalvageValueExisting.Text = VB6.Format(txtSalvageValueExisting.Text, "$#,###.00")
    End Sub

    Private Sub txtSalvageValueProposed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSalvageValueProposed.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBDoubleOnly((txtSalvageValueProposed.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSalvageValueProposed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSalvageValueProposed.Leave
        txtSalvageValueProposed.Text = VB6.Format(txtSalvageValueProposed.Text, "$#,###.00")
    End Sub

    Private Sub txtDescription_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDescription.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtName.TextChanged
		bModified = True
	End Sub

	''' <summary>
	''' Maps each of three fixed utility names to a web address for either year range; any other
	''' name returns Nothing, the default value of a String function.
	''' </summary>
	Private Function UtilityName2URL(ByRef sUtility As String) As String
		
        If iProjectYear <= 2002 Then
            If sUtility = "BELRAVEL" Then
                UtilityName2URL = "http://www.belravel.com"
            ElseIf sUtility = "PG&E" Then
                UtilityName2URL = "http://www.pge.com"
            ElseIf sUtility = "SDG&E" Then
                UtilityName2URL = "http://www.sdge.com"
            End If
        Else
            If sUtility = "BELRAVEL" Then
                UtilityName2URL = "http://www.belravel.com"
            ElseIf sUtility = "PG&E" Then
                UtilityName2URL = "http://www.pge.com"
            ElseIf sUtility = "SDG&E" Then
                UtilityName2URL = "http://www.sdge.com"
            End If
        End If
		
	End Function

    ''' <summary>
    ''' Scales as usual, then keeps the factors in scaleX and scaleY.
    ''' </summary>
    Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)
        MyBase.ScaleCore(x, y)
        scaleX = x
        scaleY = y
    End Sub

    ''' <summary>
    ''' Sets the cost label and decides whether cost and life are editable, with blank combos
    ''' treated as general, the general method and retrofit; the demand response check runs last, so
    ''' it disables both whatever the method.
    ''' </summary>
    Private Sub EnableCostField()
        Dim iMeasType As MeasureType
        Dim iCalcMethod As CalcMethod
        Dim iInstallType As InstallType

        If Trim(cmbMeasureType.Text) <> "" Then
            iMeasType = DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text)
        Else
            iMeasType = MeasureType.TYPE_GENERAL
        End If

        If Trim(cmbCalcMethod.Text) <> "" Then
            iCalcMethod = CalcMethodName2ID(cmbCalcMethod.Text)
        Else
            iCalcMethod = CalcMethod.METHOD_GENERAL
        End If

        If Trim(cmbNewInstall.Text) <> "" Then
            iInstallType = InstallTypeStrToID(cmbNewInstall.Text)
        Else
            iInstallType = InstallType.RETROFIT
        End If

        ' Retrofits ask for the full cost and other install types for the incremental cost; "&&"
        ' shows as "&" in the label.
        If iInstallType = InstallType.RETROFIT Then
            lblCost.Text = "Cost of Measure (Parts && Labor)"
        Else
            lblCost.Text = "Incremental Cost (Parts && Labor)"
        End If

        ' Prescribed measures put explanatory text in the disabled cost box and disable life;
        ' SaveData then keeps the stored cost and writes life 0.
        If iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
            txtCost.Text = "N/A  Itemized measures require invoice with installation report."
            txtCost.Enabled = False
            cmbLife.Enabled = False
        Else
            Me.cmbLife.Enabled = True
            If iMeasType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING Then
                txtCost.Text = "N/A  Enter cost for each line in measure details."
                txtCost.Enabled = False
            Else
                ' Re-enabling reparses the box, so the earlier "N/A" text gives SafeCDbl's result
                ' for it, and a typed 1200 becomes "$1,200.00".
                txtCost.Text = Format(SafeCDbl(txtCost.Text), "$#,###.00")
                txtCost.Enabled = True
            End If

        End If

        If iMeasType = MeasureType.TYPE_PGE_DEMAND_RESPONSE Then
            cmbLife.Enabled = False
            txtCost.Text = "N/A"
            txtCost.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only for the demand response application: the demand response type forces the box checked
    ''' and locked, and any other type unlocks it but keeps its current check state.
    ''' </summary>
    Private Sub EnableHasDR()
        Dim iMeasType As MeasureType
        If iApplicationType = ApplicationType.PGE_DR Then
            If Trim(cmbMeasureType.Text) <> "" Then
                iMeasType = DatabaseFuncs.MeasureTypeStrToID(cmbMeasureType.Text)
            Else
                iMeasType = MeasureType.TYPE_GENERAL
            End If
            If iMeasType = MeasureType.TYPE_PGE_DEMAND_RESPONSE Then
                chkHasDR.Checked = True
                chkHasDR.Enabled = False
            Else
                chkHasDR.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills categories for the project's utility without selecting one, so the chain waits for
    ''' LoadData or the user.
    ''' </summary>
    Private Sub LoadCategoryBox()
        Dim categoryArr() As String = Utils.ApplicationCategoryStrArr(Me.iUtil)
        Dim category As String

        cmbCategory.Items.Clear()

        For Each category In categoryArr
            cmbCategory.Items.Add(category)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the calculation methods for the utility and the selected category, selects a sole
    ''' entry, and calls the method handler directly so the install list is rebuilt even when the
    ''' selection did not change.
    ''' </summary>
    Private Sub LoadCalcMethodBox()
        Dim endUse As EndUseType
        endUse = Utils.EndUseTypeStrToID(cmbCategory.Text)

        Dim varItem As String

        Dim methodNameArr() As String = Utils.CalcMethodStrArr(Me.iUtil, endUse)

        cmbCalcMethod.Items.Clear()

        For Each varItem In methodNameArr
            cmbCalcMethod.Items.Add(varItem)
        Next

        If cmbCalcMethod.Items.Count = 1 Then cmbCalcMethod.SelectedIndex = 0
        Call cmbCalcMethod_SelectedIndexChanged(Me, New System.EventArgs)


    End Sub

    ''' <summary>
    ''' Rebuilds the install types for the selected category and method, selects a sole entry, and
    ''' calls the install handler directly so the measure type list follows.
    ''' </summary>
    Private Sub LoadNewInstallBox()
        'get calc method

        Dim iCalcMethod As CalcMethod
        Dim iEndUseID As EndUseType
        iEndUseID = EndUseTypeStrToID(Me.cmbCategory.Text)

        iCalcMethod = Utils.CalcMethodName2ID(cmbCalcMethod.Text)

        Dim typeNameArray() As String = Utils.InstallTypeStrArr(iEndUseID, iCalcMethod)

        Dim varItem As String
        cmbNewInstall.Items.Clear()

        For Each varItem In typeNameArray
            cmbNewInstall.Items.Add(varItem)
        Next

        If cmbNewInstall.Items.Count = 1 Then cmbNewInstall.SelectedIndex = 0
        Call cmbNewInstall_SelectedIndexChanged(Me, New System.EventArgs)
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        ' A category change marks the form modified and starts the chain that rebuilds the method,
        ' install type and measure type lists.
        bModified = True
        LoadCalcMethodBox()


    End Sub

    Private Sub cmbCalcMethod_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCalcMethod.SelectedIndexChanged
        bModified = True
        ' The cost field is set before the install list is rebuilt, and is set again when the
        ' chain reaches the measure type handler.
        EnableCostField()
        LoadNewInstallBox()
    End Sub

    Private Sub cmbNewInstall_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNewInstall.SelectedIndexChanged
        bModified = True
        ' Rebuilding the measure type list ends the chain and settles the cost field and the
        ' demand response box.
        LoadMeasureTypeBox()
    End Sub

End Class
