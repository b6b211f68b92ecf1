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

-- Analysis window (frmMain): the trade list of each analysis window is the table named by its
-- caption (Analysis, novA, dvA, omv, piva, zlJs); favourite groups (one row a group: saving a
-- group again replaces its row), setups, position multiples, drawn lines, EPS history.
CREATE TABLE Analysis (pairString TEXT, type TEXT, eventDate DATETIME, closeDate DATETIME, profit DOUBLE, openVal DOUBLE, TotalCount DOUBLE, Highvalue DOUBLE, LowValue DOUBLE, float TEXT, Symbol TEXT, ROI DOUBLE, [Per Change] DOUBLE);
CREATE TABLE novA (pairString TEXT, type TEXT, eventDate DATETIME, closeDate DATETIME, profit DOUBLE, openVal DOUBLE, TotalCount DOUBLE, Highvalue DOUBLE, LowValue DOUBLE, float TEXT, Symbol TEXT, ROI DOUBLE, [Per Change] DOUBLE);
CREATE TABLE dvA (pairString TEXT, type TEXT, eventDate DATETIME, closeDate DATETIME, profit DOUBLE, openVal DOUBLE, TotalCount DOUBLE, Highvalue DOUBLE, LowValue DOUBLE, float TEXT, Symbol TEXT, ROI DOUBLE, [Per Change] DOUBLE);
CREATE TABLE omv (pairString TEXT, type TEXT, eventDate DATETIME, closeDate DATETIME, profit DOUBLE, openVal DOUBLE, TotalCount DOUBLE, Highvalue DOUBLE, LowValue DOUBLE, float TEXT, Symbol TEXT, ROI DOUBLE, [Per Change] DOUBLE);
CREATE TABLE piva (pairString TEXT, type TEXT, eventDate DATETIME, closeDate DATETIME, profit DOUBLE, openVal DOUBLE, TotalCount DOUBLE, Highvalue DOUBLE, LowValue DOUBLE, float TEXT, Symbol TEXT, ROI DOUBLE, [Per Change] DOUBLE);
CREATE TABLE zlJs (pairString TEXT, type TEXT, eventDate DATETIME, closeDate DATETIME, profit DOUBLE, openVal DOUBLE, TotalCount DOUBLE, Highvalue DOUBLE, LowValue DOUBLE, float TEXT, Symbol TEXT, ROI DOUBLE, [Per Change] DOUBLE);
CREATE TABLE tblGroups ([Group] TEXT PRIMARY KEY ON CONFLICT REPLACE, GroupSet TEXT);
CREATE TABLE Setups (Instrument TEXT, TimeFrame TEXT, SetupID TEXT, ScrollIndex DOUBLE, [%] DOUBLE);
CREATE TABLE Config (pair TEXT, periodNum DOUBLE);
CREATE TABLE trend_lines (name TEXT);
CREATE TABLE ForCharts (ID INTEGER PRIMARY KEY, StockCode TEXT, Contract DATETIME, EPS DOUBLE, Share DOUBLE, [Bidāyat al-fitra al-māliyya] TEXT);
