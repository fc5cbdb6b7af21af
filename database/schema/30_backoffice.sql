-- Back office (036 NorteZa): start, login, main screen, company, employees, till settings, exchange
-- rates and the utilities, beyond 00_core.sql (branch, till, user 1001 with its access rights, logins) and
-- 20_till.sql (ObsatiaAds).

-- Employee details frmNewEmployee writes and 00_core.sql does not hold.
ALTER TABLE User_Logins ADD COLUMN Usr_Address nvarchar(255);
ALTER TABLE User_Logins ADD COLUMN Usr_Town nvarchar(50);
ALTER TABLE User_Logins ADD COLUMN Usr_County nvarchar(50);
ALTER TABLE User_Logins ADD COLUMN Usr_emailID nvarchar(100);
ALTER TABLE User_Logins ADD COLUMN Br_Code nvarchar(20);
ALTER TABLE User_Logins ADD COLUMN CreatedBy nvarchar(20);
ALTER TABLE User_Logins ADD COLUMN CreatedDateTime datetime;

-- Pay changes of an employee (frmNewEmployee's CheckandUpdatePaymentLog; numbered through PrimaryKeyMax_IDS).
CREATE TABLE User_Salary_Log (UserPaymentLogID int, UserCode nvarchar(20), SalaryType nvarchar(20), Amount money, ModifiedBy nvarchar(20), ModifiedDateTime datetime);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('User_Salary_Log', 1);

-- Name titles offered to an employee (frmNewEmployee adds a new one; frmNameTitles lists them).
CREATE TABLE Titles_Master (Title_Id int IDENTITY(1,1), Title_Name nvarchar(20), Br_Code nvarchar(20));
INSERT INTO Titles_Master (Title_Name) VALUES ('Mr');
INSERT INTO Titles_Master (Title_Name) VALUES ('Mrs');
INSERT INTO Titles_Master (Title_Name) VALUES ('Miss');
INSERT INTO Titles_Master (Title_Name) VALUES ('Ms');

-- The screens access rights are given for, by module (frmAccessRights, frmNewEmployee); their names are the
-- AccessRightScreen values frmLogin reads into the access flags and the left list's entries.
CREATE TABLE AccessRightsScreen (AccessRightID int, AccessModule nvarchar(50), AccessScreen nvarchar(100), DisplayOnRetail bit, DisplayOnSizes bit);

-- Exchange rates (frmExchangeRateScreen) and their log (frmExchangeRateLog).
CREATE TABLE ExchangeRates (CurrencyDisplay nvarchar(20), ExchangeRate decimal(18,4));
CREATE TABLE ExchangeRates_Log (ExchangeRateLogID int IDENTITY(1,1), CurrencyValue nvarchar(20), ExchangeRate decimal(18,4), ModifiedBy nvarchar(20), ModifiedDateTime datetime);

-- Handheld scanner uploads (mnuHandheld: LoadDataFromHandHeld) and sales CSV imports (mnuImportSalesCSV: ReadCSVData).
CREATE TABLE Upload_Master (UploadedID int, FileName nvarchar(255), FileModifiedDate datetime, UploadedBy nvarchar(20));
CREATE TABLE Upload_Dtl (UploadMasterID int, BarCode nvarchar(50), Qty decimal(18,3));
CREATE TABLE HandheldDownloadMst (DownloadMstID int, FileName nvarchar(255), DownloadedBy nvarchar(20), DownloadedDate datetime);
CREATE TABLE HandheldDownloadDtl (DownloadMstID int, TxData nvarchar(1000));
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('HandheldDownloadMst', 1);

INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (1, 'Company Information', 'Company Info', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (2, 'Company Information', 'Till Settings', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (3, 'Company Information', 'Exchange Rate', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (4, 'Employees', 'Employee Information', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (5, 'Employees', 'Access Rights', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (6, 'Employees', 'Employees Services Linking', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (7, 'Employees', 'Name Titles List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (8, 'Employees', 'Clock In Adjustment', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (9, 'Products Module', 'Rooms', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (10, 'Products Module', 'Categories', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (11, 'Products Module', 'Brands', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (12, 'Products Module', 'Services', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (13, 'Products Module', 'Services and Rooms Linking', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (14, 'Products Module', 'Suppliers', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (15, 'Products Module', 'Products', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (16, 'Products Module', 'Unit Of Measure', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (17, 'Products Module', 'Promotions', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (18, 'Products Module', 'Sizes List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (19, 'Products Module', 'Fittings List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (20, 'Products Module', 'Colors List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (21, 'Products Module', 'Multi Products', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (22, 'Products Module', 'Family Grouping', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (23, 'Purchase Orders', 'Purchase Order List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (24, 'Purchase Orders', 'Invoice Entry', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (25, 'Purchase Orders', 'Remits/Adjustments', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (26, 'Purchase Orders', 'Non Inventory Based Invoice Reasons List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (27, 'Inventory', 'GRN', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (28, 'Inventory', 'Locations', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (29, 'Inventory', 'Stock Movement Reasons List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (30, 'Inventory', 'Stock Adjustment Reasons List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (31, 'Inventory', 'Stock Movement', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (32, 'Inventory', 'Stock Conversion', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (33, 'Inventory', 'Stock Adjustment', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (34, 'Inventory', 'Stock In', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (35, 'Inventory', 'Disable Viewing Current stocks', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (36, 'Customers', 'Customer Types', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (37, 'Customers', 'Customer Medical History List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (38, 'Customers', 'Customer Compliments', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (39, 'Customers', 'Customer List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (40, 'Customers', 'Customer Compliments Letter', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (41, 'Customers', 'Customer Recurring Deposits List', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (42, 'Customers', 'Customer Payments', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (43, 'Customers', 'Magazine Types', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (44, 'Customers', 'Customer Magazines Link', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (45, 'Customers', 'Customer Magazines Delivery', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (46, 'Customers', 'Customer Loyality', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (47, 'Sales Module', 'Sales', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (48, 'Sales Module', 'Appointments', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (49, 'Sales Module', 'Petty Cash', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (50, 'Sales Module', 'Discount Reason Lists', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (51, 'Sales Module', 'Sales Enquiry', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (52, 'Sales Module', 'Refunds', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (53, 'Sales Module', 'Cash Drawer', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (54, 'Sales Module', 'End Of Day Balancing', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (55, 'Sales Module', 'End of Day Denominations', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (56, 'Sales Module', 'Discount', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (57, 'Reports', 'Reporting', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (58, 'Reports', 'Reports Products', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (59, 'Reports', 'Reports Services', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (60, 'Reports', 'Reports Employees', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (61, 'Reports', 'Reports Inventory', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (62, 'Reports', 'Reports Suppliers', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (63, 'Reports', 'Reports Customers', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (64, 'Reports', 'Reports Sales', 1, 1);
INSERT INTO AccessRightsScreen (AccessRightID, AccessModule, AccessScreen, DisplayOnRetail, DisplayOnSizes) VALUES (65, 'Reports', 'Summary Reports', 1, 1);

-- The search list's "Search By" names (the columns of its list) and the column each searches (TableNameLinked:
-- Suppliers, Customers, Purchase_Invoice, Services), as its callers name them.
CREATE TABLE Database_Display_Columns (Display_ColumnName nvarchar(100), Database_ColumnName nvarchar(100), TableNameLinked nvarchar(100));
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Customer Name', 'CompanyName', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Address Line 1', 'Customer_Address', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Address Line 2', 'Customer_AddressLine2', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Town', 'Customer_Town', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Post Code', 'Customer_PostCode', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Account No.', 'Customer_AcNo', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Customer Type', 'Customer_Type', 'Customers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Name', 'Supplier_Name', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Code', 'Supplier_Code', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Address', 'AddressLine1', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Town', 'Town', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('County', 'County', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('PostCode', 'PostCode', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('ContactPerson', 'ContactPerson', 'Suppliers');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Internal Purchase Reference', 'Internal_PurchaseRef', 'Purchase_Invoice');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Supplier Code', 'Supplier_Code', 'Purchase_Invoice');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Supplier Invoice Ref', 'Supp_InvoiceRef', 'Purchase_Invoice');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Purchase Type', 'PurchaseType', 'Purchase_Invoice');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Invoiced Date', 'InvoicedDate', 'Purchase_Invoice');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Service Code', 'Service_Code', 'Services');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Service Name', 'ServiceName', 'Services');
INSERT INTO Database_Display_Columns (Display_ColumnName, Database_ColumnName, TableNameLinked) VALUES ('Description', 'ServiceDescription', 'Services');
