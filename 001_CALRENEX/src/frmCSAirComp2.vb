' Shows the second sheet of an air-compressor measure. It looks up baseline and proposed kW for
' the entered compressor type, control, pressure and motor size, then scales them by unit count
' and annual hours to display kW, kWh and incentive figures. DoFormDisplay is the entry point: it
' calls RecalcSavings, which stores the four IDs in fields, loads the inputs into ACData, runs
' CalcSavings to fill MeasureRes and the labels, and then saves. SaveData reads the incentive back
' from lblIncentive, so CalcSavings must run before it. Navigation handlers save before leaving,
' and Finish either opens frmPeak or ends the measure, depending on the project year.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Friend Class frmCSAirComp2
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCSAirComp2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates one shared instance and builds a new one whenever the old instance has been
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As frmCSAirComp2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is true only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCSAirComp2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCSAirComp2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
    'local variable(s) to hold property value(s)
    Private iCurProjID As Short 'local copy
    Private iCurSponID As Short 'local copy
    Private iCurSiteID As Short
    Private iCurMeasureID As Short 'local copy
	Private fIncentRate As Double 'local copy

    ''' <summary>
    ''' Filled by LoadData from the stored inputs for iCurMeasureID and read by CalcSavings.
    ''' </summary>
    Private ACData As modCSAirComp.AirCompCSInfo
    Private ACResults(2) As modCSAirComp.AirCompCSRes

    ''' <summary>
    ''' Filled by CalcSavings and written out by SaveData. If no table row matched, it keeps its
    ''' previous values.
    ''' </summary>
    Private MeasureRes As CalcResults.CALC_RESULTS

	
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

		' Results are saved before returning, so going Back does not lose the current calculation.
		SaveData()

        Utils.SavePosition(Me)
		FormStack.GotoPrevPage(Me)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me)
    End Sub


    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
        Utils.SavePosition(Me)
		FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

       
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' Finish does nothing until the required fields pass CheckRequired.
        If Not CheckRequired(Me) Then Exit Sub
        
        SaveData()
        Utils.SavePosition(Me)

		' For project year 2001, this form is pushed on the stack and hidden so frmPeak can return
		' to it, and the same IDs are passed on. Otherwise the measure is ended here.
		If iProjectYear = 2001 Then

            frmPeak.DefInstance.Show()
			FormStack.PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		Else
			EndMeasure(Me, iCurMeasureID)
		End If

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        SaveData()
        ' After saving, the working database is copied back and ACData is reloaded from it.
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub frmCSAirComp2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me)
    End Sub

    Private Sub frmCSAirComp2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors(Me)
        Utils.PositionForm(Me)
        SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' The low four bits of wParam are masked off before comparing with SC_CLOSE. Returning
        ' without calling the base handler cancels the close.
        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
            ' Detected Alt+F4, Windows Logo+F4, or  the X at the top right
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If

        MyBase.WndProc(m)
    End Sub

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        Dim sMsg As String

        ' The next-page handler is empty, so the only way forward is Finish.
        SpcNavBar1.NextEnabled = False    'turn off "next sheet -->"

        'get parameters which are changeable
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        ' The trailing "#" shows a third decimal only when it is nonzero. For example, 0.1 shows
        ' as "0.10" and 0.125 as "0.125".
        lblIncentiveDesc.Text = "Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

		RecalcSavings(iProjID, iSponID, iSiteID, iMeasID)

		Me.Visible = True
		Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            ' Put popup here to indicate show the user the results of this sheet if in step-thru mode
            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
            sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(sMsg, MsgBoxStyle.Information, "CALRENEX")
            ' In step mode, after the summary is dismissed, the form advances as if Finish were
            ' pressed, including the required-field check.
            cmdOK_Click(Me, New System.EventArgs())
        End If

	End Sub
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, Optional ByRef bUnload As Boolean = False)

		'hold onto info that defines the current measure/site/proj/sponsor
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID

        SetFormHeader(Me, "Air Compressor", "Sheet 2 of 3")

		'get parameters which are changeable
		fIncentRate = getMeasureIncentiveRate(iMeasID)

		LoadData()

		' CalcSavings returns True on every path, so results are saved on each recalculation.
		If CalcSavings Then
			SaveData()
		End If

		' Lets a caller recalculate and save without leaving the form open.
		If bUnload Then
			Me.Close()
		End If

	End Sub

	Private Sub LoadData()
		LoadAirCompCSData(iCurMeasureID, ACData)
	End Sub

	Private Sub SaveData()

        ' The incentive comes from the label text, so the label must already hold the current
        ' calculation.
        SaveMeasureResults(iCurMeasureID, MeasureRes, SafeCDbl(lblIncentive.Text))
	End Sub

    Private Function CalcSavings() As Boolean

		Dim rs As Recordset
		Dim sql As String
		Dim sAirCompType, sControl, sBaseline, sProposed As String
		Dim sClosestPressure As String

        fIncentRate = getMeasureIncentiveRate(iCurMeasureID)

		'get the name of the table to use
		sAirCompType = AirCompCSType2Table(ACData.iCompType)
		'get the correct field to reference for kw and kwh
		sControl = AirCompCSControl2FieldName(ACData.iCompControl)

		' Column names are built from the control's field name plus "_Base" or "_Prop".
		' Pressure-based types also add the closest tabulated pressure, so field "C" at pressure
		' "100" gives "C_Base_100" and "C_Prop_100".
		sBaseline = sControl & "_Base"
		sProposed = sControl & "_Prop"

		If bAirCompCSTypeUsesPressure(ACData.iCompType) Then
			sClosestPressure = AirCompCSGetClosestPressureTo(ACData.fOpPressure, ACData.iCompType, sAirCompType)

			sBaseline = sBaseline & "_" & sClosestPressure
			sProposed = sProposed & "_" & sClosestPressure
		End If

        ' The row is chosen by an exact match on MotorSize.
        sql = "SELECT * FROM " & sAirCompType & " WHERE MotorSize =" & ACData.fMotorHP

		rs = WorkingDatabase.Execute(sql)
		If Not rs.EOF Then
            MeasureRes.dBaselineHourFL = 0
			MeasureRes.dBaselineHourMod = AirCompCSHoursPerYear(ACData.iShifts)
            ' Per-unit kW is multiplied by the unit count, and kWh is kW times annual hours. For
            ' example, 10 kW, 2 units and 4000 hours give 20 kW and 80,000 kWh.
            MeasureRes.dBaselineKW = rs.Fields(sBaseline).Value * ACData.iNumUnits
			MeasureRes.dBaselineKWH = MeasureRes.dBaselineKW * MeasureRes.dBaselineHourMod
			MeasureRes.dBaselineTherms = 0

			MeasureRes.dProposedHourFL = 0
            ' Proposed hours equal baseline hours, so the kWh savings come only from the kW
            ' difference.
            MeasureRes.dProposedHourMod = MeasureRes.dBaselineHourMod
            MeasureRes.dProposedKW = rs.Fields(sProposed).Value * ACData.iNumUnits
			MeasureRes.dProposedKWH = MeasureRes.dProposedKW * MeasureRes.dProposedHourMod
			MeasureRes.dProposedTherms = 0

		End If

        

        lblBaseKW.Text = VB6.Format(MeasureRes.dBaselineKW, "###,###,##0.0")
        lblPropKW.Text = VB6.Format(MeasureRes.dProposedKW, "###,###,##0.0")
        lblSaveKW.Text = VB6.Format(MeasureRes.dBaselineKW - MeasureRes.dProposedKW, "###,###,##0.0")

        lblBaseKWh.Text = VB6.Format(MeasureRes.dBaselineKWH, "###,###,##0.0")
		lblPropKWh.Text = VB6.Format(MeasureRes.dProposedKWH, "###,###,##0.0")
		lblSaveKWh.Text = VB6.Format(MeasureRes.dBaselineKWH - MeasureRes.dProposedKWH, "###,###,##0.0")

		lblHours.Text = CStr(MeasureRes.dBaselineHourMod)

		' The incentive uses the savings label text, which is already rounded to one decimal. For
		' example, 12,345.67 kWh shows as "12,345.7", and at a rate of 0.1 gives "$1,234.57".
		lblIncentive.Text = VB6.Format(CDbl(lblSaveKWh.Text) * fIncentRate, "$###,###,##0.00")


        Return True
	End Function

End Class
