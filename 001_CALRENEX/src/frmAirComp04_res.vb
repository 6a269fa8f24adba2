' Shows and stores the computed energy savings and incentive for one air compressor measure.
' DoFormDisplay is the entry point: it reads the incentive rate and the project's payback flag,
' then calls RecalcSavings. RecalcSavings caches the IDs, reloads the measure from the working
' database through LoadData, sets the sheet header and runs CalcSavings, which fills SavingsRes
' and the result labels before SaveData writes both back. Each navigation-bar handler except Help
' calls SaveData before leaving the page. In step mode the form shows a summary box and then acts
' as if Finish had been pressed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Class frmAirComp04_res
	Inherits System.Windows.Forms.Form
	
	'UPGRADE_NOTE: DefInst. New member added to support default instance of forms. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A2FE1B77-B5F3-47E4-A86F-9262FBAFCB15"'
	Private Shared m_vb6FormDefInstance As frmAirComp04_res
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form when none exists or the last one was disposed; m_InitializingDefInstance
	''' is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmAirComp04_res
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAirComp04_res()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property

    ''' <summary>
    ''' These IDs are cached by RecalcSavings and later used by SaveData and the navigation
    ''' handlers, so RecalcSavings must run before any button is used.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private fIncentRate As Double
    Private fElectricRate As Double 'Electric Cost $/kWh
    Private bSimplePayback As Boolean

    ''' <summary>
    ''' LoadData replaces this object on every recalculation, and CalcSavings checks it for Nothing
    ''' before use.
    ''' </summary>
    Private m_MeasureInfo As AirCompressorMeasure
    Private Property AirCompMeasure() As AirCompressorMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal Value As AirCompressorMeasure)
            m_MeasureInfo = Value
        End Set
    End Property

    Public m_PrevForm As System.Windows.Forms.Form
    Private bLoading As Boolean

    Private fmtr As New AirCompressorFormatter

    Private SavingsRes As CalcResults.CALC_RESULTS2
    Private iInstType As GlobalVars.InstallType

    Private mLife As Integer
    Private mSalValE, mSalValP As Double

    Dim pCustomerType As Boolean

    Private pUtilityRate As Double
    Private pDiscRate As Double

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub frmCMAirComp3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)
    End Sub
   
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Masking WParam with &HFFF0 clears its low four bits so the system Close command is
        ' matched; if HandleQueryUnload returns False the message is dropped and the form stays
        ' open.
        If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            If Not Utils.HandleQueryUnload(Me) Then Return
        End If
        MyBase.WndProc(m)
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' In calc state Next is disabled, and cmdNextPage_Click also does nothing in that state.
        If iAppState = ApplicationState.APP_CALC Then
            SpcNavBar1.NextEnabled = False
        End If
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        lblIncentiveDesc.Text = "Incentive  (@ $" & Format(fIncentRate, "0.00") & " kWh/yr)"
        bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iProjID, 0, Nothing) > 0
        ' Passing False for bUnload keeps the form open so it can be shown below.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim msg As String = "Your total estimated savings and incentive are:"
            msg &= vbCrLf & vbTab & lblSaveKW.Text & " kW"
            msg &= vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            msg &= vbCrLf & vbTab & lblIncentive.Text
            msg &= vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(msg, MsgBoxStyle.Information, "CALRENEX")
            ' Calls the Finish handler directly, which either moves on to the peak form or ends
            ' the measure.
            cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        Dim iSheetID As Short
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        ' The install type is read before the measure is loaded and is passed to the measure's own
        ' savings calculation.
        iInstType = LookupMeasureInstallType(iCurMeasureID)

        fIncentRate = getMeasureIncentiveRate(iMeasID)
        LoadData()

        ' A replacement takes precedence over install type: sheet 11 with a replacement, otherwise
        ' 6 for a new install, otherwise 8.
        If m_MeasureInfo.HasReplacement Then
            iSheetID = 11
        ElseIf iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            iSheetID = 6
        Else
            iSheetID = 8
        End If

        Utils.SetFormHeader(Me, "Air Compressor", "Sheet " & iSheetID)

        ' The payback, NPV and IRR labels are hidden on every recalculation.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        ' CalcSavings returns True on its only path, so results are saved on every recalculation.
        If CalcSavings() Then
            SaveData()
        End If

        If bUnload Then
            Me.Close()
        End If
    End Sub

    Private Sub LoadData()
        Dim NewData As New AirCompressorMeasure
        NewData.LoadFromDB(iCurMeasureID, WorkingDatabase)
        Me.AirCompMeasure = NewData
    End Sub

    Private Sub SaveData()
        ' Results are written before the measure data itself.
        SavingsRes.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
        AirCompMeasure.SaveToDB(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Function CalcSavings() As Boolean
        ' A fresh results object keeps values from an earlier run from carrying over; if no
        ' measure is loaded, the labels show the new object's defaults.
        SavingsRes = New CalcResults.CALC_RESULTS2

        If Not m_MeasureInfo Is Nothing Then
            Me.m_MeasureInfo.CalcSavings(iInstType)
            Me.SavingsRes.BaseResults = Me.m_MeasureInfo.Results
        End If
        'update the form
        lblBaseKW.Text = Format(SavingsRes.BaselineKW, "0.0")
        lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "0")
        lblPropKW.Text = Format(SavingsRes.ProposedKW, "0.0")
        lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "0")
        lblSaveKW.Text = Format(SavingsRes.SavedKW, "0.0")
        lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "0")
        lblHours.Text = Format(SavingsRes.ProposedHourMod, "0")
        ' Incentive is rate times saved kWh, e.g. 0.10 × 12000 kWh gives 1200, shown as
        ' "$1200.00".
        SavingsRes.Incentive = fIncentRate * SavingsRes.SavedKWH
        lblIncentive.Text = Format(SavingsRes.Incentive, "$0.00")
        Return True
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not Utils.CheckRequired(Me) Then Exit Sub

        SaveData()
        Utils.SavePosition(Me, False)

        ' For project year 2001 the peak form comes next; this form is pushed on the stack and
        ' hidden so it can be returned to.
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            FormStack.EndMeasure(Me, iCurMeasureID)
        End If
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If iAppState <> ApplicationState.APP_CALC Then
            If Not Utils.CheckRequired(Me) Then Exit Sub

            SaveData()
            Utils.SavePosition(Me, False)
            FormStack.EndMeasure(Me, iCurMeasureID)
        End If
    End Sub

    ''' <summary>
    ''' Going back also saves, with no required-field check.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles SpcNavBar1.SaveClicked
        ' After saving and copying the working database, the measure is reloaded so the form holds
        ' the stored copy.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub

End Class
