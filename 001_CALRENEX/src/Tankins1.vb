' Shows and edits the first sheet of a tank measure: the number of tank types, a two-header-row
' grid summarising each line item, and a combo box for choosing one line item and editing its
' description. Other forms enter through DoFormDisplay, which stores the project, sponsor, site
' and measure IDs, fills the labels and calls LoadData to fill MeasInfo and the grid. Combo index
' k, MeasInfo.Item(k) and grid row k+2 all refer to the same line item, and the handlers keep the
' three in step. Each navigation button saves MeasInfo with SaveData, except Back, then pushes
' this form on FormStack and shows the next form.
Option Strict Off
Option Explicit On

Imports ADODB
Imports AxMSFlexGridLib.AxMSFlexGrid
Imports Microsoft.VisualBasic.Compatibility
Imports TalmeZo.SPCNavBar


Partial Public Class Tankins1
   Inherits System.Windows.Forms.Form
   ''' <summary>
   ''' Single shared instance handed out by DefInstance.
   ''' </summary>
   Private Shared m_vb6FormDefInstance As Tankins1
   ''' <summary>
   ''' True only while DefInstance is running the constructor.
   ''' </summary>
   Private Shared m_InitializingDefInstance As Boolean
   ''' <summary>
   ''' Creates the form on first use, and again after the old instance was disposed, so callers
   ''' always get an undisposed form.
   ''' </summary>
   Public Shared Property DefInstance() As Tankins1
      Get
         If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
            m_InitializingDefInstance = True
            m_vb6FormDefInstance = New Tankins1()
            m_InitializingDefInstance = False
         End If
         DefInstance = m_vb6FormDefInstance
      End Get
      Set(ByVal value As Tankins1)
         m_vb6FormDefInstance = Value
      End Set
   End Property

   ''' <summary>
   ''' IDs stored by DoFormDisplay and reused by the SQL, save and navigation code.
   ''' </summary>
   Private iCurProjID As Short
   Private iCurSponID As Short
   Private iCurSiteID As Short
   Private iCurMeasureID As Short

   ''' <summary>
   ''' Created by the first LoadData and reused afterwards; it is loaded from and saved to the
   ''' database by measure ID.
   ''' </summary>
   Private MeasInfo As TankinsMeasureFuncs.TankinsMeasure

   ''' <summary>
   ''' Zero-based selected line item; -1 when the combo has no selection.
   ''' </summary>
   Private iCurTankinsItemIdx As Short

   Public Sub DoFormDisplay(ByVal iProjID As Short, ByVal iSponID As Short, ByVal iSiteID As Short, ByVal iMeasID As Short)
      Dim outname As String
      Dim rs As ADODB.Recordset
      Dim nSheets As Short

      ' Stays True until the form is filled, so the change handlers raised by the filling run with
      ' it set.
      GlobalVars.bModifiedInit = True

      iCurProjID = iProjID
      iCurSponID = iSponID
      iCurSiteID = iSiteID
      iCurMeasureID = iMeasID
      txtTankTypes.CausesValidation = True

      ' The header reads "Sheet 1 of N", where N comes from the measure type under the
      ' measured-savings method.
      nSheets = Utils.SheetsPerMeasure(DatabaseFuncs.LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
      outname = DatabaseFuncs.LookupMeasureTypeStr(iCurMeasureID)
      Utils.SetFormHeader(Me, outname & " - Measure List", "Sheet 1 of " & CStr(nSheets))

      ' If no row matches, the label keeps its earlier text.
      rs = GlobalVars.WorkingDatabase.Execute("SELECT Name FROM Site WHERE ID=" & iCurSiteID)
      If Not rs.EOF Then
         lblSiteName.Text = rs.Fields("Name").Value
      End If
      rs.Close()

      rs = GlobalVars.WorkingDatabase.Execute("SELECT Name FROM Measure WHERE ID=" & iCurMeasureID)
      If Not rs.EOF Then
         lblMeasureName.Text = rs.Fields("Name").Value
      End If
      rs.Close()

      ' LoadData selects combo index 0 when items exist, which sets this index again.
      iCurTankinsItemIdx = 0
      LoadData()

      GlobalVars.bModifiedInit = False

      ' The form is made visible first so that step-by-step entry works on a shown form.
      Me.Visible = True
      If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
            End If
      End If
   End Sub

   ''' <summary>
   ''' Rows 0 and 1 hold the headings, so the grid has NumTankTypes + 2 rows; for example, 3 tank
   ''' types give 5 rows, with the items in rows 2 to 4.
   ''' </summary>
   Private Sub LoadData()
      Dim i As Short

      If (MeasInfo Is Nothing) Then
         MeasInfo = New TankinsMeasureFuncs.TankinsMeasure
      End If
      MeasInfo.LoadFromDatabase(iCurMeasureID)
      txtTankTypes.Text = MeasInfo.NumTankTypes
      cmbLineItem.Items.Clear()
      gridSummary.Rows = MeasInfo.NumTankTypes + 2

      For i = 1 To MeasInfo.NumTankTypes
         ' Column 0 and the combo get the same 1-based numbers, so combo index k matches grid row
         ' k+2.
         gridSummary.TextMatrix(i + 1, 0) = i
         cmbLineItem.Items.Add(i)
      Next i

      For i = 1 To MeasInfo.NumTankTypes
         DisplayRow(i)
      Next i
      ' Setting the index raises cmbLineItem_SelectedIndexChanged, which fills the description and
      ' moves the grid row.
      If (cmbLineItem.Items.Count > 0) Then
         cmbLineItem.SelectedIndex = 0
         gridSummary.Col = 3
      End If
   End Sub

   ''' <summary>
   ''' Saves the measure, then each item's monthly power savings under its 1-based line number
   ''' (index i is saved as line i+1).
   ''' </summary>
   Private Sub SaveData()
      Dim i As Integer

      MeasInfo.SaveToDatabase(iCurMeasureID)
      For i = 0 To MeasInfo.NumTankTypes - 1
         MeasInfo.Item(i).SaveMonthlyPowerSavings(iCurMeasureID, i + 1)
      Next

   End Sub

   ''' <summary>
   ''' Public hook that rebuilds the form through LoadData and then repaints it.
   ''' </summary>
   Public Sub UpdateFormDisplay()
      LoadData()
      Me.Refresh()
   End Sub

   ''' <summary>
   ''' Non-numeric input and an unchanged count both return early. i is the old count minus the new
   ''' one; for 5 to 3, i = 2, the user must confirm, and rows with LineItem &gt; 3 for this measure
   ''' are deleted. A growing count deletes nothing.
   ''' </summary>
   Private Sub UpdateTankTypes()
      Dim i As Short
      Dim iNum As Short
      Dim sSql As String
      Dim rs As ADODB.Recordset

      If Not IsNumeric(Trim(txtTankTypes.Text)) Then
         Exit Sub
      End If
      iNum = Trim(txtTankTypes.Text)
      i = MeasInfo.NumTankTypes - iNum
      If (i = 0) Then
         Exit Sub
      End If

      If (i > 0) Then
         If MsgBox("The last " & i & " row(s) will be deleted. Continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
         End If
         sSql = "DELETE * FROM TankinsMeasure " & _
                  "WHERE ID = " & iCurMeasureID & _
                  " AND LineItem > " & iNum
         rs = GlobalVars.WorkingDatabase.Execute(sSql)
      End If
      GlobalVars.bModified = True

      cmbLineItem.Items.Clear()
      gridSummary.Rows = iNum + 2
      For i = 1 To iNum
         gridSummary.TextMatrix(i + 1, 0) = i
         cmbLineItem.Items.Add(i)
      Next i

      ' Set before DisplayRow runs, because DisplayRow ignores rows above NumTankTypes.
      MeasInfo.NumTankTypes = iNum
      For i = 1 To iNum
         DisplayRow(i)
      Next i

      If (cmbLineItem.Items.Count > 0) Then
         cmbLineItem.SelectedIndex = 0
         gridSummary.Col = 3
      End If
   End Sub

   ''' <summary>
   ''' Writes item iRow (1-based) to grid row iRow+1. Rows outside 1 to NumTankTypes are ignored,
   ''' and an item that is missing or has a blank description shows empty cells in columns 1 to 5.
   ''' </summary>
   Private Sub DisplayRow(ByRef iRow As Short)
      Dim tankins As TankinsMeasureFuncs.TankinsItem
      Dim i As Short

      If (iRow < 1 Or iRow > MeasInfo.NumTankTypes) Then
         Exit Sub
      End If

      If ((Not MeasInfo.Item(iRow - 1) Is Nothing) AndAlso (Trim(MeasInfo.Item(iRow - 1).Description) <> "")) Then
         tankins = MeasInfo.Item(iRow - 1)
         gridSummary.TextMatrix(iRow + 1, 1) = tankins.Description
         gridSummary.TextMatrix(iRow + 1, 2) = tankins.NumOfTanks
         gridSummary.TextMatrix(iRow + 1, 3) = tankins.TankWallHeight
         gridSummary.TextMatrix(iRow + 1, 4) = tankins.TankJcktHeight
         gridSummary.TextMatrix(iRow + 1, 5) = tankins.TankRoofDiameter
         tankins = Nothing
      Else
         For i = 1 To 5
            gridSummary.TextMatrix(iRow + 1, i) = ""
         Next i
      End If
   End Sub

   ''' <summary>
   ''' Resets the reentry guard each time the form becomes active.
   ''' </summary>
   Private Sub frmTankins1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
      Utils.PositionForm(Me, False)
      bGridClicked = False
   End Sub

   Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
      Utils.SavePosition(Me, False)
   End Sub

   ''' <summary>
   ''' Row 0 repeats "Dimensions" over columns 3 to 5, and row 1 repeats the first three headings.
   ''' The merge flags on row 0 and on columns 0 to 2 let matching neighbouring headings join into
   ''' one cell.
   ''' </summary>
   Private Sub frmTankins1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Utils2.SetFormColors(Me)

      gridSummary.ColWidth(0) = 800
      gridSummary.ColWidth(1) = 4000
      gridSummary.ColWidth(2) = 800
      gridSummary.ColWidth(3) = 1000
      gridSummary.ColWidth(4) = 1000
      gridSummary.ColWidth(5) = 1100

      gridSummary.MergeRow(0) = True
      gridSummary.MergeCol(0) = True
      gridSummary.MergeCol(1) = True
      gridSummary.MergeCol(2) = True

      gridSummary.TextMatrix(0, 0) = "Line Item"
      gridSummary.TextMatrix(0, 1) = "Description"
      gridSummary.TextMatrix(0, 2) = "Tank Qty."
      gridSummary.TextMatrix(0, 3) = "Dimensions"
      gridSummary.TextMatrix(0, 4) = "Dimensions"
      gridSummary.TextMatrix(0, 5) = "Dimensions"
      gridSummary.TextMatrix(1, 0) = "Line Item"
      gridSummary.TextMatrix(1, 1) = "Description"
      gridSummary.TextMatrix(1, 2) = "Tank Qty."
      gridSummary.TextMatrix(1, 3) = "Height (ft)"
      gridSummary.TextMatrix(1, 4) = "Jacket (ft)"
      gridSummary.TextMatrix(1, 5) = "Diameter (ft)"

      Utils.PositionForm(Me, False)
      bGridClicked = False
      FormStack.SetToolTips(Me)
   End Sub

   ''' <summary>
   ''' Index -1 skips the description. Row k+2 is selected and scrolled to the top when it is not
   ''' visible.
   ''' </summary>
   Private Sub cmbLineItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
      GlobalVars.bModifiedInit = True

      iCurTankinsItemIdx = CShort(cmbLineItem.SelectedIndex)
      ' Back and Next move between pages, so they stay available for every line item.
      SpcNavBar1.BackEnabled = True
      SpcNavBar1.NextEnabled = True
      If (iCurTankinsItemIdx >= 0) Then
         txtDescription.Text = MeasInfo.Item(iCurTankinsItemIdx).Description
      End If

      gridSummary.Row = cmbLineItem.SelectedIndex + 2
      If Not (gridSummary.RowIsVisible((cmbLineItem.SelectedIndex + 2))) Then
         gridSummary.TopRow = CShort(cmbLineItem.SelectedIndex + 2)
      End If

      GlobalVars.bModifiedInit = False
   End Sub

   ''' <summary>
   ''' Reentry guard: EnterCell changes the combo selection, which moves gridSummary.Row and raises
   ''' cell events again, and those nested calls return at once while this is True.
   ''' </summary>
   Private bGridClicked As Boolean

   ''' <summary>
   ''' Colours columns 1 to 5 of the entered row with the selection colours, then selects the
   ''' matching line item, so row r becomes combo index r-2.
   ''' </summary>
   Private Sub gridSummary_EnterCell(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridSummary.EnterCell
      Dim i As Short
      If (bGridClicked = True) Then
         Exit Sub
      End If
      bGridClicked = True
      gridSummary.Redraw = False
      For i = 1 To 5
         gridSummary.Col = i
         gridSummary.CellForeColor = gridSummary.ForeColorSel
         gridSummary.CellBackColor = gridSummary.BackColorSel
      Next
      gridSummary.Col = 1
      cmbLineItem.SelectedIndex = gridSummary.Row - 2
      gridSummary.Redraw = True
      bGridClicked = False
   End Sub

   ''' <summary>
   ''' Puts the normal colours back on the row being left.
   ''' </summary>
   Private Sub gridSummary_LeaveCell(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridSummary.LeaveCell
      Dim i As Short
      If (bGridClicked = True) Then
         Exit Sub
      End If
      bGridClicked = True
      gridSummary.Redraw = False
      For i = 1 To 5
         gridSummary.Col = i
         gridSummary.CellForeColor = gridSummary.ForeColor
         gridSummary.CellBackColor = gridSummary.BackColor
      Next
      gridSummary.Redraw = True
      bGridClicked = False
   End Sub

   Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
      ' When Utils.HandleQueryUnload returns False the message never reaches the base class, so
      ' the close is cancelled.
      If (m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060) Then 'Close via the X button.
            If Not Utils.HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)
   End Sub

   ''' <summary>
   ''' Saves, then hides this form and opens Tankins2 on the selected line item, passed 1-based as
   ''' index + 1. Pushing this form on FormStack lets navigation come back to it.
   ''' </summary>
   Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
      SaveData()
      Utils.SavePosition(Me, False)
      Tankins2.DefInstance.Show()
      FormStack.PushForm(Me)
      Me.Visible = False
      Tankins2.DefInstance.DoFormDisplay(iCurProjID, iCurSiteID, iCurMeasureID, CShort((iCurTankinsItemIdx + 1)), "", "")
   End Sub

   ''' <summary>
   ''' If Enter leaves focus in the box, the count is applied here; otherwise the Validated handler
   ''' applies it when focus leaves.
   ''' </summary>
   Private Sub txtTankTypes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTankTypes.KeyPress
      If (e.KeyChar = Chr(13)) Or (e.KeyChar = vbCrLf) Or (e.KeyChar = Chr(10)) Then
         txtTankTypes.SelectNextControl(sender, True, True, True, True)
         If txtTankTypes.Focused Then UpdateTankTypes()
      End If
   End Sub

   Private Sub txtTankTypes_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTankTypes.Validated
      UpdateTankTypes()
   End Sub

   ''' <summary>
   ''' Each edit writes the trimmed text to the selected item and to its grid cell in column 1, row
   ''' index + 2.
   ''' </summary>
   Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
      GlobalVars.bModified = True
      If iCurTankinsItemIdx >= 0 Then
         MeasInfo.Item(iCurTankinsItemIdx).Description = Trim(txtDescription.Text)
         gridSummary.TextMatrix(iCurTankinsItemIdx + 2, 1) = MeasInfo.Item(iCurTankinsItemIdx).Description
      End If
   End Sub

   ''' <summary>
   ''' Saves, then returns to the main page.
   ''' </summary>
   Private Sub cmdHome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
      SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

   Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
      Utils.HandleHelpButton(Me, "")
   End Sub

   ''' <summary>
   ''' Next and Finish both save and open Tankins4.
   ''' </summary>
   Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
      SaveData()
      Utils.SavePosition(Me, False)
      FormStack.PushForm(Me)
      Tankins4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
      Me.Visible = False
   End Sub

   Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
      SaveData()
      Utils.SavePosition(Me, False)
      FormStack.PushForm(Me)
      Tankins4.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
      Me.Visible = False
   End Sub

   ''' <summary>
   ''' Unsaved edits are not saved here, and FormStack.ExitMeasure can cancel the move. At the
   ''' preliminary and application levels, frmMeasureData1 is reopened for this measure.
   ''' </summary>
   Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
      If Not FormStack.ExitMeasure(Me) Then
         Exit Sub
      End If

      Utils.SavePosition(Me, False)
      FormStack.GotoPrevPage(Me)
      Select Case (GlobalVars.iSubmitLevel)
         Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
         Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
            frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
         Case GlobalVars.SubmittalLevel.SUBMIT_APP
            frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
         Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
      End Select
   End Sub

End Class
