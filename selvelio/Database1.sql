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
-- AltIsKalemCard.AutoCalculation works these sub-items out from the room, the garden card or the flat's card by their IDs and
-- their work items' IDs: one work item for each of its cases, one sub-item for each formula, and the rows its formulas read
-- (doors, block doors, windows, coverings, plaster, screed, fireplace). Names as its comments and log lines give them, units as its formulas give them.
-- A garden is a room named "BAHÇE" (Class2 bc); stairwell, façade and hall items sit on the flat (Class2 ms, dc, ah).
-- The highest IDs leave the sequences at 180 and 561, so new items come after them.
INSERT INTO IsKalemleri (ID, IsKalemi, Class, Class2) VALUES (42, 'Sarf Malzemesi', 'oda', NULL), (2, 'Alçıpan/Boya', 'oda', NULL),
  (3, 'Alçı Sıva', 'oda', NULL), (5, 'Parke', 'oda', NULL), (12, 'Seramik', 'oda', NULL), (18, 'Mermer', 'oda', NULL),
  (20, 'Yeşil Alçıpan Tavan', 'oda', NULL), (22, 'Şömine', 'oda', NULL), (7, 'Kapı', 'oda', NULL), (6, 'Doğrama', 'oda', NULL),
  (10, 'Sıvalı Duvar', 'oda', NULL), (21, 'Sıvalı Zemin', 'oda', NULL), (180, 'Seramik Duvar', 'oda', NULL),
  (74, 'Bahçe Zemini', 'oda', 'bc'), (72, 'Bahçe İzolasyonu', 'oda', 'bc'), (81, 'Bahçe Toprağı', 'oda', 'bc'),
  (70, 'Bahçe Sert Zemin', 'oda', 'bc'), (73, 'Bahçe Duvarı', 'oda', 'bc'), (79, 'Bahçe Çakılı', 'oda', 'bc'),
  (84, 'Bahçe Dolgusu', 'oda', 'bc'), (83, 'Bahçe Çiti', 'oda', 'bc'),
  (29, 'Merdiven Sahanlık Alçıpan/Şap', 'daire', 'ms'), (32, 'Merdiven Sahanlık Zemin', 'daire', 'ms'),
  (43, 'Merdiven Sahanlık Boya', 'daire', 'ms'), (25, 'Merdiven Sahanlık Alçı Sıva', 'daire', 'ms'), (88, 'Kapı', 'daire', 'ms'),
  (38, 'Merdiven Sahanlık Kaplama', 'daire', 'ms'),
  (45, 'Apartman Holü Alçı Sıva', 'daire', 'ah'), (44, 'Apartman Holü Boya', 'daire', 'ah'), (51, 'Apartman Holü Zemin', 'daire', 'ah'),
  (50, 'Apartman Holü Alçıpan/Şap', 'daire', 'ah'), (89, 'Kapı', 'daire', 'ah'), (56, 'Apartman Holü Kaplama', 'daire', 'ah'),
  (55, 'Blok Kapısı', 'daire', 'ah'),
  (58, 'Dış Cephe Sıva/Mantolama', 'daire', 'dc'), (65, 'Dış Cephe Boya', 'daire', 'dc'), (61, 'Dış Cephe Süpürgelik', 'daire', 'dc'),
  (69, 'Dış Cephe Denizlik', 'daire', 'dc'), (90, 'Blok Kapısı', 'daire', 'dc'), (57, 'Dış Cephe Kaplama', 'daire', 'dc');
INSERT INTO AltIsKalemleri (ID, wid, Adi, Birim1, Birim2) VALUES
  (174, 42, 'Kaba Kum/İnce Kum', 'm3', NULL), (175, 42, 'Çimento', 'kg', NULL), (180, 42, 'Su', 'litre', NULL),
  (17, 2, 'Alçıpan/Boya Duvarı', 'm2', NULL), (2, 2, 'Alçıpan/Boya Tavanı', 'm2', NULL),
  (4, 3, 'Alçı Sıva Duvarı', 'm2', NULL), (3, 3, 'Saten Alçı Sıva Tavanı', 'm2', NULL),
  (9, 5, 'Uzun/Kısa/Strip Parke', 'm2', NULL), (10, 5, 'Parke Süpürgelik', 'm', NULL), (138, 5, 'Parke Çıtası', 'm', NULL),
  (24, 12, 'Seramik Duvar', 'm2', NULL), (25, 12, 'Seramik Yer', 'm2', NULL), (27, 12, 'Seramik Süpürgelik', 'm', NULL),
  (68, 18, 'Mermer Alan', 'm2', NULL), (69, 18, 'Mermer Süpürgelik', 'm', NULL),
  (71, 20, 'Yeşil Alçıpan Tavan', 'm2', NULL), (72, 21, 'Şap', 'm2', NULL),
  (74, 22, 'Şömine Baca Uzunluk', 'm', NULL), (73, 22, 'Şömine Haznesi', 'm2', NULL),
  (12, 7, 'Kapı', 'm', NULL), (11, 6, 'Yere Kadar Doğrama', 'm2', NULL), (39, 6, 'Yere Kadar Olmayan Doğrama', 'm2', NULL),
  (40, 6, 'Doğrama Genişlik', 'm', NULL), (15, 10, 'Kara Sıva', 'm2', NULL), (16, 10, 'Saten Alçı', 'm2', NULL),
  (560, 180, 'Seramik Duvar Sıvası', 'm2', NULL), (561, 180, 'Mermer Sıva', 'm2', NULL),
  (244, 74, 'Bahçe Şap', 'm2', NULL), (237, 72, 'Bahçe İzolasyon Alanı', 'm2', NULL), (238, 72, 'Bahçe İzolasyon Baskı Çıtası', 'm', NULL),
  (253, 81, 'Bahçe Toprağı', 'm3', NULL), (230, 70, 'Bahçe Sert Zemin Kaplama', 'm2', NULL), (232, 70, 'Bahçe Sert Zemin Süpürgelik', 'm', NULL),
  (274, 73, 'Bahçe Parapet Duvar', 'm2', NULL), (240, 73, 'Bahçe Duvar Kaplama/Sıva/Boya', 'm2', NULL),
  (242, 73, 'Bahçe Duvar Üstü Hatıl', 'm', NULL), (251, 79, 'Bahçe Çakılı', 'm3', 'ton'), (257, 84, 'Bahçe Dolgu Hacmi', 'm3', NULL),
  (256, 83, 'Bahçe Çiti', 'm', NULL),
  (92, 29, 'Merdiven Sahanlık Alçıpan/Şap', 'm2', NULL), (96, 32, 'Merdiven Sahanlık Zemin Kaplama', 'm2', NULL),
  (202, 32, 'Merdiven Sahanlık Süpürgelik', 'm', NULL), (185, 43, 'Merdiven Sahanlık Boya Duvar', 'm2', NULL),
  (184, 43, 'Merdiven Sahanlık Boya Tavan', 'm2', NULL), (85, 25, 'Merdiven Sahanlık Kaba Alçı Sıva Duvar', 'm2', NULL),
  (84, 25, 'Merdiven Sahanlık Kaba Alçı Sıva Tavan', 'm2', NULL), (276, 88, 'Kapı', 'm', NULL),
  (111, 38, 'Merdiven Sahanlık Kaplama', 'm2', NULL),
  (189, 45, 'Apartman Holü Kaba Alçı Sıva Duvar', 'm2', NULL), (188, 45, 'Apartman Holü Kaba Alçı Sıva Tavan', 'm2', NULL),
  (187, 44, 'Apartman Holü Boya Duvar', 'm2', NULL), (186, 44, 'Apartman Holü Boya Tavan', 'm2', NULL),
  (199, 51, 'Apartman Holü Zemin Kaplama', 'm2', NULL), (203, 51, 'Apartman Holü Süpürgelik', 'm', NULL),
  (182, 50, 'Apartman Holü Alçıpan/Şap', 'm2', NULL), (277, 89, 'Kapı', 'm', NULL), (206, 56, 'Apartman Holü Kaplama', 'm2', NULL),
  (204, 55, 'Blok Kapısı Genişlik', 'm', NULL), (205, 55, 'Blok Kapısı Yükseklik', 'm', NULL),
  (217, 58, 'Dış Cephe Karasıva/Mozaik Sıva/Mantolama', 'm2', NULL), (225, 65, 'Dış Cephe Boya', 'm2', NULL),
  (221, 61, 'Dış Cephe Süpürgelik', 'm', NULL), (229, 69, 'Dış Cephe Denizlik', 'm', NULL),
  (278, 90, 'Blok Kapısı Yükseklik', 'm', NULL), (279, 90, 'Blok Kapısı Genişlik', 'm', NULL), (214, 57, 'Dış Cephe Kaplama', 'm2', NULL);
