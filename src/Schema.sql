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

-- Intraday download: index rows marked when updated, index volume
CREATE TABLE Tss_Intra_I_Data (IDate DATETIME, Itype TEXT, Exch TEXT, Sym TEXT, Upd DOUBLE);
CREATE TABLE TSS_INTRA_V_DATA (Itime TEXT, Base DOUBLE, vBase DOUBLE);

-- News search, inbox, offers
CREATE TABLE Comp_List (Comp TEXT);
CREATE TABLE News (News_ID DOUBLE, Comp TEXT, Add_Timestamp DATETIME, News TEXT);
CREATE TABLE objn2 (Айдн DOUBLE, Дата DATETIME, Объявление TEXT);
CREATE TABLE qCompon (Объявление TEXT);

-- Ticker, alarms, combined view, orders, SMS alerts
CREATE TABLE acoes (nome TEXT, cota TEXT, [rank] DOUBLE, ask DOUBLE, prev DOUBLE);
CREATE TABLE NSECM (SCRIP TEXT, [CLOSE] DOUBLE);
CREATE TABLE Trade (CNam TEXT, CSE DOUBLE, TPrice DOUBLE, ChngP DOUBLE, AHigh DOUBLE, ASVol DOUBLE, ChngV DOUBLE, ATrades DOUBLE, ASValue DOUBLE, Trades DOUBLE, Ask DOUBLE, [Change(%)] DOUBLE);
CREATE TABLE Combined (CNam TEXT, CSE DOUBLE, TPrice DOUBLE, ChngP DOUBLE, AHigh DOUBLE, ASVol DOUBLE, ChngV DOUBLE, ATrades DOUBLE, ASValue DOUBLE, Trades DOUBLE, Ask DOUBLE, [Change(%)] DOUBLE);
CREATE TABLE EQ (EQS1 TEXT);
CREATE TABLE COM_CSV (NM TEXT, EQS1 TEXT);

-- AmiBroker exports: scrips, daily quotes as they stand and adjusted, sectors, intraday ticks
CREATE TABLE TblScripVal (ScriptName TEXT);
CREATE TABLE ABData (SCRIPNAME TEXT, [Date] DATETIME, [Open] DOUBLE, High DOUBLE, Low DOUBLE, [Close] DOUBLE, Volume DOUBLE, Id DOUBLE);
CREATE TABLE ABDataAdj (SCRIPNAME TEXT, [Date] DATETIME, [Open] DOUBLE, High DOUBLE, Low DOUBLE, [Close] DOUBLE, Volume DOUBLE, Id DOUBLE);
CREATE TABLE ABSector (SCRIPNAME TEXT, [Date] DATETIME, [Open] DOUBLE, High DOUBLE, Low DOUBLE, [Close] DOUBLE, Volume DOUBLE, Id DOUBLE);
CREATE TABLE [Intraday<ALL SCRIPT>2012] (Ticker TEXT, [Date Time] DATETIME, [Open] DOUBLE, [Close] DOUBLE, [Date] DATETIME, ID DOUBLE);
