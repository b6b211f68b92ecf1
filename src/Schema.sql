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
-- Portfolio: commission tariffs, accounts and their brokerage, scrips, lot sizes, the entries
CREATE TABLE tblPF (gcName TEXT PRIMARY KEY, clCom DOUBLE);
CREATE TABLE Setting (BOID TEXT PRIMARY KEY, Brok DOUBLE);
-- The backup writes and restores Scriplst's 18 fields by position; its SQL names only C_Nam.
CREATE TABLE Scriplst (ID DOUBLE, F1 DATETIME, C_Nam TEXT, F3 TEXT, F4 DOUBLE, F5 DOUBLE, F6 DOUBLE, F7 DOUBLE, F8 DOUBLE, F9 DOUBLE, F10 DOUBLE, F11 DOUBLE, F12 DOUBLE, F13 DOUBLE, F14 DOUBLE, F15 DOUBLE, F16 TEXT, F17 TEXT);
CREATE TABLE BSENSELIST (C_NAM TEXT PRIMARY KEY, Lot DOUBLE);
-- Number fields default to 0, as Access's do: the entries leave out the amounts they do not use.
-- S_NO, the settlement number, stays empty until a recalculation gives one.
CREATE TABLE Account (Trd_Dt DATETIME, Trd_ID DOUBLE DEFAULT 0, ID INTEGER PRIMARY KEY, C_Nam TEXT, BSD TEXT, Qt DOUBLE DEFAULT 0, Pr DOUBLE DEFAULT 0, Cr DOUBLE DEFAULT 0, Rate DOUBLE DEFAULT 0, oRate DOUBLE DEFAULT 0, Brok DOUBLE DEFAULT 0, Tk DOUBLE DEFAULT 0, ComT DOUBLE DEFAULT 0, BalQt DOUBLE DEFAULT 0, XQt DOUBLE DEFAULT 0, Pft DOUBLE DEFAULT 0, Profit DOUBLE DEFAULT 0, S_NO DOUBLE, SET_DT DATETIME, BOID TEXT, Remark TEXT);
-- Portfolio summary
CREATE TABLE EQData (ClaimNo TEXT, Portfolio_No TEXT, [Transaction] TEXT, Margin DOUBLE, Balance DOUBLE, Number_Of_Shares DOUBLE, Paid_Rec DOUBLE, Nominal DOUBLE, Comissions DOUBLE, Total_Nominal DOUBLE, Last_Transaction_Price DOUBLE);
-- Portfolio window: the profit rate, the holdings query's tables and the day list
CREATE TABLE PF (AV_BPF DOUBLE);
CREATE TABLE L (KodeBarang TEXT PRIMARY KEY, NamaBarang TEXT, HargaBeli DOUBLE, HargaJual DOUBLE, Satuan TEXT, StockAwal DOUBLE, Golongan1 TEXT);
CREATE TABLE DJ (NoFaktur TEXT, KodeBarang TEXT, Qty DOUBLE);
CREATE TABLE J (NoFaktur TEXT PRIMARY KEY, TanggalTransaksi DATETIME);
CREATE TABLE CSP (KodeBarang TEXT, StockAwal DOUBLE);
CREATE TABLE BM (KodeBarang TEXT, Qty DOUBLE);
CREATE TABLE P (JenisPromosi TEXT, KodeBarang TEXT, ProgramPromosi TEXT, Tanggal DATETIME, HS DOUBLE);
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
-- The analysis window's price, volume and change filter lists (one column each).
CREATE TABLE lastprice (lastprice TEXT);
CREATE TABLE totalvolume (totalvolume TEXT);
CREATE TABLE netchange (netchange TEXT);

-- Data update (frmUpdate): the censor's companies, prices, news texts and links
CREATE TABLE companies (name TEXT, fullname TEXT, dhalt TEXT, dspread TEXT, v5 DOUBLE, v6 DOUBLE, v7 DOUBLE, v8 DOUBLE, v9 DOUBLE, v10 DOUBLE);
CREATE TABLE prices (dname TEXT, p2 DOUBLE, p3 DOUBLE, p4 DOUBLE, p5 DOUBLE, p6 DOUBLE, p7 DOUBLE);
CREATE TABLE tt (t1 TEXT, t2 TEXT, t3 TEXT);
CREATE TABLE links (ldate TEXT, link TEXT);
