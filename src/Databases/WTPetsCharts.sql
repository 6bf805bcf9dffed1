-- Schema and seed rows of the charts database (Databases\WTPetsCharts.sdf, a SQLite file
-- reached through the SQL Server Compact stand-in). Column types match how the code reads
-- them: INTEGER -> Integer, DOUBLE/FLOAT -> Double
-- (plain REAL would come back as Single), TEXT -> String ('True'/'False' for Booleans),
-- BLOB -> Byte().
CREATE TABLE Settings (ID INTEGER PRIMARY KEY, Name TEXT, Email TEXT, Telephone TEXT,
  LastUpdate TEXT, SessionCode TEXT, LastSavePath TEXT, LastOpenPath TEXT, ChartName TEXT,
  WindowState INTEGER, Units INTEGER, FontName TEXT, TextHeight DOUBLE, AllToBlack TEXT,
  LineWidth INTEGER, PrintMarks TEXT, PrintMarkStyle INTEGER,
  formMainX INTEGER, formMainY INTEGER, formMainWidth INTEGER, formMainHeight INTEGER,
  formHelpX INTEGER, formHelpY INTEGER, formHelpWidth INTEGER, formHelpHeight INTEGER,
  formDockerX INTEGER, formDockerY INTEGER);
CREATE TABLE Charts (Name TEXT COLLATE NOCASE PRIMARY KEY, Units INTEGER NOT NULL DEFAULT 0,
  BodyLength INTEGER, BodyCir INTEGER, NeckCir INTEGER, FLegCir INTEGER, BLegCir INTEGER,
  LegSpan INTEGER, Weight INTEGER, Gender INTEGER, DateEntered TEXT, Notes TEXT,
  MeasPhoto TEXT, Image1Data BLOB);
CREATE TABLE Config (ID INTEGER PRIMARY KEY, formDockerX INTEGER, formDockerY INTEGER,
  formTextX INTEGER, formTextY INTEGER);
CREATE TABLE StyleOptions (ID INTEGER PRIMARY KEY, CollectionName TEXT, IsCollectionStyle INTEGER,
  NeckFinish INTEGER, CorsetTabStyle INTEGER);
CREATE TABLE StyleText (ID INTEGER PRIMARY KEY, NeckFinish TEXT, CorsetTabs TEXT);
CREATE TABLE StyleSettings (ID INTEGER PRIMARY KEY, TorsoCir FLOAT, BodiceGathers FLOAT);

INSERT INTO Settings VALUES (0,'','','','','',NULL,NULL,'Sample_Chart',0,0,'Verdana',0.2,'False',1,'True',0,
  0,0,1280,800, 100,100,900,700, 200,200);
INSERT INTO Config VALUES (0,200,200,200,200);
INSERT INTO Charts VALUES
 ('Sample_Chart',2,16,20,12,7,8,4,15,0,'1/1/2024','Sample measurement chart','',NULL);
