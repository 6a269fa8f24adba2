' Third sheet of a tape drip irrigation measure: it displays baseline, proposed and saved kW and
' kWh with the resulting incentive, and stores those results. DoFormDisplay records the current
' IDs, shows the incentive rate and calls RecalcSavings. RecalcSavings rebuilds the measure object
' in LoadData, computes through CalcSavings and saves through SaveData. The navigation handlers
' save results and window position before moving to another page. A shared default instance lets
' other code reach the form without holding a reference.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class frmDripIrrigation3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the shared default form; the flag below marks that DefInstance is building it, so the
	''' constructor claims the slot.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmDripIrrigation3
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' The slot is claimed only while it is empty, and only when DefInstance is creating the
		' form or this type declares the entry point; any failure reading the entry point is
		' swallowed and leaves the slot empty.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmDripIrrigation3
		Get
			' A closed form is disposed, so asking for it again builds a fresh one rather than
			' returning the dead instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDripIrrigation3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDripIrrigation3)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	
	''' <summary>
	''' Results and position are saved before leaving, but unlike Finish there is no required-field
	''' check here.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

		Call SaveData()
		Call SavePosition(Me, False)
		Call GotoPrevPage(Me)
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		
		
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

		Call SaveData()
		Call SavePosition(Me, False)
		Call GotoMainPage(Me)
		
	End Sub
	
	''' <summary>
	''' Next runs the Finish path, so both share the required-field check and EndMeasure.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

		Call cmdOK_Click(eventSender, eventArgs)
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		' When required fields fail the check, nothing is saved and the measure stays open.
		If Not CheckRequired(Me) Then
			Exit Sub
		End If

		Call SaveData()
        SavePosition(Me, False)

		Call EndMeasure(Me, iCurMeasureID)
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		' Results are written to the working store first, so the copy that follows includes them.
		Call SaveData()
		Call DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub
	
	''' <summary>
	''' The IDs are stored before RecalcSavings because SaveData and EndMeasure read iCurMeasureID.
	''' A rate of 0.05 shows as "$0.05" in the label, and 0.125 shows as "$0.125".
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		If iAppState = ApplicationState.APP_CALC Then
			SpcNavBar1.NextEnabled = False
		End If
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		Call SetFormHeader(Me, "Tape Drip Irrigation", "Sheet 3 of 3")

		fElecIncentRate = getMeasureIncentiveRate(iMeasID)
		lblIncentiveDesc.Text = "Incentive  (@ " & Format(fElecIncentRate, "$###,###,##0.00#") & " kWh/yr)"

		Call Me.RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

		Me.Visible = True
		Me.Refresh()

		' The form is shown and refreshed first so the totals are on screen; step mode then
		' reports them and finishes automatically, including the required check.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim sMsg As String
			sMsg = "Your total estimated savings and incentive are:"
			sMsg = sMsg & vbCrLf & vbTab & Me.lblSaveKW.Text & " kW"
			sMsg = sMsg & vbCrLf & vbTab & Me.lblSaveKWh.Text & " kWh/year"
			sMsg = sMsg & vbCrLf & vbTab & Me.lblIncentive.Text
			sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
			MsgBox(sMsg, MsgBoxStyle.Information, "CALRENEX")
			Call cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub
	
	
	''' <summary>
	''' Only the project and measure IDs are updated here. Passing bUnload as True closes the form
	''' once the results are saved.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		iCurProjID = iProjID
		iCurMeasureID = iMeasID
		fElecIncentRate = getMeasureIncentiveRate(iMeasID)
		Call LoadData()
		' The payback, NPV and IRR labels and their values are hidden on every recalculation.
		Me.lblPBPlabel.Visible = False : Me.lblNPVLable.Visible = False : Me.lblIRRlabel.Visible = False : Me.lblPBP.Visible = False : Me.lblNPV.Visible = False : Me.lblIRR.Visible = False
		If CalcSavings() = True Then
			Call SaveData()
		End If

		If bUnload = True Then
			Me.Close()
		End If
	End Sub
	
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Call PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		
		' The position saved here is restored by PositionForm when the form is activated again.
		Call SavePosition(Me, False)
		
	End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call SetFormColors(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

		' WM_SYSCOMMAND with SC_CLOSE is a window close. Returning
		' without calling the base handler cancels the close when HandleQueryUnload refuses it.
		If m.Msg = WM_SYSCOMMAND AndAlso ((m.WParam.ToInt32 And 65520) = SC_CLOSE) Then
			If Not HandleQueryUnload(Me) Then
				Return
			End If
		End If

		MyBase.WndProc(m)

	End Sub


	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short

	''' <summary>
	''' Dollars per kWh/yr for the current measure; it multiplies kWh savings into the incentive.
	''' </summary>
	Private fElecIncentRate As Double
	Private CurInfo As DripIrrigationMeasure.CropMeasure
	''' <summary>
	''' Results of the last CalcSavings; SaveData writes whatever this holds, default values
	''' included if no calculation has run.
	''' </summary>
	Private SavingsRes As CalcResults.CALC_RESULTS

    Private m_DripIrrigationMeasure As DripIrrigationMeasure
    Public m_PrevForm As System.Windows.Forms.Form
    Private fElectricRate As Double
	
	Private bSimplePayback As Boolean

	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	Private pCustomerType As Boolean
	Private pUtilityRate As Double
	Private pDiscRate As Double

	Public Property DripIrrigationMeas() As DripIrrigationMeasure
		Get
			DripIrrigationMeas = m_DripIrrigationMeasure
		End Get
		Set(ByVal Value As DripIrrigationMeasure)
			m_DripIrrigationMeasure = Value
		End Set
	End Property
	
	Public Sub LoadData()
        ' Each call discards the previous measure object, so results never carry over between
        ' measures.
        m_DripIrrigationMeasure = New DripIrrigationMeasure

		If iProjectYear >= 2005 Then
			bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
			fElectricRate = getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
	End Sub
	
	Private Sub SaveData()

		' The stored incentive is the rate times baseline minus proposed kWh, taken from
		' SavingsRes and floored at zero. With a rate of 0.05, a baseline of 12,000 and a
		' proposed value of 9,500, it stores 125.
		Call SaveMeasureResults(iCurMeasureID, SavingsRes, fElecIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))

	End Sub
	
	''' <summary>
	''' Returns True only when a measure object exists; otherwise the function's default False
	''' leaves SavingsRes and the labels unchanged. Savings are clamped at zero: a baseline of 40.0
	''' kW against a proposed 42.5 kW shows 0.0. With kWh of 12,000 against 9,500, it shows 2,500,
	''' and at a rate of 0.05 the incentive is $125.00.
	''' </summary>
	Private Function CalcSavings() As Boolean

		Dim d As Double

        If Not m_DripIrrigationMeasure Is Nothing Then
            m_DripIrrigationMeasure.CalcSavings(iCurMeasureID)
            SavingsRes = m_DripIrrigationMeasure.Results

            With SavingsRes
                Me.lblBaseKW.Text = Format(.dBaselineKW, "#,###,##0.0")
                Me.lblPropKW.Text = Format(.dProposedKW, "#,###,##0.0")
                If .dBaselineKW > .dProposedKW Then d = .dBaselineKW - .dProposedKW Else d = 0
                Me.lblSaveKW.Text = Format(d, "#,###,##0.0")
                Me.lblBaseKWh.Text = Format(.dBaselineKWH, "#,###,##0")
                Me.lblPropKWh.Text = Format(.dProposedKWH, "#,###,##0")
                If .dBaselineKWH > .dProposedKWH Then d = .dBaselineKWH - .dProposedKWH Else d = 0
                Me.lblSaveKWh.Text = Format(d, "#,###,##0")
                Me.lblIncentive.Text = Format(fElecIncentRate * d, "$#,###,##0.00")
            End With

            CalcSavings = True
        End If

    End Function
End Class
