''' <summary>
''' Shows the baseline, proposed and saved kW and kWh, the modified hours and the incentive for one
''' pumping-system measure. DoFormDisplay or RecalcSavings stores the current IDs, then LoadData
''' builds a PumpSystemMeasure from the working database. CalcSavings copies that measure's results
''' into a CALC_RESULTS2 and onto the labels, and SaveData writes both back. SaveData needs LoadData
''' and CalcSavings to have run first, so RecalcSavings must be called before any navigation. Every
''' navigation handler except Help saves before it leaves, and Next and Finish save only once
''' CheckRequired passes.
''' </summary>
Friend Class PumpSystem7
    Inherits System.Windows.Forms.Form
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private fIncentRate As Double
    Private fElectricRate As Double
    Private bSimplePayback As Boolean
    Private m_MeasureInfo As PumpSystemMeasure
    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double
    Private pCustomerType As Boolean 'is true if this is a “private customer”; false if it is a “public” customer
    Private pUtilityRate As Double
    Private pDiscRate As Double
    ''' <summary>
    ''' Replaced on every CalcSavings call; SaveData persists whatever this holds.
    ''' </summary>
    Private SavingsRes As CalcResults.CALC_RESULTS2
    Private iInstType As InstallType

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As PumpSystem7
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As PumpSystem7
        Get
            ' Builds a new form when none exists or the previous one was closed and disposed, so
            ' callers always get a usable instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem7()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As PumpSystem7)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Property PumpSysMeasure() As PumpSystemMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal value As PumpSystemMeasure)
            m_MeasureInfo = value
        End Set
    End Property

    Private Sub PumpSystem7_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call Utils.PositionForm((Me), False)
    End Sub

    Private Sub PumpSystem7_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call Utils.SavePosition((Me), False)
    End Sub

    Private Sub PumpSystem7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)

        'make sure form is in viewable area
        Call PositionForm((Me), False)

        Call SetToolTips((Me))
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Catches WM_SYSCOMMAND with SC_CLOSE, which comes from the title-bar close button or the
        ' system menu. The low four bits of WParam are masked off before comparing. The close goes
        ' ahead only when HandleQueryUnload returns True; otherwise the message is swallowed and
        ' the form stays open.
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
            If Not HandleQueryUnload(Me) Then
                'do nothing (let user continue working with the form)
            Else
                ' continue with unload
                MyBase.WndProc(m)
            End If
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        ' In calculation mode there is no further sheet, so Next is turned off.
        If (iAppState = ApplicationState.APP_CALC) Then
            SpcNavBar1.NextEnabled = False
        End If

        fIncentRate = getMeasureIncentiveRate(iMeasID)
        ' For example, a rate of 0.05 is shown as "Incentive  (@ $0.05 kWh/yr)".
        lblIncentiveDesc.Text = "Incentive  (@ $" & Format(fIncentRate, "0.00") & " kWh/yr)"
        ' True when the project's IncludePaybackCalc value is greater than zero.
        bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", ("ID=" & iProjID), 0, Nothing) > 0)

        ' Passing False for bUnload keeps the form open so it can be shown below.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)


        ' The payback, NPV and IRR labels and their captions are hidden on every display.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        'show the form
        Me.Visible = True
        Me.Refresh()
        ' In step mode the user sees a summary of the totals just calculated, and the form then
        ' behaves as if Finish were pressed. That still runs CheckRequired, and it saves and ends
        ' the measure.
        If (iEntryMode = DataEntryMode.MODE_STEP) Then
            Dim sMsg As String
            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
            sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(sMsg, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "CALRENEX")
            Call cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        '--------------------------------------------------
        ' reloads data and recalcs values for the given measure
        '--------------------------------------------------
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        ' The install type is stored here before the data loads.
        iInstType = LookupMeasureInstallType(iCurMeasureID)
        fIncentRate = getMeasureIncentiveRate(iMeasID)

        Call LoadData()

        Call Utils.SetFormHeader((Me), "Pumping System", "Sheet 9")

        ' CalcSavings always returns True, so every recalculation is saved at once.
        If (CalcSavings()) Then Call SaveData()

        ' Callers that only want the figures refreshed and stored can close the form right away.
        If (bUnload) Then Me.Close()
    End Sub

    Private Sub LoadData()

        ' A new object is built on each load, so any in-memory state not yet saved is thrown away.
        PumpSysMeasure = New PumpSystemMeasure
        PumpSysMeasure.LoadFromDB(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Sub SaveData()

        SavingsRes.SaveMeasureResults(iCurMeasureID, WorkingDatabase)

        PumpSysMeasure.SaveToDB(iCurMeasureID, WorkingDatabase)

    End Sub

    Private Function CalcSavings() As Boolean

        ' A new results record is used each time. If no measure is loaded, BaseResults is never
        ' set and the labels show the record's default values.
        SavingsRes = New CalcResults.CALC_RESULTS2
        ' put the values into the textboxes 
        If Not (m_MeasureInfo Is Nothing) Then
            m_MeasureInfo.CalcSavings()
            SavingsRes.BaseResults = m_MeasureInfo.Results
        End If


        lblBaseKW.Text = Format(SavingsRes.BaselineKW, "0.0")
        lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "#,##0")
        lblPropKW.Text = Format(SavingsRes.ProposedKW, "0.0")
        lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "#,##0")
        lblSaveKW.Text = Format(SavingsRes.SavedKW, "0.0")
        lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "#,##0")

        lblHours.Text = Format(SavingsRes.ProposedHourMod, "#,##0")

        ' The incentive is the rate times the saved kWh. For example, 0.10 × 12,000 kWh = 1,200,
        ' which displays as "$1,200.00".
        SavingsRes.Incentive = fIncentRate * SavingsRes.SavedKWH
        lblIncentive.Text = Format(SavingsRes.Incentive, "$#,##0.00")

        Return True
    End Function

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call Utils.HandleHelpButton(Me, "")
    End Sub


    Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call Utils.SavePosition((Me), False)
        Call GotoMainPage((Me))
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        ' After writing to the working database, the data is copied out and then reloaded so the
        ' form matches what was stored.
        Call CopyFromWorkingDB(Nothing)
        Call LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Going back also saves, so edits are kept even without Finish.
        Call SaveData()
        Call Utils.SavePosition((Me), False)
        Call GotoPrevPage((Me))
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Next is handled exactly like Finish.
        Call cmdOK_Click(sender, e)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

        ' When a required value is missing, nothing is saved and the form stays on screen.
        If (CheckRequired(Me) = False) Then
            'required value is missing
            Exit Sub
        End If

        Call SaveData()

        ' always return to main page from here
        Call Utils.SavePosition((Me), False)
        ' Hands the measure ID to EndMeasure after the data and the window position have been
        ' saved.
        Call EndMeasure((Me), iCurMeasureID)
    End Sub

End Class
