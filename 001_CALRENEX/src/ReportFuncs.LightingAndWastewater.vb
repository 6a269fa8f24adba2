' Builds the HTML report pages for lighting, lighting-control, peak-lighting and wastewater
' measures by writing template files to an open output file. LightingReport writes a leading and a
' trailing page through GenericReport. Between them it copies the middle template line by line and
' repeats any block between LOOP markers once for each detail row of the measure. Each repeated
' line containing a "**Key**" placeholder goes to ReplaceLightingData or
' ReplaceLightingControlData, which swap the key for a field value or a looked-up description.
' WastewaterReport picks which section templates to write from flags on the measure's record.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Imports System.IO

Partial Module ReportFuncs

#Region "Report Templates"
    ' Lighting
    Private Const MS_LIGHTING1_TEMPLATE As String = "MSLighting1.html"
    Private Const MS_LIGHTING2_TEMPLATE As String = "MSLighting2.html"
    Private Const MS_LIGHTING3_TEMPLATE As String = "MSLighting3.html"

    ' Lighting Controls
    Private Const MS_LIGHTINGCONTROL1_TEMPLATE As String = "MSLightingControl1.html"
    Private Const MS_LIGHTINGCONTROL2_TEMPLATE As String = "MSLightingControl2.html"
    Private Const MS_LIGHTINGCONTROL3_TEMPLATE As String = "MSLightingControl3.html"

    ' Wastewater
    Private Const MS_WASTEWATER1_TEMPLATE As String = "MSWasteWater1.html"
    Private Const MS_WASTEWATER2a_TEMPLATE As String = "MSWasteWater2a.html"
    Private Const MS_WASTEWATER2b_TEMPLATE As String = "MSWasteWater2b.html"
    Private Const MS_WASTEWATER2c_TEMPLATE As String = "MSWasteWater2c.html"
    Private Const MS_WASTEWATER2d_TEMPLATE As String = "MSWasteWater2d.html"
    Private Const MS_WASTEWATER3_TEMPLATE As String = "MSWasteWater3.html"

    ' Peak Load Reports
    Private Const PEAK_MS_LIGHTING1_TEMPLATE As String = "PeakMSLighting1.html"
    Private Const PEAK_MS_LIGHTING2_TEMPLATE As String = "PeakMSLighting2.html"
    Private Const PEAK_MS_LIGHTING3_TEMPLATE As String = "PeakMSLighting3.html"
    Private Const PEAK_MS_LIGHTING3_POST_TEMPLATE As String = "PeakMSLighting3Post.html"

#End Region

    ''' <summary>
    ''' Delimiter on both sides of a field key inside a template line, as in "**LampTypeE**".
    ''' </summary>
    Private Const DOUBLE_ASTERISK As String = "**"
    ' LampTypeID of a user-specified (custom) fixture, whose details sit in the *Custom table.
    Private Const CUSTOM_FIXTURE As Integer = 999

    ''' <summary>
    ''' Returns the E-side and P-side custom flags through the ByRef arguments as well as returning
    ''' True when either is set, so the caller learns which side to read from the custom table.
    ''' </summary>
    Private Function isCustomLightingDetail(ByRef rs As Recordset, ByRef EqType As Boolean, ByRef DispType As Boolean) As Boolean
        EqType = (SafeCInt(rs.Fields("LampTypeIDE")) = CUSTOM_FIXTURE)
        DispType = (SafeCInt(rs.Fields("LampTypeIDP")) = CUSTOM_FIXTURE)
        isCustomLightingDetail = EqType Or DispType
    End Function

    ''' <summary>
    ''' Reads the lamp type straight from LightingControlDetail by measure ID and line item, since a
    ''' control row has a single unsuffixed LampTypeID rather than E and P variants.
    ''' </summary>
    Private Function isCustomLightingControlDetail(ByVal MeasureID As Short, ByVal LineItem As Short) As Boolean
        isCustomLightingControlDetail = (SafeCInt(LookupByParam("SELECT LampTypeID FROM LightingControlDetail WHERE ID=? AND LineItem=?", CInt(MeasureID), CInt(LineItem))) = CUSTOM_FIXTURE)
    End Function

    '
    'Note: there are ways to clean up this kind of stuff: for now, it works
    '
    Public Function ReplaceLightingData(ByRef CurrentLine As String, ByRef RsLighting As Recordset, ByVal CustomTable As String) As String
        Dim MeasureID As Short
        Dim LineItem As Short
        Dim IsCustomEntry As Boolean
        Dim EqType As Boolean
        Dim DispType As Boolean
        Dim PlaceHolder As Short
        Dim StartPos As Short
        Dim EndPos As Short
        Dim Tag As String
        Dim Key As String
        Dim StartString As String
        Dim EndString As String
        Dim FieldName As String
        Dim HelperName As String
        Dim HelperRecordset As Recordset
        Dim CustomRecordSet As Recordset

        ' MeasureID and LineItem are read here, but the custom-table query further down reads the
        ' same fields again from the recordset.
        MeasureID = SafeCInt(RsLighting.Fields("ID"))
        LineItem = SafeCInt(RsLighting.Fields("LineItem"))
        IsCustomEntry = isCustomLightingDetail(RsLighting, EqType, DispType)
        ' Only the first "**Key**" on the line is replaced, and the line must hold both
        ' delimiters. For "<td>**LineItem**</td>" (21 chars): the opening "**" is at 5, so
        ' PlaceHolder = 7. The closing one is found at 15, giving EndPos = 21 - 15 - 1 = 5,
        ' StartString = "<td>", Key = "LineItem", and the tail later taken is "</td>".
        PlaceHolder = InStr(1, CurrentLine, DOUBLE_ASTERISK) + 2
        StartPos = InStr(PlaceHolder + 2, CurrentLine, DOUBLE_ASTERISK)
        EndPos = Len(CurrentLine) - StartPos - 1
        StartString = Microsoft.VisualBasic.Left(CurrentLine, PlaceHolder - 3)
        Key = Mid(CurrentLine, PlaceHolder, StartPos - PlaceHolder)
        ' When either side is custom, the matching row of the custom table passed in is opened
        ' once and used for whichever description keys belong to a custom side.
        If IsCustomEntry Then
            CustomRecordSet = WorkingDatabase.Execute("SELECT * FROM " & CustomTable _
                             & " WHERE ID = " & SafeCInt(RsLighting.Fields("ID")) _
                             & " AND LineItem = " & SafeCInt(RsLighting.Fields("LineItem")) & " ORDER BY LineItem")

            ' A key matching no Case adds nothing, so the placeholder and its delimiters drop out
            ' and only the text around it remains.
            Select Case Key

                ' In this branch numeric fields go through SafeCInt with no format mask, unlike
                ' the "###,##0.0" formatting used for non-custom rows.
                Case "LineItem", "NumFixturesE"
                    StartString = StartString & SafeCInt(RsLighting.Fields(Key))
                Case "WattsPerFixE", "OpHoursE"
                    StartString = StartString & SafeCInt(RsLighting.Fields(Key))
                Case "LampTypeE", "LampLengthE", "BallastTypeE", "LampsPerFixE", "WattsPerLampE"
                    ' Only the side whose lamp type is CUSTOM_FIXTURE reads the custom table; the
                    ' other side still resolves its description through LightingTableDefs.
                    If EqType Then
                        StartString = StartString & EscapeHTML(SafeCStr(CustomRecordSet.Fields(Key)))
                    Else
                        ' Inserts "ID" before the trailing side letter to name the foreign-key
                        ' column, e.g. "LampTypeE" becomes "LampTypeIDE"; that ID selects the
                        ' Description in LightingTableDefs.
                        HelperName = Microsoft.VisualBasic.Left(Key, Len(Key) - 1) & "ID" & Right(Key, 1)
                        HelperRecordset = WorkingDatabase.Execute("SELECT Description FROM LightingTableDefs" & " WHERE ID = " & SafeCInt(RsLighting.Fields(HelperName)))
                        StartString = StartString & EscapeHTML(SafeCStr(HelperRecordset.Fields("Description")))
                        HelperRecordset.Close()
                    End If

                Case "NumFixturesP", "WattsPerFixP", "OpHoursP"
                    StartString = StartString & SafeCInt(RsLighting.Fields(Key))
                Case "LampTypeP", "LampLengthP", "BallastTypeP", "LampsPerFixP", "WattsPerLampP"
                    ' Same rule as the E side, keyed on the P-side custom flag.
                    If DispType Then
                        StartString = StartString & EscapeHTML(SafeCStr(CustomRecordSet.Fields(Key)))
                    Else
                        HelperName = Microsoft.VisualBasic.Left(Key, Len(Key) - 1) & "ID" & Right(Key, 1)
                        HelperRecordset = WorkingDatabase.Execute("SELECT Description FROM LightingTableDefs" & " WHERE ID = " & SafeCInt(RsLighting.Fields(HelperName)))
                        StartString = StartString & EscapeHTML(SafeCStr(HelperRecordset.Fields("Description")))
                        HelperRecordset.Close()

                    End If
            End Select
            CustomRecordSet.Close()

        Else
            ' Plain rows take every description from LightingTableDefs. Wattage and hours are
            ' formatted with one decimal and thousands separators, e.g. 1234.5 becomes "1,234.5".
            Select Case Key

                Case "LineItem", "NumFixturesE", "NumFixturesP"
                    StartString = StartString & SafeCStr(RsLighting.Fields(Key))
                Case "LampTypeE", "LampLengthE", "BallastTypeE", "LampsPerFixE", "WattsPerLampE"
                    HelperName = Microsoft.VisualBasic.Left(Key, Len(Key) - 1) & "ID" & Right(Key, 1)
                    HelperRecordset = WorkingDatabase.Execute("SELECT Description FROM LightingTableDefs" & " WHERE ID = " & SafeCInt(RsLighting.Fields(HelperName)))
                    StartString = StartString & EscapeHTML(SafeCStr(HelperRecordset.Fields("Description")))
                    HelperRecordset.Close()
                Case "WattsPerFixE", "OpHoursE", "WattsPerFixP", "OpHoursP"
                    StartString = StartString & VB6.Format(SafeCStr(RsLighting.Fields(Key)), "###,##0.0")

                Case "LampTypeP", "LampLengthP", "BallastTypeP" _
                    , "LampsPerFixP", "WattsPerLampP"
                    HelperName = Microsoft.VisualBasic.Left(Key, Len(Key) - 1) & "ID" & Right(Key, 1)
                    HelperRecordset = WorkingDatabase.Execute("SELECT Description FROM LightingTableDefs" & " WHERE ID = " & SafeCInt(RsLighting.Fields(HelperName)))
                    StartString = StartString & EscapeHTML(SafeCStr(HelperRecordset.Fields("Description")))
                    HelperRecordset.Close()

            End Select
        End If
        ' Appends the EndPos characters after the closing "**", so markup following the
        ' placeholder is kept unchanged.
        StartString = StartString & Microsoft.VisualBasic.Right(CurrentLine, EndPos)
        ReplaceLightingData = StartString
    End Function


    ''' <summary>
    ''' Works like ReplaceLightingData, but for control rows with unsuffixed keys. It always reads
    ''' custom descriptions from LightingControlDetailCustom and ignores the custom table name that
    ''' LightingReport selects.
    ''' </summary>
    Public Function ReplaceLightingControlData(ByRef CurrentLine As String, ByRef RsLighting As Recordset) As String
        Dim MeasureID As Short
        Dim LineItem As Short
        Dim IsCustomEntry As Boolean
        Dim PlaceHolder As Short
        Dim StartPos As Short
        Dim EndPos As Short
        Dim Tag As String
        Dim Key As String
        Dim StartString As String
        Dim EndString As String
        Dim FieldName As String
        Dim HelperName As String
        Dim HelperRecordset As Recordset
        Dim CustomRecordSet As Recordset

        MeasureID = SafeCInt(RsLighting.Fields("ID"))
        LineItem = SafeCInt(RsLighting.Fields("LineItem"))
        ' The custom check queries the database per call, so each placeholder line printed for a
        ' row costs an extra lookup.
        IsCustomEntry = isCustomLightingControlDetail(MeasureID, LineItem)
        ' Same "**Key**" parsing as ReplaceLightingData; see the worked example there.
        PlaceHolder = InStr(1, CurrentLine, DOUBLE_ASTERISK) + 2
        StartPos = InStr(PlaceHolder + 2, CurrentLine, DOUBLE_ASTERISK)
        EndPos = Len(CurrentLine) - StartPos - 1
        StartString = Microsoft.VisualBasic.Left(CurrentLine, PlaceHolder - 3)
        Key = Mid(CurrentLine, PlaceHolder, StartPos - PlaceHolder)
        If IsCustomEntry Then
            CustomRecordSet = WorkingDatabase.Execute("SELECT * FROM LightingControlDetailCustom" _
            & " WHERE ID = " & SafeCInt(RsLighting.Fields("ID")) _
            & " AND LineItem = " & SafeCInt(RsLighting.Fields("LineItem")) & " ORDER BY LineItem")
            Select Case Key

                Case "LineItem", "NumFixtures"
                    StartString = StartString & SafeCInt(RsLighting.Fields(Key))
                Case "WattsPerFix"
                    StartString = StartString & SafeCInt(RsLighting.Fields(Key))
                ' In a custom control row every description key comes from the custom table, since
                ' there is no separate E/P side to check.
                Case "LampType", "LampLength", "BallastType", "LampsPerFix", "WattsPerLamp"
                    StartString = StartString & EscapeHTML(SafeCStr(CustomRecordSet.Fields(Key)))

            End Select
            CustomRecordSet.Close()

        Else
            Select Case Key

                Case "LineItem", "NumFixtures"
                    StartString = StartString & SafeCStr(RsLighting.Fields(Key))
                Case "WattsPerFix"
                    StartString = StartString & SafeCStr(RsLighting.Fields(Key))
                Case "LampType", "LampLength", "BallastType", "LampsPerFix", "WattsPerLamp"
                    ' Control keys carry no side letter, so the ID column is just the key plus
                    ' "ID", e.g. "LampType" becomes "LampTypeID".
                    HelperName = Key & "ID"
                    HelperRecordset = WorkingDatabase.Execute("SELECT Description FROM LightingTableDefs" & " WHERE ID = " & SafeCInt(RsLighting.Fields(HelperName)))
                    StartString = StartString & EscapeHTML(SafeCStr(HelperRecordset.Fields("Description")))
                    HelperRecordset.Close()

            End Select
        End If
        StartString = StartString & Microsoft.VisualBasic.Right(CurrentLine, EndPos)
        ReplaceLightingControlData = StartString
    End Function

    ''' <summary>
    ''' ID is the measure ID used to filter the detail table, and MeasType decides the templates and
    ''' tables. Output goes in three parts: template 1, the looped middle template, then template 3.
    ''' </summary>
    Public Sub LightingReport(ByRef OutputFileNum As Short, ByRef ID As Short, ByRef MeasType As Short)
        'This function prints a first generic page for lighting, then
        'opens a template file (in the same dir as the main report
        'and loops through printing the template for each lighting
        'detail (the value in the detail is a key for what to print)

        Dim i As Short
        Dim Lines() As String
        Dim LoopIndex As Integer
        Dim rsLighting As Recordset
        Dim FileNum As Short
        Dim LineImg As String
        Dim SQLStr As String
        Dim HTMLTemplateFile As String

        Dim TableName As String
        Dim CustomTableName As String
        Dim TotalLines As Short
        Dim MS_LightingTemplate1 As String
        Dim MS_LightingTemplate2 As String
        Dim MS_LightingTemplate3 As String

        Select Case MeasType
            Case MeasureType.TYPE_LIGHTING
                MS_LightingTemplate1 = MS_LIGHTING1_TEMPLATE
                MS_LightingTemplate2 = MS_LIGHTING2_TEMPLATE
                MS_LightingTemplate3 = MS_LIGHTING3_TEMPLATE

                TableName = "LightingDetail"
                CustomTableName = "LightingDetailCustom"
            Case MeasureType.TYPE_LIGHTING_CONTROL
                MS_LightingTemplate1 = MS_LIGHTINGCONTROL1_TEMPLATE
                MS_LightingTemplate2 = MS_LIGHTINGCONTROL2_TEMPLATE
                MS_LightingTemplate3 = MS_LIGHTINGCONTROL3_TEMPLATE

                TableName = "LightingControlDetail"
                CustomTableName = "LightingControlDetailCustom"
                ' Peak Load Reports
            Case BELRAVELMeasureTypes.PeakLightingAnalysis
                MS_LightingTemplate1 = PEAK_MS_LIGHTING1_TEMPLATE
                MS_LightingTemplate2 = PEAK_MS_LIGHTING2_TEMPLATE

                ' For peak lighting, the closing page depends on whether the measure's project met
                ' its deadline, choosing between the regular and the "Post" third template.
                MS_LightingTemplate3 = IIf(BELRAVELPeakLightingApp.MetDeadline(MeasureID2ProjectID(ID)), PEAK_MS_LIGHTING3_TEMPLATE, PEAK_MS_LIGHTING3_POST_TEMPLATE)

                TableName = "PeakLightingDetail"
                CustomTableName = "PeakLightingDetailCustom"
        End Select
        ' The middle template is read from sTemplateDir, the same folder GenericReport's templates
        ' are expected in.
        GenericReport(OutputFileNum, MS_LightingTemplate1, ID)
        FileNum = FreeFile()
        HTMLTemplateFile = sTemplateDir & MS_LightingTemplate2
        FileOpen(FileNum, HTMLTemplateFile, OpenMode.Input)
        ' Skips the middle template's preamble; the BEGIN marker line itself is consumed and not
        ' printed.
        While Not EOF(FileNum)
            LineImg = LineInput(FileNum)
            If InStr(LineImg, "<!-- BEGIN -->") > 0 Then
                Exit While
            End If
        End While

        While Not EOF(FileNum)
            'Need to pass rsLighting into ReplaceLightingData so it can
            'init the various fields as necessary: always pass first
            'record deeper in this then do movenext

            'Get the next record
            'Do this before we check <!-- LOOP -->, when in a <!-- LOOP --> tag we don't
            'step forwaerd through the template. If its positioned at the <!-- LOOP --> tag
            'it will never get past there to step through the datasource
            SQLStr = "SELECT * FROM " & TableName & " WHERE ID = " & ID & " ORDER BY LineItem"
            ' A recordset is opened on every pass through the outer loop and closed at its end, so
            ' each LOOP block starts from the first detail row, ordered by LineItem.
            rsLighting = WorkingDatabase.Execute(SQLStr)

            LineImg = LineInput(FileNum)

            ' Reaching END stops copying; later template lines are not written.
            If Trim(LineImg) = "<!-- END -->" Then
                Exit While
            ElseIf Trim(LineImg) = "<!-- LOOP -->" Then

                ' Resetting to -1 makes the first ReDim Preserve shrink Lines to one element, so a
                ' second LOOP block replaces the lines buffered for an earlier one.
                LoopIndex = -1
                While Not EOF(FileNum)

                    LineImg = LineInput(FileNum)

                    ' Every line up to END LOOP is buffered, and the block is written only after
                    ' the whole of it has been read.
                    If Trim(LineImg) = "<!-- END LOOP -->" Then
                        Exit While
                    Else
                        LoopIndex = LoopIndex + 1
                        ReDim Preserve Lines(LoopIndex)
                        Lines(LoopIndex) = LineImg
                    End If

                End While
                ' The buffered block is written once per detail row; with no rows for the measure,
                ' nothing from the block appears in the output.
                While Not rsLighting.EOF

                    For i = 0 To UBound(Lines)
                        If InStr(1, Lines(i), DOUBLE_ASTERISK) > 0 Then
                            ' Lighting control rows use their own replacer; lighting and peak
                            ' lighting share ReplaceLightingData with the custom table chosen
                            ' above.
                            If MeasType = MeasureType.TYPE_LIGHTING_CONTROL Then
                                PrintLineInt(OutputFileNum, ReplaceLightingControlData(Lines(i), rsLighting))
                            Else
                                PrintLineInt(OutputFileNum, ReplaceLightingData(Lines(i), rsLighting, CustomTableName))
                            End If
                        Else
                            PrintLineInt(OutputFileNum, Lines(i))
                        End If


                    Next i
                    ' The row advances only after every buffered line has been written, so all
                    ' placeholders in one block repetition come from the same row.
                    rsLighting.MoveNext()

                End While

            Else

                ' Lines outside a LOOP block are copied verbatim, and any "**" in them is left
                ' unreplaced.
                PrintLineInt(OutputFileNum, LineImg)
            End If
            rsLighting.Close()
            rsLighting = Nothing
        End While
        FileClose(FileNum)

        ' The closing page is written after the middle template file is closed.
        GenericReport(OutputFileNum, MS_LightingTemplate3, ID)

    End Sub

    ''' <summary>
    ''' Writes the opening page, then the section pages selected by the measure's flags, then the
    ''' closing page.
    ''' </summary>
    Public Sub WastewaterReport(ByRef OutputFileNum As Short, ByRef ID As Short)
        Dim SQLStr As String
        Dim rsWastewater As Recordset

        GenericReport(OutputFileNum, MS_WASTEWATER1_TEMPLATE, ID)

        SQLStr = "SELECT * FROM WastewaterMeasure WHERE ID = " & ID

        rsWastewater = WorkingDatabase.Execute(SQLStr)

        ' Each set flag adds its section in the fixed order 2a, 2b, 2c, 2d, so several sections
        ' can appear together or none at all.
        If Not rsWastewater.EOF Then
            If rsWastewater.Fields("ADChecked").Value = True Then
                GenericReport(OutputFileNum, MS_WASTEWATER2a_TEMPLATE, ID)
            End If
            If rsWastewater.Fields("ACChecked").Value = True Then
                GenericReport(OutputFileNum, MS_WASTEWATER2b_TEMPLATE, ID)
            End If
            If rsWastewater.Fields("BEChecked").Value = True Then
                GenericReport(OutputFileNum, MS_WASTEWATER2c_TEMPLATE, ID)
            End If
            If rsWastewater.Fields("PEChecked").Value = True Then
                GenericReport(OutputFileNum, MS_WASTEWATER2d_TEMPLATE, ID)

            End If
        Else
            ' With no WastewaterMeasure row for this ID, only section 2a is written.
            GenericReport(OutputFileNum, MS_WASTEWATER2a_TEMPLATE, ID)
        End If

        rsWastewater.Close()

        ' The closing page is written whether or not a measure row was found.
        GenericReport(OutputFileNum, MS_WASTEWATER3_TEMPLATE, ID)

    End Sub

End Module
