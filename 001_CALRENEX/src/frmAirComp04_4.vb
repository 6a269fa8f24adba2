' Shows and saves one sheet of an air compressor measure wizard, where a user sets up to several
' operating day types and the profile units. DoFormDisplay records the project, sponsor, site and
' measure IDs and reads the install type. LoadData then builds an AirCompressorMeasure, and the
' AirCompMeasure setter wraps it in an ACDayTypeTable shown in a read-only grid. The current day
' type is bound to text boxes for editing. The measure raises change events, and the table
' rebuilds its rows from them, so grid and text boxes stay in step. The navigation bar handlers
' save to the working database and then either move on to another sheet or leave the wizard.
#Region "Compile Options"

Option Strict Off
Option Explicit On

#End Region

Imports VB = Microsoft.VisualBasic
Friend Class frmAirComp04_4
	Inherits System.Windows.Forms.Form

	' Holds information on current IDs that are passed to other forms
    Public Shared Property DefInstance() As frmAirComp04_4
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAirComp04_4()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmAirComp04_4)
            m_vb6FormDefInstance = value
        End Set
    End Property
    Private Shared m_vb6FormDefInstance As frmAirComp04_4
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' IDs received in DoFormDisplay and passed unchanged to the next sheet's DoFormDisplay.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short

	Private m_MeasureInfo As AirCompressorMeasure
    ''' <summary>
    ''' Assigning a measure unbinds every control and forces at least one day type. It detaches the
    ''' old table's event handlers so the old measure stops rebuilding a discarded table, wraps the
    ''' measure in a fresh table, and then does a full rebind. Assigning Nothing only stores it.
    ''' </summary>
    Private Property AirCompMeasure() As AirCompressorMeasure
        Get
            Return m_MeasureInfo
        End Get
        Set(ByVal Value As AirCompressorMeasure)
            m_MeasureInfo = Value
            If Not m_MeasureInfo Is Nothing Then
                UnbindControls()
                If m_MeasureInfo.NumDayTypes = 0 Then
                    m_MeasureInfo.NumDayTypes = 1
                End If
                If Not m_DayTypeTable Is Nothing Then
                    m_DayTypeTable.UnbindHandlers()
                End If
                m_DayTypeTable = New ACDayTypeTable(m_MeasureInfo)
                RebindControls()
            End If
        End Set
    End Property

    Private m_DayTypeTable As ACDayTypeTable

    Private iInstType As GlobalVars.InstallType


    ''' <summary>
    ''' Must be called after construction to load a given measure. Adds the grid table style each
    ''' time it runs, and in step-by-step entry mode may invoke the Finish handler directly.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        'reset the dirty flag here to false before loading the
        'base data values

        SpcNavBar1.FinishEnabled = False

        ' Kept True while values are loaded and bound, so the loading itself is not treated as a
        ' user modification.
        GlobalVars.bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = DatabaseFuncs.LookupMeasureInstallType(iCurMeasureID)

        If iInstType = GlobalVars.InstallType.NEW_INSTALL Then
            ' new equip needs day type operating hours

            Dim aFormatter As New AirCompressorFormatter()
            ' Items are removed by the same formatted text Form_Load adds them with. A new install
            ' is left with only ACFM, which RebindControls also forces into the measure.
            cmbUnits.Items.Remove(aFormatter.Format("Enum", AirCompressorMeasure.ProfileUnits.KW, Nothing))
            cmbUnits.Items.Remove(aFormatter.Format("Enum", AirCompressorMeasure.ProfileUnits.KW_COMPRESSOR, Nothing))

            pnlNewInstall.Visible = True

        Else
            pnlNewInstall.Visible = False
        End If

        Utils.SetFormHeader(Me, DatabaseFuncs.MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet 5")

        ' and load up any data currently present in the database
        LoadData()

        GlobalVars.bModifiedInit = False
        Me.Visible = True

        Dim grid As New DataGridTableStyle
        ' Must equal the ACDayTypeTable TableName ("ACDayType") or the grid ignores this style and
        ' shows default columns.
        grid.MappingName = "ACDayType"

        grid.HeaderBackColor = DataGrid1.HeaderBackColor
        grid.HeaderFont = DataGrid1.HeaderFont
        grid.HeaderForeColor = DataGrid1.HeaderForeColor

        ' ReadonlyColumn cells cannot be edited in the grid, so day types are changed only through
        ' the bound text boxes below it.
        Dim Col As New ReadonlyColumn
        Col.MappingName = "ModeName"
        Col.HeaderText = "Description"
        Col.Width = 220
        grid.GridColumnStyles.Add(Col)

        Col = New ReadonlyColumn
        Col.MappingName = "HasWeekdayOps"
        Col.HeaderText = "Weekday Operation?"
        Col.Width = 130
        grid.GridColumnStyles.Add(Col)

        Col = New ReadonlyColumn
        Col.MappingName = "DaysPerWeek"
        Col.HeaderText = "Days/Week"
        Col.Width = 100
        grid.GridColumnStyles.Add(Col)

        Col = New ReadonlyColumn
        Col.MappingName = "WeeksPerYear"
        Col.HeaderText = "Weeks/Year"
        Col.Width = 100
        grid.GridColumnStyles.Add(Col)

        DataGrid1.TableStyles.Add(grid)


        ' INPUT CHECK CODE
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then

            ' A return value of 1 from the step-by-step routine is treated as the user finishing
            ' the sheet.
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
                cmdOK_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub


    ''' <summary>
    ''' Loads into a temporary object and then assigns it through AirCompMeasure, so the setter
    ''' rebuilds the table and bindings around the new data.
    ''' </summary>
    Private Sub LoadData()
        Dim TmpMeasure As New AirCompressorMeasure

        UnbindControls()

        TmpMeasure.LoadFromDB(iCurMeasureID, GlobalVars.WorkingDatabase)
        AirCompMeasure = TmpMeasure
    End Sub

    Private Sub SaveData()
        m_MeasureInfo.SaveToDB(iCurMeasureID, GlobalVars.WorkingDatabase)
    End Sub

    Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        Utils.PositionForm(Me, False)

        ' Navigating forward sets m_MeasureInfo to Nothing, so coming back here reloads from the
        ' working database and picks up what later sheets saved.
        If m_MeasureInfo Is Nothing Then
            LoadData()
        End If

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AirCompFormatter As New AirCompressorFormatter()

        Utils2.SetFormColors(Me)

        cmbUnits.Items.Clear()
        ' Item order is KW, KW_COMPRESSOR, ACFM. cmbUnits is later read back by text, not by
        ' index.
        cmbUnits.Items.Add(AirCompFormatter.Format("Enum", AirCompressorMeasure.ProfileUnits.KW, Nothing))
        cmbUnits.Items.Add(AirCompFormatter.Format("Enum", AirCompressorMeasure.ProfileUnits.KW_COMPRESSOR, Nothing))
        cmbUnits.Items.Add(AirCompFormatter.Format("Enum", AirCompressorMeasure.ProfileUnits.ACFM, Nothing))

        Utils.PositionForm(Me, False)

        FormStack.SetToolTips(Me)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)


        ' Handle X out behaviour for Form.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            ' When X is clicked, WM_SYSCOMMAND. 

            If Not Utils.HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' With no argument (-1) it does a full rebind: grid source, day type count, units and the
    ''' current day type. With an index it only rebinds the edit boxes to that day type, for example
    ''' 1 binds them to DayTypes(1), shown as "2" in cmbCurDay.
    ''' </summary>
    Private Sub RebindControls(Optional ByVal CurDayType As Integer = -1)
        Dim DayType As AirCompressorDayType
        Dim Formatter As New AirCompressorFormatter()

        If m_MeasureInfo Is Nothing Then
            Exit Sub
        End If

        If CurDayType < 0 Then

            If iInstType = GlobalVars.InstallType.NEW_INSTALL Then
                m_MeasureInfo.Units = AirCompressorMeasure.ProfileUnits.ACFM
            End If

            DataGrid1.DataSource = m_DayTypeTable

            Dim mgr As CurrencyManager
            mgr = CType(BindingContext(DataGrid1.DataSource, DataGrid1.DataMember), CurrencyManager)

            Dim dv As DataView
            ' A DataTable bound to the grid is exposed through a DataView. Turning off add and
            ' delete keeps the grid row count tied to NumDayTypes.
            dv = mgr.List
            dv.AllowNew = False
            dv.AllowDelete = False


            cmbNumDayTypes.Text = CStr(m_MeasureInfo.NumDayTypes)
            ' The handlers are called explicitly because setting Text alone may not raise
            ' SelectedIndexChanged. The day type handler also sets cmbCurDay.SelectedIndex, which
            ' triggers a nested partial rebind.
            cmbNumDayTypes_SelectedIndexChanged(Me, New System.EventArgs())

            cmbUnits.Text = Formatter.Format("Enum", m_MeasureInfo.Units, Nothing)
            cmbUnits_SelectedIndexChanged(Me, New System.EventArgs())

            DayType = m_MeasureInfo.DayTypes(cmbCurDay.SelectedIndex)
        Else
            DayType = m_MeasureInfo.DayTypes(CurDayType)
        End If

        ' Existing bindings are cleared first because WinForms throws when a second binding is
        ' added for the same property of a control.
        ClearBindings(txtModeName)
        ClearBindings(chkHasWeekdayOps)
        ClearBindings(txtDaysPerWeek)
        ClearBindings(txtWeeksPerYear)

        ClearBindings(txtAverageFlow)
        ClearBindings(txtPeakFlow)
        ClearBindings(txtHoursPerDay)

        txtModeName.DataBindings.Add("Text", DayType, "ModeName")
        chkHasWeekdayOps.DataBindings.Add("Checked", DayType, "HasWeekdayOps")
        txtDaysPerWeek.DataBindings.Add("Text", DayType, "DaysPerWeek")
        txtWeeksPerYear.DataBindings.Add("Text", DayType, "WeeksPerYear")

        txtAverageFlow.DataBindings.Add("Text", DayType, "AverageFlow")
        txtPeakFlow.DataBindings.Add("Text", DayType, "PeakFlow")
        txtHoursPerDay.DataBindings.Add("Text", DayType, "HoursPerDay")
    End Sub

    ''' <summary>
    ''' Clears bindings only on controls directly in the form's Controls collection. Controls held
    ''' inside a container such as a panel are not reached by this loop.
    ''' </summary>
    Private Sub UnbindControls()
        Dim Control As Control

        For Each Control In Controls
            Control.DataBindings.Clear()
        Next Control
    End Sub

    ''' <summary>
    ''' Resizes cmbCurDay to match the count typed or chosen, then restores the previous selection
    ''' if it still exists. For example, going from 4 to 2 removes indexes 3 and 2, and a prior
    ''' selection at index 3 falls back to 0.
    ''' </summary>
    Private Sub cmbNumDayTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumDayTypes.SelectedIndexChanged
        Dim OldDayTypeIndex As Integer
        Dim CurDayType As Integer

        If m_MeasureInfo Is Nothing Then
            Exit Sub
        End If

        ' save for later
        OldDayTypeIndex = System.Math.Max(0, cmbCurDay.SelectedIndex)


        ' The new count goes through the measure, and ACDayTypeTable listens for
        ' NumDayTypesChanged to rebuild the grid rows.
        m_MeasureInfo.NumDayTypes = Utils.SafeCInt(cmbNumDayTypes.Text)

        If cmbCurDay.Items.Count < m_MeasureInfo.NumDayTypes Then
            For CurDayType = cmbCurDay.Items.Count + 1 To m_MeasureInfo.NumDayTypes
                ' Items are 1-based labels, while SelectedIndex is used as the 0-based DayTypes
                ' index.
                cmbCurDay.Items.Add(CurDayType)
            Next CurDayType
        ElseIf cmbCurDay.Items.Count > m_MeasureInfo.NumDayTypes Then
            For CurDayType = cmbCurDay.Items.Count - 1 To m_MeasureInfo.NumDayTypes Step -1
                cmbCurDay.Items.RemoveAt(CurDayType)
            Next CurDayType
        End If

        If OldDayTypeIndex < cmbCurDay.Items.Count Then
            cmbCurDay.SelectedIndex = OldDayTypeIndex
        Else
            cmbCurDay.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnits.SelectedIndexChanged
        If m_MeasureInfo Is Nothing Then
            Exit Sub
        End If

        Dim AirCompFormatter As New AirCompressorFormatter()
        Dim NewUnits As AirCompressorMeasure.ProfileUnits
        ' Converts the displayed text back to the enum with the shared Parse, which is the reverse
        ' of the Format call used to fill the list.
        NewUnits = CInt(AirCompressorFormatter.Parse(GetType(AirCompressorMeasure.ProfileUnits), (cmbUnits.Text)))


        m_MeasureInfo.Units = NewUnits

    End Sub

    ''' <summary>
    ''' Sums DaysPerWeek times WeeksPerYear over the active day types only and compares the result
    ''' with 365 days. For example, 5×52 + 2×52 = 364 passes, while 5×52 + 2×53 = 366 fails.
    ''' </summary>
    Private Function TotalHoursOK() As Boolean

        Dim TotalHours As Double
        Dim CurDayType As Integer

        TotalHours = 0
        For CurDayType = 0 To m_MeasureInfo.NumDayTypes - 1

            TotalHours = TotalHours + (m_MeasureInfo.DayTypes(CurDayType).DaysPerWeek * m_MeasureInfo.DayTypes(CurDayType).WeeksPerYear)

        Next CurDayType

        If TotalHours <= 365 Then
            TotalHoursOK = True
        Else
            TotalHoursOK = False
        End If

    End Function

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' Clicking a grid row moves cmbCurDay, and its handler rebinds the edit boxes to that day
        ' type. The row is then highlighted again.
        cmbCurDay.SelectedIndex = Me.DataGrid1.CurrentCell.RowNumber

        DataGrid1.CurrentRowIndex = cmbCurDay.SelectedIndex
        DataGrid1.Select(cmbCurDay.SelectedIndex)
    End Sub

    Private Sub cmbCurDay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurDay.SelectedIndexChanged
        ' Unselects the old highlighted row first so that only the current day type's row stays
        ' selected.
        DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
        DataGrid1.CurrentRowIndex = cmbCurDay.SelectedIndex

        DataGrid1.Select(cmbCurDay.SelectedIndex)

        RebindControls(cmbCurDay.SelectedIndex)
    End Sub

    Private Function CheckRanges() As Boolean

        If TotalHoursOK() = False Then
            MsgBox("You have entered more than 365 days of operating data.  Please correct this before continuing.")
            CheckRanges = False
        Else
            CheckRanges = True
        End If

    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub

    ''' <summary>
    ''' Requires the required-field check and the day total check to pass before saving. Existing
    ''' equipment goes to sheet 04_5 starting at day type 1. A new install calculates savings and
    ''' goes to the results form.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        Dim MsgString As String

        If Not Utils.CheckRequired(Me) Then Exit Sub

        If Not CheckRanges() Then Exit Sub

        SaveData()

        Utils.SavePosition(Me, False)

        UnbindControls()

        If iInstType <> GlobalVars.InstallType.NEW_INSTALL Then

            frmAirComp04_5.DefInstance.DayTypeNum = 1
            frmAirComp04_5.DefInstance.IsExisting = True
            frmAirComp04_5.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False

            ' Cleared directly, bypassing the setter, before the next sheet loads. Form_Activated
            ' then reloads this sheet when it is shown again.
            m_MeasureInfo = Nothing
            frmAirComp04_5.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

        Else
            m_MeasureInfo.CalcSavings(iInstType)

            If m_MeasureInfo.ReportMessages <> "" Then
                MsgString = "The following warnings were encountered while calculating measure results:" & vbNewLine & vbNewLine
                MsgString = MsgString & m_MeasureInfo.ReportMessages & vbNewLine & vbNewLine
                MsgString = MsgString & "Would you like to continue?"

                ' Answering No keeps the user here. UnbindControls has already cleared the
                ' bindings, so the current day type is bound again.
                If MsgBox(MsgString, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    RebindControls(cmbCurDay.SelectedIndex)
                    Exit Sub
                End If

            End If


            frmAirComp04_res.DefInstance.Show()
            FormStack.PushForm(Me)
            Me.Visible = False

            UnbindControls()

            m_MeasureInfo = Nothing
            frmAirComp04_res.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Going back saves unchecked edits to the working database without running CheckRequired
        ' or CheckRanges.
        Me.SaveData()
        Utils.SavePosition(Me, False)

        UnbindControls()

        FormStack.GotoPrevPage(Me)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' copy the working DB back to the measure DB so that the changes are written to disk

        DatabaseFuncs.CopyFromWorkingDB(Nothing)

        LoadData()


    End Sub

	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")

    End Sub

    ''' <summary>
    ''' DataTable mirror of the measure's day types, with every column stored as display strings,
    ''' for example HasWeekdayOps as "Yes" or "No". Any change event clears it and rebuilds every
    ''' row from the measure, rather than patching single cells.
    ''' </summary>
    Private Class ACDayTypeTable
        Inherits DataTable

        Private m_MeasureInfo As AirCompressorMeasure
        Private m_BoundHandlers As Boolean

        Public Sub New(ByVal MeasureInfo As AirCompressorMeasure)
            m_MeasureInfo = MeasureInfo

            Dim Formatter As New AirCompressorFormatter

            Columns.Add("ModeName", GetType(String))
            Columns.Add("HasWeekdayOps", GetType(String))

            Columns.Add("DaysPerWeek", GetType(String))
            Columns.Add("WeeksPerYear", GetType(String))

            TableName = "ACDayType"


            ' BeginLoadData and EndLoadData suspend notifications and constraints while rows are
            ' added in bulk.
            Clear()
            BeginLoadData()

            Dim DayTypeNum As Integer
            Dim DayTypeRow As DataRow
            For DayTypeNum = 1 To m_MeasureInfo.NumDayTypes
                DayTypeRow = NewRow()

                DayTypeRow(0) = m_MeasureInfo.DayTypes(DayTypeNum - 1).ModeName
                DayTypeRow(1) = IIf(m_MeasureInfo.DayTypes(DayTypeNum - 1).HasWeekdayOps, "Yes", "No")
                DayTypeRow(2) = m_MeasureInfo.DayTypes(DayTypeNum - 1).DaysPerWeek
                DayTypeRow(3) = m_MeasureInfo.DayTypes(DayTypeNum - 1).WeeksPerYear

                Rows.Add(DayTypeRow)
            Next DayTypeNum

            ' Handlers go on the first four day types whatever NumDayTypes is, so day types that
            ' appear when the count rises are already tracked. DayTypes must therefore hold at
            ' least four entries.
            For DayTypeNum = 1 To 4
                AddHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).ModeNameChanged, AddressOf DataChanged
                AddHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).HasWeekdayOpsChanged, AddressOf DataChanged
                AddHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).DaysPerWeekChanged, AddressOf DataChanged
                AddHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).WeeksPerYearChanged, AddressOf DataChanged
            Next DayTypeNum

            AddHandler m_MeasureInfo.NumDayTypesChanged, AddressOf NumDayTypesChanged

            ' Records that handlers are attached, so UnbindHandlers removes them once and a
            ' repeated call does nothing.
            m_BoundHandlers = True

            EndLoadData()
        End Sub

        ''' <summary>
        ''' Rebuilds the rows when the count changes, giving exactly NumDayTypes rows with indexes
        ''' matching cmbCurDay.
        ''' </summary>
        Private Sub NumDayTypesChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim DayTypeNum As Integer
            Dim DayTypeRow As DataRow


            Clear()
            BeginLoadData()

            For DayTypeNum = 1 To m_MeasureInfo.NumDayTypes
                DayTypeRow = NewRow()

                DayTypeRow(0) = m_MeasureInfo.DayTypes(DayTypeNum - 1).ModeName
                DayTypeRow(1) = IIf(m_MeasureInfo.DayTypes(DayTypeNum - 1).HasWeekdayOps, "Yes", "No")
                DayTypeRow(2) = m_MeasureInfo.DayTypes(DayTypeNum - 1).DaysPerWeek
                DayTypeRow(3) = m_MeasureInfo.DayTypes(DayTypeNum - 1).WeeksPerYear

                Rows.Add(DayTypeRow)
            Next DayTypeNum

            EndLoadData()
        End Sub

        ''' <summary>
        ''' Shared by all four per-field change events of every tracked day type. An edit in a bound
        ''' text box reaches the grid through this full rebuild.
        ''' </summary>
        Private Sub DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim DayTypeNum As Integer
            Dim DayTypeRow As DataRow


            Clear()
            BeginLoadData()

            For DayTypeNum = 1 To m_MeasureInfo.NumDayTypes
                DayTypeRow = NewRow()

                DayTypeRow(0) = m_MeasureInfo.DayTypes(DayTypeNum - 1).ModeName
                DayTypeRow(1) = IIf(m_MeasureInfo.DayTypes(DayTypeNum - 1).HasWeekdayOps, "Yes", "No")
                DayTypeRow(2) = m_MeasureInfo.DayTypes(DayTypeNum - 1).DaysPerWeek
                DayTypeRow(3) = m_MeasureInfo.DayTypes(DayTypeNum - 1).WeeksPerYear

                Rows.Add(DayTypeRow)
            Next DayTypeNum

            EndLoadData()
        End Sub


        ''' <summary>
        ''' The override has an empty body, so the base behaviour of raising ColumnChanged does not
        ''' run for this table.
        ''' </summary>
        Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        End Sub


        ''' <summary>
        ''' Must be called before a table is replaced, or the old measure keeps firing into a table
        ''' no longer shown. It mirrors the constructor's loops, including the fixed four day types.
        ''' </summary>
        Public Sub UnbindHandlers()
            Dim DayTypeNum As Integer

            If m_BoundHandlers Then
                For DayTypeNum = 1 To 4
                    RemoveHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).ModeNameChanged, AddressOf DataChanged
                    RemoveHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).HasWeekdayOpsChanged, AddressOf DataChanged
                    RemoveHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).DaysPerWeekChanged, AddressOf DataChanged
                    RemoveHandler m_MeasureInfo.DayTypes(DayTypeNum - 1).WeeksPerYearChanged, AddressOf DataChanged
                Next DayTypeNum

                RemoveHandler m_MeasureInfo.NumDayTypesChanged, AddressOf NumDayTypesChanged

                m_BoundHandlers = False
            End If
        End Sub
    End Class

    Private Class ReadonlyColumn
        Inherits DataGridTextBoxColumn

        ''' <summary>
        ''' With an empty Edit override no editing box is ever shown, so grid cells cannot be typed
        ''' into.
        ''' </summary>
        Protected Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
        End Sub
    End Class

End Class
