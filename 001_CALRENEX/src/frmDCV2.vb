' Shows sheet 2 of the Demand Control Ventilation measure, with baseline, proposed and saved kW
' and kWh and the electric incentive. DoFormDisplay or RecalcSavings stores the current IDs, then
' LoadData fills the DCVMeasure from the working database. CalcSavings runs the measure's
' calculation, copies its Results into SavingsRes and writes the labels. SaveData then stores
' SavingsRes through SaveMeasureResults. Each navigation button calls SaveData first, so a
' calculation must have filled SavingsRes before the form is left.
Option Strict Off
Option Explicit On
Friend Class frmDCV2
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmDCV2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form when none exists yet or the previous one was disposed, so a form closed
	''' by Back is rebuilt on its next use.
	''' </summary>
	Public Shared Property DefInstance() As frmDCV2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDCV2()
				m_InitializingDefInstance = False
			End If
			Return m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDCV2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Private iCurProjID As Short ' current project identifier
	Private iCurSponID As Short ' current sponsor
	Private iCurSiteID As Short ' current site
	Private iCurMeasureID As Short	 ' current measure ID

	Private fElecIncentRate As Double 'electric incentive rate at Proj-Spons
	Private fGasIncentRate As Double 'gas incentive rate at Sponsor
	Private fElectricRate As Double 'electric utility rate
	Private bSimplePayback As Boolean ' True for a simple payback calc, false for lifecycle cc model
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double

	Private pCustomerType As Boolean 'T=ind, F=comm
	Private pUtilityRate As Double
	Private pDiscRate As Double

	Private SavingsRes As CalcResults.CALC_RESULTS
    Private m_DCVMeasure As New DCVMeasure
    ''' <summary>
    ''' Back calls Show on this form, so whoever opens this sheet must set it first.
    ''' </summary>
    Public m_PrevForm As System.Windows.Forms.Form
    Public Property DCVMeas() As DCVMeasure
        Get
            Return m_DCVMeasure
        End Get
        Set(ByVal value As DCVMeasure)
            m_DCVMeasure = value
        End Set
    End Property


	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		' Saves, records the window position and pops the form stack before returning to the
		' previous form, then disposes this one.
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
		m_PrevForm.Show()
		Me.Dispose()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Next and Finish do the same thing: validate, save and end the measure.
		cmdOK_Click(eventSender, eventArgs)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		'Validate form
		If Not Utils.CheckRequired(Me) Then
			Exit Sub
		End If
		
		SaveData()
		Utils.SavePosition(Me, False)
		' The measure is ended only after the required-field check passes and the results are
		' saved.
		FormStack.EndMeasure(Me, iCurMeasureID)
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        'copy modified database back to the LAN
        Call CopyFromWorkingDB(Nothing)
    End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim sMsg As String

		
		' --- set app-wide current project definition
		
		If GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC Then
			' In calculation state this is the last sheet, so Next is turned off and only Finish
			' ends the measure.
			SpcNavBar1.NextEnabled = False
		End If
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
        Utils.SetFormHeader(Me, "Demand Control Ventilation (DCV)", "Sheet 2 of 2")

		fElecIncentRate = getMeasureIncentiveRate(iMeasID)
		' The rate shows with two to three decimals, e.g. 0.125 gives "$0.125".
		lblIncentiveDesc.Text = "Incentive  (@ " & Format(fElecIncentRate, "$###,###,##0.00#") & " kWh/yr)"
		' --- calculate energy and savings
        Me.RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		
		Me.Visible = True
		Me.Refresh()
		
		' The message reads the labels that RecalcSavings just filled, then presses OK in code, so
		' in step mode the sheet closes without further input.
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then ' at sheet1 in step mode - end the measure
			sMsg = "Your total estimated savings and incentive are:"
			sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
			sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
			sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
			sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
			Call MsgBox(sMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "CALRENEX")
			Call cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub
	''' <summary>
	''' Reloads the measure and recalculates without the display steps of DoFormDisplay, so it can
	''' be called on its own.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, Optional ByRef bUnload As Boolean = False)
		iCurProjID = iProjID
		iCurMeasureID = iMeasID
		fElecIncentRate = getMeasureIncentiveRate(iMeasID)
		LoadData()
		
		' The payback, NPV and IRR labels stay hidden on this sheet.
		lblPBPlabel.Visible = False
		lblNPVLable.Visible = False
		lblIRRlabel.Visible = False
		
		lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False
		
		' CalcSavings returns False when there is no measure object, and then nothing is saved.
		If CalcSavings() Then
			SaveData()
		End If
		
		' A caller that only wants stored results passes True to close the form afterwards.
		If bUnload Then
			Me.Close()
		End If
	End Sub
	
	Private Sub Form_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False)
	End Sub
	
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
	
		SetFormColors(Me)
		Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
Const WM_SYSCOMMAND As Int32 = &H112
Const SC_CLOSE As Int32 = &HF060
		
		' The low four bits of wParam are used by the system, so they are masked off before
		' comparing with SC_CLOSE.
		If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
			' If HandleQueryUnload declines, the message is not passed to the base class, so the
			' window stays open.
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	
	Public Sub LoadData()
        m_DCVMeasure.LoadFromDatabase(iCurMeasureID, GlobalVars.WorkingDatabase)

		' Before 2005 the payback flag is forced off, and fElectricRate keeps whatever value it
		' already had.
		If GlobalVars.iProjectYear >= 2005 Then
			bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
			fElectricRate = getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
	End Sub
	
	Private Sub SaveData()
		' The stored incentive uses the baseline-minus-proposed kWh from SavingsRes, never below
		' zero, so it depends on CalcSavings having filled SavingsRes first.
		Call SaveMeasureResults(iCurMeasureID, SavingsRes, fElecIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
	End Sub
	
	Private Function CalcSavings() As Boolean
        If m_DCVMeasure IsNot Nothing Then

            m_DCVMeasure.CalcSavings()
            ' Keeps the results so that SaveData and the incentive use the same numbers the labels
            ' show.
            SavingsRes = m_DCVMeasure.Results

            ' --- display results on form
            lblBaseKW.Text = Format(SavingsRes.dBaselineKW, "#,###,##0.0")
            lblPropKW.Text = Format(SavingsRes.dProposedKW, "#,###,##0.0")
            Dim kWsaved As Double
            ' Negative savings show as zero, e.g. baseline 120.0 and proposed 95.5 kW give 24.5,
            ' while proposed 130.0 gives 0.0.
            If SavingsRes.dBaselineKW > SavingsRes.dProposedKW Then
                kWsaved = SavingsRes.dBaselineKW - SavingsRes.dProposedKW
            Else
                kWsaved = 0
            End If
            lblSaveKW.Text = Format(kWsaved, "#,###,##0.0")

            lblBaseKWh.Text = Format(SavingsRes.dBaselineKWH, "#,###,##0")
            lblPropKWh.Text = Format(SavingsRes.dProposedKWH, "#,###,##0")
            Dim kWhSaved As Double
            If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
                kWhSaved = SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH
                lblMsg.Text = "(*) - The estimates for kW's and kWh's are for the whole building.  The difference does represent the difference due to the addition of Demand Control Ventilation(DCV)"
                lblMsg.ForeColor = System.Drawing.Color.Black
            Else
                ' When there are no kWh savings, the kW savings label is also set to zero, even if
                ' kW dropped.
                lblSaveKW.Text = "0.0"
                kWhSaved = 0
                lblMsg.Text = "For the defined scenario there are no energy savings from Demand Control Ventilation (DCV)."
                lblMsg.ForeColor = System.Drawing.Color.Red
            End If
            lblSaveKWh.Text = Format(kWhSaved, "#,###,##0")
            ' The incentive is the rate times the kWh saved, e.g. 0.08 × 40,000 kWh gives
            ' "$3,200.00".
            lblIncentive.Text = Format(fElecIncentRate * kWhSaved, "$#,###,##0.00")
            CalcSavings = True

        End If
	End Function
End Class
