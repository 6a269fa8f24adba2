' Shows and edits one market transformation measure: baseline and proposed demand and usage, the
' savings derived from them, and an incentive equal to usage savings times a per-unit rate.
' DoFormDisplay stores the IDs, sets the header and calls LoadData, which fills CurInfo and the
' text boxes and then runs SetControls to pick units and the rate for the end use. Each edit
' writes into CurInfo and recomputes savings and incentive. SaveData persists CurInfo and a
' results record built from it, with fIncentiveAmount. SetControls must run before UpdateIncentive
' gives a correct amount, because it sets fIncentiveRate.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CALRENEX.GlobalVars

Public Class frmMarketTransformation
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared instance handed out by DefInstance; a new form is built when none exists or the last
	''' one was disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmMarketTransformation
	''' <summary>
	''' True only while DefInstance is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	Dim CurInfo As MarketTransformationFuncs.MarketTransformationMeasure
	Dim iEndUse As GlobalVars.EndUseType
	Dim fIncentiveRate As Double
	Dim fIncentiveAmount As Double

	Public Shared Property DefInstance() As frmMarketTransformation
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMarketTransformation()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMarketTransformation)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	'CLOSING FROM THE SYSTEM MENU ASKS FIRST
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' When HandleQueryUnload returns False the message is dropped and the form stays open.
		' HandleQueryUnload only runs for the close command.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
		Else
			' Every message except a refused close reaches the base handler; the 65520 mask drops
			' the low four bits of wParam, which Windows uses internally for system commands.
			MyBase.WndProc(m)
		End If
	End Sub

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		Dim TempRS As ADODB.Recordset
		Dim iNumSheets As Short
		
		SpcNavBar1.NextEnabled = False
		
		'THIS IS TO AVOID MODIFIED TO BE SET BY LOAD CODE
		bModifiedInit = True
		
		'SAVE MY CURRENT VALUES
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		' The sheet count only feeds the "Sheet 1 of n" header text.
		iNumSheets = Utils.SheetsPerMeasure(LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
		
		'UPDATE HEADER INFO
		TempRS = WorkingDatabase.Execute("SELECT Name FROM MeasureType WHERE ID = " & LookupMeasureType(iMeasID))
		' When no MeasureType row matches, the header shows the method name alone, without the
		' measure type name.
		If TempRS.EOF = True Then
			SetFormHeader(Me, Utils.CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL), "Sheet 1 of " & iNumSheets)
		Else
			SetFormHeader(Me, Utils.CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL) & " - " & TempRS.Fields("Name").Value, "Sheet 1 of " & iNumSheets)
		End If
		TempRS.Close()
		
		'UPDATE FORMS WITH CURRENT INFO
		LoadData()
		bModifiedInit = False
		Me.Visible = True
		Me.Refresh()
	End Sub

	Private Sub frmMarketTransformation_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		PositionForm(Me)
	End Sub
	
	Private Sub frmMarketTransformation_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		SavePosition(Me)
	End Sub

	Private Sub frmMarketTransformation_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
		MsgBox("BackColor = " & Me.BackColor.ToString)
	End Sub

	Private Sub frmMarketTransformation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
		PositionForm(Me)
		SetToolTips(Me)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		Dim bExitMeas As Boolean

		' If ExitMeasure returns False the form stays as it is and nothing is saved.
		bExitMeas = ExitMeasure(Me)

		If bExitMeas = True Then
            SavePosition(Me)
			GotoPrevPage(Me)
			' Only the preliminary and application levels reopen frmMeasureData1 for this measure;
			' the one-year and install levels do nothing beyond GotoPrevPage.
			Select Case iSubmitLevel
				Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
					
				Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
					frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				Case GlobalVars.SubmittalLevel.SUBMIT_APP
					frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
				Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
					
			End Select
		Else
			Exit Sub
		End If

	End Sub
	
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		' Save, copy out of the working database, then reload so the screen shows the values as
		' stored.
		SaveData()
		CopyFromWorkingDB()
		LoadData()
	End Sub

    Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me)
        GotoMainPage(Me)
    End Sub
	
	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me)
	End Sub
	
	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		' Finish stops here before any save when required fields are missing.
		If CheckRequired(Me) = False Then Exit Sub
		
		SaveData()
        SavePosition(Me)
		EndMeasure(Me, iCurMeasureID)
	End Sub
	
	Private Sub txtBaseUsage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseUsage.TextChanged
		
		bModified = True
		
		' Keeps CurInfo in step with every edit, so SaveData reads CurInfo rather than the text
		' boxes.
		CurInfo.BaseUsage = SafeCDbl(txtBaseUsage.Text)
		
		UpdateSavings()
		UpdateIncentive()
	End Sub
	
	Private Sub txtBaseUsage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBaseUsage.KeyPress
		' TBDoubleOnly may set KeyAscii to 0 to reject the key; the key is then swallowed.
		Dim KeyAscii As Short = Asc(e.KeyChar)
		
		TBDoubleOnly(txtBaseUsage.Text, KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
	
	Private Sub txtPropUsage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPropUsage.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		
		TBDoubleOnly(txtPropUsage.Text, KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
	
	Private Sub txtPropUsage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPropUsage.TextChanged
		
		bModified = True
		
		CurInfo.PropUsage = SafeCDbl(txtPropUsage.Text)
		UpdateSavings()
		UpdateIncentive()
	End Sub
	
	Private Sub txtBaseDemand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBaseDemand.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		
		TBDoubleOnly(txtBaseDemand.Text, KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
	
	Private Sub txtBaseDemand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseDemand.TextChanged
		
		bModified = True
		
		CurInfo.BaseDemand = SafeCDbl(txtBaseDemand.Text)
		
		UpdateSavings()
		UpdateIncentive()
	End Sub
	
	Private Sub txtPropDemand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPropDemand.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		
		TBDoubleOnly(txtPropDemand.Text, KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
	
	Private Sub txtPropDemand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPropDemand.TextChanged
		bModified = True
		
		CurInfo.PropDemand = SafeCDbl(txtPropDemand.Text)
		
		UpdateSavings()
		UpdateIncentive()
	End Sub
	
	Private Sub LoadData()
		
		MarketTransformationFuncs.LoadMarketTransformationMeasure(iCurMeasureID, CurInfo)
		' Each assignment fires the matching TextChanged handler, which recomputes savings and
		' incentive with whatever fIncentiveRate was set before; the UpdateIncentive call at the
		' end corrects the amount.
		txtBaseDemand.Text = CStr(CurInfo.BaseDemand)
		txtPropDemand.Text = CStr(CurInfo.PropDemand)
		txtBaseUsage.Text = CStr(CurInfo.BaseUsage)
		txtPropUsage.Text = CStr(CurInfo.PropUsage)
		lblSavingsDemand.Text = CStr(CurInfo.SavingsDemand)
		lblSavingsUsage.Text = CStr(CurInfo.SavingsUsage)
		
		' Runs after the text boxes are filled, so for gas it overwrites the loaded demand values
		' with 0.
		SetControls(iCurMeasureID)
		
		UpdateIncentive()
		
	End Sub

	Private Sub SetControls(ByVal iMeasId As Short)
		Dim sNotes As String

		sNotes = System.String.Empty

		' iEndUse is kept in a field because SaveData uses it to decide which result fields to
		' fill.
		iEndUse = Utils.GetEndUseID(iMeasId)
		CurInfo.EndUseId = iEndUse

		' An end use other than these two leaves labels and enabled state as they were, and sNotes
		' stays empty.
		Select Case (iEndUse)
			Case GlobalVars.EndUseType.MARKET_TRANSFORMATION_ELECTRIC
				Utils.EnableControl(txtBaseDemand, True)
				Utils.EnableControl(txtPropDemand, True)
				lblBaselineDemand.Text = "Peak kW"
				lblProposedDemand.Text = "Peak kW"
				lblSavingsDemand.Text = "Peak kW"
				lblBaselineUsage.Text = "kWh"
				lblProposedUsage.Text = "kWh"
				lblSavingsUsage.Text = "kWh"
				sNotes = " kWh/yr"
			Case GlobalVars.EndUseType.MARKET_TRANSFORMATION_GAS
				Utils.EnableControl(txtBaseDemand, False)
				Utils.EnableControl(txtPropDemand, False)
				' Setting the text fires TextChanged, which sets CurInfo.BaseDemand and PropDemand
				' to 0, so gas measures never keep a demand value.
				txtBaseDemand.Text = "0"
				txtPropDemand.Text = "0"
				lblBaselineDemand.Text = "Therm/yr"
				lblProposedDemand.Text = "Therm/yr"
				lblSavingsDemand.Text = "Therm/yr"
				lblBaselineUsage.Text = "Therm/yr"
				lblProposedUsage.Text = "Therm/yr"
				lblSavingsUsage.Text = "Therm/yr"
				sNotes = " Therm/yr"
		End Select
		
		' Both the terms ID and the terms text are looked up from the measure type, not the
		' measure ID.
		CurInfo.TermsAndConditionsId = MarketTransformationFuncs.getMarketTransformationMeasureTermsID(DatabaseFuncs.LookupMeasureType(iCurMeasureID))
		wbTerms.DocumentText = MarketTransformationFuncs.getMarketTransformationMeasureTerms(DatabaseFuncs.LookupMeasureType(iCurMeasureID))
		wbTerms.Show()

		lblMeasureType.Text = DatabaseFuncs.LookupMeasureTypeStr(iCurMeasureID)

		' The rate is per unit of usage savings; the label shows it as currency followed by the
		' unit, for example "$0.05 kWh/yr".
		fIncentiveRate = GenMeasureFuncs.getGenMeasureIncentiveRate(iCurMeasureID, iEndUse)
		lblIncentiveRate.Text = VB.Format(fIncentiveRate, "Currency") & sNotes

	End Sub

	Public Sub SaveData()
		
		Dim RecResults As CalcResults.CALC_RESULTS
		' Starts from a cleared record so fields not set below keep their cleared values.
		ClearCalcResults(RecResults)
		
		' Electric stores kW and kWh; any other end use stores only therms, and demand values are
		' left out of the results.
		If iEndUse = GlobalVars.EndUseType.MARKET_TRANSFORMATION_ELECTRIC Then
			RecResults.dBaselineKW = CurInfo.BaseDemand
			RecResults.dBaselineKWH = CurInfo.BaseUsage
			RecResults.dProposedKW = CurInfo.PropDemand
			RecResults.dProposedKWH = CurInfo.PropUsage
		Else
			RecResults.dBaselineTherms = CurInfo.BaseUsage
			RecResults.dProposedTherms = CurInfo.PropUsage
		End If
		
		MarketTransformationFuncs.SaveMarketTransformationMeasure(iCurMeasureID, CurInfo)
		' fIncentiveAmount is the value last computed by UpdateIncentive, so it matches what the
		' form shows.
		SaveMeasureResults(iCurMeasureID, RecResults, fIncentiveAmount)
		
		' A non-empty missing-fields list marks this measure as having missing data; otherwise the
		' mark is cleared.
		If GetMissingFields(Me) <> "" Then
			SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
			SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
	End Sub
	
	Private Sub UpdateSavings()
		
		' Savings are baseline minus proposed and may be negative; e.g. base 10 kW, proposed 7 kW
		' gives 3.0.
		CurInfo.SavingsDemand = CurInfo.BaseDemand - CurInfo.PropDemand
		CurInfo.SavingsUsage = CurInfo.BaseUsage - CurInfo.PropUsage
		
		lblDemandSavings.Text = VB.Format(CurInfo.SavingsDemand, "#,##0.0")
		lblUsageSavings.Text = VB.Format(CurInfo.SavingsUsage, "#,##0.0")
		
	End Sub

	Private Sub UpdateIncentive()

		' Only usage drives the incentive, not demand. Example: base 1000, proposed 600, rate 0.05
		' gives 400 × 0.05 = 20, shown as "$20.00".
		fIncentiveAmount = (CurInfo.BaseUsage - CurInfo.PropUsage) * fIncentiveRate
		' A proposed usage above baseline would give a negative amount; it is clamped to 0, e.g.
		' base 1000, proposed 1200 gives $0.00.
		If (fIncentiveAmount < 0) Then
			fIncentiveAmount = 0
		End If
		lblIncentiveAmount.Text = VB.Format(fIncentiveAmount, "$#,##0.00")

	End Sub

End Class
