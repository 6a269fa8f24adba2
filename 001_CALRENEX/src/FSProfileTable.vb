' Shows a fan-system measure's operating-mode hours as three editable grids and writes edits in
' the value columns back into the measure held in _MeasureInfo. FSProfileTable has one row per
' operating mode with its yearly hours. FSDailyTable has each mode's hours per day for each month,
' plus two computed totals rows. FSMonthlyTable has one row of operating days per month. In every
' table, column 0 holds the position used to reach the measure's arrays, so that value must stay
' in step with the data. A table built with the parameterless constructor has its columns but no
' rows and no measure behind it.
Imports LayoutEngine

Public Class FSProfileTable
    Inherits System.Data.DataTable
    ''' <summary>
    ''' Source and target of every edit, and set only by the second constructor.
    ''' </summary>
    Private _MeasureInfo As FanSystemMeasure = Nothing
    Public Sub New()
        SetupSchema()
    End Sub
    Public Sub New(ByRef MeasureInfo As FanSystemMeasure)
        _MeasureInfo = MeasureInfo
        SetupSchema()
        Clear()
        ' BeginLoadData suspends notifications, index upkeep and constraint checks while the rows
        ' go in, and EndLoadData turns them back on.
        BeginLoadData()
        For idx As Integer = 0 To _MeasureInfo.NumOperatingModes - 1
            Dim newrow As DataRow = Me.NewRow()
            ' Column 0 is the mode's position in OperatingModes, and OnColumnChanged reads it back
            ' to find which mode an edit belongs to.
            newrow(0) = idx
            ' The label is the description plus the average with at most one decimal: 1234.5 shows
            ' as "(1,234.5)" and 1234 as "(1,234)" under a culture that groups with commas.
            newrow(1) = _MeasureInfo.OperatingModes(idx).Description & " (" & Format(_MeasureInfo.OperatingModes(idx).AvgOperatingData, "#,##0.#") & ")" 'FanProperties
            newrow(2) = _MeasureInfo.OperatingModes(idx).HoursPerYear
            Rows.Add(newrow)
        Next
        EndLoadData()
    End Sub
    Private Sub SetupSchema()
        TableName = "FSProfile"
        Columns.Clear()
        Columns.Add("Index", GetType(Integer))
        Columns.Add("Fan", GetType(String))
        Columns.Add("AnnOpHrs", GetType(Integer))
    End Sub
    ''' <summary>
    ''' Only the AnnOpHrs column (ordinal 2) is written back, into the mode named by column 0 of the
    ''' edited row, and only edits to that column reach the base event and so ColumnChanged
    ''' subscribers.
    ''' </summary>
    Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim rowidx As Integer = e.Row(0)
        If e.Column.Ordinal = 2 Then
            _MeasureInfo.OperatingModes(rowidx).HoursPerYear = e.ProposedValue
            MyBase.OnColumnChanged(e)
        End If
    End Sub
End Class
Public Class FSDailyTable
    Inherits Data.DataTable

    Private _MeasureInfo As FanSystemMeasure = Nothing
    Public Sub New()
        SetupSchema()
    End Sub
    Public Sub New(ByRef MeasureInfo As FanSystemMeasure)
        _MeasureInfo = MeasureInfo
        SetupSchema()
        Clear()
        BeginLoadData()
        For idx As Integer = 0 To _MeasureInfo.NumOperatingModes - 1
            Dim newrow As DataRow = Me.NewRow()
            newrow(0) = idx
            ' Unlike the yearly table, the average here is shown with no decimals.
            newrow(1) = _MeasureInfo.OperatingModes(idx).Description & " (" & Format(_MeasureInfo.OperatingModes(idx).AvgOperatingData, "#,##0") & ")" 'FanProperties
            For idxMonth As Integer = 0 To 11
                ' Month columns start at ordinal 2, so month k (0 = January) is stored in column 2
                ' + k.
                newrow(2 + idxMonth) = _MeasureInfo.OperatingModes(idx).Profile(idxMonth)
            Next
            Rows.Add(newrow)
        Next
        Dim hourlyrow As DataRow
        Dim monthlyrow As DataRow

        ' The totals rows get indexes NumOperatingModes and NumOperatingModes + 1, outside the
        ' mode range, so OnColumnChanged never treats them as modes.
        hourlyrow = NewRow
        hourlyrow(0) = _MeasureInfo.NumOperatingModes
        hourlyrow(1) = "Total Hours per Day: "
        monthlyrow = NewRow
        monthlyrow(0) = _MeasureInfo.NumOperatingModes + 1
        monthlyrow(1) = "Total Hours per Month: "

        ' For each month, hours per day is the sum over all modes, and hours per month multiplies
        ' that by the month's operating days. For example, January hours of 8, 6 and 4 give 18,
        ' and 22 January days give 396.
        For idxMonth As Integer = 0 To 11
            Dim value As Integer = 0
            For idx As Integer = 0 To _MeasureInfo.NumOperatingModes - 1
                value = value + _MeasureInfo.OperatingModes(idx).Profile(idxMonth)
            Next
            hourlyrow(2 + idxMonth) = value
            monthlyrow(2 + idxMonth) = value * _MeasureInfo.OperatingDaysPerMonth(idxMonth)

        Next
        ' The totals rows go last because OnColumnChanged finds them as the final two rows.
        Rows.Add(hourlyrow)
        Rows.Add(monthlyrow)
        EndLoadData()
    End Sub
    Private Sub SetupSchema()
        TableName = "FSDaily"
        Columns.Clear()
        Columns.Add("Index", GetType(Integer))
        Columns.Add("Fan", GetType(String))
        Columns.Add("Jan", GetType(Integer))
        Columns.Add("Feb", GetType(Integer))
        Columns.Add("Mar", GetType(Integer))
        Columns.Add("Apr", GetType(Integer))
        Columns.Add("May", GetType(Integer))
        Columns.Add("Jun", GetType(Integer))
        Columns.Add("Jul", GetType(Integer))
        Columns.Add("Aug", GetType(Integer))
        Columns.Add("Sep", GetType(Integer))
        Columns.Add("Oct", GetType(Integer))
        Columns.Add("Nov", GetType(Integer))
        Columns.Add("Dec", GetType(Integer))
    End Sub

    Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim rowidx As Integer
        ' ValueIdx is the month (0-11) for the Jan..Dec columns and negative for Index and Fan,
        ' whose edits are dropped without raising the base event.
        Dim ValueIdx As Integer = e.Column.Ordinal - 2
        If ValueIdx < 0 Then Exit Sub

        rowidx = e.Row(0)
        ' This skips the totals rows, so the handler's own writes to them further down don't feed
        ' back into the profiles.
        If rowidx < 0 OrElse rowidx >= _MeasureInfo.NumOperatingModes Then Exit Sub

        _MeasureInfo.OperatingModes(rowidx).Profile(ValueIdx) = e.ProposedValue
        MyBase.OnColumnChanged(e)
        'check Total Hours Row
        If Rows.Count <> _MeasureInfo.NumOperatingModes + 2 Then Exit Sub
        ' This runs only once both totals rows are present, which is not yet the case while the
        ' constructor adds rows. It then re-sums the edited month over all modes and refreshes
        ' both totals cells.
        Dim hours As Integer = 0
        For i As Integer = 0 To _MeasureInfo.NumOperatingModes - 1
            hours = hours + _MeasureInfo.OperatingModes(i).Profile(ValueIdx)
        Next
        Dim hourlyrow As DataRow = Rows(Rows.Count - 2)
        Dim monthlyrow As DataRow = Rows(Rows.Count - 1)
        hourlyrow(2 + ValueIdx) = hours
        monthlyrow(2 + ValueIdx) = hours * _MeasureInfo.OperatingDaysPerMonth(ValueIdx)
    End Sub

End Class
Public Class FSMonthlyTable
    Inherits System.Data.DataTable
    Private _MeasureInfo As FanSystemMeasure = Nothing
    Public Sub New()
        SetupSchema()
    End Sub
    Public Sub New(ByRef MeasureInfo As FanSystemMeasure)
        _MeasureInfo = MeasureInfo
        SetupSchema()
        Clear()
        BeginLoadData()
        ' A single row with index 0 holds each month's operating days, and the Fan column is left
        ' blank.
        Dim newrow As DataRow = Me.NewRow()
        newrow(0) = 0
        newrow(1) = ""
        For idxMonth As Integer = 0 To 11
            newrow(2 + idxMonth) = _MeasureInfo.OperatingDaysPerMonth(idxMonth)
        Next
        Rows.Add(newrow)
        EndLoadData()
    End Sub
    Private Sub SetupSchema()
        TableName = "FSMonthly"
        Columns.Clear()
        Columns.Add("Index", GetType(Integer))
        Columns.Add("Fan", GetType(String))
        Columns.Add("Jan", GetType(Integer))
        Columns.Add("Feb", GetType(Integer))
        Columns.Add("Mar", GetType(Integer))
        Columns.Add("Apr", GetType(Integer))
        Columns.Add("May", GetType(Integer))
        Columns.Add("Jun", GetType(Integer))
        Columns.Add("Jul", GetType(Integer))
        Columns.Add("Aug", GetType(Integer))
        Columns.Add("Sep", GetType(Integer))
        Columns.Add("Oct", GetType(Integer))
        Columns.Add("Nov", GetType(Integer))
        Columns.Add("Dec", GetType(Integer))
    End Sub
    Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim rowidx As Integer
        Dim ValueIdx As Integer = e.Column.Ordinal - 2
        If ValueIdx < 0 Then Exit Sub
        rowidx = e.Row(0)
        ' Only row 0 maps to OperatingDaysPerMonth, so edits to any other row are ignored.
        If rowidx <> 0 Then Exit Sub
        _MeasureInfo.OperatingDaysPerMonth(ValueIdx) = e.ProposedValue
        MyBase.OnColumnChanged(e)
        'check Total Hours Row
        If Rows.Count <> _MeasureInfo.NumOperatingModes + 2 Then Exit Sub
        Dim hours As Integer = 0
        For i As Integer = 0 To _MeasureInfo.NumOperatingModes - 1
            hours = hours + _MeasureInfo.OperatingModes(i).Profile(ValueIdx)
        Next
        Dim hourlyrow As DataRow = Rows(Rows.Count - 2)
        Dim monthlyrow As DataRow = Rows(Rows.Count - 1)
        hourlyrow(2 + ValueIdx) = hours
        monthlyrow(2 + ValueIdx) = hours * _MeasureInfo.OperatingDaysPerMonth(ValueIdx)
    End Sub

End Class
