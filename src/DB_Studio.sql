-- The program's database (\Program Files\EPAD_STUDIO\DB_Studio.sdf) for SQLite. Column order
-- follows the code's positional INSERTs, SELECTs and field enums.
-- The three flags carry no type: the seed holds 1 or 0, and Settings' Save writes True or False.
CREATE TABLE Settings (Type NVARCHAR(10), Length INT, EditEnable, OBValidate, SDValidate);
INSERT INTO Settings VALUES ('Item', 6, 1, 1, 1);
INSERT INTO Settings VALUES ('Group', 5, 0, 0, 0);
CREATE TABLE FBills (strID NVARCHAR(20), strInitDrv NVARCHAR(10), strInitMgr NVARCHAR(10), intQtyHelp INT, strSignature NVARCHAR(50));
-- dtmStamp holds the scan time as the text that Finish writes.
CREATE TABLE Items (strID NVARCHAR(20), strItem NVARCHAR(30), dtmStamp NVARCHAR(30), strStatus NVARCHAR(10));
CREATE TABLE TempFB (intQtyHelp INT, intQtyScan INT, intQtyTotal INT, strFBill NVARCHAR(20), strInitDrv NVARCHAR(10), strInitMgr NVARCHAR(10), strScanLast NVARCHAR(30), strStoreNum NVARCHAR(10));
CREATE TABLE TempIT (dtmScan DATETIME, strScan NVARCHAR(30));
CREATE TABLE MasterFBill (FBill NVARCHAR(20), Item NVARCHAR(30));
CREATE TABLE InBound (Item NVARCHAR(30), Store NVARCHAR(10));
CREATE TABLE OutBound (Item NVARCHAR(30), Store NVARCHAR(10));
CREATE TABLE Pallet (Item NVARCHAR(30), Store NVARCHAR(10));
