' Gives each measure a numeric ID, grouped by a category prefix in its name, then adds alias names
' that share those IDs. Because an alias holds the same value as its target, comparisons and
' Select Case treat the two as one measure, and turning such a value into text may yield either
' name.
Option Strict On
Option Explicit On
Namespace Measures
Public Enum MeasureID
    ''' <summary>
    ''' None (-1) and the negative entries at the end mark values outside the real measures, whose
    ''' IDs are all positive.
    ''' </summary>
    None = -1
    ID_BDE_CoolRoof = 512
    ID_BDE_RoofCeilingInsulation = 513

    ID_GDL_LSHGCWindows = 505
    ID_GDL_HPWindows = 506
    ID_GDL_HPSkylights = 507
    ID_GDL_DaylightingControls = 510


    ID_HVC_HEChillers = 516
    ID_HVC_HEChillersVSD = 516


    ID_HVM_Thermostats = 515
    ID_HVM_AirSideEcon = 521
    ID_HVM_PEHVACMotors = 522
    ID_HVM_VSDTowerFans = 525
    ID_HVM_CHWHWVariableFlow = 526
    ID_HVM_VAVRetrofit = 527
    ID_HVM_CHWHWReset = 529
    ID_HVM_WaterSideEcon = 530
    ID_HVM_Timeclocks = 533
    ID_HVM_EMS = 534

    ID_HVS_HEAirAC = 518
    ID_HVS_HEAirHP = 520
    ID_HVS_CoolingTower = 523
    ID_HVS_HEWSHP = 528

    ID_ILP_ILByFixture = 501
    ID_ILP_Timeclocks = 503
    ID_ILP_ILLoadReduction = 2
    ID_ILP_OccupancySensor200 = 3
    ID_ILP_OccupancySensor1000 = 4
    ID_ILP_PlugLoadReduction = 12

    ' The same measures under the names the user controls and the calling program use.
    HVS_HEAir_Equip_DX = ID_HVS_HEAirAC
    ''' <summary>
    ''' Aliases are constant expressions over the IDs, so renumbering an ID carries every alias that
    ''' refers to it along.
    ''' </summary>
    HVS_HEAir_Equip_HP = ID_HVS_HEAirHP
    HVS_HEAir_Equip_WS = ID_HVS_HEWSHP
    HVS_HEAirIDX = ID_HVS_HEAirAC
    HVS_HEAHPR = ID_HVS_HEAirHP
    HVS_HEAWSHPR = ID_HVS_HEWSHP
    LOW_SHGC_WINDOWS_ENGAGE = ID_GDL_LSHGCWindows
    NRNC_ShadingShading_LShgc = ID_GDL_LSHGCWindows
    HVAC_SAVINGS_ESTIMATE_ENGAGE = ID_HVC_HEChillers
    CMC_CoolingHVAC_HighEffChiller = ID_HVC_HEChillers
    HVAC_SPLIT_AC_REPLACEMENT_ENGAGE = ID_HVS_HEAirAC
    CMC_CoolingHVAC_HighEffAC = ID_HVS_HEAirAC
    HVAC_SPLIT_HP_RETROFIT_ENGAGE = ID_HVS_HEAirHP
    CMC_CoolingHVAC_HighEffAHP = ID_HVS_HEAirHP
    ECONO_CYCLE_RETROFIT_ENGAGE = ID_HVM_AirSideEcon
    CMC_CoolingHVAC_AirSideEcon = ID_HVM_AirSideEcon
    COOLING_TOWER_VSD_ENGAGE = ID_HVM_VSDTowerFans
    CMC_CoolingHVAC_VsdTowerFans = ID_HVM_VSDTowerFans
    VAV_RETROFIT_ENGAGE = ID_HVM_VAVRetrofit
    CMC_CoolingHVAC_VavRetrofit = ID_HVM_VAVRetrofit
    WATER_SOURCE_HEAT_PUMP_ENGAGE = ID_HVS_HEWSHP
    CMC_CoolingHVAC_HighEffWSHP = ID_HVS_HEWSHP
    COOL_ROOF_ENGAGE = ID_BDE_CoolRoof
    RRC_Roof_BDE = ID_BDE_CoolRoof
    ' Not offered by this library: no measure class carries these numbers.
    INDUSTRIAL_EVAPCOOL_BASIC = -2
    INDUSTRIAL_EVAPCOOL_ADV = -3
End Enum
End Namespace
