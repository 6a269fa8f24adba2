Option Strict On
Option Explicit On
Namespace Measures
''' <summary>
''' Values follow no order by name group. The ILP reduction and sensor measures use small numbers
''' while the rest are in the 500s. Casting an arbitrary integer can yield an unnamed value.
''' </summary>
Public Enum MeasureID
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
End Enum
End Namespace
