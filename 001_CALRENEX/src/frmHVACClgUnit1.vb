Option Strict Off
Option Explicit On
''' <summary>
''' First sheet of the HVAC cooling-unit measures (HVAC, economizer, chiller VSD, cooling-tower
''' VSD): the new cooling equipment, kept in the HVACDetail row that HVACMeasure.HVACDetail names.
''' The simulation reads it after frmBuildingDef1; the results are on frmHVACClgUnit2a.
''' </summary>
Friend Class frmHVACClgUnit1
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmHVACClgUnit1
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' ID of the HVACDetail row, read by LoadData from HVACMeasure. It falls back to 0 when no
	''' HVACMeasure row has this measure ID.
	''' </summary>
	Private iCurHVACDetail As Short
	''' <summary>
	''' Decides the unit types offered, the sheet count and the next form.
	''' </summary>
	Private iMeasType As MeasureType

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmHVACClgUnit1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmHVACClgUnit1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmHVACClgUnit1)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim i As Short
		' Finish stays disabled on this first sheet; cmdOK_Click is empty.
		SpcNavBar1.FinishEnabled = False
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		iMeasType = LookupMeasureType(iCurMeasureID)
		Call Utils.SetFormHeader(Me, MeasureTypeIDToStr(iMeasType), "Sheet 1 of " & CStr(SheetsPerMeasure(iMeasType, CalcMethod.METHOD_MEASURED_SAVINGS)))
		' The unit types offered depend on the measure type.
		Call Utils.LoadCoolSystemType(cmbUnitType, iMeasType)
		' The list is rebuilt on each display so items are not added twice. Filling it from NONE
		' to NONINTEGRATED makes each list index equal to its enum value, which is what
		' EconoCycNew stores.
		cmbEconomizer.Items.Clear()
		For i = EconomizerType.NONE To EconomizerType.NONINTEGRATED
			cmbEconomizer.Items.Add(Utils.EconomizerTypeToStr(i))
		Next i
		' Both lists are filled before LoadData because LoadData selects by text and by index.
		Call LoadData()
		bModifiedInit = False
		Me.Visible = True
		Me.Refresh()
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then cmdNextPage_Click(Me, New System.EventArgs())
		End If
	End Sub

	Private Sub LoadData()
		Dim rs As ADODB.Recordset
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		' A missing row gives 0, and LoadData and SaveData then look up HVACDetail with ID 0.
		iCurHVACDetail = LookupIntegerField("HVACDetail", "HVACMeasure", "ID=" & iCurMeasureID, 0, Nothing)
		rs = WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & CStr(iCurHVACDetail))
		If Not rs.EOF Then
			cmbUnitType.Text = LookupStringField("Name", "CoolSystemType", "ID=" & SafeCInt(rs.Fields("UnitType")), "", Nothing)
			txtNumUnits.Text = NonZeroString(rs.Fields("NumUnits"))
			txtRatedCap.Text = NonZeroString(rs.Fields("RatedCap"))
			txtEfficiency.Text = NonZeroString(rs.Fields("Efficiency"))
			' EffType is stored 1-based (EfficiencyUnits.COP = 1); the list is 0-based.
			cmbEffType.SelectedIndex = SafeCInt(rs.Fields("EffType")) - 1
			' The stored value is used directly as the list index, so 0 selects the NONE entry.
			cmbEconomizer.SelectedIndex = SafeCInt(rs.Fields("EconoCycNew"))
		End If
		rs.Close()
	End Sub

	Private Sub SaveData()
		Dim rs As New ADODB.Recordset
		' A dynamic cursor with pessimistic locking lets this recordset be edited in place. A
		' missing row is not added here.
		rs.Open("SELECT * FROM HVACDetail WHERE ID=" & CStr(iCurHVACDetail), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If Not rs.EOF Then
			' The selected name is mapped back to its ID, with apostrophes doubled for the SQL
			' literal, so O'Neil becomes O''Neil. A name that matches no row stores 0.
			rs.Fields("UnitType").Value = LookupIntegerField("ID", "CoolSystemType", "Name='" & Replace(cmbUnitType.Text, "'", "''") & "'", 0, Nothing)
			rs.Fields("NumUnits").Value = SafeCInt(txtNumUnits.Text)
			rs.Fields("RatedCap").Value = SafeCDbl(txtRatedCap.Text)
			rs.Fields("Efficiency").Value = SafeCDbl(txtEfficiency.Text)
			' Adding 1 reverses the -1 applied in LoadData. With no selection (-1), 0 is stored.
			rs.Fields("EffType").Value = cmbEffType.SelectedIndex + 1
			' Max turns no selection (-1) into 0, the first economizer type.
			rs.Fields("EconoCycNew").Value = System.Math.Max(cmbEconomizer.SelectedIndex, 0)
			rs.Update()
		End If
		rs.Close()
		Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
	End Sub

	Private Sub Input_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnitType.SelectedIndexChanged, txtNumUnits.TextChanged, txtRatedCap.TextChanged, txtEfficiency.TextChanged, cmbEffType.SelectedIndexChanged, cmbEconomizer.SelectedIndexChanged
		' Only marks the sheet as modified; SaveData reads the controls themselves.
		bModified = True
	End Sub

	Private Sub txtNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumUnits.KeyPress, txtRatedCap.KeyPress, txtEfficiency.KeyPress
		' TBDoubleOnly sets KeyAscii to 0 for a rejected key, and Handled then keeps the character
		' out of the box.
		Dim KeyAscii As Short = Asc(e.KeyChar)
		Call TBDoubleOnly(CType(sender, System.Windows.Forms.TextBox).Text, KeyAscii)
		If KeyAscii = 0 Then e.Handled = True
	End Sub

	Private Sub frmHVACClgUnit1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub frmHVACClgUnit1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back leaves the measure only when ExitMeasure allows it, and unlike Home it saves
		' nothing here.
		If Not FormStack.ExitMeasure(Me) Then Exit Sub
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
		' At the preliminary and application submittal levels, the measure data sheet is reopened
		' for this measure.
		If iSubmitLevel = SubmittalLevel.SUBMIT_PRELIM Or iSubmitLevel = SubmittalLevel.SUBMIT_APP Then
			frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
		End If
	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
		LoadData()
	End Sub

	''' <summary>
	''' A cooling-tower VSD goes through its tower sheet first; every type then reaches
	''' frmBuildingDef1, which runs the simulation and opens frmHVACClgUnit2a.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		Dim frmNext As System.Windows.Forms.Form
		' When required fields are missing, Next stops before anything is saved.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		SaveData()
		Call Utils.SavePosition(Me, False)
		If iMeasType = MeasureType.TYPE_COOLING_TOWER_VSD Then
			frmNext = CoolingTowerVSD2.DefInstance
		Else
			frmNext = frmBuildingDef1.DefInstance
		End If
		' The next form is shown and this one hidden before CallDoFormDisplay passes the IDs to
		' the chosen form.
		frmNext.Show()
		FormStack.PushForm(Me)
		Me.Visible = False
		CallDoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID, frmNext)
	End Sub

	''' <summary>
	''' Empty, since Finish is disabled on this sheet.
	''' </summary>
	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
End Class
