-- Core schema of the suite's database: the tables the starts of 036_NorteZa (back office) and 037_PelleTro (till)
-- read, and the few rows a start needs (one branch, till Till01, user code 1001 / passcode 1234 (digits: the login forms use a number pad) with every access
-- right, VAT rates). No licence data: syskeys stays EMPTY (the licence checks stay in force).
--
-- How the SQL Server stand-in (stubs/SqlServerStandIn) runs these files: when a database name is first used it
-- creates <data folder>/<name>.sqlite and runs every database/schema/*.sql file in name order, statement by
-- statement (statements end with ';' or a line holding only GO). "already exists" and "duplicate column" errors
-- are passed over, so several files may touch one table: add missing columns with ALTER TABLE T ADD COLUMN c type;
-- Use SQL Server type names (int, bit, nvarchar(50), decimal(18,2), money, float, datetime, ntext).
-- `ID int IDENTITY(1,1)` numbers rows itself. Text columns compare without case, as on SQL Server.
-- Dates: write '14 December 2026' or '2026-12-14' (kept as 'yyyy-MM-dd HH:mm:ss' text).
--
-- Stored procedures: one CREATE PROCEDURE per block, ended by a line holding only GO:
--
--   CREATE PROCEDURE Sp_Name @Code nvarchar(20), @Qty int = 1 AS
--   update Stock set Qty = Qty - @Qty where Code = @Code;
--   select Qty from Stock where Code = @Code;
--   GO
--
-- The parameters (optionally in parentheses, `= default` allowed) are bound by name into each
-- statement of the body; the body is plain statements separated by ';' (optionally inside BEGIN ... END), with no
-- DECLARE/IF/WHILE. `SET @p = <expression>` and `SELECT @p = <expression> [, @q = ...] [FROM ...]` give a parameter a
-- new value (the last row's; a SELECT finding no row leaves it as it was). A parameter the caller marks as output
-- (SqlParameter.Direction = Output; `@p type OUTPUT` in the declaration documents it) comes back with its value at the
-- end of the body. Result sets and row counts of the body go back to the caller. Calls that work:
--   Sp_Name 'A1', 2          (bare name at the start of the text)     Exec Sp_Name @Code='A1'
--   SqlCommand("Sp_Name") with CommandType.StoredProcedure and parameters @Code, @Qty
-- The stand-in keeps procedures in each database's __procedures table. The database `master` is made from these
-- same files, so a procedure meant for master goes here too.
-- Backup: inside a body (or anywhere) `BACKUP DATABASE <name or @param> TO DISK = '<path>' [WITH ...]` writes a copy of
-- that database's SQLite file. A Windows path 'C:\Backup\x.bak' lands under the stand-in's data folder as
-- Backup/x.bak (drive dropped, backslashes turned); a relative path is taken from the data folder.

CREATE TABLE Branch_Information (
    Br_Id int, Br_Code nvarchar(20), Br_Name nvarchar(100), Br_Address nvarchar(255), Br_PostCode nvarchar(20),
    BR_EMAIL nvarchar(100), Br_HeadOffice bit, BranchPurchaseFromHeadOffice bit DEFAULT 0, AppType nvarchar(20),
    ReceiptText ntext, ReceiptPaperSize nvarchar(20), DefaultPrintType nvarchar(50), CurrencySymbol nvarchar(5),
    LogOutAfterTransaction bit, HasSwipeFeature bit, HasWeight nvarchar(10), HasScaleWeight nvarchar(10), HasTables bit,
    AddProductFromSalesScreen bit, OnlyPaneer bit, WeighingcodeCharacters int, MultiCurrency bit, PrintBothReceipts bit,
    PopUpMsgonScreen bit, Secs_toDisplayPopUp int, ScanfromPaymentConfirmation bit, ShowPayOutButton bit,
    ChipandPinActivated bit, ScreenResolution int, DoNotDisplayEOD bit, PayPoint bit, PayZone bit,
    DisplaysupplierNumberofitems bit, EnableDhs bit, DisableCashRegister bit, EnableMiscCommission bit, HotKeysByBrand bit,
    OpticalCustomer bit, ProductsButtonsize int, AutoPickWt bit, ApplyNewSize bit, BrandsConcession bit,
    AddProductsFromRefundScreen bit, OpenCashDrawerForCashOnly bit, HasResilience bit, AddNewLineforSameItem bit,
    CheckForDuplicateDescription bit, ShowPricesinProductsList bit, CashnCarryIpAddress nvarchar(50),
    CashnCarryDbName nvarchar(50), CashnCarryusercode nvarchar(50), CashnCarrypassword nvarchar(50),
    HOSupplierCode nvarchar(20), ForeignLang bit, ExportExcelPrice bit, HasBestOne bit, ProductsQuickEntryonAdmin bit,
    vn nvarchar(50), HasBio bit, LKA bit, LK nvarchar(50), MinimumAppointment int, Refund_Days int, BuyXForY bit);

-- Licence keys (C1..C4; C2 the licensed company). Left empty on purpose.
CREATE TABLE syskeys (C1 nvarchar(255), C2 nvarchar(255), C3 nvarchar(255), C4 nvarchar(255), NoOfDaysToExpiry smallint);

-- Settings and lists: TableLinkedTo is the key (setting name or list name), Reason the value.
CREATE TABLE General_ReasonList (ReasonID int IDENTITY(1,1), Reason nvarchar(255), TableLinkedTo nvarchar(100));

CREATE TABLE TillSettings (
    TillId int, TillNo nvarchar(20), Sales nvarchar(255), Refund nvarchar(255), Card nvarchar(255), A4sales nvarchar(255),
    Picking nvarchar(255), BarCodePrinter nvarchar(255), DefaultPrinter nvarchar(255), Cardreceipt nvarchar(255),
    PaymentGateway nvarchar(50), TerminalIP nvarchar(50), ChipandPinActive bit, ISVX510 bit, CommideaAccountID nvarchar(50),
    CommideaLoginid nvarchar(50), CommideaPinId nvarchar(50), HasBiometricOnTill bit, ScreenResolution int,
    ScreenResolutionheight int, ScreenResolutionwidth int, PrintTo int, TimeRead int, DefaultLocationCode nvarchar(20),
    HasSecondMonitor bit);

CREATE TABLE User_Logins (
    Usr_Code nvarchar(20), Usr_Password nvarchar(50), Usr_Title nvarchar(10), Usr_FName nvarchar(50), Usr_MName nvarchar(50),
    Usr_LName nvarchar(50), Usr_PostCode nvarchar(20), Usr_PhoneNo nvarchar(30), Usr_MobileNo nvarchar(30),
    Is_Deleted nvarchar(1) DEFAULT 'N', AccessGroup nvarchar(50), SwipeID nvarchar(50), ExternalEmployee bit, Amount money,
    SalaryType nvarchar(20), UserBiometric1 ntext, UserBiometric2 ntext, ModifiedBy nvarchar(20), ModifiedDateTime datetime);

CREATE TABLE AccessRights_Employees (AccessRightID int IDENTITY(1,1), User_Code nvarchar(50), AccessRightScreen nvarchar(100), AccessTrue bit);

CREATE TABLE Login_History (
    Login_Id int IDENTITY(1,1), User_Id nvarchar(20), Login_DateTime datetime, LogOut_DateTime datetime,
    ClockedInDateTime datetime, ClockedOut bit, ClockedOutDateTime datetime);

CREATE TABLE VAT_MASTER (Vat_ID int, Vat_Percentage decimal(18,2), Standard bit, Is_Deleted nvarchar(1));

-- Next record numbers by table (GetMaxID).
CREATE TABLE PrimaryKeyMax_IDS (UniqueTableName nvarchar(100), UniqueColumnMaxValue int);

-- Colour scheme by control kind (ControlLink: Background, Button, TextBox, Title(header), Footer, TextBoxrequired,
-- tabs, label, Grid, Title_Header, Panel) and by form and control. No rows: the forms keep their own colours.
CREATE TABLE Color_Scheme (
    ControlLink nvarchar(50), BackColor nvarchar(30), Forecolor nvarchar(30), FontName nvarchar(50), IncreaseFontbypoints decimal(18,2),
    ControlAngle int, Default_EmptyArea_BackColor nvarchar(30), Default_GridEven_Backcolor nvarchar(30),
    Default_GridEven_Forecolor nvarchar(30), Default_Gridhighlight_Backcolor nvarchar(30), Default_Gridhighlight_Forecolor nvarchar(30),
    Default_Gridodd_Backcolor nvarchar(30), Default_Gridodd_Forecolor nvarchar(30), SalesGridImage nvarchar(255));
CREATE VIEW View_Color_Scheme AS SELECT * FROM Color_Scheme;
CREATE TABLE Color_Scheme_bycontrol (FormName nvarchar(100), ControlName nvarchar(100), BackColor nvarchar(30), ForeColor nvarchar(30));
CREATE VIEW View_Color_Scheme_bycontrol AS SELECT * FROM Color_Scheme_bycontrol;

-- Screen texts in another language (LanguageType), by screen and control.
CREATE TABLE LanguageControlsConversion (
    LanguageType nvarchar(50), ScreenName nvarchar(100), ControlName nvarchar(100), InEng nvarchar(255), LangauageConversion nvarchar(255));

-- E-mail settings.
CREATE TABLE Esettings (
    EmailSMTP nvarchar(100), EmailPort int, EmailUserName nvarchar(100), EmailUserName1 nvarchar(100), EmailPassword nvarchar(100),
    EnableSSL bit, smtpdomainname nvarchar(100));

-- Start rows.
INSERT INTO Branch_Information (Br_Id, Br_Code, Br_Name, Br_Address, Br_PostCode, Br_HeadOffice, AppType, CurrencySymbol,
    ReceiptPaperSize, ScreenResolution, MultiCurrency, HasSwipeFeature)
VALUES (1, 'BR01', 'Main Branch', '1 High Street', 'AB1 2CD', 1, 'Retail', '£', 'Receipt', 1, 0, 0);

-- The till prints on the printer queue POSPrinter; its card terminals are reached on this machine.
INSERT INTO TillSettings (TillId, TillNo, Sales, Refund, Cardreceipt, BarCodePrinter, TerminalIP, PrintTo, ScreenResolution, ChipandPinActive)
    VALUES (1, 'Till01', 'POSPrinter', 'POSPrinter', 'POSPrinter', 'POSPrinter', '127.0.0.1', 1, 1, 0);

INSERT INTO User_Logins (Usr_Code, Usr_Password, Usr_Title, Usr_FName, Usr_MName, Usr_LName, Is_Deleted, ExternalEmployee)
VALUES ('1001', '1234', 'Mr', 'System', '', 'Administrator', 'N', 0);

INSERT INTO VAT_MASTER (Vat_ID, Vat_Percentage, Standard, Is_Deleted) VALUES (1, 20, 1, 'N');
INSERT INTO VAT_MASTER (Vat_ID, Vat_Percentage, Standard, Is_Deleted) VALUES (2, 5, 0, 'N');
INSERT INTO VAT_MASTER (Vat_ID, Vat_Percentage, Standard, Is_Deleted) VALUES (3, 0, 0, 'N');

-- Every screen of both programs for user 1001.
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Access Rights', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Add Miscellaneous', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Appointments', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Brands', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Cash Drawer', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Categories', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Clock In Adjustment', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Colors List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Company Info', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Compliments', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Compliments Letter', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Loyality', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Magazines Delivery', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Magazines Link', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Medical History List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Payments', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Recurring Deposits List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Customer Types', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Disable Viewing Current stocks', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Disable X Reading', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Discount', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Discount Reason Lists', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Employee Information', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Employees Services Linking', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'End Of Day Balancing', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'End Of Day Denominations', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'End of Day Denominations', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Exchange Rate', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Family Grouping', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Fittings List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'GRN', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Invoice Entry', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Locations', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Magazine Types', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Multi Products', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Name Titles List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'No Sale', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Non Inventory Based Invoice Reasons List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Petty Cash', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Products', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Promotions', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Purchase Order List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Refunds', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Remits/Adjustments', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reporting', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Customers', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Employees', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Inventory', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Products', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Sales', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Services', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Reports Suppliers', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Rooms', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Sales', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Sales Enquiry', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Services', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Services and Rooms Linking', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Sizes List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Stock Adjustment', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Stock Adjustment Reasons List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Stock Conversion', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Stock In', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Stock Movement', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Stock Movement Reasons List', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Summary Reports', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Suppliers', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Till Settings', 1);
INSERT INTO AccessRights_Employees (User_Code, AccessRightScreen, AccessTrue) VALUES ('1001', 'Unit Of Measure', 1);
