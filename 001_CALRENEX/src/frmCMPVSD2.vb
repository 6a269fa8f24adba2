' Shows and stores the energy savings sheet for a process variable-speed-drive measure, and moves
' the user to the next, previous or main page. DoFormDisplay calls RecalcSavings, which records
' the current IDs, runs LoadData to fill the form-level motor, hours and percentage fields, runs
' CalcSavings to turn them into baseline and proposed kW and kWh in SavingsRes and the labels, and
' then runs SaveData. LoadData must run before CalcSavings, because CalcSavings reads only those
' fields. The navigation handlers also call SaveData, so they store whatever the last calculation
' left in SavingsRes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmCMPVSD2
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' If no default instance exists yet, this instance becomes the default in two cases: when
		' the DefInstance getter is creating it (the flag is set), or when this form is the
		' assembly's start-up type.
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCMPVSD2
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCMPVSD2
		Get
			' A disposed default instance is replaced, so a closed form is rebuilt on its next use
			' through DefInstance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCMPVSD2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCMPVSD2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    ''' <summary>
    ''' These fields are shared state: RecalcSavings and LoadData set them, and CalcSavings and
    ''' SaveData read them.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    Dim fIncentRate As Double
    Dim CurOp As MotorOpHours
    Dim CurRes As MotorResults
    Dim SavingsRes As CALC_RESULTS
    Dim strLocation As String
    Dim strFunction As String
    Dim strDesignation As String
    Dim iQuantity As Short
    Dim iStrategy As Short
    Dim iStrategyP As Short
    Dim iDetailID As Short
    Dim iMeasurementID As Short
    Dim iOpPctIDE As Short
    Dim iOpPctIDP As Short
    Dim CurMotInfo As MotorInfo
    Dim CurMotOpHrs As MotorOpHours
    Dim CurMotRes As MotorResults
    ''' <summary>
    ''' Arrays 0 to 20 hold 21 entries, but CalcSavings reads only bins 1 to 20.
    ''' </summary>
    Dim fCurPctE(20) As Single
    Dim fCurPctP(20) As Single
    Dim fElectricRate As Double
    Dim bSimplePayback As Boolean 'True if IncludePaybackCalc in Project table is not zero
    Dim mLife As Integer 'measure life used for calculating salvage value

    Dim mSalValE As Double 'Measure Salvage Value  - Existing Case
    Dim mSalValP As Double 'Measure Salvage Value  - Prposed Case

    Dim pCustomerType As Boolean
    Dim pUtilityRate As Double
    Dim pDiscRate As Double

    ''' <summary>
    ''' Back saves the current results before leaving, without the CheckRequired test that Finish
    ''' uses.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Next behaves exactly like Finish.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(eventSender, eventArgs)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' If the required check fails, nothing is saved and the form stays open.
        If Not CheckRequired(Me) Then Exit Sub
        SaveData()
        SavePosition(Me, False)

        ' For project year 2001 this form is pushed and hidden, and frmPeak is shown with the same
        ' four IDs; for any other year the measure ends here.
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            EndMeasure(Me, iCurMeasureID)
        End If
    End Sub

    Private Sub cmdPreviousPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' In the APP_CALC state, Next is disabled on this sheet.
        If iAppState = ApplicationState.APP_CALC Then
            SpcNavBar1.NextEnabled = False
        End If
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        lblIncentiveDesc.Text = "Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"
        ' Passing False keeps the form open after recalculating and saving.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        Me.Visible = True
        Me.Refresh()

        ' In step mode the totals appear in a message box, and then the form moves on by itself
        ' through the Finish logic.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim szMsg As String
            szMsg = "Your total estimated savings and incentive are:"
            szMsg = szMsg & ControlChars.CrLf & ControlChars.Tab & lblSaveKW.Text & " kW"
            szMsg = szMsg & ControlChars.CrLf & ControlChars.Tab & lblSaveKWh.Text & " kWh/year"
            szMsg = szMsg & ControlChars.CrLf & ControlChars.Tab & lblIncentive.Text
            szMsg = szMsg & ControlChars.CrLf & ControlChars.CrLf & "Press OK to continue."
            MsgBox(szMsg, MsgBoxStyle.Information, "CALRENEX")
            cmdOK_Click(Me, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' With bUnload True the form computes and saves the results and then closes, so the results
    ''' can be refreshed without showing the sheet.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        'Get the incentive rate for this program and this measure
        fIncentRate = getMeasureIncentiveRate(iMeasID)

        Dim mType As GlobalVars.MeasureType

        Dim calcmthd As GlobalVars.CalcMethod = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS

        mType = LookupMeasureType(iCurMeasureID)
        ' The total sheet count comes from the measure type, always paired with the
        ' measured-savings method.
        SetFormHeader(Me, "VSD for Processes", "Sheet 3 of " & SheetsPerMeasure(mType, calcmthd))

        LoadData()

        ' The payback, NPV and IRR labels are hidden every time, whatever value LoadData gives
        ' bSimplePayback.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        ' CalcSavings always returns True, so SaveData runs on every recalculation.
        If (CalcSavings()) Then
            SaveData()
        End If

        If bUnload Then Me.Close()
    End Sub

    Private Sub frmCMPVSD2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub


    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmCMPVSD2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub


    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        '   Required code that handles the Form's X button click event
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' The low four bits of the SC_ value are masked off before comparing with SC_CLOSE.
        If m.Msg = WM_SYSCOMMAND AndAlso _
            (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then

            ' Returning without calling the base WndProc drops the close message, so the window
            ' stays open when HandleQueryUnload refuses.
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
    Public Sub LoadData()
        Dim rsTemp As ADODB.Recordset
        ' The payback flag and electric rate are read only for project year 2005 or later; earlier
        ' years get no payback.
        If iProjectYear >= 2005 Then
            bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

        rsTemp = WorkingDatabase.Execute("SELECT * FROM PVSDMeasure WHERE ID =" & iCurMeasureID)
        ' If no PVSDMeasure row exists, these fields keep their earlier values, or their defaults
        ' of zero on the first load.
        If Not rsTemp.EOF Then
            strLocation = Trim(rsTemp.Fields("Location").Value)
            strFunction = Trim(rsTemp.Fields("Function").Value)
            strDesignation = Trim(rsTemp.Fields("Designation").Value)
            iQuantity = rsTemp.Fields("Quantity").Value
            iStrategy = rsTemp.Fields("Strategy").Value
            iDetailID = rsTemp.Fields("DetailID").Value
            iMeasurementID = rsTemp.Fields("MeasurementID").Value
            iOpPctIDE = rsTemp.Fields("OpPercentageIDE").Value
            iOpPctIDP = rsTemp.Fields("OpPercentageIDP").Value
        End If
        rsTemp.Close()

        'determine composite effeciency vs flow for proposed strategy
        If iStrategy = 4 Then
            iStrategyP = 8
        ElseIf iStrategy < 4 Then
            iStrategyP = 9
        Else
            iStrategyP = 10
        End If


        LoadMotorInfo(CurMotInfo, iDetailID)
        LoadMotorOpHours(CurMotOpHrs, iDetailID)
        LoadMotorResultInfo(CurMotRes, iDetailID)
        ' TotOperHrs runs on the loaded hours before CalcSavings reads CurMotOpHrs.fTotalsHrs.
        TotOperHrs(CurMotOpHrs)
        ' The existing and proposed cases each have their own percentage-of-hours table.
        LoadPercentages(fCurPctE, iOpPctIDE)
        LoadPercentages(fCurPctP, iOpPctIDP)
    End Sub


    ''' <summary>
    ''' Each bin's kW is the motor kW times that bin's efficiency factor, and its hours are the
    ''' total hours times the bin percentage over 100. For example, 10 kW times 0.8 gives 8 kW, and
    ''' 4000 h at 25% gives 1000 h, so that bin adds 8000 kWh.
    ''' </summary>
    Private Function CalcSavings() As Boolean
        Dim fBaseHrs As Single
        Dim fPropHrs As Single
        Dim fBaseKW As Single
        Dim fPropKW As Single
        Dim BaseVSDEffcy(20) As Single
        Dim PropVSDEffcy(20) As Single
        Dim iTimeBin As Short

        'first init the measure calculation results values
        ClearCalcResults(SavingsRes)

        'now load the existing and proposed efficiency vs flow information
        LoadPVSDEffcy(BaseVSDEffcy, iStrategy)
        LoadPVSDEffcy(PropVSDEffcy, iStrategyP)

        '   record the runtime hours for each case
        SavingsRes.dBaselineHourMod = CurMotOpHrs.fTotalsHrs
        SavingsRes.dProposedHourMod = CurMotOpHrs.fTotalsHrs

        'sum kW for each time bucket in existing and proposed
        For iTimeBin = 1 To 20
            'Calculate annual energy and kW savings by Multiplying kW by runtime
            fBaseKW = CurMotRes.fKW * BaseVSDEffcy(iTimeBin)
            fBaseHrs = CurMotOpHrs.fTotalsHrs * (fCurPctE(iTimeBin) / 100)
            ' Bins with zero hours add nothing and cannot set the peak kW.
            If (fBaseHrs > 0) Then
                ' This running peak is overwritten below by the average demand.
                If (fBaseKW > SavingsRes.dBaselineKW) Then SavingsRes.dBaselineKW = fBaseKW
                SavingsRes.dBaselineKWH = SavingsRes.dBaselineKWH + (fBaseKW * fBaseHrs)
            End If
            'determine proposed kW
            fPropKW = CurMotRes.fKW * PropVSDEffcy(iTimeBin)
            fPropHrs = CurMotOpHrs.fTotalsHrs * (fCurPctP(iTimeBin) / 100)
            If (fPropHrs > 0) Then
                If (fPropKW > SavingsRes.dProposedKW) Then SavingsRes.dProposedKW = fPropKW
                SavingsRes.dProposedKWH = SavingsRes.dProposedKWH + (fPropKW * fPropHrs)
            End If

        Next iTimeBin


        'round the Baseline and Proposed peak kW to 1 decimal place
        SavingsRes.dBaselineKW = Math.Round(IIf(SavingsRes.dBaselineHourMod > 0, SavingsRes.dBaselineKWH / SavingsRes.dBaselineHourMod * iQuantity, 0), 1)
        SavingsRes.dBaselineKWH = Math.Round(SavingsRes.dBaselineKWH * iQuantity)
        SavingsRes.dProposedKW = Math.Round(IIf(SavingsRes.dProposedHourMod > 0, SavingsRes.dProposedKWH / SavingsRes.dProposedHourMod * iQuantity, 0), 1)
        SavingsRes.dProposedKWH = Math.Round(SavingsRes.dProposedKWH * iQuantity)

        lblBaseKW.Text = VB6.Format(SavingsRes.dBaselineKW, "#,##0.0")
        lblBaseKWh.Text = VB6.Format(SavingsRes.dBaselineKWH, "#,##0")
        lblPropKW.Text = VB6.Format(SavingsRes.dProposedKW, "#,##0.0")
        lblPropKWh.Text = VB6.Format(SavingsRes.dProposedKWH, "#,##0")

        ' Savings labels are floored at zero when the proposed case uses more.
        If SavingsRes.dBaselineKW > SavingsRes.dProposedKW Then
            lblSaveKW.Text = VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "#,##0.0")
        Else
            lblSaveKW.Text = "0.0"
        End If

        If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
            lblSaveKWh.Text = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,##0")
            ' The incentive is the rate times the kWh saved; for example, 0.08 times 5000 kWh
            ' gives $400.00.
            lblIncentive.Text = VB6.Format(fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH), "$#,##0.00")
        Else
            lblSaveKWh.Text = "0"
            lblIncentive.Text = "$0.00"
        End If

        ' Both cases use the same hours, so the proposed value stands for both.
        lblHours.Text = VB6.Format(SavingsRes.dProposedHourMod, "#,##0")

        CalcSavings = True
    End Function
    ''' <summary>
    ''' SaveData is called from RecalcSavings and from the Back, Home and Finish handlers, and
    ''' writes whatever SavingsRes held after the last CalcSavings.
    ''' </summary>
    Private Sub SaveData()
        ' The stored incentive is the rate times the kWh difference, floored at zero like the
        ' label.
        SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
    End Sub

End Class
