Public Module MarketTransformationFuncs


#Region "Market Transformation Measure Functions"

    Public Structure MarketTransformationMeasure
        Dim EndUseId As Short
        Dim TermsAndConditionsId As Short
        Dim BaseDemand As Double
        Dim BaseUsage As Double
        Dim PropDemand As Double
        Dim PropUsage As Double
        Dim SavingsDemand As Double
        Dim SavingsUsage As Double
        Dim LoadUnits As String
    End Structure

    ''' <summary>
    ''' Only these five measure types count as market transformation.
    ''' </summary>
    Public Function bIsMarketTransformationMeasure(ByRef iMeasureID As Short) As Boolean

        Select Case LookupMeasureType(iMeasureID)
            Case MeasureType.TYPE_INT_BALLAST_CMH_LAMP, _
                 MeasureType.TYPE_RETRO_T5_LIGHTING, _
                 MeasureType.TYPE_ECM_CONDENSOR_FAN, _
                 MeasureType.TYPE_HIGH_EFF_POOL_HEATER, _
                 MeasureType.TYPE_COMMERCIAL_LAUNDRY
                Return True
            Case Else
                Return False

        End Select

    End Function

    Public Function getMarketTransformationMeasureTermsID(ByRef iMeasureTypeID As Short) As Integer

        ' This returns 0 when no terms exist for the measure type.
        Return LookupIntegerField("ID", "TermsAndConditions", "MeasureTypeID=" & iMeasureTypeID, 0, Nothing)

    End Function

    Public Function getMarketTransformationMeasureTerms(ByRef iMeasureTypeID As Short) As String

        ' This returns the string "0" when no terms exist.
        Return LookupStringField("Description", "TermsAndConditions", "MeasureTypeID=" & iMeasureTypeID, "0", Nothing)

    End Function

    '****************************************************
    '* Calculate and Return Market Transformation
    '* Incentive
    '****************************************************
    Public Function getMarketTransformationMeasureIncentive(ByRef iMeasureID As Short) As Double


        ' If you need to retrieve an incentive for a measure
        ' all you should have to do is write ONE subroutine that would be called get<MEASURE NAME>MeasureIncentive. <MEASURE NAME> should be replaced
        ' with the meaningful description of the measure.

        'v4.0 - rebate amount is now calculated based on verified savings, not proposed savings. 10/15/03
        Dim uMeasure As MarketTransformationMeasure
        ' Incentive is (BaseUsage - PropUsage) * rate, not the stored SavingsUsage. For example,
        ' 1000 - 600 = 400 saved at 0.05 gives 20. If no row is found, both usages are cleared to
        ' 0 and the incentive is 0.
        Dim dRate As Double

        'Load Market Transformation Measure
        LoadMarketTransformationMeasure(iMeasureID, uMeasure)

        'Lookup incentive rate
        'v4.1 using the GenMeasureFuncs.getGenMeasureIncentiveRate function. 5/10/04
        dRate = getGenMeasureIncentiveRate(iMeasureID, uMeasure.EndUseId)

        'Return incentive
        Return (uMeasure.BaseUsage - uMeasure.PropUsage) * dRate

    End Function

    '****************************************************
    '* Calculate and Return Market Transformation
    '* Incentive Rate
    '****************************************************
    Public Function getMarketTransformationMeasureIncentiveRate(ByRef iMeasureID As Short, ByRef EndUseId As Short) As Double


        ' This is 0 when the measure has no row, and the rate lookup then uses program type 0.
        Dim iProgramTypeID As Short

        'Get Program Type ID
        iProgramTypeID = LookupIntegerField("ProgramTypeID", "Measure", "ID=" & iMeasureID, 0, Nothing)

        'Return incentive
        Return LookupFloatField("(Incentive + IncentiveAdder) as Incentive", " IncentiveRates, IncentiveProgram", _
                                "IncentiveRates.IncentiveProgramID = IncentiveProgram.ID and ProgramTypeID = " & iProgramTypeID & " and EndUseTypeID =" & EndUseId & " and IncentiveProgramID=" & iDefaultIncentiveProgram, 0, Nothing)

    End Function


    Public Sub ClearMarketTransformationMeasure(ByRef Details As MarketTransformationMeasure)

        Details.EndUseId = 0
        Details.TermsAndConditionsId = 0
        Details.BaseDemand = 0
        Details.BaseUsage = 0
        Details.PropDemand = 0
        Details.PropUsage = 0
        Details.SavingsDemand = 0
        Details.SavingsUsage = 0
        Details.LoadUnits = ""

    End Sub

    Public Function LoadMarketTransformationMeasure(ByRef iID As Short, _
                                        ByRef Details As MarketTransformationMeasure) As Boolean

        ' The record is cleared first so a missing row leaves zeros and an empty unit, not the
        ' caller's previous values.
        ClearMarketTransformationMeasure(Details)

        Dim sSQL As String
        Dim rs As ADODB.Recordset

        'Create SQL
        sSQL = "SELECT * FROM MarketTransformationMeasure WHERE ID=" & iID

        'Open connection
        rs = WorkingDatabase.Execute(sSQL)

        'Check if got value
        If rs.EOF Then

            LoadMarketTransformationMeasure = False

        Else

            'Get details
            Details.EndUseId = SafeCInt(rs.Fields("EndUseID"))
            Details.TermsAndConditionsId = SafeCInt(rs.Fields("TermsAndConditionsId"))

            ' do not ask for kW if load shape does not apply
            If SafeCInt(rs.Fields("EndUseID")) = 7 Then ' had to change this condition since the end use table was not configured correctly. Values in the ReadOnly table showed other values. 1/9/2009
                ' Demand is read and units set to kWh only when EndUseID is 7. Every other end use
                ' gets zero demand and Therms.
                Details.BaseDemand = SafeCDbl(rs.Fields("BaseDemand"))
                Details.PropDemand = SafeCDbl(rs.Fields("PropDemand"))
                Details.LoadUnits = "kWh"
            Else
                ' Stored demand is discarded here, so a later save of this record writes 0 back
                ' over it.
                Details.BaseDemand = 0
                Details.PropDemand = 0
                Details.LoadUnits = "Therms"
            End If

            Details.BaseUsage = SafeCDbl(rs.Fields("BaseUsage"))
            Details.PropUsage = SafeCDbl(rs.Fields("PropUsage"))
            ' Savings fields are loaded as stored and not recomputed from base and proposed
            ' values.
            Details.SavingsDemand = SafeCDbl(rs.Fields("SavingsDemand"))
            Details.SavingsUsage = SafeCDbl(rs.Fields("SavingsUsage"))

            'Return success
            LoadMarketTransformationMeasure = True

        End If

        'Close database
        rs.Close()

    End Function

    Public Sub SaveMarketTransformationMeasure(ByRef iID As Short, _
                                    ByRef Details As MarketTransformationMeasure)

        Dim sSQL As String
        Dim rs As ADODB.Recordset


        'Create SQL
        sSQL = "SELECT * FROM MarketTransformationMeasure WHERE ID=" & iID

        'Open connection
        rs = New ADODB.Recordset
        ' A dynamic cursor with a pessimistic lock lets this recordset both add and update. The
        ' save inserts when the ID is missing and overwrites when present.
        rs.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        'Check if got value
        If rs.EOF Then

            'Add new value
            rs.AddNew()
            ' A new row takes the caller's ID, so the same ID always maps to one record.
            rs.Fields("ID").Value = iID

        End If

        'Update value
        rs.Fields("EndUseID").Value = Details.EndUseId
        rs.Fields("TermsAndConditionsId").Value = Details.TermsAndConditionsId
        rs.Fields("BaseDemand").Value = Details.BaseDemand
        rs.Fields("BaseUsage").Value = Details.BaseUsage
        rs.Fields("PropDemand").Value = Details.PropDemand
        rs.Fields("PropUsage").Value = Details.PropUsage
        rs.Fields("SavingsDemand").Value = Details.SavingsDemand
        rs.Fields("SavingsUsage").Value = Details.SavingsUsage
        ' LoadUnits is written as given, but loading never reads it back; it is rederived from
        ' EndUseID.
        rs.Fields("LoadUnits").Value = Details.LoadUnits


        'Update
        rs.Update()

        'Close database
        rs.Close()

    End Sub

#End Region  'Market Transformation Measure Functions


End Module
