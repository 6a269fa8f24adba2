' Runs the third air-compressor worksheet sheet. It computes baseline and proposed demand and
' energy, shows them, and saves the measure results. DoFormDisplay calls RecalcSavings, which
' stores the current IDs and then runs LoadData, CalcSavings and SaveData in that order. The
' form-level fields carry the IDs, worksheet inputs and results between these steps and the
' navigation handlers. Baseline kW is rebuilt from compressor library rows that match the motor
' HP, compressor type and control type. Savings, incentive and an optional simple payback come
' from that rebuilt baseline. In step entry mode, after the calculation the form shows a summary
' and finishes on its own.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCMAirComp3
	Inherits System.Windows.Forms.Form
	'  frmCMAirComp3 - Demand Side Analysis

    Private Shared m_vb6FormDefInstance As frmCMAirComp3
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form on demand if none exists or the last one was disposed. It raises
    ''' m_InitializingDefInstance around the constructor call so that New registers that object as
    ''' the default instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmCMAirComp3
        Set(ByVal value As frmCMAirComp3)
            m_vb6FormDefInstance = value
        End Set
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCMAirComp3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
    End Property

    ''' <summary>
    ''' These IDs are set only by RecalcSavings. LoadData, SaveData and the Finish handler read
    ''' them, so RecalcSavings must run before any of those.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private fIncentRate As Double
    Private ACData As modAirCompWrkSht.AirCompInfo
    ''' <summary>
    ''' Index 1 holds the baseline results and index 2 the proposed results; index 0 is never read
    ''' here.
    ''' </summary>
    Private ACResults(2) As modAirCompWrkSht.AirCompRes
    ''' <summary>
    ''' Filled by CalcSavings and written to the database by SaveData. Its baseline kW and kWh end
    ''' up as the library-derived values, not the worksheet ones.
    ''' </summary>
    Private MeasureRes As CalcResults.CALC_RESULTS
    Private fElectricRate As Double
    Private bSimplePayback As Boolean

    Public Sub New()
        MyBase.New()
        ' A default instance already set, or one being built by DefInstance, takes priority.
        ' Otherwise only an object of the entry-point type claims the slot, and any reflection
        ' failure is ignored.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' the first instance of the start-up form is the default instance
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Back saves the current results before returning to the previous page, so recalculated values
    ''' are not lost.
    ''' </summary>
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

    ''' <summary>
    ''' Next is disabled in DoFormDisplay, so this handler has no work to do.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
    End Sub

    ''' <summary>
    ''' Finish stops if required fields fail validation. For project year 2001 it pushes this form
    ''' and opens the peak form with the same IDs; otherwise it ends the measure.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not Utils.CheckRequired(Me) Then
            Exit Sub
        End If
        SaveData()
        Utils.SavePosition(Me, False)
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            FormStack.EndMeasure(Me, iCurMeasureID)
        End If
    End Sub

    ''' <summary>
    ''' Saves to the working database, copies it out, then reloads inputs. The labels keep the
    ''' values from the last CalcSavings.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub frmCMAirComp3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub
    Private Sub frmCMAirComp3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)
    End Sub
    ''' <summary>
    ''' The low four bits of wParam are masked off before comparing with SC_CLOSE. When
    ''' HandleQueryUnload returns False, the close message is dropped and the form stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' close button click
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE AndAlso Not Utils.HandleQueryUnload(Me) Then
            Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' The incentive rate is fetched here for the label and fetched again inside RecalcSavings.
    ''' bUnload is False so the form stays open to be shown.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        SpcNavBar1.NextEnabled = False
        fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
        lblIncentiveDesc.Text = "Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        ' bSimplePayback is set by LoadData during RecalcSavings, so these labels reflect the
        ' project just loaded.
        If iProjectYear >= 2005 And bSimplePayback Then
            lblPaybackCalcDesc.Visible = True
            lblPaybackCalc.Visible = True
            lblPaybackCalcDesc.Text = "Simple Payback, estimated (@ $" & Format(fElectricRate, "0.00") & " kWh/yr)"
        Else
            lblPaybackCalcDesc.Visible = False
            lblPaybackCalc.Visible = False
        End If
        Me.Visible = True
        Me.Refresh()
        ' Step mode shows the savings already formatted into the labels, then calls the Finish
        ' handler directly. A failed required-field check leaves the form open.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim ResultsMsg As String = "Your total estimated savings and incentive are:"
            ResultsMsg = ResultsMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
            ResultsMsg = ResultsMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            ResultsMsg = ResultsMsg & vbCrLf & vbTab & lblIncentive.Text
            ResultsMsg = ResultsMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(ResultsMsg, MsgBoxStyle.Information, "CALRENEX")
            cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Can be called with bUnload True to recompute and save a measure without leaving the form
    ''' open. The IDs are stored first because LoadData and CalcSavings depend on them. CalcSavings
    ''' sets True on its last line, so SaveData runs whenever CalcSavings completes.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        Dim MeasType As MeasureType = DatabaseFuncs.LookupMeasureType(iCurMeasureID)
        Dim numSheets As Short = Utils.SheetsPerMeasure(MeasType, CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, "Air Compressor", "Sheet 3 of " & numSheets)
        fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
        LoadData()
        If CalcSavings() Then
            SaveData()
        End If
        If bUnload Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the worksheet inputs into ACData. Payback settings are read only for project years
    ''' 2005 and later; earlier years force bSimplePayback off.
    ''' </summary>
    Private Sub LoadData()
        Dim MeasType As MeasureType = DatabaseFuncs.LookupMeasureType(iCurMeasureID)
        Dim numSheets As Short = Utils.SheetsPerMeasure(MeasType, CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, "Air Compressor", "Sheet 3 of " & numSheets)
        modAirCompWrkSht.LoadAirCompData(iCurMeasureID, ACData)
        ' Not available in 2001
        If iProjectYear >= 2005 Then
            ' Payback is included when the project's IncludePaybackCalc value is above zero; the
            ' call passes 0 as the fallback.
            bSimplePayback = (DatabaseFuncs.LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
            fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
    End Sub
    ''' <summary>
    ''' The incentive is read back from the lblIncentive text, so SaveData must follow CalcSavings
    ''' to store a current figure.
    ''' </summary>
    Private Sub SaveData()
        DatabaseFuncs.SaveMeasureResults(iCurMeasureID, MeasureRes, SafeCDbl((lblIncentive.Text)))
    End Sub
    ''' <summary>
    ''' Fills ACResults and MeasureRes from the worksheet inputs and shows both columns. It then
    ''' replaces the baseline with a library-based estimate interpolated by pressure. Savings,
    ''' incentive and payback are taken from that replaced baseline.
    ''' </summary>
    Private Function CalcSavings() As Boolean
        Dim KW As Single
        Dim avgDemand As Single, annSavings As Single
        Dim iPLresults() As Double
        Dim iaFLresults() As Double
        Dim dAPL As Double, iAPL As Short
        Dim SQLCriteria As String
        Dim rs As ADODB.Recordset
        Dim CompUsage As Double
        Dim epactEffcy As Single

        ' Get Motor EPACT efficiency value using motor HP and EPACT standard
        epactEffcy = getEpactEff(ACData.fMotorHP, ACData.iMotorEncl, ACData.fMotorRPM, -1, 0)

        ' Calculate Baseline Fan Energy values
        '   bhp/100 ACFM at 10 psig
        calBaseEnergy(Me.ACData, Me.ACResults(1))
        '   bhp/100 ACFM at proposed pressure
        calProEnergy(Me.ACData, Me.ACResults(2))

        ' Use same measure hours as Proposed (since Baseline and Proposed have same run hours)
        MeasureRes.dBaselineHourFL = 0
        ' Baseline and proposed use the same yearly hours, so any kWh difference comes only from
        ' kW.
        MeasureRes.dBaselineHourMod = TotalHoursPerYear(ACData.fOpHrs)
        MeasureRes.dBaselineKW = ACResults(1).fKW * ACData.iNumUnits
        MeasureRes.dBaselineKWH = ACResults(1).fAnnKWh * ACData.iNumUnits
        MeasureRes.dBaselineTherms = 0

        '   Calc proposed demand/energy savings
        With MeasureRes
            .dProposedHourFL = 0
            .dProposedHourMod = TotalHoursPerYear(ACData.fOpHrs)
            .dProposedKW = ACResults(2).fKW * ACData.iNumUnits
            .dProposedKWH = ACResults(2).fAnnKWh * ACData.iNumUnits
            .dProposedTherms = 0
        End With

        ' Temp fix to avoid weird power differences that are calculated.
        If ACResults(1).fKW > ACResults(2).fKW Then
            avgDemand = ACResults(1).fKW - ACResults(2).fKW
        Else : avgDemand = 0
        End If

        If MeasureRes.dBaselineKW > MeasureRes.dProposedKW Then
            KW = CSng(MeasureRes.dBaselineKW - MeasureRes.dProposedKW)
        Else : KW = 0
        End If

        If MeasureRes.dBaselineKWH > MeasureRes.dProposedKWH Then
            annSavings = CSng(MeasureRes.dBaselineKWH - MeasureRes.dProposedKWH)
        Else : annSavings = 0
        End If


        lblBase1.Text = VB6.Format(ACResults(1).fFLBHP100, "##0.0")
        lblBase8.Text = "100"
        lblBase2.Text = VB6.Format(ACResults(1).fFLCorrBHP, "##0.0")
        lblOperPress.Text = VB6.Format(Me.ACData.fOpPressure, "0")
        lblBase3.Text = VB6.Format(ACResults(1).fPLBHP100, "##0.0")
        lblBase4.Text = VB6.Format(ACResults(1).fPLFlow, "##0.0")
        lblBase5.Text = VB6.Format(ACResults(1).fKW, "##0.0")
        ' The efficiency is held as a percent and divided by 100 for the percent format, so 93
        ' displays as "93.0%".
        lblEPACTEffcy.Text = VB6.Format(epactEffcy / 100, "##0.0%")
        lblBase6.Text = VB6.Format(ACResults(1).fAnnKWh, "###,##0.0")
        lblBase7.Text = VB6.Format(MeasureRes.dBaselineKWH, "#,##0.0")
        lblUnits.Text = CStr(ACData.iNumUnits)

        lblProp1.Text = VB6.Format(ACResults(2).fFLBHP100, "##0.0")
        lblProp8.Text = VB6.Format(ACData.fCompPressure, "0")
        lblProp2.Text = VB6.Format(ACResults(2).fFLCorrBHP, "##0.0")
        lblOperPress2.Text = VB6.Format(ACData.fOpPressure, "0")
        lblProp3.Text = VB6.Format(ACResults(2).fPLBHP100, "##0.0")
        lblProp4.Text = VB6.Format(ACResults(2).fPLFlow, "##0.0")
        lblProp5.Text = VB6.Format(ACResults(2).fKW, "##0.0")
        lblMotorEffcy.Text = VB6.Format(ACData.fMotorNomEffcy / 100, "##0.0%")
        lblProp6.Text = VB6.Format(ACResults(2).fAnnKWh, "###,##0.0")
        lblProp7.Text = VB6.Format(MeasureRes.dProposedKWH, "#,##0.0")
        lblUnits2.Text = CStr(ACData.iNumUnits)

        lblAvgkW.Text = VB6.Format(avgDemand, "#,##0.0")
        lblAnnEnergy.Text = VB6.Format(annSavings, "#,##0.0")
        ' This total uses the worksheet-based annSavings; the lblIncentive value saved later uses
        ' the library-based savings instead.
        lblTotIncentive.Text = VB6.Format(annSavings * fIncentRate, "$#,##0.0")

        ' Calculate Proposed demand and energy savings - will replace above eventually
        ReDim iaFLresults(2)
        ' Element 0 holds rated pressure, 1 package power and 2 rated capacity. The iaFL set
        ' tracks the nearest row at or above the operating pressure, and the iPL set the nearest
        ' row at or below it.
        ReDim iPLresults(2)


        'Find Compressed Air Usage (CFM) from selected/specified compressor HP value
        SQLCriteria = "SELECT SpecPackagePower, RatedPressure, RatedCapacity FROM CompressorLib WHERE HP =" & SafeCInt(ACData.fMotorHP) & " AND IDCompType =" & SafeCDbl(ACData.iCompType) & " AND IDControlType =" & SafeCDbl(ACData.iCompControl)

        ' add if compressor type is recip based & pressure < 140 renamed two stg. to multi stage
        If ACData.iCompType = 2 And ACData.fCompPressure <= 140 Or ACData.iCompType = 5 And ACData.fMotorHP <= 75 Then
            'Find Compressed Air Usage (CFM) from selected/specified compressor HP value
            SQLCriteria = "SELECT SpecPackagePower, RatedPressure, RatedCapacity FROM CompressorLib WHERE HP =" & SafeCInt(ACData.fMotorHP) & " AND IDCompType =" & (ACData.iCompType - 1) & " AND IDControlType =" & SafeCDbl(ACData.iCompControl)
        End If


        'lookup baseline compressor values
        rs = WorkingDatabase.Execute((SQLCriteria))

        ' 30000 is a ceiling so that the first row at or above the operating pressure is accepted.
        ' iPLresults(0) starts at 0 for the lower bound. For example, at 110 psig with rows at
        ' 100, 125 and 150, the upper match is 125 and the lower is 100.
        iaFLresults(0) = 30000
        Do While Not rs.EOF
            dAPL = SafeCDbl(rs.Fields("RatedPressure"))
            If dAPL >= ACData.fOpPressure AndAlso dAPL <= iaFLresults(0) Then
                iaFLresults(0) = dAPL
                iaFLresults(1) = SafeCDbl(rs.Fields("SpecPackagePower"))
                iaFLresults(2) = SafeCDbl(rs.Fields("RatedCapacity"))
            End If
            If dAPL >= iPLresults(0) AndAlso dAPL <= ACData.fOpPressure Then
                iPLresults(0) = dAPL
                iPLresults(1) = SafeCDbl(rs.Fields("SpecPackagePower"))
                iPLresults(2) = SafeCDbl(rs.Fields("RatedCapacity"))
            End If
            rs.MoveNext()
        Loop

        ' Calculate Proposed Compressed Air Usage from Compressor Power Consumption at Full Load (BHP/100 ACFM)
        If iaFLresults(1) <> 0 And iPLresults(1) <> 0 Then
            ' Equal power at both bounds uses that power without pressure adjustment. From here KW
            ' holds the compressor airflow, not a kW value.
            If iaFLresults(1) = iPLresults(1) Then
                CompUsage = iaFLresults(1)
                KW = ACData.fCompAirflow
            Else
                ' If selected pressure is closer to lower pressure value then...
                If ACData.fOpPressure - iPLresults(0) < iaFLresults(0) - ACData.fOpPressure Then
                    iAPL = CShort(iPLresults(0))
                    dAPL = iPLresults(1)
                Else
                    iAPL = CShort(iaFLresults(0))
                    dAPL = iaFLresults(1)
                End If
                KW = ACData.fCompAirflow
                ' The adjustment that follows scales power by ((P+14.5)/14.5)^0.2831541-1 for the
                ' operating pressure over the same term for the chosen row. For 110 versus 100
                ' psig this is about 0.838/0.795, roughly 1.054.
                CompUsage = dAPL
                ' Adjust total compressor BHP for selected pressure (Baseline Pressure)
                CompUsage = CompUsage * (((ACData.fOpPressure + 14.5) / 14.5) ^ 0.2831541 - 1) / (((iAPL + 14.5) / 14.5) ^ 0.2831541 - 1)
            End If
        End If
        ' After this, per-100-ACFM power is scaled by airflow/100, the fixed factor and the unit
        ' count. For example, 20 at 450 CFM gives 90, times 0.923 gives 83.07, and two units give
        ' 166.14 kW.
        rs.Close()

        ' Calculate Proposed Compressor Baseline demand savings - will replace above eventually
        CompUsage = CompUsage * (KW / 100)
        CompUsage = CompUsage * 0.923            ' EPACT Factor
        CompUsage = CompUsage * ACData.iNumUnits     ' # units

        ' Calc Annual kWh
        dAPL = CompUsage * MeasureRes.dProposedHourMod

        ' Set IECC values
        lblBaseKW.Text = VB6.Format(CompUsage, "0.0")
        ' Annual kWh is baseline kW times the proposed yearly hours, so 166.14 kW over 4000 hours
        ' gives about 664,560 kWh.
        lblBaseKWh.Text = VB6.Format(dAPL, "0")

        ' These assignments overwrite the worksheet baseline, so SaveData and the payback use the
        ' library estimate.
        MeasureRes.dBaselineKW = CompUsage
        MeasureRes.dBaselineKWH = dAPL

        ' Set proposed Values
        lblPropKW.Text = VB6.Format(MeasureRes.dProposedKW, "0.0")
        lblPropKWh.Text = VB6.Format(MeasureRes.dProposedKWH, "0")

        ' Set savings
        lblSaveKW.Text = VB6.Format(SafeCDbl((Me.lblBaseKW.Text)) - SafeCDbl((Me.lblPropKW.Text)), "0.0")
        lblSaveKWh.Text = VB6.Format(SafeCDbl((Me.lblBaseKWh.Text)) - SafeCDbl((Me.lblPropKWh.Text)), "0")

        'Set incentive values
        lblHours.Text = VB6.Format(MeasureRes.dProposedHourMod, "0")
        ' The incentive is the rate times the rounded kWh savings; SaveData stores this label's
        ' value.
        lblIncentive.Text = VB6.Format(fIncentRate * SafeCDbl((Me.lblSaveKWh.Text)), "$0.00")

        If iProjectYear >= 2005 And bSimplePayback Then
            'Use the electricity usage + possible demand savings to calculate the baseline electrical usage cost
            Dim paybackTime As Double = CalculateSimplePayback(SubmittalFuncs.getMeasureCost(iCurMeasureID), (MeasureRes.dBaselineKWH - MeasureRes.dProposedKWH) * fIncentRate, (MeasureRes.dBaselineKWH - MeasureRes.dProposedKWH) * fElectricRate, MeasureType.TYPE_AIR_COMP, CalcMethod.METHOD_MEASURED_SAVINGS)
            lblPaybackCalc.Text = Format(paybackTime, "0.0 years")
        End If

        CalcSavings = True
    End Function

End Class
