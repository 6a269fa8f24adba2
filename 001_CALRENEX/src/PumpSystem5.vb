' Displays and edits the operating-hour profile of one pumping-system measure as a form page
' labelled "Sheet 5". LoadData reads a PumpSystemMeasure from the working database and assigns it
' through PumpSysMeasure. That setter wraps the measure in a PSProfileTable of annual hours per
' operating mode and, only when the measure's units are daily, in a PSDailyTable and a
' PSMonthlyTable, then binds them to DataGrid1, DataGrid2 and DataGrid3. In daily mode, edits to
' the daily or monthly grid recompute each mode's annual hours, the two totals rows of the daily
' grid and the annual total label. The Home, Save, Back and Next buttons write the measure back
' under the same ID, and only Next validates before doing so.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports TalmeZo

Friend Class PumpSystem5

    ''' <summary>
    ''' Returns one shared form, creating a new one on first use or after the previous one was
    ''' disposed, so callers never get a disposed form; the setter can replace or clear it.
    ''' </summary>
    Public Shared Property DefInstance() As PumpSystem5
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem5()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As PumpSystem5)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Shared m_vb6FormDefInstance As PumpSystem5
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' IDs handed to DoFormDisplay; iCurMeasureID is the key used for every database load and save
    ''' on this page.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short

    Private m_MeasureInfo As PumpSystemMeasure

    Private m_YearlyTable As PSProfileTable
    Private WithEvents m_DailyTable As PSDailyTable
    Private m_MonthlyTable As PSMonthlyTable


    Private m_OperModeNum As Integer
    Private m_IsExisting As Boolean
    ''' <summary>
    ''' True when the loaded measure's units are daily; decides whether the daily and monthly tables
    ''' exist, whether their grids are shown and whether annual hours are typed or computed.
    ''' </summary>
    Private IsDaily As Boolean
    ''' <summary>
    ''' Set by UpdateTotalHours while it writes totals cells, so DataGrid2's scroll handler does not
    ''' copy a passing scroll position to DataGrid3.
    ''' </summary>
    Private bUpdatingTotals As Boolean = False

    ''' <summary>
    ''' Entry point that fills and shows the page; the ByRef IDs are only read. Grid styles are
    ''' applied after LoadData because IsDaily is only known once the measure's units have been
    ''' loaded.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        SpcNavBar1.FinishEnabled = False

        ' bModifiedInit stays True for the duration of the load and is reset right after it.
        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Call SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_PUMPING_SYSTEM), "Sheet 5")

        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)

        Call LoadData()

        bModifiedInit = False

        ' In daily mode the annual hours column is read-only, since those values are derived from
        ' the daily grids.
        Call SetTableStyle(DataGrid1, False, New System.Collections.Specialized.BitVector32(0))
        lblOperDaysPerMonth.Visible = IsDaily
        DataGrid2.Visible = IsDaily
        lblOperHoursPerDay.Visible = IsDaily
        DataGrid3.Visible = IsDaily
        If IsDaily Then
            Call SetTableDailyStyle(DataGrid2, True, New System.Collections.Specialized.BitVector32(0))
            Call SetTableMonthlyStyle(DataGrid3, True, New System.Collections.Specialized.BitVector32(0))
        End If

        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Single point where a new measure is installed; assigning Nothing only clears the field and
    ''' leaves the current tables bound.
    ''' </summary>
    Private Property PumpSysMeasure() As PumpSystemMeasure
        Get
            PumpSysMeasure = m_MeasureInfo
        End Get
        Set(ByVal Value As PumpSystemMeasure)
            m_MeasureInfo = Value
            If Not m_MeasureInfo Is Nothing Then
                ' Grids are detached before the old tables are replaced, so no grid keeps showing
                ' a table built from the previous measure.
                Call UnbindControls()
                IsDaily = (m_MeasureInfo.Units = PumpSystemMeasure.OperatingUnits.DAILY)
                m_YearlyTable = New PSProfileTable(m_MeasureInfo)
                If IsDaily Then
                    ' m_DailyTable is declared WithEvents, so assigning a new table moves the
                    ' ColumnChanged handler to it and assigning Nothing detaches it.
                    m_DailyTable = New PSDailyTable(m_MeasureInfo)
                    m_MonthlyTable = New PSMonthlyTable(m_MeasureInfo)
                Else
                    m_DailyTable = Nothing
                    m_MonthlyTable = Nothing
                End If
                Call RebindControls()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reloads from the database on every call, discarding edits held in m_MeasureInfo that have
    ''' not been saved.
    ''' </summary>
    Private Sub LoadData()
        Dim LightingMeasureInfo As New PumpSystemMeasure

        Call UnbindControls()

        Call LightingMeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        ' Assigning through the property rather than the field is what rebuilds and rebinds the
        ' tables.
        PumpSysMeasure = LightingMeasureInfo

    End Sub

    Private Sub SaveData()

        ' Requires a loaded measure; m_MeasureInfo is Nothing after the Next button until the form
        ' is activated again.
        Call m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)

    End Sub

    Private Sub PumpSystem5_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)
        ' Reloads when the Next button has cleared the measure, so a reactivated page shows the
        ' saved data.
        If m_MeasureInfo Is Nothing Then Call LoadData()
    End Sub

    Private Sub PumpSystem5_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    Private Sub PumpSystem5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Call PositionForm(Me, False)
        Call SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Listen for operating system messages, checking for form closing.  
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then
            ' Returning without calling the base handler drops the close request, so the form
            ' stays open when HandleQueryUnload returns False.
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If

        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Binds each table that exists and refreshes the derived figures; in annual mode only
    ''' DataGrid1 is bound.
    ''' </summary>
    Private Sub RebindControls()
        Dim bc As CurrencyManager
        Dim dv As DataView

        If Not m_YearlyTable Is Nothing Then
            DataGrid1.DataSource = m_YearlyTable
            bc = Me.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember)
            ' For a DataTable source the currency manager's list is its default DataView; with
            ' Option Strict Off the assignment converts implicitly.
            dv = bc.List
            ' Blocking new and deleted rows keeps the row set the table was built with.
            dv.AllowNew = False
            dv.AllowDelete = False
            Call UpdateAnnualHours()
        End If

        If Not m_DailyTable Is Nothing Then
            DataGrid2.DataSource = m_DailyTable
            bc = Me.BindingContext(DataGrid2.DataSource, DataGrid2.DataMember)
            dv = bc.List
            dv.AllowNew = False
            dv.AllowDelete = False
            Call UpdateOperModeHours()
        End If

        If Not m_MonthlyTable Is Nothing Then
            DataGrid3.DataSource = m_MonthlyTable
            bc = Me.BindingContext(DataGrid3.DataSource, DataGrid3.DataMember)
            dv = bc.List
            dv.AllowNew = False
            dv.AllowDelete = False
            Call UpdateOperModeHours()
        End If

    End Sub
    ''' <summary>
    ''' Only top-level controls are visited, so bindings on controls nested inside containers are
    ''' left in place.
    ''' </summary>
    Private Sub UnbindControls()
        Dim c As Control
        For Each c In Me.Controls
            c.DataBindings.Clear()
        Next
        DataGrid1.DataSource = Nothing
        DataGrid2.DataSource = Nothing
        DataGrid3.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Grid column for the daily grid, whose last two rows hold totals: those rows are drawn
    ''' normally and cannot be edited, while the other cells of a column that is not read-only get a
    ''' red gradient with white text.
    ''' </summary>
    Public Class DataGridColoredTextTotalBoxColumn
        Inherits DataGridTextBoxColumn

        Public Sub New()
            MyBase.New()
        End Sub
        Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
            Dim bOwnBrushes As Boolean = False
            Try
                ' With five rows, rows 3 and 4 count as totals; with two rows or fewer, no row is
                ' treated as a totals row when painting.
                Dim bIsReadOnly As Boolean = source.Count > 2 AndAlso rowNum >= source.Count - 2
                If Not Me.ReadOnly AndAlso Not bIsReadOnly Then
                    backBrush = New Drawing2D.LinearGradientBrush(bounds, Color.FromArgb(255, 200, 200), Color.FromArgb(128, 20, 20), Drawing2D.LinearGradientMode.BackwardDiagonal)
                    foreBrush = New SolidBrush(Color.White)
                    bOwnBrushes = True
                End If
            Finally
                ' Runs in Finally so the base drawing still happens; brushes created here are
                ' disposed after drawing, while those passed in are left to the caller.
                MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
                If bOwnBrushes Then
                    backBrush.Dispose()
                    foreBrush.Dispose()
                End If
            End Try
        End Sub
        Protected Overrides Sub Edit(ByVal theSource As CurrencyManager, ByVal theRowNum As Integer, ByVal theBounds As Rectangle, ByVal theReadOnlyFlag As Boolean, ByVal theInstantText As String, ByVal theCellIsVisibleFlag As Boolean)
            ' Opens the editor only for a single-row source or for rows above the last two; with
            ' five rows, rows 0 to 2 can be edited and a click on rows 3 or 4 is ignored.
            If theSource.Count = 1 OrElse theRowNum < theSource.Count - 2 Then
                MyBase.Edit(theSource, theRowNum, theBounds, theReadOnlyFlag, theInstantText, theCellIsVisibleFlag)
            End If
        End Sub
    End Class


    ''' <summary>
    ''' Same painting as the totals column but with no special rows: every row of a column that is
    ''' not read-only gets the red gradient.
    ''' </summary>
    Public Class DataGridColoredTextBoxColumn
        Inherits DataGridTextBoxColumn

        Public Sub New()
            MyBase.New()
        End Sub
        Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
            Dim bOwnBrushes As Boolean = False
            Try
                If Not Me.ReadOnly Then
                    backBrush = New Drawing2D.LinearGradientBrush(bounds, Color.FromArgb(255, 200, 200), Color.FromArgb(128, 20, 20), Drawing2D.LinearGradientMode.BackwardDiagonal)
                    foreBrush = New SolidBrush(Color.White)
                    bOwnBrushes = True
                End If
            Finally
                MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
                If bOwnBrushes Then
                    backBrush.Dispose()
                    foreBrush.Dispose()
                End If
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Builds the style for the annual-hours grid; the style takes effect only because its
    ''' MappingName matches the name of the table bound to the grid.
    ''' </summary>
    Private Sub SetTableStyle(ByVal dg As DataGrid, ByVal bReadOnly As Boolean, ByVal Highlights As System.Collections.Specialized.BitVector32)
        Dim ts As New DataGridTableStyle
        Dim tb As DataGridTextBoxColumn

        ts.MappingName = "PSProfile"
        ts.HeaderBackColor = dg.HeaderBackColor
        ts.HeaderFont = dg.HeaderFont
        ts.HeaderForeColor = dg.HeaderForeColor

        tb = New ReadonlyColumn
        tb.MappingName = "Pump"
        tb.HeaderText = "Operating Mode (flow rate)"
        tb.Width = 200
        ts.GridColumnStyles.Add(tb)

        ' IIf evaluates both arguments, so both column objects are constructed and one is
        ' discarded.
        tb = IIf(IsDaily, New ReadonlyColumn, New DataGridColoredTextBoxColumn)
        tb.MappingName = "AnnOpHrs"
        tb.HeaderText = "Annual Oper. Hours"
        tb.Width = 120
        ts.GridColumnStyles.Add(tb)

        dg.TableStyles.Clear()
        dg.TableStyles.Add(ts)

    End Sub

    ''' <summary>
    ''' Builds the daily grid style: a read-only mode column followed by twelve month columns whose
    ''' mapping names are the three-letter abbreviations and whose headers are the full month names.
    ''' </summary>
    Private Sub SetTableDailyStyle(ByVal dg As DataGrid, ByVal bReadOnly As Boolean, ByVal Highlights As System.Collections.Specialized.BitVector32)
        Dim ts As New DataGridTableStyle
        Dim tb As DataGridTextBoxColumn
        Dim MonthLabels() As String = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
        Dim MonthNames() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Dim m As Integer

        ts.MappingName = "PSDaily"
        ts.HeaderBackColor = dg.HeaderBackColor
        ts.HeaderFont = dg.HeaderFont
        ts.HeaderForeColor = dg.HeaderForeColor

        tb = New ReadonlyColumn
        tb.MappingName = "Pump"
        tb.HeaderText = "Operating Mode (flow rate)"
        tb.Width = 200
        ts.GridColumnStyles.Add(tb)

        For m = 0 To 11
            ' The totals column type makes the last two rows, written by UpdateTotalHours,
            ' read-only.
            tb = New DataGridColoredTextTotalBoxColumn
            tb.MappingName = MonthNames(m)
            tb.HeaderText = MonthLabels(m)
            tb.Width = 60
            ts.GridColumnStyles.Add(tb)
        Next m
        dg.TableStyles.Clear()
        dg.TableStyles.Add(ts)

    End Sub

    ''' <summary>
    ''' Same layout as the daily style but for the days-per-month grid, with ordinary editable month
    ''' columns and the first column headed "Month".
    ''' </summary>
    Private Sub SetTableMonthlyStyle(ByVal dg As DataGrid, ByVal bReadOnly As Boolean, ByVal Highlights As System.Collections.Specialized.BitVector32)
        Dim ts As New DataGridTableStyle
        Dim tb As DataGridTextBoxColumn
        Dim MonthLabels() As String = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
        Dim MonthNames() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Dim m As Integer

        ts.MappingName = "PSMonthly"
        ts.HeaderBackColor = dg.HeaderBackColor
        ts.HeaderFont = dg.HeaderFont
        ts.HeaderForeColor = dg.HeaderForeColor

        tb = New ReadonlyColumn
        tb.MappingName = "Pump"
        tb.HeaderText = "Month"
        tb.Width = 200
        ts.GridColumnStyles.Add(tb)

        For m = 0 To 11
            tb = New DataGridColoredTextBoxColumn
            tb.MappingName = MonthNames(m)
            tb.HeaderText = MonthLabels(m)
            tb.Width = 60
            ts.GridColumnStyles.Add(tb)
        Next m
        dg.TableStyles.Clear()
        dg.TableStyles.Add(ts)

    End Sub


    ''' <summary>
    ''' Keeps the two month grids horizontally aligned so each month column sits above the same
    ''' month in the other grid.
    ''' </summary>
    Private Sub DataGrid2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid2.Scroll
        If Not bUpdatingTotals Then DataGrid3.HorizScrollBarX = DataGrid2.HorizScrollBarX
    End Sub

    Private Sub DataGrid3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.Scroll
        DataGrid2.HorizScrollBarX = DataGrid3.HorizScrollBarX
    End Sub

    ''' <summary>
    ''' Non-fatal check: any operating mode with zero annual hours triggers a Yes/No prompt. The
    ''' result is True when the user chooses to continue or when nothing is missing, including when
    ''' there are no modes.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim s As String = ""
        Dim msg As String
        Dim msg2 As String
        Dim iRet As MsgBoxResult
        Dim i As Integer

        For i = 0 To m_MeasureInfo.NumOperModes - 1
            If m_MeasureInfo.OperModes(i).HoursPerYear = 0 Then
                s = ",Missing Annual Oper. Hours for one or more operating mode"
                Exit For
            End If
        Next i

        If s <> "" Then
            msg = "You have not filled in the following required fields:"
            msg2 = vbCrLf & "Would you like to continue anyway?"
            ' Entries are collected with a leading comma; dropping it and turning the remaining
            ' commas into line breaks with tabs lists one item per line.
            s = Mid(s, 2)
            s = vbCrLf & vbTab & Replace(s, ",", vbCrLf & vbTab)

            iRet = MsgBox(msg & s & msg2, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "CALRENEX")
            CheckFields = (iRet = MsgBoxResult.Yes)
        Else
            CheckFields = True
        End If
    End Function

    ''' <summary>
    ''' Blocking checks for the Next button; the first failing check shows its message and returns
    ''' False, and later checks are skipped.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim i, u As Integer
        Dim s, msg As String

        If IsDaily Then
            Dim MonthLabels() As String = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
            ' February is capped at 28, so 29 days in February is rejected.
            Dim MonthMaxdays() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
            Dim m As Integer

            msg = ""
            For m = 0 To 11
                If m_MeasureInfo.OperDaysPerMonth(m) > MonthMaxdays(m) Then msg = msg & "," & MonthLabels(m)
            Next m
            If msg <> "" Then
                msg = Mid(msg, 2)
                msg = vbCrLf & vbTab & Replace(msg, ",", vbCrLf & vbTab)
                s = "You have entered more days than maximum for the following month(s): " & msg
                MsgBox(s, MsgBoxStyle.Critical, "CALRENEX")
                CheckFatal = False
                Exit Function
            End If

            Dim iNum As Integer
            msg = ""
            ' For each month the daily hours of all modes are added up; for example 10 and 15
            ' hours in March give 25, so March is listed, while a sum of exactly 24 passes.
            For m = 0 To 11
                iNum = 0
                For u = 0 To m_MeasureInfo.NumOperModes - 1
                    iNum = iNum + m_MeasureInfo.OperModes(u).Profile(m)
                Next u
                If iNum > 24 Then msg = msg & "," & MonthLabels(m)
            Next m
            If msg <> "" Then
                msg = Mid(msg, 2)
                msg = vbCrLf & vbTab & Replace(msg, ",", vbCrLf & vbTab)
                s = "Total daily hours must be less than 24. You have specified more " & _
                        vbCrLf & "than 24 hours for the following month(s): " & msg
                MsgBox(s, MsgBoxStyle.Critical, "CALRENEX")

                CheckFatal = False
                Exit Function
            End If
        End If

        u = 0
        ' Runs in both unit modes; the sum may reach 8760, the number of hours in a 365-day year,
        ' but not exceed it.
        For i = 0 To m_MeasureInfo.NumOperModes - 1
            u = u + m_MeasureInfo.OperModes(i).HoursPerYear
        Next i
        If u > 8760 Then

            s = "Total annual operating hours must be less than 8,760."
            MsgBox(s, MsgBoxStyle.Critical, "CALRENEX")

            CheckFatal = False
            Exit Function
        End If
        CheckFatal = True

    End Function

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Saves without running CheckFatal or CheckFields before leaving the page.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Main Page button pressed

        Call SaveData()

        Call SavePosition(Me, False)

        Call GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        ' Save - Changes were made
        Call SaveData()
        ' CopyFromWorkingDB runs after SaveData, so it sees the values just written.
        Call CopyFromWorkingDB(Nothing)
        ' if an initial entry, then reload data, so that controls work
        Call LoadData()

    End Sub

    ''' <summary>
    ''' Back also saves without validation; m_MeasureInfo is kept, so returning to the page does not
    ''' reload it.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        Call SaveData()

        Call SavePosition(Me, False)

        Call UnbindControls()

        Call GotoPrevPage(Me)

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

        ' Fatal errors are checked first, so the Yes/No prompt is only reached when the data
        ' passes the blocking checks.
        If Not CheckFatal() Then Exit Sub
        If Not CheckFields() Then Exit Sub
        Call SaveData()

        Call SavePosition(Me, False)

        Call UnbindControls()

        Call GotoPrevPage(Me)
        ' Set on the field rather than the property, so no tables are rebuilt; the Activated
        ' handler reloads the measure the next time the form is shown.
        m_MeasureInfo = Nothing
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

    End Sub


    ''' <summary>
    ''' Recomputes the annual total label each time the current cell moves in the annual grid.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Call UpdateAnnualHours()
    End Sub

    ''' <summary>
    ''' A change of days in a month affects every mode's annual hours and the second totals row, so
    ''' all three figures are refreshed, the label last.
    ''' </summary>
    Private Sub DataGrid3_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.CurrentCellChanged
        Call UpdateOperModeHours()
        Call UpdateTotalHours()
        Call UpdateAnnualHours()
    End Sub

    ''' <summary>
    ''' Sums HoursPerYear over all modes into Label1 with thousands separators, for example 8760
    ''' shows as "8,760"; with no measure or no modes the label is left unchanged.
    ''' </summary>
    Private Sub UpdateAnnualHours()
        Dim i, iTotal As Integer

        If m_MeasureInfo Is Nothing Then Exit Sub
        If m_MeasureInfo.NumOperModes = 0 Then Exit Sub

        iTotal = 0
        For i = 0 To m_MeasureInfo.NumOperModes - 1
            iTotal = iTotal + m_MeasureInfo.OperModes(i).HoursPerYear
        Next
        Label1.Text = Format(iTotal, "#,##0")

    End Sub
    ''' <summary>
    ''' Computes each mode's annual hours as the sum over the twelve months of days operated times
    ''' daily hours, for example 20 days and 8 hours in every month give 1920, and writes it into
    ''' that mode's row of DataGrid1.
    ''' </summary>
    Private Sub UpdateOperModeHours()
        Dim i, iMonth, iTotal, iDisp As Integer

        If m_MeasureInfo Is Nothing Then Exit Sub
        iTotal = 0
        If m_MeasureInfo.NumOperModes = 0 Then Exit Sub
        ' If the cell at row 0, column 1 of the daily grid holds a String, the target column is
        ' shifted one further right.
        iDisp = IIf(DataGrid2.Item(0, 1).GetType.Name = "String", 1, 0)

        For i = 0 To m_MeasureInfo.NumOperModes - 1
            iTotal = 0
            For iMonth = 1 To 12
                iTotal = iTotal + m_MeasureInfo.OperDaysPerMonth(iMonth - 1) * m_MeasureInfo.OperModes(i).Profile(iMonth - 1)
            Next
            DataGrid1.Item(i, 1 + iDisp) = iTotal
        Next
    End Sub

    ''' <summary>
    ''' Fills the two totals rows after the mode rows of the daily grid: row NumOperModes gets each
    ''' month's summed daily hours and the next row gets that sum times the month's operating days;
    ''' for example 6 and 10 hours with 22 days give 16 and 352.
    ''' </summary>
    Private Sub UpdateTotalHours()
        Dim i, j, iTotal, iMonth, iDays, iDisp As Integer

        If m_MeasureInfo Is Nothing Then Exit Sub
        If m_MeasureInfo.NumOperModes = 0 Then Exit Sub

        bUpdatingTotals = True
        ' Writing cells can move the horizontal scroll, so the position is saved here and restored
        ' afterwards.
        i = DataGrid2.HorizScrollBarX
        iDisp = IIf(DataGrid2.Item(0, 1).GetType.Name = "String", 1, 0)
        For iMonth = 1 To 12
            iTotal = 0
            For j = 0 To m_MeasureInfo.NumOperModes - 1
                iTotal = iTotal + m_MeasureInfo.OperModes(j).Profile(iMonth - 1)
            Next j
            ' Month columns start at index 1 because column 0 is the mode column.
            DataGrid2.Item(m_MeasureInfo.NumOperModes + 0, iMonth + iDisp) = iTotal
            DataGrid2.Item(m_MeasureInfo.NumOperModes + 1, iMonth + iDisp) = iTotal * m_MeasureInfo.OperDaysPerMonth(iMonth - 1)
        Next iMonth
        DataGrid2.HorizScrollBarX = i
        bUpdatingTotals = False
    End Sub

    Private Sub m_DailyTable_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles m_DailyTable.ColumnChanged
        ' The first column of the changed row is read as the mode index, and CInt raises an
        ' exception if that value cannot be converted; only rows of real modes trigger
        ' recalculation, so totals rows are ignored.
        Dim iMode As Integer = CInt(e.Row(0))
        If iMode >= 0 AndAlso iMode < m_MeasureInfo.NumOperModes Then
            Call UpdateOperModeHours()
            Call UpdateAnnualHours()
        End If
    End Sub

End Class
