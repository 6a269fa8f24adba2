' Provides the data-entry form for peak occupancy sensor counts, one line item per site of the
' current project. DoFormDisplay stores the project, sponsor, site and measure IDs, then LoadData
' fills a PeakLightingControls object and mirrors it into the summary grid and the line-item
' combo. The combo, the grid and the three count text boxes are kept in step through iCurItem,
' which is 1-based: grid row N and combo item N-1 both stand for CurInfo index N-1. Edits go
' straight into CurInfo and are written to the database by SaveData when the user navigates away
' or saves.
Option Strict Off
Option Explicit On

Imports Engage_API
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PeakOccupancySensor

    ''' <summary>
    ''' Shared default instance. The constructor registers a new form here only while the
    ''' DefInstance getter is creating it, or when this form type is the assembly's entry point.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As PeakOccupancySensor
    Private Shared m_InitializingDefInstance As Boolean

    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private CurInfo As PeakLightingControls

    ''' <summary>
    ''' Current line item, 1-based. For example, item 3 is grid row 3, combo index 2 and CurInfo
    ''' index 2.
    ''' </summary>
    Private iCurItem As Short
    ''' <summary>
    ''' Re-entry guard for the grid cell handlers, which change gridSummary.Col themselves.
    ''' </summary>
    Private bGridClicked As Boolean
    Private bLoading As Boolean

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As PeakOccupancySensor
        Get
            ' A disposed form is replaced by a fresh one, so callers never get a closed window
            ' back.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PeakOccupancySensor()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As PeakOccupancySensor)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub LoadData()
        Dim i As Short

        CurInfo = New PeakLightingControls
        ' If the saved data has no sites, the site list is built from the project instead. If that
        ' also gives zero sites, the grid keeps only its header and no line item is selected.
        CurInfo.LoadFromDB(iCurProjID, WorkingDatabase)
        If CurInfo.NumSites = 0 Then
            CurInfo.CreateFromProject(iCurProjID, WorkingDatabase)
        End If

        cmbLineItem.Items.Clear()
        ' One row is kept, the header row set up in the Load handler. Data rows are appended below
        ' it.
        gridSummary.Rows = 1
        For i = 1 To CurInfo.NumSites
            gridSummary.Rows = gridSummary.Rows + 1
            gridSummary.set_TextMatrix(i, 0, SafeCStr(i))
            cmbLineItem.Items.Add(SafeCStr(i))
            ' The expression in parentheses is passed by value, so DisplayRow cannot change Rows
            ' through its ByRef parameter.
            DisplayRow((gridSummary.Rows - 1))
        Next

        If (cmbLineItem.Items.Count > 0) Then
            ' iCurItem is 1 on first display and is kept across reloads, so after a save the same
            ' line is selected again.
            cmbLineItem.SelectedIndex = (iCurItem - 1)
            If (cmbLineItem.SelectedIndex = 0) Then
                ' This causes the "selection changed" event to fire.  This is a hack to force that to
                ' happen
                gridSummary.Col = 3
            End If
        End If
    End Sub

    Private Sub SaveData()

        ' The data is saved before the missing-field check, so it is stored even when required
        ' fields are empty. Only the missing-data flag depends on the check's result.
        CurInfo.SaveToDB(iCurProjID, WorkingDatabase)

        If GetMissingFields(Me) <> "" Then
            SetMissingData(Me.Name, iCurProjID, FormType.FORM_MEASURE, True)
        Else
            SetMissingData(Me.Name, iCurProjID, FormType.FORM_MEASURE, False)
        End If

    End Sub

    ''' <summary>
    ''' Redraws one grid row from CurInfo index iRow-1. Rows outside 1..NumSites are ignored. A site
    ''' that is not enabled shows "N/A" in every count and incentive cell.
    ''' </summary>
    Private Sub DisplayRow(ByRef iRow As Short)
        Dim sTemp As String

        If (iRow < 1 Or iRow > CurInfo.NumSites) Then Exit Sub

        ' Site names are looked up by ID, and "Unknown" is shown when no match is found.
        sTemp = LookupStringField("Name", "Site", "ID=" & CurInfo.Sites(iRow - 1), "Unknown", Nothing)
        gridSummary.set_TextMatrix(iRow, 1, sTemp)

        If CurInfo.Enabled(iRow - 1) Then
            gridSummary.set_TextMatrix(iRow, 2, CurInfo.Type1Count(iRow - 1))
            gridSummary.set_TextMatrix(iRow, 3, CurInfo.Type2Count(iRow - 1))
            gridSummary.set_TextMatrix(iRow, 4, CurInfo.Type3Count(iRow - 1))
            gridSummary.set_TextMatrix(iRow, 5, VB6.Format(CurInfo.TotalIncentive(iRow - 1), "$#,###.00"))
        Else
            gridSummary.set_TextMatrix(iRow, 2, "N/A")
            gridSummary.set_TextMatrix(iRow, 3, "N/A")
            gridSummary.set_TextMatrix(iRow, 4, "N/A")
            gridSummary.set_TextMatrix(iRow, 5, "N/A")
        End If

    End Sub
    ''' <summary>
    ''' Entry point used to open this form. iCurItem is set before LoadData so the first line item
    ''' is selected, and bModifiedInit brackets the load.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        SetFormHeader(Me, "Peak Occupancy Sensor - Measure Information", "Sheet 1 of 1")
        iCurItem = 1

        LoadData()

        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()

        ' In step-by-step mode, a result of 1 from ProcessStepByStep moves straight on to the next
        ' page.
        If (iEntryMode = DataEntryMode.MODE_STEP) Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub Form_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub PeakOccupancySensor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)

        ' The header row is doubled in height.
        gridSummary.set_RowHeight(0, gridSummary.get_RowHeight(0) * 2)
        gridSummary.set_TextMatrix(0, 0, "Line Item")
        gridSummary.set_TextMatrix(0, 1, "Site Name")
        gridSummary.set_TextMatrix(0, 2, "OS Type A")
        gridSummary.set_TextMatrix(0, 3, "OS Type B")
        gridSummary.set_TextMatrix(0, 4, "OS Type C")
        gridSummary.set_TextMatrix(0, 5, "Incentive")
        gridSummary.set_ColWidth(0, 500)
        gridSummary.set_ColWidth(1, 2250)
        gridSummary.set_ColWidth(2, 1500)
        gridSummary.set_ColWidth(3, 1500)
        gridSummary.set_ColWidth(4, 1500)
        gridSummary.set_ColWidth(5, 975)

        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged

        bModifiedInit = True
        bLoading = True

        ' Combo items are the strings "1".."N", so the text parsed as an integer is the 1-based
        ' item number.
        iCurItem = SafeCInt((cmbLineItem.Text))

        ' For a disabled site the counts are shown as 0 and the count boxes are locked, but the
        ' site name is still looked up. Setting these boxes raises their TextChanged handlers.
        If iCurItem > 0 And iCurItem <= CurInfo.NumSites Then
            If CurInfo.Enabled((iCurItem - 1)) Then
                EnableInputs(True)
                txtSiteName.Text = LookupStringField("Name", "Site", "ID=" & CurInfo.Sites(iCurItem - 1), "Unknown", Nothing)
                txtNumTypeA.Text = CurInfo.Type1Count(iCurItem - 1)
                txtNumTypeB.Text = CurInfo.Type2Count(iCurItem - 1)
                txtNumTypeC.Text = CurInfo.Type3Count(iCurItem - 1)
                txtIncentive.Text = VB6.Format(CurInfo.TotalIncentive(iCurItem - 1), "$#,###.00")
            Else
                EnableInputs(False)
                txtSiteName.Text = LookupStringField("Name", "Site", "ID=" & CurInfo.Sites(iCurItem - 1), "Unknown", Nothing)
                txtNumTypeA.Text = 0
                txtNumTypeB.Text = 0
                txtNumTypeC.Text = 0
                txtIncentive.Text = VB6.Format(0, "$#,###.00")
            End If
        End If

        ' The grid highlight follows the combo, and the grid scrolls only when the row is not
        ' already visible.
        gridSummary.Row = cmbLineItem.SelectedIndex + 1
        If Not gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) Then
            gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
        End If
        bLoading = False
        bModifiedInit = False

    End Sub

    Private Sub txtNumTypeA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumTypeA.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' TBIntegerOnly receives the key code and may set it to 0. A zero key code then marks the
        ' key as handled, so the character is dropped.
        TBIntegerOnly((txtNumTypeA.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtNumTypeA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumTypeA.TextChanged
        ' A value of 0 or less would index CurInfo at -1 or below, so the handler warns and stops.
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
            Exit Sub
        End If
        ' The count is written, and the form flagged modified, only when the parsed text differs.
        ' Refilling the box with the stored value therefore leaves bModified untouched.
        If CurInfo.Type1Count(iCurItem - 1) <> SafeCInt((txtNumTypeA.Text)) Then
            bModified = True
            CurInfo.Type1Count(iCurItem - 1) = SafeCInt((txtNumTypeA.Text))
        End If
        gridSummary.set_TextMatrix(iCurItem, 2, SafeCStr(CurInfo.Type1Count(iCurItem - 1)))
        ' The incentive is read back from CurInfo after the count is stored, so both the text box
        ' and grid column 5 show the total for the updated count.
        txtIncentive.Text = VB6.Format(CurInfo.TotalIncentive(iCurItem - 1), "$#,###.00")
        gridSummary.set_TextMatrix(iCurItem, 5, txtIncentive.Text)

    End Sub
    Private Sub txtNumTypeB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumTypeB.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtNumTypeB.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtNumTypeB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumTypeB.TextChanged
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
            Exit Sub
        End If
        ' Mirrors the Type A handler, with Type2Count shown in grid column 3.
        If CurInfo.Type2Count(iCurItem - 1) <> SafeCInt((txtNumTypeB.Text)) Then
            bModified = True
            CurInfo.Type2Count(iCurItem - 1) = SafeCInt((txtNumTypeB.Text))
        End If
        gridSummary.set_TextMatrix(iCurItem, 3, SafeCStr(CurInfo.Type2Count(iCurItem - 1)))
        txtIncentive.Text = VB6.Format(CurInfo.TotalIncentive(iCurItem - 1), "$#,###.00")
        gridSummary.set_TextMatrix(iCurItem, 5, txtIncentive.Text)

    End Sub
    Private Sub txtNumTypeC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumTypeC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        TBIntegerOnly((txtNumTypeC.Text), KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtNumTypeC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumTypeC.TextChanged
        If iCurItem <= 0 Then
            MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical, "CALRENEX")
            Exit Sub
        End If
        ' Mirrors the Type A handler, with Type3Count shown in grid column 4.
        If CurInfo.Type3Count(iCurItem - 1) <> SafeCInt((txtNumTypeC.Text)) Then
            bModified = True
            CurInfo.Type3Count(iCurItem - 1) = SafeCInt((txtNumTypeC.Text))
        End If
        gridSummary.set_TextMatrix(iCurItem, 4, SafeCStr(CurInfo.Type3Count(iCurItem - 1)))
        txtIncentive.Text = VB6.Format(CurInfo.TotalIncentive(iCurItem - 1), "$#,###.00")
        gridSummary.set_TextMatrix(iCurItem, 5, txtIncentive.Text)

    End Sub

    Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell
        ' Changing Col inside this handler can raise cell events again. The flag makes those
        ' nested calls return at once.
        If bGridClicked Then Exit Sub
        bGridClicked = True
        gridSummary.Redraw = False
        Dim col As Short
        ' Columns 1 to 5 of the entered row are painted with the selection colours. Column 0, the
        ' line-item number, keeps its normal look.
        For col = 1 To 5
            gridSummary.Col = col
            gridSummary.CellForeColor = gridSummary.ForeColorSel
            gridSummary.CellBackColor = gridSummary.BackColorSel
        Next
        gridSummary.Col = 1
        ' This causes the "selection changed" event to fire.  This is a hack to force that to
        ' happen
        cmbLineItem.SelectedIndex = gridSummary.Row - 1
        gridSummary.Redraw = True
        bGridClicked = False
    End Sub

    Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell
        If bGridClicked Then Exit Sub
        bGridClicked = True
        gridSummary.Redraw = False
        Dim col As Short
        ' Returns the row being left to the grid's normal colours, undoing the painting done in
        ' EnterCell.
        For col = 1 To 5
            gridSummary.Col = col
            gridSummary.CellForeColor = gridSummary.ForeColor
            gridSummary.CellBackColor = gridSummary.BackColor
        Next
        gridSummary.Redraw = True
        bGridClicked = False
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Data is saved and the window position stored before leaving for the main page.
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' After saving, the working database is copied and the form is reloaded from it, so the
        ' grid shows what was stored.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Going back also saves. The preliminary and application levels both return to the
        ' application scope form.
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                frmApplicationScope.DefInstance.ReturnFromForm("PeakOccupancySensor")
            Case SubmittalLevel.SUBMIT_APP
                frmApplicationScope.DefInstance.ReturnFromForm("PeakOccupancySensor")
            Case SubmittalLevel.SUBMIT_INSTALL
                frmInstallScope.DefInstance.ReturnFromForm("PeakOccupancySensor")
            Case SubmittalLevel.SUBMIT_1YEAR
                frmYear1Scope.DefInstance.ReturnFromForm("PeakOccupancySensor")
        End Select
    End Sub
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked

    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' Finish differs from Back only in this check: if it fails, nothing is saved and the form
        ' stays open.
        If Not CheckRequired(Me) Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
        Select Case iSubmitLevel
            Case SubmittalLevel.SUBMIT_PRELIM
                frmApplicationScope.DefInstance.ReturnFromForm("PeakOccupancySensor")
            Case SubmittalLevel.SUBMIT_APP
                frmApplicationScope.DefInstance.ReturnFromForm("PeakOccupancySensor")
            Case SubmittalLevel.SUBMIT_INSTALL
                frmInstallScope.DefInstance.ReturnFromForm("PeakOccupancySensor")
            Case SubmittalLevel.SUBMIT_1YEAR
                frmYear1Scope.DefInstance.ReturnFromForm("PeakOccupancySensor")
        End Select
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' WM_SYSCOMMAND with SC_CLOSE, which is the window's close command. When HandleQueryUnload
        ' returns False, the message is not passed on and the form stays open.
        If m.Msg = &H112S AndAlso (m.WParam.ToInt32() And &HFFF0) = &HF060 Then
            ' If the user clicks the X
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Only the three count boxes are toggled. The site name and incentive boxes keep their state.
    ''' </summary>
    Private Sub EnableInputs(ByVal bEnabled As Boolean)
        txtNumTypeA.Enabled = bEnabled
        txtNumTypeB.Enabled = bEnabled
        txtNumTypeC.Enabled = bEnabled
    End Sub
End Class
