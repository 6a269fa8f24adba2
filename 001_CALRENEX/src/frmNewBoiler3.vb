Option Strict Off
Option Explicit On
''' <summary>
''' Last sheet of a boiler measure: baseline and proposed gas use, the savings and the incentive.
''' A space-heating boiler takes them from the building simulation run by frmBuildingDef1; a
''' process boiler or economizer has them worked out here from its BoilerDetail row.
''' </summary>
Friend Class frmNewBoiler3
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmNewBoiler3
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private Results As CALC_RESULTS2

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmNewBoiler3
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmNewBoiler3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmNewBoiler3)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		Dim iType As MeasureType = LookupMeasureType(iCurMeasureID)
		Dim iSheets As Short = SheetsPerMeasure(iType, CalcMethod.METHOD_MEASURED_SAVINGS)
		Call Utils.SetFormHeader(Me, MeasureTypeIDToStr(iType), "Sheet " & CStr(iSheets) & " of " & CStr(iSheets))
		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		Call LoadData()
		Call SaveData()
		Me.Visible = True
		Me.Refresh()
		If iEntryMode = DataEntryMode.MODE_STEP Then
			MsgBox("Your total estimated savings and incentive are:" & vbCrLf & vbTab & lblSaveTherms.Text & " therms/year" & vbCrLf & vbTab & lblIncentive.Text & vbCrLf & vbCrLf & "Press OK to continue.", MsgBoxStyle.Information, "CALRENEX")
			cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Called by name from GenMeasureFuncs.UpdateAllSavings. A space-heating boiler runs the
	''' simulation again first, as frmHVACClgUnit2a does.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		If LookupIntegerField("Application", "BoilerDetail", "ID=" & iCurMeasureID, 0, Nothing) = BoilerApplication.REPLACE_SPACE_HEAT_BOILER Then
			RunEngage(iCurMeasureID, Me)
		End If
		Call LoadData()
		Call SaveData()
		If bUnload Then Me.Close()
	End Sub

	Private Sub LoadData()
		Dim rs As ADODB.Recordset
		Dim iApplication As BoilerApplication
		Dim dLoadHours, dEffE, dEffP, dHeat, dStdEff As Double

		Results = New CALC_RESULTS2
		Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)
		rs = WorkingDatabase.Execute("SELECT * FROM BoilerDetail WHERE ID=" & CStr(iCurMeasureID))
		If Not rs.EOF Then
			iApplication = SafeCInt(rs.Fields("Application"))
			' Full-load hours: the average annual load (%) times the annual operating hours.
			dLoadHours = SafeCDbl(rs.Fields("AverageAnnualLoad")) / 100 * SafeCDbl(rs.Fields("AnnualOperatingHours"))
			dEffE = SafeCDbl(rs.Fields("BoilerEfficiencyE"))
			dEffP = SafeCDbl(rs.Fields("BoilerEfficiencyP"))
			If iApplication = BoilerApplication.REPLACE_PROCESS_BOILER Then
				' The baseline is the standard efficiency for a new installation, otherwise the
				' recorded efficiency raised to at least the standard (the simulation's rule).
				dStdEff = GetBoilerStdEffccy(iApplication, SafeCInt(rs.Fields("BoilerOutTypeP")), SafeCDbl(rs.Fields("InputBtuP")))
				If LookupMeasureInstallType(iCurMeasureID) = InstallType.NEW_INSTALL Or dEffE < dStdEff Then dEffE = dStdEff
				' The same heat (proposed output) is delivered before and after.
				dHeat = SafeCDbl(rs.Fields("OutputBtuP")) * SafeCInt(rs.Fields("NumOfBoilerP")) * dLoadHours
				If dEffE > 0 And dEffP > 0 Then
					Results.BaselineTherms = dHeat / (dEffE / 100) / 100000
					Results.ProposedTherms = dHeat / (dEffP / 100) / 100000
				End If
			ElseIf iApplication = BoilerApplication.ADD_PROCESS_ECONOMIZER And SafeCDbl(rs.Fields("OutputBtuE")) > 0 Then
				' Page 1 saves no efficiency or count for the economizer's one existing boiler: its
				' efficiency is its rated output over its input, whose fuel it burns at the average
				' load. The economizer's recovered heat (page 2b) no longer has to be fired in it.
				dEffE = SafeCDbl(rs.Fields("OutputBtuE")) / SafeCDbl(rs.Fields("InputBtuE")) * 100
				dHeat = SafeCDbl(rs.Fields("EnergyTransferred"))
				If SafeCInt(rs.Fields("EnergyTransferredType")) = 2 Then dHeat = ConvertBHP2BTU(dHeat)
				Results.BaselineTherms = SafeCDbl(rs.Fields("InputBtuE")) * dLoadHours / 100000
				Results.ProposedTherms = Results.BaselineTherms - dHeat * dLoadHours / (dEffE / 100) / 100000
			End If
		End If
		rs.Close()
		' A space-heating boiler's baseline and proposed therms are the engine's, stored by RunEngage.
		Results.SavedTherms = Results.BaselineTherms - Results.ProposedTherms
		Results.Incentive = getMeasureIncentiveRate(iCurMeasureID) * Results.SavedTherms

		lblBaseTherms.Text = Format(Results.BaselineTherms, "#,##0")
		lblPropTherms.Text = Format(Results.ProposedTherms, "#,##0")
		lblSaveTherms.Text = Format(Results.SavedTherms, "#,##0")
		lblIncentive.Text = Format(Results.Incentive, "$#,##0.00")
	End Sub

	Private Sub SaveData()
		Results.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
	End Sub

	Private Sub frmNewBoiler3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Utils2.SetFormColors(Me)
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub

	Private Sub frmNewBoiler3_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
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
	End Sub

	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
		cmdOK_Click(sender, e)
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call EndMeasure(Me, iCurMeasureID)
	End Sub
End Class
