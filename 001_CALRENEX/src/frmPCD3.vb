Option Strict Off
Option Explicit On
Imports TalmeZo.SPCUtils
Imports TalmeZo.SPCNavBar


Friend Class frmPCD3
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmPCD3
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short

	Private fElecIncentRate As Double
	Private fGasIncentRate As Double

	Private SavingsRes As CalcResults.CALC_RESULTS
	'member variable for holding the current measure
	Private m_PCDMeasure As New PCDMeasure
Public m_PrevForm As System.Windows.Forms.Form
    Private fElectricRate As Double
    Private bSimplePayback As Boolean

    Private mLife As Integer 'useful life of the measure
    Private mSalValE As Double 'annual benefit of a kwh
    Private mSalValP As Double 'annual benefit of a therm
    Private pCustomerType As Boolean 'True for Public and False for Private
    Private pUtilityRate As Double
    Private pDiscRate As Double

    Public Sub New()
        MyBase.New()
        ' Only an instance built by DefInstance, or the first instance of the start-up form type,
        ' becomes the default. Other instances stay independent.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint can be Nothing, so any failure here just leaves no default instance.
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

    Public Shared Property DefInstance() As frmPCD3
        Get
            ' A disposed default instance is replaced rather than returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPCD3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPCD3)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    '-- used to open forms in the proper state
    Public Property PCDMeas() As PCDMeasure
        Get
            PCDMeas = m_PCDMeasure
        End Get
        Set(ByVal Value As PCDMeasure)
            m_PCDMeasure = Value
        End Set
    End Property

	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		SaveData()
		
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
		' m_PrevForm must be set by the caller, and is shown before this instance is disposed. A
		' later DefInstance call then builds a fresh form.
		m_PrevForm.Show()
		Me.Dispose()
		
	End Sub
	
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        'Help is not implemented yet.
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        SaveData()

        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

        ' Next goes through the same required-field check and EndMeasure as Finish.
        cmdOK_Click(eventSender, eventArgs)

    End Sub

    'Finish button
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        '
        'see if all aRequired data is filled in

        If Not CheckRequired(Me) Then
            ' Nothing is saved while required data is missing.
            Exit Sub
        End If

        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.EndMeasure(Me, iCurMeasureID)


    End Sub
	
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        SaveData()

        'end measure... or just update??
        ' Results are saved first so the copy out of the working database includes them.
        CopyFromWorkingDB(Nothing)

    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        If GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC Then
            ' In calc state only Finish can leave the sheet forward.
            SpcNavBar1.NextEnabled = False
        End If
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        SetFormHeader(Me, "Pulse Cooling for Injection Molders", "Sheet 3 of 3")

        LoadData()

        'Hand Changes-Hide all labels not needed for version 2005
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        'update the savings and incentive
        If CalcSavings() Then
            SaveData()
        End If

        'Incentive default can be changed for the 2005 version because a table will be used to calculate incentive

        'set descriptions of incentive dependent on the measure
        fElecIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
        ' Shows two or three decimals, e.g. 0.05 shows "$0.05" and 0.125 shows "$0.125".
        lblIncentiveDesc.Text = "Incentive" & "  (@ " & Format(fElecIncentRate, "$###,###,##0.00#") & " kWh/yr)"

        ' Must run after fElecIncentRate is set. The CalcSavings/SaveData pair above runs while
        ' the rate still holds its previous value, which is zero on a new instance, so this pass
        ' is what stores and shows the incentive at the measure's rate.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        'refresh the measure/sponsor display
        Me.Visible = True
        Me.Refresh()


        'check whether to do automatic calc of this form
        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' In step mode the summary is shown and Finish is triggered at once. If required
            ' fields are missing, Finish stops and the form remains.
            MsgBox("Your total estimated savings and incentive are:" & vbCrLf & vbTab & lblSaveKW.Text & " kW" & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year" & vbCrLf & vbTab & lblIncentive.Text & vbCrLf & vbCrLf & "Press OK to continue.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "CALRENEX")

            'User has to press OK button
            cmdOK_Click(Me, New System.EventArgs()) 'get next page
        End If

    End Sub

    ''' <summary>
    ''' With bUnload False the form stays open, which is how DoFormDisplay uses it.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurMeasureID = iMeasID
        fElecIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
        LoadData()
        If CalcSavings() Then
            SaveData()
        End If
        If bUnload Then
            Me.Close()
        End If

    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        Utils.PositionForm(Me, False)

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)
        PositionForm(Me, False)
        FormStack.SetToolTips(Me)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Intercepts WM_SYSCOMMAND with SC_CLOSE (the title-bar close or system-menu Close). It is
        ' passed on only when HandleQueryUnload returns True; otherwise the message is dropped and
        ' the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And 65520) = SC_CLOSE Then
            If HandleQueryUnload(Me) Then
                MyBase.WndProc(m)
            End If
        Else
            MyBase.WndProc(m)
        End If

    End Sub

    Public Sub LoadData()
        m_PCDMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)

        'get setting for whether to calculate simple payback
        If iProjectYear >= 2005 Then
            ' A missing Project row reads as 0, which means no payback. Before 2005, fElectricRate
            ' is left at whatever it held before.
            bSimplePayback = DatabaseFuncs.LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
    End Sub

    ''' <summary>
    ''' The stored incentive is rate × (baseline − proposed) with the same zero floor used on screen.
    ''' When proposed kWh exceeds baseline, the stored value is zero, matching the label, which shows
    ''' $0.00.
    ''' </summary>
    Private Sub SaveData()

        'save results saved in calculating savings
        SaveMeasureResults(iCurMeasureID, SavingsRes, fElecIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))

    End Sub

    ''' <summary>
    ''' Returns False when no measure is assigned. Callers then skip SaveData, and the labels keep
    ''' their old text.
    ''' </summary>
    Private Function CalcSavings() As Boolean

        'calculate savings
        If Not m_PCDMeasure Is Nothing Then

            m_PCDMeasure.CalcSavings()
            SavingsRes = m_PCDMeasure.Results

            'update form showing savings

            lblBaseKW.Text = Format(SavingsRes.dBaselineKW, "#,###,##0.0")
            lblPropKW.Text = Format(SavingsRes.dProposedKW, "#,###,##0.0")
            Dim dSaveKW As Double
            ' Savings never go below zero on screen, e.g. baseline 12.0 kW and proposed 15.0 kW
            ' shows 0.0.
            If SavingsRes.dBaselineKW > SavingsRes.dProposedKW Then
                dSaveKW = SavingsRes.dBaselineKW - SavingsRes.dProposedKW
            Else
                dSaveKW = 0.0#
            End If
            lblSaveKW.Text = Format(dSaveKW, "#,###,##0.0")


            lblBaseKWh.Text = Format(SavingsRes.dBaselineKWH, "#,###,##0")
            lblPropKWh.Text = Format(SavingsRes.dProposedKWH, "#,###,##0")
            Dim dSaveKWh As Double
            If SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH Then
                dSaveKWh = SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH
            Else
                dSaveKWh = 0.0#
            End If
            lblSaveKWh.Text = Format(dSaveKWh, "#,###,##0")

            ' Rounded to whole hours for display only; SavingsRes keeps the full value.
            lblHours.Text = Format(SavingsRes.dBaselineHourMod, "0")

            'calculate incentive
            lblIncentive.Text = Format(fElecIncentRate * dSaveKWh, "$0.00")

            CalcSavings = True

        End If
    End Function

    Private Sub lblIncentive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIncentive.Click

    End Sub

    Private Sub lblBaseKW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBaseKW.Click

    End Sub

    Private Sub lblHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHours.Click

    End Sub

    Private Sub lblSaveKW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveKW.Click

    End Sub

    Private Sub lblPropKW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPropKW.Click

    End Sub

    Private Sub lblBaseTherms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBaseTherms.Click

    End Sub

    Private Sub lblSaveTherms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveTherms.Click

    End Sub

    Private Sub lblPropKWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPropKWh.Click

    End Sub

    Private Sub lblPropTherms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPropTherms.Click

    End Sub

    Private Sub lblSaveKWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveKWh.Click

    End Sub

    Private Sub lblBaseKWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBaseKWh.Click

    End Sub
End Class
