' Writes one measure's summary section of an HTML report into an output file that is already open.
' GenerateMeasureRpt chooses a page template from the measure's calculation method and measure
' type, then passes it with the measure ID to GenericReport. A few types go to LightingReport or
' WastewaterReport instead. It then adds sections that depend on module-level state: the submittal
' level, the application state, the application type and the project year. The constants below
' hold only the template file names. The output order is fixed: page break, heading, savings body,
' load verification, the calculation or submittal tail, then the lighting advisory.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB

Partial Module ReportFuncs

    'measure resource files
    Const MS_HVAC_TEMPLATE As String = "MSHVAC.html"
    ''' <summary>
    ''' Each type with an Engage variant has its own template file here. GenerateMeasureRpt picks
    ''' the plain or Engage file by measure type alone; no separate flag is involved.
    ''' </summary>
    Const MS_HVAC_ENGAGE_TEMPLATE As String = "MSHVACEngage.html"
    Const MS_HVAC_VSD_ENGAGE_TEMPLATE As String = "MSHVACVSDEngage.html"
    Const MS_HVAC_SPLIT_PACKAGE_AC_ENGAGE_TEMPLATE As String = "MSHVACSplitPackageACEngage.html"
    Const MS_HVAC_SPLIT_PACKAGE_HP_ENGAGE_TEMPLATE As String = "MSHVACSplitPackageHPEngage.html"
    Const MS_HVAC_SPLIT_PACKAGE_WSHP_ENGAGE_TEMPLATE As String = "MSHVACSplitPackageWSHPEngage.html"
    Const MS_VSD_HVAC_TEMPLATE As String = "MSVSD.html"
    Const MS_VSD_PROCESS_TEMPLATE As String = "MSPVSD.html"
    Const MS_BOILER_HVAC_TEMPLATE As String = "MSBoiler.html"
    Const MS_BOILER_DHW_TEMPLATE As String = "MSBoilerDHW.html"
    Const MS_BOILER03_PROCESS_TEMPLATE As String = "MSBoilerProcess.html"
    Const MS_BOILER03_ECON_TEMPLATE As String = "MSBoilerEcon.html"
    Const MS_BOILER03_SPACE_TEMPLATE As String = "MSBoilerSpace.html"
    Const MS_INJ_MOLD_TEMPLATE As String = "MSInjMold.html"
    Const MS_COSENSOR_TEMPLATE As String = "MSCOSensor.html"
    Const MS_DCV_TEMPLATE As String = "MSDCV.html"
    Const MS_PCD_TEMPLATE As String = "MSPCD.html"
    Const MS_DRIP_IRRIGATION_TEMPLATE As String = "MSDripIrrigation.html"
    Const MS_DAIRY_PUMP_TEMPLATE As String = "MSDairyPump.html"
    Const MS_COOLROOF_TEMPLATE As String = "MSCoolRoof.html"
    Const MS_MOTORS_TEMPLATE As String = "MSMotors.html"
    Const MS_AIR_COMP_TEMPLATE As String = "MSAirComp.html"
    Const MS_WET_CLEANING_TEMPLATE As String = "MSWetCleaning.html"
    Const MS_CHILLER_VSD_TEMPLATE As String = "MSChillerVSD.html"
    Const MS_PUMPOFF_CONTROLLER_TEMPLATE As String = "MSPumpoffController.html"
    Const MS_THERMAL_OXIDIZER_TEMPLATE As String = "MSThermalOxidizer.html"
    Const MS_PROCESS_COOLING_TEMPLATE As String = "MSProcessCooling.html"
    Const MS_COOLING_TOWER_VSD_TEMPLATE As String = "MSCoolingTowerVSD.html"
    Const MS_COOLING_TOWER_VSD_ENGAGE_TEMPLATE As String = "MSCoolingTowerVSDEngage.html"
    Const MS_REFRIGERATED_TANK_TEMPLATE As String = "MSTankIns.html"
    Const MS_RAPID_CLOSE_DOORS_TEMPLATE As String = "MSRapidCloseDoors.html"
    Const MS_STEAM_TRAP_TEMPLATE As String = "MSSteamTrap.html"
    Const MS_LOW_SHGC_WINDOWS_TEMPLATE As String = "MSLowSHGCWindows.html"
    Const MS_LOW_SHGC_WINDOWS_ENGAGE_TEMPLATE As String = "MSLowSHGCWindowsEngage.html"
    Const MS_VAV_RETROFIT_TEMPLATE As String = "MSHVACVavRetrofitEngage.html"
    Const MS_COOL_ROOF_ENGAGE_TEMPLATE As String = "MSCoolRoofEngage.html"
    Const MS_PUMP_SYS_TEMPLATE As String = "MSPumpSys.html"
    Const MS_FAN_SYS_TEMPLATE As String = "MSFanSys.html"

    'calculated resource files
    Const CS_LIGHTING_TEMPLATE As String = "CSLighting.html"
    ''' <summary>
    ''' Calculated-savings templates. Only the lighting, lighting control, HVAC, VSD and air
    ''' compressor types map to one of these.
    ''' </summary>
    Const CS_HVAC_TEMPLATE As String = "CSHVAC.html"
    Const CS_VSD_HVAC_TEMPLATE As String = "CSVSD.html"
    Const CS_AIR_COMP_TEMPLATE As String = "CSAirComp.html"


    'Prescribed measures
    Const GS_ALL_TEMPLATE As String = "GeneralSavings.html"
    Const PS_PRESCRIBED_TEMPLATE As String = "PSPrescribedMeasure1.html"

    ''' <summary>
    ''' Appended for any measure once the submittal level reaches installation, whatever template
    ''' was used for the body.
    ''' </summary>
    Const IN_LOAD_VERIFICATION As String = "LoadVer.html"
    Const PEAK_INCENTIVE_TEMPLATE As String = "Peak.html"

    Const MS_ECONO_TEMPLATE As String = "MSEcono.html"
    Const MS_ECONO_ENGAGE_TEMPLATE As String = "MSEconoEngage.html"

    'Demand response resource file
    Const PGEDR_PEAK_TEMPLATE As String = "PGEDRPeak.html"

    'market analysis resource file
    Const MARKET_TRANSFORMATION_TEMPLATE As String = "MarketTransformation.html"

    ''' <summary>
    ''' Appends one measure's section to the report open on FileNum. Index is only the number shown
    ''' in the heading, while MeasID drives every lookup. Pass bInsertBreak as False where a page
    ''' break is already in place, such as the first section.
    ''' </summary>
    Sub GenerateMeasureRpt(ByRef FileNum As Short, ByRef Index As Short, ByRef MeasID As Short, Optional ByVal bInsertBreak As Boolean = True)

        ' Reused for several messages in turn, so it is reset before each test for the boiler size
        ' message.
        Dim sMsg As String
        Dim iStatus As Short
        Dim eApproach As Approach
        Dim lProjectID As Integer
        Dim dElectricRate As Double


        Dim eMeasType As MeasureType
        Dim eCalcMethod As CalcMethod
        ' Both lookups run once here. Every later branch, including the submittal tail and the
        ' lighting advisory, tests these two values rather than querying again.
        eMeasType = LookupMeasureType(MeasID)
        eCalcMethod = LookupMeasureCalcMethod(MeasID)

        If (bInsertBreak) Then
            RptNewPage(FileNum)
        End If

        'Measure Heading - Short form of measure name plus numerical index
        PrintInt(FileNum, "<CENTER><font size='3'>")
        ' With Index 3 the heading reads MEASURE #3 SUMMARY INFORMATION.
        PrintInt(FileNum, "<b>" & "MEASURE #" & SafeCStr(Index) & " SUMMARY INFORMATION</b>")
        PrintLineInt(FileNum, "</font></CENTER>")

        ' The calculation method is tested before the measure type. So a market transformation
        ' type whose method is calculated, measured or prescribed gets that method's template, not
        ' the market transformation one.
        If eCalcMethod = CalcMethod.METHOD_CALC_SAVINGS Then

            ' Types listed here with no call write no body, but the peak incentive check after the
            ' Select still runs for them.
            Select Case eMeasType

                Case MeasureType.TYPE_LIGHTING
                    GenericReport(FileNum, CS_LIGHTING_TEMPLATE, MeasID)

                Case MeasureType.TYPE_LIGHTING_CONTROL 'Lighting cotnrol now falls in calc methods
                    GenericReport(FileNum, CS_LIGHTING_TEMPLATE, MeasID)

                Case MeasureType.TYPE_HVAC
                    GenericReport(FileNum, CS_HVAC_TEMPLATE, MeasID)

                Case MeasureType.TYPE_VSD
                    GenericReport(FileNum, CS_VSD_HVAC_TEMPLATE, MeasID)

                Case MeasureType.TYPE_AIR_COMP
                    GenericReport(FileNum, CS_AIR_COMP_TEMPLATE, MeasID)

                Case MeasureType.TYPE_COOLROOF


                Case MeasureType.TYPE_FOOD_SVC


                Case MeasureType.TYPE_REFRIGERATION


                Case MeasureType.TYPE_AGRICULTURE


                Case MeasureType.TYPE_CHILLER_VSD


                Case MeasureType.TYPE_DEMAND_CONTROL_VENT


                Case MeasureType.TYPE_GARAGE_CO_SENSOR


                Case MeasureType.TYPE_WET_CLEANING


                Case MeasureType.TYPE_PULSE_COOLING


                Case MeasureType.TYPE_DRIP_IRRIGATION


            End Select

            ' Peak Incentive Discussion only for program year 2001, not year 2002.
            If (iProjectYear = 2001) Then GenericReport(FileNum, PEAK_INCENTIVE_TEMPLATE, MeasID)

        ElseIf eCalcMethod = CalcMethod.METHOD_MEASURED_SAVINGS Then

            ' The three lighting types go to LightingReport with their own type passed along, so
            ' that one routine serves all three variants.
            Select Case eMeasType

                Case MeasureType.TYPE_LIGHTING
                    LightingReport(FileNum, MeasID, MeasureType.TYPE_LIGHTING)
                Case MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                    LightingReport(FileNum, MeasID, MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING)
                Case MeasureType.TYPE_LIGHTING_CONTROL
                    LightingReport(FileNum, MeasID, MeasureType.TYPE_LIGHTING_CONTROL)

                Case MeasureType.TYPE_HVAC
                    GenericReport(FileNum, MS_HVAC_TEMPLATE, MeasID)

                Case MeasureType.TYPE_VSD
                    GenericReport(FileNum, MS_VSD_HVAC_TEMPLATE, MeasID)

                Case MeasureType.TYPE_BOILER
                    ' Boiler reports split on project year. Projects up to 2002 are routed by the
                    ' BoilerMeasure field, and later ones by BoilerDetail.
                    If iProjectYear <= 2002 Then

                        ' A value of 1 selects the HVAC boiler template; any other value selects
                        ' the domestic hot water one.
                        iStatus = LookupIntegerField("Application", "BoilerMeasure", "ID=" & SafeCStr(MeasID), -1, Nothing)

                        If iStatus = 1 Then
                            GenericReport(FileNum, MS_BOILER_HVAC_TEMPLATE, MeasID)
                        Else
                            GenericReport(FileNum, MS_BOILER_DHW_TEMPLATE, MeasID)
                        End If
                    Else
                        ' A value of 1 selects the process template and 2 the Econ template. Any
                        ' other value falls through to the Space template.
                        iStatus = LookupIntegerField("Application", "BoilerDetail", "ID=" & SafeCStr(MeasID), -1, Nothing)

                        If iStatus = 1 Then
                            GenericReport(FileNum, MS_BOILER03_PROCESS_TEMPLATE, MeasID)
                        ElseIf iStatus = 2 Then
                            GenericReport(FileNum, MS_BOILER03_ECON_TEMPLATE, MeasID)
                        Else
                            GenericReport(FileNum, MS_BOILER03_SPACE_TEMPLATE, MeasID)
                        End If
                    End If

                Case MeasureType.TYPE_PVSD
                    GenericReport(FileNum, MS_VSD_PROCESS_TEMPLATE, MeasID)

                Case MeasureType.TYPE_INJ_MOLD
                    GenericReport(FileNum, MS_INJ_MOLD_TEMPLATE, MeasID)

                Case MeasureType.TYPE_MOTOR
                    GenericReport(FileNum, MS_MOTORS_TEMPLATE, MeasID)

                Case MeasureType.TYPE_AIR_COMP
                    GenericReport(FileNum, MS_AIR_COMP_TEMPLATE, MeasID)

                Case MeasureType.TYPE_ECONO_CYCLE
                    GenericReport(FileNum, MS_ECONO_TEMPLATE, MeasID)

                Case MeasureType.TYPE_DAIRY_PUMP
                    GenericReport(FileNum, MS_DAIRY_PUMP_TEMPLATE, MeasID)

                Case MeasureType.TYPE_COOLROOF
                    GenericReport(FileNum, MS_COOLROOF_TEMPLATE, MeasID)

                Case MeasureType.TYPE_FOOD_SVC


                Case MeasureType.TYPE_REFRIGERATION


                Case MeasureType.TYPE_AGRICULTURE


                Case MeasureType.TYPE_GARAGE_CO_SENSOR
                    GenericReport(FileNum, MS_COSENSOR_TEMPLATE, MeasID)

                Case MeasureType.TYPE_DEMAND_CONTROL_VENT
                    GenericReport(FileNum, MS_DCV_TEMPLATE, MeasID)

                Case MeasureType.TYPE_PULSE_COOLING
                    GenericReport(FileNum, MS_PCD_TEMPLATE, MeasID)

                Case MeasureType.TYPE_DRIP_IRRIGATION
                    GenericReport(FileNum, MS_DRIP_IRRIGATION_TEMPLATE, MeasID)

                Case MeasureType.TYPE_WET_CLEANING
                    GenericReport(FileNum, MS_WET_CLEANING_TEMPLATE, MeasID)

                Case MeasureType.TYPE_CHILLER_VSD
                    GenericReport(FileNum, MS_CHILLER_VSD_TEMPLATE, MeasID)

                Case MeasureType.TYPE_PUMP_OFF_CONTROL
                    GenericReport(FileNum, MS_PUMPOFF_CONTROLLER_TEMPLATE, MeasID)

                Case MeasureType.TYPE_THERMAL_OXIDIZER
                    GenericReport(FileNum, MS_THERMAL_OXIDIZER_TEMPLATE, MeasID)

                Case MeasureType.TYPE_WASTEWATER_RETRO 'wastewater added 07/04/2012
                    ' Wastewater uses its own report routine instead of a template file.
                    WastewaterReport(FileNum, MeasID)

                Case MeasureType.TYPE_PROCESS_CHILLER
                    GenericReport(FileNum, MS_PROCESS_COOLING_TEMPLATE, MeasID)

                Case MeasureType.TYPE_COOLING_TOWER_VSD
                    GenericReport(FileNum, MS_COOLING_TOWER_VSD_TEMPLATE, MeasID)

                Case MeasureType.TYPE_REFRIGERATED_TANK
                    GenericReport(FileNum, MS_REFRIGERATED_TANK_TEMPLATE, MeasID)

                Case MeasureType.TYPE_RAPID_CLOSE_DOORS
                    GenericReport(FileNum, MS_RAPID_CLOSE_DOORS_TEMPLATE, MeasID)

                Case MeasureType.TYPE_STEAM_TRAP
                    GenericReport(FileNum, MS_STEAM_TRAP_TEMPLATE, MeasID)

                Case MeasureType.TYPE_LOW_SHGC_WINDOWS
                    GenericReport(FileNum, MS_LOW_SHGC_WINDOWS_TEMPLATE, MeasID)

                Case MeasureType.TYPE_PUMPING_SYSTEM
                    GenericReport(FileNum, MS_PUMP_SYS_TEMPLATE, MeasID)

                ' Each Engage type maps to exactly one template file. Adding a new Engage type
                ' needs both a constant above and a case here; otherwise the measure prints no
                ' body.
                Case MeasureType.TYPE_HVAC_ENGAGE
                    GenericReport(FileNum, MS_HVAC_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_HVAC_VSD_ENGAGE
                    GenericReport(FileNum, MS_HVAC_VSD_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE
                    GenericReport(FileNum, MS_LOW_SHGC_WINDOWS_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_ECONO_CYCLE_ENGAGE
                    GenericReport(FileNum, MS_ECONO_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_VAV_RETROFIT_ENGAGE
                    GenericReport(FileNum, MS_VAV_RETROFIT_TEMPLATE, MeasID)

                Case MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE
                    GenericReport(FileNum, MS_COOLING_TOWER_VSD_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE
                    GenericReport(FileNum, MS_HVAC_SPLIT_PACKAGE_AC_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE
                    GenericReport(FileNum, MS_HVAC_SPLIT_PACKAGE_HP_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE
                    GenericReport(FileNum, MS_HVAC_SPLIT_PACKAGE_WSHP_ENGAGE_TEMPLATE, MeasID)

                Case MeasureType.TYPE_FAN_SYSTEM
                    GenericReport(FileNum, MS_FAN_SYS_TEMPLATE, MeasID)

                Case MeasureType.TYPE_COOLROOF_ENGAGE
                    GenericReport(FileNum, MS_COOL_ROOF_ENGAGE_TEMPLATE, MeasID)
            End Select

            ' Peak Incentive Discussion only for program year 2001, not year 2002.
            If (iProjectYear = 2001) Then GenericReport(FileNum, PEAK_INCENTIVE_TEMPLATE, MeasID)

        ElseIf eCalcMethod = CalcMethod.METHOD_PRESCRIBED Then

            ' Every prescribed measure shares one template regardless of type. The type matters
            ' only further down.
            GenericReport(FileNum, PS_PRESCRIBED_TEMPLATE, MeasID)

        ElseIf eMeasType = MeasureType.TYPE_RETRO_T5_LIGHTING Then

            ' These five market transformation types reach their branches only when the method is
            ' not calculated, measured or prescribed, and all five share one template.
            GenericReport(FileNum, MARKET_TRANSFORMATION_TEMPLATE, MeasID)

        ElseIf eMeasType = MeasureType.TYPE_INT_BALLAST_CMH_LAMP Then

            GenericReport(FileNum, MARKET_TRANSFORMATION_TEMPLATE, MeasID)

        ElseIf eMeasType = MeasureType.TYPE_HIGH_EFF_POOL_HEATER Then

            GenericReport(FileNum, MARKET_TRANSFORMATION_TEMPLATE, MeasID)

        ElseIf eMeasType = MeasureType.TYPE_ECM_CONDENSOR_FAN Then

            GenericReport(FileNum, MARKET_TRANSFORMATION_TEMPLATE, MeasID)

        ElseIf eMeasType = MeasureType.TYPE_COMMERCIAL_LAUNDRY Then

            GenericReport(FileNum, MARKET_TRANSFORMATION_TEMPLATE, MeasID)

        ElseIf eMeasType = MeasureType.TYPE_PGE_DEMAND_RESPONSE Then

        Else
            ' General savings template. A peak incentive section is added only for year 2001
            ' projects whose general load units are anything other than 1.
            GenericReport(FileNum, GS_ALL_TEMPLATE, MeasID)

            If GetGeneralMeasureLoadUnits(MeasID) <> 1 Then
                If iProjectYear = 2001 Then GenericReport(FileNum, PEAK_INCENTIVE_TEMPLATE, MeasID)
            End If

        End If


        ' Depends on the order of the SubmittalLevel values, so every level at or above
        ' installation also gets the load verification page.
        If iSubmitLevel >= SubmittalLevel.SUBMIT_INSTALL Then

            GenericReport(FileNum, IN_LOAD_VERIFICATION, MeasID)

        End If

        ' Any state other than calculation is handled as a submittal in the Else branch.
        If iAppState = ApplicationState.APP_CALC Then

            ' In the calculation state the section ends with the DEER output, the boiler size note
            ' and an instruction line. No cost or financial tables are printed.
            ShowDEERReport(FileNum, MeasID)
            sMsg = ""

            ' Only boilers in projects after 2002 can carry the size note, matching the
            ' BoilerDetail routing chosen above.
            If eMeasType = MeasureType.TYPE_BOILER And iProjectYear > 2002 Then

                sMsg = GetBoilerSizeDisparityMsg(MeasID)

                If sMsg > "" Then

                    PrintLineInt(FileNum, "<p align='center'><font size='2'><i>" & sMsg & "</i></font></p>")

                End If
            End If

            sMsg = "If submitting application forms, please print and attach this document."

            PrintLineInt(FileNum, "<p align='center'><font size='3'>" & sMsg & "</font></p>")

        Else 'iAppState = ApplicationState.APP_SUBMIT

            ' Demand response measures skip the DEER output and the cost table. They still reach
            ' the peak template check, the boiler note and the approach step below.
            If eMeasType <> MeasureType.TYPE_PGE_DEMAND_RESPONSE Then

                ShowDEERReport(FileNum, MeasID)


                ' This table stays open across the project year and payback checks, and each of
                ' their branches writes a closing table tag.
                PrintLineInt(FileNum, "<table border=""0"" width=""100%"">")

                PrintLineInt(FileNum, "<th colspan=""3"" align=""center"">")
                PrintLineInt(FileNum, "<font size=""3""><b>Cost of Measure</b></font>")
                PrintLineInt(FileNum, "</th>")

                PrintLineInt(FileNum, "<tr>")

                PrintLineInt(FileNum, "<td style=""width:47%;text-align:right"" valign=""top""><font size=""2""><strong>Total Cost of Measure</strong></font></td>")

                PrintLineInt(FileNum, "<td style=""width:3%"" align=""right"" valign=""top""></td>")

                ' A cost of 12345.6 prints as $12,345.60, and 0 prints as $0.00.
                PrintLineInt(FileNum, "<td style=""text-align:left"" align=""left"" valign=""top""><font size=""2"">" & VB6.Format(getMeasureCost(MeasID), "$###,###,##0.00") & "</font></td>")

                PrintLineInt(FileNum, "</tr>")

                If iProjectYear >= 2005 Then

                    ' The project is found through the ProjectMeasure link, with 0 as the lookup
                    ' default. That ID is then used to read the project's IncludePaybackCalc flag.
                    lProjectID = LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & CStr(MeasID), 0, Nothing)
                    ' The financial analysis is printed only when the project has opted into
                    ' payback calculation and the measure is neither a boiler nor a general-method
                    ' measure. For example, in a 2005 project with IncludePaybackCalc set to 1, a
                    ' measured HVAC measure gets it but a boiler does not.
                    If (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(lProjectID), 0, Nothing) > 0) And Not (eMeasType = MeasureType.TYPE_BOILER) And (Not (eCalcMethod = CalcMethod.METHOD_GENERAL)) Then

                        PrintLineInt(FileNum, "<br />") 'Line break to offset the financial table

                        'Get a useable electric rate for setting up some default values when
                        'creating anew financial analysis rec.

                        dElectricRate = getElectricRate(lProjectID)

                        PrintLineInt(FileNum, "<table border=""0"" width=""100%"">")

                        PrintLineInt(FileNum, "<th colspan=""3"" align=""center"" valign=""top""><font size=""3""><b>Financial Analysis</b></font></th>")

                        PrintLineInt(FileNum, "</table>")

                        ' Filled from its own template like the measure bodies, keyed by the same
                        ' measure ID.
                        GenericReport(FileNum, "FinancialAnalysis.html", MeasID)

                    Else

                        PrintLineInt(FileNum, "</table>")

                    End If

                Else

                    PrintLineInt(FileNum, "</table>")

                End If

            End If


            ' The peak template is added only when both the application type and the measure's own
            ' demand response type match.
            If iApplicationType = ApplicationType.PGE_DR And LookupMeasureDRType(MeasID) = MeasureDRType.PGE_DR Then

                GenericReport(FileNum, PGEDR_PEAK_TEMPLATE, MeasID)

            End If

            sMsg = ""

            If eMeasType = MeasureType.TYPE_BOILER And iProjectYear > 2002 Then

                sMsg = GetBoilerSizeDisparityMsg(MeasID)

                If sMsg > "" Then

                    PrintLineInt(FileNum, "<p align='center'><font size='2'><i>" & sMsg & "</i></font></p>")

                End If

            End If

            ' The approach comes from a separate lookup on the measure ID, not from eCalcMethod.
            ' The break printed before the message keeps it off the page that holds the measure's
            ' tables.
            eApproach = MeasureID2ApproachID(MeasID)
            'If it is a measured savings approach we add the closing
            'line about the submit level checked.  Then we will add a page break.
            If eApproach = Approach.APPROACH_MEASURED And iProjectYear = 2001 Then
                RptNewPage(FileNum)
                PrintLineInt(FileNum, "<p align='center'><font size='3'>" & GenerateRptMsg(iSubmitLevel) & "</font></p>")
                RptNewPage(FileNum)
            End If

        End If
        ' Print advisory message when project contains comprehensive lighting measures
        sMsg = "This measure has not met the comprehensive lighting requirements."

        ' Runs in every application state. The advisory appears only for plain lighting measures,
        ' not lighting control or the peak lighting variant, and only when the rule returns true
        ' for the measure's project.
        If (bComprehensiveLightingRule(MeasureID2ProjectID(MeasID))) And eMeasType = MeasureType.TYPE_LIGHTING Then

            PrintLineInt(FileNum, "<p align='center'><font size='3'><strong>" & sMsg & "</strong></font></p>")

        End If

    End Sub

End Module
