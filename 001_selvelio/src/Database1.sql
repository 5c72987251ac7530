-- Schema of Database1.mdb, which the build makes as an SQLite file (see stubs/OleDb). Columns are those DBFunctions uses.
CREATE TABLE Companies (ID INTEGER PRIMARY KEY, Name TEXT, Adress TEXT, VergiNo INTEGER, Tel TEXT, Email TEXT, Web TEXT, Fax TEXT);
CREATE TABLE Odalar (ID INTEGER PRIMARY KEY AUTOINCREMENT, Adi TEXT, [kapisi sayilirmi] BOOLEAN);
CREATE TABLE IsKalemleri (ID INTEGER PRIMARY KEY AUTOINCREMENT, IsKalemi TEXT, Class TEXT, Class2 TEXT);
CREATE TABLE AltIsKalemleri (ID INTEGER PRIMARY KEY AUTOINCREMENT, wid INTEGER, Adi TEXT, Birim1 TEXT, Birim2 TEXT, Birim3 TEXT);
CREATE TABLE KABAINS (ID INTEGER PRIMARY KEY AUTOINCREMENT, Isler TEXT);
CREATE TABLE KABAINS2 (ID INTEGER PRIMARY KEY AUTOINCREMENT, wid INTEGER, AltIsler TEXT);
CREATE TABLE KABAINS3 (ID INTEGER PRIMARY KEY AUTOINCREMENT, wid INTEGER, AltAltIsler TEXT, Birim TEXT, Birim2 TEXT, Birim3 TEXT);
CREATE TABLE Cins_Kamyon (ID INTEGER PRIMARY KEY AUTOINCREMENT, Cins TEXT);
CREATE TABLE Cins_IsMakine (ID INTEGER PRIMARY KEY AUTOINCREMENT, Cins TEXT);
CREATE TABLE Tuglalar (Cins TEXT, En REAL, Boy REAL, Yukseklik REAL);
-- LoadSetting_FontColor reads the colours by position 5 to 28, so this column order is fixed. Colours are Color.ToArgb values.
CREATE TABLE OptionsSettings (ID INTEGER PRIMARY KEY, Form1Font TEXT, Form1FontItalic BOOLEAN, Form1FontBold BOOLEAN, Form1FontSize REAL,
  POnColor INTEGER, PArkaColor INTEGER, ZOnColor INTEGER, ZArkaColor INTEGER, XOnColor INTEGER, XArkaColor INTEGER,
  COnColor INTEGER, CArkaColor INTEGER, VOnColor INTEGER, VArkaColor INTEGER, BOnColor INTEGER, BArkaColor INTEGER,
  DOnColor INTEGER, DArkaColor INTEGER, KOnColor INTEGER, KArkaColor INTEGER, OOnColor INTEGER, OArkaColor INTEGER,
  IOnColor INTEGER, IArkaColor INTEGER, AOnColor INTEGER, AArkaColor INTEGER, TOnColor INTEGER, TArkaColor INTEGER);
-- CompanyCard opens on company 0 and keeps at least one: the entry its Yeni button makes.
INSERT INTO Companies (ID, Name, Adress, VergiNo, Tel, Email, Web, Fax) VALUES (0, 'Yeni', 'Adres Girin', 0, '0', '', '', '0');
-- Black text on white for every kind of tree node.
INSERT INTO OptionsSettings (ID, POnColor, PArkaColor, ZOnColor, ZArkaColor, XOnColor, XArkaColor, COnColor, CArkaColor, VOnColor, VArkaColor,
  BOnColor, BArkaColor, DOnColor, DArkaColor, KOnColor, KArkaColor, OOnColor, OArkaColor, IOnColor, IArkaColor, AOnColor, AArkaColor, TOnColor, TArkaColor)
  VALUES (4, -16777216, -1, -16777216, -1, -16777216, -1, -16777216, -1, -16777216, -1, -16777216, -1,
  -16777216, -1, -16777216, -1, -16777216, -1, -16777216, -1, -16777216, -1, -16777216, -1);
-- Form1.4.vb adds trucks under the KABAINS2 items with ID 15 or 26 and machines under 16, 27, 41 to 47 and 51: one of each,
-- and new items numbered after 51 so that none of them lands on those IDs.
INSERT INTO KABAINS (ID, Isler) VALUES (1, 'Hafriyat');
INSERT INTO KABAINS2 (ID, wid, AltIsler) VALUES (15, 1, 'Kamyon'), (16, 1, 'İş Makinesi');
UPDATE sqlite_sequence SET seq = 51 WHERE name = 'KABAINS2';
-- Form1 gives a flat-level work item with ID 152, 127 or 172 machines instead of sub-items; it names them. They are listed
-- on a normal flat (Class daire, no Class2). The highest of them leaves the table's sequence at 172, so new items come after it.
INSERT INTO IsKalemleri (ID, IsKalemi, Class, Class2) VALUES (127, 'BEKSPENSER', 'daire', NULL), (152, 'BORU KALIBI', 'daire', NULL),
  (172, 'ANTENDA AHSAP KALIP', 'daire', NULL);
-- AltIsKalemCard.AutoCalculation_Kaba works these sub-items out from the Kaba İnşaat Kartı by their IDs and their parents' IDs;
-- names as its comments give them, units as its formulas give them. The highest ID leaves KABAINS3's sequence at 276.
INSERT INTO KABAINS (ID, Isler) VALUES (2, 'Temel İşleri');
INSERT INTO KABAINS2 (ID, wid, AltIsler) VALUES (7, 2, 'Temel İzolasyonu'), (8, 2, 'Perde İzolasyonu'), (10, 2, 'Drenaj'),
  (23, 2, 'Blokaj Malzemesi'), (28, 2, 'Örgülü Geotekstil'), (30, 2, 'İzolasyon Sarfiyatı'), (39, 2, 'Dolgu Sarfiyatı'), (40, 2, 'Dolgu');
INSERT INTO KABAINS3 (ID, wid, AltAltIsler, Birim) VALUES
  (63, 23, 'Blokaj Malzemesi', 'm3'),
  (66, 28, 'Örgülü Geotekstil', 'm2'),
  (28, 7, 'Temel İzolasyonu-Tuğla Duvar Alanı', 'm2'), (247, 7, 'Temel İzolasyonu-Tuğla Duvar Örülmesi', 'adet'),
  (248, 7, 'Temel İzolasyonu-Temel İzolasyonu', 'm2'), (249, 7, 'Temel İzolasyonu-Koruma Betonu', 'm3'),
  (250, 7, 'Temel İzolasyonu-Geotekstil', 'm2'),
  (251, 10, 'Drenaj-Geotekstili', 'm2'), (31, 10, 'Drenaj-Borusu', 'm'),
  (29, 8, 'Perde İzolasyonu', 'm2'), (253, 8, 'Perde İzolasyonu-Drenaj Levhası', 'm2'), (254, 8, 'Perde İzolasyonu-Geotekstil', 'm2'),
  (255, 8, 'Perde İzolasyonu-Duvar Örülmesi', 'adet'), (256, 8, 'Perde İzolasyonu-Geotekstil', 'm2'),
  (261, 40, 'Dolgu Alanı', 'm2'), (262, 40, 'Dolgu Kalınlık', 'm'),
  (276, 39, 'Dolgu Sarfiyatı-Taş', 'm3'),
  (252, 30, 'İzolasyon Sarfiyatı-Taş', 'm3'), (246, 30, 'İzolasyon Sarfiyatı-Naylon', 'm2'), (221, 30, 'İzolasyon Sarfiyatı-Kum', 'm3'),
  (222, 30, 'İzolasyon Sarfiyatı-Kum', 'm3'), (223, 30, 'İzolasyon Sarfiyatı-Çimento', 'kg'), (228, 30, 'İzolasyon Sarfiyatı-Su', 'litre');
