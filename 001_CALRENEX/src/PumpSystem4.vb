' A data-entry sheet for a pumping-system measure that lists its operating modes in a read-only
' grid and edits one mode at a time through bound text and check controls. DoFormDisplay stores
' the IDs, and LoadData reads a PumpSystemMeasure from the working database and assigns it through
' the PumpSysMeasure setter. That setter builds a PSOperModeTable and rebinds the controls. The
' table listens to the measure's change events and rebuilds its rows, so edits in the detail
' controls show up in the grid. Navigation handlers validate and save, hide the form and clear
' m_MeasureInfo, so the Activated handler reloads from the database when the form is shown again.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports System.Windows.Forms
Imports System.Data

Friend Class PumpSystem4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid source that mirrors the measure's operating modes as preformatted strings, so every
    ''' column is String and numbers arrive already grouped, e.g. 1234.6 shows as "1,235". It stays
    ''' subscribed to the measure's events until UnbindHandlers is called.
    ''' </summary>
    Private Class PSOperModeTable
        Inherits DataTable

        Private m_MeasureInfo As PumpSystemMeasure
        Private m_BoundHandlers As Boolean

        Public Sub New(ByVal MeasureInfo As PumpSystemMeasure)
            m_MeasureInfo = MeasureInfo
            Dim formatter As New PumpSystemFormatter
            Columns.Add("ModeName", GetType(String))
            Columns.Add("IsOnPeak", GetType(String))
            Columns.Add("AvgFlowRate", GetType(String))
            Columns.Add("HoursPerYear", GetType(String))
            Columns.Add("GallonsPerYear", GetType(String))
            TableName = "PSOperMode"
            Clear()
            BeginLoadData()
            For i As Integer = 1 To m_MeasureInfo.NumOperModes
                Dim row As DataRow = NewRow
                row(0) = m_MeasureInfo.OperModes(i - 1).ModeName
                row(1) = IIf(m_MeasureInfo.OperModes(i - 1).IsOnPeak, "Yes", "No")
                row(2) = Format(m_MeasureInfo.OperModes(i - 1).AvgFlowRate, "#,##0")
                row(3) = Format(m_MeasureInfo.OperModes(i - 1).HoursPerYear, "#,##0")
                row(4) = Format(m_MeasureInfo.OperModes(i - 1).GallonsPerYear, "#,##0")
                Rows.Add(row)
            Next
            ' Subscribes to a fixed eight OperModes entries whatever NumOperModes is, so OperModes
            ' must hold at least eight elements. Modes past the visible count still trigger a
            ' rebuild when they change.
            For j As Integer = 1 To 8
                AddHandler m_MeasureInfo.OperModes(j - 1).ModeNameChanged, AddressOf DataChanged
                AddHandler m_MeasureInfo.OperModes(j - 1).IsOnPeakChanged, AddressOf DataChanged
                AddHandler m_MeasureInfo.OperModes(j - 1).AvgFlowRateChanged, AddressOf DataChanged
                AddHandler m_MeasureInfo.OperModes(j - 1).HoursPerYearChanged, AddressOf DataChanged
            Next
            AddHandler m_MeasureInfo.NumOperModesChanged, AddressOf NumOperModesChanged
            m_BoundHandlers = True
            EndLoadData()
        End Sub

        ''' <summary>
        ''' Rebuilds every row after the mode count changes, and also writes back GallonsPerYear =
        ''' AvgFlowRate × HoursPerYear × 60. For example, 100 × 2,000 × 60 = 12,000,000, shown as
        ''' "12,000,000". The constructor only displays the stored GallonsPerYear; it does not
        ''' recompute it.
        ''' </summary>
        Private Sub NumOperModesChanged(ByVal sender As Object, ByVal e As EventArgs)
            Clear()
            BeginLoadData()
            For i As Integer = 1 To m_MeasureInfo.NumOperModes
                Dim row As DataRow = NewRow
                row(0) = m_MeasureInfo.OperModes(i - 1).ModeName
                row(1) = IIf(m_MeasureInfo.OperModes(i - 1).IsOnPeak, "Yes", "No")
                row(2) = Format(m_MeasureInfo.OperModes(i - 1).AvgFlowRate, "#,##0")
                row(3) = Format(m_MeasureInfo.OperModes(i - 1).HoursPerYear, "#,##0")
                m_MeasureInfo.OperModes(i - 1).GallonsPerYear = m_MeasureInfo.OperModes(i - 1).AvgFlowRate * m_MeasureInfo.OperModes(i - 1).HoursPerYear * 60
                row(4) = Format(m_MeasureInfo.OperModes(i - 1).GallonsPerYear, "#,##0")
                Rows.Add(row)
            Next
            EndLoadData()
        End Sub

        ''' <summary>
        ''' Fires on any name, on-peak, flow or hours change of any subscribed mode, and regenerates
        ''' the whole table. It recomputes GallonsPerYear the same way as NumOperModesChanged.
        ''' </summary>
        Private Sub DataChanged(ByVal sender As Object, ByVal e As EventArgs)
            Clear()
            BeginLoadData()
            For i As Integer = 1 To m_MeasureInfo.NumOperModes
                Dim row As DataRow = NewRow
                row(0) = m_MeasureInfo.OperModes(i - 1).ModeName
                row(1) = IIf(m_MeasureInfo.OperModes(i - 1).IsOnPeak, "Yes", "No")
                row(2) = Format(m_MeasureInfo.OperModes(i - 1).AvgFlowRate, "#,##0")
                row(3) = Format(m_MeasureInfo.OperModes(i - 1).HoursPerYear, "#,##0")
                m_MeasureInfo.OperModes(i - 1).GallonsPerYear = m_MeasureInfo.OperModes(i - 1).AvgFlowRate * m_MeasureInfo.OperModes(i - 1).HoursPerYear * 60
                row(4) = Format(m_MeasureInfo.OperModes(i - 1).GallonsPerYear, "#,##0")
                Rows.Add(row)
            Next
            EndLoadData()
        End Sub

        ''' <summary>
        ''' Because MyBase.OnColumnChanged is not called, ColumnChanged subscribers are never told
        ''' of cell changes in this table.
        ''' </summary>
        Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
            'prevents crash when updating Ave Flow Rate
        End Sub

        ''' <summary>
        ''' Detaches the same handlers the constructor attached. m_BoundHandlers makes a second call
        ''' do nothing. The owning form must call this before dropping the table, otherwise the old
        ''' table keeps rebuilding itself on every measure change.
        ''' </summary>
        Public Sub UnbindHandlers()
            If m_BoundHandlers Then
                For i As Integer = 1 To 8
                    RemoveHandler m_MeasureInfo.OperModes(i - 1).ModeNameChanged, AddressOf DataChanged
                    RemoveHandler m_MeasureInfo.OperModes(i - 1).IsOnPeakChanged, AddressOf DataChanged
                    RemoveHandler m_MeasureInfo.OperModes(i - 1).AvgFlowRateChanged, AddressOf DataChanged
                    RemoveHandler m_MeasureInfo.OperModes(i - 1).HoursPerYearChanged, AddressOf DataChanged
                Next
                RemoveHandler m_MeasureInfo.NumOperModesChanged, AddressOf NumOperModesChanged
                m_BoundHandlers = False
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Single shared instance used by the navigation code, e.g. PumpSystem5.DefInstance here.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As PumpSystem4
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' IDs saved by DoFormDisplay and handed unchanged to the next or edit sheet.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short

    Private m_MeasureInfo As PumpSystemMeasure
    Private m_DayTypeTable As PSOperModeTable
    Private iInstType As GlobalVars.InstallType

    ''' <summary>
    ''' Grid column whose Edit override does nothing, so cells cannot be edited in place. Values
    ''' change only through the detail controls bound in RebindControls.
    ''' </summary>
    Private Class ReadonlyColumn
        Inherits DataGridTextBoxColumn

        Public Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
            ' Do nothing.  makes this column uneditable.
        End Sub

    End Class

    Public Shared Property DefInstance() As PumpSystem4
        Get
            ' Creates a new form when none exists or the previous one was disposed, so callers
            ' always get a usable instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem4()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As PumpSystem4)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a non-Nothing measure rebuilds everything that depends on it, in this order: drop
    ''' the control bindings, force at least one mode, unhook the old table, build a new table,
    ''' rebind. Assigning Nothing only clears the field.
    ''' </summary>
    Private Property PumpSysMeasure() As PumpSystemMeasure
        Get
            PumpSysMeasure = m_MeasureInfo
        End Get
        Set(ByVal Value As PumpSystemMeasure)
            m_MeasureInfo = Value
            If m_MeasureInfo Is Nothing = False Then
                UnbindControls()
                ' Guarantees the mode selector and cmbCurDay have at least one entry, so
                ' RebindControls can index OperModes(0).
                If m_MeasureInfo.NumOperModes = 0 Then m_MeasureInfo.NumOperModes = 1
                If m_DayTypeTable Is Nothing = False Then
                    m_DayTypeTable.UnbindHandlers()
                End If
                m_DayTypeTable = New PSOperModeTable(m_MeasureInfo)
                RebindControls()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The grid table style is added after LoadData. Its MappingName must equal the table's
    ''' TableName "PSOperMode", or the DataGrid ignores the style and shows default columns.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim DataGridTableStyle1 As DataGridTableStyle
        SpcNavBar1.FinishEnabled = False
        bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        'Save this for future reference
        iInstType = LookupMeasureInstallType(iCurMeasureID)
        Call SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_PUMPING_SYSTEM), "Sheet 4")
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", Nothing)
        Me.Visible = True
        LoadData()
        bModifiedInit = False

        DataGridTableStyle1 = New DataGridTableStyle
        DataGridTableStyle1.MappingName = "PSOperMode"
        DataGridTableStyle1.HeaderBackColor = DataGrid1.HeaderBackColor
        DataGridTableStyle1.HeaderFont = DataGrid1.HeaderFont
        DataGridTableStyle1.HeaderForeColor = DataGrid1.HeaderForeColor

        Dim column1 As DataGridTextBoxColumn = New ReadonlyColumn
        column1.MappingName = "ModeName"
        column1.HeaderText = "Description"
        column1.Width = 200
        DataGridTableStyle1.GridColumnStyles.Add(column1)
        column1 = New ReadonlyColumn
        column1.MappingName = "IsOnPeak"
        column1.HeaderText = "On-Peak"
        column1.Width = 80
        DataGridTableStyle1.GridColumnStyles.Add(column1)
        column1 = New ReadonlyColumn
        column1.MappingName = "AvgFlowRate"
        column1.HeaderText = "Average Flow Rate"
        column1.Width = 120
        DataGridTableStyle1.GridColumnStyles.Add(column1)
        column1 = New ReadonlyColumn
        column1.MappingName = "HoursPerYear"
        column1.HeaderText = "Hours/Year"
        column1.Width = 80
        DataGridTableStyle1.GridColumnStyles.Add(column1)
        column1 = New ReadonlyColumn
        column1.MappingName = "GallonsPerYear"
        column1.HeaderText = "Gallons/Year"
        column1.Width = 80
        DataGridTableStyle1.GridColumnStyles.Add(column1)
        DataGrid1.TableStyles.Add(DataGridTableStyle1)
        ' In step-by-step entry, a result of 1 from ProcessStepByStep advances at once through the
        ' same handler as Next, so CheckFatal and CheckFields still run.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always loads a fresh object rather than reusing m_MeasureInfo, and the property assignment
    ''' then rebuilds the table and bindings.
    ''' </summary>
    Private Sub LoadData()
        Dim MeasureInfo As PumpSystemMeasure = New PumpSystemMeasure
        UnbindControls()
        MeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        PumpSysMeasure = MeasureInfo
    End Sub

    Private Sub SaveData()
        m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Sub PumpSystem4_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)

        ' m_MeasureInfo is Nothing after leaving through Next or Edit Oper. Modes, so returning to
        ' this form reloads data that the other sheets may have changed.
        If m_MeasureInfo Is Nothing Then LoadData()
    End Sub
    Private Sub PumpSystem4_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub PumpSystem4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim formatter As New PumpSystemFormatter

        SetFormColors(Me)

        cmbUnits.Items.Clear()
        ' Exactly two unit entries, DAILY then YEARLY, in formatter text. cmbUnits.Text must match
        ' one of these for the selection and the parse to work.
        cmbUnits.Items.Add(formatter.Format("Enum", PumpSystemMeasure.OperatingUnits.DAILY, Nothing))
        cmbUnits.Items.Add(formatter.Format("Enum", PumpSystemMeasure.OperatingUnits.YEARLY, Nothing))

        PositionForm(Me, False)
        FormStack.SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'Trap the window closing
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If HandleQueryUnload(Me) = False Then Return
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' With the default -1 this does a full rebind: grid source, mode count, units and the current
    ''' mode. With a mode index it only moves the detail controls to that mode.
    ''' </summary>
    Private Sub RebindControls(Optional ByVal CurDayType As Integer = -1)
        Dim DayInfo As PumpSystemOperMode
        Dim formatter As New PumpSystemFormatter
        Dim CurMgr As CurrencyManager
        Dim CurView As DataView

        If (m_MeasureInfo Is Nothing) Then
            Exit Sub
        End If

        If CurDayType < 0 Then
            ' New installs are always forced to DAILY units before cmbUnits is filled from the
            ' measure.
            If (iInstType = InstallType.NEW_INSTALL) Then
                m_MeasureInfo.Units = PumpSystemMeasure.OperatingUnits.DAILY
            End If
            DataGrid1.DataSource = m_DayTypeTable
            CurMgr = CType(Me.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember), CurrencyManager)
            CurView = CType(CurMgr.List, DataView)
            ' The grid cannot add or delete rows; the row count follows NumOperModes only.
            CurView.AllowNew = False
            CurView.AllowDelete = False
            cmbNumDayTypes.Text = m_MeasureInfo.NumOperModes
            ' The handlers are called directly so NumOperModes, the cmbCurDay items and Units are
            ' resynced from the combo text now.
            cmbNumDayTypes_SelectedIndexChanged(Me, New System.EventArgs())
            cmbUnits.Text = formatter.Format("Enum", m_MeasureInfo.Units, Nothing)
            cmbUnits_SelectedIndexChanged(Me, New System.EventArgs())
            ' cmbCurDay.SelectedIndex is valid here because the mode-count handler has just
            ' selected 0 or a surviving index.
            DayInfo = m_MeasureInfo.OperModes(cmbCurDay.SelectedIndex)
        Else
            DayInfo = m_MeasureInfo.OperModes(CurDayType)
        End If
        ' Bindings are cleared first, because WinForms rejects a second binding to the same
        ' control property.
        ClearBindings(txtModeName)
        ClearBindings(chkHasWeekdayOps)
        ClearBindings(txtAvgFlowRate)

        txtModeName.DataBindings.Add("Text", DayInfo, "ModeName")
        chkHasWeekdayOps.DataBindings.Add("Checked", DayInfo, "IsOnPeak")
        txtAvgFlowRate.DataBindings.Add(New FormattedBinding("Text", DayInfo, "AvgFlowRate", "#,##0"))
    End Sub
    ''' <summary>
    ''' Only the form's direct child controls are cleared; controls nested inside containers keep
    ''' their bindings.
    ''' </summary>
    Private Sub UnbindControls()
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.DataBindings.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Non-fatal checks. Only the first blank mode name is reported, and the user may continue by
    ''' answering Yes.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim Response As MsgBoxResult
        Dim Warning As String = ""
        Dim i As Integer

        For i = 0 To m_MeasureInfo.NumOperModes - 1
            If Trim(m_MeasureInfo.OperModes(i).ModeName) = "" Then
                Warning = ",Description; " & "Blank Field for 1 or more Operating Modes"
                Exit For
            End If
        Next
        'Warn about unusual situations
        If Warning <> "" Then
            Dim Mess As String = "The following warning(s) were found:"
            Dim Mess2 As String = vbCrLf & "Would you like to continue anyway?"
            ' Each message starts with a comma. Mid drops the first one, and every remaining comma
            ' becomes a new tab-indented line, so ",A,B" displays as "\r\n\tA\r\n\tB".
            Warning = Mid(Warning, 2)
            Warning = vbCrLf & vbTab & Replace(Warning, ",", vbCrLf & vbTab)
            Response = MsgBox(Mess & Warning & Mess2, _
                MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "CALRENEX")
            CheckFields = Response = MsgBoxResult.Yes
        Else
            CheckFields = True
        End If
    End Function
    ''' <summary>
    ''' Blocking checks. Missing selections stop at the first problem and move focus. The data
    ''' checks are collected into one message and return False so navigation is refused.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim Mess As String
        Dim Err As String
        Dim i As Integer
        If cmbNumDayTypes.SelectedIndex = -1 Then
            Mess = "You must specify the number of Operating Modes."
            MsgBox(Mess, MsgBoxStyle.Critical, "CALRENEX")
            cmbNumDayTypes.Focus()
            CheckFatal = False
            Exit Function
        End If

        If cmbUnits.SelectedIndex = -1 Then
            Mess = "You must specify Operating Hour Input."
            MsgBox(Mess, MsgBoxStyle.Critical, "CALRENEX")
            CheckFatal = False
            Exit Function
        End If

        Err = ""
        For i = 0 To m_MeasureInfo.NumOperModes - 1
            If m_MeasureInfo.OperModes(i).AvgFlowRate <= 0 Then
                Err = ",Average Flow Rate must be greater than zero"
                Exit For
            End If
        Next

        ' The design-flow comparison only runs when every flow is positive, so at most one flow
        ' error is reported. The hours error is appended with &= and can appear alongside it.
        If Err = "" Then
            For i = 0 To m_MeasureInfo.NumOperModes - 1
                If m_MeasureInfo.OperModes(i).AvgFlowRate > m_MeasureInfo.Site.Flow Then
                    Err = ",Average Flow Rate must be less than or equal to System Design Flow" & _
                        " (" & m_MeasureInfo.Site.Flow & ")"
                    Exit For
                End If
            Next
        End If

        For i = 0 To m_MeasureInfo.NumOperModes - 1
            If m_MeasureInfo.OperModes(i).HoursPerYear = 0 Then
                Err &= ",Missing Hours/Year for one or more operating modes (Click on 'Edit. Oper. Modes' button)"
                Exit For
            End If
        Next

        If Err <> "" Then
            Mess = "You must fix the following error(s) before continuing:"
            Err = Mid(Err, 2)
            Err = vbCrLf & vbTab & Replace(Err, ",", vbCrLf & vbTab)
            MsgBox(Mess & Err, MsgBoxStyle.Critical, "CALRENEX")
            CheckFatal = False
        Else
            CheckFatal = True
        End If
    End Function

    ''' <summary>
    ''' Syncs the mode count with cmbNumDayTypes and resizes cmbCurDay to labels 1..N while keeping
    ''' the current index when it still exists. For example, shrinking from 5 to 3 removes indices 4
    ''' and 3, and a selected index of 4 falls back to 0. Growing from 2 to 4 adds labels 3 and 4.
    ''' </summary>
    Private Sub cmbNumDayTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumDayTypes.SelectedIndexChanged
        Dim Index As Integer
        Dim NewIndex As Integer

        If Me.m_MeasureInfo Is Nothing Then
            Exit Sub
        End If
        NewIndex = Math.Max(0, cmbCurDay.SelectedIndex)
        ' Writing NumOperModes raises NumOperModesChanged, which makes PSOperModeTable rebuild its
        ' rows.
        m_MeasureInfo.NumOperModes = SafeCInt(cmbNumDayTypes.Text)
        If cmbCurDay.Items.Count < m_MeasureInfo.NumOperModes Then
            For Index = cmbCurDay.Items.Count + 1 To m_MeasureInfo.NumOperModes
                cmbCurDay.Items.Add(Index)
            Next
        ElseIf cmbCurDay.Items.Count > m_MeasureInfo.NumOperModes Then
            For Index = cmbCurDay.Items.Count - 1 To m_MeasureInfo.NumOperModes Step -1
                cmbCurDay.Items.RemoveAt(Index)
            Next
        End If
        If NewIndex < cmbCurDay.Items.Count Then
            cmbCurDay.SelectedIndex = NewIndex
        Else
            cmbCurDay.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnits.SelectedIndexChanged
        If Me.m_MeasureInfo Is Nothing Then
            Exit Sub
        End If
        Dim formatter As New PumpSystemFormatter
        Dim Dummy As PumpSystemMeasure.OperatingUnits

        ' The target enum type is taken from the current Units value, and the combo text is
        ' converted back into that type.
        Dummy = PumpSystemFormatter.Parse(CType(m_MeasureInfo.Units, Object).GetType(), cmbUnits.Text)
        m_MeasureInfo.Units = Dummy
    End Sub

    ''' <summary>
    ''' Clicking a grid row selects the same mode in cmbCurDay. That combo's handler then rebinds
    ''' the detail controls, so grid, combo and fields stay on one mode.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        cmbCurDay.SelectedIndex = DataGrid1.CurrentCell.RowNumber
        DataGrid1.CurrentRowIndex = cmbCurDay.SelectedIndex
        DataGrid1.Select(cmbCurDay.SelectedIndex)
    End Sub
    Private Sub cmbCurDay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurDay.SelectedIndexChanged
        DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
        DataGrid1.CurrentRowIndex = cmbCurDay.SelectedIndex
        DataGrid1.Select(cmbCurDay.SelectedIndex)
        ' Moves the detail controls to the chosen mode; edits there raise events that refresh the
        ' grid.
        RebindControls(cmbCurDay.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Skips CheckFatal, so it can be used before hours are entered. The Hours/Year error message
    ''' points users to this button.
    ''' </summary>
    Private Sub cmdOperModeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOperModeEdit.Click

        If Not CheckFields() Then Return

        ' The data is saved before PumpSystem5 opens so that form reads the current values from
        ' the working database.
        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        PumpSystem5.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False
        '(after save) must clear the measure info
        'to avoid an extra (incorrect) pass through the Setter
        m_MeasureInfo = Nothing
        PumpSystem5.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Saves the sheet, copies the working database back, then reloads so the table and bindings
    ''' reflect the stored data.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Going back saves whatever has been entered without running the validation checks.
        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckFatal() Then Return

        If Not CheckFields() Then Return

        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        PumpSystem6.DefInstance.Show()
        PushForm(Me)
        Me.Visible = False
        ' Cleared for the same reason as in cmdOperModeEdit_Click; the Activated handler reloads
        ' when the user returns.
        m_MeasureInfo = Nothing
        PumpSystem6.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' DoFormDisplay sets FinishEnabled to False, so this handler is not reached from the
    ''' navigation bar on this sheet.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

End Class
