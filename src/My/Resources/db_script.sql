-- POS database check: adds the tables, views, procedures and starting rows that are missing.
-- Existing objects and rows are left as they are (a CREATE VIEW or PROCEDURE batch for an object that
-- exists fails alone). The program splits this text on every upper-case G-O pair, so that pair appears
-- only as the batch separators below.
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'MSale')
CREATE TABLE MSale (DocId int NOT NULL, BranchId int NOT NULL, DocDate datetime, ModeOfPayment varchar(20), Disc float,
	CashRcvd float, Stax float, CardNo varchar(50), CustName varchar(100), UserName varchar(20), SysDate datetime,
	SysTime varchar(8), TSlipNo int, CSlipNo int, Approval varchar(50), DiscID int, TillNo int, CustID varchar(20),
	SalePerson varchar(20), TimeSpent varchar(20), FBR_InvoiceNo varchar(100) NULL, PRIMARY KEY (DocId, BranchId))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'DSale')
CREATE TABLE DSale (id int IDENTITY(1,1) PRIMARY KEY, DocId int, BranchId int, ItemId varchar(30), Qty float, Rate float,
	Amount float, Discount float, NetAmount float, CostRate float, UserID varchar(20), BrandID int, TaxPer float,
	TaxAmt float, Remarks varchar(200) NULL)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'AdjustedDetail')
CREATE TABLE AdjustedDetail (DocID int, BranchID int, SlipType varchar(1), SlipNo int, Amount float)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'DiscountDetail')
CREATE TABLE DiscountDetail (DocId int, BranchId int, DiscountID int, Remarks varchar(100), Qty float, Amount float,
	UserID varchar(20))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'slips')
CREATE TABLE slips (gcode int NOT NULL, [type] char(1) NOT NULL, slipno int NOT NULL, [DATE] datetime, DNO int,
	REFNO varchar(50), SALMAN varchar(50), PERSON varchar(100), PHONENO varchar(50), AMOUNT float, REMARKS varchar(200),
	USERNAME varchar(20), STYPE varchar(20), APPROVAL varchar(50), ADJDATE datetime NULL, ADJDNO int NULL,
	PRIMARY KEY (gcode, [type], slipno))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Expenses')
CREATE TABLE Expenses (BranchID int NOT NULL, DocID int NOT NULL, DocDate datetime, Descp varchar(200), Amount float,
	UserID varchar(20), AuditDate datetime, PRIMARY KEY (BranchID, DocID))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Complaints')
CREATE TABLE Complaints (BranchID int NOT NULL, DocID int NOT NULL, DocDate datetime, Type int, Customer varchar(100),
	Contact varchar(50), BillNo float, ItemDesc varchar(200), CustRemarks varchar(500), MgrRemarks varchar(500),
	PRIMARY KEY (BranchID, DocID))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'complaint_types')
CREATE TABLE complaint_types (id int NOT NULL PRIMARY KEY, descp varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'mf')
CREATE TABLE mf (ItemID varchar(30) NOT NULL PRIMARY KEY, Descp varchar(100), SRate float, DiscountPrice float,
	Unit varchar(20), ArticleNo varchar(50), Deptt varchar(50), FMTITEMNO varchar(50), FixedTax float, TaxPer float)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'MFCAT')
CREATE TABLE MFCAT (Category varchar(50) NOT NULL PRIMARY KEY)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Brands')
CREATE TABLE Brands (BrandID int NOT NULL PRIMARY KEY, BrandName varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'BrandItems')
CREATE TABLE BrandItems (ItemID varchar(30) NOT NULL PRIMARY KEY, BrandID int, Descp varchar(100), Unit varchar(20),
	ArticleNo varchar(50), Deptt varchar(50), Commission float)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'iciloc')
CREATE TABLE iciloc (LOCATION varchar(20), ITEMNO varchar(30), LOCDESC varchar(100), LOCSHORT varchar(50),
	ITEMDESC varchar(100), PICKINGSEQ varchar(20), STOCKUNIT varchar(20), QTY float, AMOUNT float)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'ReturnMaster')
CREATE TABLE ReturnMaster (DocId int NOT NULL PRIMARY KEY, [Date] datetime, FromLoc int, ToLoc int, MvtId int,
	Remarks varchar(200), VendorID int, VendorName varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'ReturnDetail')
CREATE TABLE ReturnDetail (DocId int, ItemCode varchar(30), Qty float, Rate float, Amount float, price float,
	Reference varchar(50), Remarks varchar(200))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'MovementTypes')
CREATE TABLE MovementTypes (id int NOT NULL PRIMARY KEY, Descp varchar(50), StockEffect char(1), ToLoc int)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Locations')
CREATE TABLE Locations (LocID int NOT NULL PRIMARY KEY, LocName varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Vendors')
CREATE TABLE Vendors (VendorID int NOT NULL PRIMARY KEY, VendorName varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Customers')
CREATE TABLE Customers (CustID varchar(20) NOT NULL PRIMARY KEY, CustName varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'users')
CREATE TABLE users (UserID varchar(20) NOT NULL PRIMARY KEY, UserName varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'modes')
CREATE TABLE modes (stype varchar(20) NOT NULL PRIMARY KEY)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'SlipTypes')
CREATE TABLE SlipTypes (SlipType char(1) NOT NULL PRIMARY KEY, SlipDescription varchar(50))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Discounts')
CREATE TABLE Discounts (DiscountID int NOT NULL PRIMARY KEY, Discount varchar(100), Per float, Amount float,
	BeginDate datetime, EndDate datetime)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'DiscountUsers')
CREATE TABLE DiscountUsers (DiscountID int NOT NULL, UserID varchar(20) NOT NULL, PRIMARY KEY (DiscountID, UserID))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'setup')
CREATE TABLE setup (ID int NOT NULL PRIMARY KEY, BranchID int, BranchName varchar(50), LOCATION varchar(50),
	Telephone varchar(50), BeginDate datetime, EndDate datetime, DocID float, SalesTax float, RegistrationNo varchar(30),
	CreditPolicy float, DefaultDisc int, NewDocID int, DefaultCustID varchar(20), CustPrefix varchar(3),
	HeaderText varchar(max), FooterText varchar(max), TSCPrinter varchar(200))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'appsetup')
CREATE TABLE appsetup (id int NOT NULL PRIMARY KEY, CompanyName varchar(100), decimals int, companylogo varbinary(max),
	bgimage varbinary(max))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'colsdesc')
CREATE TABLE colsdesc (column_name varchar(128) NOT NULL PRIMARY KEY, column_desc varchar(200), column_width int)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'TCodesFAV')
CREATE TABLE TCodesFAV (UserID varchar(20) NOT NULL, TCode varchar(20) NOT NULL, TCodeType int NOT NULL, SortID int,
	PRIMARY KEY (UserID, TCode, TCodeType))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'PasswordSettings')
CREATE TABLE PasswordSettings (ID int IDENTITY(1,1) PRIMARY KEY, minlength int, numupper int, numlower int,
	numnumbers int, numspecial int, expirydays int, LockoutThreshold int)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'AuditLog')
CREATE TABLE AuditLog (ID int IDENTITY(1,1) PRIMARY KEY, TableName varchar(128), PK varchar(500), LogType char(1),
	ColumnName varchar(128), OldValue nvarchar(max), NewValue nvarchar(max), LogTime datetime, LogUser varchar(20),
	LogComputer varchar(100), LogADUser varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'AuditLogTables')
CREATE TABLE AuditLogTables (TableName varchar(128) NOT NULL PRIMARY KEY, EntryUserCol bit DEFAULT 0,
	EntryDateCol bit DEFAULT 0)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'errorlog')
CREATE TABLE errorlog (ID int IDENTITY(1,1) PRIMARY KEY, ErrMsg varchar(1000), ErrSrc varchar(1000),
	FromHost varchar(50), ErrTime datetime)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'license')
CREATE TABLE license (hostname varchar(100), ActivationKey varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Visitors')
CREATE TABLE Visitors (ID int IDENTITY(1,1) PRIMARY KEY, VisitDate datetime, VisitorName varchar(100),
	Contact varchar(50), Remarks varchar(200))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'MenuHeader')
CREATE TABLE MenuHeader (menuid varchar(20) NOT NULL PRIMARY KEY, descp varchar(100))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'MenuDetail')
CREATE TABLE MenuDetail (menuid varchar(20), ItemID varchar(30), Qty float)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'billing')
CREATE TABLE billing (brandid int, billno int, billdate datetime, currentreading int)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'billingothers')
CREATE TABLE billingothers (brandid int, billno int, billdate datetime)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'billingrent')
CREATE TABLE billingrent (brandid int, billno int, billdate datetime)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'BillingLedger')
CREATE TABLE BillingLedger (billtype varchar(1), billno int, totalamount float, received float, discount float,
	AmountAfterDueDate float)
GO
CREATE VIEW mfv AS
SELECT a.ItemID, a.Descp, a.SRate, a.Unit, isnull(b.BrandID, 0) BrandID, c.BrandName,
	CASE WHEN isnull(a.DiscountPrice, 0) > 0 THEN a.SRate - a.DiscountPrice ELSE 0 END Disc,
	isnull(a.TaxPer, 0) TaxPer, a.ArticleNo, a.Deptt, a.FMTITEMNO
FROM mf a LEFT OUTER JOIN BrandItems b ON a.ItemID = b.ItemID LEFT OUTER JOIN Brands c ON b.BrandID = c.BrandID
GO
CREATE VIEW sales AS
SELECT a.DocId, a.BranchId, a.DocDate, a.ModeOfPayment, a.UserName, b.UserID, b.ItemId, c.Descp, b.Qty, b.Rate,
	b.Amount, b.Discount, b.NetAmount
FROM MSale a INNER JOIN DSale b ON a.DocId = b.DocId AND a.BranchId = b.BranchId
	LEFT OUTER JOIN mf c ON b.ItemId = c.ItemID
GO
CREATE VIEW sale0 AS
SELECT a.DocId, a.BranchId, a.DocDate, b.Qty, b.Amount
FROM MSale a INNER JOIN DSale b ON a.DocId = b.DocId AND a.BranchId = b.BranchId
GO
CREATE VIEW daywisesale AS
SELECT a.DocDate, sum(b.Qty) Qty, sum(b.Amount) Amount, sum(b.Discount) Discount, sum(b.NetAmount) NetAmount
FROM MSale a INNER JOIN DSale b ON a.DocId = b.DocId AND a.BranchId = b.BranchId
GROUP BY a.DocDate
GO
-- One row per sale (Advance: slips adjusted on it, negative) and one per slip issued (advance or credit).
CREATE VIEW SaleSum0 AS
SELECT a.DocDate, a.ModeOfPayment Mode, b.Amount, a.Disc Discount, -isnull(c.Amount, 0) Advance
FROM MSale a INNER JOIN (SELECT DocId, BranchId, sum(Amount) Amount FROM DSale GROUP BY DocId, BranchId) b
		ON a.DocId = b.DocId AND a.BranchId = b.BranchId
	LEFT OUTER JOIN (SELECT DocID, BranchID, sum(Amount) Amount FROM AdjustedDetail GROUP BY DocID, BranchID) c
		ON a.DocId = c.DocID AND a.BranchId = c.BranchID
UNION ALL
SELECT [DATE], STYPE, 0, 0, AMOUNT FROM slips
GO
CREATE VIEW ItemWiseSale AS
SELECT DocId, BranchId, DocDate FROM MSale
GO
CREATE VIEW vwMenuDetail AS
SELECT a.menuid, a.ItemID, b.Descp, a.Qty, b.SRate
FROM MenuDetail a LEFT OUTER JOIN mf b ON a.ItemID = b.ItemID
GO
-- No rows when the table is not audited, else one row per primary key column.
CREATE PROCEDURE sp_IsTableAudited @TableName varchar(128) AS
SELECT k.COLUMN_NAME column_name, a.EntryUserCol, a.EntryDateCol
FROM AuditLogTables a INNER JOIN INFORMATION_SCHEMA.KEY_COLUMN_USAGE k ON k.TABLE_NAME = a.TableName
WHERE a.TableName = @TableName
GO
CREATE PROCEDURE HourlySale @BeginDate datetime, @EndDate datetime AS
SELECT left(a.SysTime, 2) SaleHour, sum(b.Qty) Qty, sum(b.Amount) Amount
FROM MSale a INNER JOIN DSale b ON a.DocId = b.DocId AND a.BranchId = b.BranchId
WHERE a.DocDate BETWEEN @BeginDate AND @EndDate
GROUP BY left(a.SysTime, 2)
ORDER BY 1
GO
CREATE PROCEDURE SaleSum1 @BeginDate datetime, @EndDate datetime AS
SELECT a.DocDate, sum(b.Qty) Qty, sum(b.Amount) Amount, sum(b.Discount) Discount, sum(b.NetAmount) NetAmount
FROM MSale a INNER JOIN DSale b ON a.DocId = b.DocId AND a.BranchId = b.BranchId
WHERE a.DocDate BETWEEN @BeginDate AND @EndDate
GROUP BY a.DocDate
ORDER BY a.DocDate
GO
IF NOT EXISTS (SELECT * FROM setup)
	INSERT INTO setup (ID, BranchID, BranchName, LOCATION, Telephone, BeginDate, EndDate, DocID, SalesTax, RegistrationNo,
		CreditPolicy, DefaultDisc, NewDocID, DefaultCustID, CustPrefix, HeaderText, FooterText, TSCPrinter)
	VALUES (1, 1, '', '', '', '2000-01-01', '2099-12-31', 0, 0, '', 0, 0, 1, '', '', '', '', '')
GO
IF NOT EXISTS (SELECT * FROM appsetup)
	INSERT INTO appsetup (id, CompanyName, decimals) VALUES (1, '', 0)
GO
IF NOT EXISTS (SELECT * FROM modes WHERE stype = 'CASH')
	INSERT INTO modes (stype) VALUES ('CASH')
GO
IF NOT EXISTS (SELECT * FROM SlipTypes WHERE SlipType = 'T')
	INSERT INTO SlipTypes (SlipType, SlipDescription) VALUES ('T', 'Advance')
GO
IF NOT EXISTS (SELECT * FROM SlipTypes WHERE SlipType = 'C')
	INSERT INTO SlipTypes (SlipType, SlipDescription) VALUES ('C', 'Credit')
GO
IF NOT EXISTS (SELECT * FROM PasswordSettings)
	INSERT INTO PasswordSettings (minlength, numupper, numlower, numnumbers, numspecial, expirydays, LockoutThreshold)
	VALUES (4, 0, 0, 0, 0, 90, 5)
GO
