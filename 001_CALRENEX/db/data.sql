-- Rows of the CALRENEX databases: the rows the program only updates (Messages), the start-menu tables, and for each
-- calculator the lookup rows it reads. IDs that mirror enums in GlobalVars.vb use the enum values. Yes/No is -1/0.
-- Values are plausible engineering figures made for this project (wattages, efficiencies, hours, weather).

INSERT INTO Forms (ID, Name) VALUES
  (1, 'frmStartScreen');
-- IDs 1-4 are re-copied from the blank on a version upgrade (UpdateMessages); settings rows sit above 4.
INSERT INTO Messages (ID, Code, Message, FormID) VALUES
  (1, 'DatabaseVersion', '12.1.0', 0),
  (2, 'Year', '2012', 0),
  (3, 'lblProjtitle', 'Customized Energy Efficiency Incentives', 1),
  (5, 'InstanceId', '', 0),
  (6, 'DefaultUtility', '0', 0),
  (7, 'DefaultProgramType', '0', 0),
  (8, 'DefaultIncentiveProgram', '0', 0),
  (9, 'ScreenPlacement', NULL, 0),
  (10, 'DoNotAskStartupQuestions', 'False', 0),
  (11, 'Restarting', 'False', 0),
  (12, 'LastVersionCheck', NULL, 0),
  (13, 'LastVersionMsg', NULL, 0);
INSERT INTO Utility (ID, Name, FullName, URL, Email) VALUES
  (1, 'PGE', 'Northern Utility (PGE)', 'http://127.0.0.1/pge', 'submittals@pge.example'),
  (2, 'SDGE', 'Southern Utility (SDGE)', 'http://127.0.0.1/sdge', 'submittals@sdge.example'),
  (3, 'BELRAVEL', 'BELRAVEL Partnerships', 'http://127.0.0.1/belravel', 'submittals@belravel.example');
INSERT INTO ProgramType (ID, FullName, UtilityID) VALUES
  (1, 'PGE Customized Offering', 1),
  (2, 'SDGE Customized Offering', 2),
  (3, 'BELRAVEL Customized Offering', 3),
  (4, 'BELRAVEL Institutional Partnerships', 3),
  (5, 'BELRAVEL Community Partnerships', 3);
-- Caps are also looked up by ID = program type (IDs 1-5); CapLevel 0 project, 1 measure; caps are fractions of cost.
INSERT INTO IncentiveProgram (ID, ProgramTypeID, Name, Category, Type, CalculatedCap, ItemizedCap, CalculatedCapLevel, ItemizedCapLevel, LightingCap, MotorUpstreamCap) VALUES
  (1, 1, 'PGE Customized Offering', 'SPC', 'Statewide Customized Offering', 0.5, 0.5, 0, 1, 50.0, 10.0),
  (2, 2, 'SDGE Customized Offering', 'SPC', 'Statewide Customized Offering', 0.5, 0.5, 0, 1, 50.0, 10.0),
  (3, 3, 'BELRAVEL Customized Offering', 'SPC', 'Statewide Customized Offering', 0.5, 0.5, 0, 1, 50.0, 10.0),
  (4, 4, 'Community Colleges', 'Institutional', 'INSTITUTIONAL', 0.5, 0.5, 0, 1, 50.0, 10.0),
  (5, 4, 'Corrections Facilities', 'Institutional', 'INSTITUTIONAL', 0.5, 0.5, 0, 1, 50.0, 10.0),
  (11, 5, 'Beaumont', 'Inland Cities', 'COMMUNITY', 0.5, 0.5, 0, 1, 50.0, 10.0),
  (13, 5, 'Brea', 'Orange Cities', 'COMMUNITY', 0.5, 0.5, 0, 1, 50.0, 10.0);
-- $/kWh (or $/therm for gas), $/kW, cost-cap fractions
INSERT INTO IncentiveRates (IncentiveProgramID, EndUseTypeID, Incentive, IncentiveAdder, DemandIncentive, CalculatedCap, ItemizedCap) VALUES
  (1, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (1, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (1, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (1, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (1, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (1, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (1, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (1, 8, 1.0, 0.0, 0.0, 0.5, 0.5),
  (2, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (2, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (2, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (2, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (2, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (2, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (2, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (2, 8, 1.0, 0.0, 0.0, 0.5, 0.5),
  (3, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (3, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (3, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (3, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (3, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (3, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (3, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (3, 8, 1.0, 0.0, 0.0, 0.5, 0.5),
  (4, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (4, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (4, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (4, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (4, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (4, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (4, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (4, 8, 1.0, 0.0, 0.0, 0.5, 0.5),
  (5, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (5, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (5, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (5, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (5, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (5, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (5, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (5, 8, 1.0, 0.0, 0.0, 0.5, 0.5),
  (11, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (11, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (11, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (11, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (11, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (11, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (11, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (11, 8, 1.0, 0.0, 0.0, 0.5, 0.5),
  (13, 1, 0.05, 0.0, 100.0, 0.5, 0.5),
  (13, 2, 0.09, 0.0, 100.0, 0.5, 0.5),
  (13, 3, 1.0, 0.0, 0.0, 0.5, 0.5),
  (13, 4, 0.08, 0.0, 100.0, 0.5, 0.5),
  (13, 5, 0.06, 0.0, 150.0, 0.5, 0.5),
  (13, 6, 0.09, 0.0, 100.0, 0.5, 0.5),
  (13, 7, 0.08, 0.0, 0.0, 0.5, 0.5),
  (13, 8, 1.0, 0.0, 0.0, 0.5, 0.5);
INSERT INTO EndUseType (ID, Description) VALUES
  (1, 'Lighting'),
  (2, 'HVAC'),
  (3, 'Gas'),
  (4, 'Other'),
  (5, 'Peak Lighting'),
  (6, 'HVAC II'),
  (7, 'Market Transformation Electric'),
  (8, 'Market Transformation Gas');
-- IDs = GlobalVars.MeasureType
INSERT INTO MeasureType (ID, Name, EndUseID, AllowCalculated, AllowIncreasedLoad, AllowNewInstall, AllowItemized, SortOrder) VALUES
  (0, 'General', 4, 0, 0, 0, 0, 0),
  (1, 'Lighting', 1, -1, -1, -1, -1, 1),
  (2, 'HVAC', 2, -1, -1, -1, -1, 2),
  (3, 'Variable Speed Drive', 4, -1, 0, 0, 0, 3),
  (4, 'Boiler', 3, -1, 0, 0, 0, 4),
  (5, 'Process VSD', 4, -1, 0, 0, 0, 5),
  (6, 'Injection Molder', 4, -1, 0, 0, 0, 6),
  (7, 'Motor', 4, -1, 0, 0, 0, 7),
  (8, 'Air Compressor', 4, -1, -1, -1, 0, 8),
  (9, 'Economizer', 2, -1, 0, 0, 0, 9),
  (10, 'Dairy Pump', 4, -1, 0, 0, 0, 10),
  (11, 'Lighting Controls', 1, -1, 0, 0, 0, 11),
  (12, 'Cool Roof', 2, -1, 0, 0, 0, 12),
  (13, 'Food Service', 4, 0, 0, 0, 0, 13),
  (14, 'Refrigeration', 4, 0, 0, 0, 0, 14),
  (15, 'Agriculture', 4, 0, 0, 0, 0, 15),
  (16, 'Chiller VSD', 2, -1, 0, 0, 0, 16),
  (17, 'Demand Controlled Ventilation', 2, -1, 0, 0, 0, 17),
  (18, 'Garage CO Sensors', 2, -1, 0, 0, 0, 18),
  (19, 'Wet Cleaning', 4, -1, 0, 0, 0, 19),
  (20, 'Pulse Cooling', 4, -1, 0, 0, 0, 20),
  (21, 'Drip Irrigation', 4, -1, 0, 0, 0, 21),
  (22, 'Pump-Off Controller', 4, -1, 0, 0, 0, 22),
  (23, 'Wastewater Aeration', 4, -1, 0, 0, 0, 23),
  (24, 'Thermal Oxidizer', 3, -1, 0, 0, 0, 24),
  (25, 'Other HVAC', 2, 0, 0, 0, 0, 25),
  (26, 'Plug Load Sensor', 4, 0, 0, 0, 0, 26),
  (27, 'Process Chiller', 4, -1, 0, 0, 0, 27),
  (28, 'Refrigerated Tank Insulation', 4, -1, 0, 0, 0, 28),
  (29, 'Cooling Tower VSD', 2, -1, 0, 0, 0, 29),
  (30, 'Rapid-Close Doors', 4, -1, 0, 0, 0, 30),
  (31, 'Peak Lighting', 5, -1, 0, 0, 0, 31),
  (32, 'Demand Response', 4, 0, 0, 0, 0, 32),
  (33, 'Other Natural Gas', 3, 0, 0, 0, 0, 33),
  (34, 'Other', 4, 0, 0, 0, 0, 34),
  (35, 'Steam Traps', 3, -1, 0, 0, 0, 35),
  (36, 'Low SHGC Windows', 2, -1, 0, 0, 0, 36),
  (37, 'Pumping System', 4, -1, -1, 0, 0, 37),
  (38, 'Integral Ballast CMH Lamp', 7, 0, 0, 0, 0, 38),
  (39, 'T5 Retrofit Lighting', 7, 0, 0, 0, 0, 39),
  (40, 'ECM Condenser Fan', 7, 0, 0, 0, 0, 40),
  (41, 'High Efficiency Pool Heater', 8, 0, 0, 0, 0, 41),
  (42, 'Commercial Laundry', 8, 0, 0, 0, 0, 42),
  (43, 'Cool Roof (Simulation)', 2, -1, 0, 0, 0, 43),
  (44, 'HVAC (Simulation)', 2, -1, 0, 0, 0, 44),
  (45, 'Split Water-Source Heat Pump (Simulation)', 2, -1, 0, 0, 0, 45),
  (46, 'Economizer (Simulation)', 2, -1, 0, 0, 0, 46),
  (47, 'Low SHGC Windows (Simulation)', 2, -1, 0, 0, 0, 47),
  (48, 'Cooling Tower VSD (Simulation)', 2, -1, 0, 0, 0, 48),
  (49, 'HVAC VSD (Simulation)', 2, -1, 0, 0, 0, 49),
  (50, 'VAV Retrofit (Simulation)', 2, -1, 0, 0, 0, 50),
  (51, 'Split AC (Simulation)', 2, -1, 0, 0, 0, 51),
  (52, 'Split Heat Pump (Simulation)', 2, -1, 0, 0, 0, 52),
  (53, 'Fan System', 4, -1, -1, 0, 0, 53);
INSERT INTO States (Abbreviation) VALUES
  ('AZ'),
  ('CA'),
  ('NV'),
  ('OR');
INSERT INTO BuildingTypeCode (ID, BuildingType) VALUES
  (1, 'Office'),
  (2, 'Retail'),
  (3, 'Warehouse'),
  (4, 'School');
INSERT INTO BuildingType (ID, Name) VALUES
  (1, 'Office'),
  (2, 'Retail'),
  (3, 'Warehouse'),
  (4, 'School'),
  (5, 'Custom');
INSERT INTO BuildingDef (ID, Name, BldgType) VALUES
  (1, 'Office', 1),
  (2, 'Retail', 2),
  (3, 'Warehouse', 3),
  (4, 'School', 4);
INSERT INTO WallDef (ID) VALUES
  (1),
  (2),
  (3),
  (4);
INSERT INTO WindowDef (ID) VALUES
  (1),
  (2),
  (3),
  (4);
INSERT INTO DoorDef (ID) VALUES
  (1),
  (2),
  (3),
  (4);
INSERT INTO HVACDef (ID, HVACCap, HVACEff, HeatCap, HeatEff) VALUES
  (1, 60, 10.5, 80, 0.8),
  (2, 120, 10.0, 150, 0.8),
  (3, 36, 9.5, 100, 0.78),
  (4, 240, 10.2, 300, 0.82);
INSERT INTO CoolType (ID, Name) VALUES
  (1, 'Air Cooled'),
  (2, 'Water Cooled'),
  (3, 'Evaporatively Cooled');
-- ID = city list index + 1; ZoneID = climate zone
INSERT INTO WeatherZone (ID, Name, PlainCity, ZipCode, ZoneID, Elevation, AmbientTemp) VALUES
  (1, 'Oakland', 'Oakland', '94612', 3, 40.0, 58.0),
  (2, 'Fresno', 'Fresno', '93721', 13, 330.0, 63.0),
  (3, 'San Diego', 'San Diego', '92101', 7, 20.0, 64.0),
  (4, 'Riverside', 'Riverside', '92501', 10, 850.0, 65.0);
INSERT INTO DEERClimateZones (ID, City, ZIP, Zone) VALUES
  (1, 'Oakland', '94612', '3'),
  (2, 'Fresno', '93721', '13'),
  (3, 'San Diego', '92101', '7'),
  (4, 'Riverside', '92501', '10'),
  (5, 'Arcata', '95521', '1'),
  (6, 'Santa Rosa', '95404', '2'),
  (7, 'San Jose', '95113', '4'),
  (8, 'Santa Maria', '93454', '5'),
  (9, 'Torrance', '90503', '6'),
  (10, 'Fullerton', '92832', '8'),
  (11, 'Burbank', '91502', '9'),
  (12, 'Red Bluff', '96080', '11'),
  (13, 'Sacramento', '95814', '12'),
  (14, 'Palmdale', '93550', '14'),
  (15, 'Palm Springs', '92262', '15'),
  (16, 'Blue Canyon', '95715', '16');
INSERT INTO ZIP (ZIPCode, Utility) VALUES
  ('94612', 'PGE'),
  ('93721', 'PGE'),
  ('92101', 'SDGE'),
  ('92501', 'BELRAVEL');
INSERT INTO CZDemandDates (Zone, PrimDates2012) VALUES
  (3, '2012-08-14'),
  (13, '2012-08-14'),
  (7, '2012-08-14'),
  (10, '2012-08-14'),
  (1, '2012-08-14'),
  (2, '2012-08-14'),
  (4, '2012-08-14'),
  (5, '2012-08-14'),
  (6, '2012-08-14'),
  (8, '2012-08-14'),
  (9, '2012-08-14'),
  (11, '2012-08-14'),
  (12, '2012-08-14'),
  (14, '2012-08-14'),
  (15, '2012-08-14'),
  (16, '2012-08-14');
-- one ID space: lamp types 1-9, lengths 10-19, ballasts 20-29, lamps per fixture 30-39, watts per lamp 40-49
INSERT INTO LightingTableDefs (ID, Description) VALUES
  (1, 'T12 Fluorescent'),
  (2, 'T8 Fluorescent'),
  (3, 'Compact Fluorescent'),
  (10, '4 ft'),
  (11, 'Screw-in'),
  (20, 'Magnetic'),
  (21, 'Electronic'),
  (30, '1'),
  (31, '2'),
  (32, '4'),
  (40, '40'),
  (41, '32'),
  (42, '28'),
  (43, '26'),
  (44, '13');
INSERT INTO LightingTable (LampTypeID, TubeLengthID, BallastTypeID, LampsPerFixID, WattsPerLampID, WattsPerFixture, Generation, EquipmentCode, AllowPGE, AllowSDGE, AllowBELRAVEL) VALUES
  (1, 10, 20, 31, 40, 86.0, 1, 'F42S', -1, -1, -1),
  (1, 10, 20, 32, 40, 172.0, 1, 'F44S', -1, -1, -1),
  (2, 10, 21, 31, 41, 59.0, 2, 'F42ILL', -1, -1, -1),
  (2, 10, 21, 32, 41, 112.0, 2, 'F44ILL', -1, -1, -1),
  (2, 10, 21, 31, 42, 48.0, 3, 'F42ILL28', -1, -1, -1),
  (3, 11, 21, 30, 43, 27.0, 2, 'CF26', -1, -1, -1),
  (3, 11, 21, 30, 44, 15.0, 2, 'CF13', -1, -1, -1);
-- LampCategory: 1 linear fluorescent, 2 compact fluorescent
INSERT INTO LampType (ID, LampCategory) VALUES
  (1, 1),
  (2, 1),
  (3, 2);
INSERT INTO ComprehensiveLightingTest (LampTypeIDE, LampTypeE, LampTypeIDP, LampTypeP) VALUES
  (1, 'T12 Fluorescent', 2, 'T8 Fluorescent');
-- kW/kWh/therm per kWh of lighting savings
INSERT INTO InteractiveEffects (UtilityID, LampCategoryID, BuildingTypeCodeID, ClimateZone, IntActKwWeight, IntActKWhWeight, IntActThermWeight) VALUES
  (1, 1, 1, 3, 0.125, 0.061, -0.011),
  (1, 1, 1, 7, 0.12, 0.059, -0.011),
  (1, 1, 1, 10, 0.11, 0.055, -0.011),
  (1, 1, 1, 13, 0.125, 0.061, -0.011),
  (1, 1, 2, 3, 0.135, 0.066, -0.012),
  (1, 1, 2, 7, 0.13, 0.064, -0.012),
  (1, 1, 2, 10, 0.12, 0.06, -0.012),
  (1, 1, 2, 13, 0.135, 0.066, -0.012),
  (1, 2, 1, 3, 0.125, 0.061, -0.011),
  (1, 2, 1, 7, 0.12, 0.059, -0.011),
  (1, 2, 1, 10, 0.11, 0.055, -0.011),
  (1, 2, 1, 13, 0.125, 0.061, -0.011),
  (1, 2, 2, 3, 0.135, 0.066, -0.012),
  (1, 2, 2, 7, 0.13, 0.064, -0.012),
  (1, 2, 2, 10, 0.12, 0.06, -0.012),
  (1, 2, 2, 13, 0.135, 0.066, -0.012),
  (2, 1, 1, 3, 0.125, 0.061, -0.011),
  (2, 1, 1, 7, 0.12, 0.059, -0.011),
  (2, 1, 1, 10, 0.11, 0.055, -0.011),
  (2, 1, 1, 13, 0.125, 0.061, -0.011),
  (2, 1, 2, 3, 0.135, 0.066, -0.012),
  (2, 1, 2, 7, 0.13, 0.064, -0.012),
  (2, 1, 2, 10, 0.12, 0.06, -0.012),
  (2, 1, 2, 13, 0.135, 0.066, -0.012),
  (2, 2, 1, 3, 0.125, 0.061, -0.011),
  (2, 2, 1, 7, 0.12, 0.059, -0.011),
  (2, 2, 1, 10, 0.11, 0.055, -0.011),
  (2, 2, 1, 13, 0.125, 0.061, -0.011),
  (2, 2, 2, 3, 0.135, 0.066, -0.012),
  (2, 2, 2, 7, 0.13, 0.064, -0.012),
  (2, 2, 2, 10, 0.12, 0.06, -0.012),
  (2, 2, 2, 13, 0.135, 0.066, -0.012),
  (3, 1, 1, 3, 0.125, 0.061, -0.011),
  (3, 1, 1, 7, 0.12, 0.059, -0.011),
  (3, 1, 1, 10, 0.11, 0.055, -0.011),
  (3, 1, 1, 13, 0.125, 0.061, -0.011),
  (3, 1, 2, 3, 0.135, 0.066, -0.012),
  (3, 1, 2, 7, 0.13, 0.064, -0.012),
  (3, 1, 2, 10, 0.12, 0.06, -0.012),
  (3, 1, 2, 13, 0.135, 0.066, -0.012),
  (3, 2, 1, 3, 0.125, 0.061, -0.011),
  (3, 2, 1, 7, 0.12, 0.059, -0.011),
  (3, 2, 1, 10, 0.11, 0.055, -0.011),
  (3, 2, 1, 13, 0.125, 0.061, -0.011),
  (3, 2, 2, 3, 0.135, 0.066, -0.012),
  (3, 2, 2, 7, 0.13, 0.064, -0.012),
  (3, 2, 2, 10, 0.12, 0.06, -0.012),
  (3, 2, 2, 13, 0.135, 0.066, -0.012);
-- Usage = hours multiplier with controls
INSERT INTO LightingSpaceTypes (ID, Description, Usage) VALUES
  (1, 'Private Office', 0.7),
  (2, 'Open Office', 0.85),
  (3, 'Restroom', 0.55),
  (4, 'Warehouse Aisle', 0.65);
-- tube length, lamps per fixture and watts per lamp descriptions are numbers (read with SafeCInt/SafeCDbl)
INSERT INTO PeakLightingTableDefs (ID, Description) VALUES
  (1, 'T12 Fluorescent'),
  (2, 'T8 Fluorescent'),
  (10, '48'),
  (20, 'Magnetic'),
  (21, 'Electronic'),
  (31, '2'),
  (32, '4'),
  (40, '40'),
  (41, '32');
INSERT INTO PeakLightingTable (LampTypeID, TubeLengthID, BallastTypeID, LampsPerFixID, WattsPerLampID, Generation) VALUES
  (1, 10, 20, 31, 40, 1),
  (1, 10, 20, 32, 40, 1),
  (2, 10, 21, 31, 41, 2),
  (2, 10, 21, 32, 41, 2);
INSERT INTO BuildingTypeCS (ID, Name, LetterCode, MeasureType, OriginalBldgType) VALUES
  (1, 'Office', 'A', 'Lighting, HVAC, VSD', 1),
  (2, 'Retail', 'B', 'Lighting, HVAC, VSD', 2),
  (3, 'Warehouse', 'C', 'Lighting, HVAC, VSD', 3);
INSERT INTO LightingHoursCS (BldgType, AnnualHours) VALUES
  (1, 3400.0),
  (2, 4300.0),
  (3, 3900.0);
INSERT INTO LightingTableCS (ID, Description, EquipmentCode, kWPerFixture) VALUES
  (1, 'T12 2-lamp 40 W magnetic', 'F42S', 0.086),
  (2, 'T12 4-lamp 40 W magnetic', 'F44S', 0.172),
  (3, 'T8 2-lamp 32 W electronic', 'F42ILL', 0.059),
  (4, 'T8 4-lamp 32 W electronic', 'F44ILL', 0.112),
  (5, 'T8 2-lamp 28 W electronic', 'F42ILL28', 0.048);
INSERT INTO HVACDescriptionCS (ID, Description, EquipmentCode, A, B, C) VALUES
  (1, 'Packaged AC 5 ton, 13 SEER', 'PKG5', 1, 1, 1),
  (2, 'Packaged AC 10 ton, 11.5 EER', 'PKG10', 1, 1, 0);
INSERT INTO VSDDescriptionCS (ID, Description, EquipmentCode, A, B, C) VALUES
  (1, 'VSD on 10 HP supply fan', 'VSDF10', 1, 1, 1),
  (2, 'VSD on 15 HP chilled-water pump', 'VSDP15', 1, 0, 0);
-- City = climate zone (WeatherZone.ZoneID)
INSERT INTO HVACTableCS (BldgLetter, EquipmentCode, City, AnnualHours, OldKW, NewKW) VALUES
  ('A', 'PKG5', 3, 756, 5.6, 4.7),
  ('A', 'PKG10', 3, 840, 11.2, 9.8),
  ('A', 'PKG5', 13, 1116, 5.6, 4.7),
  ('A', 'PKG10', 13, 1240, 11.2, 9.8),
  ('A', 'PKG5', 7, 900, 5.6, 4.7),
  ('A', 'PKG10', 7, 1000, 11.2, 9.8),
  ('A', 'PKG5', 10, 1008, 5.6, 4.7),
  ('A', 'PKG10', 10, 1120, 11.2, 9.8),
  ('B', 'PKG5', 3, 882, 5.6, 4.7),
  ('B', 'PKG10', 3, 966, 11.2, 9.8),
  ('B', 'PKG5', 13, 1302, 5.6, 4.7),
  ('B', 'PKG10', 13, 1426, 11.2, 9.8),
  ('B', 'PKG5', 7, 1050, 5.6, 4.7),
  ('B', 'PKG10', 7, 1150, 11.2, 9.8),
  ('B', 'PKG5', 10, 1176, 5.6, 4.7),
  ('B', 'PKG10', 10, 1288, 11.2, 9.8),
  ('C', 'PKG5', 3, 1008, 5.6, 4.7),
  ('C', 'PKG10', 3, 1092, 11.2, 9.8),
  ('C', 'PKG5', 13, 1488, 5.6, 4.7),
  ('C', 'PKG10', 13, 1612, 11.2, 9.8),
  ('C', 'PKG5', 7, 1200, 5.6, 4.7),
  ('C', 'PKG10', 7, 1300, 11.2, 9.8),
  ('C', 'PKG5', 10, 1344, 5.6, 4.7),
  ('C', 'PKG10', 10, 1456, 11.2, 9.8);
INSERT INTO VSDTableCS (BldgLetter, EquipmentCode, City, AnnualHours, OldKW, NewKW) VALUES
  ('A', 'VSDF10', 3, 3060, 8.3, 5.1),
  ('A', 'VSDP15', 3, 2860, 12.1, 7.6),
  ('A', 'VSDF10', 13, 3260, 8.3, 5.1),
  ('A', 'VSDP15', 13, 3060, 12.1, 7.6),
  ('A', 'VSDF10', 7, 3140, 8.3, 5.1),
  ('A', 'VSDP15', 7, 2940, 12.1, 7.6),
  ('A', 'VSDF10', 10, 3200, 8.3, 5.1),
  ('A', 'VSDP15', 10, 3000, 12.1, 7.6),
  ('B', 'VSDF10', 3, 3360, 8.3, 5.1),
  ('B', 'VSDP15', 3, 3160, 12.1, 7.6),
  ('B', 'VSDF10', 13, 3560, 8.3, 5.1),
  ('B', 'VSDP15', 13, 3360, 12.1, 7.6),
  ('B', 'VSDF10', 7, 3440, 8.3, 5.1),
  ('B', 'VSDP15', 7, 3240, 12.1, 7.6),
  ('B', 'VSDF10', 10, 3500, 8.3, 5.1),
  ('B', 'VSDP15', 10, 3300, 12.1, 7.6),
  ('C', 'VSDF10', 3, 3660, 8.3, 5.1),
  ('C', 'VSDP15', 3, 3460, 12.1, 7.6),
  ('C', 'VSDF10', 13, 3860, 8.3, 5.1),
  ('C', 'VSDP15', 13, 3660, 12.1, 7.6),
  ('C', 'VSDF10', 7, 3740, 8.3, 5.1),
  ('C', 'VSDP15', 7, 3540, 12.1, 7.6),
  ('C', 'VSDF10', 10, 3800, 8.3, 5.1),
  ('C', 'VSDP15', 10, 3600, 12.1, 7.6);
-- EffUnits = GlobalVars.EfficiencyUnits (the StandardEff* columns are COP: EngageEngine converts from COP); EarlyRetirementCategory = CoolSystemERCategory; MeasureID* >= 0 offers the system for that measure
INSERT INTO CoolSystemType (ID, Name, TypeID, CoolSystemType, EarlyRetirementCategory, EffUnits, EquipmentCode, HasCoolingTower, MeasureIDEconomizer, MeasureIDVSD, SortOrder, StandardEff, StandardHeatEff, StandardEff1977, StandardEff1986, StandardEff1988, StandardEff1992, StandardEff1995, StandardEff1999, StandardEff2001, DEPFlag) VALUES
  (1, 'Packaged AC < 65 kBtu/h', 1, 1, 1, 3, 'PKG5', 0, 46, -1, 1, 3.43, 0.0, 2.64, 2.64, 2.64, 2.64, 2.64, 2.64, 3.43, 0),
  (2, 'Packaged AC 65-135 kBtu/h', 1, 1, 2, 2, 'PKG10', 0, 46, 49, 2, 3.22, 0.0, 2.49, 2.49, 2.61, 2.61, 2.61, 3.02, 3.02, 0),
  (3, 'Packaged Heat Pump < 65 kBtu/h', 2, 2, 1, 3, 'HP5', 0, 46, -1, 3, 3.43, 7.7, 2.51, 2.51, 2.64, 2.64, 2.64, 2.64, 3.43, 0),
  (4, 'Water-Cooled Centrifugal Chiller', 3, 3, 5, 4, 'CHWC', -1, -1, 48, 4, 6.10, 0.0, 4.39, 4.69, 4.69, 5.02, 5.02, 5.49, 6.06, 0),
  (5, 'Air-Cooled Reciprocating Chiller', 3, 4, 4, 2, 'CHAR', 0, -1, 49, 5, 2.81, 0.0, 2.40, 2.49, 2.49, 2.58, 2.64, 2.70, 2.81, 0);
INSERT INTO EconoCycleDef (ID, Description) VALUES
  (0, 'None'),
  (1, 'Integrated'),
  (2, 'Non-integrated');
-- Enclosure 0 ODP, 1 TEFC; NEMA 0 standard, 1 premium; percent
INSERT INTO EPACTEfficiency (HP, RPM, Enclosure, NEMA, Efficiency, Efficiency1980, Efficiency1985) VALUES
  (10.0, 1200, 0, 0, 89.2, 84.7, 86.7),
  (10.0, 1200, 0, 1, 90.7, 84.7, 86.7),
  (10.0, 1200, 1, 0, 89.5, 85.0, 87.0),
  (10.0, 1200, 1, 1, 91.0, 85.0, 87.0),
  (10.0, 1800, 0, 0, 89.5, 85.0, 87.0),
  (10.0, 1800, 0, 1, 91.0, 85.0, 87.0),
  (10.0, 1800, 1, 0, 89.8, 85.3, 87.3),
  (10.0, 1800, 1, 1, 91.3, 85.3, 87.3),
  (10.0, 3600, 0, 0, 88.5, 84.0, 86.0),
  (10.0, 3600, 0, 1, 90.0, 84.0, 86.0),
  (10.0, 3600, 1, 0, 88.8, 84.3, 86.3),
  (10.0, 3600, 1, 1, 90.3, 84.3, 86.3),
  (25.0, 1200, 0, 0, 91.4, 86.9, 88.9),
  (25.0, 1200, 0, 1, 92.9, 86.9, 88.9),
  (25.0, 1200, 1, 0, 91.7, 87.2, 89.2),
  (25.0, 1200, 1, 1, 93.2, 87.2, 89.2),
  (25.0, 1800, 0, 0, 91.7, 87.2, 89.2),
  (25.0, 1800, 0, 1, 93.2, 87.2, 89.2),
  (25.0, 1800, 1, 0, 92.0, 87.5, 89.5),
  (25.0, 1800, 1, 1, 93.5, 87.5, 89.5),
  (25.0, 3600, 0, 0, 90.7, 86.2, 88.2),
  (25.0, 3600, 0, 1, 92.2, 86.2, 88.2),
  (25.0, 3600, 1, 0, 91.0, 86.5, 88.5),
  (25.0, 3600, 1, 1, 92.5, 86.5, 88.5),
  (50.0, 1200, 0, 0, 92.7, 88.2, 90.2),
  (50.0, 1200, 0, 1, 94.2, 88.2, 90.2),
  (50.0, 1200, 1, 0, 93.0, 88.5, 90.5),
  (50.0, 1200, 1, 1, 94.5, 88.5, 90.5),
  (50.0, 1800, 0, 0, 93.0, 88.5, 90.5),
  (50.0, 1800, 0, 1, 94.5, 88.5, 90.5),
  (50.0, 1800, 1, 0, 93.3, 88.8, 90.8),
  (50.0, 1800, 1, 1, 94.8, 88.8, 90.8),
  (50.0, 3600, 0, 0, 92.0, 87.5, 89.5),
  (50.0, 3600, 0, 1, 93.5, 87.5, 89.5),
  (50.0, 3600, 1, 0, 92.3, 87.8, 89.8),
  (50.0, 3600, 1, 1, 93.8, 87.8, 89.8);
-- part-load efficiency = A + B*load + C*load^2; CoeffType 0 below EPACT, 1 at or above
INSERT INTO MotorCoefficients (HP, RPM, Enclosure, CoeffType, CoeffA, CoeffB, CoeffC) VALUES
  (10.0, 1200, 0, 0, 0.785, 0.33, -0.2),
  (10.0, 1200, 0, 1, 0.825, 0.3, -0.18),
  (10.0, 1200, 1, 0, 0.785, 0.33, -0.2),
  (10.0, 1200, 1, 1, 0.825, 0.3, -0.18),
  (10.0, 1800, 0, 0, 0.785, 0.33, -0.2),
  (10.0, 1800, 0, 1, 0.825, 0.3, -0.18),
  (10.0, 1800, 1, 0, 0.785, 0.33, -0.2),
  (10.0, 1800, 1, 1, 0.825, 0.3, -0.18),
  (10.0, 3600, 0, 0, 0.785, 0.33, -0.2),
  (10.0, 3600, 0, 1, 0.825, 0.3, -0.18),
  (10.0, 3600, 1, 0, 0.785, 0.33, -0.2),
  (10.0, 3600, 1, 1, 0.825, 0.3, -0.18),
  (25.0, 1200, 0, 0, 0.7925, 0.33, -0.2),
  (25.0, 1200, 0, 1, 0.8325, 0.3, -0.18),
  (25.0, 1200, 1, 0, 0.7925, 0.33, -0.2),
  (25.0, 1200, 1, 1, 0.8325, 0.3, -0.18),
  (25.0, 1800, 0, 0, 0.7925, 0.33, -0.2),
  (25.0, 1800, 0, 1, 0.8325, 0.3, -0.18),
  (25.0, 1800, 1, 0, 0.7925, 0.33, -0.2),
  (25.0, 1800, 1, 1, 0.8325, 0.3, -0.18),
  (25.0, 3600, 0, 0, 0.7925, 0.33, -0.2),
  (25.0, 3600, 0, 1, 0.8325, 0.3, -0.18),
  (25.0, 3600, 1, 0, 0.7925, 0.33, -0.2),
  (25.0, 3600, 1, 1, 0.8325, 0.3, -0.18),
  (50.0, 1200, 0, 0, 0.805, 0.33, -0.2),
  (50.0, 1200, 0, 1, 0.845, 0.3, -0.18),
  (50.0, 1200, 1, 0, 0.805, 0.33, -0.2),
  (50.0, 1200, 1, 1, 0.845, 0.3, -0.18),
  (50.0, 1800, 0, 0, 0.805, 0.33, -0.2),
  (50.0, 1800, 0, 1, 0.845, 0.3, -0.18),
  (50.0, 1800, 1, 0, 0.805, 0.33, -0.2),
  (50.0, 1800, 1, 1, 0.845, 0.3, -0.18),
  (50.0, 3600, 0, 0, 0.805, 0.33, -0.2),
  (50.0, 3600, 0, 1, 0.845, 0.3, -0.18),
  (50.0, 3600, 1, 0, 0.805, 0.33, -0.2),
  (50.0, 3600, 1, 1, 0.845, 0.3, -0.18);
-- fraction of full-load power at 5..100 % flow; strategies 1-7 baseline, 8-10 VSD
INSERT INTO PVSDEfficiency (Strategy, "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60", "65", "70", "75", "80", "85", "90", "95", "100") VALUES
  (1, 0.573, 0.595, 0.618, 0.64, 0.663, 0.685, 0.708, 0.73, 0.753, 0.775, 0.798, 0.82, 0.843, 0.865, 0.888, 0.91, 0.933, 0.955, 0.978, 1.0),
  (2, 0.62, 0.64, 0.66, 0.68, 0.7, 0.72, 0.74, 0.76, 0.78, 0.8, 0.82, 0.84, 0.86, 0.88, 0.9, 0.92, 0.94, 0.96, 0.98, 1.0),
  (3, 0.478, 0.505, 0.532, 0.56, 0.588, 0.615, 0.643, 0.67, 0.698, 0.725, 0.753, 0.78, 0.808, 0.835, 0.863, 0.89, 0.917, 0.945, 0.972, 1.0),
  (4, 0.352, 0.356, 0.365, 0.376, 0.391, 0.408, 0.43, 0.454, 0.482, 0.512, 0.547, 0.584, 0.625, 0.668, 0.716, 0.766, 0.82, 0.877, 0.937, 1.0),
  (5, 0.302, 0.307, 0.316, 0.328, 0.344, 0.363, 0.386, 0.412, 0.442, 0.475, 0.512, 0.552, 0.596, 0.643, 0.694, 0.748, 0.806, 0.867, 0.932, 1.0),
  (6, 0.24, 0.28, 0.32, 0.36, 0.4, 0.44, 0.48, 0.52, 0.56, 0.6, 0.64, 0.68, 0.72, 0.76, 0.8, 0.84, 0.88, 0.92, 0.96, 1.0),
  (7, 0.287, 0.325, 0.362, 0.4, 0.438, 0.475, 0.512, 0.55, 0.588, 0.625, 0.663, 0.7, 0.738, 0.775, 0.812, 0.85, 0.887, 0.925, 0.962, 1.0),
  (8, 0.051, 0.053, 0.058, 0.067, 0.08, 0.097, 0.119, 0.146, 0.179, 0.218, 0.263, 0.315, 0.374, 0.439, 0.513, 0.594, 0.683, 0.78, 0.886, 1.0),
  (9, 0.061, 0.065, 0.072, 0.083, 0.099, 0.119, 0.144, 0.174, 0.21, 0.251, 0.298, 0.35, 0.409, 0.474, 0.545, 0.623, 0.707, 0.798, 0.895, 1.0),
  (10, 0.084, 0.095, 0.11, 0.131, 0.156, 0.185, 0.219, 0.257, 0.299, 0.344, 0.394, 0.447, 0.504, 0.564, 0.628, 0.696, 0.767, 0.841, 0.919, 1.0);
-- IDs = GlobalVars.AirCompType
INSERT INTO CompType (ID, Description, MinHP, MaxHP, MinPressure, MaxPressure, bCSUsesPressure, sTable) VALUES
  (1, 'Single-stage lubricated rotary screw', 25, 100, 90.0, 135.0, -1, 'AirCompCSRotary'),
  (2, 'Two-stage lubricated rotary screw', 25, 100, 90.0, 135.0, -1, 'AirCompCSRotary'),
  (3, 'Two-stage oil-free rotary screw', 25, 100, 90.0, 135.0, -1, 'AirCompCSRotary'),
  (4, 'Single-stage reciprocating', 25, 100, 80.0, 125.0, 0, 'AirCompCSRecip'),
  (5, 'Two-stage reciprocating', 25, 100, 80.0, 125.0, 0, 'AirCompCSRecip');
-- SpecPackagePower in kW per 100 cfm
INSERT INTO CompressorLib (HP, IDCompType, IDControlType, RatedCapacity, RatedPressure, SpecPackagePower) VALUES
  (50.0, 1, 1, 215, 110.0, 18.86),
  (100.0, 1, 1, 430, 110.0, 18.86),
  (50.0, 1, 2, 215, 110.0, 19.42),
  (100.0, 1, 2, 430, 110.0, 19.42),
  (50.0, 1, 3, 215, 110.0, 19.99),
  (100.0, 1, 3, 430, 110.0, 19.99),
  (50.0, 1, 4, 215, 110.0, 20.55),
  (100.0, 1, 4, 430, 110.0, 20.55),
  (50.0, 2, 1, 226, 110.0, 17.96),
  (100.0, 2, 1, 452, 110.0, 17.96),
  (50.0, 2, 2, 226, 110.0, 18.5),
  (100.0, 2, 2, 452, 110.0, 18.5),
  (50.0, 2, 3, 226, 110.0, 19.04),
  (100.0, 2, 3, 452, 110.0, 19.04),
  (50.0, 2, 4, 226, 110.0, 19.58),
  (100.0, 2, 4, 452, 110.0, 19.58),
  (50.0, 3, 1, 215, 110.0, 18.86),
  (100.0, 3, 1, 430, 110.0, 18.86),
  (50.0, 3, 2, 215, 110.0, 19.42),
  (100.0, 3, 2, 430, 110.0, 19.42),
  (50.0, 3, 3, 215, 110.0, 19.99),
  (100.0, 3, 3, 430, 110.0, 19.99),
  (50.0, 3, 4, 215, 110.0, 20.55),
  (100.0, 3, 4, 430, 110.0, 20.55),
  (50.0, 4, 1, 195, 100.0, 20.79),
  (100.0, 4, 1, 390, 100.0, 20.79),
  (50.0, 4, 2, 195, 100.0, 21.42),
  (100.0, 4, 2, 390, 100.0, 21.42),
  (50.0, 4, 3, 195, 100.0, 22.04),
  (100.0, 4, 3, 390, 100.0, 22.04),
  (50.0, 4, 4, 195, 100.0, 22.66),
  (100.0, 4, 4, 390, 100.0, 22.66),
  (50.0, 5, 1, 205, 100.0, 19.8),
  (100.0, 5, 1, 410, 100.0, 19.8),
  (50.0, 5, 2, 205, 100.0, 20.4),
  (100.0, 5, 2, 410, 100.0, 20.4),
  (50.0, 5, 3, 205, 100.0, 20.99),
  (100.0, 5, 3, 410, 100.0, 20.99),
  (50.0, 5, 4, 205, 100.0, 21.58),
  (100.0, 5, 4, 410, 100.0, 21.58);
-- ID = number of shifts
INSERT INTO AnnOpHours (ID, AnnOpHours) VALUES
  (1, 2250.0),
  (2, 4500.0),
  (3, 6750.0),
  (4, 8760.0);
-- kW per compressor: baseline control and proposed (with storage/controls) at 100 and 125 psig
INSERT INTO AirCompCSRotary (ID, MotorSize, InValwO_Base_100, InValwO_Base_125, InValwO_Prop_100, InValwO_Prop_125, InValW_Base_100, InValW_Base_125, InValW_Prop_100, InValW_Prop_125, Geo_Base_100, Geo_Base_125, Geo_Prop_100, Geo_Prop_125, LdUn_Base_100, LdUn_Base_125, LdUn_Prop_100, LdUn_Prop_125) VALUES
  (1, 25.0, 17.4, 18.7, 14.2, 15.2, 16.2, 17.4, 13.4, 14.3, 15.8, 16.9, 13.0, 13.9, 15.0, 16.1, 12.6, 13.4),
  (2, 50.0, 34.9, 37.3, 28.4, 30.4, 32.4, 34.7, 26.8, 28.6, 31.6, 33.8, 25.9, 27.8, 30.0, 32.1, 25.1, 26.9),
  (3, 100.0, 69.7, 74.6, 56.8, 60.7, 64.9, 69.4, 53.5, 57.3, 63.2, 67.7, 51.9, 55.5, 60.0, 64.2, 50.3, 53.8);
INSERT INTO AirCompCSRecip (ID, MotorSize, InValwO_Base, InValwO_Prop, InValW_Base, InValW_Prop, Geo_Base, Geo_Prop, LdUn_Base, LdUn_Prop) VALUES
  (1, 25.0, 16.9, 13.8, 15.7, 13.0, 15.3, 12.6, 14.6, 12.2),
  (2, 50.0, 33.8, 27.5, 31.5, 26.0, 30.7, 25.2, 29.1, 24.4),
  (3, 100.0, 67.6, 55.1, 62.9, 51.9, 61.4, 50.3, 58.2, 48.8);
INSERT INTO DripEToZonesDef (ZoneID, Name) VALUES
  (1, 'Coastal Valleys'),
  (2, 'Central Valley'),
  (3, 'Inland Desert');
INSERT INTO DripCropType (ID, "Crop Type", Name) VALUES
  (1, 1, 'Vegetables'),
  (2, 2, 'Orchard'),
  (3, 3, 'Vineyard');
INSERT INTO DripCropEfficiency (ID, "Crop Name", "Crop Type", KcAB, KcCD, KcE, PercSeasonB, PercSeasonC, PercSeasonD) VALUES
  (1, 'Tomatoes', 1, 0.6, 1.15, 0.8, 25, 65, 95),
  (2, 'Lettuce', 1, 0.7, 1.0, 0.95, 20, 50, 90),
  (3, 'Almonds', 2, 0.4, 0.95, 0.7, 20, 45, 90),
  (4, 'Wine Grapes', 3, 0.3, 0.7, 0.45, 15, 40, 85);
INSERT INTO DripSoilType (ID, SoilType) VALUES
  (1, 'Sandy'),
  (2, 'Loam'),
  (3, 'Clay');
INSERT INTO DripIrrigationMethod (ID, "Irrigation Method", Ave) VALUES
  (1, 'Furrow', 0.65),
  (2, 'Sprinkler', 0.75),
  (3, 'Drip', 0.9);
-- EToID 1 reference ETo (in/month), 2 rainfall (in/month), 5-8 runoff by slope
INSERT INTO DripEToReferenceRainfallDef (EToID, ZoneID, January, February, March, April, May, June, July, August, September, October, November, December) VALUES
  (1, 1, 1.5, 2.0, 3.3, 4.5, 5.5, 6.0, 6.3, 5.8, 4.5, 3.2, 1.9, 1.4),
  (2, 1, 4.1, 3.8, 3.0, 1.3, 0.4, 0.1, 0.0, 0.1, 0.3, 1.1, 2.6, 3.6),
  (5, 1, 0.205, 0.19, 0.15, 0.065, 0.02, 0.005, 0.0, 0.005, 0.015, 0.055, 0.13, 0.18),
  (6, 1, 0.41, 0.38, 0.3, 0.13, 0.04, 0.01, 0.0, 0.01, 0.03, 0.11, 0.26, 0.36),
  (7, 1, 0.738, 0.684, 0.54, 0.234, 0.072, 0.018, 0.0, 0.018, 0.054, 0.198, 0.468, 0.648),
  (8, 1, 1.025, 0.95, 0.75, 0.325, 0.1, 0.025, 0.0, 0.025, 0.075, 0.275, 0.65, 0.9),
  (1, 2, 1.2, 2.2, 3.7, 5.1, 6.8, 7.8, 8.3, 7.4, 5.6, 3.7, 1.8, 1.0),
  (2, 2, 2.1, 2.0, 1.9, 0.9, 0.3, 0.1, 0.0, 0.0, 0.2, 0.5, 1.1, 1.6),
  (5, 2, 0.105, 0.1, 0.095, 0.045, 0.015, 0.005, 0.0, 0.0, 0.01, 0.025, 0.055, 0.08),
  (6, 2, 0.21, 0.2, 0.19, 0.09, 0.03, 0.01, 0.0, 0.0, 0.02, 0.05, 0.11, 0.16),
  (7, 2, 0.378, 0.36, 0.342, 0.162, 0.054, 0.018, 0.0, 0.0, 0.036, 0.09, 0.198, 0.288),
  (8, 2, 0.525, 0.5, 0.475, 0.225, 0.075, 0.025, 0.0, 0.0, 0.05, 0.125, 0.275, 0.4),
  (1, 3, 2.2, 3.1, 4.9, 6.6, 8.3, 9.2, 9.4, 8.6, 7.0, 4.9, 2.9, 2.0),
  (2, 3, 0.6, 0.6, 0.4, 0.1, 0.0, 0.0, 0.2, 0.4, 0.3, 0.2, 0.2, 0.5),
  (5, 3, 0.03, 0.03, 0.02, 0.005, 0.0, 0.0, 0.01, 0.02, 0.015, 0.01, 0.01, 0.025),
  (6, 3, 0.06, 0.06, 0.04, 0.01, 0.0, 0.0, 0.02, 0.04, 0.03, 0.02, 0.02, 0.05),
  (7, 3, 0.108, 0.108, 0.072, 0.018, 0.0, 0.0, 0.036, 0.072, 0.054, 0.036, 0.036, 0.09),
  (8, 3, 0.15, 0.15, 0.1, 0.025, 0.0, 0.0, 0.05, 0.1, 0.075, 0.05, 0.05, 0.125);
-- OTRf: field oxygen transfer, lb O2/hp-h (a divisor)
INSERT INTO WastewaterAeratorDef (ID, AerationType, OTRf) VALUES
  (1, 'Mechanical surface aerator', 1.5),
  (2, 'Coarse bubble diffuser', 1.0),
  (3, 'Fine bubble diffuser', 2.5);
-- ID = hour of day
INSERT INTO WastewaterEfficiency (ID, AverageEfficiency, O2Ref) VALUES
  (1, 0.723, 2.29),
  (2, 0.731, 2.26),
  (3, 0.743, 2.21),
  (4, 0.76, 2.15),
  (5, 0.779, 2.08),
  (6, 0.8, 2.0),
  (7, 0.821, 1.92),
  (8, 0.84, 1.85),
  (9, 0.857, 1.79),
  (10, 0.869, 1.74),
  (11, 0.877, 1.71),
  (12, 0.88, 1.7),
  (13, 0.877, 1.71),
  (14, 0.869, 1.74),
  (15, 0.857, 1.79),
  (16, 0.84, 1.85),
  (17, 0.821, 1.92),
  (18, 0.8, 2.0),
  (19, 0.779, 2.08),
  (20, 0.76, 2.15),
  (21, 0.743, 2.21),
  (22, 0.731, 2.26),
  (23, 0.723, 2.29),
  (24, 0.72, 2.3);
INSERT INTO WasteWaterFanType (ID, Name, EffcyA, EffcyB, EffcyC, EffcyK) VALUES
  (1, 'Positive displacement blower', 0.3, 0.6, -0.25, 0.62),
  (2, 'Multistage centrifugal blower', 0.2, 0.9, -0.4, 0.68),
  (3, 'Single-stage turbo blower', 0.25, 0.95, -0.42, 0.78);
-- monthly mean dry-bulb (F), peak month and design temperature
INSERT INTO TankinsWeatherData (ZoneID, January, February, March, April, May, June, July, August, September, October, November, December, PeakMonth, PeakTemp) VALUES
  (3, 50.0, 53.0, 55.0, 57.0, 60.0, 63.0, 64.0, 65.0, 66.0, 63.0, 56.0, 50.0, 7, 94.0),
  (7, 57.0, 58.0, 60.0, 62.0, 64.0, 67.0, 71.0, 72.0, 71.0, 67.0, 61.0, 57.0, 8, 100.0),
  (10, 54.0, 57.0, 59.0, 63.0, 67.0, 72.0, 79.0, 79.0, 76.0, 68.0, 59.0, 53.0, 7, 107.0),
  (13, 46.0, 52.0, 57.0, 62.0, 70.0, 77.0, 83.0, 81.0, 76.0, 66.0, 53.0, 46.0, 7, 111.0);
INSERT INTO TankinsWindData (ZoneID, January, February, March, April, May, June, July, August, September, October, November, December) VALUES
  (3, 5.0, 5.5, 6.0, 6.4, 6.7, 6.9, 7.0, 6.9, 6.7, 6.4, 6.0, 5.5),
  (7, 6.0, 6.5, 7.0, 7.4, 7.7, 7.9, 8.0, 7.9, 7.7, 7.4, 7.0, 6.5),
  (10, 6.0, 6.5, 7.0, 7.4, 7.7, 7.9, 8.0, 7.9, 7.7, 7.4, 7.0, 6.5),
  (13, 6.0, 6.5, 7.0, 7.4, 7.7, 7.9, 8.0, 7.9, 7.7, 7.4, 7.0, 6.5);
-- Btu/ft2-day
INSERT INTO TankinsDirectSolarRadiationData (ZoneID, January, February, March, April, May, June, July, August, September, October, November, December) VALUES
  (3, 1047.0, 1274.0, 1478.0, 1644.0, 1761.0, 1822.0, 1822.0, 1761.0, 1644.0, 1478.0, 1274.0, 1047.0),
  (7, 1087.0, 1314.0, 1518.0, 1684.0, 1801.0, 1862.0, 1862.0, 1801.0, 1684.0, 1518.0, 1314.0, 1087.0),
  (10, 1117.0, 1344.0, 1548.0, 1714.0, 1831.0, 1892.0, 1892.0, 1831.0, 1714.0, 1548.0, 1344.0, 1117.0),
  (13, 1147.0, 1374.0, 1578.0, 1744.0, 1861.0, 1922.0, 1922.0, 1861.0, 1744.0, 1578.0, 1374.0, 1147.0);
INSERT INTO TankinsDiffuseSolarRadiationData (ZoneID, January, February, March, April, May, June, July, August, September, October, November, December) VALUES
  (3, 333.0, 396.0, 452.0, 498.0, 531.0, 548.0, 548.0, 531.0, 498.0, 452.0, 396.0, 333.0),
  (7, 333.0, 396.0, 452.0, 498.0, 531.0, 548.0, 548.0, 531.0, 498.0, 452.0, 396.0, 333.0),
  (10, 333.0, 396.0, 452.0, 498.0, 531.0, 548.0, 548.0, 531.0, 498.0, 452.0, 396.0, 333.0),
  (13, 333.0, 396.0, 452.0, 498.0, 531.0, 548.0, 548.0, 531.0, 498.0, 452.0, 396.0, 333.0);
INSERT INTO TankinsDewPointData (ZoneID, January, February, March, April, May, June, July, August, September, October, November, December) VALUES
  (3, 38.0, 41.0, 43.0, 45.0, 48.0, 51.0, 52.0, 53.0, 54.0, 51.0, 44.0, 38.0),
  (7, 45.0, 46.0, 48.0, 50.0, 52.0, 55.0, 59.0, 60.0, 59.0, 55.0, 49.0, 45.0),
  (10, 42.0, 45.0, 47.0, 51.0, 55.0, 60.0, 67.0, 67.0, 64.0, 56.0, 47.0, 41.0),
  (13, 34.0, 40.0, 45.0, 50.0, 58.0, 65.0, 71.0, 69.0, 64.0, 54.0, 41.0, 34.0);
INSERT INTO TankinsEfficiencyAdj (ZoneID, Month, CondenserType, HeadType, Adjustment) VALUES
  (13, 1, 1, 1, 1.0),
  (13, 2, 1, 1, 1.0),
  (13, 3, 1, 1, 1.0),
  (13, 4, 1, 1, 1.0),
  (13, 5, 1, 1, 1.0),
  (13, 6, 1, 1, 0.972),
  (13, 7, 1, 1, 0.948),
  (13, 8, 1, 1, 0.956),
  (13, 9, 1, 1, 0.976),
  (13, 10, 1, 1, 1.0),
  (13, 11, 1, 1, 1.0),
  (13, 12, 1, 1, 1.0);
INSERT INTO RCDDoorTypes (ID, Description, FlowFactorOver20, FlowFactorUnder20, EffectivenessStatic, EffectivenessTraffic) VALUES
  (1, 'standard swinging door', 0.8, 0.6, 0.9, 0.0),
  (2, 'standard strip curtain', 0.8, 0.6, 0.85, 0.5),
  (3, 'rapid roll-up door', 0.8, 0.6, 0.95, 0.9),
  (4, 'rapid bi-parting door', 0.8, 0.6, 0.95, 0.92);
INSERT INTO RCDWeather (ZoneID, Month, AverageTemp, AverageRH) VALUES
  (3, 1, 50.0, 70.0),
  (3, 2, 53.0, 69.0),
  (3, 3, 55.0, 68.0),
  (3, 4, 57.0, 67.0),
  (3, 5, 60.0, 65.0),
  (3, 6, 63.0, 64.0),
  (3, 7, 64.0, 63.0),
  (3, 8, 65.0, 63.0),
  (3, 9, 66.0, 62.0),
  (3, 10, 63.0, 64.0),
  (3, 11, 56.0, 67.0),
  (3, 12, 50.0, 70.0),
  (7, 1, 57.0, 67.0),
  (7, 2, 58.0, 66.0),
  (7, 3, 60.0, 65.0),
  (7, 4, 62.0, 64.0),
  (7, 5, 64.0, 63.0),
  (7, 6, 67.0, 62.0),
  (7, 7, 71.0, 60.0),
  (7, 8, 72.0, 59.0),
  (7, 9, 71.0, 60.0),
  (7, 10, 67.0, 62.0),
  (7, 11, 61.0, 65.0),
  (7, 12, 57.0, 67.0),
  (10, 1, 54.0, 68.0),
  (10, 2, 57.0, 67.0),
  (10, 3, 59.0, 66.0),
  (10, 4, 63.0, 64.0),
  (10, 5, 67.0, 62.0),
  (10, 6, 72.0, 59.0),
  (10, 7, 79.0, 56.0),
  (10, 8, 79.0, 56.0),
  (10, 9, 76.0, 57.0),
  (10, 10, 68.0, 61.0),
  (10, 11, 59.0, 66.0),
  (10, 12, 53.0, 69.0),
  (13, 1, 46.0, 72.0),
  (13, 2, 52.0, 69.0),
  (13, 3, 57.0, 67.0),
  (13, 4, 62.0, 64.0),
  (13, 5, 70.0, 60.0),
  (13, 6, 77.0, 57.0),
  (13, 7, 83.0, 54.0),
  (13, 8, 81.0, 55.0),
  (13, 9, 76.0, 57.0),
  (13, 10, 66.0, 62.0),
  (13, 11, 53.0, 69.0),
  (13, 12, 46.0, 72.0);
-- sensible heat gain, tons per sq ft of a 10 ft high open doorway
INSERT INTO RCDHeatGain (RoomTemp, InfiltrationTemp, HeatGain) VALUES
  (-10.0, 50.0, 0.51),
  (-10.0, 70.0, 0.771),
  (-10.0, 90.0, 1.068),
  (0.0, 50.0, 0.382),
  (0.0, 70.0, 0.622),
  (0.0, 90.0, 0.899),
  (35.0, 50.0, 0.059),
  (35.0, 70.0, 0.208),
  (35.0, 90.0, 0.409);
-- sensible to total heat ratio of the infiltrating air
INSERT INTO RCDHeatRatio (ColdTemp, ColdRH, WarmTemp, WarmRH, HeatRatio) VALUES
  (-10.0, 80.0, 50.0, 40.0, 0.838),
  (-10.0, 80.0, 50.0, 60.0, 0.767),
  (-10.0, 80.0, 50.0, 80.0, 0.707),
  (-10.0, 80.0, 70.0, 40.0, 0.759),
  (-10.0, 80.0, 70.0, 60.0, 0.674),
  (-10.0, 80.0, 70.0, 80.0, 0.605),
  (-10.0, 80.0, 90.0, 40.0, 0.666),
  (-10.0, 80.0, 90.0, 60.0, 0.568),
  (-10.0, 80.0, 90.0, 80.0, 0.496),
  (-10.0, 90.0, 50.0, 40.0, 0.84),
  (-10.0, 90.0, 50.0, 60.0, 0.769),
  (-10.0, 90.0, 50.0, 80.0, 0.709),
  (-10.0, 90.0, 70.0, 40.0, 0.761),
  (-10.0, 90.0, 70.0, 60.0, 0.675),
  (-10.0, 90.0, 70.0, 80.0, 0.606),
  (-10.0, 90.0, 90.0, 40.0, 0.667),
  (-10.0, 90.0, 90.0, 60.0, 0.569),
  (-10.0, 90.0, 90.0, 80.0, 0.496),
  (35.0, 80.0, 50.0, 40.0, 1.0),
  (35.0, 80.0, 50.0, 60.0, 0.747),
  (35.0, 80.0, 50.0, 80.0, 0.558),
  (35.0, 80.0, 70.0, 40.0, 0.739),
  (35.0, 80.0, 70.0, 60.0, 0.572),
  (35.0, 80.0, 70.0, 80.0, 0.467),
  (35.0, 80.0, 90.0, 40.0, 0.593),
  (35.0, 80.0, 90.0, 60.0, 0.461),
  (35.0, 80.0, 90.0, 80.0, 0.378),
  (35.0, 90.0, 50.0, 40.0, 1.0),
  (35.0, 90.0, 50.0, 60.0, 0.825),
  (35.0, 90.0, 50.0, 80.0, 0.601),
  (35.0, 90.0, 70.0, 40.0, 0.77),
  (35.0, 90.0, 70.0, 60.0, 0.591),
  (35.0, 90.0, 70.0, 80.0, 0.479),
  (35.0, 90.0, 90.0, 40.0, 0.605),
  (35.0, 90.0, 90.0, 60.0, 0.469),
  (35.0, 90.0, 90.0, 80.0, 0.383);
-- Bldg Types = building type - 1; two areas per case for interpolation
-- WeatherZone = WeatherZone.ZoneID + 1, as frmDCV1 looks it up
INSERT INTO DCVDef (WeatherZone, "Economy Cycle", "Equip Efficiency", "Bldg Types", "Bldg Area", "Before kW", "After kW", "Before kWh", "After kWh") VALUES
  (4, 0, 0, 0, 5000.0, 2.75, 2.25, 7150, 5577),
  (4, 0, 0, 0, 50000.0, 27.5, 22.55, 71500, 55770),
  (4, 0, 0, 1, 5000.0, 3.25, 2.67, 8450, 6591),
  (4, 0, 0, 1, 50000.0, 32.5, 26.65, 84500, 65910),
  (4, 0, 0, 2, 5000.0, 3.75, 3.07, 9750, 7605),
  (4, 0, 0, 2, 50000.0, 37.5, 30.75, 97500, 76050),
  (4, 0, 1, 0, 5000.0, 2.48, 2.03, 6435, 5019),
  (4, 0, 1, 0, 50000.0, 24.75, 20.3, 64350, 50193),
  (4, 0, 1, 1, 5000.0, 2.93, 2.4, 7605, 5932),
  (4, 0, 1, 1, 50000.0, 29.25, 23.98, 76050, 59319),
  (4, 0, 1, 2, 5000.0, 3.38, 2.77, 8775, 6844),
  (4, 0, 1, 2, 50000.0, 33.75, 27.67, 87750, 68445),
  (4, 0, 2, 0, 5000.0, 2.2, 1.8, 5720, 4462),
  (4, 0, 2, 0, 50000.0, 22.0, 18.04, 57200, 44616),
  (4, 0, 2, 1, 5000.0, 2.6, 2.13, 6760, 5273),
  (4, 0, 2, 1, 50000.0, 26.0, 21.32, 67600, 52728),
  (4, 0, 2, 2, 5000.0, 3.0, 2.46, 7800, 6084),
  (4, 0, 2, 2, 50000.0, 30.0, 24.6, 78000, 60840),
  (4, 1, 0, 0, 5000.0, 2.75, 2.25, 5775, 4504),
  (4, 1, 0, 0, 50000.0, 27.5, 22.55, 57750, 45045),
  (4, 1, 0, 1, 5000.0, 3.25, 2.67, 6825, 5324),
  (4, 1, 0, 1, 50000.0, 32.5, 26.65, 68250, 53235),
  (4, 1, 0, 2, 5000.0, 3.75, 3.07, 7875, 6142),
  (4, 1, 0, 2, 50000.0, 37.5, 30.75, 78750, 61425),
  (4, 1, 1, 0, 5000.0, 2.48, 2.03, 5198, 4054),
  (4, 1, 1, 0, 50000.0, 24.75, 20.3, 51975, 40541),
  (4, 1, 1, 1, 5000.0, 2.93, 2.4, 6143, 4791),
  (4, 1, 1, 1, 50000.0, 29.25, 23.98, 61425, 47912),
  (4, 1, 1, 2, 5000.0, 3.38, 2.77, 7088, 5528),
  (4, 1, 1, 2, 50000.0, 33.75, 27.67, 70875, 55282),
  (4, 1, 2, 0, 5000.0, 2.2, 1.8, 4620, 3604),
  (4, 1, 2, 0, 50000.0, 22.0, 18.04, 46200, 36036),
  (4, 1, 2, 1, 5000.0, 2.6, 2.13, 5460, 4259),
  (4, 1, 2, 1, 50000.0, 26.0, 21.32, 54600, 42588),
  (4, 1, 2, 2, 5000.0, 3.0, 2.46, 6300, 4914),
  (4, 1, 2, 2, 50000.0, 30.0, 24.6, 63000, 49140),
  (14, 0, 0, 0, 5000.0, 3.16, 2.59, 8222, 6414),
  (14, 0, 0, 0, 50000.0, 31.62, 25.93, 82225, 64136),
  (14, 0, 0, 1, 5000.0, 3.74, 3.06, 9718, 7580),
  (14, 0, 0, 1, 50000.0, 37.38, 30.65, 97175, 75796),
  (14, 0, 0, 2, 5000.0, 4.31, 3.54, 11212, 8746),
  (14, 0, 0, 2, 50000.0, 43.12, 35.36, 112125, 87458),
  (14, 0, 1, 0, 5000.0, 2.85, 2.33, 7400, 5772),
  (14, 0, 1, 0, 50000.0, 28.46, 23.34, 74002, 57722),
  (14, 0, 1, 1, 5000.0, 3.36, 2.76, 8746, 6822),
  (14, 0, 1, 1, 50000.0, 33.64, 27.58, 87457, 68217),
  (14, 0, 1, 2, 5000.0, 3.88, 3.18, 10091, 7871),
  (14, 0, 1, 2, 50000.0, 38.81, 31.83, 100912, 78712),
  (14, 0, 2, 0, 5000.0, 2.53, 2.07, 6578, 5131),
  (14, 0, 2, 0, 50000.0, 25.3, 20.75, 65780, 51308),
  (14, 0, 2, 1, 5000.0, 2.99, 2.45, 7774, 6064),
  (14, 0, 2, 1, 50000.0, 29.9, 24.52, 77740, 60637),
  (14, 0, 2, 2, 5000.0, 3.45, 2.83, 8970, 6997),
  (14, 0, 2, 2, 50000.0, 34.5, 28.29, 89700, 69966),
  (14, 1, 0, 0, 5000.0, 3.16, 2.59, 6641, 5180),
  (14, 1, 0, 0, 50000.0, 31.62, 25.93, 66412, 51802),
  (14, 1, 0, 1, 5000.0, 3.74, 3.06, 7849, 6122),
  (14, 1, 0, 1, 50000.0, 37.38, 30.65, 78488, 61220),
  (14, 1, 0, 2, 5000.0, 4.31, 3.54, 9056, 7064),
  (14, 1, 0, 2, 50000.0, 43.12, 35.36, 90562, 70639),
  (14, 1, 1, 0, 5000.0, 2.85, 2.33, 5977, 4662),
  (14, 1, 1, 0, 50000.0, 28.46, 23.34, 59771, 46622),
  (14, 1, 1, 1, 5000.0, 3.36, 2.76, 7064, 5510),
  (14, 1, 1, 1, 50000.0, 33.64, 27.58, 70639, 55098),
  (14, 1, 1, 2, 5000.0, 3.88, 3.18, 8151, 6357),
  (14, 1, 1, 2, 50000.0, 38.81, 31.83, 81506, 63575),
  (14, 1, 2, 0, 5000.0, 2.53, 2.07, 5313, 4144),
  (14, 1, 2, 0, 50000.0, 25.3, 20.75, 53130, 41441),
  (14, 1, 2, 1, 5000.0, 2.99, 2.45, 6279, 4898),
  (14, 1, 2, 1, 50000.0, 29.9, 24.52, 62790, 48976),
  (14, 1, 2, 2, 5000.0, 3.45, 2.83, 7245, 5651),
  (14, 1, 2, 2, 50000.0, 34.5, 28.29, 72450, 56511);
-- average pump efficiency by flow (gpm) and pump type
-- Pump efficiency in percent by flow (gpm) and PumpSystem.PumpTypes (0-8): average and best in class
INSERT INTO PumpSystemEfficiency (FlowRate, Type0_Avg, Type1_Avg, Type2_Avg, Type3_Avg, Type4_Avg, Type5_Avg, Type6_Avg, Type7_Avg, Type8_Avg, Type0_Max, Type1_Max, Type2_Max, Type3_Max, Type4_Max, Type5_Max, Type6_Max, Type7_Max, Type8_Max) VALUES
  (50.0, 56.9, 58.6, 59.7, 60.2, 60.1, 59.4, 58.1, 56.2, 53.7, 62.9, 64.6, 65.7, 66.2, 66.1, 65.4, 64.1, 62.2, 59.7),
  (100.0, 59.0, 60.7, 61.8, 62.3, 62.2, 61.5, 60.2, 58.3, 55.8, 65.0, 66.7, 67.8, 68.3, 68.2, 67.5, 66.2, 64.3, 61.8),
  (250.0, 61.8, 63.5, 64.6, 65.1, 65.0, 64.3, 63.0, 61.1, 58.6, 67.8, 69.5, 70.6, 71.1, 71.0, 70.3, 69.0, 67.1, 64.6),
  (500.0, 63.9, 65.6, 66.7, 67.2, 67.1, 66.4, 65.1, 63.2, 60.7, 69.9, 71.6, 72.7, 73.2, 73.1, 72.4, 71.1, 69.2, 66.7),
  (1000.0, 66.0, 67.7, 68.8, 69.3, 69.2, 68.5, 67.2, 65.3, 62.8, 72.0, 73.7, 74.8, 75.3, 75.2, 74.5, 73.2, 71.3, 68.8),
  (2500.0, 68.8, 70.5, 71.6, 72.1, 72.0, 71.3, 70.0, 68.1, 65.6, 74.8, 76.5, 77.6, 78.1, 78.0, 77.3, 76.0, 74.1, 71.6),
  (5000.0, 70.9, 72.6, 73.7, 74.2, 74.1, 73.4, 72.1, 70.2, 67.7, 76.9, 78.6, 79.7, 80.2, 80.1, 79.4, 78.1, 76.2, 73.7);
-- SpeedFraction in percent; the 100 row is the full-load efficiency
INSERT INTO PumpSystemVSDPerformance (SpeedFraction, VSDEfficiency, NormalizedEfficiency) VALUES
  (10.0, 0.772, 0.71),
  (20.0, 0.817, 0.766),
  (30.0, 0.856, 0.816),
  (40.0, 0.889, 0.86),
  (50.0, 0.916, 0.899),
  (60.0, 0.937, 0.933),
  (70.0, 0.952, 0.96),
  (80.0, 0.963, 0.981),
  (90.0, 0.968, 0.994),
  (100.0, 0.97, 1.0);
-- ID = FanProperties.FanTypes; System = FanSystemMeasure.FanSystemTypes; Efficiency = peak static efficiency, percent
INSERT INTO FanSystemFanTypes (ID, Name, System, IsExhaust, Efficiency) VALUES
  (1, 'Centrifugal airfoil, single inlet', 1, 0, 84.0),
  (2, 'Centrifugal airfoil, double inlet', 1, 0, 86.0),
  (3, 'Centrifugal backward-inclined, single inlet', 1, 0, 80.0),
  (4, 'Centrifugal backward-inclined, double inlet', 1, 0, 82.0),
  (5, 'Centrifugal radial, single inlet', 1, 0, 68.0),
  (6, 'Centrifugal radial tip, single inlet', 1, 0, 74.0),
  (7, 'Centrifugal forward-curved, single inlet', 1, 0, 62.0),
  (8, 'Centrifugal forward-curved, double inlet', 1, 0, 64.0),
  (9, 'Centrifugal tubular', 1, 0, 72.0),
  (10, 'Centrifugal exhaust', 1, -1, 60.0),
  (11, 'Industrial centrifugal, air handling', 1, 0, 78.0),
  (12, 'Industrial centrifugal, material handling', 1, 0, 68.0),
  (13, 'Industrial centrifugal, long shavings', 1, 0, 60.0),
  (14, 'Vaneaxial', 2, 0, 85.0),
  (15, 'Tubeaxial', 2, 0, 72.0),
  (16, 'Propeller', 2, 0, 55.0),
  (17, 'Axial exhaust', 2, -1, 58.0);
-- Building-type and vintage IDs are the simulation engine's DEERProto:BldgType and DEERProto:Vintage values
-- (a building type's ID is the number BuildingSpecifications.Validate checks for its area rule; 6, 8 and 22-25 have none)
INSERT INTO EngageSymbols (ID, Type, Description) VALUES
  (19, 'BuildingType', 'Assembly'),
  (1, 'BuildingType', 'Education - Primary School'),
  (2, 'BuildingType', 'Education - Secondary School'),
  (3, 'BuildingType', 'Education - Community College'),
  (4, 'BuildingType', 'Education - University'),
  (17, 'BuildingType', 'Grocery'),
  (9, 'BuildingType', 'Health/Medical - Hospital'),
  (6, 'BuildingType', 'Health/Medical - Nursing Home'),
  (11, 'BuildingType', 'Lodging - Hotel'),
  (8, 'BuildingType', 'Lodging - Motel'),
  (22, 'BuildingType', 'Manufacturing - Light Industrial'),
  (13, 'BuildingType', 'Office - Large'),
  (14, 'BuildingType', 'Office - Small'),
  (15, 'BuildingType', 'Restaurant - Sit-Down'),
  (23, 'BuildingType', 'Restaurant - Fast-Food'),
  (24, 'BuildingType', 'Retail - Multistory Large'),
  (25, 'BuildingType', 'Retail - Single-Story Large'),
  (16, 'BuildingType', 'Retail - Small'),
  (12, 'BuildingType', 'Storage - Conditioned'),
  (1, 'Vintage', 'Before 1978'),
  (2, 'Vintage', '1978 - 1992'),
  (3, 'Vintage', '1993 - 2001'),
  (4, 'Vintage', '2002 - 2005'),
  (5, 'Vintage', '2006 and later');
-- MeasureID = EngageEngine.EngageMeasure: HVAC unit types (CoolSystemType.ID), their economizer/VSD codes
-- (MeasureIDEconomizer, MeasureIDVSD, default 58), 51 fan VSD, 505 low-SHGC windows
INSERT INTO EngageMsrBldgVint (MeasureID, BuildingID, VintageID)
  WITH m(ID) AS (VALUES (1), (2), (3), (4), (5), (46), (48), (49), (51), (58), (505)),
       b(ID) AS (VALUES (11), (13), (14), (16), (25))
  SELECT m.ID, b.ID, v.ID FROM m, b, EngageSymbols v WHERE v.Type = 'Vintage' ORDER BY 1, 2, 3;
INSERT INTO EngageBldgSizes (BuildingID, MinArea, MaxArea, MinFloors, MaxFloors) VALUES
  (11, 20000.0, 400000.0, 2, 20),
  (13, 50000.0, 1000000.0, 3, 40),
  (14, 1000.0, 50000.0, 1, 3),
  (25, 20000.0, 200000.0, 1, 1),
  (16, 1000.0, 20000.0, 1, 2);
INSERT INTO EngageLookupBuildingType (ID, BuildingType)
  SELECT ID, Description FROM EngageSymbols WHERE Type = 'BuildingType' ORDER BY ID;
INSERT INTO EngageLookupVintage (ID, Vintage)
  SELECT ID, Description FROM EngageSymbols WHERE Type = 'Vintage' ORDER BY ID;
-- IDs are the engine's DEERProto:MsrPrototype values
INSERT INTO EngageLookupHVACPrototype (ID, HVACPrototype) VALUES
  (1, 'Packaged Single Zone AC'),
  (2, 'Packaged Single Zone Heat Pump'),
  (3, 'Packaged VAV'),
  (4, 'Built-up VAV with Chiller'),
  (5, 'Water-Source Heat Pump');
-- ID = EngageAPI.Measures.MeasureID, with the HVAC prototypes each measure applies to
INSERT INTO EngageLookupMeasureCompatibility (ID, BuildingTypeID, VintageID, HVACPrototypeID)
  WITH m(ID, Proto) AS (VALUES (505, 1), (505, 3), (512, 1), (512, 3), (516, 4), (518, 1), (518, 3), (520, 2),
                               (521, 1), (521, 3), (525, 4), (527, 3), (527, 4), (528, 5)),
       b(ID) AS (VALUES (11), (13), (14), (16), (25))
  SELECT m.ID, b.ID, v.ID, m.Proto FROM m, b, EngageLookupVintage v ORDER BY 1, 2, 3, 4;
-- HVAC system types offered per EngageSymbols building type (BuildingID)
INSERT INTO EngageLowSHGCWindows (ID, BuildingID, Description) VALUES
  (1, 11, 'Packaged single zone'),
  (2, 11, 'Packaged VAV'),
  (3, 13, 'Packaged VAV'),
  (4, 13, 'Built-up VAV with chiller'),
  (5, 14, 'Packaged single zone'),
  (6, 25, 'Packaged single zone'),
  (7, 16, 'Packaged single zone');
INSERT INTO PrescribedMeasureInformation (ID, MeasureID, MeasureName, MeasureDescription, MeasureTypeID, Unit, Units, Incentive, kWhSavings, ThermsSavings, PeakDemandReduction, LightingMeasure, IROnly, AllowPGE, AllowSDGE, AllowBELRAVEL) VALUES
  (1, 'L101', 'T8 2-lamp fixture replacing T12', 'Replace a 2-lamp T12 magnetic fixture with a 2-lamp T8 electronic fixture', 1, 'fixture', 'fixtures', 15.0, 105.0, -0.5, 0.025, 1, 0, -1, -1, -1),
  (2, 'L102', 'Occupancy sensor, wall mount', 'Wall-mounted occupancy sensor controlling up to 500 W', 11, 'sensor', 'sensors', 30.0, 280.0, 0.0, 0.0, 1, 0, -1, -1, -1),
  (3, 'H201', 'Packaged AC, 13 SEER to 15 SEER', 'High-efficiency packaged air conditioner, per ton', 2, 'ton', 'tons', 50.0, 190.0, 0.0, 0.12, 0, 0, -1, -1, -1),
  (4, 'H202', 'Programmable thermostat', 'Programmable thermostat replacing a manual one', 2, 'unit', 'units', 25.0, 310.0, 25.0, 0.0, 0, -1, -1, -1, -1);
INSERT INTO PrescribedMeasureBuildings (MeasureID, BuildingType, kWhSavings, ThermsSavings, PeakDemandReduction, AllowPGE, AllowSDGE, AllowBELRAVEL) VALUES
  ('L101', 'Office', 112.0, -0.5, 0.027, -1, -1, -1),
  ('L101', 'Warehouse', 128.0, -0.3, 0.024, -1, -1, -1),
  ('H201', 'Retail', 215.0, 0.0, 0.13, -1, -1, -1);
INSERT INTO MVDefDetails (ID, Approach, Details) VALUES
  (1, 'Spot measurement', 'Measure kW of a sample of fixtures before and after the retrofit.'),
  (2, 'Short-term monitoring', 'Log operating hours with light loggers for two weeks.'),
  (3, 'Inspection', 'Verify installed quantities and nameplate data on site.'),
  (4, 'Continuous monitoring', 'Trend equipment kW with the building control system for one month.');
-- SectionID 1 load, 2 hours, 4 equipment; CalcMethodID = GlobalVars.CalcMethod
INSERT INTO MVDefaults (ID, MeasureTypeID, CalcMethodID, SectionID, DetailID) VALUES
  (1, 1, 2, 1, 1),
  (2, 1, 2, 2, 2),
  (3, 1, 2, 4, 3),
  (4, 2, 2, 1, 4),
  (5, 2, 2, 2, 2),
  (6, 2, 2, 4, 3),
  (7, 8, 2, 1, 4),
  (8, 8, 2, 2, 4),
  (9, 8, 2, 4, 3);
INSERT INTO TermsAndConditions (ID, MeasureTypeID, Description) VALUES
  (1, 0, 'The customer keeps the installed equipment in service for at least five years.'),
  (2, 0, 'Equipment must be new and meet the efficiency stated in the application.');
