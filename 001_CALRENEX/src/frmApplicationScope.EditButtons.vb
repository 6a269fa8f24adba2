' Holds the button and selection handlers for the project scope form. They rename the project or
' change its type in both WorkingDatabase and FinalDatabase, and they mark the form dirty through
' bModified. They also navigate to the sponsor, customer, site and measure forms, and import a
' library measure into a project measure slot. Each navigation handler follows the same order:
' save, show the next form, push this form onto FormStack, hide this form, then call
' DoFormDisplay. The import handler prompts the user through a chain of dialogs and stops at the
' first one that returns 2.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Engage_API_UserControls
Imports Engage_API_DataControls.EngageEnumerations
Imports Engage_API
Partial Friend Class frmApplicationScope
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Gives a single shared instance of the form and builds a new one on first use or after the
	''' old one is disposed. m_InitializingDefInstance is set only while the constructor runs. The
	''' setter replaces the instance directly.
	''' </summary>
	Public Shared Property DefInstance() As frmApplicationScope
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmApplicationScope()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmApplicationScope)
			m_vb6FormDefInstance = Value
		End Set
	End Property

Private Sub cmdEditProjType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditProjType.Click
		Dim lNewProjType As Short
		Dim iReturn As Short
		' The first argument tells the prompt whether the current type is PROJECT_SMALL. The
		' chosen type comes back in lNewProjType.
		iReturn = Utils.PromptProjectSize(iProjType = ProjectType.PROJECT_SMALL, Me, "", lNewProjType)
		' A return of 2, or choosing the type already set, leaves the label, both databases and
		' bModified untouched.
		If iReturn = 2 Or lNewProjType = iProjType Then Exit Sub
		
		iProjType = lNewProjType
		lblProjectType.Text = getProjectTypeToStr()
		' Both databases get the same update so the project row agrees in each.
		WorkingDatabase.Execute("UPDATE Project SET Type=" & iProjType & " WHERE ID=" & iProjID)
		FinalDatabase.Execute("UPDATE Project SET Type=" & iProjType & " WHERE ID=" & iProjID)
		bModified = True
End Sub
	
	Private Sub cmdEditUtility_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditUtility.Click
	End Sub
	
	Private Sub cmdExpressEntry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExpressEntry.Click
		Dim i As MsgBoxResult
		' Express entry only acts in step mode. In page mode the click does nothing.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			bExpressEntry = True
			
			i = MsgBox("Would you like to enter/edit the sponsor information?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
			If i = MsgBoxResult.Yes Then
				cmdEditSponsor_Click(cmdEditSponsor, New System.EventArgs())
			Else
				' Declining the sponsor edit still moves the flow on, as though the sponsor form
				' had just been closed.
				ReturnFromForm(frmProjSponsor1.DefInstance.Name)
			End If
		End If
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
	End Sub
	
Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		' Values are saved first so that CopyFromWorkingDB sees this form's latest edits.
		SaveData()
		CopyFromWorkingDB(Nothing)
	End Sub
	
	Private Sub txtProjName_Change()
		bModified = True
	End Sub
	
	Private Sub cmbNumCust_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumCust.SelectedIndexChanged
		bModified = True
	End Sub
	
	Private Sub cmbNumSite_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumSite.SelectedIndexChanged
		bModified = True
		' In this application type the measure count follows the site count. For example, site
		' index 2 shows measure number 3 and selects measure index 2.
		If iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
			If cmbNumSite.SelectedIndex > -1 Then
				lblMeasureNumber.Text = cmbNumSite.SelectedIndex + 1
				cmbNumMeasure.SelectedIndex = cmbNumSite.SelectedIndex
			End If
		End If
	End Sub
	
	Private Sub cmbNumMeasure_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumMeasure.SelectedIndexChanged
		bModified = True
	End Sub
	
	Private Sub cmdEditProjName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditProjName.Click
		Dim iReturn As Short
		Dim r As ADODB.Recordset
		Dim sTempProjName As String
		
		' Prompts again until the user gives a non-blank name without illegal characters. A return
		' of 2, or re-entering the current name, leaves the handler.
		Do 
			sTempProjName = ""
			iReturn = GetTextInput("Enter a new name for the project", sProjName, Me, "", sTempProjName, 100)
			If iReturn = 2 Or sTempProjName = sProjName Then
				Exit Sub
			ElseIf Len(Trim(sTempProjName)) = 0 Then 
				MsgBox("A project name cannot be blank", 48, "CALRENEX")
			ElseIf Not bHasIllegalChars(sTempProjName) Then 
				Exit Do
			Else
				MsgBox("A project name cannot contain any of the following characters:" & vbCrLf & vbTab & vbTab & "\ / : * ? """" < > |", MsgBoxStyle.Exclamation, "CALRENEX")
			End If
		Loop 
		
		r = New ADODB.Recordset
		' Checks for a duplicate name in FinalDatabase only. Single quotes are doubled so the name
		' stays a valid SQL string literal.
		r.Open("SELECT ID FROM Project WHERE Name='" & Replace(sTempProjName, "'", "''") & "'", FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If CountRecords(r) > 0 Then
			MsgBox("A project named '" & sTempProjName & "' already exists", 48, "CALRENEX")
		Else
			sProjName = sTempProjName
            ' Ampersands are doubled so the labels show a literal & rather than treating it as a
            ' mnemonic prefix.
            lblProjectName.Text = Replace(sTempProjName, "&", "&&")
            lblProjName.Text = Replace(sTempProjName, "&", "&&")

			' The stored name is the undoubled one, with only quotes escaped for the SQL text.
			WorkingDatabase.Execute("UPDATE Project SET Name='" & Replace(sProjName, "'", "''") & "' WHERE ID=" & iProjID)
			FinalDatabase.Execute("UPDATE Project SET Name='" & Replace(sProjName, "'", "''") & "' WHERE ID=" & iProjID)
			bModified = True
		End If
		r.Close()
	End Sub
	
	Private Sub cmdEditSponsor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditSponsor.Click
        ' The sponsor form opens without calling SaveData first, unlike the customer, site and
        ' measure buttons.
        frmProjSponsor1.DefInstance.Show()
        FormStack.PushForm(Me)
        Me.Visible = False
        frmProjSponsor1.DefInstance.DoFormDisplay()
	End Sub
	
	Private Sub cmdEditCustomer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditCustomer.Click
		
		' A customer count must be chosen first, because the customer form is built from the saved
		' count.
		If cmbNumCust.SelectedIndex > -1 Then ' make sure customers vaule has been set
			' Saving before InitCustomerData lets the customer form read the current count.
			SaveData()
            frmCustomerData1.DefInstance.InitCustomerData()
            frmCustomerData1.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            frmCustomerData1.DefInstance.DoFormDisplay(1)
		Else
			MsgBox("You must set the number of customers before you can edit customer information.", 48, "CALRENEX")
			cmbNumCust.Focus()
		End If
	End Sub
	
	Private Sub cmdEditSite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditSite.Click
		Dim r As ADODB.Recordset
		Dim bShowForm As Boolean
		
		If cmbNumSite.SelectedIndex > -1 Then ' make sure site vaule has been set
			
			' Compares the customers stored for the project with the number chosen in cmbNumCust.
			' The site form opens only when the two agree and are not zero.
			r = WorkingDatabase.Execute("SELECT COUNT(CustomerID) FROM ProjectCustomer WHERE ProjectID =" & iProjID)
			If r.Fields(0).Value > SafeCInt((cmbNumCust.Text)) Then
				' Too many stored customers: iNumCust drops by one only if QueryRemoveCustomer
				' reports a removal, and the site form stays closed.
				If QueryRemoveCustomer() Then
					iNumCust = iNumCust - 1
				End If
				
			ElseIf r.Fields(0).Value < SafeCInt((cmbNumCust.Text)) Then 
				MsgBox("Please finish updating customer(s) first.", 48, "CALRENEX")
			ElseIf r.Fields(0).Value = 0 Then 
				MsgBox("Please create customer(s) first.", 48, "CALRENEX")
			Else
				bShowForm = True
			End If
			r.Close()
			
			If bShowForm Then
				SaveData()
                frmSiteData1.DefInstance.InitSiteData()
                frmSiteData1.DefInstance.Show()
                FormStack.PushForm(Me)
                Me.Visible = False
                frmSiteData1.DefInstance.DoFormDisplay(1)
			End If
		Else
			MsgBox("You must set the number of customer sites before you can edit customer site information.", 48, "CALRENEX")
			cmbNumSite.Focus()
		End If
	End Sub
	
	Private Sub cmdEditMeasure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditMeasure.Click
		' CheckForm(True) must pass before any save or navigation to the measure form.
		If CheckForm(True) = True Then
			SaveData()
            frmMeasureData1.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            frmMeasureData1.DefInstance.DoFormDisplay(1)
		End If
	End Sub
	
    Private Sub cmdImportMeasure_Click(sender As System.Object, e As System.EventArgs) Handles cmdImportMeasure.Click
        Dim iYesNo As Boolean
        Dim sIncentive As String
        Dim iSiteID As Short
        Dim iMeterID As Short
        Dim iMeasID As Short
        Dim sCostFld As String
        Dim sMeasName As String
        Dim iCalMeasID As Short
        Dim sInfoFld As String
        Dim sQuery As String
        Dim tblImport As ADODB.Recordset
        Dim asMMarray() As String
        Dim aiMMarray() As Short
        Dim sAns As String
        Dim iNumMM As Short
        Dim i As Short
        Dim iCalMeth As CalcMethod
        Dim bPrescribed As Boolean
        Dim sWhereClause As String
        Dim iResp As Short
        Dim sUnnamed As String
        Dim sSite As String
        Dim iDiscountRate, iCustomerType As Double
        Dim [iF] As Double
        Dim r As ADODB.Recordset

        sUnnamed = ""

        'validate tab
        If Not CheckForm(False) Then
            Exit Sub
        End If

        SaveData()

        tblImport = New ADODB.Recordset
        ' Library measures are the ones linked to project 0. The list is limited to named measures
        ' of the default program type and incentive program.
        sWhereClause = "SELECT m.Name FROM Measure m, ProjectMeasure pm WHERE (m.ID > 0) AND (m.ID=pm.MeasureID) AND (pm.ProjectID=" & 0 & ")"
        sWhereClause = sWhereClause & " AND (NOT TRIM(m.Name)='') AND (m.ProgramTypeID=" & iDefaultProgramType & ") AND (m.IncentiveProgramID=" & iDefaultIncentiveProgram & ")"

        ' Measure type 31 is the only type listed for this application type. For utility "3" every
        ' type is listed, and for all others type 31 is left out.
        If iAppType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            sWhereClause = sWhereClause & " AND (m.MeasureTypeID=" & "31" & ") ORDER BY m.Name"
        Else
            If iUtility = "3" Then
                sWhereClause = sWhereClause & " ORDER BY m.Name"
            Else
                ' Others
                sWhereClause = sWhereClause & " AND (NOT m.MeasureTypeID=" & "31" & ") ORDER BY m.Name"
            End If
        End If

        tblImport.Open(sWhereClause, FinalDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CountRecords(tblImport) > 0 Then
            AblePictureBoxes(Me, False)
            ' The chosen library measure name comes back in sUnnamed. It is used later to find its
            ' calc method and import ID.
            iResp = GetComboInputDB("Select the measure to import:", "", tblImport, Me, "", sUnnamed)
            AblePictureBoxes(Me, True)
            If iResp = 2 Then
                tblImport.Close()
                Exit Sub
            End If
        Else
            MsgBox("There are no Measures to import.", 48)
            tblImport.Close()
            Exit Sub
        End If
        tblImport.Close()

        sQuery = "SELECT m.* FROM Measure m, ProjectMeasure pm WHERE m.ID > 0 AND pm.ProjectID =" & iProjID & " AND pm.MeasureID = m.ID ORDER BY ID"
        tblImport = WorkingDatabase.Execute(sQuery)

        ' aiMMarray gets one more slot than there are measures. The extra slot holds ID 0 for the
        ' "Create New Slot" entry.
        ReDim aiMMarray(CountRecords(tblImport))
        iNumMM = 0
        While Not tblImport.EOF
            ReDim Preserve asMMarray(iNumMM)
            aiMMarray(iNumMM) = tblImport.Fields("ID").Value
            ' Labels are numbered from 1, so they stay distinct even when names repeat. For three
            ' measures the list reads "1 - A", "2 - B", "3 - Unnamed", "Create New Slot".
            If Not IsDBNull(tblImport.Fields("Name").Value) Then
                'UPGRADE_WARNING: Couldn't resolve default property of object tblImport.Fields(Name).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                asMMarray(iNumMM) = iNumMM + 1 & " - " & Trim(tblImport.Fields("Name").Value)
            Else
                asMMarray(iNumMM) = iNumMM + 1 & " - " & "Unnamed"
            End If
            tblImport.MoveNext()
            iNumMM = iNumMM + 1
        End While
        tblImport.Close()
        ' Grows the label array by one so its last index matches the 0 entry in aiMMarray.
        ReDim Preserve asMMarray(iNumMM)
        aiMMarray(iNumMM) = 0
        'UPGRADE_WARNING: Couldn't resolve default property of object asMMarray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        asMMarray(iNumMM) = "Create New Slot"

        Able(Me, False)
        iResp = GetComboInput("Select the slot you would like to import the measure into:", "", asMMarray, Me, "", sAns)
        Able(Me, True)

        ' In page mode, express entry is turned off once the slot prompt has been shown, even if
        ' the user then returns 2.
        If iEntryMode = DataEntryMode.MODE_PAGE Then
            cmdExpressEntry.Enabled = False
        End If
        If iResp = 2 Then Exit Sub

        ' get the index of the selected item
        For i = 0 To asMMarray.Length - 1
            If sAns = asMMarray(i) Then
                iMeasID = aiMMarray(i)
            End If
        Next i

        ' get the site
        tblImport = New ADODB.Recordset
        ' Lists every site belonging to any customer of the project. If there are none, iSiteID
        ' stays 0.
        tblImport.Open("SELECT Site.Name FROM ProjectCustomer,Site WHERE " & iProjID & " = ProjectCustomer.ProjectID AND ProjectCustomer.CustomerID = Site.CustomerID", WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CountRecords(tblImport) > 0 Then
            Dim measSite As String = ""
            Able(Me, False)
            iResp = GetComboInputDB("Select the site.", "", tblImport, Me, "", measSite)
            Able(Me, True)
            If iEntryMode = DataEntryMode.MODE_PAGE Then
                cmdExpressEntry.Enabled = False
            End If
            If iResp = 2 Then
                tblImport.Close()
                Exit Sub
            End If
            ' The site ID is looked up by name alone.
            iSiteID = LookupIntegerField("ID", "Site", "Name = '" & Replace(measSite, "'", "''") & "'", 0, Nothing)
        End If
        tblImport.Close()
        ' get the meter
        tblImport = New ADODB.Recordset
        ' Meters are listed for the chosen site. With no meters, iMeterID stays 0.
        tblImport.Open("SELECT UtilityMeterNum FROM Meter WHERE SiteID = " & iSiteID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CountRecords(tblImport) > 0 Then
            Dim measMeter As String = ""
            Able(Me, False)
            iResp = GetComboInputDB("Select the meter.", "", tblImport, Me, "", measMeter)
            Able(Me, True)
            If iEntryMode = DataEntryMode.MODE_PAGE Then
                cmdExpressEntry.Enabled = False
            End If
            If iResp = 2 Then
                tblImport.Close()
                Exit Sub
            End If
            iMeterID = LookupIntegerField("ID", "Meter", "SiteID = " & iSiteID & " And UtilityMeterNum = '" & Replace(measMeter, "'", "''") & "'", 0, Nothing)
        End If
        tblImport.Close()

        ' Looks up the calc method in FinalDatabase, defaulting to -1. Only prescribed measures
        ' skip the cost and life prompts.
        iCalMeth = LookupIntegerField("CalcMethodID", "Measure", "ID=" & CalMeasureNameToID(sUnnamed), -1, FinalDatabase)
        bPrescribed = (iCalMeth = CalcMethod.METHOD_PRESCRIBED)
        If Not bPrescribed Then
            iResp = GetTextInput("Enter the Cost of Measure (Parts && Labor).", "", Me, "", sCostFld, 98)
            If iResp = 2 Then Exit Sub
            iResp = GetTextInput("Enter Life of Measure in Years: ", "", Me, "", sIncentive, 0)
            If iResp = 2 Then Exit Sub
        End If
        iResp = GetMultiTextInput("Enter Measure Description.", "", Me, "", sInfoFld, 0)
        If iResp = 2 Then Exit Sub

        ' A slot ID of 0 means a new empty measure is created. The measure count and its combo
        ' then advance by one so they match.
        If iMeasID = 0 Then
            iMeasID = CreateNewEmptyMeasure(iProjID)
            iNumMeas = iNumMeas + 1
            cmbNumMeasure.SelectedIndex = cmbNumMeasure.SelectedIndex + 1
        End If

        iCalMeasID = CalMeasureNameToID(sUnnamed)
        ' ImportMeasure is called twice. First it runs on FinalDatabase with the library measure
        ' ID. Then it runs with the slot's ID into WorkingDatabase, with FinalDatabase as the
        ' source.
        ImportMeasure(iProjID, iMeasID, FinalDatabase, iCalMeasID, FinalDatabase, True, True)
        ImportMeasure(iProjID, iMeasID, WorkingDatabase, iMeasID, FinalDatabase, True, False)

        ' The salvage prompts and the financial figures run only when cbFinancials is checked.
        iYesNo = cbFinancials.Checked
        If iYesNo Then
            iResp = GetTextInput("Enter Existing Salvage Value of equipment: ", "", Me, "", sMeasName, 0)
            If iResp = 2 Then Exit Sub
            iResp = GetTextInput("Enter Future Salvage Value of equipment: ", "", Me, "", sSite, 0)
            If iResp = 2 Then Exit Sub

            Dim measSavedKWh, measIncentive, measDEERIncentive As Double
            r = New ADODB.Recordset
            r.Open("SELECT * FROM Measure WHERE ID=" & iMeasID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not r.EOF Then
                ' The savings and incentive values come from the slot after the import. They stay
                ' 0 if the row is missing.
                measSavedKWh = CDbl(r.Fields("SavedKWh").Value)
                measIncentive = CDbl(r.Fields("Incentive").Value)
                measDEERIncentive = CDbl(r.Fields("DEERIncentive").Value)
            End If
            r.Close()

            r = New ADODB.Recordset
            Dim projUtilRate, projDiscountRate As Double
            Dim projCustomerType As Short
            r.Open("Select * From Project WHERE ID=" & iProjID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not r.EOF Then
                projUtilRate = r.Fields("UtilityRate").Value
                projDiscountRate = CDbl(r.Fields("DiscountRate").Value)
                projCustomerType = CShort(r.Fields("CustomerType").Value)

            End If
            r.Close()

            ' The prompted strings are converted for myIrr and then copied back after it returns.
            ' The record writes below use whatever values the variables hold at that point.
            Dim tmpYears As Double = SafeCDbl(sCostFld)
            Dim tmpLife As Short = SafeCInt(sIncentive)
            Dim tmpSalvageExP As Double = SafeCDbl(sMeasName)
            Dim tmpSalvageProp As Double = SafeCDbl(sSite)
            ' The customer-type flag is True only when the project's CustomerType is 1.
            myIrr(tmpYears, measSavedKWh, tmpLife, tmpSalvageExP, tmpSalvageProp, projUtilRate, measIncentive, CBool(IIf((projCustomerType.ToString = "1"), True, False)), projDiscountRate, measDEERIncentive)
            sSite = CStr(tmpSalvageProp)
            sMeasName = CStr(tmpSalvageExP)
            sIncentive = CStr(tmpLife)
            sCostFld = CStr(tmpYears)

            ' The results are read from npv, pBP and myIrrRes after myIrr returns.
            [iF] = npv
            iDiscountRate = pBP
            iCustomerType = myIrrRes * 100
        End If

        tblImport = New ADODB.Recordset
        tblImport.Open("SELECT * FROM Measure WHERE ID=" & iMeasID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If the slot row cannot be found, the import stops here without writing the prompted
        ' values.
        If tblImport.EOF Then
            MsgBox("Error Importing measure.", MsgBoxStyle.Critical)
            Return
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object tblImport.Fields().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        tblImport.Fields("Description").Value = sInfoFld & " "
        tblImport.Fields("SiteID").Value = iSiteID
        tblImport.Fields("MeterID").Value = iMeterID
        tblImport.Fields("Cost").Value = SafeCDbl(sCostFld)
        tblImport.Fields("Life").Value = SafeCInt(sIncentive)
        tblImport.Fields("MissingData").Value = ""
        If iYesNo Then
            tblImport.Fields("SalvageValueExisting").Value = SafeCDbl(sMeasName)
            tblImport.Fields("SalvageValueProposed").Value = SafeCDbl(sSite)
            tblImport.Fields("NetPresentValue").Value = npv
            tblImport.Fields("PaybackPeriod").Value = pBP
            ' The rate is stored as a percentage, so a myIrrRes of 0.125 is saved as 12.5.
            tblImport.Fields("InternalRateofReturn").Value = myIrrRes * 100
        End If
        tblImport.Update()
        tblImport.Close()
        ' Saving again keeps the form's state in line with the updated measure rows.
        SaveData()

        ' Prescribed measures skipped the cost prompt, so the user is pointed to the measure
        ' editor to enter costs there.
        If bPrescribed Then
            MsgBox("Click on 'Create/Edit Measure' button to input the cost for each itemized incentive.", 48)
        End If
    End Sub
End Class
