-- Blank village database, shipped as DB.mdb inside Data\Data.dat (SQLite, read through the JetSqlite provider).
-- Column types follow the provider's table: BIT Yes/No, TINYINT Byte, INT Long (Jet DDL "Integer"), DOUBLE, TEXT(n) COLLATE NOCASE,
-- DATETIME ('yyyy-MM-dd HH:mm:ss'), INTEGER PRIMARY KEY AUTOINCREMENT AutoNumber. Numbers and Yes/No default to 0 as
-- in the Access table designer. Tamil text is in the legacy (Diamond) font encoding of Convert_Uni2Diamond_Font;
-- *_Uni columns hold Unicode. Tables and queries that the code creates at connect time are not made here.

-- Village and licence master. One template row (VillNo 0); frmConfig's save stamps VillCode, Fasli, VillNo and the names.
CREATE TABLE Tbl_Vill (VillNo TINYINT, VIdx INT, VillCode TEXT(10) COLLATE NOCASE, Village TEXT(50) COLLATE NOCASE, VillageE TEXT(50) COLLATE NOCASE, Taluk TEXT(50) COLLATE NOCASE,
  TalukE TEXT(50) COLLATE NOCASE, District TEXT(50) COLLATE NOCASE, DistrictE TEXT(50) COLLATE NOCASE, Fasli TEXT(10) COLLATE NOCASE, Active BIT DEFAULT 0, LicenseCode TEXT(250) COLLATE NOCASE,
  LicenseExpired BIT DEFAULT 0, OpenCount INT DEFAULT 0, LicenseFrom DATETIME, LicenseTo DATETIME, PrefCode TEXT(15) COLLATE NOCASE,
  OnlineRec TINYINT, AReg_Updated_On DATETIME, Chitta_Updated_On DATETIME, Adangal_Updated_On DATETIME, AllRec TINYINT);
INSERT INTO Tbl_Vill (VillNo, VIdx, VillCode, Village, VillageE, Taluk, TalukE, District, DistrictE, Fasli, Active,
  LicenseCode, LicenseExpired, OpenCount, PrefCode, OnlineRec, AllRec) VALUES (0, 1, '', '', '', '', '', '', '', '', 1, '', 0, 0, '', 1, 0);

-- Preferences: one row, PIdx 1, with the defaults frmSettings shows for a new database.
CREATE TABLE Tbl_Pref (PIdx INT, Adangal_Nos TINYINT, Last_SFNo INT, N_Adangal_Nos TINYINT, N_Last_SFNo INT,
  SingleAdangal BIT DEFAULT 0, Con_PageNo INT DEFAULT 0, RI_Rem_Punchai BIT DEFAULT 0, RI_Rem_Nanchai BIT DEFAULT 0,
  RI_Rem_Porom BIT DEFAULT 0, Porom_Names BIT DEFAULT 0, Porom_Crops BIT DEFAULT 0, Porom_Struct BIT DEFAULT 0,
  BMA_From INT, BMP_From INT, BMA_Seq TINYINT, Print_Source BIT DEFAULT 0, From_July BIT DEFAULT 0,
  Class_Title BIT DEFAULT 0, Group_Break BIT DEFAULT 0, Page_Tot BIT DEFAULT 0, ResetSrc BIT DEFAULT 0,
  Group_Pages TINYINT, Blank_Pages_After TINYINT, FromMon TINYINT, FineAmt INT, LR_Amt DOUBLE, TwoC DOUBLE,
  Last_BillNo INT, N1 TEXT(5) COLLATE NOCASE, N2 TEXT(5) COLLATE NOCASE, N3 TEXT(5) COLLATE NOCASE, N4 TEXT(5) COLLATE NOCASE, N5 TEXT(5) COLLATE NOCASE,
  P1 TEXT(5) COLLATE NOCASE, P2 TEXT(5) COLLATE NOCASE, P3 TEXT(5) COLLATE NOCASE, P4 TEXT(5) COLLATE NOCASE, P5 TEXT(5) COLLATE NOCASE, Porom_Combine TINYINT);
INSERT INTO Tbl_Pref (PIdx, Adangal_Nos, Last_SFNo, N_Adangal_Nos, N_Last_SFNo, SingleAdangal, RI_Rem_Punchai,
  RI_Rem_Nanchai, RI_Rem_Porom, Porom_Names, Porom_Crops, Porom_Struct, BMA_From, BMP_From, BMA_Seq, Print_Source,
  From_July, Class_Title, Group_Break, Page_Tot, ResetSrc, Group_Pages, Blank_Pages_After, FromMon, FineAmt, LR_Amt,
  TwoC, Last_BillNo, Porom_Combine) VALUES (1, 1, 300, 1, 300, 0, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1, 0, 0, 0, 0, 0, 5, 7, 10, 0, 0, 0, 0);

-- Land register (one row per survey field) and its copy made by the import (same columns, SlNo a plain number).
CREATE TABLE Tbl_Adangal (SlNo INTEGER PRIMARY KEY AUTOINCREMENT, G_No INT DEFAULT 0, SFNo TEXT(10) COLLATE NOCASE, SubDiv TEXT(10) COLLATE NOCASE,
  SF_No TEXT(20) COLLATE NOCASE, LType TINYINT DEFAULT 0, Ext DOUBLE DEFAULT 0, Theervai DOUBLE DEFAULT 0, UOM TINYINT DEFAULT 0,
  LClass INT DEFAULT 0, EncNos INT DEFAULT 0, LinesAfter INT DEFAULT 0, PattaNo TEXT(20) COLLATE NOCASE, WaterRes TEXT(250) COLLATE NOCASE,
  WaterResAres DOUBLE DEFAULT 0, Remarks TEXT(250) COLLATE NOCASE, OrdNo INT DEFAULT 0, Bogam TINYINT DEFAULT 0, SrcID INT DEFAULT 0,
  RemUni TINYINT DEFAULT 0, VillNo TINYINT DEFAULT 0, AgriCensus BIT DEFAULT 0, Manual_Entry BIT DEFAULT 0,
  Name_Uni BIT DEFAULT 1, StructID INT DEFAULT 0);
CREATE TABLE Tbl_AdangalNew (SlNo INT, G_No INT DEFAULT 0, SFNo TEXT(10) COLLATE NOCASE, SubDiv TEXT(10) COLLATE NOCASE,
  SF_No TEXT(20) COLLATE NOCASE, LType TINYINT DEFAULT 0, Ext DOUBLE DEFAULT 0, Theervai DOUBLE DEFAULT 0, UOM TINYINT DEFAULT 0,
  LClass INT DEFAULT 0, EncNos INT DEFAULT 0, LinesAfter INT DEFAULT 0, PattaNo TEXT(20) COLLATE NOCASE, WaterRes TEXT(250) COLLATE NOCASE,
  WaterResAres DOUBLE DEFAULT 0, Remarks TEXT(250) COLLATE NOCASE, OrdNo INT DEFAULT 0, Bogam TINYINT DEFAULT 0, SrcID INT DEFAULT 0,
  RemUni TINYINT DEFAULT 0, VillNo TINYINT DEFAULT 0, AgriCensus BIT DEFAULT 0, Manual_Entry BIT DEFAULT 0,
  Name_Uni BIT DEFAULT 1, StructID INT DEFAULT 0);

-- Pattas, their copy (SELECT * INTO in the code), their holders, and the status kept across an import.
CREATE TABLE Tbl_Patta (PattaNo TEXT(20) COLLATE NOCASE, Patta_No INT DEFAULT 0, OwnerName TEXT(250) COLLATE NOCASE, RelationName TEXT(250) COLLATE NOCASE,
  AgriCode TINYINT DEFAULT 0, PattaType TINYINT DEFAULT 0, PM_Scheme TINYINT DEFAULT 0, PattaUni TINYINT DEFAULT 0,
  Manual_Entry BIT DEFAULT 0, AadhaarNo TEXT(12) COLLATE NOCASE, Mobiles TEXT(55) COLLATE NOCASE);
CREATE TABLE Tbl_PattaNew (PattaNo TEXT(20) COLLATE NOCASE, Patta_No INT DEFAULT 0, OwnerName TEXT(250) COLLATE NOCASE, RelationName TEXT(250) COLLATE NOCASE,
  AgriCode TINYINT DEFAULT 0, PattaType TINYINT DEFAULT 0, PM_Scheme TINYINT DEFAULT 0, PattaUni TINYINT DEFAULT 0,
  Manual_Entry BIT DEFAULT 0, AadhaarNo TEXT(12) COLLATE NOCASE, Mobiles TEXT(55) COLLATE NOCASE);
CREATE TABLE Tbl_PattaNames (PattaNo TEXT(20) COLLATE NOCASE, Patta_No INT DEFAULT 0, SlNo INT DEFAULT 0, RelationName TEXT(250) COLLATE NOCASE,
  OwnerName TEXT(250) COLLATE NOCASE, RelCode TINYINT DEFAULT 0, GenCode TINYINT DEFAULT 0, CasteCode TINYINT DEFAULT 0,
  Patta_Uni TINYINT DEFAULT 0, VillCode INT DEFAULT 0, PM_Schemes TINYINT DEFAULT 0, Manual_Entry BIT DEFAULT 0,
  AadhaarNo TEXT(12) COLLATE NOCASE, Mobiles TEXT(55) COLLATE NOCASE);
CREATE TABLE Tbl_PattaStatus (PattaNo TEXT(20) COLLATE NOCASE, Patta_No INT, OwnerName TEXT(250) COLLATE NOCASE, PattaUni TINYINT, AgriCode TINYINT,
  PattaType TINYINT, PM_Scheme TINYINT, Nos INT);

-- Crops, encroachers and structures entered per field.
CREATE TABLE Tbl_Adangal_CropNew (SF_No TEXT(30) COLLATE NOCASE, Bogam TINYINT DEFAULT 0, CropMonth TINYINT DEFAULT 0,
  SrcIdx TINYINT DEFAULT 0, CropIdx INT DEFAULT 0, CropExt DOUBLE DEFAULT 0, CultMon TINYINT DEFAULT 0,
  OrdNo INT DEFAULT 0, RowNo INT DEFAULT 0, SF_Code TEXT(20) COLLATE NOCASE, Grp_No TINYINT DEFAULT 0);
CREATE TABLE Tbl_Enc_Det (SF_N TEXT(20) COLLATE NOCASE, SlNo INT DEFAULT 0, EncName TEXT(250) COLLATE NOCASE, EncName_Uni TINYINT DEFAULT 0,
  Grp_No INT DEFAULT 0, BMemo_No INT DEFAULT 0, Sl_No INT DEFAULT 0, A_Tharam DOUBLE DEFAULT 0,
  A_Theervai DOUBLE DEFAULT 0, SF_Cod TEXT(20) COLLATE NOCASE);
CREATE TABLE Tbl_Struct_Det (SF_N TEXT(15) COLLATE NOCASE, SlNo INT DEFAULT 0, OrdNo INT DEFAULT 0, St_ID INT DEFAULT 0,
  St_Ext DOUBLE DEFAULT 0, SF_Code TEXT(20) COLLATE NOCASE, Grp_No TINYINT DEFAULT 0);

-- Older tables the code still deletes from or writes.
CREATE TABLE Tbl_AReg (SFNo TEXT(10) COLLATE NOCASE, SubDiv TEXT(10) COLLATE NOCASE, SF_No TEXT(20) COLLATE NOCASE, LType TINYINT DEFAULT 0, Ext DOUBLE DEFAULT 0,
  Theervai DOUBLE DEFAULT 0, UOM TINYINT DEFAULT 0, PattaNo TEXT(20) COLLATE NOCASE);
CREATE TABLE Tbl_Adangal_Crop (SF_No TEXT(30) COLLATE NOCASE);
CREATE TABLE Tbl_Chitta (PattaNo TEXT(20) COLLATE NOCASE);
CREATE TABLE Tbl_BMemo (SFNo TEXT(10) COLLATE NOCASE);

-- Sheets loaded by the import (A-Register, Chitta).
CREATE TABLE OnlineData (E_SFNo TEXT(15) COLLATE NOCASE, E_SubDiv TEXT(15) COLLATE NOCASE, E_SF_No TEXT(20) COLLATE NOCASE, E_LandType TEXT(50) COLLATE NOCASE, E_SoilType TEXT(20) COLLATE NOCASE,
  E_SoilQuality TEXT(10) COLLATE NOCASE, E_SoilTheervai TEXT(10) COLLATE NOCASE, E_Poromboke TEXT(100) COLLATE NOCASE, E_PattaNo TEXT(20) COLLATE NOCASE, E_PattaName TEXT(250) COLLATE NOCASE,
  E_Ext DOUBLE DEFAULT 0, E_Theervai DOUBLE DEFAULT 0, E_OrdNo INT DEFAULT 0, E_LType TINYINT DEFAULT 0,
  E_Class TINYINT DEFAULT 0, E_Source TEXT(5) COLLATE NOCASE, E_Src TINYINT DEFAULT 0, IDX INTEGER PRIMARY KEY AUTOINCREMENT,
  E_SeqNo INT DEFAULT 0);
CREATE TABLE OnlineChitta (C_PattaNo TEXT(20) COLLATE NOCASE, C_OrdNo INT DEFAULT 0, C_RelationName TEXT(250) COLLATE NOCASE, C_OwnerName TEXT(250) COLLATE NOCASE,
  C_RelCode TINYINT DEFAULT 0, C_GenCode TINYINT DEFAULT 0, C_SeqNo INT DEFAULT 0, IDX INTEGER PRIMARY KEY AUTOINCREMENT);

-- Certificates; irusal (remittance) dates and the receipts paid under them; rainfall.
CREATE TABLE Tbl_NewCert (Cert_ID INTEGER PRIMARY KEY AUTOINCREMENT, CertID INT, CertNo TEXT(15) COLLATE NOCASE, CertDate DATETIME,
  Petitioner TEXT(50) COLLATE NOCASE, RelType TINYINT, RelName TEXT(30) COLLATE NOCASE, Street TEXT(50) COLLATE NOCASE, Place TEXT(30) COLLATE NOCASE, Purpose TINYINT,
  LivingType TINYINT, HVill TINYINT, PropVal INT, BuildType TINYINT, OwnedBy TINYINT, ConnType TINYINT, DocNo TEXT(20) COLLATE NOCASE,
  SF_No TEXT(15) COLLATE NOCASE, L_Type TINYINT DEFAULT 0);
CREATE TABLE Tbl_Thandal_Mst (TNo TINYINT, TDate DATETIME, Remitted BIT DEFAULT 0, Tot_Amt DOUBLE DEFAULT 0,
  VillNo TINYINT DEFAULT 0);
INSERT INTO Tbl_Thandal_Mst (TNo, TDate) VALUES (1, '2026-07-31 00:00:00'), (2, '2026-08-31 00:00:00'),
  (3, '2026-09-30 00:00:00'), (4, '2026-10-31 00:00:00'), (5, '2026-11-30 00:00:00'), (6, '2026-12-31 00:00:00'),
  (7, '2027-01-31 00:00:00'), (8, '2027-02-28 00:00:00'), (9, '2027-03-31 00:00:00'), (10, '2027-04-30 00:00:00'),
  (11, '2027-05-31 00:00:00'), (12, '2027-06-30 00:00:00');
CREATE TABLE Tbl_Thandal_Det (T_No TINYINT, Patta_BMem_No TEXT(6) COLLATE NOCASE, Ben_Name TEXT(100) COLLATE NOCASE, Recp_No TEXT(25) COLLATE NOCASE,
  Recp_Date DATETIME, Recp_Amt DOUBLE, VillNo TINYINT, T_Date DATETIME, OrdNo TINYINT, Bill_Amt DOUBLE, BookNo TINYINT,
  Seq_No INTEGER PRIMARY KEY AUTOINCREMENT, BillCode TEXT(5) COLLATE NOCASE);
CREATE TABLE Tbl_Rain (RainDate DATETIME, Remarks TEXT(30) COLLATE NOCASE, RainDesc TEXT(250) COLLATE NOCASE);

-- Land types: 0 "select", 1 Punchai, 2 Nanchai, 3 Poromboke, 4 Manavari, 9 Natham.
CREATE TABLE Tbl_LType (LIdx TINYINT, LTName TEXT(30) COLLATE NOCASE, SeqNo TINYINT);
INSERT INTO Tbl_LType VALUES (0, '-', 0), (1, 'g[d;ir', 1), (2, 'ed;ir', 2), (3, 'g[wk;Bghf;F', 3),
  (4, 'khdhthup', 4), (9, 'ej;jk;', 5);

-- Land classes: 0 none; 1-4 the poromboke groups FrmABS names (the import adds the others).
CREATE TABLE Tbl_Class (Class_ID INT, ClassName TEXT(100) COLLATE NOCASE, ClassName_Uni TEXT(100) COLLATE NOCASE, Class_Uni TINYINT DEFAULT 0,
  Grp_IDX TINYINT DEFAULT 0, Sys BIT DEFAULT 0);
INSERT INTO Tbl_Class VALUES (0, '', '', 0, 0, 1), (1, 'jP.V.jupR', 'தீ.ஏ.தரிசு', 0, 1, 1),
  (2, 'fy;yhA;Fj;J', 'கல்லாங்குத்து', 0, 2, 1), (3, 'g[.mdhjPdk;', 'பு.அனாதீனம்', 0, 3, 1),
  (4, 'e.mdhjPdk;', 'ந.அனாதீனம்', 0, 4, 1);

-- Nanchai water sources; the import rebuilds them from the sheet.
CREATE TABLE Tbl_Source (Source_ID INT, SourceName TEXT(250) COLLATE NOCASE, Src_ID TEXT(5) COLLATE NOCASE, SrcOrd INT, IncBogam BIT DEFAULT 0);
INSERT INTO Tbl_Source VALUES (0, '', '', 0, 0);

-- Units of extent: 0 hectare (0.000), 1 hectare with square metres (0.0000), 2 acre (0.00).
CREATE TABLE Tbl_UOM (uIdx TINYINT, UName TEXT(30) COLLATE NOCASE);
INSERT INTO Tbl_UOM VALUES (0, 'b#f;Blu;'), (1, 'b#f;Blu; (r.kP)'), (2, 'Vf;fu;');

-- Relations in the chitta: 0 none, 9 institution; Rel_Sett fills RelUni of 2-5, 16, 17 and adds 18 (mother).
CREATE TABLE Tbl_Rel (WIdx TINYINT, WName TEXT(30) COLLATE NOCASE, Chitta BIT DEFAULT 0, RelUni TEXT(30) COLLATE NOCASE);
INSERT INTO Tbl_Rel VALUES (0, '-', 1, ''), (2, 'kidtp', 1, 'மனைவி'), (3, 'fztu;', 1, 'கணவர்'), (4, 'kfd;', 1, 'மகன்'),
  (5, 'kfs;', 1, 'மகள்'), (9, 'epWtdk;', 1, ''), (16, 'je;ij', 1, 'தந்தை'), (17, 'fhg;ghsu;', 1, 'காப்பாளர்');

-- Months: Monthh 1-12, MIdx from July (FromMon 7); Crops = the month's Manavari crop list (SaveCropMonths resets MIdx, Yr).
CREATE TABLE Tbl_Mon (MIdx TINYINT, Monthh TINYINT, TamMon TEXT(20) COLLATE NOCASE, Yr INT, Crops TEXT(60) COLLATE NOCASE);
INSERT INTO Tbl_Mon VALUES (7, 1, '$dtup', 2027, '20,21,22,23,24,25,26,28'), (8, 2, 'gpg;utup', 2027, '20,21,22,23,24,25,26,28'),
  (9, 3, 'khu;r;', 2027, '20,21,22,23,24,25,26,28'), (10, 4, 'Vg;uy;', 2027, '20,21,22,23,24,25,26,28'),
  (11, 5, 'Bk', 2027, '20,21,22,23,24,25,26,28'), (12, 6, '$~d;', 2027, '20,21,22,23,24,25,26,28'),
  (1, 7, '$~iy', 2026, '20,21,22,23,24,25,26,28'), (2, 8, 'Mf!;l;', 2026, '20,21,22,23,24,25,26,28'),
  (3, 9, 'brg;lk;gu;', 2026, '20,21,22,23,24,25,26,28'), (4, 10, 'mf;Blhgu;', 2026, '20,21,22,23,24,25,26,28'),
  (5, 11, 'etk;gu;', 2026, '20,21,22,23,24,25,26,28'), (6, 12, 'ork;gu;', 2026, '20,21,22,23,24,25,26,28');

-- Crops: 1-19 standard crops (Class_ID 1), 20-39 Manavari crops (2), 40-200 trees and groves (3). CropMonths = months to harvest.
CREATE TABLE Tbl_Crop (CropId INT, CropName TEXT(50) COLLATE NOCASE, Class_ID TINYINT, Std_Crops BIT DEFAULT 0, CropMonths TINYINT, CropOrd TINYINT);
INSERT INTO Tbl_Crop VALUES (1, 'bey;', 1, 1, 4, 1), (2, 'fUk;g[', 1, 1, 12, 2), (3, 'thiH', 1, 1, 12, 3),
  (4, 'kq;rs;', 1, 1, 9, 4), (5, 'fha;fwpfs;', 1, 1, 3, 5), (6, 'kyu;fs;', 1, 1, 3, 6), (7, 'jPtdg;gapu;', 1, 1, 3, 7),
  (8, 'jupR', 1, 1, 0, 8),
  (20, 'Brhsk;', 2, 0, 4, 20), (21, 'fk;g[', 2, 0, 3, 21), (22, 'BfH;tuF', 2, 0, 4, 22), (23, 'rhik', 2, 0, 3, 23),
  (24, 'tuF', 2, 0, 4, 24), (25, 'epyf;fliy', 2, 0, 4, 25), (26, 'cSe;J', 2, 0, 3, 26), (27, 'ghrpg;gaW', 2, 0, 3, 27),
  (28, 'Jtiu', 2, 0, 6, 28), (29, 'vs;', 2, 0, 3, 29), (30, 'gUj;jp', 2, 0, 6, 30), (31, 'kf;fhr;Brhsk;', 2, 0, 4, 31),
  (32, 'bfhs;S', 2, 0, 3, 32),
  (40, 'bjd;id', 3, 0, 0, 40), (41, 'kh', 3, 0, 0, 41), (42, 'g[sp', 3, 0, 0, 42), (43, 'gid', 3, 0, 0, 43),
  (44, 'Btk;g[', 3, 0, 0, 44), (45, 'rt[f;F', 3, 0, 0, 45), (46, 'Bjf;F', 3, 0, 0, 46), (47, 'ijykuk;', 3, 0, 0, 47),
  (48, 'Ke;jpup', 3, 0, 0, 48), (49, 'bfha;ah', 3, 0, 0, 49);

-- Structures on a field (St_ID 1 well, 3/4/6 other wells, 5 pump set come first in StructRestore's order).
CREATE TABLE Tbl_Struct (SIdx INT, StName TEXT(50) COLLATE NOCASE);
INSERT INTO Tbl_Struct VALUES (1, 'fpzW'), (2, 'fl;olk;'), (3, 'MH;Jis fpzW'), (4, 'FHha; fpzW'), (5, 'kpd; Bkhl;lhu;'),
  (6, 'jpwe;jbtsp fpzW'), (7, 'bfhl;lif'), (8, 'bjhl;o');

-- Building and encroachment types; 8, 10, 13-16 are not buildings (FrmCert leaves them out).
CREATE TABLE Tbl_BuildType (BIdx INT, BName TEXT(50) COLLATE NOCASE);
INSERT INTO Tbl_BuildType VALUES (0, '-'), (1, 'Tiu tPL'), (2, 'Xl;L tPL'), (3, 'jhu;R tPL'), (4, 'rpbkz;l; XL tPL'),
  (5, 'kho tPL'), (6, 'fil'), (7, 'bfhl;lif'), (8, 'kuA;fs;'), (9, 'khl;Lf;bfhl;lif'), (10, 'gapu;'), (11, 'Bfhtpy;'),
  (12, 'Rw;Wr;Rtu;'), (13, 'Btyp'), (14, 'itf;Bfhy; Bghu;'), (15, 'vUf;FHp'), (16, 'fhyp kid');

-- Hamlets; HIdx 1 is the village itself (its name is not printed on certificates).
CREATE TABLE Tbl_HVill (HIdx TINYINT, HName TEXT(50) COLLATE NOCASE);
INSERT INTO Tbl_HVill VALUES (1, 'fpuhkk;');
