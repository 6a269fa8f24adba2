Option Strict Off
Option Explicit On
''' <summary>
''' This module computes project and measure incentives, bonuses, adders and cost-cap
''' adjustments from the working database. Most results also depend on the globals iProjectYear,
''' iDefaultProgramType, iDefaultIncentiveProgram and iApplicationType, not just on the IDs
''' passed in.
''' </summary>
Friend Module IncentiveFuncs
    'Note that in some utilities (e.g. BELRAVEL super tier), some costs may be calculated based on
    'max demand savings etc.  Max demand savings and cost are handled at the site level, so can't be calculated
    'directly from the project measure database table.
    'For these costs (e.g. per kW for max demand), the customer costs are handled in a separate site
    'cost table.
    'The summary table carries these site costs through to the submittal.
    'As of Sat 6/1/02, other costs such as paper, labor etc are not handled
    'via the site tables, so direct calculations from ProjectMeasure database table can be made.

    Function getFullPreBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        'Precontingency, Prevariance, non bonus, adjusted
        Dim RecordSet As ADODB.Recordset

        Dim sSQL As String
        Dim curTemp_Renamed, curIncentive, curAdjustment As Double
        sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curIncentive = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()

        If iProjectYear = 2001 Then
            If bInclAdjustment Then
                ' The 2001 ceiling is 70% of project cost, less the peak and fast-track
                ' bonuses, floored at zero. For example, a cost of 10000 gives 7000; with 1500
                ' in bonuses the ceiling is 5500, so an incentive of 6000 is cut to 5500.
                curAdjustment = getProjectCost(iProjID) * 0.7
                curAdjustment = curAdjustment - (getPeakBonus(iProjID, True) + getFTCustomerBonus(iProjID))
                If curAdjustment < 0 Then curAdjustment = 0
                If curIncentive > curAdjustment Then curIncentive = curAdjustment
            End If
            curTemp_Renamed = curIncentive
        Else
            ' No Yr1 adjustment for 2002 at this time.
        End If

        ' Outside 2001 curTemp_Renamed is never set, so this function returns zero for every
        ' other project year, whatever the flag.
        getFullPreBonus = curTemp_Renamed

    End Function

    Function getFullWithBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        'Includes bonuses
        If iProjectYear = 2001 Then
            ' In 2001 the bonuses are added; in other years the measured-savings adder is
            ' added instead.
            getFullWithBonus = getFullPreBonus(iProjID, bInclAdjustment) + getBonus(iProjID, bInclAdjustment)
        Else
            getFullWithBonus = getFullPreBonus(iProjID, bInclAdjustment) + getIncentiveAdder(iProjID)
        End If
    End Function

    Function getY1FullPreBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        'Precontingency, Prevariance, non bonus, adjusted
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp, curIncentive, curYear1Incentive, curAdjustment As Double
        curYear1Incentive = 0

        sSQL = "SELECT SUM(ym.Incentive) "
        sSQL = sSQL & "FROM Year1Measure ym, ProjectMeasure pm "
        sSQL = sSQL & "WHERE ym.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curYear1Incentive = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()

        If iProjectYear = 2001 Then
            If bInclAdjustment Then
                curAdjustment = getProjectCost(iProjID) * 0.7
                ' Adjustment for bonus incentives still applies in 2001, no others
                curAdjustment = curAdjustment - (getPeakBonus(iProjID, True) + getFTCustomerBonus(iProjID))
                If curAdjustment < 0 Then curAdjustment = 0
                If curYear1Incentive > curAdjustment Then curYear1Incentive = curAdjustment
            End If
            curTemp = curYear1Incentive
        Else
            If bInclAdjustment Then
                curTemp = curYear1Incentive
            Else
                ' No Yr1 adjustment for 2002 at this time.
            End If
        End If

        ' Outside 2001 this returns zero when bInclAdjustment is False and the raw
        ' Year1Measure sum when it is True.
        getY1FullPreBonus = curTemp

    End Function

    Function getJOPeakBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        ' Outside 2001 this returns zero.
        If iProjectYear = 2001 Then
            Dim sSQL As String
            Dim RecordSet As ADODB.Recordset
            Dim curBonus As Double

            sSQL = "SELECT SUM(DEERIncentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curBonus = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()

            getJOPeakBonus = curBonus
        End If

    End Function

    Function getPeakBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        ' Outside 2001 this returns zero.
        If iProjectYear = 2001 Then
            Dim sSQL As String
            Dim RecordSet As ADODB.Recordset
            Dim curBonus, curTemp As Double

            sSQL = "SELECT SUM(md.Incentive) FROM Measure m, ProjectMeasure pm, MeasureDemand md WHERE md.ID = m.ID AND m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curBonus = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()

            If bInclAdjustment Then
                'Only adjusted for Pacific and SCG
                Dim iUtilityID As Short
                iUtilityID = ProjectID2UtilityID(iProjID)
                If iUtilityID = Utility.BELRAVEL Or iUtilityID = Utility.PGE Then
                    ' The False argument is required here. getFullPreBonus with adjustment
                    ' calls getPeakBonus with adjustment, so passing True back would make the
                    ' two functions call each other without end. False also means the 20%
                    ' limit is measured against the plain sum of measure incentives, not the
                    ' 70% capped value.
                    curTemp = getFullPreBonus(iProjID, False) * 0.2    '20% of Preadjusted costs
                    If curBonus > curTemp Then curBonus = curTemp ' bonus can't be higher than max
                End If
            End If

            getPeakBonus = curBonus
        End If
    End Function

    Function getFTCustomerBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        'The Small Customers bonus is paid automatically through the adder
        Dim curBonus, curTemp As Double
        Dim sSQL As String
        Dim RecordSet1, RecordSet2 As ADODB.Recordset

        If iProjectYear = 2001 Then
            ' One customer query runs per fast-track customer on the project. Only 2001
            ' projects get a value; other years return zero.
            sSQL = "SELECT c.ID FROM Customer c, ProjectCustomer pc WHERE pc.CustomerID = c.ID AND c.FTParticipant = 1 AND pc.ProjectID =" & iProjID
            RecordSet1 = WorkingDatabase.Execute(sSQL)
            While Not RecordSet1.EOF
                curTemp = 0
                sSQL = "SELECT SUM(m.Incentive) FROM Measure m, Site s, ProjectSite ps WHERE m.ApproachID =" & Approach.APPROACH_MEASURED & " AND m.SiteID = s.ID AND s.CustomerID =" & RecordSet1.Fields("ID").Value & " AND s.ID = ps.SiteID AND ps.ProjectID =" & iProjID
                RecordSet2 = WorkingDatabase.Execute(sSQL)
                If Not RecordSet2.EOF Then curTemp = SafeCDbl(RecordSet2.Fields(0))
                RecordSet2.Close()
                ' Each fast-track customer's measured-approach incentive is capped at 2000
                ' before it is added. For example, customers with 2500 and 1500 give 2000 +
                ' 1500 = 3500.
                If curTemp > 2000 Then curTemp = 2000 'The max a company can get is given in the next line of the spread sheet
                curBonus = curBonus + curTemp
                RecordSet1.MoveNext()
            End While
            RecordSet1.Close()
            getFTCustomerBonus = curBonus
        Else
            ' Fast tracking not applicable yet for 2002 program.
        End If

    End Function

    ''' <summary>
    ''' This total includes the fast-track bonus and the peak bonus, and in 2001 only: both
    ''' return zero in other years.
    ''' </summary>
    Function getBonus(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        'The Small Customers bonus is paid automatically through the adder
        getBonus = getFTCustomerBonus(iProjID) + getPeakBonus(iProjID, bInclAdjustment)
    End Function

    Function getIncentWithAdder(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp_Renamed, curIncentive As Double

        sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curIncentive = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()

        ' The adder is added only when the project's approach is measured; otherwise the plain
        ' incentive sum is returned.
        If ProjectID2ApproachType(iProjID) = Approach.APPROACH_MEASURED Then
            curTemp_Renamed = curIncentive + getIncentiveAdder(iProjID)
        Else
            curTemp_Renamed = curIncentive
        End If

        getIncentWithAdder = curTemp_Renamed

    End Function

    Function getAdjustment(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        Dim curProjCost, curIncentive, curRetAmount As Double

        curProjCost = getHalfProjCost(iProjID)
        curIncentive = getProjectIncentive(iProjID)

        'If comp lighting, then remove all lighting costs above floor on retained amount
        If bComprehensiveLightingRule(iProjID) Then
            ' The lighting amount removed here is kept in the returned adjustment, and the
            ' remaining incentive is then tested against half the project cost. For example,
            ' with a half cost of 10000, an incentive of 13000 and 1000 removed, 12000
            ' remains; the result is 1000 + 2000 = 3000.
            curRetAmount = getComprehensiveAdjustment(iProjID)
            curIncentive = curIncentive - curRetAmount
        Else
            curRetAmount = 0.0#
        End If

        If curIncentive > curProjCost Then
            getAdjustment = curRetAmount + (curIncentive - curProjCost)
        Else
            getAdjustment = curRetAmount
        End If

    End Function

    Function getY1Adjustment(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True) As Double
        Dim curTotalY1Amount As Double
        Dim curCostThreshold As Double
        Dim curY1FullPreBonus As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT SUM(m.Incentive) "
        sSQL = sSQL & "FROM Year1Measure m, ProjectMeasure pm "
        sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        curTotalY1Amount = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()

        curY1FullPreBonus = getY1FullPreBonus(iProjID)

        If iProjectYear = 2001 Then
            ' In 2001 the adjustment is the gap between the capped and uncapped Year 1
            ' incentive. The SUM query always returns one row, so no EOF check is needed
            ' above.
            getY1Adjustment = curY1FullPreBonus - curTotalY1Amount

        Else
            ' For other years this gives the ordinary project adjustment, not a Year 1 figure.
            getY1Adjustment = getAdjustment(iProjID)
        End If

    End Function

    ''' <summary>
    ''' Half the project cost is the ceiling used by the tests for 2003 and earlier and by the
    ''' Year 1 tests.
    ''' </summary>
    Function getHalfProjCost(ByRef iProjID As Short) As Double
        getHalfProjCost = getProjectCost(iProjID) * 0.5
    End Function

    Function getDEERTotals(ByRef iProjID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double
        sSQL = "SELECT SUM(m.DEERIncentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()
        getDEERTotals = curTemp

    End Function

    Function getAdjustedTotal(ByRef iProjID As Short, Optional ByRef bInclAdjustment As Boolean = True, Optional ByVal bIncludeDDR As Boolean = False) As Double
        Dim IncentiveAmount As Double = getProjectIncentive(iProjID) + getDEERTotals(iProjID)
        Dim AdjustmentAmount As Double = getCapitalCostAdjustment(iProjID, False)
        ' The DDR amounts enter both sides, the incentive and the adjustment, and only for
        ' PGE_DR applications.
        If bIncludeDDR And iApplicationType = ApplicationType.PGE_DR Then
            IncentiveAmount += getDispatchableDemandIncentive(iProjID)
            AdjustmentAmount += getDispatchableDemandAdjustment(iProjID)
        End If
        getAdjustedTotal = IncentiveAmount - AdjustmentAmount
    End Function

    Function getProjectIncentive(ByRef iProjID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double

        sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()
        getProjectIncentive = curTemp

    End Function

    Function getProjectIncentive(ByRef iProjID As Short, ByVal CalcMethod As CalcMethod) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double

        sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
        sSQL = sSQL & " AND m.CalcMethodID=" & CalcMethod
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()
        getProjectIncentive = curTemp

    End Function

    Function getMeasureIncentive(ByRef iMeasureID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT Incentive FROM Measure WHERE ID =" & iMeasureID
        RecordSet = WorkingDatabase.Execute(sSQL)
        getMeasureIncentive = SafeCDbl(RecordSet.Fields("Incentive"))
        RecordSet.Close()

    End Function

    Function getMeasureLife(ByRef iMeasureID As Short) As Short
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT Life FROM Measure WHERE ID =" & iMeasureID
        RecordSet = WorkingDatabase.Execute(sSQL)
        getMeasureLife = SafeCInt(RecordSet.Fields("Life"))
        RecordSet.Close()

    End Function

    Function getExSalVal(ByRef iMeasureID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT SalvageValueExisting FROM Measure WHERE ID =" & iMeasureID
        RecordSet = WorkingDatabase.Execute(sSQL)
        getExSalVal = SafeCDbl(RecordSet.Fields("SalvageValueExisting"))
        RecordSet.Close()

    End Function

    Function getPrSalVal(ByRef iMeasureID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT SalvageValueProposed FROM Measure WHERE ID =" & iMeasureID
        RecordSet = WorkingDatabase.Execute(sSQL)
        getPrSalVal = SafeCDbl(RecordSet.Fields("SalvageValueProposed"))
        RecordSet.Close()

    End Function

    Function getMeasureIncentiveRate(ByRef iMeasureID As Short) As Double
        Dim curMeasure As GeneralMeasure
        Dim curTemp As Double
        Dim iProgramTypeID As Short
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curIncentive As Double = 0

        If bIsGenMeasure(iMeasureID) Then
            LoadGenMeasure(iMeasureID, curMeasure)
            curIncentive = getGenMeasureIncentiveRate(iMeasureID, curMeasure.EndUseId)
        Else
            iProgramTypeID = LookupIntegerField("ProgramTypeID", "Measure", "ID=" & iMeasureID, 0, Nothing)
            ' The rate is the base incentive plus the adder, read from the default incentive
            ' program for the measure's end use.
            sSQL = "SELECT (r.Incentive + r.IncentiveAdder) as Incentive " & _
             " FROM IncentiveRates r, IncentiveProgram p WHERE r.IncentiveProgramID = p.ID" & _
             " AND p.ProgramTypeID=" & iProgramTypeID & " AND r.EndUseTypeID=" & GetEndUseID(iMeasureID) & _
             " AND p.ID=" & iDefaultIncentiveProgram
            RecordSet = WorkingDatabase.Execute(sSQL)

            If Not RecordSet.EOF Then curIncentive = SafeCDbl(RecordSet.Fields("Incentive"))
            RecordSet.Close()
            RecordSet = Nothing
        End If

        ' BELRAVEL Super tier no incentives for peak reduction measures.
        If bBELRAVELSuper And iDefaultUtility = Utility.BELRAVEL And iProgramTypeID = 3 Then
            curTemp = 0
        Else
            curTemp = curIncentive
        End If

        getMeasureIncentiveRate = curTemp

    End Function

    Function getMeasureTypeIncentiveRate(ByRef iMeasureType As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double = 0

        sSQL = "SELECT (r.Incentive + r.IncentiveAdder) as Incentive " & _
         "FROM IncentiveRates r, IncentiveProgram p, MeasureType m WHERE r.IncentiveProgramID = p.ID AND m.ID=" & iMeasureType & _
         " And m.EndUseID=r.EndUseTypeID AND p.ProgramTypeID=" & iDefaultProgramType & _
         " AND p.ID=" & iDefaultIncentiveProgram

        RecordSet = WorkingDatabase.Execute(sSQL)

        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("Incentive"))
        RecordSet.Close()
        RecordSet = Nothing

        getMeasureTypeIncentiveRate = curTemp

    End Function

    Function getMeasureTypeDemandIncentiveRate(ByRef iMeasureType As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double = 0

        sSQL = "SELECT r.DemandIncentive " & _
         "FROM IncentiveRates r, IncentiveProgram p, MeasureType m WHERE r.IncentiveProgramID = p.ID AND m.ID=" & iMeasureType & _
         " AND m.EndUseID=r.EndUseTypeID AND p.ProgramTypeID=" & iDefaultProgramType & _
         " AND p.ID=" & iDefaultIncentiveProgram

        RecordSet = WorkingDatabase.Execute(sSQL)

        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("DemandIncentive"))
        RecordSet.Close()
        RecordSet = Nothing

        getMeasureTypeDemandIncentiveRate = curTemp

    End Function

    Function getDemandIncentive(ByRef EndUseId As Short) As Double
        ' Base incentive rate on end use type for this default program type.
        If bBELRAVELSuper And iDefaultUtility = Utility.BELRAVEL Then
            getDemandIncentive = 0
        Else
            Dim sSQL As String
            Dim RecordSet As ADODB.Recordset
            Dim curTemp As Double = 0

            sSQL = "SELECT r.DemandIncentive " & _
                "FROM IncentiveRates r, IncentiveProgram p WHERE  r.IncentiveProgramID = p.ID AND r.EndUseTypeID=" & EndUseId & _
                " AND p.ProgramTypeID=" & iDefaultProgramType & _
                " AND p.ID=" & iDefaultIncentiveProgram

            RecordSet = WorkingDatabase.Execute(sSQL)

            If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("DemandIncentive"))
            RecordSet.Close()
            RecordSet = Nothing

            getDemandIncentive = curTemp
        End If
    End Function

    'Returns demand incentive total for a measure
    Public Function getMeasureDemandIncentive(ByRef iMeasureID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT Incentive FROM MeasureDemand WHERE ID = " & iMeasureID
        RecordSet = WorkingDatabase.Execute(sSQL)
        ' A measure with no MeasureDemand row gets zero.
        If Not RecordSet.EOF Then
            getMeasureDemandIncentive = SafeCDbl(RecordSet.Fields(0))
        Else
            getMeasureDemandIncentive = 0
        End If
        RecordSet.Close()

    End Function

    Function getIncentiveAdder(ByRef iProjID As Short) As Double

        getIncentiveAdder = getMeasuredSavingsAdder(iProjID)    ' Currently used for all utilities.

    End Function

    Function getSmallCustAdder(ByRef iProjID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double

        'While it has been indicated that the 10% adder will be paid
        'on all measures, including prescriptive measures on small projects,
        'the actual summary sheet only allows for 10% of the measured savings
        'contribution to incentive.  In order to follow letter of the law, the
        '10% adder is only given for measured savings projects for Edison in 2000.
        'In 2001, the total contribution to incentive is added for the 10% adder
        'for all measures, measured savings and prescriptive.
        If iProjType = ProjectType.PROJECT_SMALL Then
            sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields(0)) * 0.1
            RecordSet.Close()
        End If
        getSmallCustAdder = curTemp

    End Function

    Function getMeasuredSavingsAdder(ByRef iProjID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double

        sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm "
        sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.ApproachID =" & Approach.APPROACH_MEASURED & " AND "
        sSQL = sSQL & "pm.ProjectID =" & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        ' The adder is 10% of incentives from measured-approach measures only. For example,
        ' 5000 of measured incentive gives 500.
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields(0)) * 0.1
        RecordSet.Close()
        getMeasuredSavingsAdder = curTemp

    End Function

    Function getCustType(ByRef iProjID As Short) As Short
        Dim answer As Short
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp_Renamed As Double

        sSQL = "SELECT CustomerType FROM Project WHERE ID =" & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        ' A missing project row gives customer type 0.
        If Not RecordSet.EOF Then curTemp_Renamed = SafeCDbl(RecordSet.Fields("CustomerType")) Else curTemp_Renamed = 0
        RecordSet.Close()
        answer = curTemp_Renamed
        getCustType = answer

    End Function

    Function getDiscountRate(ByRef iProjID As Short) As Double
        Dim curTemp As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        sSQL = "SELECT DiscountRate FROM Project WHERE ID =" & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("DiscountRate")) Else curTemp = 0
        RecordSet.Close()

        ' As of 4/22/02 belravel super customer is found to have given a value of 18 instead of .18 for discount rate.
        If curTemp > 1.0# Then
            curTemp = curTemp / 100
        End If
        getDiscountRate = curTemp

    End Function

    Function getElectricRate(ByRef iProjID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double

        sSQL = "SELECT UtilityRate FROM Project WHERE ID =" & iProjID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("UtilityRate"))
        RecordSet.Close()

        getElectricRate = curTemp

    End Function

    Function getPaybackPeriod(ByRef iMeasID As Short) As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp As Double

        sSQL = "SELECT PaybackPeriod FROM Measure WHERE ID =" & iMeasID
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("PaybackPeriod"))
        RecordSet.Close()

        getPaybackPeriod = curTemp

    End Function

    Function getDispatchableDemandIncentive(ByRef iProjID As Short) As Double
        Dim curTemp As Double = 0.0#
        Dim sSQL As String = "SELECT SUM(mdr.Incentive) As TotalIncentive FROM Project p, Measure AS m, ProjectMeasure AS pm, MeasureDemandReduction AS mdr " & _
            "WHERE mdr.ID=m.ID AND  m.ID=pm.MeasureID AND " & _
                "pm.ProjectID=p.ID AND p.ID=" & iProjID & " AND m.DRType>0"
        Dim RecordSet As ADODB.Recordset = WorkingDatabase.Execute(sSQL)
        ' Only measures with a DRType above zero count.
        If Not RecordSet.EOF Then curTemp = SafeCDbl(RecordSet.Fields("TotalIncentive"))
        RecordSet.Close()
        getDispatchableDemandIncentive = curTemp
    End Function

    Function getDispatchableDemandAdjustment(ByRef iProjID As Short) As Double
        Dim curTemp As Double = 0.0#
        Dim curTotalTemp As Double = 0.0#
        Dim sSQL As String = "SELECT (mdr.Incentive - mdr.DREquipmentCost) As Adjustment FROM Project p, Measure AS m, ProjectMeasure AS pm, MeasureDemandReduction AS mdr " & _
            "WHERE mdr.ID=m.ID AND  m.ID=pm.MeasureID AND " & _
                "pm.ProjectID=p.ID AND p.ID=" & iProjID & " AND m.DRType>0"
        Dim RecordSet As ADODB.Recordset = WorkingDatabase.Execute(sSQL)
        Do While Not RecordSet.EOF
            curTemp = SafeCDbl(RecordSet.Fields("Adjustment"))
            ' Only measures whose incentive exceeds their DR equipment cost add to the total.
            ' Negative rows do not offset positive ones, so +300 and -200 give 300.
            If curTemp > 0.0# Then curTotalTemp = curTotalTemp + curTemp
            RecordSet.MoveNext()
        Loop
        RecordSet.Close()
        getDispatchableDemandAdjustment = curTotalTemp
    End Function

    Function getComprehensiveAdjustment(ByRef iProjID As Short) As Double
        'Adjustment to lighting that is in excess of 50%, by removing lighting measures
        'that have low costs until lighting is equal to 50% of total savings
        Dim curLightingCost, curEstWeightedCost, curLightingIncentive, curTotalLightingSavingsKWH, curTotalOtherSavingsKWH As Double
        Dim iUtilLightCap As Double

        curTotalLightingSavingsKWH = getTotalLightingSavingsKWH(iProjID)
        curTotalOtherSavingsKWH = getTotalOtherSavingsKWH(iProjID)
        iUtilLightCap = getUtilityLightingCap(iDefaultProgramType)
        If iUtilLightCap < 100.0# Then
            ' This turns the lighting cap percentage into a ratio of lighting to other kWh. A
            ' cap of 50 gives 50/50 = 1, and a cap of 40 gives 40/60 = 0.667, so lighting is
            ' within the cap while it stays at or below other savings times that ratio. A cap
            ' of 100 or more skips the rule entirely, which keeps this from dividing by zero.
            iUtilLightCap = iUtilLightCap / (100.0# - iUtilLightCap)
            If curTotalLightingSavingsKWH > curTotalOtherSavingsKWH * iUtilLightCap Then
                If iProjectYear < 2004 Then
                    curEstWeightedCost = getMeasureTypeIncentiveRate(MeasureType.TYPE_LIGHTING)
                Else
                    curLightingIncentive = getTotalLightingIncentive(iProjID)
                    ' From 2004 the rate is the project's own lighting incentive divided by
                    ' its lighting kWh. A project with no lighting kWh gets a rate of zero
                    ' rather than a division by zero.
                    curEstWeightedCost = IIf(curTotalLightingSavingsKWH > 0.0#, curLightingIncentive / curTotalLightingSavingsKWH, 0.0#)
                End If '< 2004
                ' The excess lighting kWh is priced at the estimated rate per kWh. For
                ' example, with 6000 other kWh and a 40% cap, 4000 lighting kWh are allowed;
                ' 5000 lighting kWh leaves 1000 kWh in excess, which at 0.05 per kWh gives 50.
                getComprehensiveAdjustment = (curTotalLightingSavingsKWH - curTotalOtherSavingsKWH * iUtilLightCap) * curEstWeightedCost

                ' Removal of prescriptive lighting costs from incentive that exceeds threshold in 2004 and beyond.
                ' Not sure if it would make sense to do this in 2001-2003, so don't.
                ' The other utilities past 2003 have not caught this yet. If/when they do, need to 
                '1) remove condition on project year
                ' 2) assign proper category for BELRAVEL
                If iProjectYear > 2003 And _
                    CostCapAppliesTo(iDefaultProgramType, True) = CostCapType.MEASURE Then

                    ' The lighting amount already removed by measure-level cost caps is taken
                    ' off here so it is not removed twice. The result is floored at zero.
                    getComprehensiveAdjustment = Math.Max(0, getComprehensiveAdjustment - _
                        getTotalLightingCostAdjustment(iProjID))
                End If

            Else
                getComprehensiveAdjustment = 0.0
            End If
        Else
            getComprehensiveAdjustment = 0.0
        End If

    End Function

    ' Function calculates the adjustment and thus incentive based on Capital Costs.
    ' These calculated adjustments take costs over calculated caps for some programs
    ' Not included in the adjustment calculation are the adjustments given to incentives
    ' for exceeding itemized cost caps. 
    Function getCapitalCostAdjustment(ByRef iProjID As Short, _
        Optional ByVal bIncludeDDR As Boolean = False) As Double

        Dim Incentive, Cost, CostCap, TotalAdjustment As Double
        Dim CalculatedIncentive, ItemizedIncentive As Double
        Dim CalculatedCostCap As Double = 0.0#
        Dim EndUseType1 As EndUseType
        Dim iEndUseTypeID, iMeasureID As Short
        Dim MeasType As MeasureType
        Dim sSQL As String
        Dim oRs As ADODB.Recordset

        TotalAdjustment = 0

        ' Up to 2003 a single rule applies: the incentive, including DEER amounts and less any
        ' comprehensive lighting removal, may not exceed half the project cost. For example, a
        ' cost of 20000 allows 10000, so an incentive of 12000 gives an adjustment of 2000.
        ' The dispatchable demand adjustment is added only in the branch for later years.
        If iProjectYear <= 2003 Then
            ' All programs before 2004 must use the same cost cap level applied to different
            ' programs, with a change in 2003 that measures used levels for 2004 program.
            Dim halfProjectCost As Double = getHalfProjCost(iProjID)
            Dim totalIncentive As Double = (getProjectIncentive(iProjID) + _
                    getDEERTotals(iProjID))

            ' In 2003 and early that is done, the comprehensive lighting adjustment is applied before
            ' before the incentive is added to the contingency - 2004 procedures manuals state it 
            ' is reflected in project incentive, does it even matter? 
            ' Deal with correct procedure case. Not going to worry about mistaken procedure.
            If bComprehensiveLightingRule(iProjID) Then totalIncentive -= getComprehensiveAdjustment(iProjID)
            ' Determine adjustment to incentive.
            If totalIncentive > halfProjectCost Then
                TotalAdjustment = totalIncentive - halfProjectCost
            Else
                TotalAdjustment = 0.0#
            End If
        Else
            ' Code below determines the amount by which the costs of a measure exceed the
            ' calculated (main table rates) costs.  However, the adjustment for the measure
            ' may also include adjustments for itemized costs. The below code deals with 
            ' finding the amount the project incentive exceeds the project costs. Both of these
            ' methods depend on the level at which the cost caps are applied to the projects.
            ' For BELRAVEL starting in 2004, Adjustments to project cost made on a measure by 
            ' measure basis.
            ' For SDGE and PG&E starting in 2003, adjustments to project costs computed by
            '   program category - 11/25/2003 meeting with SDGE.
            ' For PSE starting in 2005, adjustments to project cost also computed by category.

            ' Code below gives the adjustment for measures that have exceeded the calculated 
            ' cost cap.  For some programs, this is zero, as the level where the cap is applied is up the
            ' project level
            ' Note that for measures step the annual incentive by the full amount of the 
            ' current year's incentive for a multiyear savings step (e.g. year-4 = 12% of 2000
            ' measured total incentive, year-3=24% of 2000, etc).  This discrepancy is corrected
            ' when the measures are aggregated and compared to the project cost to determine if cost caps
            ' are exceeded.  

            Select Case CostCapAppliesTo(iDefaultProgramType, True)
                ' Each non-prescribed measure is checked on its own. Incentive plus DEER
                ' incentive over cost times the cap adds to the adjustment. For example, a
                ' cost of 10000 with a cap of 0.5 and 6000 of incentive adds 1000. Peak
                ' lighting measures are held to their full cost instead of the cap.
                Case CostCapType.MEASURE
                    sSQL = "SELECT m.Incentive, m.DEERIncentive, m.Cost, m.MeasureTypeID, m.ID " & _
                     "FROM Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID AND pm.ProjectID = " & iProjID
                    sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
                    oRs = WorkingDatabase.Execute(sSQL)
                    Do While Not oRs.EOF
                        Incentive = SafeCDbl(oRs(0))
                        ItemizedIncentive = SafeCDbl(oRs(1))
                        Cost = SafeCDbl(oRs(2))
                        MeasType = SafeCInt(oRs(3))
                        iMeasureID = CShort(SafeCInt(oRs(4)))

                        CostCap = getMeasureCostsCap(CalcMethod.METHOD_CALC_SAVINGS, iMeasureID)

                        If MeasType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING Then
                            ' BELRAVEL 2004 peak lighting has only 15% incentive , 100% cap
                            If Incentive + ItemizedIncentive > Cost Then TotalAdjustment = TotalAdjustment + (Incentive + ItemizedIncentive - Cost)
                        Else
                            ' Other measures have 100% incentive, some% cap
                            If Incentive + ItemizedIncentive > Cost * CostCap Then TotalAdjustment = TotalAdjustment + (Incentive + ItemizedIncentive - (Cost * CostCap))
                        End If

                        oRs.MoveNext()
                    Loop
                    oRs.Close()

                Case CostCapType.CATEGORY
                    ' This query sums by end use category. Because of the inner joins, only
                    ' measures whose type and program match a row in IncentiveRates are
                    ' counted.
                    sSQL = "SELECT sum (m.Incentive) AS Incentive, sum(m.DEERIncentive) as DEERIncentive, sum (m.Cost) AS Cost, " & _
                            " ir.EndUseTypeID " & _
                            "FROM Measure AS m, ProjectMeasure AS pm, MeasureType AS mt, IncentiveRates AS ir " & _
                            "WHERE m.ID = pm.MeasureID AND m.measuretypeid  = mt.id AND m.incentiveprogramid = ir.IncentiveProgramID AND mt.enduseid = ir.endusetypeid AND " & _
                            "pm.ProjectID = " & iProjID & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED & " " & _
                            "GROUP BY  ir.EndUseTypeID"
                    oRs = WorkingDatabase.Execute(sSQL)
                    Do While Not oRs.EOF
                        Incentive = SafeCDbl(oRs(0))
                        ItemizedIncentive = SafeCDbl(oRs(1))
                        Cost = SafeCDbl(oRs(2))
                        EndUseType1 = SafeCInt(oRs(3))

                        CostCap = getCategoryCostsCap(CalcMethod.METHOD_CALC_SAVINGS, EndUseType1)

                        If EndUseType1 = EndUseType.PEAK_LIGHTING Then
                            ' BELRAVEL 2004 peak lighting has only 15% incentive , 100% cap
                            If Incentive + ItemizedIncentive > Cost Then TotalAdjustment = TotalAdjustment + (Incentive + ItemizedIncentive - Cost)
                        Else
                            ' Other measures have 100% incentive, some% cap
                            If Incentive + ItemizedIncentive > Cost * CostCap Then TotalAdjustment = TotalAdjustment + (Incentive + ItemizedIncentive - (Cost * CostCap))
                        End If

                        oRs.MoveNext()
                    Loop
                    oRs.Close()
                ' At project level, measured-savings and general measures are pooled, and DEER
                ' totals are added to the incentive side before the program's calculated cap
                ' is applied.
                Case CostCapType.PROJECT
                    ' Not an issue yet.
                    Cost = getProjectCost(iProjID, CalcMethod.METHOD_MEASURED_SAVINGS) _
                            + getProjectCost(iProjID, CalcMethod.METHOD_GENERAL)
                    Incentive = getProjectIncentive(iProjID, CalcMethod.METHOD_MEASURED_SAVINGS) _
                            + getProjectIncentive(iProjID, CalcMethod.METHOD_GENERAL) _
                            + getDEERTotals(iProjID)
                    CostCap = getUtilityCostsCap(CalcMethod.METHOD_MEASURED_SAVINGS, iDefaultProgramType)
                    If Incentive > Cost * CostCap Then TotalAdjustment += (Incentive - (Cost * CostCap))

            End Select

            ' Code below gives the adjustment for measures that have exceeded the itemized 
            ' cost cap (part of incentives below project level are treated as capital).
            ' Again due to the quarterized installations for some utilities, the
            ' firstyear installation of a 2 or 4 year program is stepped by 50% or 25% of the total
            ' cost. This difference is corrected when the project measures are aggregated and
            ' compared to the project cost.

            Select Case CostCapAppliesTo(iDefaultProgramType, False)
                Case CostCapType.MEASURE
                    sSQL = "SELECT pmd.Incentive, pmd.TotalCost, m.ID " & _
                     "FROM PrescribedMeasureDetail pmd, Measure m, ProjectMeasure pm " & _
                     "WHERE pmd.ID=pm.MeasureID AND pmd.ID=m.ID AND pm.ProjectID=" & iProjID
                    sSQL = sSQL & " AND m.CalcMethodID=" & CalcMethod.METHOD_PRESCRIBED
                    oRs = WorkingDatabase.Execute(sSQL)
                    Do While Not oRs.EOF
                        'need to separate incentive before first year
                        Incentive = Math.Max(0.0#, SafeCDbl(oRs(0)) - getComprehensiveAdjustment(iProjID))
                        Cost = SafeCDbl(oRs(1))
                        iMeasureID = CShort(SafeCDbl(oRs(2)))

                        CostCap = getMeasureCostsCap(CalcMethod.METHOD_PRESCRIBED, iMeasureID)

                        If Incentive > Cost * CostCap Then TotalAdjustment = TotalAdjustment + (Incentive - (Cost * CostCap))
                        oRs.MoveNext()
                    Loop
                    oRs.Close()

                ' Both project and category levels use the program-wide itemized cap for
                ' prescribed measures; no cap per category is looked up.
                Case CostCapType.PROJECT, CostCapType.CATEGORY
                    Cost = getProjectCost(iProjID, CalcMethod.METHOD_PRESCRIBED)
                    Incentive = getProjectIncentive(iProjID, CalcMethod.METHOD_PRESCRIBED)
                    ' As of 11/25/03, use the utility cost cap for prescribed since
                    ' we don't want to go through and calculate itemized caps for each category since 
                    ' it is not used right now for total project caps.
                    CostCap = getUtilityCostsCap(CalcMethod.METHOD_PRESCRIBED, iDefaultProgramType)
                    If Incentive > Cost * CostCap Then TotalAdjustment = TotalAdjustment + (Incentive - (Cost * CostCap))
            End Select

            ' getAdjustedTotal passes False for this flag and adds the same amount itself.
            ' Passing True from there as well would count it twice.
            If bIncludeDDR And iApplicationType = ApplicationType.PGE_DR Then
                TotalAdjustment += getDispatchableDemandAdjustment(iProjID)
            End If

        End If

        getCapitalCostAdjustment = TotalAdjustment

    End Function

    Public Function getUtilityCostsCap(ByRef iCalcMethod As CalcMethod, ByRef iProgTypeID As ProgramType) As Double
        Dim curAns As Double
        ' This determines if cost cap checking is done at the measure level
        ' or the category level.
        If iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
            ' The itemized cap applies to prescribed measures and the calculated cap to all
            ' other methods. A missing row gives a cap of zero.
            curAns = LookupFloatField("ItemizedCap", "IncentiveProgram", "ID=" & iProgTypeID, 0.0#, Nothing)
        Else
            curAns = LookupFloatField("CalculatedCap", "IncentiveProgram", "ID=" & iProgTypeID, 0.0#, Nothing)
        End If
        getUtilityCostsCap = curAns

    End Function

    Public Function getMeasureCostsCap(ByRef iCalcMethod As CalcMethod, ByRef iMeasureID As Short) As Double
        Dim curAns As Double
        ' This determines if cost cap checking is done at the measure level
        ' or the category level.
        If iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
            ' A missing IncentiveRates row gives a cap of zero, so any positive incentive
            ' becomes an adjustment.
            curAns = _
                LookupFloatField( _
                    "ItemizedCap", _
                    "IncentiveRates", _
                    "IncentiveProgramID=" & iDefaultIncentiveProgram & _
                        " AND EndUseTypeID=" & GetEndUseID(iMeasureID), _
                    0.0#, _
                    Nothing _
                )
        Else
            curAns = _
                LookupFloatField( _
                    "CalculatedCap", _
                    "IncentiveRates", _
                    "IncentiveProgramID=" & iDefaultIncentiveProgram & _
                        " AND EndUseTypeID=" & GetEndUseID(iMeasureID), _
                    0.0#, _
                    Nothing _
                )
        End If
        getMeasureCostsCap = curAns

    End Function

    Public Function getCategoryCostsCap(ByRef iCalcMethod As CalcMethod, ByRef iEndUseTypeID As EndUseType) As Double
        Dim curAns As Double
        ' This determines if cost cap checking is done at the measure level
        ' or the category level.
        If iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
            ' A missing row for the end use gives a cap of zero.
            curAns = _
                LookupFloatField( _
                    "ItemizedCap", _
                    "IncentiveRates", _
                    "IncentiveProgramID=" & iDefaultIncentiveProgram & " AND EndUseTypeID=" & iEndUseTypeID, _
                    0.0#, _
                    Nothing _
                )
        Else
            curAns = _
                LookupFloatField( _
                    "CalculatedCap", _
                    "IncentiveRates", _
                    "IncentiveProgramID=" & iDefaultIncentiveProgram & " AND EndUseTypeID=" & iEndUseTypeID, _
                    0.0#, _
                    Nothing _
                )
        End If
        getCategoryCostsCap = curAns

    End Function


    ''' <summary>
    ''' These members rely on their default values 0, 1 and 2, which are the integers read from
    ''' CalculatedCapLevel and ItemizedCapLevel. Reordering the members would change how stored
    ''' levels are read.
    ''' </summary>
    Enum CostCapType
        PROJECT
        MEASURE
        CATEGORY
    End Enum
    ' Determine if cost caps are determined by project, measure or category.
    Function CostCapAppliesTo(ByVal iProgTypeID As ProgramType, ByVal bCapForCalculated As Boolean) As CostCapType
        ' A missing IncentiveProgram row falls back to 0, which is read as PROJECT. The flag
        ' picks the cap level for calculated measures when True and for itemized (prescribed)
        ' measures when False.
        Return CType(LookupIntegerField(IIf(bCapForCalculated, "CalculatedCapLevel", _
            "ItemizedCapLevel"), "IncentiveProgram", "ID=" & iProgTypeID, 0, Nothing), CostCapType)
    End Function

    Function getUtilityLightingCap(ByVal iProgTypeID As Utility) As Double
        ' A missing row gives 100, which turns off the comprehensive lighting rule in both
        ' places that read this cap.
        getUtilityLightingCap = LookupFloatField("LightingCap", "IncentiveProgram", "ID=" & iProgTypeID, 100.0#, Nothing)
    End Function

    Function bComprehensiveLightingRule(ByRef iProjID As Short) As Boolean
        'Returns true if adjustment to lighting savings is needed
        Dim curTotalLightingSavingsKWH, curTotalOtherSavingsKWH As Double
        Dim iUtilLightCap As Double
        bComprehensiveLightingRule = False

        curTotalLightingSavingsKWH = getTotalLightingSavingsKWH(iProjID)
        curTotalOtherSavingsKWH = getTotalOtherSavingsKWH(iProjID)

        iUtilLightCap = getUtilityLightingCap(iDefaultProgramType)
        If iUtilLightCap < 100.0# Then
            iUtilLightCap = iUtilLightCap / (100.0# - iUtilLightCap)
            ' This test must stay the same as the one in getComprehensiveAdjustment. Callers
            ' use this flag to decide whether to subtract that adjustment at all.
            If curTotalLightingSavingsKWH > curTotalOtherSavingsKWH * iUtilLightCap Then
                bComprehensiveLightingRule = True
            End If
        End If

    End Function

    Function getY1CapitalCostAdjustment(ByRef iProjID As Short) As Double
        Dim curProjCost As Double
        Dim curTotalY1Incentive As Double
        curProjCost = getHalfProjCost(iProjID)

        ' As of 6/1/02, 2001 procedure seems to be to include the
        ' contingency and variance in the summary only
        ' for purposes of calculating the incentive, not the adjustment.
        curTotalY1Incentive = getY1FullPreBonus(iProjID, True)

        ' Lighting and contingency are removed before the half-cost test, so the test sees the
        ' Year 1 incentive that is actually accepted.
        If bComprehensiveLightingRule(iProjID) Then curTotalY1Incentive = curTotalY1Incentive - getComprehensiveAdjustment(iProjID)
        curTotalY1Incentive = curTotalY1Incentive - getY1ContingencyAdjustment(iProjID)

        If curTotalY1Incentive > curProjCost Then
            getY1CapitalCostAdjustment = curTotalY1Incentive - curProjCost
        Else
            getY1CapitalCostAdjustment = 0
        End If

    End Function


    Function bIncentExceedhalfProjCost(ByRef iProjID As Short) As Boolean
        ' This compares only the summed measure incentives, without DEER amounts or lighting
        ' removal.
        If getProjectIncentive(iProjID) > getHalfProjCost(iProjID) Then
            bIncentExceedhalfProjCost = True
        Else
            bIncentExceedhalfProjCost = False
        End If
    End Function

    Function getTotalOtherSavingsKWH(ByRef iProjID As Short) As Double
        Dim curTotalOtherSavingsKWH As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTotalLightingSavingsKWH As Double

        ' Get non-itemized, non lighting savings
        sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm, MeasureType mt "
        sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=mt.ID AND (NOT(mt.ID=1)) AND pm.ProjectID =" & iProjID
        sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then curTotalOtherSavingsKWH = SafeCDbl(RecordSet.Fields(0))
        RecordSet.Close()

        ' Get lighitng savings, to be subtracted from comprehensive lighting total - subset for 2002.
        curTotalLightingSavingsKWH = 0.0#
        ' From 2003 on, lighting kWh that do not count as comprehensive lighting are moved
        ' into other savings. A zero or negative remainder adds nothing.
        If iProjectYear > 2002 Then
            If bIsValidPeakLighting(iProjID) Then

                ' In 2003, an additional type of lighting measure can be used in the comprehensive lighting cap
                ' calculation - measure type 31 - peaklighting. Since this is not a regular kWh measure, the
                ' kWh savings reported in the measure data form for this type of measures should be ignored in this
                ' calculation since the dispatchable demand measure portion of the lighting is a separate line item
                ' in the inputs and is handled as dollars rather than kWh portion of the program.
                ' here, measure type 31 means PEAK LIghting and 1 means standard lighting.
                ' So, they exclude peak lighting kWh savings from the total lighting.
                sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm " & _
                "WHERE m.ID = pm.MeasureID AND (m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " OR m.MeasureTypeID=" & MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING & ") AND pm.ProjectID =" & iProjID
                sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
            Else
                ' Get total lighting savings
                sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm " & _
                "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID
                sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
            End If

            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingSavingsKWH = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()
            ' Subtract comprehensive lighting this only good until 2004 subtraction moved there.
            ' For 2004, standard light savings are only in the comprehensive lighting measure and thus
            ' savings should not be deducted in this calculation.
            curTotalLightingSavingsKWH = curTotalLightingSavingsKWH - getTotalLightingSavingsKWH(iProjID, True)
            'Make sure we don't double take off the PAL. If all light is comprehensive get 0.
            If curTotalLightingSavingsKWH > 0 Then
                curTotalOtherSavingsKWH = curTotalOtherSavingsKWH + curTotalLightingSavingsKWH
            End If
        End If

        ' Get itemized non-lighting savings.
        If iProjectYear > 2003 Then
            sSQL = "SELECT SUM(pmd.Quantity*pmi.kWhSavings) FROM PrescribedMeasureDetail pmd, PrescribedMeasureInformation pmi, Measure m, ProjectMeasure pm"
            sSQL += " WHERE pmd.ID=m.ID AND m.ID=pm.MeasureID AND pm.ProjectID=" & iProjID & " AND pmd.MeasureIndex=pmi.ID AND pmi.LightingMeasure=0 AND m.CalcMethodID=" & CalcMethod.METHOD_PRESCRIBED
            Dim curItemizedTotal As Double = 0.0
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curItemizedTotal = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()

            If curItemizedTotal > 0.0 Then
                curTotalOtherSavingsKWH = curTotalOtherSavingsKWH + curItemizedTotal
            End If
        End If

        Return curTotalOtherSavingsKWH

    End Function

    'Function to return the kWh savings attributed to comprehensive lighting
    Function getTotalLightingSavingsKWH(ByRef iProjID As Short, Optional ByVal bExcludeItemized As Boolean = False) As Double

        Dim curTotalLightingSavingsKWH As Double = 0.0#
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        ' The lighting kWh counted depends on the year. Before 2003 all lighting-type measures
        ' count. In 2003 only line items whose existing and proposed lamp pair appears in
        ' ComprehensiveLightingTest count. From 2004 prescribed lighting is added as well,
        ' unless bExcludeItemized is True.
        If iProjectYear < 2003 Then
            'Get total lighting savings
            sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, MeasureType mt, ProjectMeasure pm "
            sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID = mt.ID AND mt.ID = " & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID

            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingSavingsKWH = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()
        ElseIf iProjectYear < 2004 Then
            'Get total lighting savings less those accepted at equip levels
            sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm, LightingDetail ld, ComprehensiveLightingTest clt "
            sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID
            sSQL = sSQL & " AND ld.ID = m.ID AND ld.LineItem=1 AND ld.LampTypeIDE=clt.LampTypeIDE AND ld.LampTypeIDP=clt.LampTypeIDP"
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingSavingsKWH = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()
        Else
            ' Get lighting savings that expirced in 2003 (and on, but not sure if that happens, make sure such a situation is addressed).
            If bIsValidPeakLighting(iProjID) Then
                sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm, LightingDetail ld, ComprehensiveLightingTest clt "
                sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND (m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " OR m.MeasureTypeID=" & MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING & ") AND pm.ProjectID =" & iProjID
                sSQL = sSQL & " AND ld.ID = m.ID AND ld.LineItem=1 AND ld.LampTypeIDE=clt.LampTypeIDE AND ld.LampTypeIDP=clt.LampTypeIDP"
                sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
            Else
                sSQL = "SELECT SUM(m.SavedKWh) FROM Measure m, ProjectMeasure pm, LightingDetail ld, ComprehensiveLightingTest clt "
                sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID
                sSQL = sSQL & " AND ld.ID = m.ID AND ld.LineItem=1 AND ld.LampTypeIDE=clt.LampTypeIDE AND ld.LampTypeIDP=clt.LampTypeIDP"
                sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
            End If

            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingSavingsKWH = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()

            'Add brand new comprehensive lighting savings
            If Not bExcludeItemized Then
                sSQL = "SELECT SUM(pmd.Quantity*pmi.kWhSavings) FROM PrescribedMeasureDetail pmd, PrescribedMeasureInformation pmi, Measure m, ProjectMeasure pm"
                sSQL += " WHERE pmd.ID=m.ID AND m.ID=pm.MeasureID AND pm.ProjectID=" & iProjID & " AND pmd.MeasureIndex=pmi.ID AND pmi.LightingMeasure=1 AND m.CalcMethodID=" & CalcMethod.METHOD_PRESCRIBED
                RecordSet = WorkingDatabase.Execute(sSQL)
                If Not RecordSet.EOF Then curTotalLightingSavingsKWH += SafeCDbl(RecordSet.Fields(0))
                RecordSet.Close()
            End If
        End If

        Return curTotalLightingSavingsKWH

    End Function

    Function getTotalLightingCostAdjustment(ByRef iProjID As Short) As Double
        ' Get the amount adjusted from comprehensive lighting measures when cost
        ' cap adjustment is performed - BELRAVEL 2004 onward.
        ' Used to accumulate total cost adjustment for all lighting measures.
        '
        ' PG&E 2004 only looks at comprehensive lighting measures so far.

        Dim curLightingCost, curEstIncentive, curTotalLightingSavingsKWH As Double
        Dim curLightingIncentive As Double = 0.0#
        Dim curLightingCostCap As Double = 0.0#
        Dim curEstCostCap, CurTotalCostAdjustment As Double
        Dim iMeasureID As Short
        Dim iEstMeasureID As Short
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        ' Used to check if the Comprehensive lighting portion exceeds the cost cap
        ' Not currently applied to any utility for 2004, but used for PG&E in 2005
        curTotalLightingSavingsKWH = 0.0#
        CurTotalCostAdjustment = 0.0#

        ' This block runs when the itemized cap level is MEASURE but reads non-prescribed
        ' lighting measures. Both blocks use the calculated-savings cap.
        If CostCapAppliesTo(iDefaultProgramType, False) = CostCapType.MEASURE Then
            sSQL = "SELECT m.Incentive, m.Cost, m.ID "
            sSQL = sSQL & "FROM Measure m, ProjectMeasure pm, LightingDetail ld, ComprehensiveLightingTest clt "
            sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID
            sSQL = sSQL & " AND ld.ID = m.ID AND ld.LineItem=1 AND ld.LampTypeIDE=clt.LampTypeIDE AND ld.LampTypeIDP=clt.LampTypeIDP"
            sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
            RecordSet = WorkingDatabase.Execute(sSQL)

            Do While Not RecordSet.EOF
                curLightingIncentive = SafeCDbl(RecordSet(0))
                curLightingCost = SafeCDbl(RecordSet(1))
                iMeasureID = SafeCDbl(RecordSet(2))
                curLightingCostCap = getMeasureCostsCap(CalcMethod.METHOD_CALC_SAVINGS, iMeasureID)
                If curLightingIncentive > curLightingCost * curLightingCostCap Then _
                    CurTotalCostAdjustment = CurTotalCostAdjustment + (curLightingIncentive - (curLightingCost * curLightingCostCap))
                RecordSet.MoveNext()
            Loop
            RecordSet.Close()

        End If

        ' This is ok for 2003 as well.
        If CostCapAppliesTo(iDefaultProgramType, True) = CostCapType.MEASURE Then
            sSQL = "SELECT pmd.Quantity*pmi.Incentive, pmd.TotalCost, m.ID "
            sSQL = sSQL & "FROM PrescribedMeasureDetail pmd, PrescribedMeasureInformation pmi, Measure m, ProjectMeasure pm "
            sSQL = sSQL & "WHERE pmd.ID=m.ID AND m.ID=pm.MeasureID AND pm.ProjectID=" & iProjID
            sSQL = sSQL & " AND pmd.MeasureIndex=pmi.ID AND pmi.LightingMeasure=1 AND m.CalcMethodID=" & CalcMethod.METHOD_PRESCRIBED
            RecordSet = WorkingDatabase.Execute(sSQL)

            ' Each prescribed lighting line is priced at quantity times unit incentive and
            ' checked against its own total cost.
            Do While Not RecordSet.EOF
                curLightingIncentive = SafeCDbl(RecordSet(0))
                curLightingCost = SafeCDbl(RecordSet(1))
                iMeasureID = SafeCDbl(RecordSet(2))
                curLightingCostCap = getMeasureCostsCap(CalcMethod.METHOD_CALC_SAVINGS, iMeasureID)
                If curLightingIncentive > curLightingCost * curLightingCostCap Then _
                    CurTotalCostAdjustment = CurTotalCostAdjustment + (curLightingIncentive - (curLightingCost * curLightingCostCap))
                RecordSet.MoveNext()
            Loop
            RecordSet.Close()

        End If

        Return CurTotalCostAdjustment

    End Function

    Function getTotalLightingIncentive(ByRef iProjID As Short) As Double
        ' Function to return the incentive dollars attributed to comprehensive lighting
        ' NOTE THE SIMILARITY TO THE PREVIOUS FUNCTION. SHOULD BE MERGED AND RENAMED.

        Dim curTotalLightingIncentive As Double = 0.0#
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset

        If iProjectYear < 2003 Then
            'Get total lighting savings
            sSQL = "SELECT SUM(m.Incentive) FROM Measure m, MeasureType mt, ProjectMeasure pm "
            sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID = mt.ID AND mt.ID = " & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID

            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingIncentive = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()
        ElseIf iProjectYear < 2004 Then
            'Get total lighting incentive less those accepted at equip levels
            sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm, LightingDetail ld, ComprehensiveLightingTest clt "
            sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID
            sSQL = sSQL & " AND ld.ID = m.ID AND ld.LineItem=1 AND ld.LampTypeIDE=clt.LampTypeIDE AND ld.LampTypeIDP=clt.LampTypeIDP"
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingIncentive = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()
        Else
            'Get total lighting incentive less those accepted at equip levels
            sSQL = "SELECT SUM(m.Incentive) FROM Measure m, ProjectMeasure pm, LightingDetail ld, ComprehensiveLightingTest clt "
            sSQL = sSQL & "WHERE m.ID = pm.MeasureID AND m.MeasureTypeID=" & MeasureType.TYPE_LIGHTING & " AND pm.ProjectID =" & iProjID
            sSQL = sSQL & " AND ld.ID = m.ID AND ld.LineItem=1 AND ld.LampTypeIDE=clt.LampTypeIDE AND ld.LampTypeIDP=clt.LampTypeIDP"
            sSQL = sSQL & " AND m.CalcMethodID <> " & CalcMethod.METHOD_PRESCRIBED
            RecordSet = WorkingDatabase.Execute(sSQL)
            If Not RecordSet.EOF Then curTotalLightingIncentive = SafeCDbl(RecordSet.Fields(0))
            RecordSet.Close()

            'Add brand new comprehensive lighting savings
            sSQL = "SELECT pmd.Quantity*pmi.Incentive FROM PrescribedMeasureDetail pmd, PrescribedMeasureInformation pmi, Measure m, ProjectMeasure pm"
            sSQL = sSQL & " WHERE pmd.ID=m.ID AND m.ID=pm.MeasureID AND pm.ProjectID=" & iProjID & " AND pmd.MeasureIndex=pmi.ID AND pmi.LightingMeasure=1 AND m.CalcMethodID=" & CalcMethod.METHOD_PRESCRIBED
            RecordSet = WorkingDatabase.Execute(sSQL)
            While Not RecordSet.EOF
                curTotalLightingIncentive = curTotalLightingIncentive + SafeCDbl(RecordSet.Fields(0))
                RecordSet.MoveNext()
            End While
            RecordSet.Close()
        End If

        Return curTotalLightingIncentive

    End Function

    Function getY1AcceptedIncentive(ByRef iProjID As Short) As Double
        Dim curYear1kWhSavings, curEstkWhSavings, curIncentRate, curYear1Incentive As Double
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim curTemp_Renamed As Double

        sSQL = "SELECT ym.SavedKWh as ActSavings, m.SavedKWh as EstSavings"
        ' The rate per kWh comes from the estimated measure, so actual Year 1 savings are paid
        ' at the estimated price.
        sSQL = sSQL & ", m.Incentive as EstIncentive"
        sSQL = sSQL & " FROM Year1Measure ym, Measure m, ProjectMeasure pm "
        sSQL = sSQL & " WHERE pm.ProjectID = " & iProjID & " AND m.ID = pm.MeasureID AND ym.ID = m.ID"
        RecordSet = WorkingDatabase.Execute(sSQL)

        curYear1Incentive = 0
        While Not RecordSet.EOF
            curYear1kWhSavings = SafeCDbl(RecordSet.Fields("ActSavings"))
            curEstkWhSavings = SafeCDbl(RecordSet.Fields("EstSavings"))
            If curEstkWhSavings <> 0 Then curIncentRate = SafeCDbl(RecordSet.Fields("EstIncentive")) / curEstkWhSavings Else curIncentRate = 0

            ' Year 1 savings above 110% of the estimate earn no extra incentive. For example,
            ' an estimate of 1000 kWh, actual savings of 1200 kWh and a rate of 0.1 pay for
            ' 1100 kWh, which is 110.
            If curYear1kWhSavings <= curEstkWhSavings * (1 + 0.1) Then
                curYear1Incentive = curYear1Incentive + curYear1kWhSavings * curIncentRate
            Else
                curYear1Incentive = curYear1Incentive + (curEstkWhSavings * (1 + 0.1) * curIncentRate)
            End If
            RecordSet.MoveNext()
        End While
        RecordSet.Close()
        getY1AcceptedIncentive = curYear1Incentive

    End Function

    Function getY1ContingencyAdjustment(ByRef iProjID As Short) As Double
        Dim curCompLightCost, curPreContPreVarY1Cost, curY1IncentiveForContingency As Double
        Dim curY1ContingencyAmount As Double

        curCompLightCost = getComprehensiveAdjustment(iProjID)
        curPreContPreVarY1Cost = getY1FullPreBonus(iProjID) _
            - curCompLightCost
        curY1IncentiveForContingency = (getY1AcceptedIncentive(iProjID) _
            - curCompLightCost)
        ' The comprehensive lighting cost is taken from both terms and cancels out, so this
        ' equals the Year 1 full pre-bonus less the accepted incentive. For example, 5000 and
        ' 4400 give 600 with or without lighting.
        curY1ContingencyAmount = curPreContPreVarY1Cost - curY1IncentiveForContingency
        getY1ContingencyAdjustment = curY1ContingencyAmount
    End Function

    Function getY1AdjustedTotalIncentive(ByVal iProjID As Short) As Double

        'Preadjusted Year1 contingency amount
        Dim curY1FullPreBonus, curY1CompLightingCost, curY1PeakBonus, curY1FTBonus, curY1ContingencyAmount As Double

        curY1FullPreBonus = getY1FullPreBonus(iProjID)
        curY1CompLightingCost = getComprehensiveAdjustment(iProjID)
        ' The fast-track bonus is fixed at zero in this total.
        curY1FTBonus = 0.0#
        curY1ContingencyAmount = getY1ContingencyAdjustment(iProjID)

        getY1AdjustedTotalIncentive = curY1FullPreBonus - ((curY1CompLightingCost _
            + curY1FTBonus _
            + curY1ContingencyAmount))

    End Function


    ' Code below is related to cost cap calculations for individual measures.
    Public Function getMeasureDispatchableDemandAdjustment(ByRef iMeasID As Short) As Double
        Dim curTemp As Double = 0.0#
        Dim curTotalTemp As Double = 0.0#
        Dim sSQL As String = "SELECT (mdr.Incentive - mdr.DREquipmentCost) As Adjustment FROM " & _
            "MeasureDemandReduction AS mdr " & _
            "WHERE mdr.ID=" & iMeasID
        Dim RecordSet As ADODB.Recordset = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then
            curTemp = SafeCDbl(RecordSet.Fields("Adjustment"))
            ' A negative difference gives zero, the same per-measure rule as
            ' getDispatchableDemandAdjustment.
            If curTemp > 0.0# Then curTotalTemp = curTemp
        End If
        RecordSet.Close()
        getMeasureDispatchableDemandAdjustment = curTotalTemp
    End Function


    Public Function getMeasureCostAdjustment(ByRef iMeasID As Short, Optional ByVal bIncludeDDR As Boolean = False) As Double
        ' Function deterimes final cost cap applied to a measure.
        ' Determines the form of the cost cap, category, measure, project which determines the 
        ' calculation of the final cost adjustment based on the incentives and costs for a measure.

        Dim cost, incentive, TempCap, Adjustment As Double
        Dim iMeasType As MeasureType
        Dim sSQL As String
        Dim oRs As ADODB.Recordset
        Dim iProgType As ProgramType
        Dim iProjID As Integer

        ' The project comes from the measure's ProjectMeasure row; a measure with no row looks
        ' up project 0.
        iProjID = LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & iMeasID, 0, Nothing)
        Dim CalcMethod1 As CalcMethod = LookupMeasureCalcMethod(iMeasID)
        iProgType = ProjectID2ProgramTypeID(iProjID)

        ' Up to 2003, and for any cap level other than MEASURE, a single measure gets no
        ' adjustment of its own; capping happens when the project is totalled.
        If iProjectYear <= 2003 Or CostCapAppliesTo(iProgType, CalcMethod1 <> CalcMethod.METHOD_PRESCRIBED) _
        <> CostCapType.MEASURE Then ' Only difference measures matter.
            getMeasureCostAdjustment = 0
            Exit Function
        End If

        ' In theory, the cost cap should be the same for a single measure whether 
        ' you apply them at the category or the measure level for the same utility
        ' and program.
        ' Some programs allow different measure cost caps although I have never seen
        ' such a case. We look at where the cap is being applied in determining what
        ' cost cap to use.
        TempCap = getMeasureCostsCap(CalcMethod1, iMeasID)

        If CalcMethod1 <> CalcMethod.METHOD_PRESCRIBED Then

            sSQL = "SELECT m.Incentive, m.Cost, m.MeasureTypeID FROM Measure m"
            sSQL = sSQL & " WHERE m.ID = " & iMeasID

            incentive = 0
            cost = 0
            Adjustment = 0
            oRs = WorkingDatabase.Execute(sSQL)
            Do While Not oRs.EOF
                cost = SafeCDbl(oRs(0))
                incentive = SafeCDbl(oRs(1))
                iMeasType = CType(SafeCInt(oRs(2)), MeasureType)
                ' Peak lighting measures use a cap of 1.0 regardless of the program cap.
                If iMeasType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING Then TempCap = 1.0
                If cost > incentive * TempCap Then Adjustment += cost - (incentive * TempCap)
                oRs.MoveNext()
            Loop
            oRs.Close()
        Else
            sSQL = "SELECT pmd.Incentive, pmd.TotalCost FROM PrescribedMeasureDetail pmd, Measure m "
            sSQL = sSQL & "WHERE pmd.ID=m.ID AND m.ID=" & iMeasID
            incentive = 0
            cost = 0
            oRs = WorkingDatabase.Execute(sSQL)
            Do While Not oRs.EOF
                cost = SafeCDbl(oRs(0))
                incentive = SafeCDbl(oRs(1))
                If cost > incentive * TempCap Then Adjustment += cost - (incentive * TempCap)
                oRs.MoveNext()
            Loop
            oRs.Close()
        End If

        ' The cost cap adjustment calculation must take the dispatchable demand adjustment into account if 
        ' it is to be included in the project incentive. Otehrwise, we wind up with incentive levels, 
        ' especially for measures, that are greater than 100% of total project costs. The standard
        ' Adjustment caluclation is structured to give a zero adjustment and an incentive equal to project
        ' cost sum when such a situation exists with the main utility measures.
        If bIncludeDDR And iApplicationType = ApplicationType.PGE_DR _
        And LookupMeasureDRType(iMeasID) = MeasureDRType.PGE_DR Then _
        Adjustment += getMeasureDispatchableDemandAdjustment(iMeasID)
        getMeasureCostAdjustment = Adjustment

    End Function

    Function getMeasureCostAdjustment( _
        ByVal cost As Double, _
        ByVal incentive As Double, _
        ByVal measureType As MeasureType, _
        ByVal calcMethod As CalcMethod, _
        Optional ByVal progType As ProgramType = ProgramType.UNKNOWN _
    ) As Double
        ' Function deterimes final cost cap applied to a measure using passed
        ' in variables rather than extracting from a database.
        ' Determines the form of the cost cap, category, measure, project which determines the 
        ' calculation of the final cost adjustment based on the incentives and costs for a measure.
        '
        ' Calculation used for the ranking of measures and curve creation in TES code
        ' Also used for differentiation of DDR costs in Process table generation


        Dim cap, Adjustment As Double

        If progType = ProgramType.UNKNOWN Then
            ' When no program type is given, the global default program type is used.
            progType = iDefaultProgramType
        End If

        If CostCapAppliesTo(progType, calcMethod <> CalcMethod.METHOD_PRESCRIBED) = _
        CostCapType.MEASURE Then ' Only difference measures matter.
            ' In theory, the cost cap should be the same for a single measure whether 
            ' you apply them at the category or the measure level for the same utility
            ' and program.
            ' Some programs allow different measure cost caps although I have never seen
            ' such a case. We look at where the cap is being applied in determining what
            ' cost cap to use.

            cap = getUtilityCostsCap(calcMethod, progType)
            If measureType = MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING Then
                cap = 1.0#
            Else
                cap = getUtilityCostsCap(calcMethod, progType)
            End If

            ' For example, a cost of 8000 with a cap of 0.5 allows 4000, so an incentive of
            ' 5000 gives an adjustment of 1000. An incentive within the cap leaves the
            ' adjustment at zero.
            If incentive > (cost * cap) Then Adjustment = incentive - (cost * cap)
        Else
            Adjustment = 0.0#
        End If

        Return Adjustment

    End Function


    Public Function GetInteractiveEffects(ByVal MeasureID As Integer, ByVal LampType As Integer, ByRef IEWeights() As Double)
        ' Get the interactive effects weighting factors for the measure based on 3 keys:
        '   utility, climate zone (SMUD or LADWP), lamp type, building type  
        ' assume arrays of lenght 3 passed in
        ReDim IEWeights(2)

        Dim iUtilityID As Integer
        Dim Zone As String
        Dim LampCat As Integer
        Dim BuildingType As Integer
        Dim iProgramTypeID As Integer
        Dim sSQL As String
        Dim RecordSet As ADODB.Recordset
        Dim i As Short
        ' Each lookup falls back to -1 when nothing is found. That key then matches no
        ' InteractiveEffects row, and all three weights come back as zero.
        iProgramTypeID = LookupIntegerField("ProgramTypeID", "Measure", "ID=" & MeasureID, -1, Nothing)
        iUtilityID = ProgramTypeID2UtilityID(iProgramTypeID)
        LampCat = LookupIntegerField("LampCategory", "LampType", "ID=" & LampType, -1, Nothing)
        BuildingType = LookupIntegerField("BuildingTypeCode.ID", _
            "((Site INNER JOIN Measure ON Site.ID = Measure.SiteID) INNER JOIN BuildingTypeCode ON Site.PropertyType = BuildingTypeCode.BuildingType )", _
            "Measure.ID=" & MeasureID, -1, Nothing)
        sSQL = "SELECT IntActKwWeight, IntActKWhWeight, IntActThermWeight FROM InteractiveEffects WHERE UtilityID=" & iUtilityID & _
        " AND LampCategoryID=" & LampCat & " AND BuildingTypeCodeID=" & BuildingType

        ' The climate zone is added to the key only for utility IDs 2 and 3.
        If iUtilityID = Utility.SDGE Or iUtilityID = Utility.BELRAVEL Then
            Zone = LookupStringField("DEERClimateZones.[Zone]", "((DEERClimateZones INNER JOIN Site ON Site.Zip = DEERClimateZones.Zip) INNER JOIN Measure ON Site.ID = Measure.SiteID)", "Measure.ID=" & MeasureID, -1, Nothing)
            ' The zone value is appended to the SQL text without quotes.
            sSQL = sSQL & " AND ClimateZone=" & Zone
        End If

        RecordSet = WorkingDatabase.Execute(sSQL)
        If Not RecordSet.EOF Then
            IEWeights(0) = SafeCDbl(RecordSet.Fields("IntActKwWeight"))
            IEWeights(1) = SafeCDbl(RecordSet.Fields("IntActKWhWeight"))
            IEWeights(2) = SafeCDbl(RecordSet.Fields("IntActThermWeight"))
        Else
            For i = 0 To 2
                IEWeights(i) = 0
            Next i
        End If
        RecordSet.Close()

    End Function

End Module
