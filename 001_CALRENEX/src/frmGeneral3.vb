Option Strict Off
Option Explicit On
''' <summary>
''' Last sheet of a general measure: annual baseline and proposed usage (load times hours from
''' sheets 1 and 2, entered here for a variable load), the savings and the incentive.
''' </summary>
Friend Class frmGeneral3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared instance handed out by DefInstance. After the form is disposed, the next read builds
	''' a new one, so a closed sheet comes back with fresh controls and an empty CurInfo.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmGeneral3
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Working copy of the measure. LoadData fills it from GenMeasureFuncs.LoadGenMeasure, the
	''' usage boxes edit it, and SaveData writes it back as sheet 3.
	''' </summary>
	Private CurInfo As GenMeasureFuncs.GeneralMeasure

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmGeneral3
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmGeneral3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmGeneral3)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		SpcNavBar1.FinishEnabled = True
		' Stays True through the initial load and save and is cleared just before the form is
		' shown. The TextChanged handlers below set bModified whatever its value.
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		' The sheet count depends on the measure type, so the header reads "Sheet 3 of N", for
		' example "Sheet 3 of 3".
		Dim iTotalSheets As Short = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_GENERAL)
		Call Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_GENERAL), "Sheet 3 of " & CStr(iTotalSheets))
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		' Load comes before save because SaveData writes CurInfo. Saving at once stores the
		' recomputed constant-load usage, the results and the incentive even if the user changes
		' nothing.
		Call LoadData()
		Call SaveData()
		bModifiedInit = False
		Me.Visible = True
		Me.Refresh()
		If iEntryMode = DataEntryMode.MODE_STEP Then
			' In step mode, OK in the step dialog takes the Finish path, including its
			' required-field check.
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Called by name from GenMeasureFuncs.UpdateAllSavings.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		' Same load-then-save as DoFormDisplay, but the form is never made visible. This lets the
		' savings of a measure be refreshed without the user. bUnload closes the form afterwards.
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		Call LoadData()
		Call SaveData()
		If bUnload Then Me.Close()
	End Sub

	Private Sub LoadData()
		Call GenMeasureFuncs.LoadGenMeasure(iCurMeasureID, CurInfo)
		' Any unit other than KW is labelled as therms.
		Dim sUnits As String = IIf(CurInfo.LoadUnits = LoadUnitEnum.KW, "kWh/year", "therms/year")
		lblBaseUnits.Text = sUnits
		lblPropUnits.Text = sUnits
		' A constant load gives the usage as load times hours; a variable load is entered here.
		If CurInfo.LoadType = LoadTypeEnum.CONSTANT Then
			' Recomputed on every load, so a stored usage is replaced for constant loads. For
			' example, 12 kW for 4,000 hours gives 48,000 kWh/year.
			CurInfo.BaseUsage = CurInfo.BaseLoadValue * CurInfo.BaseHourValue
			CurInfo.PropUsage = CurInfo.PropLoadValue * CurInfo.PropHourValue
		End If
		txtBaseUsage.Enabled = (CurInfo.LoadType <> LoadTypeEnum.CONSTANT)
		txtPropUsage.Enabled = (CurInfo.LoadType <> LoadTypeEnum.CONSTANT)
		' Setting Text fires the TextChanged handlers, which parse the text back into CurInfo. The
		' "0" format rounds, so 48,000.4 is held as 48,000 after this round trip.
		txtBaseUsage.Text = Format(CurInfo.BaseUsage, "0")
		txtPropUsage.Text = Format(CurInfo.PropUsage, "0")
		ShowSavings()
	End Sub

	Private Sub ShowSavings()
		' Negative when the proposed usage exceeds the baseline. 48,000 minus 30,000 shows as
		' "18,000".
		lblSavedUsage.Text = Format(CurInfo.BaseUsage - CurInfo.PropUsage, "#,##0")
	End Sub

	Private Sub SaveData()
		Dim Res As New CalcResults.CALC_RESULTS
		' The incentive call below receives only the measure ID, so CurInfo reaches it, if at all,
		' through this save that comes first.
		Call GenMeasureFuncs.SaveGenMeasure(iCurMeasureID, CurInfo, 3)
		' Only the fields for the measure's own fuel are filled. The kW and kWh fields are filled
		' for KW units and the therm fields otherwise; the other fuel's fields keep whatever New
		' gave them.
		If CurInfo.LoadUnits = LoadUnitEnum.KW Then
			Res.dBaselineKW = CurInfo.BaseLoadValue
			Res.dProposedKW = CurInfo.PropLoadValue
			Res.dBaselineKWH = CurInfo.BaseUsage
			Res.dProposedKWH = CurInfo.PropUsage
		Else
			Res.dBaselineTherms = CurInfo.BaseUsage
			Res.dProposedTherms = CurInfo.PropUsage
		End If
		' Hours are passed on for both fuels.
		Res.dBaselineHourMod = CurInfo.BaseHourValue
		Res.dProposedHourMod = CurInfo.PropHourValue
		Dim dIncentive As Double = GenMeasureFuncs.getGenMeasureIncentive(iCurMeasureID)
		lblIncentive.Text = Format(dIncentive, "$#,##0.00")
		Call DatabaseFuncs.SaveMeasureResults(iCurMeasureID, Res, dIncentive)
		' The missing-data flag is keyed by the form name and is set when GetMissingFields returns
		' any text.
		Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
	End Sub

	Private Sub txtBaseUsage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseUsage.TextChanged
		bModified = True
		' These handlers also run while LoadData sets the box, and the savings label follows each
		' keystroke.
		CurInfo.BaseUsage = SafeCDbl(txtBaseUsage.Text)
		ShowSavings()
	End Sub

	Private Sub txtPropUsage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPropUsage.TextChanged
		bModified = True
		CurInfo.PropUsage = SafeCDbl(txtPropUsage.Text)
		ShowSavings()
	End Sub

	Private Sub frmGeneral3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub frmGeneral3_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of wParam are masked off before comparing with SC_CLOSE. A title-bar
		' close goes through HandleQueryUnload, and skipping the base WndProc cancels it.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back saves without the required-field check that Finish makes.
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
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
		' Reloading after the copy refreshes CurInfo and the display from the saved data.
		LoadData()
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Next does the same as Finish because this is the last sheet.
		cmdOK_Click(sender, e)
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' When required fields are missing, nothing is saved and the measure stays open.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call EndMeasure(Me, iCurMeasureID)
	End Sub
End Class
