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

-- Scan window: Month Gaps (sales, their agents and cost values, net sales)
CREATE TABLE Sales (LabelName TEXT, Code TEXT, [Date] DATETIME, Cost DOUBLE);
CREATE TABLE NetSales (LabelName TEXT, Code TEXT, [Date] DATETIME, Cost DOUBLE);
CREATE TABLE Agents (ID TEXT, Name TEXT, Amount DOUBLE);
CREATE TABLE Costvalue (Code TEXT, Setting DOUBLE, Name1 TEXT, Name2 TEXT, Name3 TEXT, Ratio1 DOUBLE, Ratio2 DOUBLE, Ratio3 DOUBLE);
-- Top NAV
CREATE TABLE webA (code TEXT, mE TEXT, bot DATETIME, [day] DOUBLE, feb DOUBLE, mar DOUBLE, ChPrDif DOUBLE, v DOUBLE, t DOUBLE);
-- NAV History
CREATE TABLE ART (CNam TEXT, DLTP DOUBLE, LPE DOUBLE, YPE DOUBLE, F2011 DOUBLE, F2012 DOUBLE, F2013 DOUBLE, F2014 DOUBLE, F2015 DOUBLE, F15 DOUBLE, Amount DOUBLE);
-- AFL Folio: the watch-listed titles
CREATE TABLE list (Title TEXT);
