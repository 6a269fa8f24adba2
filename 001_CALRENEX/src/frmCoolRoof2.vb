Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCoolRoof2
	Inherits System.Windows.Forms.Form
	'---------------------------------------------------------------------------------------
	' File Name     : CommCCT_FRM_MEASURE_COOLROOF_ADJ_SHT_2_cool_roof_.frm
	' Description   : Adjust Energy Savings Form for Cool Roof, 3rd measre form
	' Created       : Oct 7, 1999
	'
	' Description:
	'
	' Revisions:
	' 10/13/99 Added call to FormStack.SetToolTips to set tooltips.
	'---------------------------------------------------------------------------------------

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCoolRoof2
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCoolRoof2
		Get
			' The default instance is rebuilt once the old one is disposed. The flag lets the
			' constructor register the new form as the default instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCoolRoof2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCoolRoof2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short

	Dim fKWHIncentRate As Double
    Dim fThermIncentRate As Double
	
	Dim tCoolRoofInfo As CoolRoofFuncs.CoolRoofInfo
	Dim SavingsRes As CalcResults.CALC_RESULTS
	
	Dim fIncentive As Double
    Dim fElectricRate As Double
    Dim bSimplePayback As Boolean

    Dim mLife As Integer ' measure life (from MeasureLife table) * 1 (eventually do utility multiplier )
    Dim mSalValE As Double
    Dim mSalValP As Double

    Dim pCustomerType As Boolean
    Dim pUtilityRate As Double ' This is NTG*(Avg Util Avoided Cost)
	
	' June 4 '09 Added discount rate field to the form
    Dim pDiscRate As Double
	
	Public PrevForm As System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' Desc: If data is good, go to the Main Page
		' 10/1/96
		
		' No cost page in AXP, just Cancel/OK (moved to Shell)
		
		If Not CheckRequired(Me) Then Exit Sub
			
		SaveData()
		
		Utils.SavePosition(Me, False)
		
		FormStack.EndMeasure(Me, iCurMeasureID)
	End Sub
	
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		
		' The working copy is copied out and then reloaded, so the form matches what was stored.
		DatabaseFuncs.CopyFromWorkingDB(Nothing)
		
		LoadData()
	End Sub
	
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        SaveData()

        Utils.SavePosition(Me, False)

        FormStack.GotoMainPage(Me)

    End Sub
	
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		' Next behaves the same as Finish, including the required-field check.
		cmdOK_Click(Me, New System.EventArgs())
	End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		
		Utils.SavePosition(Me, False)
		
		FormStack.GotoPrevPage(Me)
	End Sub

    Private Sub frmCoolRoof2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Save position, in case we're part of an AXP
        Utils.SavePosition(Me, False)
    End Sub
	
    Private Sub frmCoolRoof2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Utils2.SetFormColors(Me)
        Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)
	End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Windows sends WM_SYSCOMMAND with SC_CLOSE when the title-bar close is
        ' pressed. Returning without calling the base handler cancels the close when
        ' HandleQueryUnload returns False.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Utils.HandleQueryUnload(Me) = False Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' Display the form
		
		' Make sure the OK button correctly shows YES/NO
		' (after the Setup form, it needs to change to always YES)
		If iAppState = ApplicationState.APP_CALC Then
			SpcNavBar1.NextEnabled = False
		End If
		
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID)

        Me.Visible = True
		Me.Refresh()
		
		' 7/27/98, If we're in "Step" mode (i.e. in CCT2010...) then
		' just continue on to the next form.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim msg As String
            msg = "Your total estimated savings and incentive are:"
            msg = msg & vbCrLf & vbTab & lblIncentive.Text
            msg = msg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(msg, vbInformation, "CALRENEX")

			' In step mode the form finishes by itself once the message is dismissed, unless
			' CheckRequired stops it.
			cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub
	
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, Optional ByRef bUnload As Boolean = False)
		' 6/1/94
		' Do general setup, calc savings, display and optionally save
		
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        SetFormHeader(Me, "Cool Roof", "Sheet 2 of 2")

        LoadData()

        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False


        ' CalcSavings returns True on every path that completes, so each recalculation also writes
        ' the results.
        If CalcSavings() Then

            SaveData()
        End If

        GlobalVars.bModified = True ' flag the file as modified if we got here.
        If bUnload Then Me.Close()
    End Sub

    Private Sub LoadData()
        ' Load from database to modules.
        '
        CoolRoofFuncs.LoadCoolRoofDetail(iCurMeasureID, tCoolRoofInfo)

        ' Before 2005 fElectricRate is not reloaded and keeps whatever value it already held.
        If iProjectYear >= 2005 Then
            bSimplePayback = DatabaseFuncs.LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
    End Sub

    Private Sub SaveData()
        ' Save data to database

        DatabaseFuncs.SaveMeasureResults(iCurMeasureID, SavingsRes, fIncentive)

    End Sub
	
	Private Function CalcSavings() As Boolean
		' Do the savings calculations and display results.
		' 12/20/95
		
		Dim baseKWH, baseTherm, propKWH, propTherm, SaveKWH, SaveTherm As Double
        Dim fNetIncentive, fThermIncentive As Double
        Dim utilName As String

        ' This fills SavingsRes, which both the figures below and SaveData rely on. It must run
        ' before any save.
        CoolRoofFuncs.CoolRoofEnergySavings(tCoolRoofInfo, SavingsRes)

        utilName = DatabaseFuncs.Id2Name(DatabaseFuncs.ProjectID2UtilityID(iCurProjID), "Utility")
        ' Added for REBATE INCENTIVE
        fKWHIncentRate = getMeasureIncentiveRate(iCurMeasureID)
        fThermIncentRate = getMeasureTypeIncentiveRate(GlobalVars.MeasureType.TYPE_BOILER)
		
		baseKWH = SavingsRes.dBaselineKWH
		propKWH = SavingsRes.dProposedKWH
		' For BELRAVEL both therm figures are forced to zero, so therm savings and the therm incentive
		' are always zero for that utility.
		If iDefaultUtility <> Utility.BELRAVEL Then
			baseTherm = SavingsRes.dBaselineTherms
			propTherm = SavingsRes.dProposedTherms
		Else
			baseTherm = 0
			propTherm = 0
		End If
        ' Savings are clamped at zero, so a proposed use above baseline can never yield a negative
        ' incentive. For example, a baseline of 12,000 kWh against a proposed 12,500 kWh gives 0
        ' kWh saved.
        SaveKWH = IIf(baseKWH - propKWH > 0, baseKWH - propKWH, 0)
        SaveTherm = IIf(baseTherm - propTherm > 0, baseTherm - propTherm, 0)

        ' --- Calculate the Total Incentive based on fixed value
        fNetIncentive = SaveKWH * fKWHIncentRate
        fThermIncentive = SaveTherm * fThermIncentRate
	
        ' For example, 1,000 kWh saved at $0.05 gives $50, and 20 therms saved at $1.00 gives $20,
        ' for a total incentive of $70.
        fIncentive = fNetIncentive + fThermIncentive

        ' The "#,###,##0" format rounds energy figures to whole units for display only. Unrounded
        ' values are saved.
        lblBaseKWH.Text = VB6.Format(baseKWH, "#,###,##0")
        lblPropKWH.Text = VB6.Format(propKWH, "#,###,##0")
        lblSaveKWH.Text = VB6.Format(SaveKWH, "#,###,##0")
        lblBaseTherm.Text = VB6.Format(baseTherm, "#,###,##0")
        lblPropTherm.Text = VB6.Format(propTherm, "#,###,##0")
        lblSaveTherm.Text = VB6.Format(SaveTherm, "#,###,##0")

        ' The rates show at least two and at most three decimals.
        lblIncentiveDesc.Text = "Incentive (@ $" & VB6.Format(fKWHIncentRate, "#,##0.00#") & " KWh and @ $" & VB6.Format(fThermIncentRate, "#,##0.00#") & " Therm)"
        lblIncentiveKWH.Text = VB6.Format(fNetIncentive, "$#,###,##0.00")
        lblIncentiveTherm.Text = VB6.Format(fThermIncentive, "$#,###,##0.00")
        lblIncentive.Text = VB6.Format(fIncentive, "$#,###,##0.00")

        ' End added for rebate incentive
		CalcSavings = True
	End Function
End Class
