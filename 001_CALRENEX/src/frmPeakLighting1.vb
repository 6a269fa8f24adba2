Option Strict Off
Option Explicit On
''' <summary>
''' First sheet of a summer peak-lighting measure: up to twenty line items with their area and
''' usage group, in PeakLightingDetail through PeakLightingInfo. A line item is in use while it
''' has either text. The existing and proposed fixtures of a line item are entered on
''' frmPeakLighting2; the savings and incentive are on frmPeakLighting3.
''' </summary>
Friend Class frmPeakLighting1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The one shared instance that DefInstance hands out; it is created again once it is Nothing
	''' or disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmPeakLighting1
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Only slots 1 to 20 are used, one per line item, so a line item number is its own index; slot
	''' 0 stays empty.
	''' </summary>
	Private CurInfo(20) As PeakLightingInfo
	''' <summary>
	''' The line item shown in the text boxes, 1 to 20. It is 0 while none is bound, and
	''' Input_Changed then ignores text changes.
	''' </summary>
	Private iCurItem As Short

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmPeakLighting1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPeakLighting1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPeakLighting1)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Finish stays off on this first sheet. The measure moves on with Next to frmPeakLighting3.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		SpcNavBar1.FinishEnabled = False
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		Call Utils.SetFormHeader(Me, "Summer Peak Lighting - Measure Information", "Sheet 1 of " & CStr(SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)))
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		Call UpdateFormDisplay(1)
		Me.Visible = True
		Me.Refresh()
		' In step mode, the existing and then the proposed fixtures open on frmPeakLighting2.
		' DoEvents keeps the user working in it until it hides. The proposed sheet must wait for
		' the existing one to close, because both use the same single instance.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then
				cmdExisting_Click(cmdExisting, New System.EventArgs())
				Do While frmPeakLighting2.DefInstance.Visible
					System.Windows.Forms.Application.DoEvents()
				Loop
				cmdProposed_Click(cmdProposed, New System.EventArgs())
				Do While frmPeakLighting2.DefInstance.Visible
					System.Windows.Forms.Application.DoEvents()
				Loop
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub

	''' <summary>
	''' Reloads the line items and shows iItem. frmPeakLighting2 calls it with its current line
	''' item on its way back.
	''' </summary>
	Public Sub UpdateFormDisplay(ByVal iItem As Short)
		Dim i As Short
		bModifiedInit = True
		' All twenty line items are read again from the working database, so edits saved by
		' frmPeakLighting2 show up here.
		For i = 1 To 20
			CurInfo(i) = New PeakLightingInfo
			CurInfo(i).LoadFromDB(iCurMeasureID, i, WorkingDatabase)
		Next i
		iCurItem = 0
		' Clearing the selection first makes SelectedIndexChanged fire even when iItem is already
		' selected, so the text boxes refill from the reloaded data.
		cmbLineItem.SelectedIndex = -1
		' Out-of-range items fall back to the first line item. For example, iItem 0 or 25 selects
		' index 0, which is item 1.
		cmbLineItem.SelectedIndex = IIf(iItem < 1 Or iItem > 20, 1, iItem) - 1
		bModifiedInit = False
	End Sub

	Private Sub SaveData()
		Dim i As Short
		For i = 1 To 20
			CurInfo(i).SaveToDB(iCurMeasureID, i, WorkingDatabase)
		Next i
		' The form is marked as missing data when GetMissingFields reports any field.
		Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
	End Sub

	Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
		' The caller's bModifiedInit is restored at the end, so a call made during
		' UpdateFormDisplay leaves it True.
		Dim bInit As Boolean = bModifiedInit
		' iCurItem is 0 while both boxes are refilled. Otherwise setting the description would
		' fire Input_Changed while the usage-group box still held the old item's text, and that
		' text would be copied into the new item.
		iCurItem = 0
		If cmbLineItem.SelectedIndex < 0 Then Exit Sub
		bModifiedInit = True
		txtDescription.Text = CurInfo(cmbLineItem.SelectedIndex + 1).AreaDesc
		txtUsageGroup.Text = CurInfo(cmbLineItem.SelectedIndex + 1).UsageGroup
		iCurItem = cmbLineItem.SelectedIndex + 1
		bModifiedInit = bInit
	End Sub

	Private Sub Input_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, txtUsageGroup.TextChanged
		If iCurItem = 0 Then Exit Sub
		bModified = True
		CurInfo(iCurItem).AreaDesc = Trim(txtDescription.Text)
		CurInfo(iCurItem).UsageGroup = Trim(txtUsageGroup.Text)
		' LightingType 0 keeps the line item; -1 deletes it on save.
		CurInfo(iCurItem).LightingType = IIf(CurInfo(iCurItem).AreaDesc = "" And CurInfo(iCurItem).UsageGroup = "", -1, 0)
	End Sub

	Private Sub cmdExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExisting.Click
		ShowFixtures(False, "Summer Peak Lighting - Existing Equipment Specification", 2)
	End Sub

	Private Sub cmdProposed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProposed.Click
		ShowFixtures(True, "Summer Peak Lighting - Proposed Equipment Specification", 3)
	End Sub

	Private Sub ShowFixtures(ByVal bProposed As Boolean, ByVal sTitle As String, ByVal iSheet As Short)
		' Only line item 1 is checked, so the first line item must be in use before fixtures can
		' be entered.
		If CurInfo(1).LightingType = -1 Then
			MsgBox("At least one usage group or area description must be entered.", MsgBoxStyle.Exclamation, "CALRENEX")
			Exit Sub
		End If
		' The items are saved first so frmPeakLighting2 reads them from the working database. This
		' form goes on the form stack so Back returns here. frmPeakLighting2 opens on the current
		' line item: sheet 2 for existing fixtures, sheet 3 for proposed.
		SaveData()
		Call Utils.SavePosition(Me, False)
		frmPeakLighting2.DefInstance.Show()
		FormStack.PushForm(Me)
		Me.Visible = False
		frmPeakLighting2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurMeasureID, bProposed, sTitle, "Sheet " & CStr(iSheet) & " of " & CStr(SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)), CInt(iCurItem))
	End Sub

	Private Sub frmPeakLighting1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub frmPeakLighting1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' A close from the system menu goes through HandleQueryUnload. Leaving without calling
		' MyBase.WndProc drops the message, so the window stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		' ExitMeasure can keep the user on this sheet. At preliminary or application submittal,
		' the measure's data sheet is shown again after the previous page.
		If Not FormStack.ExitMeasure(Me) Then Exit Sub
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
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
		' The items are reloaded after the copy, and the current line item stays selected.
		UpdateFormDisplay(iCurItem)
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Unfilled required fields stop Next before anything is saved.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		SaveData()
		Call Utils.SavePosition(Me, False)
		frmPeakLighting3.DefInstance.Show()
		FormStack.PushForm(Me)
		Me.Visible = False
		frmPeakLighting3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub
End Class
