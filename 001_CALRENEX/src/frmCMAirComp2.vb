' Edits the second sheet of an air compressor measure: motor size, speed, enclosure, service
' factor, nominal efficiency, operating pressure and twelve monthly operating hours. DoFormDisplay
' stores the project, sponsor, site and measure IDs and calls LoadData. LoadData fills the ACData
' record and copies it into the controls. Each change handler writes its control's value back into
' ACData and sets bModified. SaveData writes ACData to the database and updates the missing-data
' flag. The Back, Home and Next handlers save before moving through FormStack, and Next runs its
' validation warnings before it opens frmCMAirComp3 with the same IDs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCMAirComp2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance returned by DefInstance, so other forms can reach this page without
	''' holding a reference to it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmCMAirComp2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Set only in DoFormDisplay; LoadData, SaveData and the next sheet all use these IDs, so
	''' DoFormDisplay must run before any of them.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
    Private iCurMeasureID As Short
    ''' <summary>
    ''' The one in-memory record shared by every handler: LoadData fills it, the change handlers
    ''' update its fields, and SaveData and the validators read it.
    ''' </summary>
    Private ACData As AirCompInfo

	''' <summary>
	''' The new form becomes the default instance only when DefInstance is creating it or its type
	''' declares the assembly entry point; any exception from that check, such as having no entry
	''' point, is swallowed.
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

	''' <summary>
	''' A new form is created when none exists or the old one was disposed; the flag tells the
	''' constructor to register itself as the default instance.
	''' </summary>
	Public Shared Property DefInstance() As frmCMAirComp2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCMAirComp2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCMAirComp2)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Returns True when size or service factor is blank. Otherwise the brake HP must lie between
	''' 3/4 of the size and size times (1 + (factor − 1)·2/3). Example: size 100 with factor 1.15
	''' gives 0.1, so the upper bound is 110 and the lower bound is 75.
	''' </summary>
	Private Function isValidBHP() As Boolean
		Dim iLowerBHP As Single
		Dim iOldUpperBHP As Single
		Dim iCurrBHP As Single
		
		If (Me.cboSelSize.Text = "") Or (Me.cboServFactor.Text = "") Then
			isValidBHP = True
		Else
			isValidBHP = True
			' * Find out if the bhp is within the allowed range *
			iOldUpperBHP = CSng(Utils.SafeCDbl((Me.cboServFactor.Text)) - 1) * (2 / 3)
			iCurrBHP = ((iOldUpperBHP + 1) * Utils.SafeCInt((Me.cboSelSize.Text)))
			iLowerBHP = (Utils.SafeCInt((Me.cboSelSize.Text)) * 3) / 4
			With ACData
				' fCompBHP is not edited on this sheet; the warning in cmdNextPage sends the user
				' to the previous page to change it.
				If ((.fCompBHP < iLowerBHP) Or (.fCompBHP > iCurrBHP)) Then
					isValidBHP = False
				End If
			End With
		End If
	End Function
	
	''' <summary>
	''' Each compressor type gets its own psig window. For a type outside 1–5, both bounds stay 0,
	''' so only a pressure of 0 passes.
	''' </summary>
	Private Function isValidOpPressure() As Boolean
		Dim C_VSD_MIN As Single ' minimum psig for VSD & Mod Inlet Vol Control
		Dim C_VSD_MAX As Single ' maximum psig for VSD & Mod Inlet Vol Control
		
		If (Me.cboSelSize.Text = "") Or (Me.txtOperPressure.Text = "") Then
			isValidOpPressure = True
		Else
			isValidOpPressure = True
			' * Find out if the pressure is within the allowed range *
			With ACData
				Select Case Utils.SafeCInt(.iCompType)
					Case 1, 2 ' * Portable / Rotary Screw *
						C_VSD_MIN = 100
						C_VSD_MAX = 200
					Case 3 ' * Centrigual *
						C_VSD_MIN = 80
						C_VSD_MAX = 150
					Case 4, 5 ' * Sliding/Scroll/Reciprocating *
						C_VSD_MIN = 80
						C_VSD_MAX = 125
				End Select
			End With
			With Me.txtOperPressure
				If ((Utils.SafeCDbl((.Text)) < C_VSD_MIN) Or (Utils.SafeCDbl((.Text)) > C_VSD_MAX)) Then
					isValidOpPressure = False
				End If
			End With
		End If
	End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub
	
	''' <summary>
	''' Each warning runs in order, and answering No (7) stops navigation. Required fields are
	''' checked only after all three warnings are accepted. Then the page is saved, the next sheet
	''' is shown, this form is pushed and hidden, and the next sheet is loaded with the same IDs.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		Dim lResp As Short
		
		' lblAnnualOper holds the yearly total that txtHours_TextChanged computes from the twelve
		' month boxes.
		If CSng(Me.lblAnnualOper.Text) <= 0 Then
			lResp = MsgBox("Your operating hours appear to be invalid." & Chr(13) & Chr(10) & "Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX")
			If lResp = 7 Then Exit Sub
		End If
		
		If Not isValidBHP() Then
			lResp = MsgBox("Your BHP is invalid based on your Size(HP) and Sevice Factor." & Chr(13) & Chr(10) & "Your incentive will not be correct." & Chr(13) & Chr(10) & "Continue?", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX")
			If lResp = 7 Then
				MsgBox("Your BHP is on the previous page.  To quickly go to the previous page, hit Cancel. " & Chr(13) & Chr(10) & "Important: If you wish to save the current values, hit Save first.", MsgBoxStyle.Information, "CALRENEX")
				Exit Sub
			End If
		End If
		
		If Not isValidOpPressure() Then
			lResp = MsgBox("Your Pressure is invalid based on your Size(HP), Compressor Type and Control Method." & Chr(13) & Chr(10) & "Your incentive will not be correct." & Chr(13) & Chr(10) & "Continue?", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "CALRENEX")
			If lResp = 7 Then Exit Sub
		End If
		
		If Not Utils.CheckRequired(Me) Then Exit Sub
		
		
		SaveData()
		Utils.SavePosition(Me, False)
		
		' * If the user has entered all required data, load the next page. *
		Call frmCMAirComp3.DefInstance.Show()
		FormStack.PushForm(Me)
		
		' * Hide Current Page *
		Me.Visible = False
		Call frmCMAirComp3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub
	
	''' <summary>
	''' Finish does exactly what Next does, including every validation prompt.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		cmdNextPage_Click(Me, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Reloading after the working database is copied makes the controls show the stored values.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		DatabaseFuncs.CopyFromWorkingDB(Nothing)
		LoadData()
	End Sub
	
	''' <summary>
	''' The ByRef parameters are only read. Finish stays disabled on this sheet. bModifiedInit is
	''' True while LoadData fills the controls. In step mode, a vbOK result from ProcessStepByStep
	''' moves straight to the next sheet.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
        Dim iNumSheets As Short
        Me.SpcNavBar1.FinishEnabled = False
        bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
        iNumSheets = Utils.SheetsPerMeasure(DatabaseFuncs.LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
		Call Utils.SetFormHeader(Me, "Air Compressor", "Sheet 2 of " & CStr(iNumSheets))
        LoadData()

        bModifiedInit = False
        Me.Visible = True
		Me.Refresh()
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = vbOK Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
	End Sub
	
	''' <summary>
	''' The SelectedIndex check keeps CSng from converting blank text. Sizes above 200 HP switch the
	''' efficiency caption. The EPACT figure is recomputed from the current HP, enclosure and RPM.
	''' </summary>
	Private Sub cboSelSize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSelSize.SelectedIndexChanged
        bModified = True
		If Not (cboSelSize.SelectedIndex = -1) Then
			ACData.fMotorHP = CSng(cboSelSize.Text)
		End If
		If (Utils.SafeCDbl((cboSelSize.Text)) > 200) Then
			Label1(30).Text = "NEMA STD"
		Else
			Label1(30).Text = "EPACT Min Effcy"
		End If
		lblEPACT.Text = CStr(GetEpactEff(ACData.fMotorHP, ACData.iMotorEncl, ACData.fMotorRPM, -1, 0))
	End Sub
	
	''' <summary>
	''' Combo positions 0, 1 and 2 map to 1200, 1800 and 3600 RPM. With no selection the index
	''' becomes 0, no case matches, and the old RPM is kept.
	''' </summary>
	Private Sub cboSelSpeed_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSelSpeed.SelectedIndexChanged
		Dim iIndex As Short
        bModified = True
		iIndex = cboSelSpeed.SelectedIndex + 1
		Select Case iIndex
			Case 1
				ACData.fMotorRPM = 1200
			Case 2
				ACData.fMotorRPM = 1800
			Case 3
				ACData.fMotorRPM = 3600
		End Select
		lblEPACT.Text = CStr(GetEpactEff(ACData.fMotorHP, ACData.iMotorEncl, ACData.fMotorRPM, -1, 0))
	End Sub
	
	''' <summary>
	''' Position 0 maps to enclosure 0 and position 1 to enclosure 1; LoadData reverses this by
	''' setting SelectedIndex to iMotorEncl.
	''' </summary>
	Private Sub cboSelType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSelType.SelectedIndexChanged
		Dim iIndex As Short
        bModified = True
		iIndex = (cboSelType.SelectedIndex + 1)
		Select Case iIndex
			Case 1
				ACData.iMotorEncl = 0
			Case 2
				ACData.iMotorEncl = 1
		End Select
		lblEPACT.Text = CStr(GetEpactEff(ACData.fMotorHP, ACData.iMotorEncl, ACData.fMotorRPM, -1, 0))
	End Sub
	
	Private Sub cboServFactor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboServFactor.SelectedIndexChanged
        bModified = True
		If Not (cboServFactor.SelectedIndex = -1) Then
			ACData.fMotorServFactor = CSng(cboServFactor.Text)
		End If
	End Sub
	
	''' <summary>
	''' Positions the form each time it becomes active; Deactivate saves the position again.
	''' </summary>
	Private Sub frmCMAirComp2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		'Positions Form To Current Resolution
		Utils.PositionForm(Me, False)
	End Sub
	
    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

	Private Sub frmCMAirComp2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Call Utils2.SetFormColors(Me)
		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' * Don't allow the user to close this form directly.  They must *
		' * either hit the 'CANCEL' button, the 'HOME' button, *
		' * or the 'HELP' button. *
		Const WM_SYSCOMMAND As Integer = &H112
		
		' SC_CLOSE is the close command from the title bar or system menu. If HandleQueryUnload
		' refuses, the message is dropped and the form stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		
		' All other messages, and closes that HandleQueryUnload allows, reach the default
		' handling.
		MyBase.WndProc(m)
	End Sub
	
	''' <summary>
	''' Shows N/A instead of a -1 efficiency value; nothing in this class hooks it to an event.
	''' </summary>
	Private Sub lblEPACT_Change()
		If (lblEPACT.Text = "-1") Then lblEPACT.Text = "N/A"
	End Sub
	
	''' <summary>
	''' Box index 0–11 maps to fOpHrs(1–12). Val turns non-numeric text into 0, and the yearly total
	''' is recomputed on every change.
	''' </summary>
	Private Sub txtHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHours.TextChanged
		Dim Index As Short = txtHours.GetIndex(eventSender)
        bModified = True
		ACData.fOpHrs(Index + 1) = CSng(Val(txtHours(Index).Text))
		lblAnnualOper.Text = CStr(TotalHoursPerYear(ACData.fOpHrs))
	End Sub
	
	''' <summary>
	''' TBDoubleOnly sets KeyAscii to 0 to reject a key; Handled then keeps the character out of the
	''' box.
	''' </summary>
	Private Sub txtHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHours.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtHours.GetIndex(eventSender)
		Utils.TBDoubleOnly(txtHours(Index).Text, KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtMotorManufacturer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMotorManufacturer.TextChanged
        bModified = True
		ACData.strMotorManuf = NonEmptyString((txtMotorManufacturer.Text))
	End Sub
	
	Private Sub txtMotorModel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMotorModel.TextChanged
        bModified = True
		ACData.strMotorModel = NonEmptyString((txtMotorModel.Text))
	End Sub
	
	
	Private Sub txtNEMA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNEMA.TextChanged
		bModified = True
		' Blank or non-numeric text leaves the previous efficiency in ACData instead of clearing
		' it.
		If Not (txtNEMA.Text = "") AndAlso IsNumeric(txtNEMA.Text) Then
			ACData.fMotorNomEffcy = CSng(txtNEMA.Text)
		End If

	End Sub
	
	Private Sub txtNEMA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNEMA.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Utils.TBDoubleOnly((txtNEMA.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

	End Sub
	
	Private Sub txtOperPressure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOperPressure.TextChanged
		bModified = True
		If Not (txtOperPressure.Text = "") Then
			' A cleared box keeps the last pressure in ACData; the KeyPress filter allows only
			' integer input.
			ACData.fOpPressure = CSng(txtOperPressure.Text)
		End If
	End Sub
	
	Private Sub txtOperPressure_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOperPressure.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Utils.TBIntegerOnly((txtOperPressure.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Looks up the HP limits for the compressor type and fills the size list with each distinct
	''' nonzero HP from the efficiency table within those limits.
	''' </summary>
	Private Sub LoadHPSize(ByRef CompType As Short)

		Dim MinHP As Short
		Dim MaxHP As Short
		Dim prevValue As Short
		Dim curHP As Short
		Dim StrSQL As String
		Dim rsInfo As ADODB.Recordset
		
		cboSelSize.Items.Clear()
		
		' * Find out the motor limits for the specific compressor *
		StrSQL = "SELECT MinHP, MaxHP FROM CompType WHERE ID =" & CStr(CompType)
		
        rsInfo = WorkingDatabase.Execute(StrSQL)
        If Not rsInfo.EOF Then
            MinHP = CShort(SafeCInt(rsInfo.Fields("MinHP")))
            MaxHP = CShort(SafeCInt(rsInfo.Fields("MaxHP")))
        End If
        rsInfo.Close()
		' An unknown type or a zero limit leaves the size list empty, because it was cleared
		' above.
		If (MinHP = 0) Or (MaxHP = 0) Then Exit Sub
		
		' * Build the SQL command with the range of HP (MinHP to MaxHP) *
		StrSQL = "SELECT * FROM EPACTEfficiency" & " WHERE HP >=" & CStr(MinHP) & " AND HP <= " & CStr(MaxHP) & " ORDER BY HP"
		
		' * Load the available hp options for the selected type of compressor *
        rsInfo = WorkingDatabase.Execute(StrSQL)
        ' ORDER BY puts repeated HP rows next to each other, so comparing with the previous value
        ' drops them: rows 5, 5, 7 give items 5 and 7. prevValue starts at 0, which also skips HP
        ' 0.
        Do Until rsInfo.EOF()
            curHP = CShort(SafeCInt(rsInfo.Fields("HP")))
            If curHP <> prevValue And curHP <> 0 Then
                cboSelSize.Items.Add(CStr(curHP))
                prevValue = curHP
            End If
            rsInfo.MoveNext()
        Loop
        rsInfo.Close()
	End Sub
	
	''' <summary>
	''' The size list must be built from iCompType before SelMatchingItem picks the stored HP.
	''' Setting control text and selections here raises the change handlers, which write the same
	''' values back into ACData.
	''' </summary>
	Private Sub LoadData()
        Dim i As Short
        Dim iNumSheets As Short

        iNumSheets = Utils.SheetsPerMeasure(DatabaseFuncs.LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
        Call Utils.SetFormHeader(Me, "Air Compressor", "Sheet 2 of " & CStr(iNumSheets))

		LoadAirCompData(iCurMeasureID, ACData)
		LoadHPSize(ACData.iCompType)
		
		txtMotorManufacturer.Text = ACData.strMotorManuf
		txtMotorModel.Text = ACData.strMotorModel
		
		Utils.SelMatchingItem(cboSelSize, CStr(ACData.fMotorHP))
		Utils.SelMatchingItem(cboSelSpeed, CStr(ACData.fMotorRPM))
		Utils.SelMatchingItem(cboServFactor, CStr(ACData.fMotorServFactor))
		cboSelType.SelectedIndex = ACData.iMotorEncl
		
		txtNEMA.Text = VB6.Format(ACData.fMotorNomEffcy, "##0.0")
		txtOperPressure.Text = CStr(ACData.fOpPressure)
		
		' The airflow shown is 75% of the stored figure: 400 becomes 300.
		lblACFM.Text = CStr(ACData.fCompAirflow * 0.75)
		' Fills the twelve month boxes. Each assignment raises txtHours_TextChanged, which
		' recomputes the yearly total.
		For i = 0 To 11
			txtHours.Item(i).Text = CStr(ACData.fOpHrs(i + 1))
		Next i
	End Sub
	
	''' <summary>
	''' Writes ACData, then marks this form's measure as having missing data whenever
	''' GetMissingFields returns any text.
	''' </summary>
	Public Sub SaveData()

		UpdateAirCompressorMeasure(iCurMeasureID, ACData, 2)

        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, False)
        End If

	End Sub
	
End Class
