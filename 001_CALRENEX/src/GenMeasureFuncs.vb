' Computes, loads and stores data for general measures, and refreshes savings and checks data
' completeness for a whole project, all through the shared working database. General-measure
' details travel in a GeneralMeasure structure. LoadGenMeasure fills it from the GeneralMeasure
' table after ClearGenMeasure resets it, SaveGenMeasure writes it back, and getGenMeasureIncentive
' multiplies its usage reduction by a rate looked up from the measure's program type and end use.
' getGenMeasureHighIncentive scans a project's measures for the largest such incentive.
' UpdateAllSavings either passes each project measure to a form's RecalcSavings method or
' recomputes payback figures through ReCalcIrr, and CheckAllProjectData gathers the sections with
' missing data before asking the user whether to continue.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module GenMeasureFuncs

    ''' <summary>
    ''' In-memory copy of one GeneralMeasure row, keyed by measure ID; the Base and Prop pairs hold
    ''' the baseline and proposed load and hour values along with their text descriptions.
    ''' </summary>
    Public Structure GeneralMeasure
        Dim LoadType As LoadTypeEnum
        Dim LoadUnits As LoadUnitEnum
        Dim EndUseId As Short
        Dim ProcessDescription As String
        Dim BaseLoadDescription As String
        Dim BaseLoadValue As Double
        Dim BaseHourDescription As String
        Dim BaseHourValue As Double
        Dim PropLoadDescription As String
        Dim PropLoadValue As Double
        Dim PropHourDescription As String
        Dim PropHourValue As Double

        ''' <summary>
        ''' The difference BaseUsage minus PropUsage is the quantity that getGenMeasureIncentive
        ''' multiplies by the incentive rate.
        ''' </summary>
        Dim BaseUsage As Double
        Dim PropUsage As Double
    End Structure

    Public Enum LoadTypeEnum
        CONSTANT = 0
        VARIABLE
    End Enum

    Public Enum LoadUnitEnum
        KW = 0
        THERM_PER_HOUR
    End Enum

    ''' <summary>
    ''' Returns True only when the measure-type lookup for this ID yields TYPE_GENERAL;
    ''' getGenMeasureHighIncentive uses it to skip every other kind of measure.
    ''' </summary>
    Function bIsGenMeasure(ByRef iMeasureID As Short) As Boolean
        bIsGenMeasure = DatabaseFuncs.LookupMeasureType(iMeasureID) = MeasureType.TYPE_GENERAL

    End Function

    ''' <summary>
    ''' Incentive is usage reduction times rate, so a proposed usage above the baseline gives a
    ''' negative result.
    ''' </summary>
    Function getGenMeasureIncentive(ByRef iMeasureID As Short) As Double



        Dim rate As Double
        Dim deets As GeneralMeasure

        ' If no GeneralMeasure row exists, LoadGenMeasure leaves the structure as ClearGenMeasure
        ' set it, so both usages and EndUseId are 0 and the incentive comes out as 0.
        LoadGenMeasure(iMeasureID, deets)

        rate = getGenMeasureIncentiveRate(iMeasureID, deets.EndUseId)


        ' Example: BaseUsage 10000, PropUsage 6000 and rate 0.05 give (10000 - 6000) * 0.05 = 200.
        getGenMeasureIncentive = (deets.BaseUsage - deets.PropUsage) * rate

    End Function

    ''' <summary>
    ''' Finds the rate in two lookups: first the program type stored on the Measure row, then the
    ''' matching IncentiveRates row for that program type, the given end use and the default
    ''' incentive program.
    ''' </summary>
    Function getGenMeasureIncentiveRate(ByRef iMeasureID As Short, ByRef EndUseId As Short) As Double

        Dim sSQL, sFields, sTable As String
        Dim iProgramType As Short


        ' The shared lookup takes the field, the table and the WHERE condition in that order, so
        ' the three variables are reused here in that role rather than by their names.
        sSQL = "ProgramTypeID"
        sTable = "Measure"
        sFields = "ID=" & iMeasureID
        iProgramType = LookupIntegerField(sSQL, sTable, sFields, 0, Nothing)


        ' The rate returned is the sum of the base incentive and its adder, for example 0.04 +
        ' 0.01 = 0.05.
        sFields = "(Incentive + IncentiveAdder) as Incentive"
        sTable = " IncentiveRates, IncentiveProgram"
        ' Joins IncentiveRates to IncentiveProgram and restricts the result to
        ' iDefaultIncentiveProgram, a value set outside this function, so the same measure can get
        ' a different rate if that value changes.
        sSQL = "IncentiveRates.IncentiveProgramID = IncentiveProgram.ID" & " and ProgramTypeID = " & iProgramType & " and EndUseTypeID =" & EndUseId & " and IncentiveProgram.ID=" & iDefaultIncentiveProgram
        getGenMeasureIncentiveRate = LookupFloatField(sFields, sTable, sSQL, 0, Nothing)

    End Function

    ''' <summary>
    ''' Returns the largest incentive among the project's general measures. By default it only does
    ''' this for large projects; pass bLnSpcOnly as False to scan any project.
    ''' </summary>
    Function getGenMeasureHighIncentive(ByRef iProjID As Short, Optional ByRef bLnSpcOnly As Boolean = True) As Double

        Dim rsProjMeasures As ADODB.Recordset
        Dim iMeasureID As Short
        Dim dMeasureRate As Double
        Dim dMaxRate As Double
        Dim sSQL As String

        ' Exiting here leaves the Double result at its default of 0. The test uses the iProjType
        ' value set outside this function, not the project passed in.
        If bLnSpcOnly And iProjType <> ProjectType.PROJECT_LARGE Then
            Exit Function
        End If

        ' Reads every measure linked to the project; non-general ones are filtered out inside the
        ' loop.
        sSQL = "SELECT m.* from Measure m, ProjectMeasure pm WHERE m.ID = pm.MeasureID and pm.ProjectID = " & iProjID
        rsProjMeasures = WorkingDatabase.Execute(sSQL)

        Do While Not rsProjMeasures.EOF
            iMeasureID = rsProjMeasures("ID").Value

            If bIsGenMeasure(iMeasureID) Then
                dMeasureRate = getGenMeasureIncentive(iMeasureID)
                ' dMaxRate starts at 0, so negative incentives never win and the result is 0 when
                ' no measure has a positive incentive.
                If dMeasureRate > dMaxRate Then
                    dMaxRate = dMeasureRate
                End If
            End If

            rsProjMeasures.MoveNext()
        Loop

        rsProjMeasures.Close()
        rsProjMeasures = Nothing

        ' Example: general measures with incentives 120, 300 and -50 give 300.
        getGenMeasureHighIncentive = dMaxRate

    End Function

    ''' <summary>
    ''' Refreshes the savings of each measure in the project. Measures that already carry baseline
    ''' values or an incentive are left untouched and may only get their payback figures recomputed;
    ''' the rest are recalculated by the form that matches their calculation method and measure
    ''' type.
    ''' </summary>
    Sub UpdateAllSavings(ByRef iProjID As Short)

        Dim bUseDEERControl As Boolean
        Dim iSponsorID As Short

        With WorkingDatabase
            ' Reads the first Project row without checking for EOF, so the project ID must exist.
            Dim rsSponsor As ADODB.Recordset = .Execute("SELECT SponsorID, IncludePaybackCalc " & "FROM Project " & "WHERE ID = " & iProjID)
            iSponsorID = rsSponsor("SponsorID").Value
            ' Any nonzero IncludePaybackCalc turns on the payback recomputation done through
            ' ReCalcIrr.
            bUseDEERControl = IIf(rsSponsor("IncludePaybackCalc").Value = 0, False, True)
            rsSponsor.Close()
            rsSponsor = Nothing
            Dim rsProjMeasures As ADODB.Recordset = .Execute("SELECT m.* " & "FROM Measure m, ProjectMeasure pm " & "WHERE m.ID=pm.MeasureID AND pm.ProjectID=" & iProjID)

            Dim iMeasureCnt As Short
            Do While Not rsProjMeasures.EOF
                iMeasureCnt = iMeasureCnt + 1

                Dim measureForm As System.Windows.Forms.Form = Nothing
                Dim iMeasureType As MeasureType = rsProjMeasures("MeasureTypeID").Value
                Dim iCalcMethod As CalcMethod = rsProjMeasures("CalcMethodID").Value
                Dim iSiteID As Short = rsProjMeasures("SiteID").Value
                Dim iMeasID As Short
                Dim dBaseKW As Double
                Dim dBaseKWh As Double
                Dim dBaseTherm As Double
                Dim dIncentive As Double
                Dim dDEERIncentive As Double

                iMeasID = rsProjMeasures("ID").Value
                dBaseKW = rsProjMeasures("BaselineKW").Value
                dBaseKWh = rsProjMeasures("BaselineKWh").Value
                dBaseTherm = rsProjMeasures("BaselineTherm").Value
                dIncentive = rsProjMeasures("Incentive").Value
                dDEERIncentive = rsProjMeasures("DEERIncentive").Value

                'If it was a measure that included the baseline,
                'don't update the savings (the data was just entered and is correct)
                'Also applies if the incentive has already been determined
                If dBaseKW <> 0 OrElse dBaseKWh <> 0 OrElse dBaseTherm <> 0 OrElse dIncentive <> 0 Then
                    measureForm = Nothing
                Else
                    'The savings must be recalculated
                    If iCalcMethod = CalcMethod.METHOD_CALC_SAVINGS Then
                        ' Under the calculated-savings method only compressed-air measures get
                        ' their own form; every other type shares the generic calculated-savings
                        ' form.
                        Select Case iMeasureType
                            Case MeasureType.TYPE_AIR_COMP
                                measureForm = frmCSAirComp2.DefInstance
                            Case Else
                                measureForm = frmCalcSavings2.DefInstance
                        End Select

                    ElseIf iCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS Then
                        ' Under the measured-savings method a type missing from this list leaves
                        ' measureForm as Nothing, so that measure only reaches ReCalcIrr, and only
                        ' when payback calculation is on.
                        Select Case iMeasureType
                            Case MeasureType.TYPE_LIGHTING
                                measureForm = frmLighting3.DefInstance
                            Case MeasureType.TYPE_LIGHTING_CONTROL
                                measureForm = frmLightingControl3.DefInstance
                            Case MeasureType.TYPE_HVAC
                                measureForm = frmHVACClgUnit2a.DefInstance
                            Case MeasureType.TYPE_VSD
                                measureForm = frmHvacVSD2.DefInstance
                            Case MeasureType.TYPE_BOILER
                                measureForm = frmNewBoiler3.DefInstance
                            Case MeasureType.TYPE_PVSD
                                measureForm = frmCMPVSD2.DefInstance
                            Case MeasureType.TYPE_INJ_MOLD
                                measureForm = frmInjMolder2.DefInstance
                            Case MeasureType.TYPE_MOTOR
                                ' Motor and compressed-air measures use an older or newer form
                                ' depending on the project year held in iProjectYear.
                                If iProjectYear < 2004 Then
                                    measureForm = frmCMMotors2.DefInstance
                                Else
                                    measureForm = frmCMMotors2a.DefInstance
                                End If
                            Case MeasureType.TYPE_AIR_COMP
                                If iProjectYear < 2004 Then
                                    measureForm = frmCMAirComp3.DefInstance
                                Else
                                    measureForm = frmAirComp04_res.DefInstance
                                End If
                            Case MeasureType.TYPE_ECONO_CYCLE
                                measureForm = frmHVACClgUnit2a.DefInstance
                            Case MeasureType.TYPE_DAIRY_PUMP
                                measureForm = frmCSDairyPumps2.DefInstance
                            Case MeasureType.TYPE_COOLROOF
                                measureForm = frmCoolRoof2.DefInstance
                            Case MeasureType.TYPE_CHILLER_VSD
                                measureForm = frmHVACClgUnit2a.DefInstance
                            Case MeasureType.TYPE_DEMAND_CONTROL_VENT
                                measureForm = frmDCV2.DefInstance
                            Case MeasureType.TYPE_GARAGE_CO_SENSOR
                                measureForm = frmCOSensor2.DefInstance
                            Case MeasureType.TYPE_WET_CLEANING
                                measureForm = frmWetCleaning2.DefInstance
                            Case MeasureType.TYPE_PULSE_COOLING
                                measureForm = frmPCD3.DefInstance
                            Case MeasureType.TYPE_DRIP_IRRIGATION
                                measureForm = frmDripIrrigation3.DefInstance
                            Case MeasureType.TYPE_PUMP_OFF_CONTROL
                                measureForm = frmPumpOffController2.DefInstance
                            Case MeasureType.TYPE_WASTEWATER_RETRO
                                measureForm = frmWasteWater3.DefInstance
                            Case MeasureType.TYPE_THERMAL_OXIDIZER
                                measureForm = frmThermalOxidizers4.DefInstance
                            Case MeasureType.TYPE_PROCESS_CHILLER
                                measureForm = frmProcessChiller2.DefInstance
                            Case MeasureType.TYPE_REFRIGERATED_TANK
                                measureForm = Tankins4.DefInstance
                            Case MeasureType.TYPE_COOLING_TOWER_VSD
                                measureForm = frmHVACClgUnit2a.DefInstance
                            Case MeasureType.TYPE_RAPID_CLOSE_DOORS
                                measureForm = RCDoors4.DefInstance
                            Case MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                                measureForm = frmPeakLighting3.DefInstance
                            Case MeasureType.TYPE_STEAM_TRAP
                                measureForm = SteamTrap3.DefInstance
                            Case MeasureType.TYPE_LOW_SHGC_WINDOWS
                                measureForm = LowSHGCWindows2.DefInstance
                            Case MeasureType.TYPE_PUMPING_SYSTEM
                                measureForm = PumpSystem7.DefInstance
                            Case MeasureType.TYPE_FAN_SYSTEM
                                measureForm = FanSystem7.DefInstance
                        End Select


                    ElseIf iCalcMethod = CalcMethod.METHOD_PRESCRIBED Then
                        ' All prescribed measures share one form whatever their type.
                        measureForm = frmPrescribedMeasures2.DefInstance

                    ElseIf iCalcMethod = CalcMethod.METHOD_MARKTRAN_LIGHT Or iCalcMethod = CalcMethod.METHOD_MARKTRAN_VSD Or iCalcMethod = CalcMethod.METHOD_MARKTRAN_HVACCTRL Or iCalcMethod = CalcMethod.METHOD_MARKTRAN_AIRCOMP Or iCalcMethod = CalcMethod.METHOD_MARKTRAN_REFRIG Then
                        ' The five market-transformation methods share one form.
                        measureForm = frmMarketTransformation.DefInstance
                    Else

                        ' Any calculation method not tested above falls back to the
                        ' general-measure form.
                        measureForm = frmGeneral3.DefInstance


                    End If
                End If

                If measureForm IsNot Nothing Then
                    ' The argument order (project, sponsor, site, measure, True) must match the
                    ' RecalcSavings signature on every form chosen above.
                    Dim parameters() As Object = {iProjID, iSponsorID, iSiteID, iMeasID, True}
                    ' The call is late bound through reflection. A form without a public instance
                    ' RecalcSavings that accepts these arguments throws a MissingMethodException
                    ' at run time, not a compile error.
                    measureForm.GetType().InvokeMember( _
                        "RecalcSavings", _
                        System.Reflection.BindingFlags.InvokeMethod Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public, _
                        Nothing, _
                        measureForm, _
                        parameters)


                ElseIf bUseDEERControl Then
                    ' Reached only when no form was chosen, mainly for measures whose baseline or
                    ' incentive was already filled in, and only when payback calculation is on for
                    ' the project.
                    ReCalcIrr(iMeasID, iProjID, dDEERIncentive)

                End If

                rsProjMeasures.MoveNext()
            Loop
            rsProjMeasures.Close()
            rsProjMeasures = Nothing


        End With

    End Sub
    ''' <summary>
    ''' Recomputes net present value, payback period and internal rate of return for one measure
    ''' from project and measure data, then writes them back to the Measure row.
    ''' </summary>
    Private Sub ReCalcIrr(ByRef iMeasID As Short, ByRef iProjID As Short, ByRef fDEERIncent As Double)

        Dim sCustType As Short
        Dim dInvest As Double
        Dim iLife As Short
        Dim dSalvageVal, dSalvageVal_P As Double
        Dim dDiscRate As Double
        Dim dLifetimekWh As Double
        Dim dIncent As Double
        Dim dUtilityRate As Double

        ' Dont think we want to retrieve the utility rate this way
        'This already exists in Project.UtilityRate.

        Dim rsProj As ADODB.Recordset = WorkingDatabase.Execute("SELECT CustomerType, DiscountRate, UtilityRate " & "FROM Project WHERE ID = " & iProjID)
        ' If the project row is missing, the customer type, discount rate and utility rate stay at
        ' 0.
        If rsProj.EOF = False Then
            sCustType = rsProj("CustomerType").Value
            dDiscRate = rsProj("DiscountRate").Value
            dUtilityRate = rsProj("UtilityRate").Value
        End If
        rsProj.Close()
        rsProj = Nothing
        ' A missing measure row likewise leaves cost, savings, life and salvage values at 0 when
        ' myIrr is called.
        Dim rs1 As ADODB.Recordset = WorkingDatabase.Execute("SELECT SavedKWh, Incentive, Cost, Life, SalvageValueExisting, " & "SalvageValueProposed FROM Measure WHERE ID= " & iMeasID)
        If rs1.EOF = False Then
            dLifetimekWh = rs1("SavedKWh").Value
            dIncent = rs1("Incentive").Value
            dInvest = rs1("Cost").Value
            iLife = rs1("Life").Value
            dSalvageVal = rs1("SalvageValueExisting").Value
            dSalvageVal_P = rs1("SalvageValueProposed").Value
        End If
        rs1.Close()
        rs1 = Nothing
        ' The boolean passed is False only when CustomerType equals 2; every other value,
        ' including 0 from a missing row, passes True.
        Call myIrr(dInvest, dLifetimekWh, iLife, dSalvageVal, dSalvageVal_P, dUtilityRate, dIncent, IIf(sCustType = 2, False, True), dDiscRate, fDEERIncent)
        Dim rs As New ADODB.Recordset
        ' Opened with a dynamic, optimistic-lock cursor because the fields are edited in place and
        ' then saved with Update.
        rs.Open("SELECT * FROM Measure WHERE ID=" & iMeasID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            ' npv, pBP and myIrrRes are read here only after myIrr has run, so this write must
            ' stay after that call.
            rs.Fields("NetPresentValue").Value = npv
            rs.Fields("PaybackPeriod").Value = pBP
            ' The rate is stored as a percentage, for example 0.125 becomes 12.5.
            rs.Fields("InternalRateofReturn").Value = myIrrRes * 100
            rs.Update()
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Returns Yes when every section is complete. Otherwise it lists the incomplete sections and
    ''' returns the user's Yes or No answer, so callers should go on only on Yes.
    ''' </summary>
    Function CheckAllProjectData(ByRef iProjID As Short) As MsgBoxResult
        Dim sMsg As String
        Dim sProjMsg, sSponsorMsg, sCustMsg, sPayeeMsg, sSiteMsg, sMeasMsg As String
        Dim iSponsorID As Short
        Dim iCustID As Integer
        Dim iPayeeID As Integer
        Dim iSiteID As Integer
        Dim iMeasID As Integer
        Dim iMeasCnt As Short
        Dim rsProj As ADODB.Recordset

        Dim iMsgResults As MsgBoxResult

        'Need to get the SponsorID
        rsProj = WorkingDatabase.Execute("SELECT SponsorID FROM Project WHERE ID = " & iProjID)
        ' The sponsor ID is needed up front because sponsor data is checked by sponsor ID, not
        ' project ID.
        iSponsorID = rsProj("SponsorID").Value
        rsProj.Close()
        rsProj = Nothing

        ' Starting at Yes means the prompt is skipped and Yes is returned when nothing is missing.
        iMsgResults = MsgBoxResult.Yes
        sMsg = ""

        '------------------------------------------------ Project Data ----------------------------------------------------------------
        sProjMsg = DatabaseFuncs.GetMissingData(iProjID, FormType.FORM_PROJECT)
        ' Only the section heading is added to the list; the detailed text returned by
        ' GetMissingData is not shown.
        If sProjMsg <> "" Then
            sMsg = sMsg & vbCrLf & vbTab & "Project Information"
        End If

        '------------------------------------------------ Sponsor Data ----------------------------------------------------------------
        sSponsorMsg = DatabaseFuncs.GetMissingData(iSponsorID, FormType.FORM_SPONSOR)
        If sSponsorMsg <> "" Then
            sMsg = sMsg & vbCrLf & vbTab & "Sponsor Information"
        End If

        '------------------------------------------------ Customer Data -----------------------------------------------------------------------------
        rsProj = WorkingDatabase.Execute("SELECT CustomerID " & "FROM ProjectCustomer WHERE ProjectID=" & iProjID)
        ' iMeasCnt is reused as a 1-based position counter for each section, so the numbers in the
        ' message follow record order, for example "Customer #2".
        iMeasCnt = 0
        Do While Not rsProj.EOF
            iMeasCnt = iMeasCnt + 1
            iCustID = rsProj("CustomerID").Value
            sCustMsg = DatabaseFuncs.GetMissingData(iCustID, FormType.FORM_CUSTOMER)
            If sCustMsg <> "" Then
                ' Projects from older years number each customer in the message; newer years show
                ' one unnumbered heading for each incomplete customer.
                If iProjectYear < 2004 Then
                    sMsg = sMsg & vbCrLf & vbTab & "Customer #" & iMeasCnt & " Information"
                Else
                    sMsg = sMsg & vbCrLf & vbTab & "Customer Information"
                End If
            End If
            rsProj.MoveNext()
        Loop
        rsProj.Close()

        '------------------------------------------------ Payee Data -----------------------------------------------------------------------------
        rsProj = WorkingDatabase.Execute("SELECT PayeeTypeID, PayeeID " & "FROM Project " & "WHERE ID=" & iProjID)
        iMeasCnt = 0
        Do While Not rsProj.EOF
            iMeasCnt = iMeasCnt + 1
            ' Payee data is checked only when PayeeTypeID is 2; other payee types add nothing to
            ' the message.
            If rsProj("PayeeTypeID").Value = 2 Then
                iPayeeID = rsProj("PayeeID").Value
                sPayeeMsg = DatabaseFuncs.GetMissingData(iPayeeID, FormType.FORM_PAYEE)
                If sPayeeMsg <> "" Then

                    sMsg = sMsg & vbCrLf & vbTab & "Third Party Payee Information"


                End If
            End If
            rsProj.MoveNext()
        Loop
        rsProj.Close()

        '------------------------------------------------- Site Data ------------------------------------------------------------------------------
        rsProj = WorkingDatabase.Execute("SELECT SiteID " & "FROM ProjectSite WHERE ProjectID=" & iProjID)
        iMeasCnt = 0
        Do While Not rsProj.EOF
            iMeasCnt = iMeasCnt + 1
            iSiteID = rsProj("SiteID").Value
            sSiteMsg = DatabaseFuncs.GetMissingData(iSiteID, FormType.FORM_SITE)
            ' Example: if only the second linked site has missing data, the message gains "Site #2
            ' Information".
            If sSiteMsg.ToString <> "" Then
                sMsg = sMsg & vbCrLf & vbTab & "Site #" & iMeasCnt & " Information"
            End If
            rsProj.MoveNext()
        Loop
        rsProj.Close()

        '------------------------------------------------ Measure Data ----------------------------------------------------------------------
        rsProj = WorkingDatabase.Execute("SELECT MeasureID " & "FROM ProjectMeasure " & "WHERE ProjectID=" & iProjID)
        iMeasCnt = 0
        Do While Not rsProj.EOF
            iMeasCnt = iMeasCnt + 1
            iMeasID = rsProj("MeasureID").Value
            sMeasMsg = DatabaseFuncs.GetMissingData(iMeasID, FormType.FORM_MEASURE)
            If sMeasMsg <> "" Then
                sMsg = sMsg & vbCrLf & vbTab & "Measure #" & iMeasCnt & " Information"
            End If
            rsProj.MoveNext()
        Loop
        rsProj.Close()

        ' Each entry in sMsg already starts with a line break and a tab, so the sections print as
        ' an indented list under the heading.
        If sMsg <> "" Then
            sProjMsg = "Data is incomplete in the following sections:"
            sProjMsg = sProjMsg & sMsg
            sProjMsg = sProjMsg & vbCrLf & "If you continue, your application may be delayed or rejected. Would you like to continue anyway?"
            iMsgResults = MsgBox(sProjMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CALRENEX")
        End If

        CheckAllProjectData = iMsgResults

    End Function

    ''' <summary>
    ''' Resets every field to its default (constant load in kW, zeroes and empty strings), so fields
    ''' a later load does not set never keep old values.
    ''' </summary>
    Sub ClearGenMeasure(ByRef Details As GeneralMeasure)

        Details.LoadType = LoadTypeEnum.CONSTANT
        Details.LoadUnits = LoadUnitEnum.KW
        Details.EndUseId = 0
        Details.ProcessDescription = ""
        Details.BaseHourDescription = ""
        Details.BaseHourValue = 0
        Details.BaseLoadDescription = ""
        Details.BaseLoadValue = 0
        Details.BaseUsage = 0
        Details.PropHourDescription = ""
        Details.PropHourValue = 0
        Details.PropLoadDescription = ""
        Details.PropLoadValue = 0
        Details.PropUsage = 0
    End Sub

    ''' <summary>
    ''' Returns True and fills Details when a GeneralMeasure row exists for the ID. Otherwise it
    ''' returns False and Details stays cleared.
    ''' </summary>
    Function LoadGenMeasure(ByRef iID As Short, ByRef Details As GeneralMeasure) As Boolean


        Dim sSQL As String

        Call ClearGenMeasure(Details)

        sSQL = "SELECT * FROM GeneralMeasure WHERE ID=" & iID
        Dim rs As ADODB.Recordset = WorkingDatabase.Execute(sSQL)
        ' The early Close is needed on this branch as well, because the recordset is closed
        ' separately in each branch.
        If rs.EOF Then
            LoadGenMeasure = False
            rs.Close()
        Else
            With Details
                ' The Safe conversion helpers read the field values, and integer codes are cast
                ' straight to the enums, so a code with no matching member is kept as a bare
                ' number.
                .LoadType = CType(SafeCInt(rs("LoadType")), LoadTypeEnum)
                .LoadUnits = CType(SafeCInt(rs("LoadUnits")), LoadUnitEnum)
                .EndUseId = SafeCInt(rs("EndUseID"))
                ' Trim removes the trailing space that SaveGenMeasure adds to every description.
                .ProcessDescription = Trim(SafeCStr(rs("ProcessDescription")))
                .BaseHourDescription = Trim(SafeCStr(rs("BaseHourDescription")))
                .BaseHourValue = SafeCDbl(rs("BaseHour"))
                .BaseLoadDescription = Trim(SafeCStr(rs("BaseLoadDescription")))
                .BaseLoadValue = SafeCDbl(rs("BaseLoad"))
                .BaseUsage = SafeCDbl(rs("BaseUsage"))
                .PropHourDescription = Trim(SafeCStr(rs("PropHourDescription")))
                .PropHourValue = SafeCDbl(rs("PropHour"))
                .PropLoadDescription = Trim(SafeCStr(rs("PropLoadDescription")))
                .PropLoadValue = SafeCDbl(rs("PropLoad"))
                .PropUsage = SafeCDbl(rs("PropUsage"))
            End With
            LoadGenMeasure = True
            rs.Close()
        End If

    End Function

    ''' <summary>
    ''' Inserts or updates the GeneralMeasure row for the ID. iScreenNum controls how much is
    ''' written: 1 writes only base fields, 2 adds the proposed fields, and any other value,
    ''' including the default 0, also writes both usages.
    ''' </summary>
    Sub SaveGenMeasure(ByRef iID As Short, ByRef Details As GeneralMeasure, Optional ByRef iScreenNum As Short = 0)

        Dim sSQL As String

        sSQL = "SELECT * FROM GeneralMeasure WHERE ID=" & iID
        Dim rs As New ADODB.Recordset
        rs.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With no existing row a new one is added and its ID set, so the same call both creates
        ' and updates.
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = iID
        End If

        'The base fields are the same regardless of screen number
        rs.Fields("LoadUnits").Value = Details.LoadUnits
        ' Each description is saved with a space appended, and LoadGenMeasure trims it on the way
        ' back. Spaces the user typed at either end are therefore lost on reload.
        rs.Fields("ProcessDescription").Value = Details.ProcessDescription & " "
        rs.Fields("LoadType").Value = Details.LoadType
        rs.Fields("EndUseID").Value = Details.EndUseId
        rs.Fields("BaseLoadDescription").Value = Details.BaseLoadDescription & " "
        rs.Fields("BaseLoad").Value = Details.BaseLoadValue
        rs.Fields("BaseHourDescription").Value = Details.BaseHourDescription & " "
        rs.Fields("BaseHour").Value = Details.BaseHourValue

        ' Screen 1 leaves any stored proposed and usage values as they were.
        If iScreenNum = 1 Then
        Else
            rs.Fields("PropLoadDescription").Value = Details.PropLoadDescription & " "
            rs.Fields("PropLoad").Value = Details.PropLoadValue
            rs.Fields("PropHourDescription").Value = Details.PropHourDescription & " "
            rs.Fields("PropHour").Value = Details.PropHourValue
            ' Screen 2 leaves the stored usages unchanged; they are written only when the screen
            ' number is neither 1 nor 2.
            If iScreenNum = 2 Then
            Else
                rs.Fields("BaseUsage").Value = Details.BaseUsage
                rs.Fields("PropUsage").Value = Details.PropUsage
            End If
        End If
        rs.Update()
        rs.Close()

    End Sub

End Module
