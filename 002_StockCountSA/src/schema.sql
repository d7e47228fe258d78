-- The tables and the view that StockCountSA reads and writes. The build makes data.mdb from this
-- file (with sqlite3) where it is missing; under Windows the same tables live in the Access file.
CREATE TABLE items (barcode TEXT PRIMARY KEY, makat TEXT, name TEXT, cost_price REAL DEFAULT 0, price REAL DEFAULT 0,
    UnitQty REAL DEFAULT 1, UnitPrice REAL DEFAULT 0, MoreInputItem INTEGER NOT NULL DEFAULT 0, UnitOfM TEXT, weighable INTEGER NOT NULL DEFAULT 0);
CREATE TABLE sfira (ID INTEGER PRIMARY KEY AUTOINCREMENT, barcode TEXT, itur TEXT, subItur TEXT, PageNum INTEGER, pt INTEGER,
    EmployeeName TEXT, SDate DATETIME, Stime DATETIME, packages REAL DEFAULT 0, packageQty REAL DEFAULT 0, qty REAL DEFAULT 0, MoreInput TEXT);
CREATE VIEW SeeSfira AS SELECT sfira.ID, sfira.itur, sfira.subItur, items.makat, items.name, sfira.barcode, sfira.packages,
    sfira.packageQty, sfira.qty AS Qty, IFNULL(items.weighable, 0) AS weighable, sfira.MoreInput, sfira.pt, sfira.EmployeeName,
    sfira.SDate, sfira.Stime, sfira.PageNum FROM sfira LEFT JOIN items ON items.barcode = sfira.barcode;
CREATE TABLE itur (iturnum TEXT PRIMARY KEY, iturname TEXT);
CREATE TABLE employees (ID INTEGER PRIMARY KEY AUTOINCREMENT, employeeName TEXT);
CREATE TABLE clock (barcode TEXT, pName TEXT);
CREATE TABLE ptList (num INTEGER PRIMARY KEY);
CREATE TABLE confObtanoSql (ServerName TEXT NOT NULL DEFAULT '', dbSqlName TEXT NOT NULL DEFAULT '', Uid TEXT NOT NULL DEFAULT '',
    Pwd TEXT NOT NULL DEFAULT '', clientID INTEGER NOT NULL DEFAULT 0);
CREATE TABLE SA_Pages (ID INTEGER PRIMARY KEY AUTOINCREMENT, clientID INTEGER NOT NULL DEFAULT 0, fileName TEXT, fileData TEXT,
    savedToMdb INTEGER NOT NULL DEFAULT 0);
