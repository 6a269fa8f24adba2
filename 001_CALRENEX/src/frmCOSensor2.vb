' Shows and saves the second sheet of a CO mitigation measure for parking structures. The measure
' is loaded from the working database, its savings are calculated, and the demand, energy and
' incentive labels are filled in. DoFormDisplay is the entry point: it records the current IDs,
' loads, calculates and saves, then looks up the incentive rate and recalculates through
' RecalcSavings. RecalcSavings can also be called on its own with bUnload True to recompute
' without leaving the form open. LoadData and SaveData both key on iCurMeasureID, so it must be
' set before either runs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class frmCOSensor2
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCOSensor2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates one shared form and builds a new one when the old one is missing or disposed.
	''' The initializing flag is True only while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmCOSensor2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCOSensor2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCOSensor2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private fElecIncentRate As Double
	
	''' <summary>
	''' Holds the last results copied from the measure. SaveData writes whatever is here, so before
	''' the first CalcSavings it is the structure's default value.
	''' </summary>
	Private SavingsRes As CalcResults.CALC_RESULTS
	
	Private m_COSensorMeasure As New COSensorMeasure
	Public m_PrevForm As System.Windows.Forms.Form
	
	Private fElectricRate As Double
	Private bSimplePayback As Boolean
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	Private pCustomerType As Boolean
	Private pUtilityRate As Double
	Private pDiscRate As Double
	
	Public Property COSensorMeas() As COSensorMeasure
		Get
			COSensorMeas = m_COSensorMeasure
		End Get
		Set(ByVal value As COSensorMeasure)
			m_COSensorMeasure = value
		End Set
	End Property
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Saves the results and the window position before the form stack navigates, so leaving never
    ''' drops the current figures.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

		Call SaveData()

		Call SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

		Call cmdOK_Click(eventSender, eventArgs)
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		
		' If the required-field check fails, the form stays open and nothing is saved or ended.
		If Not CheckRequired(Me) Then Exit Sub
		
		Call SaveData()
		
		Call SavePosition(Me, False)
		Call FormStack.EndMeasure(Me, iCurMeasureID)
		
	End Sub

    Private Sub cmdPreviousPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

		Call SaveData()
		
		Call SavePosition(Me, False)
		Call FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

		Call SaveData()
        Call CopyFromWorkingDB(Nothing)

    End Sub

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' In the calculation-only application state, Next is disabled and Finish is the only
		' forward path.
		If iAppState = ApplicationState.APP_CALC Then
			SpcNavBar1.NextEnabled = False
		End If
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		SetFormHeader(Me, "CO Mitigation for Parking Structures", "Sheet 2 of 2")
		
		Call LoadData()
		
		' The payback, NPV and IRR labels are hidden here, and nothing in this class makes them
		' visible again.
		lblPBPlabel.Visible = False
		lblNPVLable.Visible = False
		lblIRRlabel.Visible = False
		lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False
		
		If CalcSavings() Then Call SaveData()
		
		fElecIncentRate = getMeasureIncentiveRate(iMeasID)
		
		lblIncentiveDesc.Text = "Incentive  (@ " & VB.Format(fElecIncentRate, "$###,###,##0.00#") & " kWh/yr)"
		
		' Recalculates after the incentive rate is known, so the incentive label and the saved
		' amount use the current rate.
		Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		Me.Visible = True
		Me.Refresh()
		
		' If in STEP mode show the user what their total Demand savings is
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim sMsg As String
			sMsg = "Your total estimated savings and incentive are:"
			sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
			sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
			sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
			sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
			
			MsgBox(sMsg, MsgBoxStyle.Information, "CALRENEX")
			' After the message, the form finishes itself through the OK path, so step mode moves
			' on without user navigation whenever the required fields pass.
			Call cmdOK_Click(Me, New System.EventArgs())
		End If
		
		
	End Sub
	
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		iCurProjID = iProjID
		iCurMeasureID = iMeasID
		fElecIncentRate = getMeasureIncentiveRate(iMeasID)
		Call LoadData()
		
		If CalcSavings() Then Call SaveData()
		
		If bUnload Then Me.Close()
		
	End Sub
	
    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		Call PositionForm(Me, False)
		
	End Sub
	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)

    End Sub
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Call SetFormColors(Me)
		Call PositionForm(Me, False)
        Call FormStack.SetToolTips(Me)

    End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of WParam are masked off, as the Windows system-command convention
		' requires. A close from the title bar or system menu is dropped when HandleQueryUnload
		' returns False, which keeps the form open.
		If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
			If Not HandleQueryUnload(Me) Then
				Return
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub LoadData()
		
		m_COSensorMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
		
		' For projects before 2005 the payback flag is cleared and the electric rate keeps its
		' previous value.
		If iProjectYear >= 2005 Then
			bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(iCurProjID), 0, Nothing) > 0
			fElectricRate = getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
	End Sub
	
	Private Sub SaveData()
		
		' The amount is the rate times the kWh difference, not below zero, e.g. 0.05 x (10,000 - 4,000) =
		' 300.00.
		Call SaveMeasureResults(iCurMeasureID, SavingsRes, fElecIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
		
	End Sub
	''' <summary>
	''' Returns True only when a measure object exists. Otherwise it returns False with the labels
	''' and results unchanged, and callers then skip saving.
	''' </summary>
	Private Function CalcSavings() As Boolean
		
		If Not (m_COSensorMeasure Is Nothing) Then
			Call m_COSensorMeasure.CalcSavings()
			
			SavingsRes = m_COSensorMeasure.Results
			'   Baseline and Proposed Demand
			lblBaseKW.Text = VB.Format(SavingsRes.dBaselineKW, "#,###,##0.0")
			lblPropKW.Text = VB.Format(SavingsRes.dProposedKW, "#,###,##0.0")
			' Demand & Annual Energy Saved
			Dim fTemp As Double
			' Demand saving never goes below zero. For example, a baseline of 12.5 and a proposed
			' value of 4.0 show 8.5, while a proposed value of 14.0 shows 0.0.
			If SavingsRes.dBaselineKW > SavingsRes.dProposedKW Then
				fTemp = SavingsRes.dBaselineKW - SavingsRes.dProposedKW
			Else
				fTemp = 0
			End If
			lblSaveKW.Text = VB.Format(fTemp, "#,###,##0.0")
			'   Baseline and Proposed Energy
			lblBaseKWh.Text = VB.Format(SavingsRes.dBaselineKWH, "#,###,##0")
			lblPropKWh.Text = VB.Format(SavingsRes.dProposedKWH, "#,###,##0")
			
			If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
				fTemp = SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH
			Else
				' When no energy is saved, the demand saving label is also reset to 0.0, even if
				' demand dropped.
				lblSaveKW.Text = "0.0"
				fTemp = 0
			End If
			lblSaveKWh.Text = VB.Format(fTemp, "#,###,##0")
			'   Annual Energy Incentive
			lblIncentive.Text = VB.Format(fElecIncentRate * fTemp, "$#,###,##0.00")
			CalcSavings = True
		End If
		
	End Function
End Class
