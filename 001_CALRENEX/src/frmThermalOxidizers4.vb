' Shows the results sheet for a thermal oxidizer measure: it loads the measure from the working
' database, runs its savings calculation, derives the saved kW, kWh and net therms and the
' incentive, writes them to labels, and stores the results. DoFormDisplay is the entry point and
' calls RecalcSavings, which runs LoadData, then CalcSavings, then SaveData in that order.
' CalcSavings needs the measure object and the rates that LoadData sets, and SaveData writes the
' SavingsRes that CalcSavings builds. Every navigation handler saves the results again before
' leaving the form. The measure type decides the sheet number and which group of labels is shown.
Option Strict Off
Option Explicit On
Friend Class frmThermalOxidizers4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the IDs passed to DoFormDisplay and RecalcSavings, and read later by LoadData,
    ''' SaveData and cmdOK_Click.
    ''' </summary>
    Private iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID As Short
    Dim fElecIncentRate As Double
    Dim fGasIncentRate As Double
    ''' <summary>
    ''' Assigned only in CalcSavings, so SaveData depends on CalcSavings having run first.
    ''' </summary>
    Private SavingsRes As CalcResults.CALC_RESULTS2
    Private m_ThermalOxMeasure As ThermalOxidizerMeasure
    Dim fElectricRate As Double
    ''' <summary>
    ''' Set by LoadData and read twice: in CalcSavings to decide whether to compute payback, and in
    ''' DoFormDisplay to decide whether to show the payback labels.
    ''' </summary>
    Dim bSimplePayback As Boolean

    Public Sub New()
        MyBase.New()
        ' The flag is True only while the DefInstance getter is constructing, so that instance
        ' registers itself as the default; otherwise only the entry point's own form type becomes
        ' the default. Any exception from the reflection lookup is swallowed so construction
        ' continues.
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
    Private Shared m_vb6FormDefInstance As frmThermalOxidizers4
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates the form lazily, and again after the previous default has been disposed.
    ''' </summary>
    Public Shared Property DefInstance() As frmThermalOxidizers4
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmThermalOxidizers4()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmThermalOxidizers4)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Next is disabled because this is the last sheet: the header reads "Sheet N of N".
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim iSheetNum As Short
        Dim strInfoMsg As String

        SpcNavBar1.NextEnabled = False

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        fElecIncentRate = getMeasureTypeIncentiveRate(34)
        fGasIncentRate = getMeasureIncentiveRate(iCurMeasureID)

        lblIncentiveDesc.Text = "Incentive  (@ " & Format(fGasIncentRate, "$###,###,##0.00#") & " Therms/yr)"
        lblIncentiveDesc2.Text = "(@ " & Format(fElecIncentRate, "$###,###,##0.00#") & " kWh/yr)"

        ' Passing False keeps the form open after the results are recomputed and saved.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

        ' Replacement measures use a five-sheet sequence and other types a three-sheet sequence,
        ' so the header shows "Sheet 5 of 5" or "Sheet 3 of 3".
        If m_ThermalOxMeasure.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT Then
            iSheetNum = 5
        Else
            iSheetNum = 3
        End If
        SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_THERMAL_OXIDIZER), "Sheet " & CStr(iSheetNum) & " of " & CStr(iSheetNum))

        If m_ThermalOxMeasure.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT Then
            grpElectrical.Visible = True
            grpFanIncrease.Visible = False
        Else
            grpElectrical.Visible = False
            grpFanIncrease.Visible = True
        End If

        ' The payback labels need both the project year condition and the project's own payback
        ' flag that LoadData read.
        If iProjectYear >= 2005 And bSimplePayback Then
            lblPaybackCalcDesc.Visible = True
            lblPaybackCalc.Visible = True
            lblPaybackCalcDesc.Text = "Simple Payback, estimated (@ $" & Format(fElectricRate, "0.00") & " kWh/yr)"
        Else
            lblPaybackCalcDesc.Visible = False
            lblPaybackCalc.Visible = False
        End If

        ' Shown and refreshed before the message box, so the filled-in labels are visible behind
        ' it.
        Me.Visible = True
        Me.Refresh()

        'auto-calculate measures
        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' In step mode only replacement measures finish automatically: the summary is built
            ' from the label text that CalcSavings just formatted, then the Finish handler runs as
            ' if it had been clicked. Other types wait for the user.
            If m_ThermalOxMeasure.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT Then
                strInfoMsg = "Your total estimated savings and incentive are:"
                strInfoMsg = strInfoMsg & vbCrLf & vbTab & lblSaveTherms.Text & " Therms"
                strInfoMsg = strInfoMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
                strInfoMsg = strInfoMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
                strInfoMsg = strInfoMsg & vbCrLf & vbTab & lblIncentiveTherms.Text & " Therms"
                strInfoMsg = strInfoMsg & vbCrLf & vbTab & lblIncentiveKWh.Text & " kWh"
                strInfoMsg = strInfoMsg & vbCrLf & vbCrLf & "Press OK to continue."

                MsgBox(strInfoMsg, MsgBoxStyle.Information, "CALRENEX")

                cmdOK_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Saving here also copies the working database out, which Home and Back do not do.
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

        ' If a required field is missing, nothing is saved and the form stays open.
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        Utils.SavePosition(Me, False)

        ' For this one project year a peak sheet follows: this form is pushed on the stack and
        ' hidden so Back can return to it. For any other year the measure ends here.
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
    ''' Can be called with bUnload True to recompute and persist the results without showing the
    ''' form, and then close it.
    ''' </summary>
    Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurMeasureID = iMeasID
        fElecIncentRate = getMeasureTypeIncentiveRate(34)
        fGasIncentRate = getMeasureIncentiveRate(iCurMeasureID)
        LoadData()
        ' CalcSavings returns False only when no measure object exists, and in that case SaveData
        ' is skipped.
        If CalcSavings() Then SaveData()

        If bUnload Then Me.Close()
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub


    ''' <summary>
    ''' Saving the position on deactivate pairs with PositionForm on activate, so the window reopens
    ''' where it was left.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)

    End Sub

    Sub LoadData()
        ' A new object is created on each load so that no values remain from an earlier measure.
        m_ThermalOxMeasure = New ThermalOxidizerMeasure()
        m_ThermalOxMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)

        'Look for pay-back calc columns (added with calc year 2005)
        If iProjectYear >= 2005 Then
            ' Any stored value above zero turns on the payback calculation.
            bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

    End Sub

    Private Sub SaveData()
        'save results
        SavingsRes.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
    End Sub
    Private Function CalcSavings() As Boolean
        Dim SimplePayback As Double

        SavingsRes = New CalcResults.CALC_RESULTS2()

        If Not m_ThermalOxMeasure Is Nothing Then
            m_ThermalOxMeasure.CalcSavings()
            SavingsRes.BaseResults = m_ThermalOxMeasure.Results


            '********************************************************************************
            'PART I: CALCULATE THE RESULTS
            '********************************************************************************

            'Display demand results
            lblBaseKW.Text = Format(SavingsRes.BaselineKW, "#,###,##0.0")
            lblPropKW.Text = Format(SavingsRes.ProposedKW, "#,###,##0.0")
            ' Increases are clamped to zero rather than stored as negative savings, e.g. baseline
            ' 50.0 kW and proposed 62.5 kW gives SavedKW 0.
            If (SavingsRes.BaselineKW > SavingsRes.ProposedKW) Then SavingsRes.SavedKW = SavingsRes.BaselineKW - SavingsRes.ProposedKW Else SavingsRes.SavedKW = 0
            lblSaveKW.Text = Format(SavingsRes.SavedKW, "#,###,##0.0")

            'Save usage results
            lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "#,###,##0")
            lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "#,###,##0")
            Dim fFanTherms As Double
            If (SavingsRes.BaselineKWH > SavingsRes.ProposedKWH) Then
                SavingsRes.SavedKWH = SavingsRes.BaselineKWH - SavingsRes.ProposedKWH
                fFanTherms = 0

            Else    'Estimate therms consumed by fan
                SavingsRes.SavedKWH = 0
                ' Only a heat exchanger addition that raises kWh is charged fan therms, at one
                ' therm per 10 extra kWh, e.g. proposed 12,000 kWh and baseline 10,000 kWh gives
                ' 200 therms.
                If m_ThermalOxMeasure.MeasureType = ThermalOxidizerMeasure.OxidizerMeasureTypes.HEAT_EXCHANGER_ADDITION Then
                    fFanTherms = (SavingsRes.ProposedKWH - SavingsRes.BaselineKWH) / 10  'from calc sheet
                Else
                    fFanTherms = 0
                End If
            End If
            lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "#,###,##0")

            lblFanTherms.Text = Format(fFanTherms, "#,###,##0")


            'Save usage results
            lblBaseTherms.Text = Format(SavingsRes.BaselineTherms, "#,###,##0")
            lblPropTherms.Text = Format(SavingsRes.ProposedTherms, "#,###,##0")
            Dim fTherms As Double
            If (SavingsRes.BaselineTherms > SavingsRes.ProposedTherms) Then fTherms = SavingsRes.BaselineTherms - SavingsRes.ProposedTherms Else fTherms = 0
            lblSaveTherms.Text = Format(fTherms, "#,###,##0")

            ' The fan therms are subtracted from the gross therm savings, e.g. 5,000 − 3,000 =
            ' 2,000 gross, minus 200 = 1,800 net. A fan penalty of 2,000 or more gives 0.
            If fTherms > fFanTherms Then SavingsRes.SavedTherms = fTherms - fFanTherms Else SavingsRes.SavedTherms = 0
            lblNetSaveTherms.Text = Format(SavingsRes.SavedTherms, "#,###,##0")

            '********************************************************************************
            'PART II: CALCULATE THE INCENTIVES AND ADD TO THE RESULTS
            '********************************************************************************

            lblIncentiveKWh.Text = Format(fElecIncentRate * SavingsRes.SavedKWH, "$#,##0.00")
            lblIncentiveTherms.Text = Format(fGasIncentRate * SavingsRes.SavedTherms, "$#,##0.00")

            ' The incentive sums both fuels, e.g. 0.08 × 10,000 kWh + 1.00 × 1,800 therms = 2,600.
            ' In the fan case SavedKWH is 0, so only the gas part counts.
            SavingsRes.Incentive = (fElecIncentRate * SavingsRes.SavedKWH) + (fGasIncentRate * SavingsRes.SavedTherms)

            'Only count electric incentive for pay-back calc
            If iProjectYear >= 2005 And bSimplePayback Then
                ' The full incentive reduces the cost, but only electric savings (SavedKWH ×
                ' fElectricRate) count as annual savings; therm savings do not.
                SimplePayback = CalculateSimplePayback(getMeasureCost(iCurMeasureID), SavingsRes.Incentive, SavingsRes.SavedKWH * fElectricRate, MeasureType.TYPE_THERMAL_OXIDIZER, CalcMethod.METHOD_MEASURED_SAVINGS)
                lblPaybackCalc.Text = Format(SimplePayback, "0.0 years")
            End If

            ' Marks the data as changed so other code can see that results were recomputed.
            bModified = True
        End If

        Return Not m_ThermalOxMeasure Is Nothing
    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' This catches the title-bar close. If HandleQueryUnload returns False the message is
        ' dropped and the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then 'handle event before form closes
            If Not Utils.HandleQueryUnload(Me) Then Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub

End Class
