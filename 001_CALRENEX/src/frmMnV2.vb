' Edits the M&V plan details for one measure: the number of population groups and each group's
' population with its derived sample size, plus the equipment, reporting and schedule texts.
' DoFormDisplay stores the IDs, sets the header, then calls LoadCombos and LoadData, which fill
' the controls from the shared CurInfo structure. Change handlers write edits back into CurInfo
' and raise the global modified flag. SaveData maps the chosen reporting approach to a default ID
' and writes CurInfo out. Every navigation handler saves before leaving. A floating text box over
' the grid edits population values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmMnV2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' In VB.NET all four of these are Short. They are set only by DoFormDisplay, and iCurMeasureID
    ''' keys every lookup and query on this form.
    ''' </summary>
    Dim iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID As Short
    ''' <summary>
    ''' Working copy of the measure's M&amp;V data. LoadData fills it, the change handlers edit it
    ''' and SaveData writes it out.
    ''' </summary>
    Dim CurInfo As MnVFuncs.MandVInfo
    '-- ============================================
    Private Shared m_vb6FormDefInstance As frmMnV2
    ''' <summary>
    ''' True only while the DefInstance getter is constructing a form, so that the constructor
    ''' adopts that object as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    '-- ============================================
    '-- Permits referencing this form by the class name and using its members
    '-- in a static sense, e.g., frmMnV2.DefInstance.Visible = True
    '-- Visual Basic will automatically create an instance of a form the first
    '-- time its name is referenced in a static manner.
    '-- ============================================
    Public Shared Property DefInstance() As frmMnV2
        Get
            ' A disposed default instance is replaced, so the form can be shown again after it has
            ' been closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMnV2
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMnV2)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                '-- ============================================
                '-- For the start-up form, the first instance created is the default instance.
                m_vb6FormDefInstance = Me
            Else
                '-- ============================================
                '-- For subsequently created forms, when the instance is created outside of the default
                '-- form's constructor, it becomes the default instance.
                Try
                    '-- ============================================
                    '-- Note: If any form besides this one is designated as the
                    '-- Startup Object, the My.Forms proxy will often construct the
                    '-- form prior to reaching this point. 
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Grid row 0 is the header, so N groups need N+1 rows. Going from 3 groups to 1 removes rows 3
    ''' and 2. Going from 1 to 3 adds rows 2 and 3 and shows their stored PopSizes.
    ''' </summary>
    Private Sub cmbNumGroups_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumGroups.SelectedIndexChanged
        GlobalVars.bModified = True
        If cmbNumGroups.SelectedIndex > -1 Then
            Dim ii As Short
            CurInfo.NumGroups = SafeCInt((cmbNumGroups.Text))
            Do Until gridSummary.Rows <= CurInfo.NumGroups + 1
                ii = gridSummary.Rows
                ' The removed group's size is zeroed first, so re-adding that row later shows 0
                ' instead of an old value.
                CurInfo.PopSizes(ii - 1) = 0
                gridSummary.RemoveItem(ii - 1)
            Loop
            Do Until gridSummary.Rows >= CurInfo.NumGroups + 1
                ii = gridSummary.Rows
                gridSummary.AddItem(CStr(ii))
                gridSummary.set_TextMatrix(ii, 1, CStr(CurInfo.PopSizes(ii)))
            Loop

        End If
    End Sub

    Private Sub cmbReportingApp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbReportingApp.SelectedIndexChanged

        If cmbReportingApp.SelectedIndex < 0 Then Exit Sub
        GlobalVars.bModified = True
        ' The last item is always the "Custom" entry that LoadCombos appends. Custom makes the
        ' text editable and shows the stored custom detail. Any other approach shows its default
        ' section-4 text read-only.
        If cmbReportingApp.SelectedIndex = cmbReportingApp.Items.Count - 1 Then
            txtReporting.Tag = "ReadWrite"
            txtReporting.ReadOnly = False
            txtReporting.Text = CurInfo.ReportingDetail
        Else
            txtReporting.Tag = "ReadOnly"
            txtReporting.ReadOnly = True
            txtReporting.Text = MnVFuncs.LookupMVDetailText((cmbReportingApp.Text), iCurMeasureID, 4)
        End If

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked

        HandleHelpButton(Me, "")

    End Sub

    ''' <summary>
    ''' Only editable (custom) text is kept in CurInfo. Read-only text is default wording, so an
    ''' empty string is stored instead.
    ''' </summary>
    Private Sub txtEquipment_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEquipment.TextChanged
        GlobalVars.bModified = True
        If txtEquipment.Tag <> "ReadOnly" Then
            CurInfo.EquipDetail = txtEquipment.Text
        Else
            CurInfo.EquipDetail = ""
        End If

    End Sub
    ''' <summary>
    ''' Typed characters are swallowed while the box is tagged ReadOnly. This backs up the ReadOnly
    ''' property that the combo handler sets.
    ''' </summary>
    Private Sub txtEquipment_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEquipment.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If txtEquipment.Tag = "ReadOnly" Then KeyAscii = 0
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub txtReporting_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReporting.TextChanged
        GlobalVars.bModified = True
        If txtReporting.Tag <> "ReadOnly" Then
            CurInfo.ReportingDetail = txtReporting.Text
        Else
            CurInfo.ReportingDetail = ""
        End If

    End Sub
    Private Sub txtReporting_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtReporting.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If txtReporting.Tag = "ReadOnly" Then KeyAscii = 0
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub
    Private Sub txtSchedule_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSchedule.TextChanged
        GlobalVars.bModified = True
        If txtSchedule.Tag <> "ReadOnly" Then
            CurInfo.ScheduleDetail = txtSchedule.Text
        Else
            CurInfo.ScheduleDetail = ""
        End If

    End Sub
    Private Sub txtSchedule_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSchedule.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If txtSchedule.Tag = "ReadOnly" Then KeyAscii = 0
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' The data is saved and frmMnV1 is reloaded before going back, so the previous page reflects
    ''' the current database state.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        SaveData()
        SavePosition(Me, False)
        frmMnV1.DefInstance.LoadData()
        FormStack.GotoPrevPage(Me)

    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        SaveData()
        SavePosition(Me, False)
        FormStack.GotoMainPage(Me)

    End Sub
    ''' <summary>
    ''' A failed required-field check blocks both saving and navigation. The next page depends on
    ''' the submittal level, and the preliminary and application levels both open frmMeasureData1
    ''' for this measure. For any other level the data is saved but no page change happens.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        SavePosition(Me, False)

        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                FormStack.GotoNamedPage(Me, "frmMeasureData1")
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_APP
                FormStack.GotoNamedPage(Me, "frmMeasureData1")
                frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
            Case SubmittalLevel.SUBMIT_INSTALL
                FormStack.GotoNamedPage(Me, "frmInstallMeasure")
            Case SubmittalLevel.SUBMIT_1YEAR
                FormStack.GotoNamedPage(Me, "frmYear1Measure")

        End Select

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    ''' <summary>
    ''' SaveData writes to the working database, CopyFromWorkingDB persists it, and LoadData then
    ''' refreshes the controls from the result.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()

    End Sub

    ''' <summary>
    ''' bModifiedInit stays True while the combos and data are loaded and is cleared only
    ''' afterwards.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Dim mt As MeasureType
        mt = LookupMeasureType(iCurMeasureID)
        Dim iSheets As Short = SheetsPerMeasure(mt, CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim strFrmTitle As String
        strFrmTitle = LookupMeasureTypeStr(iCurMeasureID) & " M&&V Plan"
        ' The calculated-savings method sets no header. The general method is always sheet 6 of 6.
        ' Every other method uses the measured-savings sheet count for both numbers, which marks
        ' this as the final sheet.
        Select Case LookupMeasureCalcMethod(iCurMeasureID)
            Case CalcMethod.METHOD_CALC_SAVINGS
                'Do nothing
            Case CalcMethod.METHOD_GENERAL
                SetFormHeader(Me, strFrmTitle, "Sheet 6 of 6")
            Case Else       'Assume measured savings
                mt = LookupMeasureType(iCurMeasureID)
                iSheets = SheetsPerMeasure(mt, CalcMethod.METHOD_MEASURED_SAVINGS)
                SetFormHeader(Me, strFrmTitle, "Sheet " & iSheets & " of " & iSheets)

        End Select


        ' LoadCombos must run before LoadData, because LoadData selects the reporting approach by
        ' matching text against the combo items.
        LoadCombos()
        LoadData()
        bModifiedInit = False
        Me.Visible = True
        Me.Refresh()
        ' In step-by-step mode, a result of 1 from ProcessStepByStep advances automatically,
        ' exactly as if Next had been clicked.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub frmMnV2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmMnV2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)
        PositionForm(Me, False)

        ' Columns 0–2 of header row 0 are bolded by selecting each cell in turn.
        gridSummary.Row = 0
        Dim i As Object
        For i = 0 To 2
            gridSummary.Col = i
            gridSummary.CellFontBold = True
        Next i
        cmbNumGroups.Items.Clear()
        For i = 1 To 20
            cmbNumGroups.Items.Add(CStr(i))
        Next i
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which sizes the grid to
        ' one data row and sets the modified flag.
        cmbNumGroups.SelectedIndex = 0

        FormStack.SetToolTips(Me)
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of a WM_SYSCOMMAND wParam are masked off before the comparison. If
        ' HandleQueryUnload returns False, the message is dropped and the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then    'a Close command
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub
    Private Sub gridSummary_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.ClickEvent

        ' Only population cells (column 1) below the header open the overlay editor.
        If gridSummary.Col = 1 And gridSummary.Row > 0 Then
            Call GridEdit()
        End If

    End Sub

    Private Sub gridSummary_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.DblClick

        If gridSummary.Col = 1 And gridSummary.Row > 0 Then
            Call GridEdit()
        End If

    End Sub

    ''' <summary>
    ''' Focus returning to the grid commits the overlay. This happens after Return, Up or Down in
    ''' txtGridPop. Escape hides the overlay before moving focus, so Visible is False here and the
    ''' edit is discarded.
    ''' </summary>
    Private Sub gridSummary_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.Enter

        If txtGridPop.Visible = True Then
            GlobalVars.bModified = True
            ' PopSizes is indexed by grid row, which equals the group number. Column 2 is
            ' recomputed from the new population through SampleSize.
            CurInfo.PopSizes(gridSummary.Row) = SafeCInt((txtGridPop.Text))
            gridSummary.Text = CStr(CurInfo.PopSizes(gridSummary.Row))
            gridSummary.set_TextMatrix(gridSummary.Row, 2, CStr(SampleSize(CurInfo.PopSizes(gridSummary.Row))))
            txtGridPop.Visible = False
        End If

    End Sub

    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell

        ' Commits the overlay when the grid changes cell. Unlike the Enter handler, this path does
        ' not set the modified flag.
        If txtGridPop.Visible = True Then
            CurInfo.PopSizes(gridSummary.Row) = SafeCInt((txtGridPop.Text))
            gridSummary.Text = CStr(CurInfo.PopSizes(gridSummary.Row))
            gridSummary.set_TextMatrix(gridSummary.Row, 2, CStr(SampleSize(CurInfo.PopSizes(gridSummary.Row))))
            txtGridPop.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Places the text box exactly over the current cell. The grid's twip coordinates are converted
    ''' to pixels and offset by the grid's position on the form, and the font is matched so the text
    ''' lines up.
    ''' </summary>
    Private Sub GridEdit()
        txtGridPop.Font = VB6.FontChangeName(txtGridPop.Font, gridSummary.Font.Name)
        txtGridPop.Font = VB6.FontChangeSize(txtGridPop.Font, gridSummary.Font.SizeInPoints)
        txtGridPop.Text = gridSummary.Text
        ' A start beyond the text length leaves the caret at the end of the existing value.
        txtGridPop.SelectionStart = 1000
        txtGridPop.Left = VB6.TwipsToPixelsX(gridSummary.CellLeft) + gridSummary.Left
        txtGridPop.Top = VB6.TwipsToPixelsY(gridSummary.CellTop) + gridSummary.Top
        txtGridPop.Width = VB6.TwipsToPixelsX(gridSummary.CellWidth)
        txtGridPop.Height = VB6.TwipsToPixelsY(gridSummary.CellHeight)
        txtGridPop.Visible = True
        txtGridPop.Focus()
    End Sub
    Private Sub Text2_KeyPress(ByRef KeyAscii As Short)

        KeyAscii = 0

    End Sub

    Private Sub txtGridPop_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGridPop.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Up and Down first return focus to the grid, which commits the value. DoEvents then lets
        ' that focus change finish before the row moves. Up stops at the first non-fixed row, and
        ' Down stops at the last row.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                txtGridPop.Visible = False
                gridSummary.Focus()
            Case System.Windows.Forms.Keys.Return
                gridSummary.Focus()
            Case System.Windows.Forms.Keys.Down
                gridSummary.Focus()
                System.Windows.Forms.Application.DoEvents()
                If gridSummary.Row < gridSummary.Rows - 1 Then gridSummary.Row = gridSummary.Row + 1
            Case System.Windows.Forms.Keys.Up
                gridSummary.Focus()
                Application.DoEvents()
                If gridSummary.Row > gridSummary.FixedRows Then gridSummary.Row = gridSummary.Row - 1
        End Select

    End Sub

    Private Sub txtGridPop_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGridPop.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter is swallowed here because the KeyDown handler already handles it. Other keys go
        ' through TBIntegerOnly, and afterwards KeyAscii is checked for 0 to reject the key.
        If KeyAscii = 13 Then
            KeyAscii = 0
        Else
            TBIntegerOnly((txtGridPop.Text), KeyAscii)
        End If
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Public Sub LoadCombos()

        Dim strSQL As String
        ' Lists the section-4 approaches defined for the measure's type and calculation method.
        ' The measure ID is numeric, so it is concatenated directly into the query.
        strSQL = "SELECT mv.Approach FROM MVDefaults md, MVDefDetails mv, Measure m WHERE md.MeasureTypeID=m.MeasureTypeID"
        strSQL = strSQL & " AND md.CalcMethodID=m.CalcMethodID AND md.SectionID=4"
        strSQL = strSQL & " AND md.DetailID=mv.ID AND m.ID=" & iCurMeasureID
        Dim rds As ADODB.Recordset
        rds = WorkingDatabase.Execute(strSQL)
        cmbReportingApp.Items.Clear()
        Do Until rds.EOF
            cmbReportingApp.Items.Add(rds.Fields("Approach").Value)
            rds.MoveNext()
        Loop
        ' "Custom" is always appended last. The handlers and SaveData treat the last index as the
        ' custom choice.
        cmbReportingApp.Items.Add("Custom")

        rds.Close()

    End Sub

    Public Sub LoadData()
        Dim ii As Short
        Dim strTmp As String
        Dim iTemp As Short

        LoadMnVInfo(iCurMeasureID, CurInfo)

        ' A stored count of 0 is treated as one group with population 0, so the grid always has at
        ' least one data row.
        If CurInfo.NumGroups = 0 Then
            CurInfo.NumGroups = 1
            CurInfo.PopSizes(1) = 0
        End If

        ' Selecting the count can raise SelectedIndexChanged, which resizes the grid before the
        ' loop below fills rows 1..NumGroups.
        SelMatchingItem(cmbNumGroups, CStr(CurInfo.NumGroups))
        For ii = 1 To CurInfo.NumGroups
            gridSummary.set_TextMatrix(ii, 0, CStr(ii))
            gridSummary.set_TextMatrix(ii, 1, CStr(CurInfo.PopSizes(ii)))
            gridSummary.set_TextMatrix(ii, 2, CStr(SampleSize(CurInfo.PopSizes(ii))))
        Next ii

        txtEquipment.Text = CurInfo.EquipDetail

        ' ReportingApp holds an MVDefaults ID. It is resolved to a detail ID and then to the
        ' approach text. Each lookup falls back to its default (9999, then "Custom") when nothing
        ' matches, so a value of 9999 ends up selecting the Custom item.
        iTemp = LookupIntegerField("DetailID", "MVDefaults", "ID=" & CurInfo.ReportingApp, 9999, Nothing)
        strTmp = LookupStringField("Approach", "MVDefDetails", "ID=" & iTemp, "Custom", Nothing)
        SelMatchingItem(cmbReportingApp, Trim(strTmp))

        txtSchedule.Text = CurInfo.ScheduleDetail

    End Sub
    Public Sub SaveData()
        Dim strApp As String
        Dim rds As ADODB.Recordset

        ' Equipment and schedule have no approach combo here, so both are always stored with the
        ' same 9999 value that marks a custom reporting approach.
        CurInfo.EquipApp = 9999
        CurInfo.ScheduleApp = 9999

        If cmbReportingApp.SelectedIndex = cmbReportingApp.Items.Count - 1 Then
            CurInfo.ReportingApp = 9999
        Else
            ' Reverse of the lookup in LoadData. This finds the MVDefaults ID whose section-4
            ' approach text equals the selected item, for this measure's type and method.
            strApp = "SELECT md.ID FROM MVDefaults md, MVDefDetails mdd, Measure m WHERE m.ID=" & iCurMeasureID
            strApp = strApp & " AND md.MeasureTypeID=m.MeasureTypeID"
            strApp = strApp & " AND md.CalcMethodID=m.CalcMethodID"
            strApp = strApp & " AND md.SectionID=4"
            strApp = strApp & " AND md.DetailID=mdd.ID"
            strApp = strApp & " AND mdd.Approach=?"
            Dim cmdApp As New ADODB.Command
            cmdApp.ActiveConnection = WorkingDatabase
            cmdApp.CommandText = strApp
            ' The approach text is passed as a parameter rather than concatenated. Its declared
            ' size is kept at least 1 so that an empty string still gives a valid parameter
            ' length.
            cmdApp.Parameters.Append(cmdApp.CreateParameter("Approach", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cmbReportingApp.Text)), cmbReportingApp.Text))
            rds = cmdApp.Execute()
            ' If no default matches the text, the approach is stored as custom (9999).
            If Not rds.EOF Then
                CurInfo.ReportingApp = rds.Fields(0).Value
            Else
                CurInfo.ReportingApp = 9999
            End If
            rds.Close()
        End If

        SaveMnVInfo(iCurMeasureID, CurInfo, 2)
        ' The missing-data flag for this form and measure is set whenever GetMissingFields reports
        ' anything, and is cleared otherwise.
        If GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If

    End Sub


End Class
