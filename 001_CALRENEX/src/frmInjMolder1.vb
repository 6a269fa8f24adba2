' Collects the details of injection molding machines for one measure and stores them through a
' shared tInjMolderInfo record: controls at index 0 map to its plain fields and controls at index
' 1 to its Pr-prefixed fields. DoFormDisplay must run first, because it sets the IDs and install
' type that LoadData and SaveData rely on. LoadData fills both columns from
' LoadInjectionMolderDetail. SaveData reads the controls back, calls SaveInjectionMolderDetail and
' records whether fields are missing. The Home, Save and Next handlers all call SaveData; Next
' then hands the same IDs on to frmInjMolder2.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports VB6 = Microsoft.VisualBasic
Imports VB_Compatibility = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB

Friend Class frmInjMolder1
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmInjMolder1
	Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the single shared form, creating a new one when none exists or the previous one was
    ''' disposed; m_InitializingDefInstance is True only while that constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As frmInjMolder1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmInjMolder1
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmInjMolder1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Loaded by LoadData and overwritten field by field in SaveData, so both sets of machine
    ''' values travel together to SaveInjectionMolderDetail.
    ''' </summary>
    Private InjMolder As tInjMolderInfo
    ''' <summary>
    ''' Set only by DoFormDisplay; until it runs they stay 0, and the queries and saves would use ID
    ''' 0.
    ''' </summary>
    Private iCurProjID As Short, iCurSponID As Short, iCurSiteID As Short, iCurMeasureID As Short
    ''' <summary>
    ''' Looked up from the measure and used twice: to enable or disable pnlExisting, and to force
    ''' the index 0 machine type in SaveData.
    ''' </summary>
    Dim iInstType As InstallType
    ''' <summary>
    ''' Adds the names for type IDs 1 to 4 in order, so list position 0 holds ID 1 and position 3
    ''' holds ID 4.
    ''' </summary>
    Private Sub LoadMachineType2ComboBox(ByRef cmb As ComboBox)
        Dim i As Short
        cmb.Items.Clear()
        For i = 1 To 4
            cmb.Items.Add(InjMolderTypeIDToStr(i))
        Next i
    End Sub
    Private Sub cboMachineType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMachineType.SelectedIndexChanged
		Dim Index As Short = cboMachineType.GetIndex(eventSender)
		bModified = True
	End Sub
    ''' <summary>
    ''' Back leaves only if ExitMeasure agrees; after returning, the preliminary and application
    ''' levels redisplay frmMeasureData1 for this measure, while the 1-year and install levels do
    ''' nothing more.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		If Not ExitMeasure(Me) Then Exit Sub
		
		SavePosition(Me)
		
		GotoPrevPage(Me)
		
		Select Case iSubmitLevel
			Case SubmittalLevel.SUBMIT_1YEAR
			Case SubmittalLevel.SUBMIT_PRELIM
				frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_APP
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
			Case SubmittalLevel.SUBMIT_INSTALL
		End Select
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me)
	End Sub
    ''' <summary>
    ''' Home saves without the CheckRequired gate that Next applies, so incomplete data is still
    ''' stored and flagged through SetMissingData.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		
		SavePosition(Me)
		
		GotoMainPage(Me)
	End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

	End Sub

    ''' <summary>
    ''' CopyFromWorkingDB runs only after SaveData has written the record to the working database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()

        CopyFromWorkingDB(Nothing)
    End Sub

	Private Sub frmInjMolder1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		PositionForm(Me)
	End Sub

	Private Sub frmInjMolder1_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
		SavePosition(Me)
	End Sub

	Private Sub frmInjMolder1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Dim i As Short
		
		SetFormColors(Me)
		
		' Setting SelectedIndex below raises cboMachineType_SelectedIndexChanged, which sets
		' bModified; bModifiedInit is raised around the filling and cleared afterwards.
		bModifiedInit = True
		For i = 0 To 1
			LoadMachineType2ComboBox(cboMachineType(i))
			cboMachineType(i).SelectedIndex = 0
		Next i
		' The index 1 combo loses its first entry, so it offers only the names for IDs 2 to 4.
		cboMachineType(1).Items.RemoveAt(0)
		bModifiedInit = False
		
		PositionForm(Me)
		SetToolTips(Me)
		
	End Sub

   
	Protected Overrides Sub WndProc(ByRef m As Message)
		' WM_SYSCOMMAND with SC_CLOSE is a window close. Returning without calling the base
		' handler cancels the window close.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			' A False result from HandleQueryUnload returns before the base handler runs, so the
			' window stays open.
			If Not HandleQueryUnload(Me) Then
				Exit Sub
			End If
			
		End If
		MyBase.WndProc(m)
	End Sub
    ''' <summary>
    ''' The parameters are declared ByRef but are only read and copied into the form fields.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        iInstType = LookupMeasureInstallType(iCurMeasureID)

        SpcNavBar1.FinishEnabled = False
        SetFormHeader(Me, "High Efficiency Injection Molders", "Sheet 1 of 1")

        ' For a new install the existing-machine panel is disabled, and pnlExisting_EnabledChanged
        ' then greys its inputs.
        If iInstType = InstallType.NEW_INSTALL Then
            pnlExisting.Enabled = False
        Else
            pnlExisting.Enabled = True
        End If
        LoadData()
        Me.Visible = True
        Me.Refresh()

        ' In step mode, a vbOK from ProcessStepByStep moves on exactly as a Next click would,
        ' including the CheckRequired check.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = vbOK Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub
    Private Sub LoadData()
        Dim rs As ADODB.Recordset
        ' The Short ID is joined directly into the SQL text; if no row matches, the label keeps
        ' its previous text.
        rs = WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
        If Not rs.EOF Then
            lblSiteName.Text = rs.Fields("Name").Value
        End If
        rs.Close()

        rs = WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
        If Not rs.EOF Then
            lblMeasureName.Text = rs.Fields("Name").Value
        End If
        rs.Close()

        LoadInjectionMolderDetail(iCurMeasureID, InjMolder)

        txtManufacturer(0).Text = Trim(InjMolder.Manufacturer)
        txtModelNum(0).Text = Trim(InjMolder.Model)
        txtSerialNum(0).Text = Trim(InjMolder.Serial)
        txtQtyMachine(0).Text = CStr(InjMolder.Quantity)
        ' A type of 0 or less is treated as unset and clears the selection; otherwise the combo is
        ' selected by name, so Type 3 shows the third entry.
        If InjMolder.Type > 0 Then
            cboMachineType(0).Text = InjMolderTypeIDToStr(InjMolder.Type)
        Else
            cboMachineType(0).SelectedIndex = -1
        End If
        ' The numeric values are assigned to Text unformatted, and they are read back with
        ' SafeCDbl in SaveData.
        txtMachCapacity(0).Text = InjMolder.Capacity
        txtAverageRate(0).Text = InjMolder.ProdRate
        txtAnnOperating(0).Text = InjMolder.OpHours

        txtManufacturer(1).Text = Trim(InjMolder.PrManufacturer)
        txtModelNum(1).Text = Trim(InjMolder.PrModel)
        txtSerialNum(1).Text = Trim(InjMolder.PrSerial)
        txtQtyMachine(1).Text = CStr(InjMolder.PrQuantity)
        If InjMolder.PrType > 0 Then
            cboMachineType(1).Text = InjMolderTypeIDToStr(InjMolder.PrType)
        Else
            cboMachineType(1).SelectedIndex = -1
        End If
        txtMachCapacity(1).Text = InjMolder.PrCapacity
        txtAverageRate(1).Text = InjMolder.PrProdRate
        txtAnnOperating(1).Text = InjMolder.PrOpHours

    End Sub
	
	''' <summary>
	''' Text fields go through NonEmptyString and numbers through SafeCInt or SafeCDbl before the
	''' whole record is saved in a single call.
	''' </summary>
	Sub SaveData()
		
		InjMolder.Manufacturer = NonEmptyString(txtManufacturer(0).Text)
		InjMolder.Model = NonEmptyString(txtModelNum(0).Text)
		InjMolder.Serial = NonEmptyString(txtSerialNum(0).Text)

		InjMolder.Quantity = SafeCInt(txtQtyMachine(0).Text)
        ' For a new install the index 0 combo is ignored, and the type is always saved as
        ' STANDARD_HYDRAULIC_MACHINE.
        If iInstType = InstallType.NEW_INSTALL Then
            InjMolder.Type = InjMolderType.STANDARD_HYDRAULIC_MACHINE
        Else
            InjMolder.Type = InjMolderTypeStrToID(cboMachineType(0).Text)
        End If
		InjMolder.Capacity = SafeCDbl(txtMachCapacity(0).Text)
		InjMolder.ProdRate = SafeCDbl(txtAverageRate(0).Text)
		InjMolder.OpHours = SafeCDbl(txtAnnOperating(0).Text)
		
		InjMolder.PrManufacturer = NonEmptyString(txtManufacturer(1).Text)
		InjMolder.PrModel = NonEmptyString(txtModelNum(1).Text)
		InjMolder.PrSerial = NonEmptyString(txtSerialNum(1).Text)
		InjMolder.PrQuantity = SafeCInt(txtQtyMachine(1).Text)
        ' Unlike index 0, this type is always taken from the combo text, whatever the install
        ' type.
        InjMolder.PrType = InjMolderTypeStrToID(cboMachineType(1).Text)
        InjMolder.PrCapacity = SafeCDbl(txtMachCapacity(1).Text)
        InjMolder.PrProdRate = SafeCDbl(txtAverageRate(1).Text)
        InjMolder.PrOpHours = SafeCDbl(txtAnnOperating(1).Text)
		SaveInjectionMolderDetail(iCurMeasureID, InjMolder)

        ' The missing-data flag for this form and measure is recalculated on every save, so
        ' filling the last required field clears it.
        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If
	End Sub
	
    Private Sub txtAnnOperating_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnOperating.TextChanged
		Dim Index As Short = txtAnnOperating.GetIndex(eventSender)
		bModified = True
	End Sub
	
    ''' <summary>
    ''' TBIntegerOnly receives the current text and key code; when KeyAscii comes back as 0, the key
    ''' is marked handled so it never reaches the box.
    ''' </summary>
    Private Sub txtAnnOperating_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnOperating.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtAnnOperating.GetIndex(eventSender)
        TBIntegerOnly(txtAnnOperating(Index).Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
		
	End Sub
	
    Private Sub txtAnnOperating_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnnOperating.Leave
		Dim Index As Short = txtAnnOperating.GetIndex(eventSender)
        Dim dbl As Double = SafeCDbl(txtAnnOperating(Index).Text)
        ' 8760 is 365 days times 24 hours. An entry of 9000 puts focus back on the box and shows
        ' the message, but the text is left as typed and SaveData would still store it.
        If dbl > 8760 Then
            txtAnnOperating(Index).Focus()
            MsgBox("Invalid input! Annual Operating Hours cannot exceed 8760 hours per year!", MsgBoxStyle.Critical, "CALRENEX")
        Else
            '' Do nothing.
        End If
	End Sub
	
    Private Sub txtAverageRate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAverageRate.TextChanged
		Dim Index As Short = txtAverageRate.GetIndex(eventSender)
		bModified = True
	End Sub

    ''' <summary>
    ''' Uses the same keystroke filter as the operating-hours box, through TBIntegerOnly.
    ''' </summary>
    Private Sub txtAverageRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAverageRate.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtAverageRate.GetIndex(eventSender)
        TBIntegerOnly(txtAverageRate(Index).Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
		
	End Sub
	
    Private Sub txtMachCapacity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMachCapacity.TextChanged
		Dim Index As Short = txtMachCapacity.GetIndex(eventSender)
		bModified = True
	End Sub

    ''' <summary>
    ''' Uses the same keystroke filter, so a rejected key is marked handled and never inserted.
    ''' </summary>
    Private Sub txtMachCapacity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMachCapacity.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtMachCapacity.GetIndex(eventSender)
        TBIntegerOnly(txtMachCapacity(Index).Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
		
	End Sub
	
    Private Sub txtManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtManufacturer.TextChanged
		Dim Index As Short = txtManufacturer.GetIndex(eventSender)
		bModified = True
	End Sub
	
    Private Sub txtModelNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtModelNum.TextChanged
		Dim Index As Short = txtModelNum.GetIndex(eventSender)
		bModified = True
	End Sub
	
    Private Sub txtQtyMachine_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQtyMachine.TextChanged
		Dim Index As Short = txtQtyMachine.GetIndex(eventSender)
		bModified = True
	End Sub

    ''' <summary>
    ''' Uses the same keystroke filter for the quantity boxes, which SaveData converts with
    ''' SafeCInt.
    ''' </summary>
    Private Sub txtQtyMachine_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyMachine.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtQtyMachine.GetIndex(eventSender)
        TBIntegerOnly(txtQtyMachine(Index).Text, KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
		
	End Sub
	
    Private Sub txtSerialNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSerialNum.TextChanged
		Dim Index As Short = txtSerialNum.GetIndex(eventSender)
		bModified = True
	End Sub
	
    ''' <summary>
    ''' Nothing is saved unless CheckRequired passes. The form is then pushed onto the navigation
    ''' stack and hidden before frmInjMolder2 receives the same four IDs.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()

        SavePosition(Me)

        frmInjMolder2.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False
        frmInjMolder2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' Every non-Label child turns white when the panel is enabled and gray (128,128,128) when it
    ''' is disabled; labels keep their colour.
    ''' </summary>
    Private Sub pnlExisting_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlExisting.EnabledChanged
        Dim i As Control
        Dim WhiteColor As Color = Color.White
        Dim GreyColor As Color
        If pnlExisting.Enabled = True Then
            GreyColor = Color.White
        Else
            GreyColor = Color.FromArgb(128, 128, 128)
        End If
        For Each i In pnlExisting.Controls
            If TypeOf i Is Label Then

            Else
                i.BackColor = GreyColor
            End If
        Next
    End Sub
End Class
