' Shows and edits sheet 1 of a process chiller measure: the manufacturer, model, serial number,
' compressor type, annual usage and peak kW for the existing unit (index 1) and the proposed unit
' (index 2). DoFormDisplay stores the project, sponsor, site and measure IDs in form fields, fills
' the header and year labels, then calls LoadData to copy the measure's record into the controls.
' SaveData copies the controls back into the same m_curInfo record, saves it and records whether
' fields are missing. The Next, Home and Save buttons call SaveData before acting, and every edit
' sets the shared bModified flag.
Option Strict Off
Option Explicit On
Friend Class frmProcessChiller1
	
#Region "Upgrade Support "
	''' <summary>
	''' Holds the form's single default instance, which DefInstance creates on demand.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmProcessChiller1
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the stored instance, or builds a new one if there is none or it was disposed. The
	''' flag raised around the construction lets New register itself as the default.
	''' </summary>
	Public Shared Property DefInstance() As frmProcessChiller1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmProcessChiller1
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmProcessChiller1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

	''' <summary>
	''' The first instance becomes the default when DefInstance is building it, or when this form's
	''' type declares the program entry point. Any exception from that reflection lookup is ignored,
	''' and the form is then simply not registered.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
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
	
	''' <summary>
	''' Set by DoFormDisplay and reused by LoadData, SaveData and the Next button, which hands the
	''' same four IDs to sheet 2.
	''' </summary>
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
	
	''' <summary>
	''' One ProcessChillerMeasure object loads, saves and converts compressor types, and m_curInfo
	''' is the record that LoadData fills and SaveData writes back.
	''' </summary>
	Dim m_ProcessChillerMeasure As New ProcessChillerMeasure
	Dim m_curInfo As ProcessChillerMeasure.ProcessChillerInfo
	Dim iType As GlobalVars.MeasureType
	
	Dim EarlyRet As New EarlyRetirement.EarlyRetirementQuestionnaire
	Dim m_Results As CalcResults.CALC_RESULTS2
	
	''' <summary>
	''' Nothing happens if ExitMeasure returns False. Otherwise the form goes back a page, and at
	''' the preliminary and application levels the measure data form is also redisplayed for this
	''' measure.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        If ExitMeasure(Me) = False Then Exit Sub

        Call SavePosition(Me)
        Call GotoPrevPage(Me)

        Select Case iSubmitLevel
            Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
            Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                Call frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_APP
                Call frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
        End Select
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me)
	End Sub
	
	''' <summary>
	''' Saves without CheckRequired, so incomplete data can still be stored when returning home.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
        Call SavePosition(Me)
		Call GotoMainPage(Me)
	End Sub
	
	''' <summary>
	''' Moves on only after the required fields pass. Sheet 2 is shown before this form is hidden
	''' and pushed onto the form stack, and is then filled with the same IDs.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        If CheckRequired(Me) = False Then Exit Sub
        SaveData()
        Call SavePosition(Me)
        frmProcessChiller2.DefInstance.Show()
        Call PushForm(Me)
        Visible = False
        Call frmProcessChiller2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
	End Sub
	
	''' <summary>
	''' Saves the record and then runs CopyFromWorkingDB while staying on this page.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
	End Sub
	
	
	''' <summary>
	''' The entry point used when the form is opened for a measure; the ByRef IDs are only read.
	''' Finish is disabled on this first sheet.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim iTemp As Short
        Dim sTemp As String
        Dim Results As New CalcResults.CALC_RESULTS2
        SpcNavBar1.FinishEnabled = False

        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' The header uses the sheet count for the measured-savings method; a count of 3 gives
        ' "Sheet 1 of 3".
        iTemp = SheetsPerMeasure(GlobalVars.MeasureType.TYPE_PROCESS_CHILLER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)

        Call SetFormHeader(Me, MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PROCESS_CHILLER), "Sheet 1 of " & iTemp)

        ' Year labels are set only for positive values, so a year of 0 leaves the label's existing
        ' text in place.
        Call Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)

        If (Results.YearBuilt > 0) Then
            lblYearBuilt.Text = CStr(Results.YearBuilt)
        End If

        If Results.YearRebuilt > 0 Then
            lblYearRebuilt.Text = CStr(Results.YearRebuilt)
        End If

        If Results.HasEarlyRetirement Then
            sTemp = "Early Retirement of " & sTemp
        End If

        ' LoadData also runs from the Load event; calling it here, after the IDs are set, fills
        ' the controls for this measure.
        LoadData()

        bModifiedInit = False

        Visible = True
        Refresh()

        ' In step-by-step mode a vbOK answer advances at once, through the same required-field
        ' check as the Next button.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = vbOK Then
                Call cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
	End Sub
	
	''' <summary>
	''' Looks up the site and measure names by ID, then maps the loaded record's two slots onto the
	''' existing and proposed controls.
	''' </summary>
	Private Sub LoadData()
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", WorkingDatabase)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", WorkingDatabase)

        Call m_ProcessChillerMeasure.LoadFromDatabase(iCurMeasureID, m_curInfo)

        With m_curInfo
            txtExManufacturer.Text = .Manufacturer(1)
            txtExModelNumber.Text = .ModelNum(1)
            txtExSerialNumber.Text = .SerialNum(1)

            ' The existing compressor type appears only as label text, so SaveData must convert
            ' that text back to an ID.
            lblExCompressorType.Text = m_ProcessChillerMeasure.CompTypeIDToString(.CompressorType(1))

            txtExAnnualUsage.Text = .AnnualUsage(1)
            txtExPeakKW.Text = .PeakKW(1)

            ' Proposed
            txtPrManufacturer.Text = .Manufacturer(2)
            txtPrModelNumber.Text = .ModelNum(2)
            txtPrSerialNumber.Text = .SerialNum(2)

            ' Compressor type IDs start at 1 while combo indexes start at 0, so ID 3 selects index
            ' 2; SaveData adds 1 back.
            cmbPrCompType.SelectedIndex = .CompressorType(2) - 1

            txtPrAnnualUsage.Text = .AnnualUsage(2)
            txtPrPeakKW.Text = .PeakKW(2)
        End With
	End Sub
	
	''' <summary>
	''' Under On Error Resume Next, a failing assignment is skipped and the rest still run. Text
	''' fields get a trailing space, so "ABC" is stored as "ABC ". Usage goes through SafeCDbl,
	''' while peak kW text is assigned directly.
	''' </summary>
	Private Sub SaveData()
        On Error Resume Next
        With m_curInfo
            .Manufacturer(1) = txtExManufacturer.Text & " "
            .ModelNum(1) = txtExModelNumber.Text & " "
            .SerialNum(1) = txtExSerialNumber.Text & " "

            .CompressorType(1) = m_ProcessChillerMeasure.CompTypeStringToID(lblExCompressorType.Text)

            .AnnualUsage(1) = SafeCDbl(txtExAnnualUsage.Text)
            .PeakKW(1) = txtExPeakKW.Text

            'Proposed
            .Manufacturer(2) = txtPrManufacturer.Text & " "
            .ModelNum(2) = txtPrModelNumber.Text & " "
            .SerialNum(2) = txtPrSerialNumber.Text & " "
            ' With nothing selected, SelectedIndex is -1, so the stored type becomes 0.
            .CompressorType(2) = cmbPrCompType.SelectedIndex + 1

            .AnnualUsage(2) = SafeCDbl(txtPrAnnualUsage.Text)
            .PeakKW(2) = txtPrPeakKW.Text
        End With

        Call m_ProcessChillerMeasure.SaveToDatabase(iCurMeasureID, m_curInfo)

        ' The missing-data flag is keyed by this form's name and measure ID, and is set whenever
        ' GetMissingFields returns any text.
        If GetMissingFields(Me) <> "" Then
            Call DatabaseFuncs.SetMissingData("frmProcessChiller1", iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            Call DatabaseFuncs.SetMissingData("frmProcessChiller1", iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If
	End Sub
	
	''' <summary>
	''' The saved position is restored whenever the form is activated, and stored again on
	''' Deactivate.
	''' </summary>
	Private Sub frmProcessChiller1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me)
	End Sub
	
	''' <summary>
	''' Applies colours, position and tooltips, and loads the record for whatever IDs are current.
	''' </summary>
	Private Sub frmProcessChiller1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Call PositionForm(Me)
        Call SetToolTips(Me)

        LoadData()
	End Sub
	
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' This catches closing from the title bar or system menu. When HandleQueryUnload returns
		' False the message is dropped and the form stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If HandleQueryUnload(Me) = False Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub txtFullEfficency_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		bModified = True
	End Sub
	
	''' <summary>
	''' Each edit handler marks the measure as modified.
	''' </summary>
	Private Sub txtExManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExManufacturer.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtExModelNumber_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExModelNumber.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtNumberofUnits_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		bModified = True
	End Sub
	
	Private Sub txtSerialNumber_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExSerialNumber.TextChanged
		bModified = True
	End Sub
	
	Private Sub cmbExCompType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		bModified = True
	End Sub
	
	
	Private Sub txtExAnnualUsage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExAnnualUsage.TextChanged
		bModified = True
	End Sub
	
	
	Private Sub txtExPeakKW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExPeakKW.TextChanged
		bModified = True
	End Sub
	
	
	Private Sub txtPrManufacturer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrManufacturer.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtPrModelNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrModelNumber.TextChanged
		bModified = True
	End Sub
	
	Private Sub txtPrSerialNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrSerialNumber.TextChanged
		bModified = True
	End Sub
	
	Private Sub cmbPrCompType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrCompType.SelectedIndexChanged
		bModified = True
	End Sub
	
	
	Private Sub txtPrAnnualUsage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrAnnualUsage.TextChanged
		bModified = True
	End Sub
	
	
	Private Sub txtPrPeakKW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrPeakKW.TextChanged
		bModified = True
	End Sub
	
    ''' <summary>
    ''' The extra parentheses pass a copy of the text. TBDoubleOnly can zero KeyAscii, and a zero
    ''' marks the keystroke as handled so it never reaches the box.
    ''' </summary>
    Private Sub txtExAnnualUsage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExAnnualUsage.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBDoubleOnly((txtExAnnualUsage.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
	
    ''' <summary>
    ''' Same numeric-only filtering for the proposed annual usage.
    ''' </summary>
    Private Sub txtPrAnnualUsage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrAnnualUsage.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBDoubleOnly((txtPrAnnualUsage.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering for the existing peak kW, keeping it convertible when SaveData stores it.
    ''' </summary>
    Private Sub txtExPeakKW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExPeakKW.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBDoubleOnly((txtExPeakKW.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering for the proposed peak kW.
    ''' </summary>
    Private Sub txtPrPeakKW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrPeakKW.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        TBDoubleOnly((txtPrPeakKW.Text), KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
