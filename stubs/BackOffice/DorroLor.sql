-- Stand-in for the DorroLor back-office ERP's database for this project: the ERP's own tables the
-- program reads (frmImport) and writes (sp_Update_POS_Sales), in their plainest form, no rows.
-- Run it in an empty database of the SQL Server stand-in; the program's erp_script adds the POS tables.
CREATE TABLE icitemv (itemid varchar(30), Descp varchar(100), stockunit varchar(20), Seg3Name varchar(50),
	Seg1Name varchar(50), audittime datetime)
CREATE TABLE icitem (itemid varchar(30), stockunit varchar(20))
CREATE TABLE iciteml (itemid varchar(30), item varchar(30))
CREATE TABLE icpric (itemid varchar(30), Price float, Disc float, SYSDATE numeric(8, 0), pricelist varchar(10))
CREATE TABLE ICPCOD (PriceList varchar(10), [DESC] varchar(100))
CREATE TABLE icloc (locid int, LocName varchar(100), LocShort varchar(50))
CREATE TABLE icledg (LocID int, ItemID varchar(30), qty float, amount float)
CREATE TABLE PSSALEH (LocID int, DocNo int, DocDate datetime, TypeID varchar(10), CustID int, PriceList varchar(10),
	Narration varchar(200), OGP varchar(50), TotalQty float, Amount float, Tax float, AddTax float, Disc float,
	TotAmt float, Posted int, AuditUser varchar(20), AuditTime datetime)
CREATE TABLE PSSALED (LocID int, DocNo int, ItemID varchar(30), Unit varchar(20), Conver float, Qty float, Rate float,
	Amount float, Disc float, Tax float, TaxAmt float, TotAmount float, SrNo varchar(50), EngNo varchar(50),
	Cost float, CostAmt float, TaxPer1 float, TaxAmt1 float, TaxAcc1 varchar(30))
