' Edits the existing-equipment line items of a pump-off controller measure, showing one grid row
' per well plus text boxes bound to the currently selected line item. DoFormDisplay stores the
' project, sponsor, site and measure ids and calls LoadData, which reads the measure into CurInfo
' and sizes the grid and the line-item list to WellsPerField. Edits in the text boxes write
' straight into CurInfo.LineItems(iCurItem) and refresh that item's grid cell. SaveData persists
' CurInfo and records missing data, and the Home, Save and Next handlers call it before leaving.
' Grid rows 0 and 1 are headers, so line item i sits on grid row i + 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Public Class frmPumpOffController1

    ''' <summary>
    ''' The new form becomes the shared default instance when DefInstance is building it, or when
    ''' its type declares the assembly entry point; any exception from that reflection check is
    ''' swallowed and leaves the default unset.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmPumpOffController1
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form when none exists or the previous one was disposed;
    ''' m_InitializingDefInstance is raised during construction so the constructor registers that
    ''' object as the default.
    ''' </summary>
    Public Shared Property DefInstance() As frmPumpOffController1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPumpOffController1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmPumpOffController1)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region
    ' Measure-time variables
    Private iCurProjID As Short, iCurSponID As Short, iCurSiteID As Short, iCurMeasureID As Short
    Private CurInfo As PumpOffControllerFuncs.PumpOffControllerMeasure
    ''' <summary>
    ''' 1-based index into CurInfo.LineItems of the item shown in the text boxes; 0 means none, and
    ''' every edit handler ignores changes while it is 0.
    ''' </summary>
    Private iCurItem As Short
    ''' <summary>
    ''' Guard for the grid cell handlers, which change gridSummary.Col themselves and could
    ''' otherwise re-enter while recolouring a row.
    ''' </summary>
    Private bGridClicked As Boolean
    Private cmbEquipTypeExIndex As Short
    Private cmbEquipTypePrIndex As Short
    '------------------for sample---------
    Private sMeasLetter As String ' Measure letter to add to sheet letter in upper left corner
    '-------------------------------------
    Private Sub LoadData()
        Dim rsQuery As ADODB.Recordset
        Dim iSheetsPerMeasure As Short
        Dim sMeasureTypeStr As String
        Dim iMeasType As GlobalVars.MeasureType
        Dim i As Short

        ' Set Form Header
        iMeasType = DatabaseFuncs.LookupMeasureType(iCurMeasureID)
        ' The sheet count is used only to build the "Sheet 1 of N" header text.
        iSheetsPerMeasure = Utils.SheetsPerMeasure(iMeasType, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        sMeasureTypeStr = DatabaseFuncs.LookupMeasureTypeStr(iCurMeasureID)
        Utils.SetFormHeader(Me, sMeasureTypeStr & " - Information", "Sheet 1 of " & iSheetsPerMeasure)

        ' Site name
        rsQuery = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & iCurSiteID)
        ' Only the first matching row is read; if the site is not found the label keeps whatever
        ' text it had.
        If Not rsQuery.EOF Then
            lblSiteName.Text = rsQuery.Fields("Name").Value
        End If
        rsQuery.Close()

        ' Measure name
        rsQuery = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & iCurMeasureID)
        If Not rsQuery.EOF Then
            lblMeasureName.Text = rsQuery.Fields("Name").Value
        End If
        rsQuery.Close()

        ' Set the column widths
        gridSummary.set_ColWidth(1, 1225) ' p well
        gridSummary.set_ColWidth(2, 1225) ' avg daily
        gridSummary.set_ColWidth(3, 1225) ' annual hours
        gridSummary.set_ColWidth(4, 1225) ' diameter
        gridSummary.set_ColWidth(5, 1225) ' stroke leng
        gridSummary.set_ColWidth(6, 1225) ' strokes per min
        gridSummary.set_ColWidth(7, 1225) ' motor hp

        ' Load current measure info
        PumpOffControllerFuncs.LoadPOCMeasure(iCurMeasureID, CurInfo)

        ' Set the 'number of wells' control
        txtWellsPerField.Text = CurInfo.WellsPerField
        ' Set up the line item drop-down list box
        cmbLineItem.Items.Clear()
        ' set the # of rows in the grid
        gridSummary.Rows = CurInfo.WellsPerField + 2
        ' Example: WellsPerField = 3 gives Rows = 5, line items on grid rows 2 to 4, and list
        ' entries "1" to "3".
        For i = 1 To CurInfo.WellsPerField
            gridSummary.set_TextMatrix(i + 1, 0, i)
            cmbLineItem.Items.Add(CStr(i))
        Next i
        ' Fill in the table with data
        For i = 1 To CurInfo.WellsPerField
            DisplayRow(i)
        Next i

        ' Items.Clear left the selection at -1, so setting index 0 raises SelectedIndexChanged,
        ' which loads line item 1 into the text boxes and moves the grid to row 2.
        If cmbLineItem.Items.Count > 0 Then
            cmbLineItem.SelectedIndex = 0
            gridSummary.Col = 3
        End If

    End Sub

    ''' <summary>
    ''' Writes CurInfo back, redraws every row from it, then flags this form's measure as having
    ''' missing data whenever Utils.GetMissingFields returns any text.
    ''' </summary>
    Private Sub SaveData()
        Dim i As Short
        ' Save data
        PumpOffControllerFuncs.SavePOCMeasure(iCurMeasureID, CurInfo)
        ' Update grid
        For i = 1 To CurInfo.WellsPerField
            DisplayRow(i)
        Next i
        ' Update missing data
        If Utils.GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If
    End Sub

    ''' <summary>
    ''' Writes line item iRow into grid row iRow + 1, using the same column numbers the edit
    ''' handlers use (1 well ID, 2 motor HP, 3 daily production, 4 hours, 5 diameter, 6 stroke
    ''' length, 7 strokes per minute); out-of-range rows are ignored.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)
        If iRow < 1 Or iRow > CurInfo.WellsPerField Then Exit Sub
        gridSummary.set_TextMatrix(iRow + 1, 1, CurInfo.LineItems(iRow).ProdWellID) 'prod well id
        gridSummary.set_TextMatrix(iRow + 1, 2, CurInfo.LineItems(iRow).MotorHP) ' motor hp
        gridSummary.set_TextMatrix(iRow + 1, 3, CurInfo.LineItems(iRow).AvgDailyProd) ' avg daily
        gridSummary.set_TextMatrix(iRow + 1, 4, CurInfo.LineItems(iRow).AnnualHours) ' annual hours
        gridSummary.set_TextMatrix(iRow + 1, 5, CurInfo.LineItems(iRow).Diameter) ' diameter
        gridSummary.set_TextMatrix(iRow + 1, 6, CurInfo.LineItems(iRow).StrokeLength) ' stroke leng
        gridSummary.set_TextMatrix(iRow + 1, 7, CurInfo.LineItems(iRow).StrokesPerMinute) ' strokes per min
    End Sub

    ''' <summary>
    ''' Entry point for showing the form; the ids must be stored before LoadData because its queries
    ''' use iCurSiteID and iCurMeasureID.
    ''' </summary>
    Public Sub DoFormDisplay(ByVal iProjID As Short, ByVal iSponID As Short, ByVal iSiteID As Short, ByVal iMeasID As Short)
        ' Set the current variables when called
        SpcNavBar1.FinishEnabled = False

        GlobalVars.bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        txtWellsPerField.CausesValidation = True
        ' Reset so no edit handler writes into CurInfo until LoadData's line-item selection sets a
        ' valid item.
        iCurItem = 0

        ' Load data
        LoadData()
        GlobalVars.bModifiedInit = False
        Me.Visible = True
        Me.Refresh()
        '------------------------For Sample------------------
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then 'begin step-by-step part
            ' When step-by-step entry returns 1, the form advances as if Next had been clicked,
            ' including its required-field check.
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If '------------end step-by-step part
    End Sub

    ''' <summary>
    ''' Reloads using the ids from the last DoFormDisplay call; unlike DoFormDisplay it leaves
    ''' iCurItem and bModifiedInit untouched.
    ''' </summary>
    Public Sub UpdateFormDisplay()
        ' Load data
        LoadData()
    End Sub

    Private Sub PumpOffController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iRow As Short
        ' Set form colors
        Utils2.SetFormColors(Me)

        'set up grid
        Dim str As String
        str = "Line   "
        str = str & "|Producer's Well ID   "
        str = str & "|Avg Daily Prod   "
        str = str & "|Hours/Day   "
        str = str & "|Diameter   "
        str = str & "|Stroke Length   "
        str = str & "|Strokes/Minute   "

        ' The pipe-separated captions define the eight grid columns, column 0 being the line
        ' number.
        gridSummary.FormatString = (str)

        ' Row 0 gets the same text in columns 1 to 7 so that merging can show it as one "Existing
        ' Equipment" banner.
        gridSummary.set_MergeRow(0, True)
        gridSummary.set_TextMatrix(0, 0, "")
        gridSummary.set_TextMatrix(0, 1, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 2, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 3, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 4, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 5, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 6, "Existing Equipment")
        gridSummary.set_TextMatrix(0, 7, "Existing Equipment")

        ' Row 1 is doubled in height for the longer captions that replace the FormatString text.
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)
        gridSummary.set_TextMatrix(1, 0, "Line Item")
        gridSummary.set_TextMatrix(1, 1, "Producer's Well ID Number")
        gridSummary.set_TextMatrix(1, 2, "Motor HP")
        gridSummary.set_TextMatrix(1, 3, "Avg Daily Prod (bfpd)")
        gridSummary.set_TextMatrix(1, 4, "Annual Hours (hr/yr)")
        gridSummary.set_TextMatrix(1, 5, "Pump Diameter (inches)")
        gridSummary.set_TextMatrix(1, 6, "Stroke Length (inches)")
        gridSummary.set_TextMatrix(1, 7, "Strokes per Minute (spm)")

        ' Set up the line item drop-down list box
        If cmbLineItem.Items.Count > 0 Then cmbLineItem.Items.Clear()
        For iRow = 1 To 20
            gridSummary.set_TextMatrix(iRow + 1, 0, iRow)
            cmbLineItem.Items.Add(CStr(iRow))
        Next iRow

        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)
    End Sub


    ' Update the 'Wells Per Field' control
    Private Sub UpdateWellsPerField()
        ' Applies a new well count from the text box; non-numeric text is ignored, and a value
        ' outside the Short range raises an overflow in the conversion.
        Dim iNewVal As Short, iDiff As Short, iRow As Short
        Dim Resp As MsgBoxResult
        If Not IsNumeric(Trim(txtWellsPerField.Text)) Then Exit Sub
        iNewVal = CInt(Trim(txtWellsPerField.Text))
        ' Example: 5 wells changed to 3 gives iDiff = 2 and asks before dropping the last two
        ' items; growing never asks. Answering No leaves CurInfo and the grid unchanged while the
        ' box still shows the new number.
        iDiff = CurInfo.WellsPerField - iNewVal    ' >0 => delete rows    <0 => add rows
        If iDiff = 0 Then
            ' no change needed
            Exit Sub
        ElseIf iDiff > 0 Then     ' check for data loss
            Resp = MsgBox("The last " & iDiff & " row(s) will be deleted. Continue?", MsgBoxStyle.YesNo)
            If Resp = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        GlobalVars.bModified = True
        ' redo the line item drop down
        cmbLineItem.Items.Clear()
        gridSummary.Rows = iNewVal + 2
        For iRow = 1 To iNewVal
            gridSummary.set_TextMatrix(iRow + 1, 0, iRow)
            cmbLineItem.Items.Add(CStr(iRow))
        Next iRow
        ' adjust the array of line items
        CurInfo.WellsPerField = iNewVal
        ' Preserve keeps the surviving items and default-fills new ones, so indexes 1 to iNewVal
        ' are valid afterwards.
        ReDim Preserve CurInfo.LineItems(iNewVal)
        ' redraw the grid
        For iRow = 1 To iNewVal
            ' Runs after WellsPerField is updated because DisplayRow rejects rows above the old
            ' count.
            DisplayRow(iRow)
        Next iRow
        ' set first line
        If cmbLineItem.Items.Count > 0 Then
            cmbLineItem.SelectedIndex = 0
            gridSummary.Col = 3
        End If
    End Sub

    Private Sub frmPumpOffController1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
        ' Clears the grid guard on activation so it cannot stay set.
        bGridClicked = False
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub txtWellsPerField_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWellsPerField.KeyPress
        ' Process enter key press as a 'Tab' key press
        If (e.KeyChar = Chr(13)) Or (e.KeyChar = Chr(13) & Chr(10)) Or (e.KeyChar = Chr(10)) Then
            ' Enter moves focus on and applies the count; when Validated later calls
            ' UpdateWellsPerField again, iDiff is 0 and nothing is repeated.
            txtWellsPerField.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            UpdateWellsPerField()
        End If
    End Sub

    Private Sub txtWellsPerField_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWellsPerField.Validated
        ' Marks the form modified even when the count turns out unchanged.
        GlobalVars.bModified = True
        UpdateWellsPerField()
    End Sub
    Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
        GlobalVars.bModifiedInit = True
        ' A selection of -1 gives 0, which skips loading the text boxes.
        iCurItem = cmbLineItem.SelectedIndex + 1

        If iCurItem > 0 Then
            ' Each assignment fires that box's TextChanged handler, which writes the same value
            ' back into CurInfo and sets bModified.
            txtProdWellID.Text = CurInfo.LineItems(iCurItem).ProdWellID
            txtAvgDailyProd.Text = CurInfo.LineItems(iCurItem).AvgDailyProd
            txtAnnualHours.Text = CurInfo.LineItems(iCurItem).AnnualHours
            txtDiameter.Text = CurInfo.LineItems(iCurItem).Diameter
            txtStrokeLength.Text = CurInfo.LineItems(iCurItem).StrokeLength
            txtStrokesPerMin.Text = CurInfo.LineItems(iCurItem).StrokesPerMinute
            cboHPsize.Text = CurInfo.LineItems(iCurItem).MotorHP
        End If

        'Update the grid 
        gridSummary.Row = cmbLineItem.SelectedIndex + 2
        If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 2) Then gridSummary.TopRow = cmbLineItem.SelectedIndex + 2
        GlobalVars.bModifiedInit = False
    End Sub
    Private Sub txtProdWellID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdWellID.TextChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            ' The well ID is stored trimmed, so surrounding spaces never reach CurInfo or the
            ' grid.
            CurInfo.LineItems(iCurItem).ProdWellID = Trim(txtProdWellID.Text)
            gridSummary.set_TextMatrix(iCurItem + 1, 1, CurInfo.LineItems(iCurItem).ProdWellID)
        End If
    End Sub

    Private Sub txtAvgDailyProd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvgDailyProd.TextChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            ' A blank box stores 0; otherwise the text goes through Utils.SafeCDbl.
            If Trim(txtAvgDailyProd.Text).Length > 0 Then
                CurInfo.LineItems(iCurItem).AvgDailyProd = Utils.SafeCDbl(txtAvgDailyProd.Text)
            Else
                CurInfo.LineItems(iCurItem).AvgDailyProd = 0
            End If
            gridSummary.set_TextMatrix(iCurItem + 1, 3, CurInfo.LineItems(iCurItem).AvgDailyProd)
        End If
    End Sub
    Private Sub txtAnnualHours_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnnualHours.TextChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            If Trim(txtAnnualHours.Text).Length > 0 Then
                ' The value is stored only when Utils.SafeMaxDateTime accepts it as hours per
                ' year; otherwise focus returns to the box and the old value stays. Unlike the
                ' other numeric fields, a blank box also leaves the old value.
                If Utils.SafeMaxDateTime(Utils.DateTimeType.HoursPerYear, txtAnnualHours.Text) Then
                    CurInfo.LineItems(iCurItem).AnnualHours = Utils.SafeCInt(txtAnnualHours.Text)
                    gridSummary.set_TextMatrix(iCurItem + 1, 4, CurInfo.LineItems(iCurItem).AnnualHours)
                Else
                    txtAnnualHours.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub txtDiameter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiameter.TextChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            ' Same rule as daily production: blank stores 0, the result lands in grid column 5.
            If Trim(txtDiameter.Text).Length > 0 Then
                CurInfo.LineItems(iCurItem).Diameter = Utils.SafeCDbl(txtDiameter.Text)
            Else
                CurInfo.LineItems(iCurItem).Diameter = 0
            End If
            gridSummary.set_TextMatrix(iCurItem + 1, 5, CurInfo.LineItems(iCurItem).Diameter)
        End If
    End Sub

    Private Sub txtStrokeLength_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStrokeLength.TextChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            ' Blank stores 0, the result lands in grid column 6.
            If Trim(txtStrokeLength.Text).Length > 0 Then
                CurInfo.LineItems(iCurItem).StrokeLength = Utils.SafeCDbl(txtStrokeLength.Text)
            Else
                CurInfo.LineItems(iCurItem).StrokeLength = 0
            End If
            gridSummary.set_TextMatrix(iCurItem + 1, 6, CurInfo.LineItems(iCurItem).StrokeLength)
        End If
    End Sub

    Private Sub txtStrokesPerMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStrokesPerMin.TextChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            ' Blank stores 0, the result lands in grid column 7.
            If Trim(txtStrokesPerMin.Text).Length > 0 Then
                CurInfo.LineItems(iCurItem).StrokesPerMinute = Utils.SafeCDbl(txtStrokesPerMin.Text)
            Else
                CurInfo.LineItems(iCurItem).StrokesPerMinute = 0
            End If
            gridSummary.set_TextMatrix(iCurItem + 1, 7, CurInfo.LineItems(iCurItem).StrokesPerMinute)
        End If
    End Sub

    ''' <summary>
    ''' Only a list selection updates the motor HP; typing into the combo box without changing the
    ''' selection does not reach this handler.
    ''' </summary>
    Private Sub cboHPsize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHPsize.SelectedIndexChanged
        GlobalVars.bModified = True
        If iCurItem > 0 Then
            CurInfo.LineItems(iCurItem).MotorHP = Utils.SafeCDbl(cboHPsize.Text)
            gridSummary.set_TextMatrix(iCurItem + 1, 2, CurInfo.LineItems(iCurItem).MotorHP)
        End If
    End Sub

    Private Sub gridSummary_EnterCell1(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSummary.EnterCell
        Dim i As Short
        ' Highlights columns 1 to 7 of the entered row with redraw off, then selects the matching
        ' line item; example: entering grid row 4 selects index 2, line item 3.
        If bGridClicked = False Then
            bGridClicked = True
            gridSummary.Redraw = False
            For i = 1 To 7
                gridSummary.Col = i
                gridSummary.CellForeColor = gridSummary.ForeColorSel
                gridSummary.CellBackColor = gridSummary.BackColorSel
            Next i
            gridSummary.Col = 1
            cmbLineItem.SelectedIndex = gridSummary.Row - 2
            gridSummary.Redraw = True
            bGridClicked = False
        End If
    End Sub

    Private Sub gridSummary_LeaveCell1(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSummary.LeaveCell
        Dim i As Short
        ' Restores the normal colours on the row being left, using the same guard and redraw
        ' suppression as EnterCell.
        If bGridClicked = False Then
            bGridClicked = True
            gridSummary.Redraw = False
            For i = 1 To 7
                gridSummary.Col = i
                gridSummary.CellForeColor = gridSummary.ForeColor
                gridSummary.CellBackColor = gridSummary.BackColor
            Next i
            gridSummary.Redraw = True
            bGridClicked = False
        End If
    End Sub

#Region "Navigation"
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "") 'default help topic
    End Sub

    ''' <summary>
    ''' Saves without the required-field check before returning to the main page.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Saves this form, copies the working database out, then reloads from the stored data.
        SaveData()
        ' save working database
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Leaves without SaveData and only when FormStack.ExitMeasure agrees; the preliminary and
        ' application levels then redisplay frmMeasureData1 for this measure, the other listed
        ' levels do nothing more.
        If FormStack.ExitMeasure(Me) Then
            Utils.SavePosition(Me, False)
            FormStack.GotoPrevPage(Me)
            ' load parent form window
            Select Case GlobalVars.iSubmitLevel
                Case GlobalVars.SubmittalLevel.SUBMIT_1YEAR
                Case GlobalVars.SubmittalLevel.SUBMIT_PRELIM
                    frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
                Case GlobalVars.SubmittalLevel.SUBMIT_APP
                    frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
                Case GlobalVars.SubmittalLevel.SUBMIT_INSTALL
            End Select
        End If
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Advances only when the required fields pass; this form is pushed on the stack and hidden
        ' before the next page receives the same ids.
        If Utils.CheckRequired(Me) Then
            ' Save data
            SaveData()
            Utils.SavePosition(Me, False)
            ' Move to next form
            frmPumpOffController2.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False
            frmPumpOffController2.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        End If
    End Sub


    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The wParam is masked with &HFFF0 because the low four bits of a system command are used
        ' internally; a close that Utils.HandleQueryUnload rejects is swallowed, and every other
        ' message goes to the base form.
        If ((m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32() And &HFFF0) = SC_CLOSE)) AndAlso Not (Utils.HandleQueryUnload(Me)) Then
            ' cancel close 
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#End Region
End Class
