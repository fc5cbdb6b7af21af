-- Reports of the back office (036_NorteZa frm_AccessReports): the views the report screen and its report grid
-- query, the work tables the label and turnover reports fill, the log of e-mailed reports, and the e-mail
-- settings pointing at the SMTP stand-in (stubs/SmtpStandIn) on this machine.

-- Products list, price list and sales price list: one row per product with its price range and first supplier.
CREATE VIEW View_rptPricingReport AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, c1.Category_Name1, c2.Category_Name2,
    p.UnitOfProduct AS Unit_Name, p.Vat_Percentage, p.Cost_Price, p.Physical_Qty, p.Stock_Max_Level, p.ReOrder_Level AS Reorder_Level,
    (SELECT MIN(q.Price) FROM Product_Qty_PriceList q WHERE q.CentralProductCode = p.Central_Product_Code AND q.Is_Deleted = 'N') AS MinPrice,
    (SELECT MAX(q.Price) FROM Product_Qty_PriceList q WHERE q.CentralProductCode = p.Central_Product_Code AND q.Is_Deleted = 'N') AS MaxPrice,
    (SELECT AVG(q.Price) FROM Product_Qty_PriceList q WHERE q.CentralProductCode = p.Central_Product_Code AND q.Is_Deleted = 'N') AS AvgPrice,
    (SELECT TOP 1 s.Supplier_Name FROM Product_Supplier_BarCodes b INNER JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
        WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS Supplier_Name
FROM Product_Master p LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
WHERE p.Is_Deleted = 'N';

-- Sold lines with their sale, product and customer: the sales and summary reports.
CREATE VIEW View_rpt_ProductServicesSales AS
SELECT m.Sales_OrderID, m.Sales_OrderDate, m.TillNo, d.CentralProductCode, d.ProductDescription, p.Product_Name,
    d.Qty, d.Qty * d.Selling_Price AS TotalLinePrice, COALESCE(d.Vat_Percentage, 0) AS VatPercentage, d.Qty * COALESCE(d.CostPrice, 0) AS CostPrice,
    c1.Category_Name1, c2.Category_Name2, COALESCE(c1.IsProduct, 1) AS IsProduct,
    CASE WHEN COALESCE(c1.IsProduct, 1) = 1 THEN 'Product' ELSE 'Service' END AS Type,
    c.CUSTOMER_ACNO AS Customer_AcNo, c.CUSTOMER_POSTCODE AS Customer_PostCode, c.Gender,
    CASE WHEN c.Customer_DOB IS NULL THEN 0 ELSE datediff(year, c.Customer_DOB, m.Sales_OrderDate) END AS Age
FROM Sales_Dtl d INNER JOIN Sales_Mst m ON m.Sales_OrderID = d.Sales_OrderID
LEFT JOIN Product_Master p ON p.Central_Product_Code = d.CentralProductCode
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
LEFT JOIN Customers c ON c.CUSTOMER_ACNO = m.Cust_Id;

-- Top/Bottom customers: each sale with its customer.
CREATE VIEW View_rpt_CustomerSales AS
SELECT c.CUSTOMER_ACNO AS Customer_AcNo, c.CompanyName, m.Sales_OrderID, m.Sales_OrderDate, m.TotalBillAmount
FROM Sales_Mst m INNER JOIN Customers c ON c.CUSTOMER_ACNO = m.Cust_Id;

-- Suppliers products list.
CREATE VIEW View_rpt_SupplierProducts AS
SELECT s.Supplier_Code, s.Supplier_Name, b.CentralProductCode, b.Supplier_Product_Code, p.Product_Description
FROM Product_Supplier_BarCodes b INNER JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
INNER JOIN Product_Master p ON p.Central_Product_Code = b.CentralProductCode
WHERE b.Is_Deleted = 'N' AND s.Is_Deleted = 'N' AND p.Is_Deleted = 'N';

-- Sales turnover by day of the week (1 = Sunday) and hour, filled before its report runs.
CREATE TABLE Temp_SalesTurnOver (SalesWeekDay int, SalesHour int, Transactions int, SalesAmount money);

-- One row per label to print, filled by the shelf-edge label screens.
CREATE TABLE TempBarCodes (
    TempID int IDENTITY(1,1), CentralCode nvarchar(50), Description nvarchar(255), CompanyName nvarchar(100), VAT decimal(18,2),
    Unit nvarchar(50), BarCode nvarchar(50), SupressPrice int, Category nvarchar(100), URL nvarchar(100),
    Supplierproduct_Code nvarchar(100), Brand nvarchar(100), OfferDesc1 nvarchar(50), OfferDesc2 nvarchar(50),
    OfferDesc3 nvarchar(50), OfferDesc4 nvarchar(50), PackQty nvarchar(20), ProductUnitQty decimal(18,3),
    ProductUnitMeasure nvarchar(20), BaseUnitofMeasure nvarchar(20), BaseUnitVal decimal(18,4), CurrencySymbol1 nvarchar(5),
    displayinbaseunit nvarchar(100), Price1 money, Price2 money, Price3 money, Price4 money, Price5 money, Price6 money,
    NumberOfItems1 int, NumberOfItems2 int, NumberOfItems3 int, NumberOfItems4 int, NumberOfItems5 int, NumberOfItems6 int);

-- Reports e-mailed (MODEMAIL.sendemail), offered again as addresses on the report screen.
CREATE TABLE EmailSentLog (ID int IDENTITY(1,1), ReportName nvarchar(255), ReportFileName nvarchar(255),
    ToEmailAddresss nvarchar(255), CreatedBy nvarchar(20), CreatedDateTime datetime);

-- Mail goes to the SMTP stand-in on this machine (stubs/SmtpStandIn, port 2525).
INSERT INTO Esettings (EmailSMTP, EmailPort, EmailUserName, EmailUserName1, EmailPassword, EnableSSL, smtpdomainname)
VALUES ('127.0.0.1', 2525, 'backoffice@example.com', 'backoffice@example.com', 'standin', 0, 'example.com');

-- Stock history: every stock transaction with its product (ToCentralProductCode: the product a conversion made).
CREATE VIEW View_rpt_StockTransactions AS
SELECT t.TransID, t.CentralProductCode, t.CentralProductCode AS ToCentralProductCode, p.Product_Description, t.TransactionDate,
    t.TransactionType, t.Qty, t.PickedLocation, t.DestinationLocation, t.Reference, t.SalesRef, t.GrnNo, t.Cost_Price,
    t.Selling_Price, t.UserID, t.Br_Code
FROM Stock_Transactions t LEFT JOIN Product_Master p ON p.Central_Product_Code = t.CentralProductCode;

-- Product stock history: one product's transactions with the user, location and the stock now.
CREATE VIEW View_rpt_ProductTransactions AS
SELECT t.CentralProductCode AS Central_Product_Code, p.Product_Description, t.TransactionType, t.TransactionDate,
    t.Qty AS Quantity, COALESCE(u.Usr_FName, t.UserID) AS UserName, COALESCE(t.PickedLocation, t.DestinationLocation) AS Location,
    p.Physical_Qty, t.Br_Code AS ExternalBranch
FROM Stock_Transactions t INNER JOIN Product_Master p ON p.Central_Product_Code = t.CentralProductCode
LEFT JOIN User_Logins u ON u.Usr_Code = t.UserID;

-- Changes log: each changed column of a logged change, with the product it concerns.
CREATE VIEW View_LogDetails AS
SELECT m.LogMaster_Id, m.TableChanged, m.PrimaryKeyValue, m.ModifiedDateTime, m.ModifiedBy, m.TaskDone, d.ColumnName,
    d.PreviousValue, d.NewValue, p.Product_Name, p.Product_Description, c1.Category_Name1, c2.Category_Name2,
    (SELECT TOP 1 s.Supplier_Name FROM Product_Supplier_BarCodes b INNER JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
        WHERE b.CentralProductCode = m.PrimaryKeyValue AND b.Is_Deleted = 'N') AS Supplier_Name
FROM Log_Master m INNER JOIN Log_Detail d ON d.Log_MasterID = m.LogMaster_Id
LEFT JOIN Product_Master p ON p.Central_Product_Code = m.PrimaryKeyValue
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2;

-- Stock valuation of the branch's products at cost and at their lowest selling price.
CREATE VIEW View_rptPricing_StockValuation AS
SELECT p.Central_Product_Code, p.Product_Description, r.MinPrice, p.Vat_Percentage, b.Br_Code, p.Cost_Price, p.Physical_Qty
FROM Product_Master p INNER JOIN View_rptPricingReport r ON r.Central_Product_Code = p.Central_Product_Code
CROSS JOIN Branch_Information b
WHERE p.Is_Deleted = 'N';

-- Location wise stock valuation, filled by Sp_StockValuation.
CREATE TABLE TEMPSTOCKVALUE (Central_Product_Code nvarchar(50), Product_Description nvarchar(255), Location_Code nvarchar(20),
    Quantity decimal(18,3), Cost_Price money, MinPrice money, StockValue money);
GO

CREATE PROCEDURE Sp_StockValuation AS
delete from TEMPSTOCKVALUE;
insert into TEMPSTOCKVALUE (Central_Product_Code, Product_Description, Location_Code, Quantity, Cost_Price, MinPrice, StockValue)
select s.CentralProductCode, p.Product_Description, s.Location_Code, s.Quantity, p.Cost_Price,
    (select MIN(q.Price) from Product_Qty_PriceList q where q.CentralProductCode = s.CentralProductCode and q.Is_Deleted = 'N'),
    s.Quantity * COALESCE(p.Cost_Price, 0)
from Product_StockList s inner join Product_Master p on p.Central_Product_Code = s.CentralProductCode
where p.Is_Deleted = 'N';
GO
