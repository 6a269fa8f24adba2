-- Schema of every CALRENEX database file (working2012.mdb, Blank2012.MDB and, through the blank, calrenex.mdb and
-- exported files). Each .mdb is an SQLite file opened by the ADODB stand-in. One layout for all files: rows are
-- copied between them by column name.
-- Types: INTEGER, REAL, TEXT COLLATE NOCASE (Jet compares text case-insensitively), BOOLEAN (Jet Yes/No, stored
-- -1/0), DATETIME (ISO text 'yyyy-MM-dd HH:mm:ss'). No AUTOINCREMENT: the code assigns every ID itself (MAX(ID)+1,
-- explicit ID 0 rows, copies that keep IDs), so keys are plain indexes, not constraints.

-- ================================================================================================
-- PROJECT DATA TABLES (written by the program; same layout in working2012.mdb, calrenex.mdb, Blank2012.mdb and exported submittal/measure files) : 98 tables
-- ================================================================================================

-- AirCompressorDayType   key: (ID, LineItem)
CREATE TABLE AirCompressorDayType (
    ID              INTEGER,
    LineItem        INTEGER,
    AirflowIncrease INTEGER,
    AverageFlow     REAL,
    BaselineNotes   TEXT COLLATE NOCASE,
    DaysPerWeek     INTEGER,
    HasWeekdayOps   BOOLEAN,
    HoursPerDay     INTEGER,
    ModeName        TEXT COLLATE NOCASE,
    PeakFlow        REAL,
    Profile0_0      REAL,
    Profile0_1      REAL,
    Profile0_2      REAL,
    Profile0_3      REAL,
    Profile0_4      REAL,
    Profile0_5      REAL,
    Profile0_6      REAL,
    Profile0_7      REAL,
    Profile0_8      REAL,
    Profile0_9      REAL,
    Profile0_10     REAL,
    Profile0_11     REAL,
    Profile0_12     REAL,
    Profile0_13     REAL,
    Profile0_14     REAL,
    Profile0_15     REAL,
    Profile0_16     REAL,
    Profile0_17     REAL,
    Profile0_18     REAL,
    Profile0_19     REAL,
    Profile0_20     REAL,
    Profile0_21     REAL,
    Profile0_22     REAL,
    Profile0_23     REAL,
    Profile1_0      REAL,
    Profile1_1      REAL,
    Profile1_2      REAL,
    Profile1_3      REAL,
    Profile1_4      REAL,
    Profile1_5      REAL,
    Profile1_6      REAL,
    Profile1_7      REAL,
    Profile1_8      REAL,
    Profile1_9      REAL,
    Profile1_10     REAL,
    Profile1_11     REAL,
    Profile1_12     REAL,
    Profile1_13     REAL,
    Profile1_14     REAL,
    Profile1_15     REAL,
    Profile1_16     REAL,
    Profile1_17     REAL,
    Profile1_18     REAL,
    Profile1_19     REAL,
    Profile1_20     REAL,
    Profile1_21     REAL,
    Profile1_22     REAL,
    Profile1_23     REAL,
    Profile2_0      REAL,
    Profile2_1      REAL,
    Profile2_2      REAL,
    Profile2_3      REAL,
    Profile2_4      REAL,
    Profile2_5      REAL,
    Profile2_6      REAL,
    Profile2_7      REAL,
    Profile2_8      REAL,
    Profile2_9      REAL,
    Profile2_10     REAL,
    Profile2_11     REAL,
    Profile2_12     REAL,
    Profile2_13     REAL,
    Profile2_14     REAL,
    Profile2_15     REAL,
    Profile2_16     REAL,
    Profile2_17     REAL,
    Profile2_18     REAL,
    Profile2_19     REAL,
    Profile2_20     REAL,
    Profile2_21     REAL,
    Profile2_22     REAL,
    Profile2_23     REAL,
    ProposedNotes   TEXT COLLATE NOCASE,
    WeeksPerYear    INTEGER
);
CREATE INDEX ix_AirCompressorDayType_key ON AirCompressorDayType (ID, LineItem);

-- AirCompressorDetails   key: (ID, LineItem)
CREATE TABLE AirCompressorDetails (
    ID                    INTEGER,
    LineItem              INTEGER,
    AfterCoolingType      INTEGER,
    CompressorID          TEXT COLLATE NOCASE,
    CompressorType        INTEGER,
    ControlType           INTEGER,
    CutInPressure         REAL,
    CutOutPressure        REAL,
    DriveMotEfficiency    REAL,
    DriveMotEnclosureType INTEGER,
    DriveMotHP            REAL,
    DriveMotManufacturer  TEXT COLLATE NOCASE,
    DriveMotModel         TEXT COLLATE NOCASE,
    DriveMotServiceFactor REAL,
    DriveMotSpeed         REAL,
    FanMotEfficiency      REAL,
    FanMotEnclosureType   INTEGER,
    FanMotHP              REAL,
    FanMotManufacturer    TEXT COLLATE NOCASE,
    FanMotModel           TEXT COLLATE NOCASE,
    FanMotServiceFactor   REAL,
    FanMotSpeed           REAL,
    FullLoadKW            REAL,
    FullLoadPressure      REAL,
    Manufacturer          TEXT COLLATE NOCASE,
    MinSpeedCap           REAL,
    MinSpeedPct           REAL,
    MinSpeedPower         REAL,
    Model                 TEXT COLLATE NOCASE,
    NoLoadPower           REAL,
    OperatingMode         INTEGER,
    RatedBHP              REAL,
    RatedCapacity         REAL,
    SerialNum             TEXT COLLATE NOCASE,
    ShutdownTimer         INTEGER,
    UnloadCapacity        REAL,
    UnloadPower           REAL
);
CREATE INDEX ix_AirCompressorDetails_key ON AirCompressorDetails (ID, LineItem);

-- AirCompressorMeasure   key: (ID)
CREATE TABLE AirCompressorMeasure (
    ID                    INTEGER,
    City                  TEXT COLLATE NOCASE,
    CompAirFlow           REAL,
    CompBHP               REAL,
    CompControl           INTEGER,
    CompManuf             TEXT COLLATE NOCASE,
    CompModel             TEXT COLLATE NOCASE,
    CompPressure          REAL,
    CompStorage           REAL,
    CompType              INTEGER,
    Description           TEXT COLLATE NOCASE,
    FCPressureDown        REAL,
    FCPressureUp          REAL,
    FCVolumeDown          REAL,
    FCVolumeUp            REAL,
    HasFlowController     BOOLEAN,
    HasReplacement        BOOLEAN,
    HasSequencer          BOOLEAN,
    HasStorage            BOOLEAN,
    MotorEncl             INTEGER,
    MotorHP               REAL,
    MotorManuf            TEXT COLLATE NOCASE,
    MotorModel            TEXT COLLATE NOCASE,
    MotorNomEff           REAL,
    MotorRPM              REAL,
    MotorServFactor       REAL,
    NewOpMode0            INTEGER,
    NewOpMode1            INTEGER,
    NewOpMode2            INTEGER,
    NewOpMode3            INTEGER,
    NumCompressors        INTEGER,
    NumDayTypes           INTEGER,
    NumShifts             INTEGER,
    NumUnits              INTEGER,
    OpHoursID             INTEGER, -- read via LookupIntegerField (must be numeric)
    OpPressure            REAL,
    ProfileUnits          INTEGER,
    ReplacementFlags0     INTEGER,
    ReplacementFlags1     INTEGER,
    ReplacementFlags2     INTEGER,
    ReplacementFlags3     INTEGER,
    ReportMessages        TEXT COLLATE NOCASE,
    SequencerFirst        INTEGER,
    SequencerPressureDrop REAL,
    SequencerSecond       INTEGER,
    SequencerThird        INTEGER,
    SequencerType         INTEGER,
    SiteElevation         REAL,
    SiteLeakageFlow       REAL,
    SiteMultiControl      INTEGER,
    SiteOpPressure        REAL,
    SiteReceiverVolume    REAL,
    SiteSupplyPressure    REAL,
    SiteSystemVolume      REAL,
    SiteTemperature       REAL,
    SiteUnregFlow         REAL,
    StorageDown           REAL,
    StorageUp             REAL,
    StorageVolume         REAL
);
CREATE INDEX ix_AirCompressorMeasure_key ON AirCompressorMeasure (ID);

-- BoilerDetail   key: (ID)
CREATE TABLE BoilerDetail (
    ID                    INTEGER,
    AnnualOperatingHours  REAL,
    Application           INTEGER, -- read via LookupIntegerField (must be numeric)
    AverageAnnualLoad     REAL,
    BoilerEfficiencyE     REAL,
    BoilerEfficiencyP     REAL,
    BoilerOutTypeE        INTEGER,
    BoilerOutTypeP        INTEGER,
    BuildingDetail        INTEGER,
    BuildingSize          INTEGER,
    CustomBuilt           BOOLEAN,
    EfficiencyType        INTEGER,
    EnergyTransferred     INTEGER,
    EnergyTransferredType INTEGER,
    EnteringFlueGasTemp   INTEGER,
    EnteringWaterTemp     INTEGER,
    FlueGasFlow           INTEGER,
    InputBhpE             REAL,
    InputBhpP             REAL,
    InputBtuE             REAL,
    InputBtuP             REAL,
    InputTypeE            INTEGER,
    InputTypeP            INTEGER,
    LeavingFlueGasTemp    INTEGER,
    LeavingWaterTemp      INTEGER,
    ManufacturerE         TEXT COLLATE NOCASE,
    ManufacturerP         TEXT COLLATE NOCASE,
    ModelNumE             TEXT COLLATE NOCASE,
    ModelNumP             TEXT COLLATE NOCASE,
    NumOfBoilerE          INTEGER,
    NumOfBoilerP          INTEGER,
    OutputBhpE            REAL,
    OutputBhpP            REAL,
    OutputBtuE            REAL,
    OutputBtuP            REAL,
    OutputTypeE           INTEGER,
    OutputTypeP           INTEGER,
    ReturnWaterTempE      REAL,
    ReturnWaterTempP      REAL,
    SteamPressureE        REAL,
    SteamPressureP        REAL,
    SupplyWaterTempE      REAL,
    SupplyWaterTempP      REAL,
    WaterFlow             INTEGER
);
CREATE INDEX ix_BoilerDetail_key ON BoilerDetail (ID);

-- BoilerMeasure   key: (ID)
CREATE TABLE BoilerMeasure (
    ID             INTEGER,
    Application    INTEGER, -- read via LookupIntegerField (must be numeric)
    BuildingDetail INTEGER,
    ExistingBoiler INTEGER, -- read via LookupIntegerField (must be numeric)
    ProposedBoiler INTEGER -- read via LookupIntegerField (must be numeric)
);
CREATE INDEX ix_BoilerMeasure_key ON BoilerMeasure (ID);

-- BuildingDetail   key: (ID)
CREATE TABLE BuildingDetail (
    ID                INTEGER,
    BldgType          INTEGER,
    City              INTEGER,
    ConditionedArea   REAL,
    NumFloors         INTEGER,
    StartStopTimes    INTEGER, -- read via LookupIntegerField (must be numeric)
    TotalArea         REAL,
    VintageID         INTEGER DEFAULT 0, -- CreateBuildingDetailEntry leaves it unset (Jet held 0); frmBuildingDef1 reads it into an Integer
    WeatherCorrection REAL
);
CREATE INDEX ix_BuildingDetail_key ON BuildingDetail (ID);

-- CalcDetail   key: (ID, LineItem)
CREATE TABLE CalcDetail (
    ID         INTEGER,
    LineItem   INTEGER,
    DemandE    REAL,
    DemandP    REAL,
    EquipCodeE INTEGER,
    EquipCodeP INTEGER,
    QuantityE  INTEGER,
    QuantityP  INTEGER
);
CREATE INDEX ix_CalcDetail_key ON CalcDetail (ID, LineItem);

-- CalcMeasure   key: (ID)
CREATE TABLE CalcMeasure (
    ID            INTEGER,
    BuildingType  INTEGER,
    City          INTEGER,
    MeasureTypeID INTEGER
);
CREATE INDEX ix_CalcMeasure_key ON CalcMeasure (ID);

-- CoolingTowerVSDDetail   key: (ID)
CREATE TABLE CoolingTowerVSDDetail (
    ID                INTEGER,
    CellsPerTower     TEXT COLLATE NOCASE,
    FanEnclosure      INTEGER,
    FanHP             TEXT COLLATE NOCASE,
    FanSpeed          TEXT COLLATE NOCASE,
    FansPerTower      INTEGER,
    Manufacturer      TEXT COLLATE NOCASE,
    ModelNum          TEXT COLLATE NOCASE,
    NumTowers         INTEGER,
    SerialNum         TEXT COLLATE NOCASE,
    TowerControlExist TEXT COLLATE NOCASE,
    TowerControlNew   TEXT COLLATE NOCASE
);
CREATE INDEX ix_CoolingTowerVSDDetail_key ON CoolingTowerVSDDetail (ID);

-- CoolRoofMeasure   key: (ID)
CREATE TABLE CoolRoofMeasure (
    ID                            INTEGER,
    AirCondEfficiency             REAL,
    AirCondEfficiencyUnits        INTEGER,
    BldgSize                      INTEGER,
    City                          INTEGER,
    HeatingSystemEfficiency       REAL,
    HeatingSystemEfficiencySource INTEGER,
    InfraredEmittanceEx           REAL,
    InfraredEmittancePr           REAL,
    RValue                        REAL,
    SolarReflectanceEx            REAL,
    SolarReflectancePr            REAL,
    TotalBldgSize                 INTEGER
);
CREATE INDEX ix_CoolRoofMeasure_key ON CoolRoofMeasure (ID);

-- COSensorMeasure   key: (ID)
CREATE TABLE COSensorMeasure (
    ID                        INTEGER,
    AnnualOpHours             REAL,
    ExhaustFanMotor           INTEGER, -- COSensorData.MotorHP
    ExhaustFanMotorEfficiency REAL,
    Manufacturer              TEXT COLLATE NOCASE,
    ModelNum                  TEXT COLLATE NOCASE,
    NumofSensors              INTEGER
);
CREATE INDEX ix_COSensorMeasure_key ON COSensorMeasure (ID);

-- Customer   key: (ID)
CREATE TABLE Customer (
    ID            INTEGER,
    FTParticipant INTEGER,
    MissingData   TEXT COLLATE NOCASE,
    Name          TEXT COLLATE NOCASE,
    SponsorID     INTEGER
);
CREATE INDEX ix_Customer_key ON Customer (ID);

-- DairyPumpMeasure   key: (ID)
CREATE TABLE DairyPumpMeasure (
    ID                     INTEGER,
    Location               TEXT COLLATE NOCASE,
    Description            TEXT COLLATE NOCASE,
    OpHourPerDayE          INTEGER,
    OpHourPerDayP          INTEGER,
    PrimPumpSizeE          INTEGER,
    PrimPumpSizeP          INTEGER,
    AddPumpSizeE           INTEGER,
    AddPumpNumE            INTEGER,
    PrimASDInstalledP      INTEGER,
    PrimTypeMotorE         INTEGER,
    PrimTypeMotorP         INTEGER,
    AddTypeServiceP        INTEGER,
    VacuumTypeE            INTEGER,
    VacuumTypeP            INTEGER,
    MilkingDemandReduction REAL,
    WashDemandReduction    REAL
);
CREATE INDEX ix_DairyPumpMeasure_key ON DairyPumpMeasure (ID);

-- DataPerMonth   key: (ID, LineItem, DataID)
CREATE TABLE DataPerMonth (
    ID        INTEGER,
    LineItem  INTEGER,
    April     REAL,
    August    REAL,
    DataID    INTEGER,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL
);
CREATE INDEX ix_DataPerMonth_key ON DataPerMonth (ID, LineItem, DataID);

-- DCVMeasure   key: (ID)
CREATE TABLE DCVMeasure (
    ID             INTEGER,
    BuildingArea   REAL,
    BuildingType   INTEGER,
    CityZone       INTEGER, -- DCVData.City
    EconomyCycle   INTEGER, -- DCVData.IsEconomy
    EquipmentEffcy REAL,
    Manufacturer   TEXT COLLATE NOCASE,
    ModelNum       TEXT COLLATE NOCASE
);
CREATE INDEX ix_DCVMeasure_key ON DCVMeasure (ID);

-- DripIrrigationDetail   key: (ID, LineItem)
CREATE TABLE DripIrrigationDetail (
    ID             INTEGER,
    LineItem       INTEGER,
    CropArea       REAL,
    CropName       INTEGER,
    CropType       INTEGER,
    ExInitalAB     INTEGER,
    ExLateSeasonDE INTEGER,
    ExMidSeasonCD  INTEGER,
    ExRapidBC      INTEGER,
    HarvestDate    DATETIME,
    PlantingDate   DATETIME,
    PrInitalAB     INTEGER,
    PrLateSeasonDE INTEGER,
    PrMidSeasonCD  INTEGER,
    PrRapidBC      INTEGER,
    SoilType       INTEGER
);
CREATE INDEX ix_DripIrrigationDetail_key ON DripIrrigationDetail (ID, LineItem);

-- DripIrrigationMeasure   key: (ID)
CREATE TABLE DripIrrigationMeasure (
    ID                INTEGER,
    DistancetoSubMain REAL,
    DripTapeName      TEXT COLLATE NOCASE,
    ETZone            INTEGER,
    Flow              REAL,
    Manufacturer      TEXT COLLATE NOCASE,
    Model             TEXT COLLATE NOCASE,
    OverallPumpEff    REAL,
    PipeDiameter      REAL,
    Pressure          REAL,
    PumpingLift       REAL,
    WellDepth         REAL
);
CREATE INDEX ix_DripIrrigationMeasure_key ON DripIrrigationMeasure (ID);

-- EconoCycleDetail   key: (ID)
CREATE TABLE EconoCycleDetail (
    ID         INTEGER,
    EconoType  INTEGER,
    Efficiency REAL,
    effType    REAL,
    Modulating INTEGER,
    NumUnits   INTEGER,
    RatedCap   REAL,
    SysType    INTEGER
);
CREATE INDEX ix_EconoCycleDetail_key ON EconoCycleDetail (ID);

-- EconoCycleMeasure   key: (ID)
CREATE TABLE EconoCycleMeasure (
    ID               INTEGER,
    BuildingDetail   INTEGER,
    EconoCycleDetail INTEGER
);
CREATE INDEX ix_EconoCycleMeasure_key ON EconoCycleMeasure (ID);

-- EngageBuildingOperations   key: (ID)
CREATE TABLE EngageBuildingOperations (
    ID              INTEGER,
    BuildingShell   TEXT COLLATE NOCASE,
    Season1FriClose TEXT COLLATE NOCASE,
    Season1FriOpen  TEXT COLLATE NOCASE,
    Season1HolClose TEXT COLLATE NOCASE,
    Season1HolOpen  TEXT COLLATE NOCASE,
    Season1MonClose TEXT COLLATE NOCASE,
    Season1MonOpen  TEXT COLLATE NOCASE,
    Season1SatClose TEXT COLLATE NOCASE,
    Season1SatOpen  TEXT COLLATE NOCASE,
    Season1SunClose TEXT COLLATE NOCASE,
    Season1SunOpen  TEXT COLLATE NOCASE,
    Season1ThuClose TEXT COLLATE NOCASE,
    Season1ThuOpen  TEXT COLLATE NOCASE,
    Season1TueClose TEXT COLLATE NOCASE,
    Season1TueOpen  TEXT COLLATE NOCASE,
    Season1WedClose TEXT COLLATE NOCASE,
    Season1WedOpen  TEXT COLLATE NOCASE,
    Season2FriClose TEXT COLLATE NOCASE,
    Season2FriOpen  TEXT COLLATE NOCASE,
    Season2HolClose TEXT COLLATE NOCASE,
    Season2HolOpen  TEXT COLLATE NOCASE,
    Season2MonClose TEXT COLLATE NOCASE,
    Season2MonOpen  TEXT COLLATE NOCASE,
    Season2SatClose TEXT COLLATE NOCASE,
    Season2SatOpen  TEXT COLLATE NOCASE,
    Season2SunClose TEXT COLLATE NOCASE,
    Season2SunOpen  TEXT COLLATE NOCASE,
    Season2ThuClose TEXT COLLATE NOCASE,
    Season2ThuOpen  TEXT COLLATE NOCASE,
    Season2TueClose TEXT COLLATE NOCASE,
    Season2TueOpen  TEXT COLLATE NOCASE,
    Season2WedClose TEXT COLLATE NOCASE,
    Season2WedOpen  TEXT COLLATE NOCASE,
    Season3FriClose TEXT COLLATE NOCASE,
    Season3FriOpen  TEXT COLLATE NOCASE,
    Season3HolClose TEXT COLLATE NOCASE,
    Season3HolOpen  TEXT COLLATE NOCASE,
    Season3MonClose TEXT COLLATE NOCASE,
    Season3MonOpen  TEXT COLLATE NOCASE,
    Season3SatClose TEXT COLLATE NOCASE,
    Season3SatOpen  TEXT COLLATE NOCASE,
    Season3SunClose TEXT COLLATE NOCASE,
    Season3SunOpen  TEXT COLLATE NOCASE,
    Season3ThuClose TEXT COLLATE NOCASE,
    Season3ThuOpen  TEXT COLLATE NOCASE,
    Season3TueClose TEXT COLLATE NOCASE,
    Season3TueOpen  TEXT COLLATE NOCASE,
    Season3WedClose TEXT COLLATE NOCASE,
    Season3WedOpen  TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageBuildingOperations_key ON EngageBuildingOperations (ID);

-- EngageBuildingSeasons   key: (ID)
CREATE TABLE EngageBuildingSeasons (
    ID                   INTEGER,
    FirSeason            TEXT COLLATE NOCASE,
    NumSeasons           INTEGER,
    Seasonality          TEXT COLLATE NOCASE,
    SecSeason            TEXT COLLATE NOCASE,
    SecSeasonDatePeriods TEXT COLLATE NOCASE,
    SecSeasonsStart1     TEXT COLLATE NOCASE,
    SecSeasonsStart2     TEXT COLLATE NOCASE,
    SecSeasonsStart3     TEXT COLLATE NOCASE,
    SecSeasonsStop1      TEXT COLLATE NOCASE,
    SecSeasonsStop2      TEXT COLLATE NOCASE,
    SecSeasonsStop3      TEXT COLLATE NOCASE,
    TerSeason            TEXT COLLATE NOCASE,
    TerSeasonDatePeriods TEXT COLLATE NOCASE,
    TerSeasonsStart1     TEXT COLLATE NOCASE,
    TerSeasonsStart2     TEXT COLLATE NOCASE,
    TerSeasonsStart3     TEXT COLLATE NOCASE,
    TerSeasonsStop1      TEXT COLLATE NOCASE,
    TerSeasonsStop2      TEXT COLLATE NOCASE,
    TerSeasonsStop3      TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageBuildingSeasons_key ON EngageBuildingSeasons (ID);

-- EngageCoolRoof   key: (ID)
CREATE TABLE EngageCoolRoof (
    ID                      INTEGER,
    CoolRoofArea            REAL,
    ExistingRoofAbsorptance TEXT COLLATE NOCASE,
    ExistingRoofColor       TEXT COLLATE NOCASE,
    ExistingRoofEmittance   TEXT COLLATE NOCASE,
    ExistingRoofReflectance TEXT COLLATE NOCASE,
    ProgramRoofAbsorptance  TEXT COLLATE NOCASE,
    ProgramRoofColor        TEXT COLLATE NOCASE,
    ProgramRoofEmittance    TEXT COLLATE NOCASE,
    ProgramRoofReflectance  TEXT COLLATE NOCASE,
    ProposedRoofAbsorptance TEXT COLLATE NOCASE,
    ProposedRoofColor       TEXT COLLATE NOCASE,
    ProposedRoofEmittance   TEXT COLLATE NOCASE,
    ProposedRoofReflectance TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageCoolRoof_key ON EngageCoolRoof (ID);

-- EngageEconoCycleDetail   key: (ID)
CREATE TABLE EngageEconoCycleDetail (
    ID             INTEGER,
    Condition      INTEGER,
    EconomizerType TEXT COLLATE NOCASE,
    HighLimitUnits TEXT COLLATE NOCASE,
    HighLimitValue REAL,
    StandardVAV    TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageEconoCycleDetail_key ON EngageEconoCycleDetail (ID);

-- EngageEconoCycleMeasure   key: (ID)
CREATE TABLE EngageEconoCycleMeasure (
    ID                 INTEGER,
    CoolingEquipServed REAL
);
CREATE INDEX ix_EngageEconoCycleMeasure_key ON EngageEconoCycleMeasure (ID);

-- EngageHVACMeasure   key: (ID)
CREATE TABLE EngageHVACMeasure (
    ID               INTEGER,
    AreaServed       REAL,
    Overhauled       INTEGER,
    YearManufactured INTEGER,
    YearOverhauled   INTEGER
);
CREATE INDEX ix_EngageHVACMeasure_key ON EngageHVACMeasure (ID);

-- EngageHVACProperties   key: (ID)
CREATE TABLE EngageHVACProperties (
    ID              INTEGER,
    ChillerCount    INTEGER,
    ChillerSize     TEXT COLLATE NOCASE,
    ChillerType     TEXT COLLATE NOCASE,
    Compressor      TEXT COLLATE NOCASE,
    CondensorType   TEXT COLLATE NOCASE,
    Condition       INTEGER,
    Efficiency      REAL,
    EfficiencyUnits TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageHVACProperties_key ON EngageHVACProperties (ID);

-- EngageLowSHGCWindowsMeasure   key: (ID)
CREATE TABLE EngageLowSHGCWindowsMeasure (
    ID              INTEGER,
    InputType       TEXT COLLATE NOCASE,
    TotalWindowArea REAL,
    Type1East       REAL,
    Type1North      REAL,
    Type1South      REAL,
    Type1West       REAL,
    Type2East       REAL,
    Type2North      REAL,
    Type2South      REAL,
    Type2West       REAL
);
CREATE INDEX ix_EngageLowSHGCWindowsMeasure_key ON EngageLowSHGCWindowsMeasure (ID);

-- EngageLowSHGCWindowsProperties   key: (ID)
CREATE TABLE EngageLowSHGCWindowsProperties (
    ID                   INTEGER,
    Condition            INTEGER,
    East                 INTEGER,
    North                INTEGER,
    PerformanceDataIndex TEXT COLLATE NOCASE,
    SHGC                 REAL,
    South                INTEGER,
    Type                 INTEGER,
    Ufactor              REAL,
    West                 INTEGER
);
CREATE INDEX ix_EngageLowSHGCWindowsProperties_key ON EngageLowSHGCWindowsProperties (ID);

-- EngageMeasure   key: (ID)
CREATE TABLE EngageMeasure (
    ID          INTEGER,
    ProjectData BLOB
);
CREATE INDEX ix_EngageMeasure_key ON EngageMeasure (ID);

-- EngageSpecifications   key: (ID)
CREATE TABLE EngageSpecifications (
    ID                    INTEGER,
    AllowHVACDownsizing   INTEGER,
    BuildingType          TEXT COLLATE NOCASE,
    HVACSystem            TEXT COLLATE NOCASE,
    Location              TEXT COLLATE NOCASE,
    LocationType          TEXT COLLATE NOCASE,
    PrimaryBuildingSize   REAL,
    PrimaryNumFloors      INTEGER,
    ProjectName           TEXT COLLATE NOCASE,
    SecondaryBuildingSize REAL,
    SecondaryNumFloors    INTEGER,
    Vintage               TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageSpecifications_key ON EngageSpecifications (ID);

-- EngageSplitPackageMeasure   key: (ID)
CREATE TABLE EngageSplitPackageMeasure (
    ID                  INTEGER,
    AreaServed          INTEGER,
    BaseAvgCoolEff      REAL,
    BaseAvgHeatEff      REAL,
    BaseLoopFlow        TEXT COLLATE NOCASE,
    BaseOverallCapacity REAL,
    BasePumpControl     TEXT COLLATE NOCASE,
    BaseSfTon           TEXT COLLATE NOCASE,
    MsrAvgCoolEff       REAL,
    MsrAvgHeatEff       REAL,
    MsrLoopFlow         TEXT COLLATE NOCASE,
    MsrOverallCapacity  REAL,
    MsrPumpControl      TEXT COLLATE NOCASE,
    MsrSfTon            TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageSplitPackageMeasure_key ON EngageSplitPackageMeasure (ID);

-- EngageSplitPackageProperties   key: (ID, Condition, EquipmentID)
CREATE TABLE EngageSplitPackageProperties (
    ID               INTEGER,
    Condition        INTEGER,
    CoolEff          REAL,
    CoolingCapacity  REAL,
    EquipmentID      INTEGER,
    HeatEff          REAL,
    NumberUnits      INTEGER,
    Overhauled       INTEGER,
    StaticPressure   REAL,
    SupplyFlow       REAL,
    UnitType         TEXT COLLATE NOCASE,
    YearManufactured INTEGER,
    YearOverhauled   INTEGER
);
CREATE INDEX ix_EngageSplitPackageProperties_key ON EngageSplitPackageProperties (ID, Condition, EquipmentID);

-- EngageVavRetrofitMeasure   key: (ID)
CREATE TABLE EngageVavRetrofitMeasure (
    ID                 INTEGER,
    BaseCoreZones      REAL,
    BasePerimeterZones REAL,
    BaseSupplyFanType  TEXT COLLATE NOCASE,
    MsrCoreZones       REAL,
    MsrPerimeterZones  REAL,
    MsrSupplyFanType   TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageVavRetrofitMeasure_key ON EngageVavRetrofitMeasure (ID);

-- EngageVavRetrofitProperties   key: (ID)
CREATE TABLE EngageVavRetrofitProperties (
    ID         INTEGER,
    MotorCount INTEGER,
    MotorHP    REAL,
    MotorID    INTEGER
);
CREATE INDEX ix_EngageVavRetrofitProperties_key ON EngageVavRetrofitProperties (ID);

-- EngageVSDTowerFansMeasure   key: (ID)
CREATE TABLE EngageVSDTowerFansMeasure (
    ID                     INTEGER,
    BaseControlCapacity    TEXT COLLATE NOCASE,
    BaseTemperature        REAL,
    BaseTemperatureControl TEXT COLLATE NOCASE,
    MsrControlCapacity     TEXT COLLATE NOCASE,
    MsrTemperature         REAL,
    MsrTemperatureControl  TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageVSDTowerFansMeasure_key ON EngageVSDTowerFansMeasure (ID);

-- EngageVSDTowerFansProperties   key: (ID)
CREATE TABLE EngageVSDTowerFansProperties (
    ID         INTEGER,
    MotorCount INTEGER,
    MotorHP    REAL,
    MotorID    INTEGER
);
CREATE INDEX ix_EngageVSDTowerFansProperties_key ON EngageVSDTowerFansProperties (ID);

-- FanSystemMeasure   key: (ID)
CREATE TABLE FanSystemMeasure (
    ID                  INTEGER,
    AmbientAirTemp      BOOLEAN,
    DataType            INTEGER,
    DesignMaxFlow       REAL,
    Exhaust             BOOLEAN,
    FanSystemType       INTEGER,
    HourInputType       INTEGER,
    InletAirTemp        REAL,
    LocationCity        INTEGER,
    NumFans             INTEGER,
    NumOperatingModes   INTEGER,
    OperDays_0          INTEGER,
    OperDays_1          INTEGER,
    OperDays_2          INTEGER,
    OperDays_3          INTEGER,
    OperDays_4          INTEGER,
    OperDays_5          INTEGER,
    OperDays_6          INTEGER,
    OperDays_7          INTEGER,
    OperDays_8          INTEGER,
    OperDays_9          INTEGER,
    OperDays_10         INTEGER,
    OperDays_11         INTEGER,
    ReplacementType0    INTEGER,
    ReplacementType1    INTEGER,
    ReportMessages      TEXT COLLATE NOCASE,
    SystemName          TEXT COLLATE NOCASE,
    TotalStaticPressure REAL
);
CREATE INDEX ix_FanSystemMeasure_key ON FanSystemMeasure (ID);

-- FanSystemOperatingMode   key: (ID, Index)
CREATE TABLE FanSystemOperatingMode (
    ID               INTEGER,
    "Index"          INTEGER,
    AvgOperatingData REAL,
    BaselineNotes    TEXT COLLATE NOCASE,
    Description      TEXT COLLATE NOCASE,
    HoursPerYear     INTEGER,
    IsOnPeak         BOOLEAN,
    Profile0         INTEGER,
    Profile1         INTEGER,
    Profile2         INTEGER,
    Profile3         INTEGER,
    Profile4         INTEGER,
    Profile5         INTEGER,
    Profile6         INTEGER,
    Profile7         INTEGER,
    Profile8         INTEGER,
    Profile9         INTEGER,
    Profile10        INTEGER,
    Profile11        INTEGER,
    ProposedNotes    TEXT COLLATE NOCASE
);
CREATE INDEX ix_FanSystemOperatingMode_key ON FanSystemOperatingMode (ID, "Index");

-- FanSystemProperties   key: (ID, Index)
CREATE TABLE FanSystemProperties (
    ID                    INTEGER,
    "Index"               INTEGER,
    ControlType           INTEGER,
    DriveMotEfficiency    REAL,
    DriveMotEnclosureType INTEGER,
    DriveMotFLSpeed       REAL,
    DriveMotHP            REAL,
    DriveMotManufacturer  TEXT COLLATE NOCASE,
    DriveMotModel         TEXT COLLATE NOCASE,
    DriveMotServiceFactor REAL,
    DriveMotSpeed         REAL,
    DriveType             INTEGER,
    Efficiency            REAL,
    FanID                 TEXT COLLATE NOCASE,
    FanSpeed              REAL,
    FanType               INTEGER,
    Flow                  REAL,
    Manufacturer          TEXT COLLATE NOCASE,
    Model                 TEXT COLLATE NOCASE,
    SerialNumber          TEXT COLLATE NOCASE,
    TotalStaticPressure   REAL
);
CREATE INDEX ix_FanSystemProperties_key ON FanSystemProperties (ID, "Index");

-- GeneralMeasure   key: (ID)
CREATE TABLE GeneralMeasure (
    ID                  INTEGER,
    BaseHour            REAL,
    BaseHourDescription TEXT COLLATE NOCASE,
    BaseLoad            REAL,
    BaseLoadDescription TEXT COLLATE NOCASE,
    BaseUsage           REAL,
    EndUseID            REAL,
    LoadType            INTEGER,
    LoadUnits           INTEGER,
    ProcessDescription  TEXT COLLATE NOCASE,
    PropHour            REAL,
    PropHourDescription TEXT COLLATE NOCASE,
    PropLoad            REAL,
    PropLoadDescription TEXT COLLATE NOCASE,
    PropUsage           REAL
);
CREATE INDEX ix_GeneralMeasure_key ON GeneralMeasure (ID);

-- HoursPerMonth   key: (ID)
CREATE TABLE HoursPerMonth (
    ID        INTEGER,
    April     REAL,
    August    REAL,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL
);
CREATE INDEX ix_HoursPerMonth_key ON HoursPerMonth (ID);

-- HVACDetail   key: (ID)
CREATE TABLE HVACDetail (
    ID                  INTEGER,
    AirFlow             REAL,
    CoolingTowerFanType INTEGER,
    EconoCycExist       INTEGER,
    EconoCycNew         INTEGER,
    Efficiency          REAL,
    EffType             INTEGER,
    ExemptFromT24Econ   BOOLEAN,
    HasResistanceHeat   BOOLEAN,
    HeatEff             REAL,
    NumUnits            INTEGER,
    RatedCap            REAL,
    StaticPressure      REAL,
    UnitType            INTEGER,
    VSDExist            INTEGER,
    VSDNew              INTEGER
);
CREATE INDEX ix_HVACDetail_key ON HVACDetail (ID);

-- HVACMeasure   key: (ID)
CREATE TABLE HVACMeasure (
    ID                  INTEGER,
    BuildingDetail      INTEGER, -- read via LookupIntegerField (must be numeric)
    HasMeasuredBaseline BOOLEAN,
    HVACDetail          INTEGER, -- read via LookupIntegerField (must be numeric)
    HVACDetailExist     INTEGER -- read via LookupIntegerField (must be numeric)
);
CREATE INDEX ix_HVACMeasure_key ON HVACMeasure (ID);

-- InjectionMolderMeasure   key: (ID)
CREATE TABLE InjectionMolderMeasure (
    ID                 INTEGER,
    Capacity           REAL,
    Manufacturer       TEXT COLLATE NOCASE,
    ModelNum           INTEGER,
    OpHours            REAL,
    ProductionRate     REAL,
    PropCapacity       REAL,
    PropManufacturer   TEXT COLLATE NOCASE,
    PropModelNum       INTEGER,
    PropOpHours        REAL,
    PropProductionRate REAL,
    PropQtyMachine     INTEGER,
    PropSerialNum      INTEGER,
    PropType           INTEGER,
    QtyMachine         INTEGER,
    SerialNum          INTEGER,
    Type               INTEGER
);
CREATE INDEX ix_InjectionMolderMeasure_key ON InjectionMolderMeasure (ID);

-- InstallMeasure   key: (ID)
CREATE TABLE InstallMeasure (
    ID           INTEGER,
    Incentive    REAL,
    PeakVerified INTEGER,
    SavedKW      REAL,
    SavedKWh     REAL,
    SavedTherm   REAL,
    UnitType     INTEGER,
    Verification TEXT COLLATE NOCASE,
    Verified     INTEGER
);
CREATE INDEX ix_InstallMeasure_key ON InstallMeasure (ID);

-- InstallReport   key: (ID)
CREATE TABLE InstallReport (
    ID        INTEGER,
    Bonus     REAL,
    FirstTime REAL,
    Incentive REAL,
    Total     REAL
);
CREATE INDEX ix_InstallReport_key ON InstallReport (ID);

-- LightingControlDetail   key: (ID, LineItem)
CREATE TABLE LightingControlDetail (
    ID              INTEGER,
    LineItem        INTEGER,
    AreaDescription TEXT COLLATE NOCASE,
    BallastTypeID   INTEGER,
    ControlType     INTEGER,
    LampLengthID    INTEGER,
    LampsPerFixID   INTEGER,
    LampTypeID      INTEGER,
    NumFixtures     INTEGER,
    OpHoursE        REAL,
    OpHoursP        REAL,
    SpaceTypeID     INTEGER,
    UsageGroup      TEXT COLLATE NOCASE,
    WattsPerFix     REAL,
    WattsPerLampID  INTEGER
);
CREATE INDEX ix_LightingControlDetail_key ON LightingControlDetail (ID, LineItem);

-- LightingControlDetailCustom   key: (ID, LineItem)
CREATE TABLE LightingControlDetailCustom (
    ID           INTEGER,
    LineItem     INTEGER,
    BallastType  TEXT COLLATE NOCASE,
    LampLength   TEXT COLLATE NOCASE,
    LampsPerFix  INTEGER,
    LampType     TEXT COLLATE NOCASE,
    WattsPerLamp REAL
);
CREATE INDEX ix_LightingControlDetailCustom_key ON LightingControlDetailCustom (ID, LineItem);

-- LightingControlMeasure   key: (ID)
CREATE TABLE LightingControlMeasure (
    ID INTEGER
);
CREATE INDEX ix_LightingControlMeasure_key ON LightingControlMeasure (ID);

-- LightingDetail   key: (ID, LineItem)
CREATE TABLE LightingDetail (
    ID              INTEGER,
    LineItem        INTEGER,
    AreaDescription TEXT COLLATE NOCASE,
    BallastTypeIDE  INTEGER,
    BallastTypeIDP  INTEGER,
    LampLengthIDE   INTEGER,
    LampLengthIDP   INTEGER,
    LampsPerFixIDE  INTEGER,
    LampsPerFixIDP  INTEGER,
    LampTypeIDE     INTEGER,
    LampTypeIDP     INTEGER,
    MaybeItemized   INTEGER,
    MeasureType     INTEGER,
    NumFixturesE    INTEGER,
    NumFixturesP    INTEGER,
    OpHoursE        REAL,
    OpHoursP        REAL,
    UsageGroup      TEXT COLLATE NOCASE,
    WattsPerFixE    REAL,
    WattsPerFixP    REAL,
    WattsPerLampIDE INTEGER,
    WattsPerLampIDP INTEGER
);
CREATE INDEX ix_LightingDetail_key ON LightingDetail (ID, LineItem);

-- LightingDetailCustom   key: (ID, LineItem)
CREATE TABLE LightingDetailCustom (
    ID            INTEGER,
    LineItem      INTEGER,
    BallastTypeE  TEXT COLLATE NOCASE,
    BallastTypeP  TEXT COLLATE NOCASE,
    LampLengthE   TEXT COLLATE NOCASE,
    LampLengthP   TEXT COLLATE NOCASE,
    LampsPerFixE  INTEGER,
    LampsPerFixP  INTEGER,
    LampTypeE     TEXT COLLATE NOCASE,
    LampTypeP     TEXT COLLATE NOCASE,
    WattsPerLampE REAL,
    WattsPerLampP REAL
);
CREATE INDEX ix_LightingDetailCustom_key ON LightingDetailCustom (ID, LineItem);

-- LightingMeasure   key: (ID)
CREATE TABLE LightingMeasure (
    ID INTEGER
);
CREATE INDEX ix_LightingMeasure_key ON LightingMeasure (ID);

-- LowSHGCWindowsMeasure   key: (ID)
CREATE TABLE LowSHGCWindowsMeasure (
    ID               INTEGER,
    BuildingDetail   INTEGER, -- read via LookupIntegerField (must be numeric)
    BuildingTypeExt  INTEGER,
    BuildingTypeID   INTEGER, -- read via LookupIntegerField (must be numeric)
    HVACSystemTypeID INTEGER,
    MeasureSaved     INTEGER,
    TotalWindowArea  REAL,
    Type1East        REAL,
    Type1North       REAL,
    Type1South       REAL,
    Type1West        REAL,
    Type2East        REAL,
    Type2North       REAL,
    Type2South       REAL,
    Type2West        REAL
);
CREATE INDEX ix_LowSHGCWindowsMeasure_key ON LowSHGCWindowsMeasure (ID);

-- LowSHGCWindowsProperties   key: (ID, Condition, Type)
CREATE TABLE LowSHGCWindowsProperties (
    ID                   INTEGER,
    Condition            INTEGER,
    East                 INTEGER,
    North                INTEGER,
    PerformanceDataIndex INTEGER,
    SHGC                 REAL,
    South                INTEGER,
    Type                 INTEGER,
    Ufactor              REAL,
    West                 INTEGER
);
CREATE INDEX ix_LowSHGCWindowsProperties_key ON LowSHGCWindowsProperties (ID, Condition, Type);

-- MarketTransformationMeasure   key: (ID)
CREATE TABLE MarketTransformationMeasure (
    ID                   INTEGER,
    BaseDemand           REAL,
    BaseUsage            REAL,
    EndUseID             INTEGER,
    LoadUnits            TEXT COLLATE NOCASE,
    PropDemand           REAL,
    PropUsage            REAL,
    SavingsDemand        REAL,
    SavingsUsage         REAL,
    TermsAndConditionsId INTEGER
);
CREATE INDEX ix_MarketTransformationMeasure_key ON MarketTransformationMeasure (ID);

-- Measure   key: (ID)
CREATE TABLE Measure (
    ID                   INTEGER,
    ApproachID           INTEGER, -- read via LookupIntegerField (must be numeric)
    BaselineHours        REAL,
    BaselineHoursFL      REAL,
    BaselineKW           REAL,
    BaselineKWh          REAL,
    BaselineTherm        REAL,
    CalcMethodID         INTEGER, -- read via LookupIntegerField (must be numeric)
    Cost                 REAL,
    DEERCity             TEXT COLLATE NOCASE,
    DEEREligible         INTEGER DEFAULT 1,
    DEERIncentive        REAL,
    DEERJustify          TEXT COLLATE NOCASE,
    DEERKWSavings        REAL,
    DEERUserChanged      BOOLEAN,
    Description          TEXT COLLATE NOCASE,
    DRType               INTEGER, -- read via LookupIntegerField (must be numeric)
    EarlyRetirement      INTEGER, -- read via LookupIntegerField (must be numeric)
    EarlyRetirementBonus REAL,
    EarlyRetirementKWh   REAL,
    EarlyRetirementTherm REAL,
    EndUseID             INTEGER, -- read via LookupIntegerField (must be numeric)
    Incentive            REAL,
    IncentiveProgramID   INTEGER,
    InstallType          INTEGER, -- read via LookupIntegerField (must be numeric)
    InteractiveKw        REAL,
    InteractiveKwh       REAL,
    InteractiveTherm     REAL,
    InternalRateofReturn REAL,
    Life                 INTEGER,
    MeasureTypeID        INTEGER, -- read via LookupIntegerField (must be numeric)
    MeterID              INTEGER,
    MissingData          TEXT COLLATE NOCASE,
    Name                 TEXT COLLATE NOCASE,
    NetPresentValue      REAL,
    PaybackPeriod        REAL,
    PrescribedFlags      INTEGER,
    ProgramTypeID        INTEGER, -- read via LookupIntegerField (must be numeric)
    ProposedHours        REAL,
    ProposedHoursFL      REAL,
    ProposedKW           REAL,
    ProposedKWh          REAL,
    ProposedTherm        REAL,
    Questionnaire1       TEXT COLLATE NOCASE,
    Questionnaire2       TEXT COLLATE NOCASE,
    Questionnaire3       TEXT COLLATE NOCASE,
    RemainingLife        INTEGER,
    SalvageValueExisting REAL,
    SalvageValueProposed REAL,
    SavedKW              REAL,
    SavedKWh             REAL, -- read via LookupFloatField (must be numeric)
    SavedTherm           REAL,
    SiteID               INTEGER,
    StandardKW           REAL,
    StandardKWh          REAL,
    StandardTherm        REAL,
    UtilityID            INTEGER, -- read via LookupIntegerField (must be numeric)
    YearBuilt            INTEGER, -- read via LookupIntegerField (must be numeric)
    YearRebuilt          INTEGER
);
CREATE INDEX ix_Measure_key ON Measure (ID);

-- MeasureDemand   key: (ID)
CREATE TABLE MeasureDemand (
    ID            INTEGER,
    Incentive     REAL,
    PeakReduction INTEGER
);
CREATE INDEX ix_MeasureDemand_key ON MeasureDemand (ID);

-- MeasureDemandReduction   key: (ID)
CREATE TABLE MeasureDemandReduction (
    ID              INTEGER,
    DREquipmentCost TEXT COLLATE NOCASE,
    FridayOff       TEXT COLLATE NOCASE,
    FridayOn        TEXT COLLATE NOCASE,
    Incentive       REAL,
    MondayOff       TEXT COLLATE NOCASE,
    MondayOn        TEXT COLLATE NOCASE,
    PeakReduction   TEXT COLLATE NOCASE,
    SaturdayOff     TEXT COLLATE NOCASE,
    SaturdayOn      TEXT COLLATE NOCASE,
    SundayOff       TEXT COLLATE NOCASE,
    SundayOn        TEXT COLLATE NOCASE,
    ThursdayOff     TEXT COLLATE NOCASE,
    ThursdayOn      TEXT COLLATE NOCASE,
    TuesdayOff      TEXT COLLATE NOCASE,
    TuesdayOn       TEXT COLLATE NOCASE,
    WednesdayOff    TEXT COLLATE NOCASE,
    WednesdayOn     TEXT COLLATE NOCASE
);
CREATE INDEX ix_MeasureDemandReduction_key ON MeasureDemandReduction (ID);

-- Meter   key: (ID)
CREATE TABLE Meter (
    ID              INTEGER, -- read via LookupIntegerField (must be numeric)
    IntervalMeter   INTEGER,
    RateSchedule    TEXT COLLATE NOCASE,
    SiteID          INTEGER, -- read via LookupIntegerField (must be numeric)
    UtilityAcctNum  TEXT COLLATE NOCASE,
    UtilityID       INTEGER,
    UtilityMeterNum TEXT COLLATE NOCASE
);
CREATE INDEX ix_Meter_key ON Meter (ID);

-- MotorDetails   key: (ID)
CREATE TABLE MotorDetails (
    ID            INTEGER,
    Amps          REAL,
    BHP           REAL,
    DaysPerWeek   REAL,
    DutyCycle     REAL,
    Efficiency    REAL,
    EffLetterCode TEXT COLLATE NOCASE,
    Enclosure     INTEGER,
    Frame         TEXT COLLATE NOCASE,
    HoursPerDay   REAL,
    HP            REAL, -- read via LookupFloatField (must be numeric)
    KW            REAL,
    Load          REAL,
    Manufacturer  TEXT COLLATE NOCASE,
    ModelNum      TEXT COLLATE NOCASE,
    NEMAClass     INTEGER,
    PowerFactor   REAL,
    Rewound       INTEGER,
    RPM           REAL,
    SerialNum     TEXT COLLATE NOCASE,
    ServiceFactor REAL,
    Volts         REAL,
    WeeksPerYear  REAL
);
CREATE INDEX ix_MotorDetails_key ON MotorDetails (ID);

-- MotorFieldMeasurement   key: (ID)
CREATE TABLE MotorFieldMeasurement (
    ID          INTEGER,
    AmpsA       REAL,
    AmpsB       REAL,
    AmpsC       REAL,
    CurDate     TEXT COLLATE NOCASE,
    CurTime     TEXT COLLATE NOCASE,
    KW          REAL,
    NormalLoad  INTEGER,
    PowerFactor REAL,
    VoltsAB     REAL,
    VoltsBC     REAL,
    VoltsCA     REAL
);
CREATE INDEX ix_MotorFieldMeasurement_key ON MotorFieldMeasurement (ID);

-- MotorMeasure   key: (ID)
CREATE TABLE MotorMeasure (
    ID            INTEGER,
    Designation   TEXT COLLATE NOCASE,
    DetailIDE     INTEGER, -- read via LookupIntegerField (must be numeric)
    DetailIDP     INTEGER, -- read via LookupIntegerField (must be numeric)
    Function      TEXT COLLATE NOCASE,
    LoadTypeE     INTEGER,
    LoadTypeP     INTEGER,
    Location      TEXT COLLATE NOCASE,
    MeasurementID INTEGER, -- read via LookupIntegerField (must be numeric)
    QuantityE     INTEGER,
    Quantityp     INTEGER
);
CREATE INDEX ix_MotorMeasure_key ON MotorMeasure (ID);

-- MVDetail   key: (ID)
CREATE TABLE MVDetail (
    ID              INTEGER,
    EquipApp        INTEGER,
    EquipDetail     TEXT COLLATE NOCASE,
    EquipNotes      TEXT COLLATE NOCASE,
    HourVerifApp    INTEGER,
    HourVerifDetail TEXT COLLATE NOCASE,
    HourVerifNotes  TEXT COLLATE NOCASE,
    LoadVerifApp    INTEGER,
    LoadVerifDetail TEXT COLLATE NOCASE,
    LoadVerifNotes  TEXT COLLATE NOCASE,
    Name            TEXT COLLATE NOCASE,
    NumGroups       INTEGER,
    Phone           TEXT COLLATE NOCASE,
    PopSizes        TEXT COLLATE NOCASE,
    ReportingApp    INTEGER,
    ReportingDetail TEXT COLLATE NOCASE,
    ReportingNotes  TEXT COLLATE NOCASE,
    ScheduleApp     INTEGER,
    ScheduleDetail  TEXT COLLATE NOCASE,
    ScheduleNotes   TEXT COLLATE NOCASE,
    Title           TEXT COLLATE NOCASE
);
CREATE INDEX ix_MVDetail_key ON MVDetail (ID);

-- OperatingPercentages   key: (ID)
CREATE TABLE OperatingPercentages (
    ID    INTEGER,
    "5"   REAL,
    "10"  REAL,
    "15"  REAL,
    "20"  REAL,
    "25"  REAL,
    "30"  REAL,
    "35"  REAL,
    "40"  REAL,
    "45"  REAL,
    "50"  REAL,
    "55"  REAL,
    "60"  REAL,
    "65"  REAL,
    "70"  REAL,
    "75"  REAL,
    "80"  REAL,
    "85"  REAL,
    "90"  REAL,
    "95"  REAL,
    "100" REAL
);
CREATE INDEX ix_OperatingPercentages_key ON OperatingPercentages (ID);

-- PCDMeasure   key: (ID)
CREATE TABLE PCDMeasure (
    ID                 INTEGER,
    IMManufacturer     TEXT COLLATE NOCASE,
    IMModel            TEXT COLLATE NOCASE,
    IMSerial           TEXT COLLATE NOCASE,
    IMUnitCapacity     REAL,
    IMUnits            INTEGER,
    PCDManufacturer    TEXT COLLATE NOCASE,
    PCDModel           TEXT COLLATE NOCASE,
    PCDSerial          TEXT COLLATE NOCASE,
    PumpEstMethod      INTEGER,
    PumpInputPower     REAL,
    PumpInputUnit      INTEGER,
    PumpUnits          INTEGER,
    ThermAnnualOpHours INTEGER,
    ThermEstMethod     INTEGER,
    ThermInputPower    REAL,
    ThermManufacturer  TEXT COLLATE NOCASE,
    ThermModel         TEXT COLLATE NOCASE,
    ThermSerial        TEXT COLLATE NOCASE,
    ThermType          INTEGER,
    ThermUnits         INTEGER
);
CREATE INDEX ix_PCDMeasure_key ON PCDMeasure (ID);

-- PeakLightingControlDetail   key: (ID, LineItem)
CREATE TABLE PeakLightingControlDetail (
    ID             INTEGER,
    LineItem       INTEGER,
    Enabled        INTEGER,
    SavedKWH       REAL,
    SiteID         INTEGER,
    TotalIncentive REAL,
    Type1Count     INTEGER,
    Type2Count     INTEGER,
    Type3Count     INTEGER
);
CREATE INDEX ix_PeakLightingControlDetail_key ON PeakLightingControlDetail (ID, LineItem);

-- PeakLightingDetail   key: (ID, LineItem)
CREATE TABLE PeakLightingDetail (
    ID                        INTEGER,
    LineItem                  INTEGER,
    AreaDescription           TEXT COLLATE NOCASE,
    BallastTypeIDE            INTEGER,
    BallastTypeIDP            INTEGER,
    ControlCost               REAL,
    ControlIncentive          REAL,
    ControlSavedKWh           REAL,
    HasOccupancySensor        INTEGER,
    HasOtherControl           INTEGER,
    LampLengthIDE             INTEGER,
    LampLengthIDP             INTEGER,
    LampsPerFixIDE            INTEGER,
    LampsPerFixIDP            INTEGER,
    LampTypeIDE               INTEGER,
    LampTypeIDP               INTEGER,
    MaybeItemized             INTEGER,
    MeasureType               INTEGER,
    NumFixturesE              INTEGER,
    NumFixturesP              INTEGER,
    OpHoursE                  REAL,
    OpHoursP                  REAL,
    PostDeadlineComprehensive INTEGER,
    PostDeadlineIncentive     REAL,
    PostDeadlineSavedkWh      REAL,
    PreDeadlineIncentive      REAL,
    PreDeadlineSavedkWh       REAL,
    TotalCost                 REAL,
    UsageGroup                TEXT COLLATE NOCASE,
    WattsPerFixE              REAL,
    WattsPerFixP              REAL,
    WattsPerLampIDE           INTEGER,
    WattsPerLampIDP           INTEGER
);
CREATE INDEX ix_PeakLightingDetail_key ON PeakLightingDetail (ID, LineItem);

-- PeakLightingDetailCustom   key: (ID, LineItem)
CREATE TABLE PeakLightingDetailCustom (
    ID            INTEGER,
    LineItem      INTEGER,
    BallastTypeE  TEXT COLLATE NOCASE,
    BallastTypeP  TEXT COLLATE NOCASE,
    LampLengthE   TEXT COLLATE NOCASE,
    LampLengthP   TEXT COLLATE NOCASE,
    LampsPerFixE  INTEGER,
    LampsPerFixP  INTEGER,
    LampTypeE     TEXT COLLATE NOCASE,
    LampTypeP     TEXT COLLATE NOCASE,
    WattsPerLampE REAL,
    WattsPerLampP REAL
);
CREATE INDEX ix_PeakLightingDetailCustom_key ON PeakLightingDetailCustom (ID, LineItem);

-- PeakLightingMeasure   key: (ID)
CREATE TABLE PeakLightingMeasure (
    ID INTEGER
);
CREATE INDEX ix_PeakLightingMeasure_key ON PeakLightingMeasure (ID);

-- PrescribedMeasureDetail   key: (ID, LineItem)
CREATE TABLE PrescribedMeasureDetail (
    ID                  INTEGER,
    LineItem            INTEGER,
    BuildingType        TEXT COLLATE NOCASE,
    Incentive           REAL,
    kWhSavings          REAL,
    MeasureIndex        INTEGER,
    MeasureTypeID       INTEGER,
    Name                TEXT COLLATE NOCASE,
    PeakDemandReduction REAL,
    Quantity            INTEGER,
    ThermsSavings       REAL,
    TotalCost           REAL,
    UnitDesc            TEXT COLLATE NOCASE,
    UnitPrice           REAL,
    UnitsDesc           TEXT COLLATE NOCASE
);
CREATE INDEX ix_PrescribedMeasureDetail_key ON PrescribedMeasureDetail (ID, LineItem);

-- ProcessChillerMeasure   key: (ID)
CREATE TABLE ProcessChillerMeasure (
    ID              INTEGER,
    AnnualUsageE    REAL,
    AnnualUsageP    REAL,
    CompressorTypeE TEXT COLLATE NOCASE,
    CompressorTypeP INTEGER,
    ManufacturerE   TEXT COLLATE NOCASE,
    ManufacturerP   TEXT COLLATE NOCASE,
    ModelNumE       TEXT COLLATE NOCASE,
    ModelNumP       TEXT COLLATE NOCASE,
    PeakKWE         REAL,
    PeakKWP         REAL,
    SerialNumE      TEXT COLLATE NOCASE,
    SerialNumP      TEXT COLLATE NOCASE
);
CREATE INDEX ix_ProcessChillerMeasure_key ON ProcessChillerMeasure (ID);

-- Project   key: (ID)
CREATE TABLE Project (
    ID                     INTEGER, -- read via LookupIntegerField (must be numeric)
    ActualInstallDate      DATETIME,
    AnticipatedInstallDate DATETIME,
    AppIncentive           REAL,
    ApplicationID          TEXT COLLATE NOCASE,
    ApplicationType        INTEGER,
    AppSavedKW             REAL,
    AppSavedKWh            REAL,
    AppSavedTherm          REAL,
    AppSubmitDate          TEXT COLLATE NOCASE,
    CustomerType           INTEGER,
    DiscountRate           REAL,
    GlobalID               TEXT COLLATE NOCASE,
    IncentiveProgramID     INTEGER,
    IncludePaybackCalc     INTEGER, -- read via LookupIntegerField (must be numeric)
    InstallIncentive       REAL,
    InstallSavedKW         REAL,
    InstallSavedKWh        REAL,
    InstallSavedTherm      REAL,
    InstallSubmitDate      TEXT COLLATE NOCASE,
    MissingData            TEXT COLLATE NOCASE,
    Name                   TEXT COLLATE NOCASE,
    PayeeID                INTEGER, -- read via LookupIntegerField (must be numeric)
    PayeeTypeID            INTEGER, -- read via LookupIntegerField (must be numeric)
    ProgramTypeID          INTEGER,
    SepProject             TEXT COLLATE NOCASE,
    SponsorID              INTEGER, -- read via LookupIntegerField (must be numeric)
    Type                   INTEGER,
    UCFinancing            BOOLEAN,
    UtilityID              INTEGER,
    UtilityRate            REAL,
    Year1Incentive         REAL,
    Year1SavedKW           REAL,
    Year1SavedKWh          REAL,
    Year1SavedTherm        REAL,
    Year1SubmitDate        TEXT COLLATE NOCASE
);
CREATE INDEX ix_Project_key ON Project (ID);

-- ProjectCustomer   key: (ProjectID, CustomerID)
CREATE TABLE ProjectCustomer (
    CustomerID INTEGER,
    ProjectID  INTEGER -- read via LookupIntegerField (must be numeric)
);
CREATE INDEX ix_ProjectCustomer_key ON ProjectCustomer (ProjectID, CustomerID);

-- ProjectMeasure   key: (ProjectID, MeasureID)
CREATE TABLE ProjectMeasure (
    MeasureID INTEGER,
    ProjectID INTEGER -- read via LookupIntegerField (must be numeric)
);
CREATE INDEX ix_ProjectMeasure_key ON ProjectMeasure (ProjectID, MeasureID);

-- ProjectSite   key: (ProjectID, SiteID)
CREATE TABLE ProjectSite (
    ProjectID INTEGER, -- read via LookupIntegerField (must be numeric)
    SiteID    INTEGER
);
CREATE INDEX ix_ProjectSite_key ON ProjectSite (ProjectID, SiteID);

-- PumpOffControllerDetail   key: (ID, LineItem)
CREATE TABLE PumpOffControllerDetail (
    ID               INTEGER,
    LineItem         INTEGER,
    AvgDailyProd     REAL,
    Diameter         REAL,
    HoursPerDay      REAL,
    MotorHP          REAL,
    ProdWellID       TEXT COLLATE NOCASE,
    StrokeLength     REAL,
    StrokesPerMinute REAL
);
CREATE INDEX ix_PumpOffControllerDetail_key ON PumpOffControllerDetail (ID, LineItem);

-- PumpOffControllerMeasure   key: (ID)
CREATE TABLE PumpOffControllerMeasure (
    ID            INTEGER,
    MeasureTypeID INTEGER,
    WellsPerField INTEGER
);
CREATE INDEX ix_PumpOffControllerMeasure_key ON PumpOffControllerMeasure (ID);

-- PumpSystemDetails   key: (ID, LineItem)
CREATE TABLE PumpSystemDetails (
    ID                    INTEGER,
    LineItem              INTEGER,
    ControlType           INTEGER,
    DriveMotEfficiency    REAL,
    DriveMotEnclosureType INTEGER,
    DriveMotHP            REAL,
    DriveMotManufacturer  TEXT COLLATE NOCASE,
    DriveMotModel         TEXT COLLATE NOCASE,
    DriveMotServiceFactor REAL,
    DriveMotSpeed         REAL,
    Efficiency            REAL,
    FanMotEfficiency      REAL,
    FanMotEnclosureType   INTEGER,
    FanMotHP              REAL,
    FanMotManufacturer    TEXT COLLATE NOCASE,
    FanMotModel           TEXT COLLATE NOCASE,
    FanMotServiceFactor   REAL,
    FanMotSpeed           REAL,
    Flow                  REAL,
    Manufacturer          TEXT COLLATE NOCASE,
    Model                 TEXT COLLATE NOCASE,
    NumOfStages           INTEGER,
    PumpDischargePressure REAL,
    PumpID                TEXT COLLATE NOCASE,
    PumpType              INTEGER,
    SerialNum             TEXT COLLATE NOCASE,
    TotalDevelopedHead    REAL
);
CREATE INDEX ix_PumpSystemDetails_key ON PumpSystemDetails (ID, LineItem);

-- PumpSystemMeasure   key: (ID)
CREATE TABLE PumpSystemMeasure (
    ID                    INTEGER,
    City                  INTEGER,
    FluidSpecificGravity  REAL,
    FluidTemp             REAL,
    FluidType             TEXT COLLATE NOCASE,
    HasReplacement        BOOLEAN,
    HasVSD                BOOLEAN,
    NumOperModes          INTEGER,
    NumPumps              INTEGER,
    OperatingUnits        INTEGER,
    OperDays_0            INTEGER,
    OperDays_1            INTEGER,
    OperDays_2            INTEGER,
    OperDays_3            INTEGER,
    OperDays_4            INTEGER,
    OperDays_5            INTEGER,
    OperDays_6            INTEGER,
    OperDays_7            INTEGER,
    OperDays_8            INTEGER,
    OperDays_9            INTEGER,
    OperDays_10           INTEGER,
    OperDays_11           INTEGER,
    PumpSystemType        INTEGER,
    ReplacementType0      INTEGER,
    ReplacementType1      INTEGER,
    ReportMessages        TEXT COLLATE NOCASE,
    SiteFlow              REAL,
    SiteName              TEXT COLLATE NOCASE,
    StaticHead            REAL,
    SupplyPressure        REAL,
    TotalDevelopedHead    REAL,
    VSDEfficiencyMinSpeed REAL,
    VSDFullLoadEfficiency REAL,
    VSDMinOperatingSpeed  REAL
);
CREATE INDEX ix_PumpSystemMeasure_key ON PumpSystemMeasure (ID);

-- PumpSystemOperMode   key: (ID, LineItem)
CREATE TABLE PumpSystemOperMode (
    ID             INTEGER,
    LineItem       INTEGER,
    AvgFlowRate    REAL,
    GallonsPerYear REAL,
    HoursPerYear   INTEGER,
    IsOnPeak       BOOLEAN,
    ModeName       TEXT COLLATE NOCASE,
    Profile0       INTEGER,
    Profile1       INTEGER,
    Profile2       INTEGER,
    Profile3       INTEGER,
    Profile4       INTEGER,
    Profile5       INTEGER,
    Profile6       INTEGER,
    Profile7       INTEGER,
    Profile8       INTEGER,
    Profile9       INTEGER,
    Profile10      INTEGER,
    Profile11      INTEGER
);
CREATE INDEX ix_PumpSystemOperMode_key ON PumpSystemOperMode (ID, LineItem);

-- PVSDMeasure   key: (ID)
CREATE TABLE PVSDMeasure (
    ID              INTEGER,
    Designation     TEXT COLLATE NOCASE,
    DetailID        INTEGER, -- read via LookupIntegerField (must be numeric)
    Function        TEXT COLLATE NOCASE,
    Location        TEXT COLLATE NOCASE,
    MeasurementID   INTEGER, -- read via LookupIntegerField (must be numeric)
    OpPercentageIDE INTEGER, -- read via LookupIntegerField (must be numeric)
    OpPercentageIDP INTEGER, -- read via LookupIntegerField (must be numeric)
    Quantity        INTEGER,
    Strategy        INTEGER
);
CREATE INDEX ix_PVSDMeasure_key ON PVSDMeasure (ID);

-- RCDoorDetail   key: (ID, LineItem)
CREATE TABLE RCDoorDetail (
    ID                      INTEGER,
    LineItem                INTEGER,
    BuildingIDE             TEXT COLLATE NOCASE,
    BuildingIDP             TEXT COLLATE NOCASE,
    CondenserTypeE          TEXT COLLATE NOCASE,
    CondenserTypeP          TEXT COLLATE NOCASE,
    DoorDeviceE             TEXT COLLATE NOCASE,
    DoorDeviceP             TEXT COLLATE NOCASE,
    ExteriorRefrigEffE      REAL,
    ExteriorRefrigEffP      REAL,
    ExteriorRefrigEffUnitsE REAL,
    ExteriorRefrigEffUnitsP REAL,
    HasMonthlyOps           BOOLEAN,
    HeadTypeE               TEXT COLLATE NOCASE,
    HeadTypeP               TEXT COLLATE NOCASE,
    HeightE                 REAL,
    HeightP                 REAL,
    InsulationMaterialE     TEXT COLLATE NOCASE,
    InsulationMaterialP     TEXT COLLATE NOCASE,
    InsulationThicknessE    REAL,
    InsulationThicknessP    REAL,
    NumDoors                INTEGER,
    OpenCloseTime1E         REAL,
    OpenCloseTime1P         REAL,
    OpenCloseTime2E         REAL,
    OpenCloseTime2P         REAL,
    OpenDoorDeviceE         TEXT COLLATE NOCASE,
    OpenDoorDeviceP         TEXT COLLATE NOCASE,
    OpensToE                TEXT COLLATE NOCASE,
    OpensToP                TEXT COLLATE NOCASE,
    OpenUFactorE            REAL,
    OpenUFactorP            REAL,
    RefrigerationEffE       REAL,
    RefrigerationEffP       REAL,
    RefrigerationEffUnitsE  REAL,
    RefrigerationEffUnitsP  REAL,
    UFactorE                REAL,
    UFactorP                REAL,
    VisHeaterKWE            REAL,
    VisHeaterKWP            REAL,
    WidthE                  REAL,
    WidthP                  REAL
);
CREATE INDEX ix_RCDoorDetail_key ON RCDoorDetail (ID, LineItem);

-- RCDoorMeasure   key: (ID)
CREATE TABLE RCDoorMeasure (
    ID           INTEGER,
    City         TEXT COLLATE NOCASE,
    NumDoorTypes INTEGER
);
CREATE INDEX ix_RCDoorMeasure_key ON RCDoorMeasure (ID);

-- Site   key: (ID)
CREATE TABLE Site (
    ID                INTEGER, -- read via LookupIntegerField (must be numeric)
    Address1          TEXT COLLATE NOCASE,
    Address2          TEXT COLLATE NOCASE,
    City              TEXT COLLATE NOCASE,
    ContactName       TEXT COLLATE NOCASE,
    ContactPhone      TEXT COLLATE NOCASE,
    CustomerID        INTEGER,
    Description       TEXT COLLATE NOCASE,
    Email             TEXT COLLATE NOCASE,
    FacilityAge       INTEGER,
    FacilityArea      REAL,
    MissingData       TEXT COLLATE NOCASE,
    Name              TEXT COLLATE NOCASE,
    NumFloors         INTEGER,
    OtherPropertyType TEXT COLLATE NOCASE,
    PropertyType      TEXT COLLATE NOCASE,
    State             TEXT COLLATE NOCASE,
    Zip               TEXT COLLATE NOCASE
);
CREATE INDEX ix_Site_key ON Site (ID);

-- SiteEnergyUse   key: (ID)
CREATE TABLE SiteEnergyUse (
    ID       INTEGER,
    Peak     REAL,
    SiteID   INTEGER,
    Supplier TEXT COLLATE NOCASE,
    Therms   REAL,
    Usage    REAL
);
CREATE INDEX ix_SiteEnergyUse_key ON SiteEnergyUse (ID);

-- StartStopTimes   key: (ID)
CREATE TABLE StartStopTimes (
    ID               INTEGER,
    CustomProfile    INTEGER,
    FridayLevel      REAL,
    FridayOff        REAL,
    FridayOn         REAL,
    FridayPeakOff    INTEGER,
    FridayPeakOn     INTEGER,
    MondayLevel      REAL,
    MondayOff        REAL,
    MondayOn         REAL,
    MondayPeakOff    INTEGER,
    MondayPeakOn     INTEGER,
    SaturdayLevel    REAL,
    SaturdayOff      REAL,
    SaturdayOn       REAL,
    SaturdayPeakOff  INTEGER,
    SaturdayPeakOn   INTEGER,
    SundayLevel      REAL,
    SundayOff        REAL,
    SundayOn         REAL,
    SundayPeakOff    INTEGER,
    SundayPeakOn     INTEGER,
    ThursdayLevel    REAL,
    ThursdayOff      REAL,
    ThursdayOn       REAL,
    ThursdayPeakOff  INTEGER,
    ThursdayPeakOn   INTEGER,
    TuesdayLevel     REAL,
    TuesdayOff       REAL,
    TuesdayOn        REAL,
    TuesdayPeakOff   INTEGER,
    TuesdayPeakOn    INTEGER,
    WednesdayLevel   REAL,
    WednesdayOff     REAL,
    WednesdayOn      REAL,
    WednesdayPeakOff INTEGER,
    WednesdayPeakOn  INTEGER
);
CREATE INDEX ix_StartStopTimes_key ON StartStopTimes (ID);

-- SteamTrapMeasure   key: (ID, LineItem)
CREATE TABLE SteamTrapMeasure (
    ID                       INTEGER,
    LineItem                 INTEGER,
    BoilerEfficiency         REAL,
    CondensateRecovered      INTEGER,
    LeakageRate              REAL,
    LineSize                 REAL,
    Location                 TEXT COLLATE NOCASE,
    MakeupWaterEnthalpy      REAL,
    MakeupWaterTemperature   REAL,
    Manufacturer             TEXT COLLATE NOCASE,
    Model                    TEXT COLLATE NOCASE,
    NumOfTraps               INTEGER,
    OrificeSize              REAL,
    SteamEnthalpy            REAL,
    SteamPressure            REAL,
    SteamPropertyEntryMethod INTEGER,
    SteamSysAnnOps           INTEGER,
    SteamTemperature         REAL,
    SteamTrapType            TEXT COLLATE NOCASE,
    SurveyDate               TEXT COLLATE NOCASE,
    SurveySource             TEXT COLLATE NOCASE,
    TotalRetrofitCost        REAL
);
CREATE INDEX ix_SteamTrapMeasure_key ON SteamTrapMeasure (ID, LineItem);

-- TankinsMeasure   key: (ID, LineItem)
CREATE TABLE TankinsMeasure (
    ID                    INTEGER,
    LineItem              INTEGER,
    CityID                INTEGER,
    CondensorTypeIndex    INTEGER,
    CoolingEfficiency     REAL,
    Description           TEXT COLLATE NOCASE,
    ExistingInsulation    TEXT COLLATE NOCASE,
    ExistingRoofThickness REAL,
    ExistingRValue        REAL,
    ExistingWallThickness REAL,
    JacketConductivity    REAL,
    JacketThickness       REAL,
    JacketUFactor         REAL,
    NumberOfTanks         INTEGER,
    PressureHeadTypeIndex INTEGER,
    ProposedInsulation    TEXT COLLATE NOCASE,
    ProposedRoofThickness REAL,
    ProposedRValue        REAL,
    ProposedWallThickness REAL,
    RoofConductivity      REAL,
    RoofThickness         REAL,
    RoofUFactor           REAL,
    SolarExposureIndex    INTEGER,
    TankColorIndex        INTEGER,
    TankJacketHeight      REAL,
    TankLocationIndex     INTEGER,
    TankMaterial          TEXT COLLATE NOCASE,
    TankRoofDiameter      REAL,
    TankWallHeight        REAL,
    WallConductivity      REAL,
    WallThickness         REAL,
    WallUFactor           REAL,
    WarningMessage        TEXT COLLATE NOCASE,
    WindExposureIndex     INTEGER
);
CREATE INDEX ix_TankinsMeasure_key ON TankinsMeasure (ID, LineItem);

-- ThermalOxidizerDetail   key: (ID, LineItem)
CREATE TABLE ThermalOxidizerDetail (
    ID                              INTEGER,
    LineItem                        INTEGER,
    BlowerDrawsFreshAir             INTEGER,
    BlowerRunsAtFull                INTEGER,
    BlowerRunsAtIdle                INTEGER,
    CombustionAirFlow               REAL,
    CombustionBlowerEff             REAL,
    CombustionBlowerHP              REAL,
    CombustionBlowerMotorEff        REAL,
    CombustionBlowerMotorLetterCode TEXT COLLATE NOCASE,
    CombustionChamberTemp           REAL,
    CombustionPressureDrop          REAL,
    IsCatalytic                     INTEGER,
    Manufacturer                    TEXT COLLATE NOCASE,
    ModelNum                        TEXT COLLATE NOCASE,
    OxidationFanEff                 REAL,
    OxidationFanHP                  REAL,
    OxidationFanMotorEff            REAL,
    OxidationFanMotorLetterCode     TEXT COLLATE NOCASE,
    OxidizerPressureDrop            REAL,
    OxidizerType                    INTEGER,
    SerialNum                       TEXT COLLATE NOCASE,
    ThermalEff                      REAL,
    TurndownRatio                   REAL
);
CREATE INDEX ix_ThermalOxidizerDetail_key ON ThermalOxidizerDetail (ID, LineItem);

-- ThermalOxidizerHXDetail   key: (ID, LineItem)
CREATE TABLE ThermalOxidizerHXDetail (
    ID                          INTEGER,
    LineItem                    INTEGER,
    CombustionChamberTemp       REAL,
    Effectiveness               REAL,
    ExistingPressureDrop        REAL,
    ManufacturerE               TEXT COLLATE NOCASE,
    ManufacturerP               TEXT COLLATE NOCASE,
    ModelNumE                   TEXT COLLATE NOCASE,
    ModelNumP                   TEXT COLLATE NOCASE,
    NewPressureDrop             REAL,
    OxidationFanEff             REAL,
    OxidationFanMotorEff        REAL,
    OxidationFanMotorLetterCode TEXT COLLATE NOCASE,
    OxidizerExhaustTemp         REAL,
    SerialNumE                  TEXT COLLATE NOCASE,
    TurndownRatio               REAL
);
CREATE INDEX ix_ThermalOxidizerHXDetail_key ON ThermalOxidizerHXDetail (ID, LineItem);

-- ThermalOxidizerMeasure   key: (ID)
CREATE TABLE ThermalOxidizerMeasure (
    ID                    INTEGER,
    AnnualOpHoursFull     REAL,
    AnnualOpHoursIdle     REAL,
    AverageAmbientTemp    REAL,
    City                  TEXT COLLATE NOCASE,
    DestructionRemovalEff REAL,
    HeatReleasedFromVOC   REAL,
    SiteElevation         REAL,
    TypeID                INTEGER,
    VOCConcentration      REAL,
    VOCHeat               INTEGER,
    VOCLoading            REAL,
    WasteGasFlow          REAL,
    WasteGasTemp          REAL
);
CREATE INDEX ix_ThermalOxidizerMeasure_key ON ThermalOxidizerMeasure (ID);

-- ThirdPartyPayee   key: (ID)
CREATE TABLE ThirdPartyPayee (
    ID           INTEGER,
    Address1     TEXT COLLATE NOCASE,
    Address2     TEXT COLLATE NOCASE,
    City         TEXT COLLATE NOCASE,
    ContactName  TEXT COLLATE NOCASE,
    Email        TEXT COLLATE NOCASE,
    ExemptReason TEXT COLLATE NOCASE,
    Fax          TEXT COLLATE NOCASE,
    MissingData  TEXT COLLATE NOCASE,
    Name         TEXT COLLATE NOCASE,
    Phone        TEXT COLLATE NOCASE,
    State        TEXT COLLATE NOCASE,
    TaxID        TEXT COLLATE NOCASE,
    TaxIDType    TEXT COLLATE NOCASE,
    TaxStatus    TEXT COLLATE NOCASE,
    Title        TEXT COLLATE NOCASE,
    ZIP          TEXT COLLATE NOCASE
);
CREATE INDEX ix_ThirdPartyPayee_key ON ThirdPartyPayee (ID);

-- VSDMeasure   key: (ID)
CREATE TABLE VSDMeasure (
    ID             INTEGER,
    BuildingDetail INTEGER, -- read via LookupIntegerField (must be numeric)
    Manufacturer   TEXT COLLATE NOCASE,
    MeasurementID  INTEGER, -- read via LookupIntegerField (must be numeric)
    ModelNum       INTEGER,
    MotorDetail    INTEGER, -- read via LookupIntegerField (must be numeric)
    NumMotors      INTEGER,
    SerialNum      INTEGER
);
CREATE INDEX ix_VSDMeasure_key ON VSDMeasure (ID);

-- WastewaterDetail   key: (ID)
CREATE TABLE WastewaterDetail (
    ID INTEGER -- only referenced through generic copy helpers
);
CREATE INDEX ix_WastewaterDetail_key ON WastewaterDetail (ID);

-- WastewaterMeasure   key: (ID)
CREATE TABLE WastewaterMeasure (
    ID                INTEGER,
    ACAerationTypeE   INTEGER,
    ACAerationTypeP   INTEGER,
    ACCapacity        REAL,
    ACChecked         BOOLEAN,
    ACDescriptionE    TEXT COLLATE NOCASE,
    ACDescriptionP    TEXT COLLATE NOCASE,
    ACEffluentBODE    REAL,
    ACFanTypeE        INTEGER,
    ACFanTypeP        INTEGER,
    ACFlowrateE       REAL,
    ACInfluentBODE    REAL,
    ACInfluentTKN     REAL,
    ACOxygenLevelE    REAL,
    ACOxygenLevelP    REAL,
    ADAerationTypeE   INTEGER,
    ADAerationTypeP   INTEGER,
    ADCapacity        REAL,
    ADCapacityP       REAL,
    ADChecked         BOOLEAN,
    ADEffluentBODE    REAL,
    ADEffluentBODP    REAL,
    ADFlowrateE       REAL,
    ADFlowrateP       REAL,
    ADInfluentBODE    REAL,
    ADInfluentBODP    REAL,
    ADInfluentTKNE    REAL,
    ADInfluentTKNP    REAL,
    BEAnnualHours     REAL,
    BEBlowerEffcyE    REAL,
    BEBlowerEffcyP    REAL,
    BECapacity        REAL,
    BEChecked         BOOLEAN,
    BEDescription     TEXT COLLATE NOCASE,
    BEFlowrateE       REAL,
    BEFlowrateP       REAL,
    BEInletPressureE  REAL,
    BEInletPressureP  REAL,
    BEMotorEffcyE     REAL,
    BEMotorEffcyP     REAL,
    BEOutletPressureE REAL,
    BEOutletPressureP REAL,
    BETemperatureE    REAL,
    BETemperatureP    REAL,
    PEAnnualHours     REAL,
    PECapacity        REAL,
    PEChecked         BOOLEAN,
    PEDescription     TEXT COLLATE NOCASE,
    PEFlowrateE       REAL,
    PEFlowrateP       REAL,
    PEFluidGravityE   REAL,
    PEFluidGravityP   REAL,
    PEMotorEffcyE     REAL,
    PEMotorEffcyP     REAL,
    PEPumpEffcyE      REAL,
    PEPumpEffcyP      REAL,
    PESystemHeadFTE   REAL,
    PESystemHeadFTP   REAL
);
CREATE INDEX ix_WastewaterMeasure_key ON WastewaterMeasure (ID);

-- WetCleaningMeasure   key: (ID)
CREATE TABLE WetCleaningMeasure (
    ID         INTEGER,
    MonthlyKW  REAL,
    MonthlyKWh REAL
);
CREATE INDEX ix_WetCleaningMeasure_key ON WetCleaningMeasure (ID);

-- Year1Measure   key: (ID)
CREATE TABLE Year1Measure (
    ID           INTEGER,
    ActualKWh    REAL,
    Incentive    REAL,
    SavedKW      REAL,
    SavedKWh     REAL,
    SavedTherm   TEXT COLLATE NOCASE,
    UnitType     INTEGER,
    Verification TEXT COLLATE NOCASE
);
CREATE INDEX ix_Year1Measure_key ON Year1Measure (ID);

-- Year1Report   key: (ID)
CREATE TABLE Year1Report (
    ID       INTEGER,
    TotalDue REAL
);
CREATE INDEX ix_Year1Report_key ON Year1Report (ID);

-- ================================================================================================
-- MIXED TABLES (shipped rows + rows the program writes) : 7 tables
-- ================================================================================================

-- BuildingDef   key: (ID)
--   rows ID<=17 are shipped definitions; ID>17 are user-defined custom buildings (DatabaseFuncs.NewProject.vb:74-84, DatabaseFuncs.CopyTables.vb:355-369)
CREATE TABLE BuildingDef (
    ID       INTEGER,
    BldgType INTEGER,
    Name     TEXT COLLATE NOCASE
);
CREATE INDEX ix_BuildingDef_key ON BuildingDef (ID);

-- DoorDef   key: (ID)
--   same ID scheme as BuildingDef
CREATE TABLE DoorDef (
    ID INTEGER
);
CREATE INDEX ix_DoorDef_key ON DoorDef (ID);

-- HVACDef   key: (ID)
--   same ID scheme as BuildingDef
CREATE TABLE HVACDef (
    ID      INTEGER,
    HeatCap INTEGER,
    HeatEff REAL,
    HVACCap INTEGER,
    HVACEff REAL
);
CREATE INDEX ix_HVACDef_key ON HVACDef (ID);

-- Messages   key: (ID)
--   shipped rows (DatabaseVersion, Year, form captions) + settings rows updated in place by SetStringField (GlobalVars.vb:890-902)
CREATE TABLE Messages (
    ID      INTEGER,
    Code    TEXT COLLATE NOCASE,
    FormID  INTEGER,
    Message TEXT COLLATE NOCASE
);
CREATE INDEX ix_Messages_key ON Messages (ID);

-- Sponsor   key: (ID)
--   ID 0 row created by CreateESCProject; user rows added by CreateNewEmptySponsor
CREATE TABLE Sponsor (
    ID              INTEGER,
    Address1        TEXT COLLATE NOCASE,
    Address2        TEXT COLLATE NOCASE,
    BusinessLicNum  TEXT COLLATE NOCASE,
    City            TEXT COLLATE NOCASE,
    ContactName     TEXT COLLATE NOCASE,
    CorpParentName  TEXT COLLATE NOCASE,
    CorpParentTaxID TEXT COLLATE NOCASE,
    Email           TEXT COLLATE NOCASE,
    ExemptReason    TEXT COLLATE NOCASE,
    Fax             TEXT COLLATE NOCASE,
    MissingData     TEXT COLLATE NOCASE,
    Name            TEXT COLLATE NOCASE,
    Phone           TEXT COLLATE NOCASE,
    State           TEXT COLLATE NOCASE,
    TaxID           TEXT COLLATE NOCASE,
    TaxStatus       TEXT COLLATE NOCASE,
    ZIP             TEXT COLLATE NOCASE
);
CREATE INDEX ix_Sponsor_key ON Sponsor (ID);

-- WallDef   key: (ID)
--   same ID scheme as BuildingDef (ID<=17 shipped, >17 user)
CREATE TABLE WallDef (
    ID INTEGER
);
CREATE INDEX ix_WallDef_key ON WallDef (ID);

-- WindowDef   key: (ID)
--   same ID scheme as BuildingDef
CREATE TABLE WindowDef (
    ID INTEGER
);
CREATE INDEX ix_WindowDef_key ON WindowDef (ID);

-- ================================================================================================
-- REFERENCE / LOOKUP TABLES (only read by the code; rows must be shipped) : 75 tables
-- ================================================================================================

-- AnnOpHours   key: (ID)
CREATE TABLE AnnOpHours (
    ID         INTEGER,
    AnnOpHours REAL
);
CREATE INDEX ix_AnnOpHours_key ON AnnOpHours (ID);

-- BuildingType   key: (ID)
CREATE TABLE BuildingType (
    ID   INTEGER, -- read via LookupIntegerField (must be numeric)
    Name TEXT COLLATE NOCASE
);
CREATE INDEX ix_BuildingType_key ON BuildingType (ID);

-- BuildingTypeCode   key: (ID)
CREATE TABLE BuildingTypeCode (
    ID           INTEGER,
    BuildingType TEXT COLLATE NOCASE
);
CREATE INDEX ix_BuildingTypeCode_key ON BuildingTypeCode (ID);

-- BuildingTypeCS   key: (ID)
CREATE TABLE BuildingTypeCS (
    ID               INTEGER, -- read via LookupIntegerField (must be numeric)
    LetterCode       TEXT COLLATE NOCASE,
    MeasureType      TEXT COLLATE NOCASE,
    Name             TEXT COLLATE NOCASE,
    OriginalBldgType INTEGER
);
CREATE INDEX ix_BuildingTypeCS_key ON BuildingTypeCS (ID);

-- ComprehensiveLightingTest   key: (LampTypeE, LampTypeP)
CREATE TABLE ComprehensiveLightingTest (
    LampTypeE   TEXT COLLATE NOCASE,
    LampTypeIDE INTEGER,
    LampTypeIDP INTEGER,
    LampTypeP   TEXT COLLATE NOCASE
);
CREATE INDEX ix_ComprehensiveLightingTest_key ON ComprehensiveLightingTest (LampTypeE, LampTypeP);

-- CompressorLib   key: (HP, IDCompType, IDControlType)
CREATE TABLE CompressorLib (
    HP               REAL,
    IDCompType       INTEGER,
    IDControlType    INTEGER,
    RatedCapacity    REAL,
    RatedPressure    REAL,
    SpecPackagePower REAL
);
CREATE INDEX ix_CompressorLib_key ON CompressorLib (HP, IDCompType, IDControlType);

-- CompType   key: (ID)
CREATE TABLE CompType (
    ID              INTEGER,
    bCSUsesPressure BOOLEAN,
    Description     TEXT COLLATE NOCASE,
    MaxHP           INTEGER,
    MaxPressure     REAL,
    MinHP           INTEGER,
    MinPressure     REAL,
    sTable          TEXT COLLATE NOCASE
);
CREATE INDEX ix_CompType_key ON CompType (ID);

-- CoolSystemType   key: (ID)
CREATE TABLE CoolSystemType (
    ID                      INTEGER, -- read via LookupIntegerField (must be numeric)
    CoolSystemType          INTEGER,
    DEPFlag                 INTEGER,
    EarlyRetirementCategory INTEGER, -- read via LookupIntegerField (must be numeric)
    EffUnits                INTEGER, -- read via LookupIntegerField (must be numeric)
    EquipmentCode           TEXT COLLATE NOCASE,
    HasCoolingTower         BOOLEAN,
    MeasureIDEconomizer     INTEGER, -- read via LookupIntegerField (must be numeric)
    MeasureIDVSD            INTEGER, -- read via LookupIntegerField (must be numeric)
    Name                    TEXT COLLATE NOCASE,
    SortOrder               INTEGER,
    StandardEff             REAL,
    StandardEff1977         REAL,
    StandardEff1986         REAL,
    StandardEff1988         REAL,
    StandardEff1992         REAL,
    StandardEff1995         REAL,
    StandardEff1999         REAL,
    StandardEff2001         REAL,
    StandardHeatEff         REAL,
    TypeID                  INTEGER
);
CREATE INDEX ix_CoolSystemType_key ON CoolSystemType (ID);

-- CoolType   key: (ID)
CREATE TABLE CoolType (
    ID   INTEGER,
    Name TEXT COLLATE NOCASE
);
CREATE INDEX ix_CoolType_key ON CoolType (ID);

-- CZDemandDates   key: (Zone)
CREATE TABLE CZDemandDates (
    PrimDates2012 TEXT COLLATE NOCASE,
    Zone          INTEGER
);
CREATE INDEX ix_CZDemandDates_key ON CZDemandDates (Zone);

-- DCVDef
CREATE TABLE DCVDef (
    "After kW"         REAL,
    "After kWh"        REAL,
    "Before kW"        REAL,
    "Before kWh"       REAL,
    "Bldg Area"        REAL,
    "Bldg Types"       INTEGER,
    "Economy Cycle"    INTEGER,
    "Equip Efficiency" REAL,
    WeatherZone        INTEGER
);

-- DEERClimateZones   key: (ID)
CREATE TABLE DEERClimateZones (
    ID   INTEGER,
    City TEXT COLLATE NOCASE,
    ZIP  TEXT COLLATE NOCASE,
    Zone TEXT COLLATE NOCASE
);
CREATE INDEX ix_DEERClimateZones_key ON DEERClimateZones (ID);

-- DripCropEfficiency   key: (ID)
CREATE TABLE DripCropEfficiency (
    ID          INTEGER, -- read via LookupIntegerField (must be numeric)
    "Crop Name" TEXT COLLATE NOCASE,
    "Crop Type" INTEGER,
    KcAB        REAL,
    KcCD        REAL,
    KcE         REAL,
    PercSeasonB REAL,
    PercSeasonC REAL,
    PercSeasonD REAL
);
CREATE INDEX ix_DripCropEfficiency_key ON DripCropEfficiency (ID);

-- DripCropType   key: (ID)
CREATE TABLE DripCropType (
    ID          INTEGER,
    "Crop Type" INTEGER,
    Name        TEXT COLLATE NOCASE
);
CREATE INDEX ix_DripCropType_key ON DripCropType (ID);

-- DripEToReferenceRainfallDef
CREATE TABLE DripEToReferenceRainfallDef (
    April     REAL,
    August    REAL,
    December  REAL,
    EToID     INTEGER,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL,
    ZoneID    INTEGER
);

-- DripEToZonesDef
CREATE TABLE DripEToZonesDef (
    Name   TEXT COLLATE NOCASE,
    ZoneID INTEGER
);

-- DripIrrigationMethod   key: (ID)
CREATE TABLE DripIrrigationMethod (
    ID                  INTEGER,
    Ave                 REAL, -- read via LookupFloatField (must be numeric)
    "Irrigation Method" TEXT COLLATE NOCASE
);
CREATE INDEX ix_DripIrrigationMethod_key ON DripIrrigationMethod (ID);

-- DripSoilType   key: (ID)
CREATE TABLE DripSoilType (
    ID       INTEGER,
    SoilType TEXT COLLATE NOCASE
);
CREATE INDEX ix_DripSoilType_key ON DripSoilType (ID);

-- EconoCycleDef   key: (ID)
CREATE TABLE EconoCycleDef (
    ID          INTEGER, -- read via LookupIntegerField (must be numeric)
    Description TEXT COLLATE NOCASE
);
CREATE INDEX ix_EconoCycleDef_key ON EconoCycleDef (ID);

-- EndUseType   key: (ID)
CREATE TABLE EndUseType (
    ID          INTEGER, -- read via LookupIntegerField (must be numeric)
    Description TEXT COLLATE NOCASE
);
CREATE INDEX ix_EndUseType_key ON EndUseType (ID);

-- EngageBldgSizes
CREATE TABLE EngageBldgSizes (
    BuildingID INTEGER,
    MaxArea    REAL, -- read via LookupFloatField (must be numeric)
    MaxFloors  INTEGER, -- read via LookupIntegerField (must be numeric)
    MinArea    REAL, -- read via LookupFloatField (must be numeric)
    MinFloors  INTEGER -- read via LookupIntegerField (must be numeric)
);

-- EngageLookupBuildingType   key: (ID)
CREATE TABLE EngageLookupBuildingType (
    ID           INTEGER,
    BuildingType TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageLookupBuildingType_key ON EngageLookupBuildingType (ID);

-- EngageLookupHVACPrototype   key: (ID)
CREATE TABLE EngageLookupHVACPrototype (
    ID            INTEGER,
    HVACPrototype TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageLookupHVACPrototype_key ON EngageLookupHVACPrototype (ID);

-- EngageLookupMeasureCompatibility   key: (ID)
CREATE TABLE EngageLookupMeasureCompatibility (
    ID              INTEGER,
    BuildingTypeID  INTEGER,
    HVACPrototypeID INTEGER,
    VintageID       INTEGER
);
CREATE INDEX ix_EngageLookupMeasureCompatibility_key ON EngageLookupMeasureCompatibility (ID);

-- EngageLookupVintage   key: (ID)
CREATE TABLE EngageLookupVintage (
    ID      INTEGER,
    Vintage TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageLookupVintage_key ON EngageLookupVintage (ID);

-- EngageLowSHGCWindows   key: (ID)
CREATE TABLE EngageLowSHGCWindows (
    ID          INTEGER,
    BuildingID  INTEGER,
    Description TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageLowSHGCWindows_key ON EngageLowSHGCWindows (ID);

-- EngageMsrBldgVint
CREATE TABLE EngageMsrBldgVint (
    BuildingID INTEGER,
    MeasureID  INTEGER,
    VintageID  INTEGER
);

-- EngageSymbols   key: (ID)
CREATE TABLE EngageSymbols (
    ID          INTEGER, -- read via LookupIntegerField (must be numeric)
    Description TEXT COLLATE NOCASE,
    Type        TEXT COLLATE NOCASE
);
CREATE INDEX ix_EngageSymbols_key ON EngageSymbols (ID);

-- EPACTEfficiency   key: (HP)
CREATE TABLE EPACTEfficiency (
    Efficiency     REAL,
    Efficiency1980 REAL,
    Efficiency1985 REAL,
    Enclosure      INTEGER,
    HP             REAL,
    NEMA           INTEGER,
    RPM            INTEGER
);
CREATE INDEX ix_EPACTEfficiency_key ON EPACTEfficiency (HP);

-- FanSystemFanTypes   key: (ID)
CREATE TABLE FanSystemFanTypes (
    ID         INTEGER,
    Efficiency REAL,
    IsExhaust  BOOLEAN,
    Name       TEXT COLLATE NOCASE,
    System     INTEGER
);
CREATE INDEX ix_FanSystemFanTypes_key ON FanSystemFanTypes (ID);

-- Forms   key: (ID)
CREATE TABLE Forms (
    ID   INTEGER,
    Name TEXT COLLATE NOCASE
);
CREATE INDEX ix_Forms_key ON Forms (ID);

-- HVACDescriptionCS   key: (ID)
CREATE TABLE HVACDescriptionCS (
    ID            INTEGER, -- read via LookupIntegerField (must be numeric)
    Description   TEXT COLLATE NOCASE,
    EquipmentCode TEXT COLLATE NOCASE,
    A             REAL, -- one column per BuildingTypeCS.LetterCode: > 0 lists the row
    B             REAL,
    C             REAL
);
CREATE INDEX ix_HVACDescriptionCS_key ON HVACDescriptionCS (ID);

-- HVACTableCS
CREATE TABLE HVACTableCS (
    AnnualHours   REAL,
    BldgLetter    TEXT COLLATE NOCASE,
    City          INTEGER, -- WeatherZone.ZoneID (h.City=w.ZoneID)
    EquipmentCode TEXT COLLATE NOCASE,
    NewKW         REAL,
    OldKW         REAL
);

-- IncentiveProgram   key: (ID)
CREATE TABLE IncentiveProgram (
    ID                 INTEGER,
    CalculatedCap      REAL, -- read via LookupFloatField (must be numeric)
    CalculatedCapLevel INTEGER,
    Category           TEXT COLLATE NOCASE,
    ItemizedCap        REAL, -- read via LookupFloatField (must be numeric)
    ItemizedCapLevel   INTEGER,
    LightingCap        REAL, -- read via LookupFloatField (must be numeric)
    MotorUpstreamCap   REAL, -- read via LookupFloatField (must be numeric)
    Name               TEXT COLLATE NOCASE,
    ProgramTypeID      INTEGER,
    Type               TEXT COLLATE NOCASE
);
CREATE INDEX ix_IncentiveProgram_key ON IncentiveProgram (ID);

-- IncentiveRates
CREATE TABLE IncentiveRates (
    CalculatedCap      REAL, -- read via LookupFloatField (must be numeric)
    DemandIncentive    REAL,
    EndUseTypeID       INTEGER,
    Incentive          REAL,
    IncentiveAdder     REAL,
    IncentiveProgramID INTEGER,
    ItemizedCap        REAL -- read via LookupFloatField (must be numeric)
);

-- InteractiveEffects   key: (BuildingTypeCodeID, ClimateZone, LampCategoryID, UtilityID)
CREATE TABLE InteractiveEffects (
    BuildingTypeCodeID INTEGER,
    ClimateZone        INTEGER,
    IntActKWhWeight    REAL,
    IntActKwWeight     REAL,
    IntActThermWeight  REAL,
    LampCategoryID     INTEGER,
    UtilityID          INTEGER
);
CREATE INDEX ix_InteractiveEffects_key ON InteractiveEffects (BuildingTypeCodeID, ClimateZone, LampCategoryID, UtilityID);

-- LampType   key: (ID)
CREATE TABLE LampType (
    ID           INTEGER,
    LampCategory INTEGER -- read via LookupIntegerField (must be numeric)
);
CREATE INDEX ix_LampType_key ON LampType (ID);

-- LightingHoursCS   key: (BldgType)
CREATE TABLE LightingHoursCS (
    AnnualHours REAL,
    BldgType    INTEGER
);
CREATE INDEX ix_LightingHoursCS_key ON LightingHoursCS (BldgType);

-- LightingSpaceTypes   key: (ID)
CREATE TABLE LightingSpaceTypes (
    ID          INTEGER,
    Description TEXT COLLATE NOCASE,
    Usage       REAL
);
CREATE INDEX ix_LightingSpaceTypes_key ON LightingSpaceTypes (ID);

-- LightingTable   key: (BallastTypeID, LampsPerFixID, LampTypeID, TubeLengthID, WattsPerLampID)
CREATE TABLE LightingTable (
    AllowBELRAVEL   BOOLEAN,
    AllowPGE        BOOLEAN,
    AllowSDGE       BOOLEAN,
    BallastTypeID   INTEGER,
    EquipmentCode   TEXT COLLATE NOCASE,
    Generation      INTEGER, -- MAX(Generation) read with SafeCInt
    LampsPerFixID   INTEGER,
    LampTypeID      INTEGER,
    TubeLengthID    INTEGER,
    WattsPerFixture REAL, -- LookupWattsPerFix returns Double
    WattsPerLampID  INTEGER
);
CREATE INDEX ix_LightingTable_key ON LightingTable (BallastTypeID, LampsPerFixID, LampTypeID, TubeLengthID, WattsPerLampID);

-- LightingTableCS   key: (ID)
CREATE TABLE LightingTableCS (
    ID            INTEGER, -- read via LookupIntegerField (must be numeric)
    Description   TEXT COLLATE NOCASE,
    EquipmentCode TEXT COLLATE NOCASE,
    kWPerFixture  REAL
);
CREATE INDEX ix_LightingTableCS_key ON LightingTableCS (ID);

-- LightingTableDefs   key: (ID)
CREATE TABLE LightingTableDefs (
    ID          INTEGER,
    Description TEXT COLLATE NOCASE
);
CREATE INDEX ix_LightingTableDefs_key ON LightingTableDefs (ID);

-- MeasureType   key: (ID)
CREATE TABLE MeasureType (
    ID                 INTEGER, -- read via LookupIntegerField (must be numeric)
    AllowCalculated    BOOLEAN,
    AllowIncreasedLoad BOOLEAN,
    AllowItemized      BOOLEAN,
    AllowNewInstall    BOOLEAN,
    EndUseID           INTEGER, -- read via LookupIntegerField (must be numeric)
    Name               TEXT COLLATE NOCASE,
    SortOrder          INTEGER
);
CREATE INDEX ix_MeasureType_key ON MeasureType (ID);

-- MotorCoefficients   key: (CoeffType, Enclosure, HP, RPM)
CREATE TABLE MotorCoefficients (
    CoeffA    REAL,
    CoeffB    REAL,
    CoeffC    REAL,
    CoeffType INTEGER,
    Enclosure INTEGER,
    HP        REAL,
    RPM       INTEGER
);
CREATE INDEX ix_MotorCoefficients_key ON MotorCoefficients (CoeffType, Enclosure, HP, RPM);

-- MVDefaults   key: (ID)
CREATE TABLE MVDefaults (
    ID            INTEGER,
    CalcMethodID  INTEGER,
    DetailID      INTEGER, -- read via LookupIntegerField (must be numeric)
    MeasureTypeID INTEGER,
    SectionID     INTEGER
);
CREATE INDEX ix_MVDefaults_key ON MVDefaults (ID);

-- MVDefDetails   key: (ID)
CREATE TABLE MVDefDetails (
    ID       INTEGER,
    Approach TEXT COLLATE NOCASE,
    Details  TEXT COLLATE NOCASE
);
CREATE INDEX ix_MVDefDetails_key ON MVDefDetails (ID);

-- PeakLightingTable
CREATE TABLE PeakLightingTable (
    BallastTypeID  INTEGER,
    Generation     INTEGER,
    LampsPerFixID  INTEGER,
    LampTypeID     INTEGER,
    TubeLengthID   INTEGER,
    WattsPerLampID INTEGER
);

-- PeakLightingTableDefs   key: (ID)
CREATE TABLE PeakLightingTableDefs (
    ID          INTEGER,
    Description TEXT COLLATE NOCASE
);
CREATE INDEX ix_PeakLightingTableDefs_key ON PeakLightingTableDefs (ID);

-- PrescribedMeasureBuildings   key: (MeasureID)
CREATE TABLE PrescribedMeasureBuildings (
    AllowBELRAVEL       BOOLEAN,
    AllowPGE            BOOLEAN,
    AllowSDGE           BOOLEAN,
    BuildingType        TEXT COLLATE NOCASE,
    kWhSavings          REAL,
    MeasureID           INTEGER,
    PeakDemandReduction REAL,
    ThermsSavings       REAL
);
CREATE INDEX ix_PrescribedMeasureBuildings_key ON PrescribedMeasureBuildings (MeasureID);

-- PrescribedMeasureInformation   key: (ID)
CREATE TABLE PrescribedMeasureInformation (
    ID                  INTEGER,
    IROnly              BOOLEAN,
    AllowBELRAVEL       BOOLEAN,
    AllowPGE            BOOLEAN,
    AllowSDGE           BOOLEAN,
    Incentive           REAL,
    kWhSavings          REAL,
    LightingMeasure     INTEGER, -- read via LookupIntegerField (must be numeric)
    MeasureDescription  TEXT COLLATE NOCASE,
    MeasureID           TEXT COLLATE NOCASE,
    MeasureName         TEXT COLLATE NOCASE,
    MeasureTypeID       INTEGER,
    PeakDemandReduction REAL,
    ThermsSavings       REAL,
    Unit                TEXT COLLATE NOCASE,
    Units               TEXT COLLATE NOCASE
);
CREATE INDEX ix_PrescribedMeasureInformation_key ON PrescribedMeasureInformation (ID);

-- ProgramType   key: (ID)
CREATE TABLE ProgramType (
    ID        INTEGER, -- read via LookupIntegerField (must be numeric)
    FullName  TEXT COLLATE NOCASE,
    UtilityID INTEGER
);
CREATE INDEX ix_ProgramType_key ON ProgramType (ID);

-- PumpSystemEfficiency
CREATE TABLE PumpSystemEfficiency (
    FlowRate  REAL,
    Type0_Avg REAL,
    Type1_Avg REAL,
    Type2_Avg REAL,
    Type3_Avg REAL,
    Type4_Avg REAL,
    Type5_Avg REAL,
    Type6_Avg REAL,
    Type7_Avg REAL,
    Type8_Avg REAL,
    Type0_Max REAL,
    Type1_Max REAL,
    Type2_Max REAL,
    Type3_Max REAL,
    Type4_Max REAL,
    Type5_Max REAL,
    Type6_Max REAL,
    Type7_Max REAL,
    Type8_Max REAL
);

-- PumpSystemVSDPerformance
CREATE TABLE PumpSystemVSDPerformance (
    NormalizedEfficiency REAL,
    SpeedFraction        REAL,
    VSDEfficiency        REAL -- read via LookupFloatField (must be numeric)
);

-- PVSDEfficiency   key: (Strategy)
CREATE TABLE PVSDEfficiency (
    "5"      REAL,
    "10"     REAL,
    "15"     REAL,
    "20"     REAL,
    "25"     REAL,
    "30"     REAL,
    "35"     REAL,
    "40"     REAL,
    "45"     REAL,
    "50"     REAL,
    "55"     REAL,
    "60"     REAL,
    "65"     REAL,
    "70"     REAL,
    "75"     REAL,
    "80"     REAL,
    "85"     REAL,
    "90"     REAL,
    "95"     REAL,
    "100"    REAL,
    Strategy INTEGER
);
CREATE INDEX ix_PVSDEfficiency_key ON PVSDEfficiency (Strategy);

-- RCDDoorTypes   key: (ID)
CREATE TABLE RCDDoorTypes (
    ID                   INTEGER,
    Description          TEXT COLLATE NOCASE,
    EffectivenessStatic  REAL,
    EffectivenessTraffic REAL,
    FlowFactorOver20     REAL,
    FlowFactorUnder20    REAL
);
CREATE INDEX ix_RCDDoorTypes_key ON RCDDoorTypes (ID);

-- RCDHeatGain
CREATE TABLE RCDHeatGain (
    HeatGain         REAL,
    InfiltrationTemp REAL,
    RoomTemp         REAL
);

-- RCDHeatRatio
CREATE TABLE RCDHeatRatio (
    ColdRH    REAL,
    ColdTemp  REAL,
    HeatRatio REAL,
    WarmRH    REAL,
    WarmTemp  REAL
);

-- RCDWeather   key: (ZoneID)
CREATE TABLE RCDWeather (
    AverageRH   REAL,
    AverageTemp REAL,
    Month       INTEGER,
    ZoneID      INTEGER
);
CREATE INDEX ix_RCDWeather_key ON RCDWeather (ZoneID);

-- States
CREATE TABLE States (
    Abbreviation TEXT COLLATE NOCASE
);

-- StepByStep   key: (ID)
CREATE TABLE StepByStep (
    ID          INTEGER,
    Description TEXT COLLATE NOCASE,
    FieldType   INTEGER,
    FormID      INTEGER,
    Name        TEXT COLLATE NOCASE,
    Prompt      TEXT COLLATE NOCASE,
    Required    BOOLEAN
);
CREATE INDEX ix_StepByStep_key ON StepByStep (ID);

-- TankinsDewPointData
CREATE TABLE TankinsDewPointData (
    April     REAL,
    August    REAL,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL,
    ZoneID    INTEGER
);

-- TankinsDiffuseSolarRadiationData
CREATE TABLE TankinsDiffuseSolarRadiationData (
    April     REAL,
    August    REAL,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL,
    ZoneID    INTEGER
);

-- TankinsDirectSolarRadiationData
CREATE TABLE TankinsDirectSolarRadiationData (
    April     REAL,
    August    REAL,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL,
    ZoneID    INTEGER
);

-- TankinsEfficiencyAdj
CREATE TABLE TankinsEfficiencyAdj (
    Adjustment    REAL, -- read via LookupFloatField (must be numeric)
    CondenserType INTEGER,
    HeadType      INTEGER,
    Month         INTEGER,
    ZoneID        INTEGER
);

-- TankinsWeatherData
CREATE TABLE TankinsWeatherData (
    April     REAL,
    August    REAL,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    PeakMonth INTEGER, -- read via LookupIntegerField (must be numeric)
    PeakTemp  REAL, -- read via LookupFloatField (must be numeric)
    September REAL,
    ZoneID    INTEGER
);

-- TankinsWindData
CREATE TABLE TankinsWindData (
    April     REAL,
    August    REAL,
    December  REAL,
    February  REAL,
    January   REAL,
    July      REAL,
    June      REAL,
    March     REAL,
    May       REAL,
    November  REAL,
    October   REAL,
    September REAL,
    ZoneID    INTEGER
);

-- TermsAndConditions   key: (ID)
CREATE TABLE TermsAndConditions (
    ID            INTEGER, -- read via LookupIntegerField (must be numeric)
    Description   TEXT COLLATE NOCASE,
    MeasureTypeID INTEGER
);
CREATE INDEX ix_TermsAndConditions_key ON TermsAndConditions (ID);

-- Utility   key: (ID)
CREATE TABLE Utility (
    ID       INTEGER, -- read via LookupIntegerField (must be numeric)
    Email    TEXT COLLATE NOCASE,
    FullName TEXT COLLATE NOCASE,
    Name     TEXT COLLATE NOCASE,
    URL      TEXT COLLATE NOCASE
);
CREATE INDEX ix_Utility_key ON Utility (ID);

-- VSDDescriptionCS   key: (ID)
CREATE TABLE VSDDescriptionCS (
    ID            INTEGER, -- read via LookupIntegerField (must be numeric)
    Description   TEXT COLLATE NOCASE,
    EquipmentCode TEXT COLLATE NOCASE,
    A             REAL, -- one column per BuildingTypeCS.LetterCode: > 0 lists the row
    B             REAL,
    C             REAL
);
CREATE INDEX ix_VSDDescriptionCS_key ON VSDDescriptionCS (ID);

-- VSDTableCS
CREATE TABLE VSDTableCS (
    AnnualHours   REAL,
    BldgLetter    TEXT COLLATE NOCASE,
    City          INTEGER, -- WeatherZone.ZoneID (h.City=w.ZoneID)
    EquipmentCode TEXT COLLATE NOCASE,
    NewKW         REAL,
    OldKW         REAL
);

-- WastewaterAeratorDef   key: (ID)
CREATE TABLE WastewaterAeratorDef (
    ID           INTEGER,
    AerationType TEXT COLLATE NOCASE,
    OTRf         REAL -- read via LookupFloatField (must be numeric)
);
CREATE INDEX ix_WastewaterAeratorDef_key ON WastewaterAeratorDef (ID);

-- WastewaterEfficiency   key: (ID)
CREATE TABLE WastewaterEfficiency (
    ID                INTEGER,
    AverageEfficiency REAL, -- read via LookupFloatField (must be numeric)
    O2Ref             REAL -- read via LookupFloatField (must be numeric)
);
CREATE INDEX ix_WastewaterEfficiency_key ON WastewaterEfficiency (ID);

-- WasteWaterFanType   key: (ID)
CREATE TABLE WasteWaterFanType (
    ID     INTEGER,
    EffcyA REAL,
    EffcyB REAL,
    EffcyC REAL,
    EffcyK REAL,
    Name   TEXT COLLATE NOCASE
);
CREATE INDEX ix_WasteWaterFanType_key ON WasteWaterFanType (ID);

-- WeatherZone   key: (ID)
CREATE TABLE WeatherZone (
    ID          INTEGER,
    AmbientTemp REAL, -- read via LookupFloatField (must be numeric)
    Elevation   REAL, -- read via LookupFloatField (must be numeric)
    Name        TEXT COLLATE NOCASE,
    PlainCity   TEXT COLLATE NOCASE,
    ZipCode     TEXT COLLATE NOCASE,
    ZoneID      INTEGER -- read via LookupIntegerField (must be numeric)
);
CREATE INDEX ix_WeatherZone_key ON WeatherZone (ID);

-- ZIP
CREATE TABLE ZIP (
    Utility TEXT COLLATE NOCASE,
    ZIPCode TEXT COLLATE NOCASE
);

-- ================================================================================================
-- AIR-COMPRESSOR CALCULATED-SAVINGS TABLES (names come from CompType.sTable; columns <control>_<Base|Prop>[_<psig>],
-- pressure columns in rising order, read as SELECT * ... WHERE MotorSize=... and WHERE ID = 1)
-- ================================================================================================
CREATE TABLE AirCompCSRotary (
    ID        INTEGER,
    MotorSize REAL,
    InValwO_Base_100 REAL,
    InValwO_Base_125 REAL,
    InValwO_Prop_100 REAL,
    InValwO_Prop_125 REAL,
    InValW_Base_100 REAL,
    InValW_Base_125 REAL,
    InValW_Prop_100 REAL,
    InValW_Prop_125 REAL,
    Geo_Base_100 REAL,
    Geo_Base_125 REAL,
    Geo_Prop_100 REAL,
    Geo_Prop_125 REAL,
    LdUn_Base_100 REAL,
    LdUn_Base_125 REAL,
    LdUn_Prop_100 REAL,
    LdUn_Prop_125 REAL
);
CREATE TABLE AirCompCSRecip (
    ID        INTEGER,
    MotorSize REAL,
    InValwO_Base REAL,
    InValwO_Prop REAL,
    InValW_Base REAL,
    InValW_Prop REAL,
    Geo_Base REAL,
    Geo_Prop REAL,
    LdUn_Base REAL,
    LdUn_Prop REAL
);

-- ================================================================================================
-- SAVED ACCESS QUERIES USED AS TABLES : 1 tables
-- ================================================================================================

-- PeakLightingControlQuery: the saved query read as a table (BELRAVELPeakLightingApp.vb, frmInstallReport.vb): one
-- row per enabled site line of a project's peak lighting controls (PeakLightingControlDetail, ID = project ID).
CREATE VIEW PeakLightingControlQuery AS
SELECT d.ID AS ProjID, d.SiteID AS SiteID, s.Name AS SiteName, 'Other Controls' AS MeasureType, 0.0 AS KW,
       d.SavedKWH AS KWh, d.TotalIncentive AS Incentive, 0.0 AS Cost, 0.0 AS Adjustment
FROM PeakLightingControlDetail d INNER JOIN Site s ON s.ID = d.SiteID
WHERE d.Enabled <> 0;
