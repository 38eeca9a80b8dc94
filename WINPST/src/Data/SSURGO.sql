-- The sample soil survey database (Sample\SSURGO.mdb), in SQLite for the program's Jet stand-in
-- (stubs/OleDb): the tables and columns of a soil survey database that the program reads, with one
-- made-up survey area. Text columns compare without case, as in Jet.
-- Its map units and components give different soil ratings: hydrologic groups A to D and a dual
-- group (B/D), a perched and an apparent high water table, a slope over 15 percent, bedrock, and
-- an organic soil (Histosols).

CREATE TABLE legend (
  lkey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, areatypename TEXT(45) COLLATE NOCASE,
  areasymbol TEXT(20) COLLATE NOCASE, areaname TEXT(135) COLLATE NOCASE
);

CREATE TABLE [SYSTEM - Mapunit Sort Specifications] (
  lseq SHORT, museq SHORT, lkey TEXT(30) COLLATE NOCASE, mukey TEXT(30) COLLATE NOCASE
);

CREATE TABLE mapunit (
  mukey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, lkey TEXT(30) COLLATE NOCASE,
  musym TEXT(6) COLLATE NOCASE, muname TEXT(175) COLLATE NOCASE
);

CREATE TABLE component (
  cokey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, mukey TEXT(30) COLLATE NOCASE, comppct_r SHORT,
  compname TEXT(60) COLLATE NOCASE, slope_l DOUBLE, slope_h DOUBLE, hydgrp TEXT(3) COLLATE NOCASE,
  taxorder TEXT(254) COLLATE NOCASE
);

-- Depths in cm; kwfact and kffact are text, as in the soil survey template.
CREATE TABLE chorizon (
  chkey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, cokey TEXT(30) COLLATE NOCASE,
  hzdept_l SHORT, hzdept_r SHORT, hzdept_h SHORT, hzdepb_r SHORT,
  kwfact TEXT(254) COLLATE NOCASE, kffact TEXT(254) COLLATE NOCASE,
  om_l DOUBLE, om_r DOUBLE, om_h DOUBLE, ph1to1h2o_l DOUBLE, ph1to1h2o_h DOUBLE,
  ph01mcacl2_l DOUBLE, ph01mcacl2_h DOUBLE, lep_l DOUBLE, lep_r DOUBLE, lep_h DOUBLE
);

CREATE TABLE chtexturegrp (
  chtgkey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, chkey TEXT(30) COLLATE NOCASE,
  texture TEXT(30) COLLATE NOCASE, rvindicator TEXT(3) COLLATE NOCASE
);

CREATE TABLE corestrictions (
  corestrictkey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, cokey TEXT(30) COLLATE NOCASE,
  reskind TEXT(254) COLLATE NOCASE, resdept_l SHORT, resdept_r SHORT, resdept_h SHORT
);

CREATE TABLE comonth (
  comonthkey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, cokey TEXT(30) COLLATE NOCASE, monthseq SHORT,
  month TEXT(9) COLLATE NOCASE
);

-- No cokey here: the program's wet-month query names cokey without its table.
CREATE TABLE cosoilmoist (
  cosoilmoistkey TEXT(30) COLLATE NOCASE NOT NULL PRIMARY KEY, comonthkey TEXT(30) COLLATE NOCASE,
  soimoistdept_l SHORT, soimoistdept_r SHORT, soimoistdept_h SHORT, soimoiststat TEXT(254) COLLATE NOCASE
);

-- saverest is kept as text: the program compares it as text with what it stored at loading.
CREATE TABLE sacatalog (
  areasymbol TEXT(20) COLLATE NOCASE, areaname TEXT(135) COLLATE NOCASE, saversion LONG,
  saverest TEXT(30) COLLATE NOCASE
);

INSERT INTO legend VALUES ('99901', 'Non-MLRA Soil Survey Area', 'MA999', 'Sample County, Massachusetts');
INSERT INTO sacatalog VALUES ('MA999', 'Sample County, Massachusetts', 3, '2023-10-01');

INSERT INTO mapunit VALUES
  ('999101', '99901', 'AbA', 'Alderbrook fine sandy loam, 0 to 3 percent slopes'),
  ('999102', '99901', 'ShB', 'Sandhollow loamy sand, 3 to 8 percent slopes'),
  ('999103', '99901', 'StD', 'Stonyridge-Rock outcrop complex, 15 to 25 percent slopes'),
  ('999104', '99901', 'Pm', 'Peatmeadow muck');
INSERT INTO [SYSTEM - Mapunit Sort Specifications] VALUES
  (1, 1, '99901', '999101'), (1, 2, '99901', '999102'), (1, 3, '99901', '999103'), (1, 4, '99901', '999104');

INSERT INTO component VALUES
  ('9991011', '999101', 85, 'Alderbrook', 0, 3, 'B', 'Inceptisols'),
  ('9991012', '999101', 15, 'Wetspot', 0, 2, 'B/D', 'Inceptisols'),
  ('9991021', '999102', 100, 'Sandhollow', 3, 8, 'A', 'Entisols'),
  ('9991031', '999103', 75, 'Stonyridge', 15, 25, 'C', 'Inceptisols'),
  ('9991032', '999103', 25, 'Rock outcrop', 15, 35, 'D', NULL),
  ('9991041', '999104', 95, 'Peatmeadow', 0, 1, 'D', 'Histosols');

INSERT INTO chorizon VALUES
  -- Alderbrook: no erodibility on the surface layer, so the one below gives it.
  ('99910111', '9991011', 0, 0, 0, 23, NULL, NULL, 1, 2, 3, 5.1, 6.5, NULL, NULL, 0, 1.5, 2.9),
  ('99910112', '9991011', 20, 23, 25, 80, '.28', '.32', 0.1, 0.5, 1, 5.1, 6.5, NULL, NULL, 0, 1.5, 2.9),
  ('99910121', '9991012', 0, 0, 0, 20, '.24', '.24', 3, 5, 8, 5.6, 7.3, NULL, NULL, 0, 1, 2.9),
  ('99910211', '9991021', 0, 0, 0, 20, '.17', '.17', 0.5, 1, 2, 4.5, 6, NULL, NULL, 0, 1, 2.9),
  ('99910311', '9991031', 0, 0, 0, 15, '.24', '.28', 2, 3, 4, 5.1, 6, NULL, NULL, 3, 4.5, 5.9),
  ('99910411', '9991041', 0, 0, 0, 30, NULL, NULL, 40, 60, 80, 4.5, 5.5, 4, 5, 6, 7, 8.9);

INSERT INTO chtexturegrp VALUES
  ('999101111', '99910111', 'FSL', 'Yes'),
  ('999101121', '99910112', 'GR-SL', 'Yes'),
  ('999101211', '99910121', 'SIL', 'Yes'),
  ('999102111', '99910211', 'S', 'No'),
  ('999102112', '99910211', 'LS', 'Yes'),
  ('999103111', '99910311', 'GR-L', 'Yes'),
  ('999104111', '99910411', 'MUCK', 'Yes');

INSERT INTO corestrictions VALUES
  ('99910311', '9991031', 'Bedrock (lithic)', 50, 75, 100),
  ('99910321', '9991032', 'Bedrock (lithic)', 0, 0, 0);

-- Alderbrook: wet above a moist layer in April only (perched). Wetspot: wet from the surface
-- down, March to May (apparent, within 2 feet). Peatmeadow: wet all year.
INSERT INTO comonth VALUES
  ('9991011-04', '9991011', 4, 'April'),
  ('9991012-03', '9991012', 3, 'March'), ('9991012-04', '9991012', 4, 'April'), ('9991012-05', '9991012', 5, 'May'),
  ('9991041-01', '9991041', 1, 'January'), ('9991041-02', '9991041', 2, 'February'), ('9991041-03', '9991041', 3, 'March'),
  ('9991041-04', '9991041', 4, 'April'), ('9991041-05', '9991041', 5, 'May'), ('9991041-06', '9991041', 6, 'June'),
  ('9991041-07', '9991041', 7, 'July'), ('9991041-08', '9991041', 8, 'August'), ('9991041-09', '9991041', 9, 'September'),
  ('9991041-10', '9991041', 10, 'October'), ('9991041-11', '9991041', 11, 'November'), ('9991041-12', '9991041', 12, 'December');

INSERT INTO cosoilmoist VALUES
  ('9991011-04a', '9991011-04', 0, 15, 30, 'Moist'),
  ('9991011-04b', '9991011-04', 30, 45, 60, 'Wet'),
  ('9991011-04c', '9991011-04', 60, 100, 150, 'Moist'),
  ('9991012-03a', '9991012-03', 15, 15, 30, 'Wet'),
  ('9991012-04a', '9991012-04', 0, 15, 30, 'Wet'),
  ('9991012-05a', '9991012-05', 15, 30, 45, 'Wet'),
  ('9991041-01a', '9991041-01', 0, 0, 0, 'Wet'), ('9991041-02a', '9991041-02', 0, 0, 0, 'Wet'),
  ('9991041-03a', '9991041-03', 0, 0, 0, 'Wet'), ('9991041-04a', '9991041-04', 0, 0, 0, 'Wet'),
  ('9991041-05a', '9991041-05', 0, 0, 0, 'Wet'), ('9991041-06a', '9991041-06', 0, 15, 30, 'Wet'),
  ('9991041-07a', '9991041-07', 0, 30, 60, 'Saturation from capillary fringe'),
  ('9991041-08a', '9991041-08', 0, 30, 60, 'Saturation from capillary fringe'),
  ('9991041-09a', '9991041-09', 0, 15, 30, 'Wet'), ('9991041-10a', '9991041-10', 0, 0, 0, 'Wet'),
  ('9991041-11a', '9991041-11', 0, 0, 0, 'Wet'), ('9991041-12a', '9991041-12', 0, 0, 0, 'Wet');
