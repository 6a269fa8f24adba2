Option Strict Off
Option Explicit On
''' <summary>
''' First sheet of a lighting-controls measure: up to twenty line items, each with its control
''' type, area and usage group, in LightingControlDetail. Its fixtures and hours are entered on
''' frmLightingControl2; the savings are on frmLightingControl3. The stored ControlType is the
''' list index (1 EMS, 2 time clock, 3 occupancy sensor); "None" removes the line item.
''' </summary>
Friend Class frmLightingControl1
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmLightingControl1
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Items are used 1 to 20, so each array index equals the LineItem column. Slot 0 is never
	''' touched by the loops here.
	''' </summary>
	Private CurInfo(20) As LightingInfo
	''' <summary>
	''' The 1-based line item bound to the editing controls. It is 0 while none is bound, and
	''' Input_Changed then ignores control events.
	''' </summary>
	Private iCurItem As Short

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmLightingControl1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLightingControl1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLightingControl1)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' Finish stays disabled on this first sheet.
		SpcNavBar1.FinishEnabled = False
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		Call Utils.SetFormHeader(Me, "Lighting Controls - Measure Information", "Sheet 1 of " & CStr(SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)))
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		' LoadData raises bModifiedInit itself, so it is not set here.
		Call LoadData()
		Me.Visible = True
		Me.Refresh()
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
				' Step mode opens sheet 2 and then pumps messages until frmLightingControl2 is
				' hidden. Only then does it continue to sheet 3.
				cmdEquipment_Click(cmdEquipment, New System.EventArgs())
				Do While frmLightingControl2.DefInstance.Visible
					System.Windows.Forms.Application.DoEvents()
				Loop
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub

	''' <summary>
	''' Called by frmLightingControl2 on its way back, after it has saved the fixtures.
	''' </summary>
	Public Sub UpdateFormDisplay()
		' Reloading picks up the line-item rows as sheet 2 left them.
		Call LoadData()
	End Sub

	Private Sub LoadData()
		Dim rs As ADODB.Recordset
		Dim i As Short
		bModifiedInit = True
		For i = 1 To 20
			' Each slot is reset before reading, so values from another measure do not carry over.
			CurInfo(i).Initialize()
			' One query per line item, so every load runs twenty queries.
			rs = WorkingDatabase.Execute("SELECT * FROM LightingControlDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & CStr(i))
			If rs.EOF Then
				' -1 marks an empty slot, which SaveData treats as a row to delete.
				CurInfo(i).ControlType = -1
			Else
				' Held one lower than stored. A stored 3 (occupancy sensor) becomes 2 here and
				' combo index 3 on screen. A stored 0 becomes -1 and is deleted on the next save.
				CurInfo(i).ControlType = SafeCInt(rs.Fields("ControlType")) - 1
				' Trim removes the trailing space that SaveData appends.
				CurInfo(i).AreaDesc = Trim(SafeCStr(rs.Fields("AreaDescription")))
				CurInfo(i).UsageGroup = Trim(SafeCStr(rs.Fields("UsageGroup")))
			End If
			rs.Close()
		Next i
		' iCurItem is set to 0 first so the reselect cannot write into an item. Going through -1
		' makes index 0 raise SelectedIndexChanged even when it was already selected, so line item
		' 1 is rebound after every load.
		iCurItem = 0
		cmbLineItem.SelectedIndex = -1
		cmbLineItem.SelectedIndex = 0
		bModifiedInit = False
	End Sub

	''' <summary>
	''' Writes the control type and texts of each line item. A new row starts with every other
	''' column at zero (blank for text), as frmLightingControl2 and 3 read them unguarded.
	''' </summary>
	Private Sub SaveData()
		Dim rs As New ADODB.Recordset
		Dim fld As ADODB.Field
		Dim i As Short
		For i = 1 To 20
			' The same recordset object is reopened for each item because it is closed at the end
			' of every pass.
			rs.Open("SELECT * FROM LightingControlDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & CStr(i), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
			' A removed item deletes its row if one exists; an absent row stays absent.
			If CurInfo(i).ControlType = -1 Then
				If Not rs.EOF Then rs.Delete(ADODB.AffectEnum.adAffectCurrent)
			Else
				If rs.EOF Then
					rs.AddNew()
					' Every column of a new row gets a space for string types and 0 otherwise. ID
					' and LineItem are written after this loop, so they are not left at 0.
					For Each fld In rs.Fields
						fld.Value = IIf(IsStringType(fld.Type), " ", 0)
					Next fld
					rs.Fields("ID").Value = iCurMeasureID
					rs.Fields("LineItem").Value = i
				End If
				' Adding 1 returns to the stored numbering, where 1 is EMS.
				rs.Fields("ControlType").Value = CurInfo(i).ControlType + 1
				' A space is appended to each text, and LoadData trims it off again.
				rs.Fields("AreaDescription").Value = CurInfo(i).AreaDesc & " "
				rs.Fields("UsageGroup").Value = CurInfo(i).UsageGroup & " "
				rs.Update()
			End If
			rs.Close()
		Next i
		Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
	End Sub

	Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
		' The caller's value is kept so that a call made during LoadData leaves bModifiedInit True
		' when it returns.
		Dim bInit As Boolean = bModifiedInit
		' iCurItem is held at 0 while the three controls are filled, so Input_Changed ignores
		' those events. A negative selection leaves nothing bound.
		iCurItem = 0
		If cmbLineItem.SelectedIndex < 0 Then Exit Sub
		bModifiedInit = True
		' Combo index is ControlType plus 1. Line item 2 with ControlType 1 (time clock) selects
		' index 2, and -1 selects index 0.
		cmbControlType.SelectedIndex = CurInfo(cmbLineItem.SelectedIndex + 1).ControlType + 1
		txtDescription.Text = CurInfo(cmbLineItem.SelectedIndex + 1).AreaDesc
		txtUsageGroup.Text = CurInfo(cmbLineItem.SelectedIndex + 1).UsageGroup
		iCurItem = cmbLineItem.SelectedIndex + 1
		bModifiedInit = bInit
	End Sub

	Private Sub Input_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControlType.SelectedIndexChanged, txtDescription.TextChanged, txtUsageGroup.TextChanged
		' Events raised while no item is bound are ignored.
		If iCurItem = 0 Then Exit Sub
		bModified = True
		' Choosing index 0 gives -1, so the item's row is deleted at the next save.
		CurInfo(iCurItem).ControlType = cmbControlType.SelectedIndex - 1
		' Any one of the three events copies all three controls into the item.
		CurInfo(iCurItem).AreaDesc = Trim(txtDescription.Text)
		CurInfo(iCurItem).UsageGroup = Trim(txtUsageGroup.Text)
	End Sub

	''' <summary>
	''' Opens the fixtures and hours of the line items on frmLightingControl2.
	''' </summary>
	Private Sub cmdEquipment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEquipment.Click
		Dim i As Short
		' Finds the first item that has a control type. If there is none, the loop leaves i at 21.
		For i = 1 To 20
			If CurInfo(i).ControlType > -1 Then Exit For
		Next i
		If i > 20 Then
			MsgBox("At least one line item must have a control type.", MsgBoxStyle.Exclamation, "CALRENEX")
			Exit Sub
		End If
		' Saving first means sheet 2 reads the rows just written.
		SaveData()
		Call Utils.SavePosition(Me, False)
		frmLightingControl2.DefInstance.Show()
		FormStack.PushForm(Me)
		Me.Visible = False
		frmLightingControl2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, False, "Lighting Controls - Equipment Specification", "Sheet 2 of " & CStr(SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)))
	End Sub

	Private Sub frmLightingControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub frmLightingControl1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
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
		' Back leaves only when ExitMeasure allows it and saves nothing here.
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
		' Reloading after the copy rebinds line item 1 from the saved rows.
		LoadData()
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		' When required fields are missing, the savings sheet is not opened and nothing is saved.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		SaveData()
		Call Utils.SavePosition(Me, False)
		frmLightingControl3.DefInstance.Show()
		FormStack.PushForm(Me)
		Me.Visible = False
		' Sheet 3 is shown before it gets its IDs, the same order used for sheet 2.
		frmLightingControl3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub

	''' <summary>
	''' Empty, since Finish is disabled on this sheet.
	''' </summary>
	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
End Class
