-- Schema of account.mdb. Table names as 数据迁移 spells them; columns in the order of the inserts
-- that give no column list. Numeric columns default to 0 as Access gives them; the loan's sign and
-- go-between default to empty text for the rows that 数据迁移 writes without them.
CREATE TABLE users (username TEXT, password TEXT, rights INTEGER DEFAULT 0);
CREATE TABLE InOut_Item (bh TEXT, names TEXT, belonguser TEXT, belongtype TEXT, explan TEXT);
CREATE TABLE InOut_Log (autoid INTEGER PRIMARY KEY AUTOINCREMENT, dates TEXT, operator TEXT, itemname TEXT, moneys NUMERIC DEFAULT 0, paytype TEXT, logtype TEXT, memos TEXT);
CREATE TABLE Syslog (rq TEXT, sj TEXT, users TEXT, texts TEXT);
CREATE TABLE BankInfo (bankname TEXT, account TEXT, startname TEXT, charge NUMERIC DEFAULT 0, memo TEXT, users TEXT);
CREATE TABLE PlanMain (bh TEXT, mc TEXT, totalmoney NUMERIC DEFAULT 0, memo TEXT, plantype TEXT, defaultplan INTEGER DEFAULT 0);
CREATE TABLE PlanDetails (bh TEXT, itembh TEXT, names TEXT, planmoney NUMERIC DEFAULT 0, memo TEXT);
CREATE TABLE InOutCharge (months INTEGER, moneys NUMERIC DEFAULT 0, items TEXT, types TEXT);
CREATE TABLE Lend (autoid INTEGER PRIMARY KEY AUTOINCREMENT, dates TEXT, operator TEXT, signname TEXT DEFAULT '', passby TEXT DEFAULT '', moneys NUMERIC DEFAULT 0, paydate TEXT, paiedmoneys NUMERIC DEFAULT 0, status INTEGER DEFAULT 0, memos TEXT, inman TEXT, outman TEXT);
CREATE TABLE CashCharge (moneys NUMERIC DEFAULT 0);
CREATE TABLE Bankinout_log (autoid INTEGER PRIMARY KEY AUTOINCREMENT, dates TEXT, operator TEXT, account TEXT, types TEXT, moneys NUMERIC DEFAULT 0, memos TEXT);
CREATE TABLE FundInfo (dm TEXT, mc TEXT, dwjz NUMERIC DEFAULT 0, fe NUMERIC DEFAULT 0, grrq TEXT, bz TEXT);
CREATE TABLE FundLog (dm TEXT, mc TEXT, dwjz NUMERIC DEFAULT 0, fe NUMERIC DEFAULT 0, zje NUMERIC DEFAULT 0, rq TEXT, czy TEXT, czlx TEXT, zffs TEXT, bz TEXT);
CREATE TABLE Plan_Month (months TEXT, number TEXT, names TEXT, types TEXT);
CREATE TABLE BankChange (autoid INTEGER PRIMARY KEY AUTOINCREMENT, dates TEXT, operator TEXT, outaccount TEXT, inaccount TEXT, moneys NUMERIC DEFAULT 0, memos TEXT);
CREATE VIEW msysobjects AS SELECT name, 1 AS type FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%';
INSERT INTO users VALUES ('demo', '', 0);
INSERT INTO CashCharge VALUES (0);
