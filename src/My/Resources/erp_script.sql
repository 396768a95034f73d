-- Back-office database: the POS tables that Export copies into, created when missing (no keys, so the
-- rows are kept as sent). The program splits this text on every upper-case G-O pair, so that pair appears
-- only as the batch separators below.
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'MSale')
CREATE TABLE MSale (DocId int, BranchId int, DocDate datetime, ModeOfPayment varchar(20), Disc float,
	CashRcvd float, Stax float, CardNo varchar(50), CustName varchar(100), UserName varchar(20), SysDate datetime,
	SysTime varchar(8), TSlipNo int, CSlipNo int, Approval varchar(50), DiscID int, TillNo int, CustID varchar(20),
	SalePerson varchar(20), TimeSpent varchar(20), FBR_InvoiceNo varchar(100) NULL)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'DSale')
CREATE TABLE DSale (id int, DocId int, BranchId int, ItemId varchar(30), Qty float, Rate float,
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
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'SLIPS')
CREATE TABLE SLIPS (gcode int, [type] char(1), slipno int, [DATE] datetime, DNO int,
	REFNO varchar(50), SALMAN varchar(50), PERSON varchar(100), PHONENO varchar(50), AMOUNT float, REMARKS varchar(200),
	USERNAME varchar(20), STYPE varchar(20), APPROVAL varchar(50), ADJDATE datetime NULL, ADJDNO int NULL)
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Complaints')
CREATE TABLE Complaints (BranchID int, DocID int, DocDate datetime, Type int, Customer varchar(100),
	Contact varchar(50), BillNo float, ItemDesc varchar(200), CustRemarks varchar(500), MgrRemarks varchar(500))
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE name = 'Expenses')
CREATE TABLE Expenses (BranchID int, DocID int, DocDate datetime, Descp varchar(200), Amount float,
	UserID varchar(20), AuditDate datetime)
GO
