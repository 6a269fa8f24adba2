' Implements a worksheet form that records a measure's peak demand reduction, equipment cost and a
' weekly on/off schedule, and shows the incentive at a fixed rate per kW. DoFormDisplay stores the
' current measure's identifiers, then LoadData reads the MeasureDemandReduction row and fills the
' controls. Edits to the reduction text box recompute the total through UpdateTotalIncentive.
' SaveData writes the row back, inserting it if missing, and each navigation button calls it
' before moving to another page. GlobalVars.bModifiedInit is raised during loading so that the
' control events fired by LoadData do not set the modified flag.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PeakIncentive
	Inherits System.Windows.Forms.Form
	
	'------------------------------------------------
	'--- Local Variables
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurMeasureID As Short
	''' <summary>
	''' Last computed incentive; fRate is the per-kW multiplier, assigned in LoadData before the
	''' reduction text box is filled.
	''' </summary>
	Dim fTotalPeakIncentive As Double
	Dim fRate As Double
	
#Region "Upgrade Support "
	''' <summary>
	''' Shared default instance; the flag below is true only while DefInstance builds a new form, so
	''' the constructor knows to register itself.
	''' </summary>
	Private Shared m_vb6FormDefInstance As PeakIncentive
	Private Shared m_InitializingDefInstance As Boolean
	
	Public Sub New()
		MyBase.New()
		' A new instance becomes the default only if none exists yet and either DefInstance is
		' creating it or this form's type declares the assembly entry point; any exception from
		' that reflection check is ignored.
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
	
	''' <summary>
	''' Returns the stored instance, creating a fresh one when none exists or the previous one was
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As PeakIncentive
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New PeakIncentive()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal value As PeakIncentive)
			m_vb6FormDefInstance = value
		End Set
	End Property
#End Region 
	
	''' <summary>
	''' Derives the project from the measure and the sponsor from the project, then shows the form
	''' with site -1.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iMeasID As Short)

        iCurProjID = DatabaseFuncs.MeasureID2ProjectID(iMeasID)
		
        iCurSponID = DatabaseFuncs.ProjectID2SponsorID(iCurProjID)
		
		iCurMeasureID = iMeasID
		
		Call DoFormDisplay(iCurProjID, iCurSponID, -1, iCurMeasureID)
		
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' Held true while the controls are filled so their TextChanged handlers leave bModified
		' unchanged.
		GlobalVars.bModifiedInit = True
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurMeasureID = iMeasID
		
		Dim sName As String
		
		sName = "DR Peak Incentive Worksheet"
		
        Utils.SetFormHeader(Me, sName, "Sheet 1 of 1")
		Call LoadData()
		
		GlobalVars.bModifiedInit = False
		
		Me.Visible = True
		
		Me.Refresh()
		
		Dim sMsg As String
		Dim iResp As Short
		
		' In step-by-step mode, an OK answer shows a summary of the loaded figures and then
		' finishes the measure as if the Finish button had been pressed.
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
			
            iResp = InputBoxFuncs.ProcessStepByStep(Me)

			If iResp = vbOK Then
				
				sMsg = "Your total estimated savings and incentive are:"
				sMsg = sMsg & vbCrLf & "Qualified Demand Reduction : " & txtQualRed.Text & " kW (@ " & lblSummerRate.Text & ")"
				sMsg = sMsg & vbCrLf & "Total Incentive : " & lblTotalIncentive.Text
				sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
				MsgBox(sMsg, vbInformation, "CALRENEX")
				
				Call cmdOK_Click(Me, New System.EventArgs())
			End If
		End If
		
	End Sub
	
	Private Sub LoadData()
		
		Dim rsTmp As Recordset
		Dim sSQL As String
		Dim i As Short
		Dim iEndUse As Short
		
        lblPeak.Text = "DR ON-PEAK PERIOD - Projects that reduce dispatchable demand on weekdays from 12:00 PM to 6:00 PM from May 1, 2006 through October 31, 2006 (Excluding Holidays) qualify for the Demand Response Incentive. " & vbCrLf & vbCrLf
		
        ' Must be set before txtQualRed is filled below, because that assignment fires
        ' TextChanged, which multiplies by fRate.
        fRate = 250
        iEndUse = Utils.GetEndUseID(iCurMeasureID)
		
        lblSummerRate.Text = "(@ " & VB6.Format(fRate, "$#,##0") & " / dispatchable kW)"
		
		sSQL = "SELECT * FROM MeasureDemandReduction WHERE ID =" & iCurMeasureID
		
		rsTmp = New ADODB.Recordset
		rsTmp.Open(sSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		
		' Without a matching row, the reduction is shown as 0 and the schedule combos keep their
		' current selections.
		If Not rsTmp.EOF Then
            txtQualRed.Text = VB6.Format(Utils.SafeCStr(rsTmp.Fields("PeakReduction")), "#,###.000")
            txtIncrementalCost.Text = VB6.Format(Utils.SafeCStr(rsTmp.Fields("DREquipmentCost")), "$#,###.00")
			' Rows 0 to 6 are the days of the week starting Monday; GetFieldName maps each row to
			' its On and Off column names.
			For i = 0 To 6
                Utils.SelMatchingItem(Me.cmbSummerOn(i), Trim(Utils.SafeCStr(rsTmp.Fields(GetFieldName(True, True, i)))))
                Utils.SelMatchingItem(Me.cmbSummerOff(i), Trim(Utils.SafeCStr(rsTmp.Fields(GetFieldName(True, False, i)))))
				
			Next i
		Else
			txtQualRed.Text = CStr(0)
		End If
		
		rsTmp.Close()
		rsTmp = Nothing
		
	End Sub
	
	Private Sub SaveData()
		
		Dim rsTmp As Recordset
		Dim sSQL As String
		Dim i As Short
		
		sSQL = "SELECT * FROM MeasureDemandReduction WHERE ID =" & iCurMeasureID
		
		rsTmp = New ADODB.Recordset
		rsTmp.Open(sSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		
		' When no row exists for the measure, a new one is inserted with this ID, so saving twice
		' updates rather than duplicates.
		If rsTmp.EOF Then
			rsTmp.AddNew()
			rsTmp.Fields("ID").Value = iCurMeasureID
		End If
		
        rsTmp.Fields("PeakReduction").Value = Utils.SafeCDbl(txtQualRed.Text)
        rsTmp.Fields("DREquipmentCost").Value = Utils.SafeCDbl(txtIncrementalCost.Text)
        rsTmp.Fields("Incentive").Value = Utils.SafeCDbl((lblTotalIncentive.Text))
		
		For i = 0 To 6
			' SaveData stores each combo's text followed by a space, and LoadData trims the stored
			' value before matching it to a combo item.
			rsTmp.Fields(GetFieldName(True, True, i)).Value = cmbSummerOn(i).Text & " "
			rsTmp.Fields(GetFieldName(True, False, i)).Value = cmbSummerOff(i).Text & " "
		Next 
		
		rsTmp.Update()
		
		rsTmp.Close()
		
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		
		Const WM_SYSCOMMAND As Integer = &H112
		Const SC_CLOSE As Integer = &HF060
		
		' The low four bits of a system command's wParam are masked off before comparing with
		' SC_CLOSE; when HandleQueryUnload returns False the message is dropped and the window
		' stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		
		MyBase.WndProc(m)
		
	End Sub
	
	Private Sub PeakIncentive_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
	End Sub
	Private Sub PeakIncentive_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
	End Sub
    ''' <summary>
    ''' Saves the sheet before going back, so the Back button does not discard edits.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		Call SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage((Me))
	End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton((Me), "")
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage((Me))
    End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' When CheckRequired fails, nothing is saved and the form stays on this page.
        If Not Utils.CheckRequired((Me)) Then
            Exit Sub
        End If

		Call SaveData()
        Utils.SavePosition(Me, False)
		
        FormStack.EndMeasure((Me), iCurMeasureID)
		
	End Sub
    ''' <summary>
    ''' Writes this form's row, then calls CopyFromWorkingDB with Nothing.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
    End Sub
	
	Private Sub UpdateTotalIncentive()
		
        ' The total is the reduction times fRate; for example, 12.5 kW at 250 gives 3125, shown as
        ' "$3,125.00".
        fTotalPeakIncentive = Utils.SafeCDbl(txtQualRed.Text) * fRate
		
		lblTotalIncentive.Text = VB6.Format(fTotalPeakIncentive, "$###,###,##0.00")
		
	End Sub
	
	Private Sub txtQualRed_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQualRed.Enter
        Utils.SetSelected(Me.txtQualRed)
	End Sub
	Private Sub txtQualRed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQualRed.Leave
        ' Reformats to three decimals on leaving the box, which fires TextChanged again and
        ' recomputes the total.
        txtQualRed.Text = VB6.Format(txtQualRed.Text, "#,###.000")
	End Sub
	Private Sub txtQualRed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQualRed.TextChanged
		
		' Only edits made after loading finishes mark the data as modified.
		If Not GlobalVars.bModifiedInit Then GlobalVars.bModified = True
		
		Call UpdateTotalIncentive()
		
	End Sub
	Private Sub txtQualRed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQualRed.KeyPress
        ' TBDoubleOnly receives the key code; when it comes back as zero, the keystroke is marked
        ' handled so the character is not entered.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call Utils.TBDoubleOnly((txtQualRed.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub
	
    Private Sub txtIncrementalCost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncrementalCost.Enter
        Utils.SetSelected(Me.txtIncrementalCost)
    End Sub
    Private Sub txtIncrementalCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncrementalCost.Leave
        txtIncrementalCost.Text = VB6.Format(txtIncrementalCost.Text, "$#,###.00")
    End Sub
	
	Private Sub txtIncrementalCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncrementalCost.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
		Call Utils.TBDoubleOnly((txtIncrementalCost.Text), KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
    End Sub
	
	''' <summary>
	''' Also recomputes the total, although the total depends only on the reduction box.
	''' </summary>
	Private Sub txtIncrementalCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncrementalCost.TextChanged
		If Not GlobalVars.bModifiedInit Then GlobalVars.bModified = True
		Call UpdateTotalIncentive()
	End Sub
	
	''' <summary>
	''' Builds a column name from the weekday of WDay plus one, counting Monday as day 1, with "On"
	''' or "Off" appended; in an English culture, index 0 with OnTime true gives a name ending
	''' "MondayOn". The Summer argument does not change the result.
	''' </summary>
	Private Function GetFieldName(ByRef Summer As Boolean, ByRef OnTime As Boolean, ByRef WDay As Short) As String
		
		Dim s As String
		
		GetFieldName = s & WeekdayName(WDay + 1, False, Microsoft.VisualBasic.FirstDayOfWeek.Monday) & IIf(OnTime, "On", "Off")
		
	End Function
	
	Private Sub PeakIncentive_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Utils2.SetFormColors((Me))
        FormStack.SetToolTips((Me))
	End Sub
	
	''' <summary>
	''' Copies the On and Off selections of the row above into row i; row 0 has nothing above it, so
	''' the copy is skipped for it.
	''' </summary>
	Private Sub CopyPreviousDay(ByVal i As Short)
		
		Dim j As Short
		
		j = i - 1
		
		If j >= 0 Then
			Me.cmbSummerOn(i).SelectedIndex = cmbSummerOn(j).SelectedIndex
			Me.cmbSummerOff(i).SelectedIndex = cmbSummerOff(j).SelectedIndex
		End If
		
	End Sub
	
    ''' <summary>
    ''' Buttons 1 to 6 each copy the row above into their own row, so Monday (row 0) has no copy
    ''' button.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CopyPreviousDay(1)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CopyPreviousDay(2)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CopyPreviousDay(3)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        CopyPreviousDay(4)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        CopyPreviousDay(5)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        CopyPreviousDay(6)
    End Sub

End Class
