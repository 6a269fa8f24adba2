' Shows a motor measure's savings sheet: it loads the measure and motor detail data, computes
' baseline, standard and proposed kW and kWh, and shows savings and incentive. DoFormDisplay and
' RecalcSavings both run the same chain: store the ids, LoadData, CalcSavings, then SaveData. The
' form-level fields carry state between these calls, so LoadData must run before CalcSavings and
' CalcSavings before SaveData. Project year sets the path: from 2004 results live in a
' CALC_RESULTS2 object with early-retirement and upstream rules, while earlier years use plain
' CALC_RESULTS and compute savings straight from baseline minus proposed.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmCMMotors2a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single shared instance returned by DefInstance, created on demand.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmCMMotors2a
    Private Shared m_InitializingDefInstance As Boolean

    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private fIncentRate As Double
    ''' <summary>
    ''' The E and P pairs of op-hours and results are filled from the motor details named by
    ''' iDetailIDE and iDetailIDP.
    ''' </summary>
    Private CurOpE As MotorOpHours
    Private CurResE As MotorResults
    Private CurOpP As MotorOpHours
    Private CurResP As MotorResults
    ''' <summary>
    ''' Baseline and proposed figures for the measure, filled by MotorEgySavings in CalcSavings and
    ''' saved directly for years before 2004.
    ''' </summary>
    Private SavingsRes As CALC_RESULTS
    Private strLocation As String
    Private strFunction As String
    Private strDesignation As String
    Private iQuantityE As Short
    Private iQuantityP As Short
    Private iDetailIDE As Short
    Private iDetailIDP As Short
    Private iMeasurementID As Short
    Private iLoadTypeE As Short
    Private iLoadTypeP As Short
    Private bHasEarlyRet As Boolean
    Private iYearBuilt As Short
    Private iYearRebuilt As Short
    ''' <summary>
    ''' Results object for 2004 and later, filled in LoadData and completed in CalcSavings before
    ''' SaveData writes it.
    ''' </summary>
    Private Results As CALC_RESULTS2
    ''' <summary>
    ''' Standard-motor results that CalcSavings builds from the proposed motor's load before
    ''' comparing energy use.
    ''' </summary>
    Private StdResE As MotorResults
    Private dMotorRatedHP As Double
    Private fElectricRate As Double
    Private bSimplePayback As Boolean
    Private iInstalltype As InstallType

    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double

    Private pCustomerType As Boolean
    Private pUtilityRate As Double
    Private pDiscRate As Double

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmCMMotors2a
        Get
            ' A disposed form cannot be shown again, so a fresh instance replaces it and later
            ' callers get a live form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCMMotors2a()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCMMotors2a)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Recalculates without closing, then sets which total and standard or proposed labels show,
    ''' based on early retirement, upstream status and project year.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim strMsg As String

        ' While the application is in calc mode the Next button stays off.
        If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False

        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

        If bHasEarlyRet Then
            ' Before 2005 the lifetime totals show, with the remaining life in the caption; for
            ' example, 5 years gives "Total Savings (5 years remaining useful life)".
            If iProjectYear < 2005 Then
                lblTotalSaveKWh.Visible = True
                lblTotalSavingsDesc.Visible = True
                lblTotalSavingsDesc.Text = "Total Savings (" & Results.RemainingLife & " years remaining useful life)"
                lblTotalIncentiveDesc.Visible = True
                lblTotalIncentive.Visible = True
                lblTotalIncentiveDesc.Text = "Total Incentive (" & Results.RemainingLife & " years remaining useful life)"
            Else
                lblTotalSaveKWh.Visible = False
                lblTotalSavingsDesc.Visible = False
                lblTotalIncentiveDesc.Visible = False
                lblTotalIncentive.Visible = False
            End If
            lblStd.Visible = True
            lblStdKW.Visible = True
            lblStdKWh.Visible = True
        Else
            lblTotalSaveKWh.Visible = False
            lblTotalSavingsDesc.Visible = False
            lblTotalIncentiveDesc.Visible = False
            lblTotalIncentive.Visible = False
            lblStd.Visible = False
            lblStdKW.Visible = False
            lblStdKWh.Visible = False
        End If

        ' From 2004 on, an upstream measure hides the proposed-motor figures, which matches
        ' CalcSavings comparing against the standard motor in that case.
        If iProjectYear >= 2004 AndAlso Results.HasUpstream Then
            lblProp.Visible = False
            lblPropKW.Visible = False
            lblPropKWh.Visible = False
        Else
            lblProp.Visible = True
            lblPropKW.Visible = True
            lblPropKWh.Visible = True
        End If

        Me.Visible = True
        Me.Refresh()

        ' In step mode the user sees a summary built from the label texts, and the form then moves
        ' on at once as if Finish had been pressed.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            strMsg = "Your total estimated savings and incentive are:"
            strMsg = strMsg & ControlChars.CrLf & ControlChars.Tab & lblSaveKW.Text & " kW"
            strMsg = strMsg & ControlChars.CrLf & ControlChars.Tab & lblSaveKWh.Text & " kWh/year"
            strMsg = strMsg & ControlChars.CrLf & ControlChars.Tab & lblIncentive.Text
            strMsg = strMsg & ControlChars.CrLf & ControlChars.CrLf & "Press OK to continue."
            MsgBox(strMsg, MsgBoxStyle.Information, "CALRENEX")
            cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Sets the current ids, titles the form, shows the incentive rate, then reloads, recalculates
    ''' and saves; passing bUnload True closes the form afterwards.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, Optional ByRef bUnload As Boolean = False)

        Dim strMeasName As String
        Dim iNumSheets As Short
        ' This local hides the field of the same name, so the results loaded here only decide the
        ' title; LoadData fills the field itself.
        Dim Results As CALC_RESULTS2

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' The sheet count in the header comes from the number of sheets for this measure type
        ' under the measured-savings method.
        iNumSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)

        strMeasName = "High Efficiency Motors"
        If iProjectYear >= 2004 Then
            Results = New CALC_RESULTS2
            Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)
            ' Early retirement measures get a prefixed title, for example "Early Retirement of
            ' High Efficiency Motors".
            If Results.HasEarlyRetirement Then
                strMeasName = "Early Retirement of " & strMeasName
            End If
        End If
        SetFormHeader(Me, strMeasName, "Sheet 4 of " & iNumSheets)

        fIncentRate = getMeasureIncentiveRate(iMeasID)
        lblIncentiveDesc.Text = "Annual Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

        LoadData()

        ' Payback, NPV and IRR labels start hidden every time; nothing in this code shows them
        ' again.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        ' CalcSavings always returns True, so every recalculation is saved.
        If CalcSavings() Then SaveData()

        If bUnload Then Me.Close()
    End Sub
    Private Sub frmCMMotors2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    ''' <summary>
    ''' Colours, position and tooltips are applied once when the form loads; Activated and
    ''' Deactivate restore and store its position after that.
    ''' </summary>
    Private Sub frmCMMotors2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' A close from the title bar or system menu (WM_SYSCOMMAND with SC_CLOSE)
        ' goes through HandleQueryUnload, and returning without calling the base keeps the form
        ' open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Reads the measure row and motor detail data into fields; CalcSavings depends on these
    ''' values.
    ''' </summary>
    Sub LoadData()

        Dim rs As ADODB.Recordset

        ' The install type, build years and early-retirement flag are set only from 2004; for
        ' older projects they keep any earlier value.
        If iProjectYear >= 2004 Then
            iInstalltype = LookupMeasureInstallType(iCurMeasureID)
            Results = New CALC_RESULTS2
            Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)
            iYearBuilt = CShort(Results.YearBuilt)
            iYearRebuilt = CShort(Results.YearRebuilt)
            bHasEarlyRet = Results.HasEarlyRetirement
        End If

        If iProjectYear >= 2005 Then
            ' Payback is on when the project's IncludePaybackCalc value is above zero, and the
            ' electric rate is read only when it can be on.
            bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

        rs = WorkingDatabase.Execute("SELECT * FROM MotorMeasure WHERE ID=" & iCurMeasureID)
        With rs
            ' When no MotorMeasure row matches, quantities, detail ids and load types keep their
            ' previous values.
            If Not .EOF Then
                iQuantityE = CShort(.Fields("QuantityE").Value)
                iQuantityP = CShort(.Fields("Quantityp").Value)
                iDetailIDE = CShort(.Fields("DetailIDE").Value)
                iDetailIDP = CShort(.Fields("DetailIDP").Value)
                iMeasurementID = CShort(.Fields("MeasurementID").Value)
                iLoadTypeE = CShort(.Fields("LoadTypeE").Value)
                iLoadTypeP = CShort(.Fields("LoadTypeP").Value)
            End If
            .Close()
        End With

        ' Rated HP comes from the E detail for a plain retrofit and from the P detail otherwise.
        If iInstalltype = InstallType.RETROFIT Then
            dMotorRatedHP = LookupFloatField("HP", "MotorDetails", "ID=" & iDetailIDE, 0, Nothing)
        Else
            dMotorRatedHP = LookupFloatField("HP", "MotorDetails", "ID=" & iDetailIDP, 0, Nothing)
        End If

        LoadMotorOpHours(CurOpE, iDetailIDE)
        LoadMotorResultInfo(CurResE, iDetailIDE)

        LoadMotorOpHours(CurOpP, iDetailIDP)
        LoadMotorResultInfo(CurResP, iDetailIDP)

    End Sub
    ''' <summary>
    ''' From 2004 the results object saves itself; before that the incentive is rate times the kWh
    ''' difference, for example 0.10 × (20,000 − 15,000) = $500.00.
    ''' </summary>
    Private Sub SaveData()
        If iProjectYear >= 2004 Then
            Results.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
        Else
            Call SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
        End If
    End Sub
    ''' <summary>
    ''' Computes standard and actual savings by install type, fills the kW/kWh labels, and for 2004+
    ''' finalises savings, incentive and early-retirement figures in Results.
    ''' </summary>
    Private Function CalcSavings() As Boolean
        Dim StandardRes As CALC_RESULTS
        Dim DetailE, DetailP As MotorInfo
        Dim MeasureInfo As MotorMeasureInfo
        Dim bHasBaseline As Boolean
        Dim lDetailId As Integer
        Dim eInstallType As InstallType

        eInstallType = LookupMeasureInstallType(iCurMeasureID)
        ' A new install has no existing motor, so both detail records come from the proposed
        ' detail and the baseline is the standard motor carrying the proposed motor's BHP and
        ' load.
        If eInstallType = InstallType.NEW_INSTALL Then
            LoadMotorInfo(DetailP, iDetailIDP)
            LoadMotorInfo(DetailE, iDetailIDP)
            With DetailP
                ' The standard motor's efficiency is swapped for the value GetEpactEff gives for
                ' its HP, enclosure, RPM and project year.
                .fEffcy = GetEpactEff(.fHPSize, .iEnclosure, .fRPM, iProjectYear, 0)
            End With
            StdResE.fBHP = CurResP.fBHP
            StdResE.fLoad = CurResP.fLoad
            bHasBaseline = True
            lDetailId = iDetailIDP
            CalMotorLoad3(DetailP, DetailE, bHasBaseline, lDetailId, StdResE, eInstallType, iCurMeasureID, -1)
            ' The detail id passed through lDetailId is copied back, so any id CalMotorLoad3 hands
            ' back becomes the proposed detail id.
            iDetailIDP = CShort(lDetailId)
            ' Comparing StdResE with itself yields StandardRes, whose proposed values become the
            ' standard kW and kWh labels.
            MotorEgySavings(StdResE, iQuantityP, CurOpP, StdResE, iQuantityP, CurOpP, StandardRes)
            MotorEgySavings(StdResE, iQuantityP, CurOpP, CurResP, iQuantityP, CurOpP, SavingsRes)

        ElseIf eInstallType = InstallType.RETROFIT_INCREASED_LOAD Then
            LoadMotorInfo(DetailP, iDetailIDE)
            LoadMotorInfo(DetailE, iDetailIDE)
            With DetailP
                .fEffcy = GetEpactEff(.fHPSize, .iEnclosure, .fRPM, iProjectYear, 0)
            End With
            StdResE.fBHP = CurResP.fBHP
            bHasBaseline = False
            lDetailId = iDetailIDP
            ' The build year goes in only for early retirement; otherwise -1 is passed.
            CalMotorLoad3(DetailP, DetailE, bHasBaseline, lDetailId, StdResE, eInstallType, iCurMeasureID, CShort(IIf(bHasEarlyRet, iYearBuilt, -1)))
            iDetailIDP = CShort(lDetailId)
            ' For increased load the existing motor is rerun at the proposed BHP, so both sides
            ' are compared at the same shaft load and the proposed quantity.
            CurResE.fBHP = CurResP.fBHP
            bHasBaseline = True
            lDetailId = iDetailIDE
            CalMotorLoad3(DetailE, DetailE, bHasBaseline, lDetailId, CurResE, eInstallType, iCurMeasureID, CShort(IIf(bHasEarlyRet, iYearBuilt, -1)))
            iDetailIDE = CShort(lDetailId)
            MotorEgySavings(StdResE, iQuantityP, CurOpP, StdResE, iQuantityP, CurOpP, StandardRes)
            MotorEgySavings(CurResE, iQuantityP, CurOpP, CurResP, iQuantityP, CurOpP, SavingsRes)

        Else
            ' Every other install type, plain retrofit included, sizes the standard motor from the
            ' measurement record and compares existing and proposed quantities and op hours.
            LoadMotorInfo(DetailP, iDetailIDE)
            LoadMotorInfo(DetailE, iDetailIDE)
            With DetailP
                .fEffcy = GetEpactEff(.fHPSize, .iEnclosure, .fRPM, iProjectYear, 0)
            End With
            LoadMotorMeasureInfo(MeasureInfo, iMeasurementID)
            bHasBaseline = False
            CalMotorLoad(DetailP, DetailE, MeasureInfo, bHasBaseline, StdResE, iCurMeasureID, CShort(IIf(bHasEarlyRet, iYearBuilt, -1)))
            MotorEgySavings(StdResE, iQuantityE, CurOpE, StdResE, iQuantityP, CurOpP, StandardRes)
            MotorEgySavings(CurResE, iQuantityE, CurOpE, CurResP, iQuantityP, CurOpP, SavingsRes)
        End If

        lblBaseKW.Text = VB6.Format(SavingsRes.dBaselineKW, "#,###,##0.0")
        lblBaseKWh.Text = VB6.Format(SavingsRes.dBaselineKWH, "#,###,##0")
        lblStdKW.Text = VB6.Format(StandardRes.dProposedKW, "#,###,##0.0")
        lblStdKWh.Text = VB6.Format(StandardRes.dProposedKWH, "#,###,##0")
        lblPropKW.Text = VB6.Format(SavingsRes.dProposedKW, "#,###,##0.0")
        lblPropKWh.Text = VB6.Format(SavingsRes.dProposedKWH, "#,###,##0")

        If iProjectYear >= 2004 Then
            Results.BaseResults = SavingsRes
            Results.StandardKW = StandardRes.dProposedKW
            Results.StandardKWH = StandardRes.dProposedKWH
            Results.StandardTherms = 0.0

            ' Retrofit example: baseline 100,000 kWh, standard 90,000, proposed 85,000 gives
            ' 10,000 saved with upstream and 15,000 without; negative differences clamp to 0.
            If eInstallType = InstallType.RETROFIT Then
                If Results.HasUpstream Then
                    Results.SavedKW = Math.Max(0.0, Results.BaselineKW - Results.StandardKW)
                    Results.SavedKWH = Math.Max(0.0, Results.BaselineKWH - Results.StandardKWH)
                Else
                    Results.SavedKW = Math.Max(0.0, Results.BaselineKW - Results.ProposedKW)
                    Results.SavedKWH = Math.Max(0.0, Results.BaselineKWH - Results.ProposedKWH)
                End If
                ' Savings drop to zero when the proposed motor uses more than the standard one or
                ' shows no usage at all.
                If Results.ProposedKWH > Results.StandardKWH Or Results.ProposedKWH <= 0.0 Then
                    Results.SavedKW = 0.0
                    Results.SavedKWH = 0.0
                End If
            Else
                ' Non-retrofit measures with upstream credit claim no savings here; otherwise
                ' savings are baseline minus proposed, floored at zero.
                If Results.HasUpstream Then
                    Results.SavedKW = 0.0
                    Results.SavedKWH = 0.0
                Else
                    Results.SavedKW = Math.Max(0.0, Results.BaselineKW - Results.ProposedKW)
                    Results.SavedKWH = Math.Max(0.0, Results.BaselineKWH - Results.ProposedKWH)
                End If
            End If

            ' For example, 15,000 kWh at 0.08 per kWh gives an incentive of $1,200.00.
            Results.Incentive = fIncentRate * Results.SavedKWH

            ' Before 2005, early retirement adds the remaining life minus the first year; with 5
            ' years and a $1,200.00 incentive the bonus is $4,800.00 and the total is $6,000.00.
            If bHasEarlyRet And iProjectYear < 2005 Then
                Results.EarlyRetirementKWH = Results.SavedKWH * (Results.RemainingLife - 1)
                Results.EarlyRetirementTherms = 0.0
                Results.EarlyRetirementBonus = Results.Incentive * (Results.RemainingLife - 1)
            Else
                Results.EarlyRetirementKWH = 0.0
                Results.EarlyRetirementTherms = 0.0
                Results.EarlyRetirementBonus = 0.0
            End If

            lblSaveKW.Text = VB6.Format(Results.SavedKW, "#,###,##0.0")
            lblSaveKWh.Text = VB6.Format(Results.SavedKWH, "#,###,##0")
            lblIncentive.Text = VB6.Format(Results.Incentive, "$#,###,##0.00")
            lblTotalSaveKWh.Text = Format(Results.SavedKWH + Results.EarlyRetirementKWH, "#,###,##0")
            lblTotalIncentive.Text = Format(Math.Max(Results.Incentive + Results.EarlyRetirementBonus, 0.0), "$#,###,##0.00")

        Else
            ' Before 2004 savings are shown only when positive, and the incentive uses the kWh
            ' difference, the same formula SaveData stores.
            If SavingsRes.dBaselineKW > SavingsRes.dProposedKW Then
                lblSaveKW.Text = VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "#,###,##0.0")
            Else
                lblSaveKW.Text = "0.0"
            End If
            If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
                lblSaveKWh.Text = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,###,##0")
                lblIncentive.Text = VB6.Format(fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH), "$#,###,##0.00")
            Else
                lblSaveKWh.Text = "0"
                lblIncentive.Text = "$0.00"
            End If
        End If

        CalcSavings = True
    End Function

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Home, Save and Back all save the current results first, so leaving the form keeps the
    ''' calculation.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Save also copies the working database through CopyFromWorkingDB.
        CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        Call cmdOK_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Finish saves only after CheckRequired passes; DoFormDisplay in step mode and the Next button
    ''' both come here as well.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        SavePosition(Me, False)

        ' Projects from 2001 go on to the peak form, with this form pushed and hidden; other years
        ' end the measure here.
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            EndMeasure(Me, iCurMeasureID)
        End If

    End Sub
End Class
