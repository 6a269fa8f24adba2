' Drives the first sheet of the steam-trap measure: a summary grid with one row per line item, a
' line-item picker, and a box for how many trap types the measure has. DoFormDisplay stores the
' project, sponsor, site and measure IDs, then LoadData fills MeasInfo from the database and
' redraws every row through DisplayRow. Edits go into MeasInfo and reach the database through
' SaveData, which every navigation, copy and delete path calls first. The grid and the line-item
' combo follow each other through paired event handlers, guarded by bGridClicked against re-entry.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class SteamTrap1
#Region "Upgrade Support "
  Private Shared m_vb6FormDefInstance As SteamTrap1
  Private Shared m_InitializingDefInstance As Boolean
  ''' <summary>
  ''' Lazily creates one shared form instance and builds a new one whenever the previous one has
  ''' been disposed, so callers can always use DefInstance.
  ''' </summary>
  Public Shared Property DefInstance() As SteamTrap1
    Get
      If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
        m_InitializingDefInstance = True
        m_vb6FormDefInstance = New SteamTrap1
        m_InitializingDefInstance = False
      End If
      DefInstance = m_vb6FormDefInstance
    End Get
    Set(ByVal Value As SteamTrap1)
      m_vb6FormDefInstance = Value
    End Set
  End Property
#End Region

  ''' <summary>
  ''' These IDs are cached by DoFormDisplay and passed on unchanged when moving to SteamTrap2 or
  ''' SteamTrap3.
  ''' </summary>
  Private iCurProjID As Short
  Private iCurSponID As Short
  Private iCurSiteID As Short
  Private iCurMeasureID As Short

  ''' <summary>
  ''' Created once on first LoadData and reloaded in place afterwards; item N-1 holds line item N,
  ''' which sits in grid row N.
  ''' </summary>
  Private MeasInfo As SteamTrapMeasure

  Private iCurItemIdx As Short 'currently selected line item index

  ''' <summary>
  ''' Re-entry guard: the EnterCell and LeaveCell handlers set it while they move the current
  ''' column, so cell events raised by those moves return at once.
  ''' </summary>
  Private bGridClicked As Boolean

  Public Sub DoFormDisplay(ByVal iProjID As Short, ByVal iSponID As Short, ByVal iSiteID As Short, ByVal iMeasID As Short)
    Dim recData As ADODB.Recordset
    Dim iSheet As Short
    Dim sTitle As String
    Dim mt As GlobalVars.MeasureType
    Dim cm As GlobalVars.CalcMethod
    Dim iResult As Short

    ' Finish is turned off on this sheet, so leaving forward happens through Next or the details
    ' button.
    SpcNavBar1.FinishEnabled = False

    ' bModifiedInit stays True for all of the label and grid filling below and is cleared only
    ' after LoadData has finished.
    bModifiedInit = True
    iCurProjID = iProjID
    iCurSponID = iSponID
    iCurSiteID = iSiteID
    iCurMeasureID = iMeasID

    ' Needed so that leaving the count box raises Validated, which runs UpdateTankTypes.
    txtSteamTrapTypes.CausesValidation = True

    mt = LookupMeasureType(iCurMeasureID)

    cm = CalcMethod.METHOD_MEASURED_SAVINGS

    ' The sheet count comes from the measured-savings method and is used only for the "Sheet 1 of
    ' N" header.
    iSheet = SheetsPerMeasure(mt, cm) ' get total number of sheets that make up the current measure
    sTitle = LookupMeasureTypeStr(iCurMeasureID)

    Call SetFormHeader(Me, sTitle & " - Measure List", "Sheet 1 of " & CStr(iSheet))

    recData = WorkingDatabase.Execute("SELECT Name FROM Site WHERE ID=" & CStr(iCurSiteID))
    ' If the site or measure row is missing, the label keeps whatever text it already had.
    If Not recData.EOF Then
      lblSiteName.Text = recData.Fields("Name").Value
    End If
    recData.Close()

    recData = WorkingDatabase.Execute("SELECT Name FROM Measure WHERE ID=" & CStr(iCurMeasureID))
    If Not recData.EOF Then
      lblMeasureName.Text = recData.Fields("Name").Value
    End If
    recData.Close()

    iCurItemIdx = 0

    LoadData()

    bModifiedInit = False

    Me.Visible = True
    If iEntryMode = DataEntryMode.MODE_STEP Then
      iResult = ProcessStepByStep(Me)
      If iResult = 1 Then Exit Sub
      'movement handled within function
    End If
  End Sub

  Private Sub LoadData()
    Dim i As Short

    If MeasInfo Is Nothing Then MeasInfo = New SteamTrapMeasure
    MeasInfo.LoadFromDatabase(iCurMeasureID)

    txtSteamTrapTypes.Text = CStr(MeasInfo.NumSteamTrapTypes)

    cmbLineItem.Items.Clear()

    ' Row 0 is the header, so N items need N + FixedRows rows, and item i lands on row i.
    gridSummary.Rows = MeasInfo.NumSteamTrapTypes + gridSummary.FixedRows

    For i = 1 To MeasInfo.NumSteamTrapTypes
      gridSummary.set_TextMatrix(i, 0, CStr(i))
      cmbLineItem.Items.Add((CStr(i)))
    Next

    For i = 1 To MeasInfo.NumSteamTrapTypes
      Call DisplayRow(i)
    Next

    ' Choosing index 0 fires cmbLineItem_SelectedIndexChanged, which syncs the type combo and
    ' moves the grid to row 1.
    If cmbLineItem.Items.Count > 0 Then
      cmbLineItem.SelectedIndex = 0
      gridSummary.Col = 3
    End If
  End Sub

  Private Sub SaveData()
    MeasInfo.SaveToDatabase(iCurMeasureID)
  End Sub

  ''' <summary>
  ''' Resizes the measure when the count box changes. For example, going from 5 to 3 gives iDelta =
  ''' 2: the user confirms, and database rows with LineItem above 3 are deleted. Going from 5 to 7
  ''' gives iDelta = -2: nothing is deleted, and rows 6 and 7 are drawn blank.
  ''' </summary>
  Private Sub UpdateTankTypes()
    Dim i As Short
    Dim iNum As Short
    Dim iDelta As Short
    Dim msg As MsgBoxResult
    Dim sSQL As String
    Dim recData As ADODB.Recordset

    ' Input that is not numeric is thrown away by restoring the stored count, so nothing changes.
    If Not IsNumeric(Trim(txtSteamTrapTypes.Text)) Then
      txtSteamTrapTypes.Text = CStr(MeasInfo.NumSteamTrapTypes)
      Exit Sub
    End If
    iNum = CInt(Trim(txtSteamTrapTypes.Text))
    iDelta = MeasInfo.NumSteamTrapTypes - iNum

    If iDelta = 0 Then Exit Sub

    If iDelta > 0 Then
      'removed line items - must delete
      msg = MsgBox("The last " & CStr(iDelta) & " row(s) will be deleted. Continue?", MsgBoxStyle.YesNo)
      If msg = MsgBoxResult.No Then Exit Sub
      sSQL = "DELETE * FROM SteamTrapMeasure WHERE ID = " & CStr(iCurMeasureID) & " AND LineItem > " & CStr(iNum)
      recData = WorkingDatabase.Execute(sSQL)
    End If

    'added line items - clear rows
    bModified = True

    cmbLineItem.Items.Clear()

    gridSummary.Rows = iNum + 1

    For i = 1 To iNum
      gridSummary.set_TextMatrix(i, 0, CStr(i))
      cmbLineItem.Items.Add(CStr(i))
    Next

    ' The count must be updated before DisplayRow, which skips any row above NumSteamTrapTypes.
    MeasInfo.NumSteamTrapTypes = iNum

    For i = 1 To iNum
      Call DisplayRow(i)
    Next

    If cmbLineItem.Items.Count > 0 Then
      cmbLineItem.SelectedIndex = 0
      gridSummary.Col = 2
    End If
  End Sub

  ''' <summary>
  ''' Clears columns 1 to 15 first, so an item that is missing or has a blank type leaves an empty
  ''' row instead of stale values. Fields holding the EMPTY_INT or EMPTY_DBL sentinel stay blank.
  ''' </summary>
  Private Sub DisplayRow(ByRef iRow As Short)
    Dim i As Short
    Dim d As SteamTrapItem

    If (iRow < 1) Or (iRow > MeasInfo.NumSteamTrapTypes) Then Exit Sub

    For i = 1 To 15
      gridSummary.set_TextMatrix(iRow, i, "")
    Next

    If MeasInfo.Item(iRow - 1) Is Nothing Then Exit Sub
    If Trim(MeasInfo.Item(iRow - 1).SteamTrapType) = "" Then Exit Sub

    d = MeasInfo.Item(iRow - 1)

    gridSummary.set_TextMatrix(iRow, 1, d.SteamTrapType)
    gridSummary.set_TextMatrix(iRow, 2, d.Location)
    If d.NumOfTraps <> EMPTY_INT Then
      gridSummary.set_TextMatrix(iRow, 3, d.NumOfTraps)
    End If

    If d.SteamPressure <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 4, d.SteamPressure)
    End If
    If d.SteamTemperature <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 5, d.SteamTemperature)
    End If
    If d.MakeupWaterTemperature <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 6, d.MakeupWaterTemperature)
    End If
    If d.SteamSysAnnOps <> EMPTY_INT Then
      gridSummary.set_TextMatrix(iRow, 7, d.SteamSysAnnOps)
    End If
    If d.BoilerEfficiency <> EMPTY_DBL Then
      ' Efficiency is held as a fraction and shown as a percentage, so 0.8 is displayed as 80.
      gridSummary.set_TextMatrix(iRow, 8, d.BoilerEfficiency * 100)
    End If
    If d.TotalRetrofitCost <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 9, d.TotalRetrofitCost)
    End If
    If d.LineSize <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 10, d.LineSize)
    End If
    If d.OrificeSize <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 11, d.OrificeSize)
    End If

    ' A stored value of 0 shows as YES and any other value shows as NO. Unlike the other columns,
    ' this one is always filled.
    gridSummary.set_TextMatrix(iRow, 12, IIf(d.CondensateRecovered = 0, "YES", "NO"))

    If d.LeakageRate <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 13, d.LeakageRate)
    End If

    If d.SteamEnthalpy <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 14, d.SteamEnthalpy)
    End If
    If d.MakeupWaterEnthalpy <> EMPTY_DBL Then
      gridSummary.set_TextMatrix(iRow, 15, d.MakeupWaterEnthalpy)
    End If

    d = Nothing
  End Sub

  Public Sub UpdateFormDisplay()
    LoadData()
    Me.Refresh()
  End Sub

  ''' <summary>
  ''' Resets the guard on each activation so a flag left set cannot block later cell highlighting.
  ''' </summary>
  Private Sub SteamTrap1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    Call PositionForm(Me, False)
    bGridClicked = False
  End Sub

  Private Sub SteamTrap1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
    Call SavePosition(Me, False)
  End Sub

  Private Sub SteamTrap1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Call SetFormColors(Me)

    gridSummary.set_ColWidth(0, 400)
    gridSummary.set_ColWidth(1, 1500)
    gridSummary.set_ColWidth(2, 1500)
    gridSummary.set_ColWidth(3, 500)
    gridSummary.set_ColWidth(4, 1100)
    gridSummary.set_ColWidth(5, 900)
    gridSummary.set_ColWidth(6, 1200)
    gridSummary.set_ColWidth(7, 1100)
    gridSummary.set_ColWidth(8, 900)
    gridSummary.set_ColWidth(9, 1020)
    gridSummary.set_ColWidth(10, 1100)
    gridSummary.set_ColWidth(11, 1100)
    gridSummary.set_ColWidth(12, 900)
    gridSummary.set_ColWidth(13, 1100)
    gridSummary.set_ColWidth(14, 1200)
    gridSummary.set_ColWidth(15, 1300)

    ' The header row is twice the height of a data row so the long captions can wrap.
    gridSummary.set_RowHeight(0, gridSummary.get_RowHeight(1) * 2)

    gridSummary.set_TextMatrix(0, 0, "Line Item")
    gridSummary.set_TextMatrix(0, 1, "Steam Trap Type")
    gridSummary.set_TextMatrix(0, 2, "Location")
    gridSummary.set_TextMatrix(0, 3, "# of Traps")
    gridSummary.set_TextMatrix(0, 4, "Steam Press. (psia)")
    gridSummary.set_TextMatrix(0, 5, "Steam Temp. (ºF)")
    gridSummary.set_TextMatrix(0, 6, "Makeup Water Temp. (ºF)")
    gridSummary.set_TextMatrix(0, 7, "Steam Sys. Ann. Op. Hrs.")
    gridSummary.set_TextMatrix(0, 8, "Boiler Effcy. (%)")
    gridSummary.set_TextMatrix(0, 9, "Total Retrofit Cost ($)")
    gridSummary.set_TextMatrix(0, 10, "Trap Line Size (inches)")
    gridSummary.set_TextMatrix(0, 11, "Trap Orifice Size (inches)")
    gridSummary.set_TextMatrix(0, 12, "Cond. Recovery?")
    gridSummary.set_TextMatrix(0, 13, "Survey Leakage Rate")
    gridSummary.set_TextMatrix(0, 14, "Steam Enthalpy (btu/lb)")
    gridSummary.set_TextMatrix(0, 15, "Makup Water Enthalpy (btu/lb)")

    Call PositionForm(Me, False)
    bGridClicked = False

    SetToolTips(Me)
  End Sub

  ''' <summary>
  ''' Maps the combo index to grid row index+1 and scrolls the grid only when that row is out of
  ''' view. Setting the type combo here fires steamTrapTypeComboBox_SelectedIndexChanged, which
  ''' writes the trimmed type back into the same item.
  ''' </summary>
  Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
    bModifiedInit = True

    iCurItemIdx = cmbLineItem.SelectedIndex

    ' Back and Next move between pages, so they stay available for every line item.
    SpcNavBar1.BackEnabled = True
    SpcNavBar1.NextEnabled = True

    If iCurItemIdx >= 0 Then
      steamTrapTypeComboBox.SelectedItem = MeasInfo.Item(iCurItemIdx).SteamTrapType
    End If

    gridSummary.Row = cmbLineItem.SelectedIndex + 1

    If gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) = False Then
      gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
    End If

    bModifiedInit = False
  End Sub

  ''' <summary>
  ''' Each selection in the type combo is written straight into the current item and its grid cell.
  ''' The value reaches the database only at the next SaveData.
  ''' </summary>
  Private Sub steamTrapTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles steamTrapTypeComboBox.SelectedIndexChanged
    If iCurItemIdx >= 0 Then
      MeasInfo.Item(iCurItemIdx).SteamTrapType = Trim(CStr(steamTrapTypeComboBox.SelectedItem))
      gridSummary.set_TextMatrix(iCurItemIdx + 1, 1, MeasInfo.Item(iCurItemIdx).SteamTrapType)
    End If
  End Sub

  ''' <summary>
  ''' Paints the whole current row in the selection colours by stepping Col across every column with
  ''' redraw off. It then selects the matching combo entry, which syncs the type combo.
  ''' </summary>
  Private Sub gridSummary_EnterCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSummary.EnterCell
    Dim i As Short

    If bGridClicked = True Then Exit Sub

    bGridClicked = True

    gridSummary.Redraw = False
    For i = 1 To gridSummary.Cols - 1
      gridSummary.Col = i
      gridSummary.CellForeColor = gridSummary.ForeColorSel
      gridSummary.CellBackColor = gridSummary.BackColorSel
    Next

    gridSummary.Col = 1
    cmbLineItem.SelectedIndex = gridSummary.Row - 1

    gridSummary.Redraw = True

    bGridClicked = False
  End Sub

  ''' <summary>
  ''' A row is deleted by blanking its trap type, then saving and reloading. DisplayRow shows a
  ''' blank-typed item as an empty row, and the copy command treats it as a free slot.
  ''' </summary>
  Private Sub gridSummary_KeyUpEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyUpEvent) Handles gridSummary.KeyUpEvent
    Dim KeyCode As Short = e.keyCode
    Dim Shift As Short = e.shift
    Dim i As Short
    Dim iRow As Short

    If KeyCode = System.Windows.Forms.Keys.Delete Then
      i = MsgBox("Are you sure you want to delete Line Item " & CStr(gridSummary.Row) & "?" & vbNewLine & vbNewLine & "This operation cannot be undone.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Item")
      If i = MsgBoxResult.Yes Then
        ' The error trap is armed only after confirmation. On failure the handler reloads from the
        ' database so the grid matches what is stored.
        On Error GoTo ErrHandler
        ' The row is captured first because LoadData resets the selection to the first item.
        iRow = gridSummary.Row
        With MeasInfo.Item(gridSummary.Row - 1)
          .SteamTrapType = ""
        End With
        Call SaveData()
        Call LoadData()
        cmbLineItem.SelectedIndex = iRow - 1
      End If
    End If

    Exit Sub

ErrHandler:
    MsgBox("Error deleting record - " & Err.Description & vbNewLine & vbNewLine & "Please try again.", 0, "CALRENEX")
    Call LoadData()
  End Sub

  ''' <summary>
  ''' Restores normal colours across the row being left, using the same guarded column walk as
  ''' EnterCell.
  ''' </summary>
  Private Sub gridSummary_LeaveCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSummary.LeaveCell
    Dim i As Short

    If bGridClicked = True Then Exit Sub

    bGridClicked = True

    gridSummary.Redraw = False
    For i = 1 To gridSummary.Cols - 1
      gridSummary.Col = i
      gridSummary.CellForeColor = gridSummary.ForeColor
      gridSummary.CellBackColor = gridSummary.BackColor
    Next
    gridSummary.Redraw = True

    bGridClicked = False
  End Sub

  Private Sub cmdSteamTrapDetailsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSteamTrapDetailsButton.Click
    SaveData()
    SavePosition(Me, False)
    SteamTrap2.DefInstance.Show()
    PushForm(Me)
    Me.Visible = False
    ' The details sheet receives a 1-based line-item number, hence iCurItemIdx + 1.
    SteamTrap2.DefInstance.DoFormDisplay(iCurProjID, iCurSiteID, iCurMeasureID, CShort(iCurItemIdx + 1))
  End Sub

  ''' <summary>
  ''' Copies the selected item into the first later item with a blank type. For example, copying
  ''' index 1 when index 2 is blank writes into index 2. Blank slots before the source are not
  ''' searched.
  ''' </summary>
  Private Sub cmdCopyLineItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyLineItem.Click
    Dim iIdx As Integer = cmbLineItem.SelectedIndex
    Dim cpyFrom As SteamTrapItem
    Dim cpyTo As SteamTrapItem
    Dim idx As Integer
    Dim iDest As Integer = -1

    If iIdx < 0 Then
      MsgBox("You must first select a Line Item to copy.")
      Exit Sub
    End If

    If MeasInfo.Item(iIdx).SteamTrapType = "" Then
      MsgBox("You must select Steam Trap type before copying line item.")
      Exit Sub
    End If

    For idx = iIdx + 1 To cmbLineItem.Items.Count - 1
      If MeasInfo.Item(idx).SteamTrapType = "" Then
        iDest = idx
        Exit For
      End If
    Next idx

    If iDest = -1 Then
      MsgBox("Cannot copy line item because you have the maximum number (20).", MsgBoxStyle.Exclamation)
      Exit Sub
    End If

    ' Each field is copied one by one into the existing destination object, which is then saved
    ' and reloaded.
    cpyFrom = MeasInfo.Item(iIdx)
    cpyTo = MeasInfo.Item(iDest)

    cpyTo.SteamTrapType = cpyFrom.SteamTrapType
    cpyTo.Location = cpyFrom.Location
    cpyTo.NumOfTraps = cpyFrom.NumOfTraps
    cpyTo.TotalRetrofitCost = cpyFrom.TotalRetrofitCost

    cpyTo.SteamPressure = cpyFrom.SteamPressure
    cpyTo.SteamTemperature = cpyFrom.SteamTemperature
    cpyTo.MakeupWaterTemperature = cpyFrom.MakeupWaterTemperature
    cpyTo.BoilerEfficiency = cpyFrom.BoilerEfficiency
    cpyTo.SteamSysAnnOps = cpyFrom.SteamSysAnnOps
    cpyTo.SteamPropertyEntryMethod = cpyFrom.SteamPropertyEntryMethod
    cpyTo.SteamEnthalpy = cpyFrom.SteamEnthalpy
    cpyTo.MakeupWaterEnthalpy = cpyFrom.MakeupWaterEnthalpy

    cpyTo.Manufacturer = cpyFrom.Manufacturer
    cpyTo.Model = cpyFrom.Model
    cpyTo.LineSize = cpyFrom.LineSize
    cpyTo.OrificeSize = cpyFrom.OrificeSize
    cpyTo.LeakageRate = cpyFrom.LeakageRate
    cpyTo.CondensateRecovered = cpyFrom.CondensateRecovered
    cpyTo.SurveySource = cpyFrom.SurveySource
    cpyTo.SurveyDate = cpyFrom.SurveyDate

    Call SaveData()
    Call LoadData()
  End Sub

  Private Sub txtSteamTrapTypes_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSteamTrapTypes.KeyPress
    ' The KeyChar checks compare against Enter, carriage return and line feed.
    If eventArgs.KeyChar = vbCr Or eventArgs.KeyChar = vbCrLf Or eventArgs.KeyChar = vbLf Then 'See whether Return or CR or LF was pressed
      ' Moving focus fires Validated, which already runs UpdateTankTypes. The call below
      ' runs only when focus stays in the box.
      txtSteamTrapTypes.SelectNextControl(eventSender, True, True, True, True)
      If txtSteamTrapTypes.Focused Then Call UpdateTankTypes()
    End If
  End Sub

  Private Sub txtSteamTrapTypes_Validated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSteamTrapTypes.Validated
    Call UpdateTankTypes()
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
  ''' Writes MeasInfo to the working database, passes Nothing to CopyFromWorkingDB, and then reloads
  ''' so the grid shows the stored state.
  ''' </summary>
  Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
    SaveData()
    Call CopyFromWorkingDB(Nothing)
    LoadData()
  End Sub

  ''' <summary>
  ''' Leaving stops here if ExitMeasure returns False. For preliminary and application submittals
  ''' the measure-data form is shown again. The 1-year and install levels do nothing beyond
  ''' GotoPrevPage.
  ''' </summary>
  Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
    If ExitMeasure(Me) = False Then Exit Sub

    SavePosition(Me, False)
    GotoPrevPage(Me)

    Select Case iSubmitLevel
      Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
      Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
        frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
      Case GlobalVars.SubmittalLevel.SUBMIT_APP
        frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
      Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
    End Select
  End Sub

  ''' <summary>
  ''' Next and Finish run the same steps: save, remember position, push this form, then show
  ''' SteamTrap3 before hiding this one.
  ''' </summary>
  Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
    SaveData()
    SavePosition(Me, False)
    PushForm(Me)
    SteamTrap3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    Me.Visible = False
  End Sub

  Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    SaveData()
    SavePosition(Me, False)
    PushForm(Me)
    SteamTrap3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    Me.Visible = False
  End Sub

  Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
    Const WM_SYSCOMMAND As Integer = &H112
    Const SC_CLOSE As Integer = &HF060
    ' Masking wParam with &HFFF0 clears its low four bits so SC_CLOSE is matched however the close
    ' was started. If HandleQueryUnload returns False, the message is dropped and the form stays
    ' open.
    If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE) Then
      ' intercept the Close event
      If Not HandleQueryUnload(Me) Then Return
    End If
    MyBase.WndProc(m)
  End Sub

End Class
