' Holds the baseline and proposed chiller data for one measure and computes its kWh and kW
' savings, incentive and early-retirement bonus. LoadFromDatabase and SaveToDatabase move the
' two-sided ProcessChillerInfo to and from the ProcessChillerMeasure row, and each also loads or
' saves the shared results through m_Results. CalcSavings loads the data into m_CurInfo, writes
' baseline, proposed and saved figures into m_Results, and prices the saved kWh at IncentiveRate,
' so the rate must be set before it runs. Results and HasEarlyRetirement then read from that same
' m_Results object.
Option Strict Off
Option Explicit On

Friend Class ProcessChillerMeasure

    ''' <summary>
    ''' Filled only by CalcSavings, from the database.
    ''' </summary>
    Private m_CurInfo As ProcessChillerInfo
    ''' <summary>
    ''' Incentive per saved kWh; while it is 0, CalcSavings yields a zero incentive and a zero
    ''' bonus.
    ''' </summary>
    Private m_IncentiveRate As Double
    Private m_Results As CalcResults.CALC_RESULTS2 = New CalcResults.CALC_RESULTS2

    ''' <summary>
    ''' Each array has bounds 0 to 2: index 1 is the baseline unit (columns ending E), index 2 the
    ''' proposed unit (columns ending P), and index 0 is not used.
    ''' </summary>
    Public Structure ProcessChillerInfo
        <VBFixedArray(2)>
        Dim Manufacturer() As String
        <VBFixedArray(2)>
        Dim ModelNum() As String
        <VBFixedArray(2)>
        Dim SerialNum() As String
        <VBFixedArray(2)>
        Dim CompressorType() As Short
        <VBFixedArray(2)>
        Dim AnnualUsage() As Double 'annual usage in kWh
        <VBFixedArray(2)>
        Dim PeakKW() As Double
        Public Sub Initialize()
            ReDim Manufacturer(2), ModelNum(2), SerialNum(2),
                  CompressorType(2), AnnualUsage(2), PeakKW(2)
        End Sub
    End Structure

    ''' <summary>
    ''' Returns the held object itself, so changes a caller makes to it are seen by this class.
    ''' </summary>
    Function Results() As CalcResults.CALC_RESULTS2
        Results = m_Results
    End Function

    Public Property IncentiveRate() As Double
        Get
            IncentiveRate = m_IncentiveRate
        End Get
        Set(ByVal Value As Double)
            m_IncentiveRate = Value
        End Set
    End Property

    Public ReadOnly Property HasEarlyRetirement() As Boolean
        Get
            HasEarlyRetirement = m_Results.HasEarlyRetirement
        End Get
    End Property

    Public Sub LoadFromDatabase(ByVal iMeasID As Short, ByRef MeasureData As ProcessChillerInfo)
        Dim strSQL As String
        Dim rs As New ADODB.Recordset

        'load up the common parts, like savings, thermel savings, dem red
        If m_Results Is Nothing Then m_Results = New CalcResults.CALC_RESULTS2

        ' Common results are loaded first, whether or not a ProcessChillerMeasure row exists.
        m_Results.LoadMeasureResults(iMeasID, WorkingDatabase)

        With MeasureData
            .Initialize()

            strSQL = "SELECT *" &
                     "FROM ProcessChillerMeasure " &
                     "WHERE ID=" & iMeasID

            rs.Open(strSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            ' With no row, MeasureData keeps what Initialize left: zero numbers and Nothing
            ' strings.
            If rs.EOF Then
            Else
                If Not rs.EOF Then
                    .Manufacturer(1) = Trim(SafeCStr(rs.Fields("ManufacturerE")))
                    .ModelNum(1) = Trim(SafeCStr(rs.Fields("ModelNumE")))
                    .SerialNum(1) = Trim(SafeCStr(rs.Fields("SerialNumE")))
                    ' The baseline compressor type comes from the measure's Questionnaire1 text
                    ' converted to an ID, not from the CompressorTypeE column that SaveToDatabase
                    ' writes; unrecognised text gives 0.
                    .CompressorType(1) = CompTypeStringToID(LookupStringField("Questionnaire1", "Measure",
                                                            "ID=" & iMeasID, "", Nothing))
                    .AnnualUsage(1) = SafeCDbl(rs.Fields("AnnualUsageE").Value)
                    .PeakKW(1) = SafeCDbl(rs.Fields("PeakKWE").Value)

                    .Manufacturer(2) = Trim(SafeCStr(rs.Fields("ManufacturerP")))
                    .ModelNum(2) = Trim(SafeCStr(rs.Fields("ModelNumP")))
                    .SerialNum(2) = Trim(SafeCStr(rs.Fields("SerialNumP")))
                    .CompressorType(2) = SafeCInt(rs.Fields("CompressorTypeP").Value)
                    .AnnualUsage(2) = SafeCDbl(rs.Fields("AnnualUsageP").Value)
                    .PeakKW(2) = SafeCDbl(rs.Fields("PeakKWP").Value)

                    rs.MoveNext()
                End If
            End If
            rs.Close()
        End With
    End Sub

    Public Sub SaveToDatabase(ByVal iMeasID As Short, ByRef MeasureData As ProcessChillerInfo)
        Dim strSQL As String
        Dim rs As New ADODB.Recordset

        'save the common parts
        If m_Results Is Nothing Then m_Results = New CalcResults.CALC_RESULTS2

        m_Results.SaveMeasureResults(iMeasID, WorkingDatabase)

        strSQL = "SELECT * FROM ProcessChillerMeasure WHERE ID=" & iMeasID
        rs.Open(strSQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        If rs.EOF Then
            ' With no row yet, AddNew creates one keyed by the measure ID, and the field writes
            ' below fill it before Update.
            rs.AddNew("ID", iMeasID)
        End If

        rs.Fields("ManufacturerE").Value = MeasureData.Manufacturer(1)
        rs.Fields("ModelNumE").Value = MeasureData.ModelNum(1)
        rs.Fields("SerialNumE").Value = MeasureData.SerialNum(1)
        rs.Fields("CompressorTypeE").Value = MeasureData.CompressorType(1)
        rs.Fields("AnnualUsageE").Value = MeasureData.AnnualUsage(1)
        rs.Fields("PeakKWE").Value = MeasureData.PeakKW(1)

        rs.Fields("ManufacturerP").Value = MeasureData.Manufacturer(2)
        rs.Fields("ModelNumP").Value = MeasureData.ModelNum(2)
        rs.Fields("SerialNumP").Value = MeasureData.SerialNum(2)
        rs.Fields("CompressorTypeP").Value = MeasureData.CompressorType(2)
        rs.Fields("AnnualUsageP").Value = MeasureData.AnnualUsage(2)
        rs.Fields("PeakKWP").Value = MeasureData.PeakKW(2)

        rs.Update()

        rs.Close()

    End Sub

    Public Sub CalcSavings(ByVal iMeasID As Short)
        Dim BaseKW As Double = 0 'baseline peak kw
        Dim BaseKWH As Double = 0 'baseline annual kWh
        Dim NewKW As Double = 0 'proposed peak kw
        Dim NewKWH As Double = 0 'proposed annual kWh

        ' The data is reloaded from the database on every call, so only saved values enter the
        ' calculation.
        If Results() Is Nothing Then m_Results = New CalcResults.CALC_RESULTS2
        m_CurInfo.Initialize()
        LoadFromDatabase(iMeasID, m_CurInfo)
        BaseKW = m_CurInfo.PeakKW(1)
        BaseKWH = m_CurInfo.AnnualUsage(1)
        NewKW = m_CurInfo.PeakKW(2)
        NewKWH = m_CurInfo.AnnualUsage(2)
        ' NaN inputs are set to 0 so the subtractions below do not carry NaN into the results.
        If Double.IsNaN(BaseKW) Then BaseKW = 0
        If Double.IsNaN(BaseKWH) Then BaseKWH = 0
        If Double.IsNaN(NewKW) Then NewKW = 0
        If Double.IsNaN(NewKW) Then NewKWH = 0

        m_Results.BaselineKW = BaseKW
        m_Results.BaselineKWH = BaseKWH
        m_Results.ProposedKW = NewKW
        m_Results.ProposedKWH = NewKWH

        ' Savings are baseline minus proposed; e.g. 120 kW and 500,000 kWh against 90 kW and
        ' 380,000 kWh give 30 kW and 120,000 kWh, and a rate of 0.09 gives an incentive of 10,800;
        ' a proposed value above baseline gives negative savings.
        m_Results.SavedKW = m_Results.BaselineKW - m_Results.ProposedKW
        m_Results.SavedKWH = m_Results.BaselineKWH - m_Results.ProposedKWH
        m_Results.Incentive = m_Results.SavedKWH * m_IncentiveRate

        ' RemainingLife is not set here and is whatever m_Results already holds; with
        ' RemainingLife 8 and project year 2004 the example above gives 840,000 kWh and a bonus of
        ' 75,600 (seven years each), while a life of 5 or less or a year from 2005 on zeroes all
        ' three.
        If m_Results.RemainingLife > 5 And iProjectYear < 2005 Then
            'accelerated retirement
            m_Results.EarlyRetirementKWH = m_Results.SavedKWH * (m_Results.RemainingLife - 1)
            m_Results.EarlyRetirementTherms = 0
            m_Results.EarlyRetirementBonus = m_Results.Incentive * (m_Results.RemainingLife - 1)
        Else
            m_Results.EarlyRetirementKWH = 0
            m_Results.EarlyRetirementTherms = 0
            m_Results.EarlyRetirementBonus = 0
        End If

    End Sub

    ''' <summary>
    ''' Matching is exact and case-sensitive; any other text, including empty, returns 0.
    ''' </summary>
    Function CompTypeStringToID(ByVal s As String) As Integer
        'returns the numeric value for each of the compressor types; used for lookups

        CompTypeStringToID = Nothing

        Select Case s
            Case "Centrifugal"
                CompTypeStringToID = 1
            Case "Reciprocating"
                CompTypeStringToID = 2
            Case "Rotary Screw"
                CompTypeStringToID = 3
            Case "Scroll"
                CompTypeStringToID = 4
        End Select

    End Function

    ''' <summary>
    ''' Inverse of CompTypeStringToID; IDs outside 1 to 4 return vbNullString.
    ''' </summary>
    Function CompTypeIDToString(ByVal i As Integer) As String
        'returns the name for each of the compressor types; used for lookups

        CompTypeIDToString = vbNullString

        Select Case i
            Case 1
                CompTypeIDToString = "Centrifugal"
            Case 2
                CompTypeIDToString = "Reciprocating"
            Case 3
                CompTypeIDToString = "Rotary Screw"
            Case 4
                CompTypeIDToString = "Scroll"
        End Select

    End Function

End Class
