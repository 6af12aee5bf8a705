-- Database of NM-TZ: the tables and columns the program reads and writes, and the rows it needs
-- at start. The start makes <KB01>/TZ_DB.mdb from this file when it is missing.
CREATE TABLE t4_Beleg_TZ (t4_ID INTEGER PRIMARY KEY, t4_Mandant INTEGER, t4_Name TEXT, t4_NameZusatz TEXT,
  t4_Vorname TEXT, t4_GebName TEXT, t4_Titel TEXT, t4_Beruf TEXT, t4_Geschlecht TEXT,
  t4_GDat_TT INTEGER, t4_GDat_MM INTEGER, t4_GDat_JJ INTEGER, t4_GebOrt TEXT, t4_GebOrt2 TEXT, t4_GebOrtInd TEXT,
  t4_SDat_TT INTEGER, t4_SDat_MM INTEGER, t4_SDat_JJ INTEGER, t4_SterbOrt TEXT, t4_SterbOrt2 TEXT, t4_SterbOrtInd TEXT,
  t4_R1Dat_TT INTEGER, t4_R1Dat_MM INTEGER, t4_R1Dat_JJ INTEGER, t4_R2Dat_TT INTEGER, t4_R2Dat_MM INTEGER, t4_R2Dat_JJ INTEGER,
  t4_R1_Text TEXT, t4_R2_Text TEXT, t4_Sonstiges TEXT, t4_Druckhaus TEXT, t4_NeuDat TEXT, t4_AendDat TEXT,
  t4_Name_Search_1 varchar(25), t4_Name_Search_12 varchar(25), t4_Name_Search_13 varchar(25),
  t4_NameZ_Search_2 varchar(25), t4_NameZ_Search_22 varchar(25), t4_NameZ_Search_23 varchar(25),
  t4_GebName_Search_3 varchar(25), t4_GebName_Search_32 varchar(25), t4_GebName_Search_33 varchar(25), t4_Sammel INTEGER);
-- The work table of a selection: the columns of t4_Beleg_TZ, without a key.
CREATE TABLE w4_Beleg_TZ (t4_ID INTEGER, t4_Mandant INTEGER, t4_Name TEXT, t4_NameZusatz TEXT,
  t4_Vorname TEXT, t4_GebName TEXT, t4_Titel TEXT, t4_Beruf TEXT, t4_Geschlecht TEXT,
  t4_GDat_TT INTEGER, t4_GDat_MM INTEGER, t4_GDat_JJ INTEGER, t4_GebOrt TEXT, t4_GebOrt2 TEXT, t4_GebOrtInd TEXT,
  t4_SDat_TT INTEGER, t4_SDat_MM INTEGER, t4_SDat_JJ INTEGER, t4_SterbOrt TEXT, t4_SterbOrt2 TEXT, t4_SterbOrtInd TEXT,
  t4_R1Dat_TT INTEGER, t4_R1Dat_MM INTEGER, t4_R1Dat_JJ INTEGER, t4_R2Dat_TT INTEGER, t4_R2Dat_MM INTEGER, t4_R2Dat_JJ INTEGER,
  t4_R1_Text TEXT, t4_R2_Text TEXT, t4_Sonstiges TEXT, t4_Druckhaus TEXT, t4_NeuDat TEXT, t4_AendDat TEXT,
  t4_Name_Search_1 varchar(25), t4_Name_Search_12 varchar(25), t4_Name_Search_13 varchar(25),
  t4_NameZ_Search_2 varchar(25), t4_NameZ_Search_22 varchar(25), t4_NameZ_Search_23 varchar(25),
  t4_GebName_Search_3 varchar(25), t4_GebName_Search_32 varchar(25), t4_GebName_Search_33 varchar(25), t4_Sammel INTEGER);
CREATE TABLE s4_Search (s1_ID INTEGER PRIMARY KEY, s1_Mandant INTEGER, s1_Search varchar(25), s1_F_ID INTEGER, s1_Pos INTEGER);
CREATE TABLE b4_Basis (b4_ID INTEGER PRIMARY KEY, b4_BestKZ TEXT, b4_Bezeichnung TEXT, b4_Anzahl INTEGER);
CREATE TABLE r4_Beleg_TZ (r4_ID INTEGER PRIMARY KEY, r4_FK_t4 INTEGER, r4_FK_b4 INTEGER);
CREATE TABLE d4_Sammel (d4_ID INTEGER PRIMARY KEY, d4_Nr INTEGER, d4_Bez varchar(50));
CREATE TABLE a0_System (a0_ID INTEGER PRIMARY KEY, a0_Security INTEGER, a0_Datum TEXT, a0_Mod01 INTEGER,
  a0_MandNr INTEGER, a0_MandName TEXT, a0_MerkInfo INTEGER, a0_Monitor INTEGER, a0_Mon_PX INTEGER, a0_Mon_PY INTEGER,
  a0_MerkUpdate INTEGER, a0_Demo INTEGER, a0_Demo_Anz INTEGER, a0_Res1_Int INTEGER, a0_Res2_Int INTEGER);
CREATE TABLE a1_Mask (a1_ID INTEGER PRIMARY KEY, a1_Merk INTEGER, a1_Typ INTEGER, a1_Text TEXT, a1_Size INTEGER);
CREATE TABLE y4_Log_TZ (y4_ID INTEGER PRIMARY KEY, y4_Dat TEXT, y4_Time TEXT, y4_Modul TEXT, y4_Text TEXT,
  y4_Error TEXT, y4_R1 TEXT, y4_R2 TEXT);
INSERT INTO a0_System (a0_ID, a0_MandNr, a0_MandName, a0_MerkInfo, a0_Monitor, a0_Mon_PX, a0_Mon_PY, a0_MerkUpdate, a0_Demo)
  VALUES (1, 1, '', 0, 1, 0, 0, 5, 0);
INSERT INTO a1_Mask VALUES (1, 0, 1, 'Reserve-Datum 1', 0), (2, 0, 1, 'Reserve-Datum 2', 0),
  (3, 0, 2, 'Reserve-Text 1', 50), (4, 0, 2, 'Reserve-Text 2', 50);
