Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module ReportFuncs

    'Report looping uses tag lines and report lines
    '     Tag line is either <!-- BEGIN LOOP: Query: ??? -->
    '          or <!-- END LOOP -->
    '     Report line is a report line containing query results coded between two asterisks.
    '          **FieldName** is replaced by the value of the field named Fieldname in the current
    '               recordset

    '  **FieldName|NumberFormat** is replaced by a formatted number

    Public Sub DoReportLoop(ByRef OutputFileNum As Short, ByRef InputFileNum As Short, ByRef ID As Short, Optional ByVal ForceRow As Boolean = False)
        'Called from main report generation loop
        'Loop is assumed to be a query on one ID value
        'OutputFile is number of the output file that we are writing
        'InputFile is number of the input file that we are reading
        'Form of query:
        '<!-- BEGIN LOOP: Query: ??? -->
        'Repeated text with fields defined **Field**
        '<!-- END LOOP -->
        Dim sLine, SQL As String
        Dim InnerLine As String
        Dim rs As Recordset
        Dim L, NumLines, LL As Short
        Dim Lines() As String

        sLine = LineInput(InputFileNum)
        'Remove any line tag and get SQL statement
        sLine = Replace(sLine, "<!--", "")
        SQL = ""
        ' The query may span several lines; each one is trimmed and joined with a single space
        ' until "-->" is found.
        Do Until InStr(sLine, "-->") > 0
            SQL = SQL & Trim(sLine) & " "
            sLine = LineInput(InputFileNum)
        Loop
        SQL = SQL & Trim(Replace(sLine, "-->", ""))
        ' Every "XX" in the query becomes the ID, not just the first one.
        SQL = Replace(SQL, "XX", SafeCStr(ID))

        NumLines = 0
        Do Until EOF(InputFileNum)
            InnerLine = LineInput(InputFileNum)
            ' If the file ends without END LOOP, all remaining lines become the loop body.
            If InStr(InnerLine, "<!-- END LOOP -->") > 0 Then Exit Do
            NumLines = NumLines + 1
            ' Lines is 1-based and index 0 stays unused, matching the 1 To iNumLines loop.
            ReDim Preserve Lines(NumLines)
            Lines(NumLines) = InnerLine
        Loop
        ' An empty body never runs the query.
        If NumLines > 0 Then
            rs = WorkingDatabase.Execute(SQL) 'ADO
            Try
            If rs.EOF Then
                ' With ForceRow, the body is written once with rs at EOF, so ReplaceLoopTags takes
                ' its no-value branch.
                If ForceRow Then DoReportLoop1(OutputFileNum, Lines, NumLines, rs)
            Else
                Do Until rs.EOF
                    'Sets Lines(L) to value of Fields within **
                    DoReportLoop1(OutputFileNum, Lines, NumLines, rs)
                    rs.MoveNext()
                Loop
            End If
            Finally
                rs.Close()
            End Try
        End If
    End Sub

    Private Sub DoReportLoop1(ByRef OutputFileNum As Short, ByRef Lines() As String, ByVal iNumLines As Short, ByRef rs As Recordset)
        'Called from within a db loop
        'Handles nested regions -- sets Lines(L) to value of Fields within **
        Dim InnerLine As String
        Dim OutputInner As Short
        Dim bInc As Boolean = True
        Dim expr As String
        Dim evl As Evaluator = New Evaluator()
        Dim nestingStack As Stack = New Stack()


        ' The base entry is True, so lines outside any region print and Peek always has a value.
        nestingStack.Push(True)
        evl.RecSet = rs
        For L As Integer = 1 To iNumLines
            ' The trimmed copy is used only to detect tags; the untrimmed line is printed, so
            ' indentation is kept.
            InnerLine = Trim(Lines(L))
            If InnerLine.StartsWith("<!-- BEGIN REGION ") Then
                ' "<!-- BEGIN REGION " is 18 characters, and dropping 21 in total also strips the
                ' trailing "-->". For example "<!-- BEGIN REGION A>1 -->" gives "A>1".
                expr = Trim(InnerLine.Substring(18, InnerLine.Length - 21))
                Try
                    bInc = CBool(evl.Eval(expr))
                Catch ex As Exception
                    'If something bad happens, we must default to true
                    bInc = True
                End Try

                ' Each level is ANDed with its parent, so a false outer region hides every nested
                ' line whatever the inner conditions are.
                nestingStack.Push(bInc And CBool(nestingStack.Peek()))
            ElseIf InnerLine = "<!-- END REGION -->" Then
                nestingStack.Pop()
            Else
                If CBool(nestingStack.Peek()) Then
                    ' Printing through PrintLineInt adds style classes to font tags, including
                    ' those in generated population tables.
                    PrintLineInt(OutputFileNum, ReplaceLoopTags(Lines(L), rs))
                End If
            End If
        Next L
    End Sub

    Function ReplaceLoopTags(ByRef sLine As String, ByRef RecSet As Recordset) As String

        'Called from within a db loop
        'Replaces report fields enclosed in ** ** with values from
        'RecSet (ie rs)
        'Form of fields put into source follows the format function. For date/time use
        '           **FieldName|Short Date**
        '   Number formats use extended formating (see format() function in vb help)
        '           **FieldName|#,##0%**
        '   Time formats use Float2Time function:
        '           **FieldName|Time**
        '   Selection Tables are produced if '|' is not separate (or 'Message|' for message,
        '   'PopTable|' for population tables)
        '   Eval() will return evaluate as an expression
        '       **Eval(Field1 + Field2)**
        Dim s As String
        Dim i As Short
        Dim FFormat As String
        Dim F As Short
        Dim SearchStart As Short

        SearchStart = 1

        'Get  field formatter and field name
        '     SearchStart as 1 for first case
        ReplaceLoopTags = ""

        i = InStr(1, sLine, "**")
        Do While i > 0
            ReplaceLoopTags = ReplaceLoopTags & Mid(sLine, SearchStart, i - SearchStart)
            SearchStart = InStr(i + 2, sLine, "**")
            'Process the sring between the "**"s
            If SearchStart > 0 Then     'Closing "**" must exist
                Dim sField As String
                Dim sFieldParts() As String

                ' "**Amount|#,##0**" gives sField "Amount|#,##0", which splits into the field name
                ' and the format.
                sField = Mid(sLine, i + 2, SearchStart - (i + 2))
                sFieldParts = Split(sField, "|")
                s = sFieldParts(0)
                ' EOF is tested first so that Fields is never read with no current row.
                If Not RecSet.EOF AndAlso Not IsDBNull(RecSet.Fields(s).Value) Then    'don't print if field has no value
                    If UBound(sFieldParts) = 0 Then
                        ReplaceLoopTags = ReplaceLoopTags & EscapeHTML(Trim(SafeCStr(RecSet.Fields(s))))
                    ElseIf UBound(sFieldParts) = 1 Then
                        FFormat = sFieldParts(1)
                        If FFormat = "Time" Then
                            ReplaceLoopTags = ReplaceLoopTags & Float2Time(CDbl(RecSet.Fields(s).Value))
                        ElseIf FFormat = "Percentage" Then
                            ' A value of 0.25 prints as "25%"; this output is not HTML-escaped.
                            ReplaceLoopTags = ReplaceLoopTags & CDbl(RecSet.Fields(s).Value) * 100 & "%"
                        ElseIf FFormat = "PopTable" Then
                            ReplaceLoopTags = ReplaceLoopTags & GenPopSizeTable(RecSet.Fields(s).Value)
                        ElseIf FFormat = "Message" Then
                            ReplaceLoopTags = ReplaceLoopTags & SafeCStr(RecSet.Fields(s)).Replace(vbCrLf, "<br>")
                        ElseIf FFormat.StartsWith("Eval(") Then
                            Dim evl As Evaluator
                            evl = New Evaluator()
                            evl.RecSet = RecSet
                            ' Strips "Eval(" and the final character, so "Eval(A+B)" becomes
                            ' "A+B".
                            FFormat = FFormat.Substring(5, FFormat.Length - 6)
                            ReplaceLoopTags = ReplaceLoopTags & evl.Eval(FFormat)
                        Else
                            ReplaceLoopTags = ReplaceLoopTags & Trim(VB6.Format((RecSet.Fields(s).Value), FFormat))
                        End If
                    Else
                        'Multiple
                        If IsNumericType(RecSet.Fields(s).Type) Then
                            ' Numeric values pick a label by position: "**Flag|No|Yes**" prints
                            ' "No" for 0 and "Yes" for 1. Values past the last label print the raw
                            ' value.
                            F = SafeCInt(RecSet.Fields(s)) + 1
                            If F >= 1 AndAlso F <= UBound(sFieldParts) Then
                                ReplaceLoopTags = ReplaceLoopTags & Trim(sFieldParts(F))
                            Else
                                ReplaceLoopTags = ReplaceLoopTags & Trim(SafeCStr(RecSet.Fields(s)))
                            End If
                        Else
                            ReplaceLoopTags = ReplaceLoopTags & EscapeHTML(Trim(SafeCStr(RecSet.Fields(s))))
                        End If
                    End If
                Else
                    'Process areas with no value
                    '   Needed to produce population size tables from spreadsheets
                    If UBound(sFieldParts) = 0 Then
                    ElseIf UBound(sFieldParts) = 1 Then
                        FFormat = sFieldParts(1)
                        If FFormat = "Time" Then
                        ElseIf FFormat = "PopTable" Then
                        ElseIf FFormat = "Message" Then
                            'Do Nothing
                        ElseIf FFormat = "Percentage" OrElse FFormat.StartsWith("Eval(") Then
                        Else
                            ' A missing value with a number format prints the format of 0, so
                            ' population tables show zeros instead of blanks.
                            ReplaceLoopTags = ReplaceLoopTags & Trim(VB6.Format(0, FFormat))
                        End If
                    End If
                End If
            Else
                'If there is no closing "**" then reset search start position & exit
                '   Change I to position of opening "*"
                SearchStart = i
                Exit Do
            End If

            ' Skips past the closing "**".
            SearchStart = SearchStart + 2
            i = InStr(SearchStart, sLine, "**")
        Loop

        ReplaceLoopTags = ReplaceLoopTags & Mid(sLine, SearchStart)

        'Use a wider table border
        ReplaceLoopTags = ReplaceLoopTags.Replace("<table border=""1""", "<table border=""2""")
    End Function

    Function GenPopSizeTable(ByRef sPopSizes As String) As String
        Dim sTable As String
        sTable = "<table border=""2"" width=""100%"">" & vbCrLf
        sTable = sTable & "<tr>" & vbCrLf
        sTable = sTable & "<td nowrap valign=""top"" align=""center""><font size=""2""><strong>Line Item</strong></font></td>" & vbCrLf
        sTable = sTable & "<td nowrap valign=""top"" align=""center""><font size=""2""><strong>Population of<br>Usage Group</strong></font></td>" & vbCrLf
        sTable = sTable & "<td nowrap valign=""top"" align=""center""><font size=""2""><strong>Sample Size</strong></font></td>" & vbCrLf
        sTable = sTable & "</tr>" & vbCrLf

        Dim L, N, Sample As Short

        Dim sPopList() As String
        sPopList = Split(sPopSizes, ",")

        ' The last comma-separated entry is never listed, so "10,20," yields two rows. Non-numeric
        ' entries count as 0, and values above 32767 make CShort throw.
        For L = 0 To UBound(sPopList) - 1
            'Need to compute pop number rather than use value
            '   For parameter values
            If IsNumeric(sPopList(L)) Then
                N = CShort(sPopList(L))
            Else
                N = 0
            End If
            Sample = SampleSize(N)

            sTable = sTable & "<tr>" & vbCrLf
            ' Line items are numbered from 1.
            sTable = sTable & "<td align=""center""><font size=""2""><strong>" & L + 1 & "</strong></font></td>" & vbCrLf
            sTable = sTable & "<td align=""center""><font size=""2"">" & N & "</font></td>" & vbCrLf
            sTable = sTable & "<td align=""center""><font size=""2"">" & Sample & "</font></td>" & vbCrLf
            sTable = sTable & "</tr>" & vbCrLf
        Next

        sTable = sTable & "</table>"

        GenPopSizeTable = sTable
    End Function

    Function EscapeHTML(ByVal sText As String) As String
        'Convert characters that break HTML to their HTML escape sequences
        Dim s As String

        s = sText
        ' "&" must be replaced first, or the entities added below would be escaped again.
        s = s.Replace("&", "&amp;")
        s = s.Replace("<", "&lt;")
        s = s.Replace(">", "&gt;")
        s = s.Replace("""", "&quot;")
        ' Line breaks are converted after escaping so the inserted tag survives.
        s = s.Replace(vbCrLf, "<BR>")
        EscapeHTML = s
    End Function

    Private Function AddClassInfoEval(ByVal m As System.Text.RegularExpressions.Match) As String
        ' This pattern has two groups, so Count is always 3. For example <font size="2"> becomes
        ' <font size="2" class='font2'>.
        If m.Groups.Count = 3 Then
            Return "<font " & m.Groups(1).ToString() & " class='font" & m.Groups(2).ToString() & "'>"
        Else
            Return m.Groups(0).ToString()
        End If
    End Function

    Private Function AddClassInfo(ByVal s As String) As String
        ' Only single-digit sizes, quoted or unquoted, are matched.
        Return System.Text.RegularExpressions.Regex.Replace(s, "\<font (size=['""]*(\d)['""]*)\>", AddressOf AddClassInfoEval)
    End Function

    Private Sub PrintInt(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)
        'Replacement for Print to add class information
        If Output.Length > 0 Then
            Dim i As Integer
            Dim arr(UBound(Output)) As Object
            For i = 0 To UBound(Output)
                If TypeOf Output(i) Is String Then
                    arr(i) = AddClassInfo(CStr(Output(i)))
                Else
                    arr(i) = Output(i)
                End If
            Next
            Print(FileNumber, arr)
        Else
            Print(FileNumber, Output)
        End If
    End Sub

    Private Sub PrintLineInt(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)
        'Replacement for PrintLine to be used with PrintInt
        PrintInt(FileNumber, Output)
        ' PrintLine with no output only ends the line written by PrintInt.
        PrintLine(FileNumber)
    End Sub

End Module
