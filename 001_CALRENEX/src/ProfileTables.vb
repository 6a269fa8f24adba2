''' <summary>
''' Three DataTable types expose a PumpSystemMeasure for grid editing: PSProfileTable lists each
''' operating mode with its annual hours, PSDailyTable lists each mode's hours per day for every
''' month plus two total rows, and PSMonthlyTable holds one row of operating days per month. Each
''' constructor that takes the measure fills the rows from it, and each OnColumnChanged override
''' writes edited cells back into that same measure object. The handlers read the measure stored by
''' that constructor, so a table built with the parameterless constructor holds only its schema. The
''' handlers map cells to fields by the column ordinals that SetupSchema sets.
''' </summary>
Public Class PSProfileTable
    Inherits Data.DataTable
    Dim m_MeasureInfo As PumpSystemMeasure = Nothing
#Region "Constructors"
    Public Sub New()
        SetupSchema()
    End Sub
    ''' <summary>
    ''' Builds one row per operating mode, numbered 0 to NumOperModes - 1 in the Index column. With
    ''' NumOperModes of zero the table is left empty.
    ''' </summary>
    Public Sub New(ByRef MeasureInfo As PumpSystemMeasure)
        m_MeasureInfo = MeasureInfo
        SetupSchema()
        Me.Clear()
        Me.BeginLoadData()
        Dim row As Data.DataRow

        For i As Integer = 0 To m_MeasureInfo.NumOperModes - 1
            row = Me.NewRow()
            row(0) = i
            ' The label joins the mode name and its average flow rate, rounded with thousands
            ' separators, so a flow of 1234.6 shows as "(1,235)" after five spaces.
            row(1) = m_MeasureInfo.OperModes(i).ModeName & "     (" & Format(m_MeasureInfo.OperModes(i).AvgFlowRate, "#,##0") & ")"
            row(2) = m_MeasureInfo.OperModes(i).HoursPerYear
            Me.Rows.Add(row)
        Next i

        Me.EndLoadData()
    End Sub
#End Region
#Region "Setup Schema"
    Private Sub SetupSchema()
        Me.TableName = "PSProfile"
        Me.Columns.Clear()
        Me.Columns.Add("Index", GetType(Int32))
        Me.Columns.Add("Pump", GetType(String))
        Me.Columns.Add("AnnOpHrs", GetType(Int32))
    End Sub
#End Region
#Region "Override of Event Methods"
    Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        ' The mode is found through the Index column rather than the row's position, so the
        ' mapping still holds if the grid reorders rows.
        Dim RecIndex As Integer = CType(e.Row.Item(0), Integer)
        Select Case e.Column.Ordinal
            Case 2
                ' A cleared cell arrives as DBNull and is stored as zero hours.
                m_MeasureInfo.OperModes(RecIndex).HoursPerYear = If(IsDBNull(e.ProposedValue), 0, CType(e.ProposedValue, Integer))
                ' Only edits to the hours column reach the base handler, so ColumnChanged
                ' listeners hear of no other column.
                MyBase.OnColumnChanged(e)
        End Select

    End Sub

#End Region

End Class
Public Class PSDailyTable
    Inherits Data.DataTable
    Dim m_MeasureInfo As PumpSystemMeasure = Nothing
#Region "Constructors"
    Public Sub New()
        SetupSchema()
    End Sub
    ''' <summary>
    ''' Fills one row per mode with its twelve monthly hours-per-day values, then appends a
    ''' daily-total row and a monthly-total row, in that order.
    ''' </summary>
    Public Sub New(ByRef MeasureInfo As PumpSystemMeasure)
        m_MeasureInfo = MeasureInfo
        SetupSchema()
        Me.Clear()
        Me.BeginLoadData()
        Dim row1, row2, row3 As Data.DataRow

        For i As Integer = 0 To m_MeasureInfo.NumOperModes - 1
            row1 = Me.NewRow()
            row1(0) = i
            row1(1) = m_MeasureInfo.OperModes(i).ModeName & "     (" & Format(m_MeasureInfo.OperModes(i).AvgFlowRate, "#,##0") & ")"
            For j As Integer = 0 To 11
                row1(2 + j) = m_MeasureInfo.OperModes(i).Profile(j)
            Next
            Me.Rows.Add(row1)

        Next i

        ' The total rows take Index values NumOperModes and NumOperModes + 1, which puts them
        ' outside the mode range that OnColumnChanged writes back.
        row2 = Me.NewRow()
        row2(0) = m_MeasureInfo.NumOperModes
        row2(1) = "Total Hours per Day: "
        row3 = Me.NewRow()
        row3(0) = m_MeasureInfo.NumOperModes + 1
        row3(1) = "Total Hours per Month: "

        For i As Integer = 0 To 11
            Dim temp As Integer = 0
            For j As Integer = 0 To m_MeasureInfo.NumOperModes - 1
                temp += m_MeasureInfo.OperModes(j).Profile(i)
            Next j
            row2(2 + i) = temp
            ' With two modes running 10 and 8 hours on January days and 22 operating days in
            ' January, the rows get 18 and 396.
            row3(2 + i) = temp * m_MeasureInfo.OperDaysPerMonth(i)
        Next i

        Me.Rows.Add(row2)
        Me.Rows.Add(row3)

        Me.EndLoadData()
    End Sub
#End Region
#Region "Setup Schema"
    Private Sub SetupSchema()
        Me.TableName = "PSDaily"
        Me.Columns.Clear()
        Me.Columns.Add("Index", GetType(Int32))
        Me.Columns.Add("Pump", GetType(String))
        Me.Columns.Add("Jan", GetType(Int32))
        Me.Columns.Add("Feb", GetType(Int32))
        Me.Columns.Add("Mar", GetType(Int32))
        Me.Columns.Add("Apr", GetType(Int32))
        Me.Columns.Add("May", GetType(Int32))
        Me.Columns.Add("Jun", GetType(Int32))
        Me.Columns.Add("Jul", GetType(Int32))
        Me.Columns.Add("Aug", GetType(Int32))
        Me.Columns.Add("Sep", GetType(Int32))
        Me.Columns.Add("Oct", GetType(Int32))
        Me.Columns.Add("Nov", GetType(Int32))
        Me.Columns.Add("Dec", GetType(Int32))
    End Sub
#End Region
#Region "Override of Event Methods"
    Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        ' The Index and Pump columns give negative values here and are ignored; Jan, at ordinal 2,
        ' maps to month 0.
        Dim IntMonth As Integer = e.Column.Ordinal - 2
        If IntMonth >= 0 Then
            Dim RecIndex As Integer = CType(e.Row.Item(0), Integer)
            ' This range check keeps the total rows from being written into the measure, and it
            ' stops the total updates below from re-entering this branch.
            If RecIndex >= 0 AndAlso RecIndex < m_MeasureInfo.NumOperModes Then
                m_MeasureInfo.OperModes(RecIndex).Profile(IntMonth) = If(IsDBNull(e.ProposedValue), 0, CType(e.ProposedValue, Integer))
                MyBase.OnColumnChanged(e)
                ' Totals are refreshed only once both total rows exist, which rules out rows that
                ' are still being added.
                If Me.Rows.Count = m_MeasureInfo.NumOperModes + 2 Then

                    Dim Total As Integer = 0
                    For k As Integer = 0 To m_MeasureInfo.NumOperModes - 1
                        Total += m_MeasureInfo.OperModes(k).Profile(IntMonth)
                    Next k
                    ' The two total rows are assumed to be the last two rows, as the constructor
                    ' adds them.
                    Dim TotalHrPerDay As DataRow = Me.Rows.Item(Me.Rows.Count - 2)
                    Dim TotalHrPerMon As DataRow = Me.Rows.Item(Me.Rows.Count - 1)
                    TotalHrPerDay(2 + IntMonth) = Total
                    TotalHrPerMon(2 + IntMonth) = Total * m_MeasureInfo.OperDaysPerMonth(IntMonth)
                End If
            End If
        End If
    End Sub

#End Region
End Class
Public Class PSMonthlyTable
    Inherits Data.DataTable
    Dim m_MeasureInfo As PumpSystemMeasure = Nothing
#Region "Constructors"
    Public Sub New()
        SetupSchema()
    End Sub
    Public Sub New(ByRef MeasureInfo As PumpSystemMeasure)
        m_MeasureInfo = MeasureInfo
        SetupSchema()
        Me.Clear()
        Me.BeginLoadData()
        ' The table has a single row with Index 0, and that row holds the operating days of all
        ' twelve months.
        Dim row As Data.DataRow = Me.NewRow()
        row(0) = 0
        row(1) = ""
        For i As Integer = 0 To 11
            row(2 + i) = m_MeasureInfo.OperDaysPerMonth(i)
        Next i
        Me.Rows.Add(row)

        Me.EndLoadData()
    End Sub
#End Region
#Region "Setup Schema"
    Private Sub SetupSchema()
        Me.TableName = "PSMonthly"
        Me.Columns.Clear()
        Me.Columns.Add("Index", GetType(Int32))
        Me.Columns.Add("Pump", GetType(String))
        Me.Columns.Add("Jan", GetType(Int32))
        Me.Columns.Add("Feb", GetType(Int32))
        Me.Columns.Add("Mar", GetType(Int32))
        Me.Columns.Add("Apr", GetType(Int32))
        Me.Columns.Add("May", GetType(Int32))
        Me.Columns.Add("Jun", GetType(Int32))
        Me.Columns.Add("Jul", GetType(Int32))
        Me.Columns.Add("Aug", GetType(Int32))
        Me.Columns.Add("Sep", GetType(Int32))
        Me.Columns.Add("Oct", GetType(Int32))
        Me.Columns.Add("Nov", GetType(Int32))
        Me.Columns.Add("Dec", GetType(Int32))
    End Sub
#End Region
#Region "Override of Event Methods"

    Protected Overrides Sub OnColumnChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim IntMonth As Integer = e.Column.Ordinal - 2
        If IntMonth >= 0 Then
            Dim RecIndex As Integer = CType(e.Row.Item(0), Integer)
            If RecIndex = 0 Then
                ' A cleared cell stores zero days for that month.
                m_MeasureInfo.OperDaysPerMonth(IntMonth) = If(IsDBNull(e.ProposedValue), 0, CType(e.ProposedValue, Integer))
                MyBase.OnColumnChanged(e)
                If Me.Rows.Count = m_MeasureInfo.NumOperModes + 2 Then

                    Dim Total As Integer = 0
                    For k As Integer = 0 To m_MeasureInfo.NumOperModes - 1
                        Total += m_MeasureInfo.OperModes(k).Profile(IntMonth)
                    Next k
                    Dim TotalHrPerDay As DataRow = Me.Rows.Item(Me.Rows.Count - 2)
                    Dim TotalHrPerMon As DataRow = Me.Rows.Item(Me.Rows.Count - 1)
                    TotalHrPerDay(2 + IntMonth) = Total
                    TotalHrPerMon(2 + IntMonth) = Total * m_MeasureInfo.OperDaysPerMonth(IntMonth)
                End If
            End If
        End If
    End Sub
#End Region

End Class
