-- The control database, WPControl.Mdb: the company's own data (clients, supplier directory,
-- finances, diary, campaigns, checklists, reminders). The build makes the file from this script
-- with the sqlite3 tool; the program reads it through the Jet stand-in (stubs/OleDb.vb,
-- stubs/Jet.vb).
-- Jet types as SQLite declares them here: AutoNumber = INTEGER PRIMARY KEY AUTOINCREMENT, Number
-- (Long) = INTEGER, Double = DOUBLE, Currency = CURRENCY, Date/Time = DATETIME (ISO text), Text =
-- TEXT and Memo = LONGTEXT, both compared without regard to case as in Jet. Where a screen reads
-- SELECT * by position, the columns are in that order. A date "not set" is 01/01/1980.

-- One row per client; the grids read the 24 columns by position.
CREATE TABLE ClientDBs (
    DBID INTEGER PRIMARY KEY AUTOINCREMENT,
    DBName TEXT COLLATE NOCASE,
    DBDesc TEXT COLLATE NOCASE,
    Bride TEXT COLLATE NOCASE,
    Groom TEXT COLLATE NOCASE,
    WedDat DATETIME,
    Address TEXT COLLATE NOCASE,
    CliPcd TEXT COLLATE NOCASE,
    Tel TEXT COLLATE NOCASE,
    Tel2 TEXT COLLATE NOCASE,
    Mob TEXT COLLATE NOCASE,
    Email TEXT COLLATE NOCASE,
    TotalBudget CURRENCY,
    Active TEXT COLLATE NOCASE,
    CliNotes LONGTEXT COLLATE NOCASE,
    CliShoNam TEXT COLLATE NOCASE,
    CliWeb TEXT COLLATE NOCASE,
    CliFax TEXT COLLATE NOCASE,
    OriDat DATETIME,
    CamCod TEXT COLLATE NOCASE,
    CliSta TEXT COLLATE NOCASE,
    ConSenDat DATETIME,
    ConSigDat DATETIME,
    DBCreated TEXT COLLATE NOCASE
);

-- Marketing campaigns, keyed by the code the user types.
CREATE TABLE Campaigns (
    CamCod TEXT COLLATE NOCASE,
    CamDes TEXT COLLATE NOCASE,
    CamDat DATETIME,
    MoneySpent CURRENCY,
    CamNotes TEXT COLLATE NOCASE
);

-- Activation state (one row).
CREATE TABLE SupActNotes (
    ActFlg TEXT COLLATE NOCASE,
    ActKey TEXT COLLATE NOCASE,
    ActAtt INTEGER,
    ActExp TEXT COLLATE NOCASE
);

-- The planner's own details (one row).
CREATE TABLE YourDetails (
    YourName TEXT COLLATE NOCASE,
    YourTel TEXT COLLATE NOCASE,
    YourMob TEXT COLLATE NOCASE,
    YourEmail TEXT COLLATE NOCASE,
    YourWeb TEXT COLLATE NOCASE,
    YourPwd TEXT COLLATE NOCASE
);

-- Company reminders; Start is 'Y' while the reminder is live.
CREATE TABLE Remind (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Dat DATETIME,
    Txt TEXT COLLATE NOCASE,
    Start TEXT COLLATE NOCASE
);

-- The diary; the grid reads the five columns by position.
CREATE TABLE Diary (
    DryID INTEGER PRIMARY KEY AUTOINCREMENT,
    DryDat DATETIME,
    DryNam TEXT COLLATE NOCASE,
    DryTask TEXT COLLATE NOCASE,
    DryNotes TEXT COLLATE NOCASE
);

-- Client invoices.
CREATE TABLE Invoices (
    InvExpID INTEGER PRIMARY KEY AUTOINCREMENT,
    DBID INTEGER,
    InvExpDat DATETIME,
    InvExpVal CURRENCY,
    InvExpNot TEXT COLLATE NOCASE,
    InvDueDat DATETIME,
    InvPaidDat DATETIME
);

-- Client expenses; DBID 0 is a company expense.
CREATE TABLE Expenses (
    InvExpID INTEGER PRIMARY KEY AUTOINCREMENT,
    DBID INTEGER,
    InvExpDat DATETIME,
    InvExpVal CURRENCY,
    InvExpNot TEXT COLLATE NOCASE
);

-- Hours per client; the grid reads the five columns by position.
CREATE TABLE Timesheet (
    DBID INTEGER,
    TimDat DATETIME,
    NosHours DOUBLE,
    TimNot TEXT COLLATE NOCASE,
    TimNam TEXT COLLATE NOCASE
);

-- Documents of a client: the grid shows columns 1 and 2.
CREATE TABLE ClientFiles (
    DBID INTEGER,
    FilePath TEXT COLLATE NOCASE,
    DocDes TEXT COLLATE NOCASE
);

-- Company finance documents: the grid shows columns 1 and 2.
CREATE TABLE FinancialFiles (
    FinFileID INTEGER PRIMARY KEY AUTOINCREMENT,
    FilePath TEXT COLLATE NOCASE,
    DocDes TEXT COLLATE NOCASE
);

CREATE TABLE FinNotes (
    FinNot LONGTEXT COLLATE NOCASE
);

-- Filled for the finance reports.
CREATE TABLE TempFinPrint (
    InvExpTyp TEXT COLLATE NOCASE,
    DBID INTEGER,
    InvExpID INTEGER,
    InvExpDat DATETIME,
    InvExpVal CURRENCY,
    InvExpNot TEXT COLLATE NOCASE,
    InvDueDat DATETIME,
    InvPaidDat DATETIME,
    DBDesc TEXT COLLATE NOCASE
);

-- Company checklist templates.
CREATE TABLE Checklist (
    PlanNam TEXT COLLATE NOCASE,
    PlanTask TEXT COLLATE NOCASE,
    PlanTime TEXT COLLATE NOCASE
);

-- To-do areas 1-27 and the user's own categories after them, the same IDs as in the base and
-- client databases.
CREATE TABLE Category (
    CatID INTEGER PRIMARY KEY AUTOINCREMENT,
    CatNam TEXT COLLATE NOCASE
);

-- Notes of the user's own categories.
CREATE TABLE CatNotes (
    CatID INTEGER,
    CatNot LONGTEXT COLLATE NOCASE
);

-- The supplier directory.
CREATE TABLE Suppliers (
    SupID INTEGER PRIMARY KEY AUTOINCREMENT,
    SupNam TEXT COLLATE NOCASE,
    SupAdd TEXT COLLATE NOCASE,
    SupPcd TEXT COLLATE NOCASE,
    SupTel TEXT COLLATE NOCASE,
    SupFax TEXT COLLATE NOCASE,
    SupMail TEXT COLLATE NOCASE,
    SupWeb TEXT COLLATE NOCASE,
    SupCon TEXT COLLATE NOCASE,
    SupAddCon TEXT COLLATE NOCASE,
    CatID INTEGER,
    SupAvgCos CURRENCY,
    SupRat TEXT COLLATE NOCASE,
    SupNotes LONGTEXT COLLATE NOCASE DEFAULT '',
    SupGM TEXT COLLATE NOCASE
);

-- Supplier documents: the grid shows columns 1 and 2.
CREATE TABLE SupFiles (
    SupID INTEGER,
    FilePath TEXT COLLATE NOCASE,
    DocDes TEXT COLLATE NOCASE
);

CREATE TABLE Estimates (
    EstID INTEGER PRIMARY KEY AUTOINCREMENT,
    SupID INTEGER,
    CatNam TEXT COLLATE NOCASE,
    EstVal CURRENCY,
    EstDat DATETIME,
    EstNotes TEXT COLLATE NOCASE
);

-- Seed rows.
-- The 27 to-do areas, in the to-do list's order (frmToDoList.Designer.vb); their forms hold these
-- IDs.
INSERT INTO Category (CatID, CatNam) VALUES (1, 'Venue');
INSERT INTO Category (CatID, CatNam) VALUES (2, 'Ceremony');
INSERT INTO Category (CatID, CatNam) VALUES (3, 'Wedding Breakfast');
INSERT INTO Category (CatID, CatNam) VALUES (4, 'Reception');
INSERT INTO Category (CatID, CatNam) VALUES (5, 'Catering');
INSERT INTO Category (CatID, CatNam) VALUES (6, 'Honeymoon');
INSERT INTO Category (CatID, CatNam) VALUES (7, 'Wedding Night Accommodation');
INSERT INTO Category (CatID, CatNam) VALUES (8, 'Music');
INSERT INTO Category (CatID, CatNam) VALUES (9, 'Transport');
INSERT INTO Category (CatID, CatNam) VALUES (10, 'Photographer');
INSERT INTO Category (CatID, CatNam) VALUES (11, 'Videographer');
INSERT INTO Category (CatID, CatNam) VALUES (12, 'Flowers');
INSERT INTO Category (CatID, CatNam) VALUES (13, 'Wedding Rings');
INSERT INTO Category (CatID, CatNam) VALUES (14, 'Wedding Cake');
INSERT INTO Category (CatID, CatNam) VALUES (15, 'Stationery');
INSERT INTO Category (CatID, CatNam) VALUES (16, 'Wedding and Bridesmaid Dresses');
INSERT INTO Category (CatID, CatNam) VALUES (17, 'Male Formal Wear');
INSERT INTO Category (CatID, CatNam) VALUES (18, 'Hairdresser');
INSERT INTO Category (CatID, CatNam) VALUES (19, 'Makeup');
INSERT INTO Category (CatID, CatNam) VALUES (20, 'Marriage License');
INSERT INTO Category (CatID, CatNam) VALUES (21, 'Wedding Insurance');
INSERT INTO Category (CatID, CatNam) VALUES (22, 'Gift List');
INSERT INTO Category (CatID, CatNam) VALUES (23, 'Gifts for Members of the Wedding Party');
INSERT INTO Category (CatID, CatNam) VALUES (24, 'Stag Night');
INSERT INTO Category (CatID, CatNam) VALUES (25, 'Hen Night');
INSERT INTO Category (CatID, CatNam) VALUES (26, 'Rehearsal Dinner');
INSERT INTO Category (CatID, CatNam) VALUES (27, 'Miscellaneous');
