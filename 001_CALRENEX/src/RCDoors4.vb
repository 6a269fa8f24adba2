Option Strict Off
Option Explicit On
''' <summary>
''' Results of a rapid-close refrigerated doors measure: per door type, the number of doors times
''' the existing and the proposed door's peak kW and annual kWh (DoorDefinition.CalcPeakKW and
''' CalcAnnualKWh), summed; savings and the incentive at the measure's rate.
''' </summary>
Friend Class RCDoors4
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As RCDoors4
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private fIncentRate As Double
	Private MeasInfo As RCDoorsMeasure.RapidCloseDoorMeasure
	Private SavingsRes As CalcResults.CALC_RESULTS2

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As RCDoors4
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New RCDoors4()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As RCDoors4)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' While the application is in its calculation state, Next is turned off, so Finish is the
		' only way forward from this sheet.
		If (iAppState = ApplicationState.APP_CALC) Then SpcNavBar1.NextEnabled = False
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iMeasID, "", Nothing)
		RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		' This must run after RecalcSavings, because that call is what sets fIncentRate. For
		' example, a rate of 0.05 shows "(@ $0.05 kWh/yr)".
		lblIncentiveDesc.Text = "Incentive  (@ $" & Format(fIncentRate, "0.00") & " kWh/yr)"
		Me.Visible = True
		Me.Refresh()
		' In step-by-step mode, an Ok answer finishes the measure at once through the same path as
		' the Finish button.
		If (iEntryMode = DataEntryMode.MODE_STEP) Then
			If ProcessStepByStep(Me) = MsgBoxResult.Ok Then cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Called by name from GenMeasureFuncs.UpdateAllSavings.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		' The ids are kept so that SaveData and EndMeasure later act on this same measure.
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		fIncentRate = getMeasureIncentiveRate(iMeasID)
		' A fresh measure object is loaded on each call, so no door types from an earlier measure
		' carry over.
		MeasInfo = New RCDoorsMeasure.RapidCloseDoorMeasure
		MeasInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
		Call Utils.SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_RAPID_CLOSE_DOORS), "Sheet 4")
		' CalcSavings must come before SaveData, because SaveData writes the SavingsRes object
		' that CalcSavings builds.
		CalcSavings()
		SaveData()
		' A True bUnload closes the form after its results are saved, so a recalculation run from
		' elsewhere does not leave it open.
		If bUnload Then Me.Close()
	End Sub

	Private Sub CalcSavings()
		Dim Res As New CalcResults.CALC_RESULTS
		Dim i As Integer
		' Each door type adds its door count times the per-door figure. For example, 10 doors at
		' 0.5 kW adds 5 kW to the baseline. With no door types, every total stays 0.
		For i = 0 To MeasInfo.NumDoorTypes - 1
			With MeasInfo.DoorTypes(i)
				Res.dBaselineKW += .NumDoors * .ExistingDoor.CalcPeakKW()
				Res.dBaselineKWH += .NumDoors * .ExistingDoor.CalcAnnualKWh()
				Res.dProposedKW += .NumDoors * .ProposedDoor.CalcPeakKW()
				Res.dProposedKWH += .NumDoors * .ProposedDoor.CalcAnnualKWh()
			End With
		Next
		' A new result object is made on each run, and the labels below read from it after
		' BaseResults is assigned.
		SavingsRes = New CalcResults.CALC_RESULTS2
		SavingsRes.BaseResults = Res
		lblBaseKW.Text = Format(SavingsRes.BaselineKW, "0.0")
		lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "#,##0")
		lblPropKW.Text = Format(SavingsRes.ProposedKW, "0.0")
		lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "#,##0")
		lblSaveKW.Text = Format(SavingsRes.SavedKW, "0.0")
		lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "#,##0")
		' No hours figure is shown for this measure, so the label is blanked.
		lblHours.Text = ""
		' The incentive is the rate times saved kWh. For example, 0.05 × 20,000 gives "$1,000.00".
		' It is set here so that SaveData stores it.
		SavingsRes.Incentive = fIncentRate * SavingsRes.SavedKWH
		lblIncentive.Text = Format(SavingsRes.Incentive, "$#,##0.00")
	End Sub

	Private Sub SaveData()
		SavingsRes.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
	End Sub

	Private Sub RCDoors4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub RCDoors4_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' 0x112 with a masked 0xF060 is the Windows system-menu Close command. When
		' HandleQueryUnload returns False, the message is dropped and the form stays open.
		If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back saves the results before leaving, so this sheet's totals are stored.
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
		' Results are written to the working database first, so that the copy includes them.
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Next behaves like Finish, including its required-field check.
		cmdOK_Click(sender, e)
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' When a required check fails, nothing is saved and the form stays open.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call EndMeasure(Me, iCurMeasureID)
	End Sub
End Class
