-- The blank site database (AccessLock.accdb): every new site is a copy of it (frmSite).
-- The build turns this script into an SQLite file with sqlite3; the program opens it through the
-- Access database engine's stand-in (stubs/AccessDatabaseEngine).
-- Types as the program reads them: INT -> Integer, INTEGER (AutoNumber) -> Integer, BIGINT (card
-- numbers) -> Long, TINYINT -> Byte, BIT -> Boolean (Access keeps Yes as -1), DATETIME -> Date,
-- BLOB -> Byte(), TEXT -> String. Text compares without regard to case, as in Access.
BEGIN;

-- Site parameters; Version is the database version CheckDBVersion brings a site to.
CREATE TABLE SISTEM (RedBr INT PRIMARY KEY, Parameter TEXT COLLATE NOCASE, Value1 TEXT COLLATE NOCASE);
INSERT INTO SISTEM VALUES
  (1, 'Version', '5'),
  (2, 'FirstStartup', 'True'),
  (3, 'HEPass', NULL),
  (4, 'AccessPass', NULL),
  (5, 'SitePass', NULL),
  (6, 'HEPassOld', NULL),
  (7, 'AccessPassOld', NULL);

CREATE TABLE OPTIONS (RedBr INT PRIMARY KEY, Parameter TEXT COLLATE NOCASE, Value1 TEXT COLLATE NOCASE);
INSERT INTO OPTIONS VALUES
  (1, 'CardSector', '1'),
  (2, 'AddMinutes', '0');

CREATE TABLE OPERATORS (
  REDBR INT PRIMARY KEY, NAME TEXT COLLATE NOCASE, PASSWORD TEXT,
  PLocks BIT DEFAULT 0, PAL BIT DEFAULT 0, PUsers BIT DEFAULT 0, POperators BIT DEFAULT 0,
  PSystem BIT DEFAULT 0, PReports BIT DEFAULT 0, PCards BIT DEFAULT 0, PSites BIT DEFAULT 0);
INSERT INTO OPERATORS VALUES (1, 'admin', 'admin', -1, -1, -1, -1, -1, -1, -1, -1);

-- Program log actions; L1..L10 are the names in the program's languages (L1 English).
CREATE TABLE ACTIONS (
  ID INT PRIMARY KEY, ACTION TEXT COLLATE NOCASE,
  L1 TEXT, L2 TEXT, L3 TEXT, L4 TEXT, L5 TEXT, L6 TEXT, L7 TEXT, L8 TEXT, L9 TEXT, L10 TEXT);
INSERT INTO ACTIONS (ID, ACTION, L1) VALUES
  (1, 'LOGIN', 'Log in'),
  (2, 'LOGOUT', 'Log out'),
  (3, 'ISSUECARD', 'Card issued'),
  (4, 'EDITLOCK', 'Lock edited'),
  (5, 'USBINIT', 'USB lock initialised'),
  (6, 'USBCHANGEPASS', 'USB lock password changed'),
  (7, 'USBCLEAR', 'USB lock cleared'),
  (8, 'AutoOpenNothing', 'nothing'),
  (9, 'AutoOpenOpen', 'open'),
  (10, 'AutoOpenClose', 'close'),
  (11, 'USBCONFIGCHANGED', 'USB lock configuration changed');
UPDATE ACTIONS SET L2 = L1, L3 = L1, L4 = L1, L5 = L1, L6 = L1, L7 = L1, L8 = L1, L9 = L1, L10 = L1;
UPDATE ACTIONS SET L2 = 'niente', L3 = 'nada', L4 = 'niets', L5 = 'rien', L6 = 'keine Auswahl' WHERE ID = 8;
UPDATE ACTIONS SET L2 = 'aprire', L3 = 'abrir', L4 = 'openen', L5 = 'ouvrir', L6 = 'offnen' WHERE ID = 9;
UPDATE ACTIONS SET L2 = 'chiudi', L3 = 'cerrar', L4 = 'sluiten', L5 = 'fermer', L6 = 'Beenden' WHERE ID = 10;

-- Card types by the type byte the program writes on a card.
CREATE TABLE CARDTYPE (
  CARDID INT PRIMARY KEY,
  L1 TEXT, L2 TEXT, L3 TEXT, L4 TEXT, L5 TEXT, L6 TEXT, L7 TEXT, L8 TEXT, L9 TEXT, L10 TEXT);
INSERT INTO CARDTYPE (CARDID, L1) VALUES
  (22, 'User card'),
  (51, 'Clock card'),
  (69, 'Blacklist add card'),
  (70, 'Blacklist remove card'),
  (71, 'Blacklist clear card'),
  (85, 'Init card'),
  (187, 'Event collect card');
UPDATE CARDTYPE SET L2 = L1, L3 = L1, L4 = L1, L5 = L1, L6 = L1, L7 = L1, L8 = L1, L9 = L1, L10 = L1;

-- Lock event codes 0..255; the reports count codes below 210, 238..242 and 255 as successful.
CREATE TABLE EVENTTYPE (
  EVENTID INT PRIMARY KEY,
  L1 TEXT, L2 TEXT, L3 TEXT, L4 TEXT, L5 TEXT, L6 TEXT, L7 TEXT, L8 TEXT, L9 TEXT, L10 TEXT);
WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 255)
INSERT INTO EVENTTYPE (EVENTID, L1)
  SELECT i, 'Event ' || i || CASE WHEN i < 210 OR i = 255 OR i BETWEEN 238 AND 242 THEN ' (success)' ELSE ' (failure)' END FROM n;
UPDATE EVENTTYPE SET L2 = L1, L3 = L1, L4 = L1, L5 = L1, L6 = L1, L7 = L1, L8 = L1, L9 = L1, L10 = L1;

CREATE TABLE TOKENS (ID INTEGER PRIMARY KEY AUTOINCREMENT, TokenName TEXT COLLATE NOCASE, Color TEXT);
INSERT INTO TOKENS (TokenName, Color) VALUES ('Card', '-1'), ('Keyfob', '-1'), ('Wristband', '-1');

CREATE TABLE DEPARTMENTS (REDBR INT PRIMARY KEY, NAME TEXT COLLATE NOCASE);
-- frmUsers' Add selects the department named Default.
INSERT INTO DEPARTMENTS VALUES (1, 'Default');

-- LOCKS is a comma separated list of lock IDs; HOURS and DAYS are bit masks (hour n, day n).
-- Level 1 opens every lock and level 2 none (the user card's lock bitmap).
CREATE TABLE ACCESSLEVELS (
  REDBR INT PRIMARY KEY, NAME TEXT COLLATE NOCASE, LOCKS TEXT, HOURS INT, DAYS INT, Holidays TINYINT DEFAULT 0);
INSERT INTO ACCESSLEVELS VALUES
  (1, 'Unlimited', '', 16777215, 127, 1),
  (2, 'No access', '', 0, 0, 0);

CREATE TABLE USERS (
  REDBR INT PRIMARY KEY, NAME TEXT COLLATE NOCASE, DEPARTMENT INT, DETAILS TEXT, PICTURE BLOB,
  ACCESSLEVEL INT, TEL TEXT, EMAIL TEXT, ADDRESS TEXT, employeeID TEXT, JOBTITLE TEXT,
  VALIDFROM DATETIME, VALIDTO DATETIME, CARDID BIGINT DEFAULT 0,
  TOGGLE BIT DEFAULT 0, DND BIT DEFAULT 0, CREDITAMOUNT INT DEFAULT 0, CREDITENABLED BIT DEFAULT 0,
  Token INT, Color TEXT, ACTIVE BIT DEFAULT -1, DETAILS1 TEXT, DETAILS2 TEXT, DETAILS3 TEXT);

CREATE TABLE CARD (
  cardID BIGINT PRIMARY KEY, type INT, [USER] INT DEFAULT 0, issuedate DATETIME, Operator INT,
  validfrom DATETIME, validto DATETIME, blacklisted BIT DEFAULT 0, blacklistedUntil DATETIME,
  BlacklistedCardID BIGINT DEFAULT 0, locks TEXT);

-- Locks 1..80 (the user card's lock bitmap holds 80); task times are HH:mm, task actions the
-- ACTIONS IDs 8..10, task days, work days and events bit masks.
CREATE TABLE LOCKS (
  LOCKID INT PRIMARY KEY, NAME TEXT COLLATE NOCASE, DESCRIPTION TEXT,
  task1time TEXT, task2time TEXT, task3time TEXT, task4time TEXT,
  task1Action INT, task2Action INT, task3Action INT, task4Action INT,
  task1WD TINYINT, task2WD TINYINT, task3WD TINYINT, task4WD TINYINT,
  workhours INT, workdays INT, Privacy TINYINT, LockRelay INT, events INT,
  CreditEnabled BIT DEFAULT 0, CreditReduce INT, Backlight BIT DEFAULT 0, TimeAlarm BIT DEFAULT 0,
  Active BIT DEFAULT -1, Holidays TINYINT DEFAULT 0);
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 80)
INSERT INTO LOCKS
  SELECT i, 'Lock ' || i, '', '00:00', '00:00', '00:00', '00:00', 8, 8, 8, 8, 0, 0, 0, 0,
         16777215, 127, 0, 3, 0, 0, 0, 0, 0, -1, 0 FROM n;

CREATE TABLE HOLIDAYS (HolidayID INT PRIMARY KEY, HolidayName TEXT COLLATE NOCASE, DateFrom DATETIME, DateTo DATETIME, Enabled BIT DEFAULT 0);
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 24)
INSERT INTO HOLIDAYS SELECT i, 'Holiday ' || i, '2017-01-01 00:00:00', '2017-01-01 00:00:00', 0 FROM n;

CREATE TABLE EVENTLOG (
  RedBr INTEGER PRIMARY KEY AUTOINCREMENT, EventID TINYINT, CardID BIGINT, Datum DATETIME,
  CardType TINYINT, PubRoomID TINYINT);

CREATE TABLE PROGRAMLOG (
  ID INTEGER PRIMARY KEY AUTOINCREMENT, [TIME] DATETIME, [ACTION] INT, OPERATOR INT, [USER] INT,
  CARDID BIGINT, CARDTYPE INT, LOCK INT);

-- Credit on a user's card: Dolzi is spent, Pobaruva paid in.
CREATE TABLE CREDIT (
  ID INTEGER PRIMARY KEY AUTOINCREMENT, Datum DATETIME, UserID INT, OperatorID INT, CardID BIGINT,
  Dolzi INT DEFAULT 0, Pobaruva INT DEFAULT 0);

CREATE TABLE LIFT (LiftID INTEGER PRIMARY KEY AUTOINCREMENT, LiftName TEXT COLLATE NOCASE, Locks TEXT, Backlight BIT DEFAULT 0, LockRelay INT);

COMMIT;
