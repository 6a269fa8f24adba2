' Shows the results sheet of a high-efficiency motors measure. It reads the measure's E and P
' motor detail records from the working database, runs the motor energy-savings calculation, fills
' the baseline, proposed and saved kW/kWh labels and the incentive, and stores the results.
' DoFormDisplay calls RecalcSavings, which records the IDs and then runs LoadData, CalcSavings and
' SaveData in that order. That order matters because each step reads the module fields the
' previous one filled. The navigation handlers save the results and the window position before
' moving to another page.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCMMotors2
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	''' <summary>
	''' Shared default instance, which is created again on first use and whenever the previous one
	''' has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmCMMotors2
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCMMotors2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCMMotors2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCMMotors2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	' Declare module-level variables
	Dim iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID As Short
	''' <summary>
	''' Dollars per kWh/yr saved, multiplied by the kWh difference for both the displayed incentive
	''' and the saved incentive.
	''' </summary>
	Dim fIncentRate As Double
	Dim CurOpE, CurOpP As MotorOpHours
	Dim CurResE, CurResP As MotorResults
	''' <summary>
	''' Filled only by MotorEgySavings inside CalcSavings, so SaveData stores whatever the last
	''' calculation produced.
	''' </summary>
	Dim SavingsRes As CALC_RESULTS
	
	Dim strLocation, strFunction, strDesignation As String
	Dim iQuantityE, iQuantityP As Short
	Dim iDetailIDE, iDetailIDP, iMeasurementID As Short
	Dim iLoadTypeE, iLoadTypeP As Short
	Dim fElectricRate As Double
	''' <summary>
	''' Set from the project only for project years 2005 and later; earlier years force it to False.
	''' </summary>
	Dim bSimplePayback As Boolean
	Dim mLife As Integer
	Dim mSalValE, mSalValP As Double
	Dim pCustomerType As Boolean
	Dim pUtilityRate As Double
	Dim pDiscRate As Double
	
    ''' <summary>
    ''' Leaving by Back still saves the measure results and the window position first.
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
    ''' Next is routed through the Finish logic, so it gets the same required-field check and
    ''' branching.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(eventSender, eventArgs)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' If required fields fail the check, nothing is saved and the form stays where it is.
        If Not CheckRequired(Me) Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        ' Only 2001 projects continue to the peak sheet. This form is pushed and hidden, and the
        ' same IDs are passed on. All other years end the measure here.
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            EndMeasure(Me, iCurMeasureID)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Saves the results to the working database and then copies the working database out.
        CopyFromWorkingDB(Nothing)
    End Sub
	
	' This subroutine performs one-time initialization to display an empty form.
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		SpcNavBar1.NextEnabled = False
		
		' Get the current incentive rate for this particular measure
		fIncentRate = getMeasureIncentiveRate(iMeasID)
		' The rate is shown with two to three decimals, e.g. 0.025 gives "0.025" and 1234.5 gives
		' "1,234.50".
		lblIncentiveDesc.Text = "Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"
		
		' Passing False keeps the form open so the results can be shown.
		RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		
		Me.Visible = True
		Me.Refresh()
		' In step mode the totals are announced in a message box, and then the form proceeds
		' automatically as if Finish had been pressed.
		If (iEntryMode = DataEntryMode.MODE_STEP) Then
			Dim strMessage As String
			strMessage = "Your total estimated savings and incentive are:"
			strMessage = strMessage & vbCrLf & vbTab & lblSaveKW.Text & " kW"
			strMessage = strMessage & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
			strMessage = strMessage & vbCrLf & vbTab & lblIncentive.Text
			strMessage = strMessage & vbCrLf & vbCrLf & "Press OK to continue."
			MsgBox(strMessage, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "CALRENEX")
			cmdOK_Click(Me, New System.EventArgs())
		End If
    End Sub

    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Dim iSheets As Short
        iSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), CalcMethod.METHOD_MEASURED_SAVINGS)
        SetFormHeader(Me, "High Efficiency Motors", "Sheet 4 of " & CStr(iSheets))

        ' Get the current incentive rate for this particular measure
        fIncentRate = getMeasureIncentiveRate(iMeasID)

        LoadData()

        ' The payback, NPV and IRR labels are hidden on every recalculation and are not filled
        ' anywhere on this form.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        ' CalcSavings returns True on every path, so the results are always saved after a
        ' recalculation.
        If CalcSavings() Then
            SaveData()
        End If

        ' When bUnload is True, the measure is recalculated and saved and the form then closes
        ' without being shown.
        If bUnload = True Then
            Me.Close()
        End If
    End Sub
	
    Private Sub frmCMMotors2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmCMMotors2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Look for the close of the form.

        Const WM_SYSCOMMAND As Integer = 274
        Const SC_CLOSE As Integer = 61536

        ' The low four bits of wParam are masked off before comparing with SC_CLOSE. If
        ' HandleQueryUnload returns False, the message is dropped and the window stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso _
            (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If (Not HandleQueryUnload(Me)) Then Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub

    Public Sub LoadData()
        Dim TempRS As Recordset
		
        ' First, load ElectricRate from database
        If (iProjectYear >= 2005) Then
            ' The flag is True only when the project's IncludePaybackCalc value is above zero.
            bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(iCurProjID), 0, Nothing) > 0)
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

        ' If no MotorMeasure row matches, the quantity, detail and load-type fields keep their
        ' previous values, which are zero on a fresh instance.
        TempRS = WorkingDatabase.Execute("SELECT * FROM MotorMeasure WHERE ID=" & CStr(iCurMeasureID))
        If (Not TempRS.EOF) Then
            iQuantityE = CShort(TempRS.Fields("QuantityE").Value)
            iQuantityP = CShort(TempRS.Fields("Quantityp").Value)
            iDetailIDE = CShort(TempRS.Fields("DetailIDE").Value)
            iDetailIDP = CShort(TempRS.Fields("DetailIDP").Value)
            iMeasurementID = CShort(TempRS.Fields("MeasurementID").Value)
            iLoadTypeE = CShort(TempRS.Fields("LoadTypeE").Value)
            iLoadTypeP = CShort(TempRS.Fields("LoadTypeP").Value)
        End If
        TempRS.Close()
		
        ' The opening hours and result info for both the E and P details are loaded here, ready
        ' for MotorEgySavings in CalcSavings.
        LoadMotorOpHours(CurOpE, iDetailIDE)
        LoadMotorResultInfo(CurResE, iDetailIDE)
        LoadMotorOpHours(CurOpP, iDetailIDP)
        LoadMotorResultInfo(CurResP, iDetailIDP)
    End Sub
	
    Private Sub SaveData()
        ' The incentive saved here is the rate times the kWh difference, or zero when there is no
        ' saving, e.g. 0.02 × (12,000 − 10,000) = 40. It uses SavingsRes as last filled by CalcSavings.
        SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH))
    End Sub
	
	' Function to display all savings results on the form
    Private Function CalcSavings() As Boolean
        ' Combines the E and P results, quantities and hours into SavingsRes, giving the baseline
        ' and proposed kW, kWh and full-load hours.
        MotorEgySavings(CurResE, iQuantityE, CurOpE, CurResP, iQuantityP, CurOpP, SavingsRes)

        lblBaseKW.Text = VB6.Format(SavingsRes.dBaselineKW, "#,###,##0.0")
        lblBaseKWh.Text = VB6.Format(SavingsRes.dBaselineKWH, "#,###,##0")
        lblPropKW.Text = VB6.Format(SavingsRes.dProposedKW, "#,###,##0.0")
        lblPropKWh.Text = VB6.Format(SavingsRes.dProposedKWH, "#,###,##0")
        ' A negative saving is shown as zero, e.g. a baseline of 10.0 kW against a proposed 12.5
        ' kW displays "0.0".
        If (SavingsRes.dBaselineKW > SavingsRes.dProposedKW) Then
            lblSaveKW.Text = VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "#,###,##0.0")
        Else
            lblSaveKW.Text = "0.0"
        End If
        If (SavingsRes.dBaselineKWH > SavingsRes.dProposedKWH) Then
            lblSaveKWh.Text = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,###,##0")
            ' Example: a rate of 0.02 with 12,000 − 10,000 = 2,000 kWh saved displays "$40.00".
            lblIncentive.Text = VB6.Format(fIncentRate * (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH), "$#,###,##0.00")
        Else
            lblSaveKWh.Text = "0"
            lblIncentive.Text = "$0.00"
        End If
        ' The hours label shows the proposed full-load hours, not the baseline hours.
        lblHours.Text = VB6.Format(SavingsRes.dProposedHourFL, "#,###,##0")
		
		CalcSavings = True
    End Function

End Class
