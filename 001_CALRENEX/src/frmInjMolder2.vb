' Runs the injection molder measure's second sheet. It loads the measure detail, incentive rates
' and payback settings, runs the energy calculation, shows baseline, proposed and savings figures
' in labels, and stores the results. DoFormDisplay sets the incentive caption and calls
' RecalcSavings. RecalcSavings records the IDs that the navigation handlers later pass on, so it
' must run before any of them. Every way of leaving the form (Back, Home, Finish, Save) saves the
' results first.
Imports ADODB
Imports TalmeZo
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Friend Class frmInjMolder2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The current IDs are assigned only in RecalcSavings and are read by LoadData, SaveData and
    ''' the Finish handler.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    ''' <summary>
    ''' Incentive rate per kWh saved from getMeasureIncentiveRate, multiplied by the kWh savings to
    ''' give the incentive shown and stored.
    ''' </summary>
    Private fIncentRate As Double
    ''' <summary>
    ''' Demand incentive for the measure's end use, passed into the energy calculation; LoadData
    ''' resets it to zero each time.
    ''' </summary>
    Private PeakIncentive As Single
    ''' <summary>
    ''' tInjMolder is filled by LoadData and read by the calculation, which fills SavingsRes;
    ''' SaveData writes SavingsRes.
    ''' </summary>
    Dim tInjMolder As modCMInjMolder.tInjMolderInfo
    Dim SavingsRes As CalcResults.CALC_RESULTS
    Dim iInstType As GlobalVars.InstallType
    Private fCurRate As Double
    Private fCurAnnHrs As Double
    Private iCurQty As Short
    Private iCurType As Short

    Private fElectricRate As Double

    ''' <summary>
    ''' True only for project years 2005 and later whose Project row has a positive
    ''' IncludePaybackCalc; otherwise False.
    ''' </summary>
    Private bSimplePayback As Boolean

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' A new form becomes the shared default instance when DefInstance is creating it, or when
        ' this form type declares the assembly's entry point; any error in that check is
        ' swallowed.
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
    'The definst variable is being used to determine how to declare this form.
    Private Shared m_vb6FormDefInstance As frmInjMolder2
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmInjMolder2
        Get
            ' Recreates the form when none exists or the last one was disposed; the flag makes the
            ' constructor register the new form as the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmInjMolder2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmInjMolder2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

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

    ''' <summary>
    ''' Finish stops if required fields are missing. In project year 2001 it pushes this form on the
    ''' stack, hides it and passes the current IDs to the peak form; otherwise it ends the measure.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If (CheckRequired(Me)) = False Then
            Exit Sub
        End If
        SaveData()
        Utils.SavePosition(Me, False)
        If (GlobalVars.iProjectYear = 2001) Then
            Call frmPeak.DefInstance.Show()
            Call FormStack.PushForm(Me)

            Me.Visible = False
            Call frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            Call FormStack.EndMeasure(Me, iCurMeasureID)
        End If
    End Sub

    ''' <summary>
    ''' Next behaves exactly like Finish.
    ''' </summary>
    Private Sub SpcNavBar1_NextClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(sender, e)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()

        DatabaseFuncs.CopyFromWorkingDB(Nothing)

    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' In the calculation state the Next button is disabled.
        If (GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC) Then
            SpcNavBar1.NextEnabled = False
        End If

        fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
        ' The rate format keeps two to three decimals, so 0.08 shows as "0.08" and 0.125 as
        ' "0.125".
        lblIncentiveDesc.Text = "Total Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

        Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        Me.Visible = True
        Me.Refresh()

        ' In step mode the message reads the label text set by the calculation, then proceeds as
        ' if Finish were pressed, which still checks required fields.
        If (iEntryMode = GlobalVars.DataEntryMode.MODE_STEP) Then
            Dim sMsg As String

            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
            sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(sMsg, MsgBoxStyle.Information, "CALRENEX")

            Call cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    ' This routine does the entire recalculation of project savings and incentives.
    ' NOte: Not all the data is actually saved to disk until the user clicks OK, Exit or Cancel.
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' The install type decides how the baseline hours label is filled in CalcSavings.
        iInstType = LookupMeasureInstallType(iCurMeasureID)
        fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)

        Call SetFormHeader(Me, "High Efficiency Injection Molders", "Sheet 2 of 2")

        LoadData()
        ' Payback, NPV and IRR labels and captions are hidden on every recalculation.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        ' CalcSavings returns True on every path, so results are always saved here.
        If (CalcSavings() = True) Then
            SaveData()
        End If
        ' bUnload lets a caller recalculate and save without leaving the form open.
        If (bUnload) Then
            Me.Close()
        End If
    End Sub

    Private Sub frmInjMolder2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub frmInjMolder2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call Utils2.SetFormColors(Me)
        Call Utils.PositionForm(Me, False)
        Call FormStack.SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of a system command are masked off before comparing with SC_CLOSE; a
        ' close that HandleQueryUnload rejects is dropped, not passed to the base class.
        If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            If (HandleQueryUnload(Me) = False) Then
                Exit Sub
            End If
        End If

        ' Now just let the system do its job...
        MyBase.WndProc(m)
    End Sub

    Private Sub LoadData()
        modCMInjMolder.LoadInjectionMolderDetail(iCurMeasureID, tInjMolder)

        ' Reset so a value from an earlier measure does not carry over when no end use is found.
        Me.PeakIncentive = 0.0

        Dim iEndID As Short
        iEndID = GetEndUseID(iCurMeasureID)
        ' A negative end-use ID means there is none, and the demand incentive stays zero.
        If (iEndID >= 0) Then
            Me.PeakIncentive = IncentiveFuncs.getDemandIncentive(iEndID)
        End If

        If iProjectYear >= 2005 Then
            ' The lookup defaults to 0, so a missing value leaves payback off.
            bSimplePayback = DatabaseFuncs.LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0

            fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

    End Sub

    Private Sub SaveData()
        ' The stored incentive is the rate times the baseline minus proposed kWh, floored at
        ' zero, so a proposed load above the baseline stores $0.00 as the label shows.
        SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
    End Sub

    Private Function CalcSavings() As Boolean
        Dim dPeakIncentive As Double
        ' The peak incentive result is received into a local and not used further here.
        modCMInjMolder.InjectionEnergySavings(tInjMolder, fIncentRate, Me.PeakIncentive, dPeakIncentive, iInstType, SavingsRes)
        lblBaseKW.Text = VB6.Format(SavingsRes.dBaselineKW, "###,###,##0.0")
        lblBaseKWh.Text = VB6.Format(SavingsRes.dBaselineKWH, "###,###,##0")
        lblPropKW.Text = VB6.Format(SavingsRes.dProposedKW, "###,###,##0.0")
        lblPropKWh.Text = VB6.Format(SavingsRes.dProposedKWH, "###,###,##0")

        ' Savings labels are clamped at zero. For example, baseline 1500 kWh and proposed 1200 kWh
        ' at a rate of 0.08 give 300 kWh and "$24.00"; baseline 1200 and proposed 1500 give "0"
        ' and "$0.00".
        If (SavingsRes.dBaselineKW > SavingsRes.dProposedKW) Then
            lblSaveKW.Text = VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "###,###,##0.0")
        Else
            lblSaveKW.Text = "0.0"
        End If

        If (SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH) Then
            lblSaveKWh.Text = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "###,###,##0")
            lblIncentive.Text = VB6.Format((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, "$###,###,##0.00")
        Else
            lblSaveKWh.Text = "0"
            lblIncentive.Text = "$0.00"
        End If

        ' Both retrofit types show baseline hours and new installs show "N/A"; any other install
        ' type leaves the label unchanged.
        Select Case iInstType
            Case GlobalVars.InstallType.RETROFIT
                lblHours.Text = VB6.Format(SavingsRes.dBaselineHourMod, "0")
            Case GlobalVars.InstallType.RETROFIT_INCREASED_LOAD
                lblHours.Text = VB6.Format(SavingsRes.dBaselineHourMod, "0")
            Case GlobalVars.InstallType.NEW_INSTALL
                lblHours.Text = "N/A"
        End Select
        lblPropHours.Text = VB6.Format(SavingsRes.dProposedHourMod, "0")

        CalcSavings = True

    End Function

  End Class
