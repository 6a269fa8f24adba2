Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmYear1Report
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance handed out by DefInstance, so other code reaches this form the same
	''' way it reaches frmYear1Scope.DefInstance in the navigation handlers.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmYear1Report
	''' <summary>
	''' True only while the DefInstance getter is constructing a form, which tells the constructor
	''' that the new object must become the default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' Project whose report is shown. LoadData stops early when it is zero or negative, and
	''' SaveData uses it as the Year1Report row ID.
	''' </summary>
	Public iProjID As Short
   ''' <summary>
   ''' Set by every handler that leaves the form. getTotalInvoice checks it once per measure, so a
   ''' calculation that is pumping DoEvents stops when the user navigates away.
   ''' </summary>
   Private bCancelPressed As Boolean

	''' <summary>
	''' The new object becomes the default instance when none exists and it is either being built by
	''' DefInstance or is of the entry point's declaring type. The reflection lookup sits in an
	''' empty Try, so if it fails the default is simply left unset.
	''' </summary>
	Public Sub New()
		MyBase.New()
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
		InitializeComponent()
	End Sub

	''' <summary>
	''' Builds a fresh form whenever the stored one is missing or disposed, so the getter never
	''' returns a disposed form.
	''' </summary>
	Public Shared Property DefInstance() As frmYear1Report
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmYear1Report()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmYear1Report)
			m_vb6FormDefInstance = Value
		End Set
	End Property

   ''' <summary>
   ''' In step-by-step entry mode, a result of 1 from ProcessStepByStep finishes the form at once
   ''' through the Finish handler, which saves and returns to the scope form.
   ''' </summary>
   Public Sub DoFormDisplay()

      If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
         If ProcessStepByStep(Me) = 1 Then
            cmdOK_Click(Me, New System.EventArgs())
         End If
      End If

   End Sub

   ''' <summary>
   ''' Sums the Year1Measure Incentive of every measure linked to the project, then caps the sum at
   ''' getFullPreBonus when that bonus is nonzero. For example, incentives of 400 and 700 give 1100;
   ''' a bonus of 900 returns 900, while a bonus of 0 returns 1100.
   ''' </summary>
   Public Function getTotalInvoice(ByRef curProjID As Short) As Double

      Dim dCalcEquipmentCost As Double
      Dim dEquipmentCost As Double
      Dim getTotalInvoiceRet As Double
      Dim dTotalInvoice As Double

      Dim iMeasID As Integer
      Dim dFullPreBonus, dComprehensivePercent As Double
      Dim SQL As String
      Dim rs, rs2 As Recordset

      If curProjID = 0 Then Exit Function

      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

      dTotalInvoice = 0
      bCancelPressed = False

      SQL = "SELECT m.* FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & CStr(curProjID) & " ORDER BY ID"

      rs = GlobalVars.WorkingDatabase.Execute(SQL)
      Do While rs.EOF = False
         iMeasID = CInt(rs.Fields("ID").Value)
         dCalcEquipmentCost = 0
         ' A measure without a Year1Measure row adds nothing, because dCalcEquipmentCost was reset
         ' to 0 just above.
         rs2 = GlobalVars.WorkingDatabase.Execute("SELECT Incentive FROM Year1Measure WHERE ID = " & CStr(iMeasID))
         If rs2.EOF = False Then
            dCalcEquipmentCost = SafeCDbl(rs2.Fields("Incentive"))
         End If
         rs2.Close()

         dTotalInvoice = dTotalInvoice + dCalcEquipmentCost

         ' Tested after the measure's amount is added. Jumping to CancelCalc skips the cap and
         ' leaves the return value unassigned, so a cancelled run returns 0.
         If bCancelPressed Then GoTo CancelCalc

         ' DoEvents lets navigation clicks run in the middle of the loop, which is how
         ' bCancelPressed can become True. The wait cursor is set again because event handling may
         ' have changed it.
         System.Windows.Forms.Application.DoEvents()
         System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
         rs.MoveNext()
      Loop

      rs.Close()

      dFullPreBonus = IncentiveFuncs.getFullPreBonus(curProjID, True)
      If dTotalInvoice > dFullPreBonus And dFullPreBonus <> 0 Then
         dTotalInvoice = dFullPreBonus
      End If

      getTotalInvoiceRet = dTotalInvoice

      GoTo ExitFunction

' Reached only on cancel. The outer recordset is still open here, whereas the normal path closed
' it before applying the cap.
CancelCalc:
      rs.Close()

ExitFunction:

      rs = Nothing

      System.Windows.Forms.Cursor.Current = Cursors.Default

      Return getTotalInvoiceRet

   End Function
   ''' <summary>
   ''' Builds one grid row per project measure from the Measure row plus lookups in MeasureType and
   ''' Year1Measure, and a second read of Measure for ProposedKWh. It then appends a totals row and
   ''' fills the summary labels, using a layout that depends on the project year.
   ''' </summary>
   Public Sub LoadData()

      Dim SQL As String
      Dim rs, rs2, rs3 As Recordset
      Dim tmpStr As String
      Dim iDataRow As Short
      Dim iMeasID As Short
      Dim dPreBonus, dTotalIncentive, dComprehensivePercent As Double
      Dim iMeasType As Short
      Dim dRate, dSavings As Double
      Dim dSavedKWh As Double
      Dim sSymbol As String
      Dim dTotalSavedKWh As Double
      Dim dTotalActual As Double
      Dim dMeasureIncentive As Double
      Dim dMeasureCost As Double
      Dim dEquipmentCost As Double
      Dim dKWhGrand As Integer
      Dim dThermGrand As Integer
      Dim dTotalAdjustment As Double
      Dim dTotalDemandIncentive As Double
      Dim dDemandIncentive As Double
      Dim dEnergyIncentive As Double
      Dim dActualDemand As Double
      Dim dActualEnergy As Double
      Dim dCapCostAdj As Double
      Dim dContingencyAdj As Double
      Dim dProposedKWh As Double

      dTotalIncentive = 0
      dKWhGrand = 0
      dThermGrand = 0
      dTotalAdjustment = 0

      grdCalc.Clear()
      grdCalc.Rows = 1
      ' In the format string, > right-aligns the measure-number column and < left-aligns the
      ' others.
      grdCalc.FormatString = ">Measure #|<Type|<Actual Savings|<Rate|<Incentive Earned|<Measure Cost"
      grdCalc.set_ColWidth(0, 900)
      grdCalc.set_ColWidth(1, 1500)
      grdCalc.set_ColWidth(2, 2500)
      grdCalc.set_ColWidth(3, 1200)
      grdCalc.set_ColWidth(4, 1500)
      grdCalc.set_ColWidth(5, 1300)

      ' Reset before the project check, so an invalid project shows $0.00, which SaveData treats
      ' as nothing to store.
      lblTotal.Text = "$0.00"

      If iProjID <= 0 Then Exit Sub

      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

      iDataRow = 0
      SQL = "SELECT m.* FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & CStr(iProjID) & " ORDER BY ID"

      rs = GlobalVars.WorkingDatabase.Execute(SQL)
      Do While rs.EOF = False
         iDataRow = iDataRow + 1
         grdCalc.Rows = iDataRow + 1
         grdCalc.set_TextMatrix(iDataRow, 0, CStr(iDataRow))
         iMeasID = CShort(SafeCInt(rs.Fields("ID")))
         dMeasureCost = SafeCDbl(rs.Fields("Cost"))

         rs2 = GlobalVars.WorkingDatabase.Execute("SELECT mt.Name FROM MeasureType mt, Measure m WHERE mt.ID = m.MeasureTypeID and m.ID =" & CStr(iMeasID))
         grdCalc.set_TextMatrix(iDataRow, 1, "" & Trim(CStr(rs2.Fields("Name").Value)))
         rs2.Close()

         rs2 = GlobalVars.WorkingDatabase.Execute("SELECT ActualKWh, SavedKWh, Incentive FROM Year1Measure WHERE ID = " & CStr(iMeasID))
         If rs2.EOF = False Then
            dActualEnergy = SafeCDbl(rs2.Fields("ActualKWh"))
            dSavedKWh = SafeCDbl(rs2.Fields("SavedKWh"))
            dMeasureIncentive = SafeCDbl(rs2.Fields("Incentive"))
         Else
            ' With no Year1Measure row, actual energy, savings and incentive all read as zero, so
            ' the row shows zero savings.
            dActualEnergy = 0
            dSavedKWh = 0
            dMeasureIncentive = 0
         End If
         rs2.Close()

         rs2 = GlobalVars.WorkingDatabase.Execute("SELECT ProposedKWh FROM Measure WHERE ID = " & CStr(iMeasID))
         If rs2.EOF = False Then
            dProposedKWh = SafeCDbl(rs2.Fields("ProposedKWh"))
         End If
         rs2.Close()

         dRate = getMeasureIncentiveRate(iMeasID)
         iMeasType = GetType_Renamed(iMeasID)

         ' Type 1 measures report the Measure row's SavedTherm in therms, and all other types
         ' report Year1Measure SavedKWh in KWh. When either proposed or actual energy is zero, the
         ' row shows zero and adds nothing to the grand totals. CInt rounds half to even, so
         ' 1234.5 adds 1234.
         If iMeasType = 1 Then
            If (dProposedKWh = 0) Or (dActualEnergy = 0) Then
               dSavings = 0
               grdCalc.set_TextMatrix(iDataRow, 2, "0.0 Therms")
            Else
               dSavings = SafeCDbl(rs.Fields("SavedTherm"))
               dThermGrand = dThermGrand + CInt(dSavings)
               grdCalc.set_TextMatrix(iDataRow, 2, VB6.Format(dSavings, "###,###,##0") & " Therms")
            End If

            grdCalc.set_TextMatrix(iDataRow, 3, VB6.Format(dRate, "$###,###,##0.00") & "/Therm")
         Else
            If (dProposedKWh = 0) Or (dActualEnergy = 0) Then
               dSavings = 0
               grdCalc.set_TextMatrix(iDataRow, 2, "0.0 KWh")
            Else
               dSavings = dSavedKWh
               dKWhGrand = dKWhGrand + CInt(dSavings)
               grdCalc.set_TextMatrix(iDataRow, 2, VB6.Format(dSavings, "###,###,##0") & " KWh")
            End If
            grdCalc.set_TextMatrix(iDataRow, 3, VB6.Format(dRate, "$###,###,##0.00") & "/KWh")
         End If

         dSavings = dSavings * dRate
         ' The Incentive Earned column and its total come from the stored Year1Measure Incentive,
         ' not from savings multiplied by the rate.
         dTotalIncentive = dTotalIncentive + dMeasureIncentive
         grdCalc.set_TextMatrix(iDataRow, 4, VB6.Format(dMeasureIncentive, "$###,###,##0.00"))

         dTotalActual = dTotalActual + dMeasureCost
         grdCalc.set_TextMatrix(iDataRow, 5, VB6.Format(dMeasureCost, "$###,###,##0.00"))

         System.Windows.Forms.Application.DoEvents()

         rs.MoveNext()
      Loop

      rs.Close()

      ' The totals row goes after the last measure row and fills only the label, savings,
      ' incentive and cost columns.
      grdCalc.Rows = grdCalc.Rows + 1
      iDataRow = iDataRow + 1
      grdCalc.set_TextMatrix(iDataRow, 0, "Totals")
      tmpStr = VB6.Format(dThermGrand, "###,###,##0") & " Therms, " & VB6.Format(dKWhGrand, "###,###,##0") & " KWh"
      grdCalc.set_TextMatrix(iDataRow, 2, tmpStr)

      tmpStr = VB6.Format(dTotalIncentive, "$###,###,##0.00")
      grdCalc.set_TextMatrix(iDataRow, 4, tmpStr)

      tmpStr = VB6.Format(dTotalActual, "$###,###,##0.00")
      grdCalc.set_TextMatrix(iDataRow, 5, tmpStr)

      ' For 2001, lblTotal shows the getY1FullPreBonus result, and the adjustment is that result
      ' minus the summed incentives: a bonus of 900 against 1100 in incentives gives -200. In
      ' other years, the total is the incentives minus all three adjustments, so 1100 - (50 + 30 +
      ' 20) gives 1000.
      dTotalSavedKWh = IncentiveFuncs.getY1FullPreBonus(iProjID, True)
      dComprehensivePercent = IncentiveFuncs.getComprehensiveAdjustment(iProjID)
      dCapCostAdj = getY1CapitalCostAdjustment(iProjID)
      dContingencyAdj = getY1ContingencyAdjustment(iProjID)

      lblIncentive.Text = VB6.Format(dTotalIncentive, "$###,###,##0.00")
      If GlobalVars.iProjectYear = 2001 Then
         lblTotal.Text = VB6.Format(dTotalSavedKWh, "$###,###,##0.00")
         lblIncentiveAdj.Text = VB6.Format(dTotalSavedKWh - dTotalIncentive, "$###,###,##0.00")
      Else
         lblIncentiveAdj.Text = VB6.Format(dComprehensivePercent, "$###,###,##0.00")
         lblCapitalCostAdj.Text = VB6.Format(dCapCostAdj, "$###,###,##0.00")
         lblContingencyAdj.Text = VB6.Format(dContingencyAdj, "$###,###,##0.00")
         lblTotal.Text = VB6.Format(dTotalIncentive - (dComprehensivePercent + dCapCostAdj + dContingencyAdj), "$###,###,##0.00")
         dEnergyIncentive = dActualEnergy
      End If

      System.Windows.Forms.Cursor.Current = Cursors.Default

      ' Marks the project as modified every time the report loads, even when nothing was edited.
      GlobalVars.bModified = True

   End Sub
	''' <summary>
	''' Writes the displayed total into the project's Year1Report row, adding the row if it is
	''' absent. The recordset is opened dynamic with pessimistic locking so that AddNew and Update
	''' can be used on it.
	''' </summary>
	Public Sub SaveData()

      Dim rs As Recordset

      rs = New Recordset
      rs.Open("SELECT * FROM Year1Report WHERE ID = " & CStr(iProjID), GlobalVars.WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
      If rs.EOF Then
         rs.AddNew()
         rs.Fields("ID").Value = iProjID
      End If

      ' A label of $0.00 or blank leaves TotalDue unchanged. A missing row is still inserted,
      ' holding only its ID. Otherwise the formatted currency text is converted back through
      ' SafeCDbl.
      If lblTotal.Text <> "$0.00" And lblTotal.Text <> "" Then
         rs.Fields("TotalDue").Value = SafeCDbl(lblTotal.Text)
      End If

      rs.Update()
      rs.Close()

      rs = Nothing

   End Sub

	''' <summary>
	''' Back behaves exactly like Finish: it saves, stores the position, goes to the previous page
	''' and tells frmYear1Scope which form returned.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

      bCancelPressed = True

      SaveData()
      SavePosition(Me, False)
      GotoPrevPage(Me)
		frmYear1Scope.DefInstance.ReturnFromForm("frmYear1Report")

	End Sub

   Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
      HandleHelpButton(Me, "")

   End Sub

   ''' <summary>
   ''' Home also saves, but it goes to the main page without notifying frmYear1Scope.
   ''' </summary>
   Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

      bCancelPressed = True

      SaveData()
      SavePosition(Me, False)
      GotoMainPage(Me)

   End Sub

   Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
      bCancelPressed = True

      SaveData()
      SavePosition(Me, False)
      GotoPrevPage(Me)
      frmYear1Scope.DefInstance.ReturnFromForm("frmYear1Report")

   End Sub

   ''' <summary>
   ''' Saves the report and then copies the working database through CopyFromWorkingDB, leaving this
   ''' form open.
   ''' </summary>
   Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

      SaveData()
      CopyFromWorkingDB(Nothing)

   End Sub

   ''' <summary>
   ''' Runs whenever the form regains focus, so colors and position are applied again each time.
   ''' </summary>
   Private Sub frmYear1Report_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

      SetFormColors(Me)
      PositionForm(Me, False)

   End Sub
   Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

      SavePosition(Me, False)

   End Sub
   Private Sub frmYear1Report_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

      ' Arranges the labels for the project year before LoadData fills them with values.
      RearrangeFields()

      ' Set form position (do not set control colors)
      PositionForm(Me, False)

      ' Set Form Header
      SetFormHeader(Me, "Incentive Calculation", "")

      LoadData()

      SetToolTips(Me)

   End Sub

   ''' <summary>
   ''' For 2001, hides the contingency and capital-cost rows and moves the incentive and adjustment
   ''' labels into their places. Other years show all rows. BeginInit and EndInit on ScaleLayout1
   ''' bracket the changes as a single layout update.
   ''' </summary>
   Private Sub RearrangeFields()

      CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
      If GlobalVars.iProjectYear = 2001 Then
         lblIncentiveCap.Top = lblContingencyAdjCap.Top
         lblIncentive.Top = lblContingencyAdj.Top
         lblContingencyAdjCap.Visible = False
         lblContingencyAdj.Visible = False

         lblIncentiveAdjCap.Text = "Energy Savings Incentive Adjustment"
         lblIncentiveAdjCap.Top = lblCapitalCostAdjCap.Top
         lblIncentiveAdj.Top = lblCapitalCostAdj.Top
         lblCapitalCostAdjCap.Visible = False
         lblCapitalCostAdj.Visible = False
      Else
         lblContingencyAdjCap.Visible = True
         lblContingencyAdj.Visible = True
         lblIncentiveAdjCap.Text = "Comprehensive Lighting Rule Adjustment"
         lblCapitalCostAdjCap.Visible = True
         lblCapitalCostAdj.Visible = True
      End If

      CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
   End Sub

   Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
      Const WM_SYSCOMMAND As Integer = &H112
      Const SC_CLOSE As Integer = &HF060
      ' The low four bits of WParam are masked off before comparing with SC_CLOSE, so both the
      ' close box and Alt+F4 are caught. When HandleQueryUnload returns False, the message is
      ' dropped and the form stays open.
      If m.Msg = WM_SYSCOMMAND AndAlso _
          (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
         If Not HandleQueryUnload(Me) Then Exit Sub
      End If
      MyBase.WndProc(m)
   End Sub

End Class
