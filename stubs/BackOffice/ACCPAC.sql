-- Stand-in for the ACCPAC back-office ERP's database for this project: the ERP's own tables the
-- program reads (frmImport), in their plainest form, no rows. Dates are yyyymmdd numbers.
-- Run it in an empty database of the SQL Server stand-in.
CREATE TABLE ICITEM (ITEMNO varchar(24), OPTFLD6 varchar(60), [DESC] varchar(60), STOCKUNIT varchar(10),
	FMTITEMNO varchar(24), AUDTDATE numeric(9, 0))
CREATE TABLE ICPRIC (ITEMNO varchar(24), BASEPRICE float, AUDTDATE numeric(9, 0), PRICELIST varchar(6))
CREATE TABLE ICPCOD (PRICELIST varchar(6), [DESC] varchar(60))
CREATE TABLE StockForPOS (LOCATION varchar(6), ITEMNO varchar(24), LOCDESC varchar(60), LOCSHORT varchar(10),
	ITEMDESC varchar(60), PICKINGSEQ varchar(10), STOCKUNIT varchar(10), QTY float, AMOUNT float)
