' Drives the second sheet of a dairy pump measure. It loads the stored pump detail and project
' rate settings, runs the savings calculation, fills the result labels and writes the results
' back. DoFormDisplay is the entry point and calls RecalcSavings, which stores the IDs in the iCur
' fields that SaveData and the Finish handler later read, so it must run before any navigation
' button is used. Back, Home and Save each save before acting, and Finish saves only after the
' required-field check passes.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
#Disable Warning BC42303 ' XML comment block is not a valid language construct
''' <summary>
''' Form for Dairy Pumps
''' </summary>
''' <remarks></remarks>
#Enable Warning BC42303 ' XML comment block is not a valid language construct
Friend Class frmCSDairyPumps2
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set only in RecalcSavings. Every later save or navigation call uses these IDs.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
	''' <summary>
	''' Dollars paid per kWh of annual savings. It is read from the measure in both DoFormDisplay
	''' and RecalcSavings.
	''' </summary>
	Private fIncentRate As Double
    Private PeakIncentive As Single
    Private tPumpInfo As modCSDairyPumps.tDairyPumpInfo
	Private SavingsRes As CalcResults.CALC_RESULTS
    Private fElectricRate As Double
    ''' <summary>
    ''' Becomes True only when the project year is 2005 or later and the project's
    ''' IncludePaybackCalc value is above zero.
    ''' </summary>
    Private bSimplePayback As Boolean

    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double

    Private pCustomerType As Boolean
    Private pUtilityRate As Double
    Private pDiscRate As Double
	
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
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' Returns before SaveData, so nothing is written while required fields are missing.
		If Not Utils.CheckRequired(Me) Then Exit Sub
        SaveData()
		Utils.SavePosition(Me, False)
		' For 2001 projects the form is pushed onto the stack and hidden, and the peak form opens
		' with the same IDs. In every other year the measure is ended here.
		If (iProjectYear = 2001) Then
			frmPeak.DefInstance.Show()
			FormStack.PushForm(Me)
			Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		Else
			FormStack.EndMeasure(Me, iCurMeasureID)
		End If
	End Sub
	
    Private Sub SpcNavBar1_NextClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Next runs the same required check and save as Finish.
        Call cmdOK_Click(sender, e)
    End Sub
    
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		' Saving comes first so the copy made next includes the current results.
		SaveData()
		DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub
	
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False
		fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
		' For example, a rate of 0.08 reads "(@ $0.08 kWh/yr)" and a rate of 0.125 keeps its third
		' decimal as "$0.125".
		lblIncentiveDesc.Text = "Total Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"
		lblDemand.Visible = (iProjectYear = 2001)
		' bUnload is False, so the form stays open to show the results.
		RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		Me.Visible = True
		Me.Refresh()
		' In step mode the summary uses labels that CalcSavings just filled. The form then
		' advances on its own by calling the Finish handler, which still checks required fields.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim sMsg As String
            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
            sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "CALRENEX")
            Call cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub
	
	''' <summary>
	''' If a caller passes bUnload True, the form recomputes and saves, then closes without being
	''' shown.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
        Utils.SetFormHeader(Me, "Dairy Pumps", "Sheet 2 of 2")
        LoadData()
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False

        lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False
		' CalcSavings always returns True, so each recalculation is saved.
		If CalcSavings() Then SaveData()
		If bUnload Then Me.Close()
	End Sub
	
	Private Sub frmCSDairyPumps2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition(Me, False)
	End Sub
	
	Private Sub frmCSDairyPumps2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)

		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' If HandleQueryUnload refuses a close, the message is dropped and the window
		' stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub LoadData()
        modCSDairyPumps.LoadDairyPumpDetail(iCurMeasureID, tPumpInfo)
        ' Reset before the lookup so that a measure with a negative end-use ID gets zero instead
        ' of a value left over from an earlier measure.
        PeakIncentive = 0
		Dim iEndUseID As Short = Utils.GetEndUseID(iCurMeasureID)
		If iEndUseID >= 0 Then
			PeakIncentive = IncentiveFuncs.getDemandIncentive(iEndUseID)
		End If
        ' Before 2005 the electric rate is not reloaded, so it keeps whatever value it already
        ' holds.
        If GlobalVars.iProjectYear >= 2005 Then
            bSimplePayback = DatabaseFuncs.LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
	End Sub
	
	Private Sub SaveData()
		' The stored incentive is the rate times baseline minus proposed kWh. For example, 0.08 ×
		' (50,000 − 40,000) = 800.
		DatabaseFuncs.SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
        modCSDairyPumps.SaveDairyPumpDetail(iCurMeasureID, tPumpInfo)
	End Sub

    Private Function CalcSavings() As Boolean
        modCSDairyPumps.CalDairyPumpSavings(tPumpInfo, SavingsRes)

        'Load up controls from calculation
        'Display results
        lblBaseKW.Text = VB6.Format(SavingsRes.dBaselineKW, "###,###,##0.0")
        lblBaseKWh.Text = VB6.Format(SavingsRes.dBaselineKWH, "###,###,##0")
        lblPropKW.Text = VB6.Format(SavingsRes.dProposedKW, "###,###,##0.0")
        lblPropKWh.Text = VB6.Format(SavingsRes.dProposedKWH, "###,###,##0")

        ' A reduction of zero or less is shown as "0.0".
        If tPumpInfo.MilkingDemandReduction > 0 Then
            lblSaveKWMilking.Text = VB6.Format(tPumpInfo.MilkingDemandReduction, "###,###,##0.0")
        Else
            lblSaveKWMilking.Text = "0.0"
        End If

        If tPumpInfo.WashDemandReduction > 0 Then
            lblSaveKWWash.Text = VB6.Format(tPumpInfo.WashDemandReduction, "###,###,##0.0")
        Else
            lblSaveKWWash.Text = "0.0"
        End If

        ' Savings and incentive are shown only when they are positive. For example, a baseline of
        ' 50,000 and a proposed 40,000 at 0.08 gives "10,000" and "$800.00". If the proposed value
        ' is equal or higher, both show zero.
        If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
            lblSaveKWh.Text = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "###,###,##0")
            lblIncentive.Text = VB6.Format(fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH), "$###,###,##0.00")
        Else
            lblSaveKWh.Text = "0"
            lblIncentive.Text = "$0.00"
        End If

        ' The baseline hour figure is rounded to a whole number for display.
        lblHours.Text = VB6.Format(SavingsRes.dBaselineHourMod, "0")

        CalcSavings = True
    End Function
End Class
