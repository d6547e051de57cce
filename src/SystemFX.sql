-- The SystemFX database: one table for each table of SystemFXDataSet, with its columns.
CREATE TABLE ChartStyles (RecID INTEGER PRIMARY KEY, StyleDesc TEXT);
INSERT INTO ChartStyles (RecID, StyleDesc) VALUES (0, 'Line'), (1, 'JustPricePoints'), (2, 'PricePoints'), (3, 'CandleSticks');

CREATE TABLE DrawingSettings (RecID INTEGER PRIMARY KEY AUTOINCREMENT, LineColor TEXT, LineThick BOOLEAN,
    Trend1LineColor TEXT, Trend1LineThick BOOLEAN, Trend2LineColor TEXT, Trend2LineThick BOOLEAN, LineType REAL,
    Trend1DrawMode REAL, Trend2DrawMode REAL, DrawingTool REAL, Trend1DrawArcs BOOLEAN, LastTicker REAL, curSetting INTEGER);

CREATE TABLE FXHistory (ID INTEGER PRIMARY KEY AUTOINCREMENT, TickerID INTEGER, [Date] TEXT, [Time] TEXT, [Open] DOUBLE,
    High DOUBLE, Low DOUBLE, [Close] DOUBLE, R1 DOUBLE, R2 DOUBLE, R3 DOUBLE, PP DOUBLE, S1 DOUBLE, S2 DOUBLE, S3 DOUBLE);

CREATE TABLE History (ID INTEGER PRIMARY KEY AUTOINCREMENT, TickerID INTEGER, [Date] TEXT, [Open] DOUBLE, High DOUBLE,
    Low DOUBLE, [Close] DOUBLE, Volume DOUBLE, AdjClose DOUBLE);

CREATE TABLE Settings (RecID INTEGER PRIMARY KEY AUTOINCREMENT, [Desc] TEXT, RecKey TEXT, Style INTEGER, Wide BOOLEAN,
    High BOOLEAN, MA1 SMALLINT, MA2 SMALLINT, ZigZag DOUBLE, ZigZagVisible BOOLEAN, MA1Color TEXT, MA1Visible BOOLEAN,
    MA2Color TEXT, MA2Visible BOOLEAN, ZigZagColor TEXT, MainLineColor TEXT, Progressive BOOLEAN, DecimalPlaces SMALLINT,
    Coordinates BOOLEAN, ShowPivotPoints BOOLEAN, ShowClusters BOOLEAN, DateCol TEXT, OpenCol TEXT, HighCol TEXT,
    LowCol TEXT, CloseCol TEXT, TimeCol TEXT, PPCol TEXT, R1Col TEXT, R2Col TEXT, R3Col TEXT, S1Col TEXT, S2Col TEXT,
    S3Col TEXT, ShowVolume BOOLEAN, VolMA SMALLINT);

CREATE TABLE SysSetup (ID INTEGER PRIMARY KEY AUTOINCREMENT, CLK TEXT, PID TEXT, SetupCodes TEXT, RC REAL, CodeVal TEXT,
    DVal TEXT, UserName TEXT);

CREATE TABLE Tickers (RecID INTEGER PRIMARY KEY AUTOINCREMENT, Symbol TEXT, Range REAL, [Desc] TEXT, LastTrade DOUBLE,
    LastTradeDate TEXT, LastTradeTime TEXT, Change DOUBLE, LastOpen DOUBLE, LastHigh DOUBLE, LastLow DOUBLE, Period SMALLINT,
    LastVolume INTEGER);

CREATE TABLE SavedSettings (RecID INTEGER PRIMARY KEY AUTOINCREMENT, [Desc] TEXT, RecKey TEXT, Style SMALLINT,
    Wide BOOLEAN, High BOOLEAN, MA1 SMALLINT, MA2 SMALLINT, ZigZag SMALLINT, ZigZagVisible BOOLEAN, MA1Color TEXT,
    MA2Color TEXT, ZigZagColor TEXT, LineColor TEXT, LineThick BOOLEAN, MainLineColor TEXT, Trend1LineColor TEXT,
    Trend1LineThick BOOLEAN, Trend2LineColor TEXT, Trend2LineThick BOOLEAN, LineType REAL, Progressive BOOLEAN,
    DecimalPlaces SMALLINT, Coordinates BOOLEAN, Period REAL, Trend1DrawMode REAL, Trend2DrawMode REAL, DrawingTool REAL,
    Trend1DrawArcs BOOLEAN, ShowPivotPoints BOOLEAN, ShowClusters BOOLEAN, DateCol TEXT, OpenCol TEXT, HighCol TEXT,
    LowCol TEXT, CloseCol TEXT, TimeCol TEXT, PPCol TEXT, R1Col TEXT, R2Col TEXT, R3Col TEXT, S1Col TEXT, S2Col TEXT,
    S3Col TEXT, VolMA SMALLINT);
