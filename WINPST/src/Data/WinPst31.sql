-- The main database (WinPst31.mdb), in SQLite for the program's Jet stand-in (stubs/OleDb).
-- Declared types are Jet's (TEXT(n), LONGTEXT for memo, LONG, DOUBLE, YESNO, DATETIME); the stand-in
-- returns values typed from them. Text columns compare without case, as in Jet.
-- This file holds the tables and the rows every main database starts with: the site options and
-- the pesticide data. The build makes the empty main database (EmptyDB\EmptyWinpst31.zip) from
-- it alone, and WinPst31.mdb from it and WinPst31Sample.sql.
-- Columns marked (guess) are not read by the present code; they are what the pesticide and
-- product grids need.

-- Read by position (SELECT *): 0 SiteName, 3 SiteShowDynamicRatings, 4 SiteRainFall, 11 SoilSurveyAreas.
CREATE TABLE SiteOptions (
  SiteName TEXT(15) COLLATE NOCASE NOT NULL PRIMARY KEY,
  SiteShowStatusBar YESNO, SiteShowToolBar YESNO, SiteShowDynamicRatings YESNO,
  SiteRainFall TEXT(4) COLLATE NOCASE, SiteStartScreen TEXT(50) COLLATE NOCASE, SiteUseSSURGODB YESNO,
  SiteSlopeGT15 YESNO, SiteHighWaterTable YESNO, SiteMacropores YESNO, SitePassWord TEXT(50) COLLATE NOCASE,
  SoilSurveyAreas LONGTEXT COLLATE NOCASE,
  SoilSORTORDER TEXT(10) COLLATE NOCASE, SoilFILTER TEXT(30) COLLATE NOCASE, SoilSHOWMAN YESNO,
  SoilSHOWPROP YESNO, SoilSHOWRATE YESNO, SoilEXPLAINTXT YESNO, SoilREPORT YESNO, SoilREC DOUBLE,
  SoilSHOWTIP YESNO, SoilRESET YESNO, ChemDB TEXT(8) COLLATE NOCASE, ChemSHOWPROP YESNO,
  ChemSHOWRATE YESNO, ChemREPORT YESNO, ChemAIREC DOUBLE, ChemAIFILTER TEXT(30) COLLATE NOCASE,
  ChemAISORT TEXT(4) COLLATE NOCASE, ChemAIMAN YESNO, ChemPRODREC DOUBLE,
  ChemPRODFILTER TEXT(30) COLLATE NOCASE, ChemPRODSORT TEXT(4) COLLATE NOCASE, ChemPRODMAN YESNO,
  ChemIRPTPDB TEXT(8) COLLATE NOCASE, ChemSHOWTIP YESNO, ChemREGPRODBTN YESNO
);

-- Saved scenarios. Read by position: 0 ID, 1 JobName. ID numbers itself when left out.
CREATE TABLE JobSafe (
  ID INTEGER PRIMARY KEY, JobName TEXT(50) COLLATE NOCASE, [Category 1] TEXT(50) COLLATE NOCASE,
  [Category 2] TEXT(50) COLLATE NOCASE, [Category 3] TEXT(50) COLLATE NOCASE
);

CREATE TABLE JobChems (
  JobName TEXT(50) COLLATE NOCASE, AI_NAME TEXT(253) COLLATE NOCASE, ProductLink TEXT(50) COLLATE NOCASE,
  PC_PCT TEXT(50) COLLATE NOCASE, PC_CODE TEXT(6) COLLATE NOCASE, HL DOUBLE, KOC DOUBLE, SOL DOUBLE,
  HumanTox DOUBLE, MATC DOUBLE, STV DOUBLE, PH DOUBLE, APP_AREA TEXT(9) COLLATE NOCASE,
  APP_METH TEXT(17) COLLATE NOCASE, APP_RATE TEXT(9) COLLATE NOCASE, HumanToxType TEXT(10) COLLATE NOCASE,
  RegNum TEXT(50) COLLATE NOCASE
);

CREATE TABLE JobSoils (
  JobName TEXT(50) COLLATE NOCASE, COMP_NAME TEXT(100) COLLATE NOCASE, STATE TEXT(2) COLLATE NOCASE,
  SSAID TEXT(3) COLLATE NOCASE, SSANAME TEXT(253) COLLATE NOCASE, MUSYM TEXT(10) COLLATE NOCASE,
  SEQNUM DOUBLE, TEXTURE TEXT(20) COLLATE NOCASE, PCT_COMP DOUBLE, SLOPEGR15 YESNO, CRACKSGR24 YESNO,
  HWT_LT_24 YESNO, HYDRO TEXT(1) COLLATE NOCASE, KFACT DOUBLE, USER_OM DOUBLE, SLOPE_L DOUBLE,
  SLOPE_H DOUBLE, WTDEPL DOUBLE, WTDEPH DOUBLE, WTKIND TEXT(10) COLLATE NOCASE, WTBEG TEXT(10) COLLATE NOCASE,
  WTEND TEXT(10) COLLATE NOCASE, H1_DEPTH DOUBLE, USER_DEPTH DOUBLE, OM_L DOUBLE, OM_H DOUBLE,
  ROCKDEPL DOUBLE, ROCKDEPH DOUBLE, PHL DOUBLE, PHH DOUBLE, SHRINKSW TEXT(8) COLLATE NOCASE,
  REF_ID DOUBLE, MUKEY TEXT(10) COLLATE NOCASE
);

-- The built-in soils, used when no soil survey database is in use.
CREATE TABLE Soil_ma (
  STATE TEXT(2) COLLATE NOCASE, SSAID TEXT(3) COLLATE NOCASE, MUSYM TEXT(10) COLLATE NOCASE,
  PCT_COMP DOUBLE, COMP_NAME TEXT(100) COLLATE NOCASE, TEXTURE TEXT(20) COLLATE NOCASE,
  HYDRO TEXT(1) COLLATE NOCASE, KFACT DOUBLE, USER_OM DOUBLE, USER_DEPTH DOUBLE, SLOPEGR15 YESNO,
  CRACKSGR24 YESNO, HWT_LT_24 YESNO, H1_DEPTH DOUBLE, OM_H DOUBLE, OM_L DOUBLE, PHH DOUBLE, PHL DOUBLE,
  ROCKDEPH DOUBLE, ROCKDEPL DOUBLE, SEQNUM DOUBLE, SHRINKSW TEXT(8) COLLATE NOCASE, SLOPE_H DOUBLE,
  SLOPE_L DOUBLE, SSANAME TEXT(253) COLLATE NOCASE, WTBEG TEXT(10) COLLATE NOCASE, WTDEPH DOUBLE,
  WTDEPL DOUBLE, WTEND TEXT(10) COLLATE NOCASE, WTKIND TEXT(10) COLLATE NOCASE, MUKEY TEXT(10) COLLATE NOCASE
);

-- The names of soil texture codes, and of their modifiers such as GR (gravelly), for the soil grid's
-- texture tooltip.
CREATE TABLE TALA (
  TEXTURE TEXT(10) COLLATE NOCASE NOT NULL PRIMARY KEY, TEXTNAME TEXT(50) COLLATE NOCASE
);

INSERT INTO TALA VALUES
  ('S', 'sand'), ('FS', 'fine sand'), ('LS', 'loamy sand'), ('LFS', 'loamy fine sand'),
  ('SL', 'sandy loam'), ('FSL', 'fine sandy loam'), ('L', 'loam'), ('SIL', 'silt loam'), ('SI', 'silt'),
  ('SCL', 'sandy clay loam'), ('CL', 'clay loam'), ('SICL', 'silty clay loam'), ('SC', 'sandy clay'),
  ('SIC', 'silty clay'), ('C', 'clay'), ('MUCK', 'muck'), ('PEAT', 'peat'), ('MPT', 'mucky peat'),
  ('GR', 'gravelly'), ('CB', 'cobbly'), ('ST', 'stony'), ('CN', 'channery'), ('BR', 'bedrock');

-- Soils of the soil survey areas loaded from a soil survey database (WinPSTSoil.putSoilLoaded).
CREATE TABLE SoilLoaded (
  SoilLoadedID LONG NOT NULL PRIMARY KEY, STATE TEXT(2) COLLATE NOCASE, SSAID TEXT(3) COLLATE NOCASE,
  SSANAME TEXT(253) COLLATE NOCASE, MUSYM TEXT(10) COLLATE NOCASE, SEQNUM DOUBLE,
  COMP_NAME TEXT(100) COLLATE NOCASE, TEXTURE TEXT(20) COLLATE NOCASE, PCT_COMP DOUBLE, SLOPE_L DOUBLE,
  SLOPE_H DOUBLE, WTDEPL DOUBLE, WTDEPH DOUBLE, WTKIND TEXT(10) COLLATE NOCASE, WTBEG TEXT(10) COLLATE NOCASE,
  WTEND TEXT(10) COLLATE NOCASE, HYDRO TEXT(1) COLLATE NOCASE, H1_DEPTH DOUBLE, USER_DEPTH DOUBLE,
  KFACT DOUBLE, OM_L DOUBLE, OM_H DOUBLE, USER_OM DOUBLE, ROCKDEPL DOUBLE, ROCKDEPH DOUBLE, PHL DOUBLE,
  PHH DOUBLE, SHRINKSW TEXT(8) COLLATE NOCASE, SLOPEGR15 YESNO, CRACKSGR24 YESNO, HWT_LT_24 YESNO,
  TAGGED YESNO, MUKEY TEXT(10) COLLATE NOCASE
);

-- One row per loaded soil survey area: where its soils came from. All text.
CREATE TABLE SoilLoadedDB (
  SoilLoadedDBID LONG NOT NULL PRIMARY KEY, State TEXT(2) COLLATE NOCASE, Ssaid TEXT(3) COLLATE NOCASE,
  SAUseCatalog TEXT(1) COLLATE NOCASE, SAVersion TEXT(50) COLLATE NOCASE,
  SAVersionEstablished TEXT(50) COLLATE NOCASE, SourceName TEXT(255) COLLATE NOCASE,
  SourceDate TEXT(50) COLLATE NOCASE, SourceSize TEXT(50) COLLATE NOCASE, SourcePath TEXT(255) COLLATE NOCASE,
  AddDate TEXT(50) COLLATE NOCASE
);

-- Products the user picked from PRODUCTS (Data Management).
CREATE TABLE USERProducts (
  REG_NO TEXT(11) COLLATE NOCASE NOT NULL UNIQUE, PROD_NAME TEXT(70) COLLATE NOCASE,
  APP_AREA TEXT(9) COLLATE NOCASE, APP_METH TEXT(17) COLLATE NOCASE, TAGGED YESNO
);

-- The eleven pesticide tables, replaced whole by Tools > Update Pesticides from an update database
-- with the same tables and columns.

-- Active ingredients, with the application settings the user may change.
CREATE TABLE AIS (
  PC_CODE TEXT(6) COLLATE NOCASE NOT NULL PRIMARY KEY, AI_NAME TEXT(253) COLLATE NOCASE,
  APP_AREA TEXT(9) COLLATE NOCASE, APP_METH TEXT(17) COLLATE NOCASE, APP_RATE TEXT(9) COLLATE NOCASE
);

-- (guess) One row per active ingredient: its chemical name and number.
CREATE TABLE CHEMICAL (
  CHEM_ID LONG NOT NULL PRIMARY KEY, PC_CODE TEXT(6) COLLATE NOCASE, CHEMICAL TEXT(253) COLLATE NOCASE,
  CAS_NO TEXT(15) COLLATE NOCASE
);

-- (guess) The properties of each active ingredient: soil half-life (days), KOC, solubility (ppm),
-- for a pH where they depend on it (PH null where they don't).
CREATE TABLE CHEMBYPH (
  CHEM_ID LONG, PC_CODE TEXT(6) COLLATE NOCASE, PH DOUBLE, HL DOUBLE, KOC DOUBLE, SOL DOUBLE
);

-- Common and other names of each active ingredient.
CREATE TABLE CHEMNAME (
  PC_CODE TEXT(6) COLLATE NOCASE, CNAME_TYPE TEXT(10) COLLATE NOCASE, PC_NAME TEXT(253) COLLATE NOCASE,
  EPA_CNAME_Type TEXT(10) COLLATE NOCASE
);

-- Human toxicity (ppb) and fish toxicity (ppb) studies, as the Toxicity Data screen lists them.
CREATE TABLE HUMTOX (
  CHEMICAL TEXT(253) COLLATE NOCASE, CHEM_ID LONG, PC_CODE TEXT(6) COLLATE NOCASE, TOX_PPB DOUBLE,
  TOX_TYPE TEXT(10) COLLATE NOCASE, TOX_TIME TEXT(20) COLLATE NOCASE, SOURCE TEXT(50) COLLATE NOCASE,
  CANCERGRP TEXT(10) COLLATE NOCASE, QSTAR DOUBLE, OPPRFD DOUBLE, WHORFD DOUBLE, OWRFD DOUBLE,
  EPARFD DOUBLE, STUDY_NAME TEXT(100) COLLATE NOCASE, STUDY_CAS TEXT(15) COLLATE NOCASE,
  STUDY_PC TEXT(6) COLLATE NOCASE, STUDY_TIME TEXT(20) COLLATE NOCASE, COMMENT TEXT(255) COLLATE NOCASE,
  COMMENT1 TEXT(255) COLLATE NOCASE, IMPORTDATE DATETIME
);

CREATE TABLE FISHTOX (
  CHEMICAL TEXT(253) COLLATE NOCASE, CHEM_ID LONG, PC_CODE TEXT(6) COLLATE NOCASE, GT_LT TEXT(2) COLLATE NOCASE,
  TOX_PPB DOUBLE, TOX_TYPE TEXT(10) COLLATE NOCASE, TOX_TIME TEXT(20) COLLATE NOCASE,
  SOURCE TEXT(50) COLLATE NOCASE, TAXA TEXT(50) COLLATE NOCASE, NAME TEXT(100) COLLATE NOCASE,
  TAXONOMIC TEXT(100) COLLATE NOCASE, AGE TEXT(50) COLLATE NOCASE, AI_PERCENT TEXT(20) COLLATE NOCASE,
  USEPATTERN TEXT(50) COLLATE NOCASE, STUDY_NAME TEXT(100) COLLATE NOCASE, STUDY_CAS TEXT(15) COLLATE NOCASE,
  STUDY_TIME TEXT(20) COLLATE NOCASE, COMMENT TEXT(255) COLLATE NOCASE, COMMENT1 TEXT(255) COLLATE NOCASE,
  IMPORTDATE DATETIME
);

-- Products (EPA registration number REG_NO; LABEL (guess) is the number as printed on the label).
CREATE TABLE PRODUCTS (
  REG_NO TEXT(11) COLLATE NOCASE NOT NULL PRIMARY KEY, PROD_NAME TEXT(70) COLLATE NOCASE,
  APP_AREA TEXT(9) COLLATE NOCASE, APP_METH TEXT(17) COLLATE NOCASE, TAGGED YESNO,
  LABEL TEXT(20) COLLATE NOCASE
);

-- What each product holds: its active ingredients (PC_CODE, guess), their percentage and the rate.
CREATE TABLE FORMULA (
  REG_NO TEXT(11) COLLATE NOCASE, PC_CODE TEXT(6) COLLATE NOCASE, PC_PCT TEXT(13) COLLATE NOCASE,
  APP_RATE TEXT(9) COLLATE NOCASE
);

-- (guess) The type of each product, named in TYPENAME.
CREATE TABLE PRODTYPE (
  REG_NO TEXT(11) COLLATE NOCASE, TYPE_CODE TEXT(3) COLLATE NOCASE
);

CREATE TABLE TYPENAME (
  TYPE_CODE TEXT(3) COLLATE NOCASE NOT NULL PRIMARY KEY, TYPE_DESC TEXT(50) COLLATE NOCASE
);

-- The version and dates of the pesticide data; a main database holds one row.
CREATE TABLE PesticideDataVersion (
  PDVersionDataVersion TEXT(20) COLLATE NOCASE, PDVersionPestPropDate DATETIME,
  PDVersionHumanToxDate DATETIME, PDVersionFishToxDate DATETIME, PDVersionEPARegDate DATETIME
);

INSERT INTO SiteOptions VALUES ('WINPST', 1, 1, 1, 'LOW', 'Queue', 1, 0, 0, 0, '', '',
  'COMP_NAME', '', 1, 1, 1, 0, 1, 0, 1, 0, 'AIS', 1, 1, 1, 0, '', 'NAME', 1, 0, '', 'NAME', 1, 'PRODUCTS', 1, 1);

INSERT INTO PesticideDataVersion VALUES ('2024.1', '2024-01-15', '2024-01-15', '2024-01-15', '2024-01-15');

-- Five made-up active ingredients whose properties give different ratings, and their products.
INSERT INTO AIS VALUES
  ('990001', 'Samplazine', 'Broadcast', 'Surface Applied', 'Standard'),
  ('990002', 'Mockachlor', 'Broadcast', 'Surface Applied', 'Standard'),
  ('990003', 'Exampleron', 'Broadcast', 'Soil Incorporated', 'Standard'),
  ('990004', 'Demophos', 'Banded', 'Foliar', 'Low'),
  ('990005', 'Placebomate', 'Broadcast', 'Foliar', 'Standard');

INSERT INTO CHEMICAL VALUES
  (9001, '990001', 'Samplazine', '99001-01-1'),
  (9002, '990002', 'Mockachlor', '99002-02-2'),
  (9003, '990003', 'Exampleron', '99003-03-3'),
  (9004, '990004', 'Demophos', '99004-04-4'),
  (9005, '990005', 'Placebomate', '99005-05-5');

INSERT INTO CHEMBYPH VALUES
  (9001, '990001', NULL, 60, 100, 33),
  (9002, '990002', NULL, 20, 300, 220),
  (9003, '990003', NULL, 10, 2000, 4),
  (9004, '990004', NULL, 0.5, 5000, 0.2),
  (9005, '990005', 5, 30, 40, 900),
  (9005, '990005', 7, 30, 400, 150);

INSERT INTO CHEMNAME VALUES
  ('990001', 'COMMON', 'Samplazine', 'Y'),
  ('990001', 'OTHER', 'Samplazine technical', 'N'),
  ('990002', 'COMMON', 'Mockachlor', 'Y'),
  ('990003', 'COMMON', 'Exampleron', 'Y'),
  ('990003', 'OTHER', 'Exampleuron', 'N'),
  ('990004', 'COMMON', 'Demophos', 'Y'),
  ('990005', 'COMMON', 'Placebomate', 'Y');

INSERT INTO HUMTOX (CHEMICAL, CHEM_ID, PC_CODE, TOX_PPB, TOX_TYPE, TOX_TIME, SOURCE, CANCERGRP, STUDY_NAME, IMPORTDATE) VALUES
  ('Samplazine', 9001, '990001', 3, 'MCL', 'lifetime', 'Sample data', 'C', 'Sample study 1', '2024-01-15'),
  ('Mockachlor', 9002, '990002', 40, 'HA', 'lifetime', 'Sample data', 'D', 'Sample study 2', '2024-01-15'),
  ('Exampleron', 9003, '990003', 700, 'HA', 'lifetime', 'Sample data', 'E', 'Sample study 3', '2024-01-15'),
  ('Demophos', 9004, '990004', 0.5, 'HA', 'lifetime', 'Sample data', 'D', 'Sample study 4', '2024-01-15'),
  ('Placebomate', 9005, '990005', 80, 'HA', 'lifetime', 'Sample data', 'E', 'Sample study 5', '2024-01-15');

INSERT INTO FISHTOX (CHEMICAL, CHEM_ID, PC_CODE, GT_LT, TOX_PPB, TOX_TYPE, TOX_TIME, SOURCE, TAXA, NAME, AGE, AI_PERCENT, USEPATTERN, STUDY_NAME, IMPORTDATE) VALUES
  ('Samplazine', 9001, '990001', '', 20, 'MATC', '21 days', 'Sample data', 'Fish', 'Rainbow trout', 'juvenile', '97', 'Herbicide', 'Sample study 6', '2024-01-15'),
  ('Mockachlor', 9002, '990002', '', 150, 'MATC', '21 days', 'Sample data', 'Fish', 'Fathead minnow', 'juvenile', '95', 'Herbicide', 'Sample study 7', '2024-01-15'),
  ('Exampleron', 9003, '990003', '>', 5, 'MATC', '28 days', 'Sample data', 'Fish', 'Bluegill', 'juvenile', '98', 'Herbicide', 'Sample study 8', '2024-01-15'),
  ('Demophos', 9004, '990004', '', 0.3, 'MATC', '21 days', 'Sample data', 'Fish', 'Rainbow trout', 'fry', '92', 'Insecticide', 'Sample study 9', '2024-01-15'),
  ('Placebomate', 9005, '990005', '', 800, 'MATC', '21 days', 'Sample data', 'Fish', 'Fathead minnow', 'adult', '99', 'Fungicide', 'Sample study 10', '2024-01-15');

INSERT INTO TYPENAME VALUES ('F', 'Fungicide'), ('H', 'Herbicide'), ('I', 'Insecticide');

INSERT INTO PRODUCTS VALUES
  ('099999-0001', 'Samplazine 4L', 'Broadcast', 'Surface Applied', 0, '99999-1'),
  ('099999-0002', 'Mocka-Plus Herbicide', 'Broadcast', 'Surface Applied', 0, '99999-2'),
  ('099999-0003', 'Examplex 50 WP', 'Broadcast', 'Soil Incorporated', 0, '99999-3'),
  ('099999-0004', 'Demo-Phos 8E', 'Banded', 'Foliar', 0, '99999-4'),
  ('099999-0005', 'Placebo 2F', 'Broadcast', 'Foliar', 0, '99999-5');

INSERT INTO FORMULA VALUES
  ('099999-0001', '990001', '41.0', 'Standard'),
  ('099999-0002', '990002', '33.0', 'Standard'),
  ('099999-0002', '990001', '15.0', 'Standard'),
  ('099999-0003', '990003', '50.0', 'Standard'),
  ('099999-0004', '990004', '82.0', 'Low'),
  ('099999-0005', '990005', '22.5', 'Standard');

INSERT INTO PRODTYPE VALUES
  ('099999-0001', 'H'), ('099999-0002', 'H'), ('099999-0003', 'H'), ('099999-0004', 'I'), ('099999-0005', 'F');
