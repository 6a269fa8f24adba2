' Shows the results sheet for one measure and works out its savings. DoFormDisplay or
' RecalcSavings stores the project, sponsor, site and measure IDs through PrepCommonVars. LoadData
' then reads the measure's stored results from WorkingDatabase, and CalcSavings fills the labels
' and writes the saved kW, saved kWh and incentive back into Results for SaveData to store.
' Results is shared by these methods, and SaveData needs LoadData to have created it first. Every
' navigation handler except Help saves the results and the form position before leaving.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Friend Class frmHvacVSD2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' DefInstance hands out this shared instance, and m_InitializingDefInstance tells the
	''' constructor that DefInstance is the caller, so the new form registers itself.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmHvacVSD2
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private iCurBuilding As Short
	Private fIncentRate As Double
	Private iSheets As Integer
	
	Private Results As CalcResults.CALC_RESULTS2
	Private fElectricRate As Double
	Private bSimplePayback As Boolean
	' Financial info
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	Private pCustomerType As Boolean
	Private pUtilityRate As Double
	Private pDiscRate As Double

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the reflection check is swallowed, so the form then simply
				' does not become the default instance.
				Try
					' For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmHvacVSD2
		Get
			' If the held form was closed and disposed, a fresh one is built, so callers never get
			' a disposed form back.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmHvacVSD2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmHvacVSD2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdDoComparison_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoComparison.Click
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        Call SavePosition(Me, False)

        ' This form is hidden and pushed onto the form stack only when the comparison form's
        ' DoFormDisplay returns True; otherwise it stays visible.
        If frmCalcSavingsComparison.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID) Then
            PushForm(Me)
            Me.Visible = False
        End If
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Call SavePosition(Me, False)
        GotoPrevPage(Me)
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Call SavePosition(Me, False)
        GotoMainPage(Me)
	End Sub
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		Call cmdOK_Click(eventSender, eventArgs)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        Call SavePosition(Me, False)
        ' In project year 2001 the next step is frmPeak and this form is pushed so it can be
        ' returned to; in any other year the measure is ended here.
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            EndMeasure(Me, iCurMeasureID)
        End If

    End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		' Save the user's current state
        CopyFromWorkingDB(Nothing)
		
	End Sub
	
	''' <summary>
	''' The order matters: PrepCommonVars sets iSheets and fIncentRate, which the header and
	''' incentive label use, and LoadData must create Results before CalcSavings reads it. In step
	''' mode a summary box is shown and then OK is pressed in code.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		' Disable Next button in CALC mode
		If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False
		' Display Compare button in 2001 only
		If iProjectYear = 2001 Then
			cmdDoComparison.Visible = True
		Else
			cmdDoComparison.Visible = False
		End If
		
		PrepCommonVars(iProjID, iSponID, iSiteID, iMeasID)
		
        SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.MEASTYPEID_HVAC_VSD), "Sheet 3 of " & iSheets)
        ' The format keeps two to three decimals, so a rate of 0.125 shows as "0.125" and a rate
        ' of 0.1 shows as "0.10".
        lblIncentiveDesc.Text = "Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

		LoadData()
		
		' The payback, NPV and IRR labels are hidden on every display; nothing in this form makes
		' them visible again.
		lblPBPlabel.Visible = False
		lblNPVLable.Visible = False
		lblIRRlabel.Visible = False
		lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False
		
		' Perform savings calculations
		If CalcSavings Then
			SaveData()
			' Save this data to the DB.
		End If
		
		Me.Visible = True
		Me.Refresh()
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim sMsg As String
			sMsg = "Your total estimated savings and incentive are:"
			sMsg = sMsg & vbNewLine & vbTab & lblSaveKW.Text & " kW"
			sMsg = sMsg & vbNewLine & vbTab & lblSaveKWh.Text & " kWh/year"
			sMsg = sMsg & vbNewLine & vbTab & lblIncentive.Text
			sMsg = sMsg & vbNewLine & vbNewLine & "Press OK to continue."
			MsgBox(sMsg, MsgBoxStyle.OKOnly Or MsgBoxStyle.Information, "CALRENEX")
			cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub
	
	
	''' <summary>
	''' This is the same load, calculate and save path as DoFormDisplay, with RunEngage called
	''' first, but nothing is shown; the caller chooses whether the form is closed afterwards.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		PrepCommonVars(iProjID, iSponID, iSiteID, iMeasID)
        RunEngage(iCurMeasureID, Me)
		
		LoadData()
		' Perform savings calculations
		If CalcSavings Then
			SaveData()
			' Save this data to the DB.
		End If
		
		If bUnload = True Then Me.Close()
	End Sub
	
	Private Sub frmHvacVSD2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        SetFormColors(Me)
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmHvacVSD2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cmdDoComparison.Text = "Compare to " & CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS)
        PositionForm(Me, False)
    End Sub
	
	Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of the system-command value are masked off before it is compared with
		' SC_CLOSE. When HandleQueryUnload returns False, the message is dropped and the form
		' stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso _
			(m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then Exit Sub
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub LoadData()
		' Load Results
        Results = New CalcResults.CALC_RESULTS2
		' Each call replaces Results, so any values not yet saved are discarded.
		Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)
		
		' Get period
		If iProjectYear >= 2005 Then
			' Simple payback is switched on only from 2005 onward and only when the project's
			' IncludePaybackCalc value is above zero. Before 2005, fElectricRate keeps whatever
			' value it already had.
			bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(iCurProjID), 0, Nothing) > 0
			
			' Load the Electric Rate for later use
			fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
	End Sub
	
	Private Sub SaveData()
		Results.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
	End Sub
	
	Private Function CalcSavings() As Boolean

        On Error Resume Next
		
		' Calculate the savings
		lblBaseKW.Text = VB6.Format(Results.BaselineKW, "#,##0.0")
		lblBaseKWh.Text = VB6.Format(Results.BaselineKWH, "#,##0")
		lblPropKW.Text = VB6.Format(Results.ProposedKW, "#,##0.0")
		lblPropKWh.Text = VB6.Format(Results.ProposedKWH, "#,##0")
		
		' Savings are clamped at zero. For example, a baseline of 12.5 kW against a proposed 9.0
		' kW saves 3.5 kW, and a baseline of 40,000 kWh against a proposed 31,000 kWh saves 9,000
		' kWh; at a rate of 0.05 that gives an incentive of 450.
		If Results.BaselineKW > Results.ProposedKW Then
			Results.SavedKW = Results.BaselineKW - Results.ProposedKW
		Else
			Results.SavedKW = 0
		End If
		If Results.BaselineKWH > Results.ProposedKWH Then
			Results.SavedKWH = Results.BaselineKWH - Results.ProposedKWH
			' The incentive comes from kWh savings alone; kW savings play no part in it.
			Results.Incentive = fIncentRate * Results.SavedKWH
		Else
			Results.SavedKWH = 0
			Results.Incentive = 0
		End If
		lblSaveKW.Text = VB6.Format(Results.SavedKW, "#,##0.0")
		lblSaveKWh.Text = VB6.Format(Results.SavedKWH, "#,##0")
		lblIncentive.Text = VB6.Format(Results.Incentive, "$#,##0.00")
		
		' Under Resume Next, errors in the steps above do not stop the function, so it still
		' returns True at this point.
		CalcSavings = True
	End Function

	
	Private Sub PrepCommonVars(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' Session variables
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		' Set the form type
		iSheets = SheetsPerMeasure(MeasureType.MEASTYPEID_HVAC_VSD, CalcMethod.METHOD_MEASURED_SAVINGS)
		
		' Get the incentive rate to be used on the form
		fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iCurMeasureID)
		
	End Sub
End Class
