-- D.pdat: the program's data file (SQLite, opened through the Jet stand-in in stubs/OleDb.vb).
-- The tables and columns that the program's visible SQL names; the build makes the file from this.
CREATE TABLE tAdmins (pUser TEXT, pPass TEXT);
INSERT INTO tAdmins (pUser, pPass) VALUES ('admin', '');

-- Position sizing, dividend calculator
CREATE TABLE TB_SCRIP (SCRIP_NAME TEXT PRIMARY KEY, LOT DOUBLE);
CREATE TABLE company (cname TEXT PRIMARY KEY, FV DOUBLE);
CREATE TABLE syreren (cname TEXT, [Date] DATETIME, ltp DOUBLE);
CREATE TABLE commission (id INTEGER PRIMARY KEY, rate DOUBLE);

-- Face value change: scrip names and the scrip's tables
CREATE TABLE PSN (NNam TEXT PRIMARY KEY);
CREATE TABLE PFV (Scrip_Name TEXT, FV DOUBLE, ML DOUBLE);
CREATE TABLE PDL (Old DOUBLE, New_ DOUBLE, Rate DOUBLE, ChngDate DATETIME, Scrip_Name TEXT, Type TEXT);
CREATE TABLE PChng (Old DOUBLE, New_ DOUBLE, Rate DOUBLE, FVC DOUBLE, ChngDate DATETIME, Scrip_Name TEXT);
CREATE TABLE PLD (Scrip_Name TEXT, PDate DATETIME, [Close] DOUBLE);
CREATE TABLE PNR (Scrip_Name TEXT);
CREATE TABLE PCH (Scrip_Name TEXT);
CREATE TABLE POB (Scrip_Name TEXT);
CREATE TABLE PSR (Scrip_Name TEXT);
CREATE TABLE PSP (Scrip_Name TEXT);
CREATE TABLE PTD (Scrip_Name TEXT);
CREATE TABLE PBn (Scrip_Name TEXT);

-- Main window: the latest trading day
CREATE TABLE ICIW_EDPLspt (DayNum DATETIME);
-- OHLC analysis: the scrip list (each entry names a scrip's table) and the benchmark's table;
-- a scrip's table has the same columns as BSE_SENSEX, read by position.
CREATE TABLE MarketCode (MarketCode TEXT);
CREATE TABLE BSE_SENSEX (Dates DATETIME, High DOUBLE, Low DOUBLE, Open DOUBLE, [Close] DOUBLE, Volume DOUBLE, Scrip TEXT);
