-- What the shipped main database (WinPst31.mdb) holds beyond WinPst31.sql: the soils of the sample
-- soil survey area (Sample\SSURGO.mdb) as the program's own soil loading (WinPSTSoil.putSoilLoaded)
-- stored them, the area chosen in the site options, a user product and a saved scenario.
-- SourcePath is left empty: the program sets it for state "ma" at its first start.

UPDATE SiteOptions SET SoilSurveyAreas = 'Sample County, Massachusetts: MA999';

INSERT INTO SoilLoaded VALUES
  (1, 'MA', '999', 'Sample County, Massachusetts: MA999', 'AbA', 1, 'Alderbrook', 'FSL', 85, 0, 3, 1, 2, 'PERCH', 'APR', 'APR', 'B', 9, 9, 0.28, 1, 3, 2, NULL, NULL, 5.1, 6.5, 'LOW', 0, 0, 0, 0, '999101'),
  (2, 'MA', '999', 'Sample County, Massachusetts: MA999', 'AbA', 2, 'Wetspot', 'SIL', 15, 0, 2, 0, 1.5, 'APPAR', 'MAR', 'MAY', 'B', 8, 8, 0.24, 3, 8, 5, NULL, NULL, 5.6, 7.3, 'LOW', 0, 0, 0, 0, '999101'),
  (3, 'MA', '999', 'Sample County, Massachusetts: MA999', 'AbA', 2, 'Wetspot', 'SIL', 15, 0, 2, 0, 1.5, 'APPAR', 'MAR', 'MAY', 'D', 8, 8, 0.24, 3, 8, 5, NULL, NULL, 5.6, 7.3, 'LOW', 0, 0, 1, 0, '999101'),
  (4, 'MA', '999', 'Sample County, Massachusetts: MA999', 'ShB', 1, 'Sandhollow', 'LS', 100, 3, 8, NULL, NULL, '', '', '', 'A', 8, 8, 0.17, 0.5, 2, 1, NULL, NULL, 4.5, 6, 'LOW', 0, 0, 0, 0, '999102'),
  (5, 'MA', '999', 'Sample County, Massachusetts: MA999', 'StD', 1, 'Stonyridge', 'GR-L', 75, 15, 25, NULL, NULL, '', '', '', 'C', 6, 6, 0.24, 2, 4, 3, 19.6850393700787, 39.3700787401575, 5.1, 6, 'MODERATE', 1, 0, 0, 0, '999103'),
  (6, 'MA', '999', 'Sample County, Massachusetts: MA999', 'StD', 2, 'Rock outcrop', '', 25, 15, 35, NULL, NULL, '', '', '', 'D', NULL, NULL, NULL, NULL, NULL, NULL, 0, 0, NULL, NULL, '', 1, 0, 0, 0, '999103'),
  (7, 'MA', '999', 'Sample County, Massachusetts: MA999', 'Pm', 1, 'Peatmeadow', 'MUCK', 95, 0, 1, 0, 2, 'APPAR', 'JAN', 'DEC', 'D', 12, 12, 0.02, 40, 80, 60, NULL, NULL, 4, 5, 'HIGH', 0, 0, 1, 0, '999104');

INSERT INTO SoilLoadedDB VALUES (1, 'ma', '999', 'Y', '3', '2023-10-01', 'SSURGO.mdb', '', '', '', '');

INSERT INTO Soil_ma (STATE, SSAID, MUSYM, PCT_COMP, COMP_NAME, TEXTURE, HYDRO, KFACT, USER_OM, USER_DEPTH,
  SLOPEGR15, CRACKSGR24, HWT_LT_24, H1_DEPTH, OM_H, OM_L, PHH, PHL, ROCKDEPH, ROCKDEPL, SEQNUM, SHRINKSW,
  SLOPE_H, SLOPE_L, SSANAME, WTBEG, WTDEPH, WTDEPL, WTEND, WTKIND, MUKEY)
SELECT STATE, SSAID, MUSYM, PCT_COMP, COMP_NAME, TEXTURE, HYDRO, KFACT, USER_OM, USER_DEPTH,
  SLOPEGR15, CRACKSGR24, HWT_LT_24, H1_DEPTH, OM_H, OM_L, PHH, PHL, ROCKDEPH, ROCKDEPL, SEQNUM, SHRINKSW,
  SLOPE_H, SLOPE_L, SSANAME, WTBEG, WTDEPH, WTDEPL, WTEND, WTKIND, MUKEY FROM SoilLoaded ORDER BY SoilLoadedID;

INSERT INTO USERProducts VALUES ('099999-0003', 'Examplex 50 WP', 'Broadcast', 'Soil Incorporated', 0);

INSERT INTO JobSafe VALUES (1, 'Sample scenario', 'Sample', 'Corn', 'Spring');
INSERT INTO JobSoils (JobName, COMP_NAME, STATE, SSAID, SSANAME, MUSYM, SEQNUM, TEXTURE, PCT_COMP, SLOPEGR15,
  CRACKSGR24, HWT_LT_24, HYDRO, KFACT, USER_OM, SLOPE_L, SLOPE_H, WTDEPL, WTDEPH, WTKIND, WTBEG, WTEND, H1_DEPTH,
  USER_DEPTH, OM_L, OM_H, ROCKDEPL, ROCKDEPH, PHL, PHH, SHRINKSW, REF_ID, MUKEY)
SELECT 'Sample scenario', COMP_NAME, STATE, SSAID, SSANAME, MUSYM, SEQNUM, TEXTURE, PCT_COMP, SLOPEGR15,
  CRACKSGR24, HWT_LT_24, HYDRO, KFACT, USER_OM, SLOPE_L, SLOPE_H, WTDEPL, WTDEPH, WTKIND, WTBEG, WTEND, H1_DEPTH,
  USER_DEPTH, OM_L, OM_H, ROCKDEPL, ROCKDEPH, PHL, PHH, SHRINKSW, SoilLoadedID, MUKEY FROM SoilLoaded WHERE SoilLoadedID IN (1, 4);
INSERT INTO JobChems VALUES
  ('Sample scenario', 'Samplazine', 'Samplazine 4L', '41.0', '990001', 60, 100, 33, 3, 20, 2000, NULL, 'Broadcast', 'Surface Applied', 'Standard', 'MCL', '099999-0001'),
  ('Sample scenario', 'Exampleron', '*ACTIVE INGREDIENTS*', '', '990003', 10, 2000, 4, 700, 5, 10000, NULL, 'Broadcast', 'Soil Incorporated', 'Standard', 'HA', '');
