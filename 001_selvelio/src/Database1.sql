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
