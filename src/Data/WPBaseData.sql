-- The base database, WPBaseData.mdb: the template that each client's database is copied from
-- (frmClients.5.vb:138-145), so it holds every table the wedding screens use, and the rows a new
-- wedding must start with. The build makes the file from this script with the sqlite3 tool; the
-- program reads it through the Jet stand-in (stubs/OleDb.vb, stubs/Jet.vb).
-- Jet types as SQLite declares them here: AutoNumber = INTEGER PRIMARY KEY AUTOINCREMENT, Number
-- (Long) = INTEGER, Double = DOUBLE, Currency = CURRENCY, Date/Time = DATETIME (ISO text), Text =
-- TEXT and Memo = LONGTEXT, both compared without regard to case as in Jet. Dates that the screens
-- keep as dd/MM/yyyy text ("" for none) are Text. Where a screen reads SELECT * by position, the
-- columns are in that order.

-- The wedding (one row).
CREATE TABLE Details (
    Bride TEXT COLLATE NOCASE,
    Groom TEXT COLLATE NOCASE,
    WedDat DATETIME,
    CliNotes LONGTEXT COLLATE NOCASE DEFAULT ''
);

-- The planner's details, copied from the control database (one row).
CREATE TABLE YourDetails (
    YourName TEXT COLLATE NOCASE,
    YourTel TEXT COLLATE NOCASE,
    YourMob TEXT COLLATE NOCASE,
    YourEmail TEXT COLLATE NOCASE,
    YourWeb TEXT COLLATE NOCASE,
    YourPwd TEXT COLLATE NOCASE
);

-- Wedding reminders; Start is 'Y' while the reminder is live.
CREATE TABLE Remind (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Dat DATETIME,
    Txt TEXT COLLATE NOCASE,
    Start TEXT COLLATE NOCASE
);

-- Documents of the wedding: the grid shows columns 1 and 2.
CREATE TABLE ClientFiles (
    FileID INTEGER PRIMARY KEY AUTOINCREMENT,
    FilePath TEXT COLLATE NOCASE,
    DocDes TEXT COLLATE NOCASE
);

-- The wedding's own invoices and expenses: the grids show columns 1 to 3.
CREATE TABLE Invoices (
    InvExpID INTEGER PRIMARY KEY AUTOINCREMENT,
    InvExpDat DATETIME,
    InvExpVal CURRENCY,
    InvExpNot TEXT COLLATE NOCASE
);

CREATE TABLE Expenses (
    InvExpID INTEGER PRIMARY KEY AUTOINCREMENT,
    InvExpDat DATETIME,
    InvExpVal CURRENCY,
    InvExpNot TEXT COLLATE NOCASE
);

-- Dated tasks; the grid reads the nine columns by position.
CREATE TABLE CountdownCalendar (
    CCID INTEGER PRIMARY KEY AUTOINCREMENT,
    CCDate DATETIME,
    CCAutoUser TEXT COLLATE NOCASE,
    CCAutoSource TEXT COLLATE NOCASE,
    CCText TEXT COLLATE NOCASE,
    CCInclude TEXT COLLATE NOCASE,
    CCCatID INTEGER,
    CCComFlg TEXT COLLATE NOCASE,
    CCNotes LONGTEXT COLLATE NOCASE
);

-- Day plans; the grid reads the three columns by position.
CREATE TABLE Plan (
    PlanNam TEXT COLLATE NOCASE,
    PlanTime TEXT COLLATE NOCASE,
    PlanTask TEXT COLLATE NOCASE
);

-- Checklists; a blank date is 01/01/1980.
CREATE TABLE Checklist (
    PlanNam TEXT COLLATE NOCASE,
    PlanTask TEXT COLLATE NOCASE,
    PlanTime TEXT COLLATE NOCASE DEFAULT '',
    PlanDat DATETIME DEFAULT '1980-01-01 00:00:00',
    PlanCom TEXT COLLATE NOCASE DEFAULT 'N'
);

-- To-do areas 1-27 and the user's own categories after them, the same IDs as in the control
-- database.
CREATE TABLE Category (
    CatID INTEGER PRIMARY KEY AUTOINCREMENT,
    CatNam TEXT COLLATE NOCASE
);

CREATE TABLE Budget (
    CatID INTEGER,
    Bud CURRENCY,
    Act CURRENCY,
    Diff CURRENCY,
    Paid CURRENCY,
    ToPay CURRENCY,
    Opt TEXT COLLATE NOCASE
);

CREATE TABLE BudgetOption (
    BudgetOption TEXT COLLATE NOCASE
);

-- Payments per to-do area (frmCosts); due dates are dd/MM/yyyy text, the paid and BG fields are
-- text markers. None may be Null for the budget reports.
CREATE TABLE Costs (
    CostID INTEGER PRIMARY KEY AUTOINCREMENT,
    CatID INTEGER DEFAULT 0,
    SupID INTEGER DEFAULT 0,
    TotCos CURRENCY DEFAULT 0,
    RemBal CURRENCY DEFAULT 0,
    BalDue TEXT COLLATE NOCASE DEFAULT '',
    BalFullPaid TEXT COLLATE NOCASE DEFAULT '',
    BalPayBG TEXT COLLATE NOCASE DEFAULT '',
    DepVal CURRENCY DEFAULT 0,
    DepDue TEXT COLLATE NOCASE DEFAULT '',
    DepPaid TEXT COLLATE NOCASE DEFAULT '',
    DepPayBG TEXT COLLATE NOCASE DEFAULT '',
    AddPay1 CURRENCY DEFAULT 0,
    AddPay1Due TEXT COLLATE NOCASE DEFAULT '',
    AddPay1Paid TEXT COLLATE NOCASE DEFAULT '',
    AddPay1BG TEXT COLLATE NOCASE DEFAULT '',
    AddPay2 CURRENCY DEFAULT 0,
    AddPay2Due TEXT COLLATE NOCASE DEFAULT '',
    AddPay2Paid TEXT COLLATE NOCASE DEFAULT '',
    AddPay2BG TEXT COLLATE NOCASE DEFAULT '',
    AddPay3 CURRENCY DEFAULT 0,
    AddPay3Due TEXT COLLATE NOCASE DEFAULT '',
    AddPay3Paid TEXT COLLATE NOCASE DEFAULT '',
    AddPay3BG TEXT COLLATE NOCASE DEFAULT '',
    AddPay4 CURRENCY DEFAULT 0,
    AddPay4Due TEXT COLLATE NOCASE DEFAULT '',
    AddPay4Paid TEXT COLLATE NOCASE DEFAULT '',
    AddPay4BG TEXT COLLATE NOCASE DEFAULT ''
);

-- Filled for the budget reports.
CREATE TABLE TempBudgetReport (
    CatNam TEXT COLLATE NOCASE,
    CatID INTEGER,
    AmountDue CURRENCY,
    PayType TEXT COLLATE NOCASE,
    DueDate DATETIME,
    Paid CURRENCY,
    ToPay CURRENCY
);

CREATE TABLE Misc (
    MiscNotes LONGTEXT COLLATE NOCASE
);

-- The wedding's suppliers.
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
    SupNotes LONGTEXT COLLATE NOCASE DEFAULT '',
    SupGM TEXT COLLATE NOCASE
);

-- Supplier documents: the grid shows columns 1 and 2.
CREATE TABLE SupFiles (
    SupID INTEGER,
    FilePath TEXT COLLATE NOCASE,
    DocDes TEXT COLLATE NOCASE
);

CREATE TABLE Guests (
    GuestID INTEGER PRIMARY KEY AUTOINCREMENT,
    Title TEXT COLLATE NOCASE,
    GstNam TEXT COLLATE NOCASE,
    GstAdd TEXT COLLATE NOCASE,
    Tel TEXT COLLATE NOCASE,
    Mob TEXT COLLATE NOCASE,
    Mail TEXT COLLATE NOCASE,
    Friend TEXT COLLATE NOCASE,
    Gen TEXT COLLATE NOCASE,
    Head TEXT COLLATE NOCASE,
    Adult TEXT COLLATE NOCASE,
    Child TEXT COLLATE NOCASE,
    Baby TEXT COLLATE NOCASE,
    Accom TEXT COLLATE NOCASE,
    Invite TEXT COLLATE NOCASE,
    RSVP TEXT COLLATE NOCASE,
    Attending TEXT COLLATE NOCASE,
    AttHen TEXT COLLATE NOCASE,
    AttStag TEXT COLLATE NOCASE,
    AttReh TEXT COLLATE NOCASE,
    AttRehDin TEXT COLLATE NOCASE,
    AttCer TEXT COLLATE NOCASE,
    AttBrek TEXT COLLATE NOCASE,
    AttRec TEXT COLLATE NOCASE,
    DietVeg TEXT COLLATE NOCASE,
    DietVegan TEXT COLLATE NOCASE,
    DietOth TEXT COLLATE NOCASE,
    GstKey TEXT COLLATE NOCASE,
    AltTel TEXT COLLATE NOCASE,
    GstRole TEXT COLLATE NOCASE,
    TblNo TEXT COLLATE NOCASE,
    Gift TEXT COLLATE NOCASE
);

CREATE TABLE GuestNotes (
    GuestID INTEGER,
    Notes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Seating (
    GuestID INTEGER
);

CREATE TABLE TabSetup (
    TabNum INTEGER,
    MaxGuest INTEGER
);

CREATE TABLE SeatNotes (
    Notes LONGTEXT COLLATE NOCASE
);

-- Documents of a to-do area: the grids show columns 2 and 3.
CREATE TABLE ToDoFiles (
    ToDoID INTEGER PRIMARY KEY AUTOINCREMENT,
    CatID INTEGER,
    FilePath TEXT COLLATE NOCASE,
    DocDes TEXT COLLATE NOCASE
);

-- The to-do areas, one row each.
CREATE TABLE Venue (
    SupID INTEGER,
    Accom TEXT COLLATE NOCASE,
    AccomNot TEXT COLLATE NOCASE,
    Con TEXT COLLATE NOCASE,
    ConNot TEXT COLLATE NOCASE,
    Mar TEXT COLLATE NOCASE,
    MarNot TEXT COLLATE NOCASE,
    VenueNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE
);

CREATE TABLE Ceremony (
    SupID INTEGER,
    CerLoc TEXT COLLATE NOCASE,
    CerTim TEXT COLLATE NOCASE,
    RegNam TEXT COLLATE NOCASE,
    Vow LONGTEXT COLLATE NOCASE,
    WitNam TEXT COLLATE NOCASE,
    CeremNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE
);

CREATE TABLE Breakfast (
    SupID INTEGER,
    BreakfastNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Reception (
    SupID INTEGER,
    RecLoc TEXT COLLATE NOCASE,
    RecTim TEXT COLLATE NOCASE,
    Ent TEXT COLLATE NOCASE,
    Decor TEXT COLLATE NOCASE,
    RecNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE
);

CREATE TABLE Cater (
    SupID INTEGER,
    Venue TEXT COLLATE NOCASE,
    WRMenu LONGTEXT COLLATE NOCASE,
    WRDrink LONGTEXT COLLATE NOCASE,
    WBMenu LONGTEXT COLLATE NOCASE,
    WBDrink LONGTEXT COLLATE NOCASE,
    RecMenu LONGTEXT COLLATE NOCASE,
    RecDrink LONGTEXT COLLATE NOCASE,
    CatNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE
);

CREATE TABLE Honeymoon (
    SupID INTEGER,
    HoneymoonNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Accom (
    SupID INTEGER,
    HotNam TEXT COLLATE NOCASE,
    BkRef TEXT COLLATE NOCASE,
    CheckIn TEXT COLLATE NOCASE,
    CheckOut TEXT COLLATE NOCASE,
    Brek TEXT COLLATE NOCASE,
    NightNotes LONGTEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE
);

CREATE TABLE Music (
    SupID INTEGER,
    CerMusic TEXT COLLATE NOCASE,
    CerMusicNam TEXT COLLATE NOCASE,
    WBMusic TEXT COLLATE NOCASE,
    WBMusicNam TEXT COLLATE NOCASE,
    RecMusic TEXT COLLATE NOCASE,
    RecMusicNam TEXT COLLATE NOCASE,
    MusicNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE
);

CREATE TABLE Transport (
    SupID INTEGER,
    CerBridTrans TEXT COLLATE NOCASE,
    CerGroTrans TEXT COLLATE NOCASE,
    CerOthTrans TEXT COLLATE NOCASE,
    RecBGTrans TEXT COLLATE NOCASE,
    RecOthTrans TEXT COLLATE NOCASE,
    AccBGTrans TEXT COLLATE NOCASE,
    AccOthTrans TEXT COLLATE NOCASE,
    TransportNotes LONGTEXT COLLATE NOCASE,
    TransTime TEXT COLLATE NOCASE,
    TransLoc TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE
);

CREATE TABLE Photo (
    SupID INTEGER,
    Package TEXT COLLATE NOCASE,
    PhotoTime TEXT COLLATE NOCASE,
    PhotoNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    ProfDat TEXT COLLATE NOCASE,
    OrdDat TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE
);

CREATE TABLE Video (
    SupID INTEGER,
    Package TEXT COLLATE NOCASE,
    PhotoTime TEXT COLLATE NOCASE,
    PhotoNotes LONGTEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    OrdDat TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE
);

CREATE TABLE Flowers (
    SupID INTEGER,
    BBouNum INTEGER,
    BBouDes TEXT COLLATE NOCASE,
    BMBouNum INTEGER,
    BMBouDes TEXT COLLATE NOCASE,
    FGPosNum INTEGER,
    FGPosDes TEXT COLLATE NOCASE,
    ButNum INTEGER,
    ButDes TEXT COLLATE NOCASE,
    RegNum INTEGER,
    RegDes TEXT COLLATE NOCASE,
    RecNum INTEGER,
    RecDes TEXT COLLATE NOCASE,
    TableNum INTEGER,
    TableDes TEXT COLLATE NOCASE,
    CakeNum INTEGER,
    CakeDes TEXT COLLATE NOCASE,
    AltarNum INTEGER,
    AltarDes TEXT COLLATE NOCASE,
    PewNum INTEGER,
    PewDes TEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    FlowerNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Rings (
    SupID INTEGER,
    BRingSiz TEXT COLLATE NOCASE,
    BRingTyp TEXT COLLATE NOCASE,
    GRingSiz TEXT COLLATE NOCASE,
    GRingTyp TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    RingNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Cake (
    SupID INTEGER,
    TierNum INTEGER,
    Tier1 TEXT COLLATE NOCASE,
    Tier2 TEXT COLLATE NOCASE,
    Tier3 TEXT COLLATE NOCASE,
    Tier4 TEXT COLLATE NOCASE,
    Tier5 TEXT COLLATE NOCASE,
    CakeSt TEXT COLLATE NOCASE,
    CakeBox TEXT COLLATE NOCASE,
    CakeBoxNum INTEGER,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    CakeNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Stationery (
    SupID INTEGER,
    KeepDatNum INTEGER,
    KeepDatDes TEXT COLLATE NOCASE,
    InvNum INTEGER,
    InvDes TEXT COLLATE NOCASE,
    EInvNum INTEGER,
    EInvDes TEXT COLLATE NOCASE,
    ThankNum INTEGER,
    ThankDes TEXT COLLATE NOCASE,
    PlaceNum INTEGER,
    PlaceDes TEXT COLLATE NOCASE,
    TableNum INTEGER,
    TableDes TEXT COLLATE NOCASE,
    MenuNum INTEGER,
    MenuDes TEXT COLLATE NOCASE,
    OOSNum INTEGER,
    OOSDes TEXT COLLATE NOCASE,
    OtherNum INTEGER,
    OtherDes TEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    ProvBkDat TEXT COLLATE NOCASE,
    BkCon TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    StationeryNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Dress (
    SupID INTEGER,
    BDressCos CURRENCY,
    BDressDes TEXT COLLATE NOCASE,
    BVeilCos CURRENCY,
    BVeilDes TEXT COLLATE NOCASE,
    BTiaCos CURRENCY,
    BTiaDes TEXT COLLATE NOCASE,
    BShoeCos CURRENCY,
    BShoeDes TEXT COLLATE NOCASE,
    BJewelCos CURRENCY,
    BJewelDes TEXT COLLATE NOCASE,
    BLinCos CURRENCY,
    BLinDes TEXT COLLATE NOCASE,
    BHairCos CURRENCY,
    BHairDes TEXT COLLATE NOCASE,
    BMDressCos CURRENCY,
    BMDressNum INTEGER,
    BMDressDes TEXT COLLATE NOCASE,
    BMShoeCos CURRENCY,
    BMShoeNum INTEGER,
    BMShoeDes TEXT COLLATE NOCASE,
    BMJewelCos CURRENCY,
    BMJewelNum INTEGER,
    BMJewelDes TEXT COLLATE NOCASE,
    BMHairCos CURRENCY,
    BMHairNum INTEGER,
    BMHairDes TEXT COLLATE NOCASE,
    OrdDat TEXT COLLATE NOCASE,
    OrdDat2 TEXT COLLATE NOCASE,
    FitDat TEXT COLLATE NOCASE,
    FitDat2 TEXT COLLATE NOCASE,
    AltDat TEXT COLLATE NOCASE,
    AltFitDat TEXT COLLATE NOCASE,
    AltDat2 TEXT COLLATE NOCASE,
    AltFitDat2 TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    DressNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE MaleWear (
    SupID INTEGER,
    GroomHB TEXT COLLATE NOCASE,
    GroomDes TEXT COLLATE NOCASE,
    BMHB TEXT COLLATE NOCASE,
    BMNum INTEGER,
    BMDes TEXT COLLATE NOCASE,
    FotBHB TEXT COLLATE NOCASE,
    FotBNum INTEGER,
    FotBDes TEXT COLLATE NOCASE,
    FotGHB TEXT COLLATE NOCASE,
    FotGNum INTEGER,
    FotGDes TEXT COLLATE NOCASE,
    UsherHB TEXT COLLATE NOCASE,
    UsherNum INTEGER,
    UsherDes TEXT COLLATE NOCASE,
    OtherHB TEXT COLLATE NOCASE,
    OtherNum INTEGER,
    OtherDes TEXT COLLATE NOCASE,
    PurDat TEXT COLLATE NOCASE,
    HireBkCon TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    RetDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    RetWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    MaleWearNotes LONGTEXT COLLATE NOCASE,
    FitDat TEXT COLLATE NOCASE
);

CREATE TABLE Hair (
    SupID INTEGER,
    HairNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Makeup (
    SupID INTEGER,
    MakeupNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE License (
    SupID INTEGER,
    LicDoc TEXT COLLATE NOCASE,
    PurDat TEXT COLLATE NOCASE,
    LicenseNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Insurance (
    SupID INTEGER,
    InsComp TEXT COLLATE NOCASE,
    InsPol TEXT COLLATE NOCASE,
    InsCov TEXT COLLATE NOCASE,
    OrdDat TEXT COLLATE NOCASE,
    InsValid TEXT COLLATE NOCASE,
    InsuranceNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE GiftList (
    SupID INTEGER,
    ListComp TEXT COLLATE NOCASE,
    MonVou TEXT COLLATE NOCASE,
    VouComp TEXT COLLATE NOCASE,
    ConDat TEXT COLLATE NOCASE,
    OrdDat TEXT COLLATE NOCASE,
    AvailDat TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    GiftListNotes LONGTEXT COLLATE NOCASE,
    ListRef TEXT COLLATE NOCASE
);

CREATE TABLE GiftParty (
    SupID INTEGER,
    BMGiftNam TEXT COLLATE NOCASE,
    BMGiftNum INTEGER,
    BestGiftNam TEXT COLLATE NOCASE,
    BestGiftNum INTEGER,
    UshGiftNam TEXT COLLATE NOCASE,
    UshGiftNum INTEGER,
    MotBGiftNam TEXT COLLATE NOCASE,
    MotBGiftNum INTEGER,
    MotGGiftNam TEXT COLLATE NOCASE,
    MotGGiftNum INTEGER,
    OtherGiftNam TEXT COLLATE NOCASE,
    OtherGiftNum INTEGER,
    PurDat TEXT COLLATE NOCASE,
    DelDat TEXT COLLATE NOCASE,
    DelCol TEXT COLLATE NOCASE,
    DelWho TEXT COLLATE NOCASE,
    DelInfo TEXT COLLATE NOCASE,
    GiftPartyNotes LONGTEXT COLLATE NOCASE
);

CREATE TABLE Stag (
    SupID INTEGER,
    Chosen TEXT COLLATE NOCASE,
    Dest TEXT COLLATE NOCASE,
    Guests LONGTEXT COLLATE NOCASE,
    Organiser TEXT COLLATE NOCASE,
    PartyNotes LONGTEXT COLLATE NOCASE,
    BkDat TEXT COLLATE NOCASE,
    DepDat TEXT COLLATE NOCASE,
    RetDat TEXT COLLATE NOCASE
);

CREATE TABLE Hen (
    SupID INTEGER,
    Chosen TEXT COLLATE NOCASE,
    Dest TEXT COLLATE NOCASE,
    Guests LONGTEXT COLLATE NOCASE,
    Organiser TEXT COLLATE NOCASE,
    PartyNotes LONGTEXT COLLATE NOCASE,
    BkDat TEXT COLLATE NOCASE,
    DepDat TEXT COLLATE NOCASE,
    RetDat TEXT COLLATE NOCASE
);

CREATE TABLE Dinner (
    SupID INTEGER,
    DinnerNotes LONGTEXT COLLATE NOCASE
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

-- One countdown row for each date the screens keep (UpdateCountDownCalendar only updates the row
-- of its key); hidden until a date is saved.
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Accom.BkCon', 'Wedding Night Accommodation - Date booking confirmed', 'N', 7, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Accom.ProvBkDat', 'Wedding Night Accommodation - Date provisionally booked', 'N', 7, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cake.BkCon', 'Wedding Cake - Date booking confirmed', 'N', 14, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cake.ConDat', 'Wedding Cake - Date of consultation', 'N', 14, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cake.DelDat', 'Wedding Cake - Date of delivery / collection', 'N', 14, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cake.ProvBkDat', 'Wedding Cake - Date provisionally booked', 'N', 14, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cater.BkCon', 'Catering - Date booking confirmed', 'N', 5, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cater.ConDat', 'Catering - Date of consultation', 'N', 5, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cater.DelDat', 'Catering - Date of delivery / collection', 'N', 5, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Cater.ProvBkDat', 'Catering - Date provisionally booked', 'N', 5, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Ceremony.BkCon', 'Ceremony - Date booking confirmed', 'N', 2, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Ceremony.ConDat', 'Ceremony - Date of consultation', 'N', 2, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Ceremony.ProvBkDat', 'Ceremony - Date provisionally booked', 'N', 2, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Details.WedDat', 'Wedding Date', 'N', 0, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.AltDat', 'Wedding and Bridesmaid Dresses - Bride alteration date', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.AltDat2', 'Wedding and Bridesmaid Dresses - Bridesmaid(s) alteration date', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.AltFitDat', 'Wedding and Bridesmaid Dresses - Bride alteration final fitting date', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.AltFitDat2', 'Wedding and Bridesmaid Dresses - Bridesmaid(s) alteration final fitting date', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.DelDat', 'Wedding and Bridesmaid Dresses - Date of delivery / collection', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.FitDat', 'Wedding and Bridesmaid Dresses - Bride final fitting date', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.FitDat2', 'Wedding and Bridesmaid Dresses - Bridesmaid final fitting date', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.OrdDat', 'Wedding and Bridesmaid Dresses - Date the brides dress was ordered', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Dress.OrdDat2', 'Wedding and Bridesmaid Dresses - Date the bridesmaids dresses were ordered', 'N', 16, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Flowers.BkCon', 'Flowers - Date booking confirmed', 'N', 12, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Flowers.ConDat', 'Flowers - Date of consultation', 'N', 12, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Flowers.DelDat', 'Flowers - Date of delivery / collection', 'N', 12, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Flowers.ProvBkDat', 'Flowers - Date provisionally booked', 'N', 12, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'GiftList.AvailDat', 'Gift List - Date gift list available to your guests', 'N', 22, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'GiftList.ConDat', 'Gift List - Date of consultation', 'N', 22, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'GiftList.DelDat', 'Gift List - Date gifts to be delivered to you', 'N', 22, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'GiftList.OrdDat', 'Gift List - Date gift list created', 'N', 22, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'GiftParty.DelDat', 'Gifts for Members of the Wedding Party - Date of delivery / collection', 'N', 23, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'GiftParty.PurDat', 'Gifts for Members of the Wedding Party - Date purchased', 'N', 23, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Hen.BkDat', 'Hen Night - Date booked', 'N', 25, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Hen.DepDat', 'Hen Night - Date of departure', 'N', 25, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Hen.RetDat', 'Hen Night - Date of return', 'N', 25, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Insurance.InsValid', 'Wedding Insurance - Valid until', 'N', 21, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Insurance.OrdDat', 'Wedding Insurance - Date insurance taken out', 'N', 21, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'License.PurDat', 'Marriage License - Date of appointment', 'N', 20, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'MaleWear.DelDat', 'Male Formal Wear - Date of collection / delivery', 'N', 17, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'MaleWear.FitDat', 'Male Formal Wear - Fitting date', 'N', 17, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'MaleWear.HireBkCon', 'Male Formal Wear - Date booking confirmed', 'N', 17, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'MaleWear.PurDat', 'Male Formal Wear - Date purchased', 'N', 17, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'MaleWear.RetDat', 'Male Formal Wear - Date to be returned', 'N', 17, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Music.BkCon', 'Music - Date booking confirmed', 'N', 8, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Music.ConDat', 'Music - Date of consultation', 'N', 8, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Music.ProvBkDat', 'Music - Date provisionally booked', 'N', 8, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Photo.BkCon', 'Photographer - Date booking confirmed', 'N', 10, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Photo.ConDat', 'Photographer - Date of consultation', 'N', 10, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Photo.DelDat', 'Photographer - Date of delivery / collection of your order', 'N', 10, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Photo.OrdDat', 'Photographer - Date photographs ordered', 'N', 10, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Photo.ProfDat', 'Photographer - Date of delivery / collection of proofs', 'N', 10, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Photo.ProvBkDat', 'Photographer - Date provisionally booked', 'N', 10, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Reception.BkCon', 'Reception - Date booking confirmed', 'N', 4, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Reception.ConDat', 'Reception - Date of consultation', 'N', 4, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Reception.ProvBkDat', 'Reception - Date provisionally booked', 'N', 4, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Rings.BkCon', 'Wedding Rings - Date purchased', 'N', 13, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Rings.DelDat', 'Wedding Rings - Date of delivery / collection', 'N', 13, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stag.BkDat', 'Stag Night - Date booked', 'N', 24, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stag.DepDat', 'Stag Night - Date of departure', 'N', 24, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stag.RetDat', 'Stag Night - Date of return', 'N', 24, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stationery.BkCon', 'Stationery - Date booking confirmed', 'N', 15, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stationery.ConDat', 'Stationery - Date of consultation', 'N', 15, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stationery.DelDat', 'Stationery - Date of delivery / collection', 'N', 15, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Stationery.ProvBkDat', 'Stationery - Date provisionally booked', 'N', 15, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Transport.BkCon', 'Transport - Date booking confirmed', 'N', 9, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Transport.ConDat', 'Transport - Date of consultation', 'N', 9, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Transport.ProvBkDat', 'Transport - Date provisionally booked', 'N', 9, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Venue.BkCon', 'Venue - Date booking confirmed', 'N', 1, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Venue.ConDat', 'Venue - Date of consultation', 'N', 1, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Venue.ProvBkDat', 'Venue - Date provisionally booked', 'N', 1, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Video.BkCon', 'Videographer - Date booking confirmed', 'N', 11, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Video.ConDat', 'Videographer - Date of consultation', 'N', 11, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Video.DelDat', 'Videographer - Date of delivery / collection of your order', 'N', 11, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Video.OrdDat', 'Videographer - Date video ordered', 'N', 11, 'N', '');
INSERT INTO CountdownCalendar (CCAutoUser, CCAutoSource, CCText, CCInclude, CCCatID, CCComFlg, CCNotes) VALUES ('AUTO', 'Video.ProvBkDat', 'Videographer - Date provisionally booked', 'N', 11, 'N', '');
