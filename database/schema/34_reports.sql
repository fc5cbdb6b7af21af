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

-- Sold lines with their sale, product and customer: the sales and summary reports. The tills write a line's total
-- (quantity times price, less its discounts) as its Selling_Price.
CREATE VIEW View_rpt_ProductServicesSales AS
SELECT m.Sales_OrderID, m.Sales_OrderDate, m.TillNo, d.Sales_DtlID, d.UserID, m.PricingType, d.CentralProductCode, d.ProductDescription, p.Product_Name,
    d.Qty, d.Selling_Price AS TotalLinePrice, COALESCE(d.LineDiscount, 0) AS LineDiscountTotal, COALESCE(d.VatAmount, 0) AS VatAmt, COALESCE(d.Vat_Percentage, 0) AS VatPercentage, d.Qty * COALESCE(d.CostPrice, 0) AS CostPrice,
    c1.Category_Name1, c2.Category_Name2, COALESCE(c1.IsProduct, 1) AS IsProduct,
    CASE WHEN COALESCE(c1.IsProduct, 1) = 1 THEN 'Product' ELSE 'Service' END AS Type,
    c.CUSTOMER_ACNO AS Customer_AcNo, c.Customer_FirstName, c.CUSTOMER_POSTCODE AS Customer_PostCode, c.Gender,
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

-- Sales summary (weekly sales sheet): the range the report screen writes before it runs.
CREATE TABLE DateListing (FromDate datetime, ToDate datetime);

-- Sales summary: each product sold in DateListing's range with its category, quantity and takings.
CREATE VIEW View_Sales_GroupingSummary AS
SELECT c1.Category_Name1, d.CentralProductCode, MAX(d.ProductDescription) AS ProductDescription, SUM(d.Qty) AS Qty,
    SUM(d.Selling_Price) AS TotalSales, SUM(d.Qty * COALESCE(d.CostPrice, 0)) AS CostPrice, SUM(COALESCE(d.VatAmount, 0)) AS VatAmount
FROM Sales_Dtl d INNER JOIN Sales_Mst m ON m.Sales_OrderID = d.Sales_OrderID
LEFT JOIN Product_Master p ON p.Central_Product_Code = d.CentralProductCode
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
WHERE m.Sales_OrderDate >= (SELECT MAX(FromDate) FROM DateListing) AND m.Sales_OrderDate < (SELECT MAX(ToDate) FROM DateListing)
GROUP BY c1.Category_Name1, d.CentralProductCode;

-- Transactions summary: every payment taken with who took it; petty cash paid out of the till comes in as
-- PaymentFor 'Petty Cash' with its reason in PaymentDetails.
CREATE VIEW View_rpt_Transactions_Summary_1 AS
SELECT p.PaymentID, p.Sales_OrderID, p.PaymentType, p.Payment_Amount, p.PaymentDetails, p.Payment_Date, p.TillNo,
    p.Payment_UserId, COALESCE(u.Usr_FName, p.Payment_UserId) AS UserName, p.PaymentFor, p.Customer_AccNo, p.Br_Code, p.Change
FROM Payment_Details p LEFT JOIN User_Logins u ON u.Usr_Code = p.Payment_UserId
UNION ALL
SELECT NULL, NULL, c.TransactionType, c.Amount, c.ReasonForTransaction, c.TransactionDateTime, c.TillNo,
    c.UserID, COALESCE(u.Usr_FName, c.UserID), 'Petty Cash', NULL, c.Br_Code, 0
FROM PettyCash c LEFT JOIN User_Logins u ON u.Usr_Code = c.UserID;

-- The same for a site with Resilience (no difference in the data here).
CREATE VIEW View_rpt_Transactions_Summary_Resilience AS SELECT * FROM View_rpt_Transactions_Summary_1;

-- Sales master: each sold line with the cash or card payment of its sale.
CREATE VIEW view_rptsalesmaster_1 AS
SELECT p.TillNo, p.Payment_Date, COALESCE(u.Usr_FName, p.Payment_UserId) AS UserName, p.PaymentFor, p.Sales_OrderID,
    d.ProductDescription AS Description, d.UnitPrice, d.CostPrice, d.Selling_Price AS TotalAmt, p.PaymentType,
    CASE WHEN p.PaymentType = 'Cash' THEN p.Payment_Amount ELSE 0 END AS Cash,
    CASE WHEN p.PaymentType = 'Card' THEN p.Payment_Amount ELSE 0 END AS [Card],
    COALESCE(d.LineDiscount, 0) AS DiscVal, d.LineDiscountText AS DiscType
FROM Payment_Details p INNER JOIN Sales_Dtl d ON d.Sales_OrderID = p.Sales_OrderID
LEFT JOIN User_Logins u ON u.Usr_Code = p.Payment_UserId;

-- Cash drawer openings (No Sale etc.) with the user who opened it.
CREATE VIEW View_CashDrawerLog AS
SELECT l.CashDrawerLogID, l.CashDrawerDateTime, l.OpenedBy, l.OpenedScreen, l.TillNo, u.Usr_FName, u.Usr_LName
FROM CashDrawer_Log l LEFT JOIN User_Logins u ON u.Usr_Code = l.OpenedBy;

-- Products at or below their re-order level, with their categories and first supplier.
CREATE VIEW View_rpt_ReorderItems AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, COALESCE(p.Physical_Qty, 0) AS Physical_Qty,
    COALESCE(p.BackOrder_Qty, 0) AS BackOrder_Qty, COALESCE(p.ReOrder_Level, 0) AS ReOrder_Level, COALESCE(p.Stock_Max_Level, 0) AS Stock_Max_Level,
    c1.Category_Name1, c2.Category_Name2,
    (SELECT TOP 1 s.Supplier_Name FROM Product_Supplier_BarCodes b INNER JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
        WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS Supplier_Name
FROM Product_Master p LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
WHERE p.Is_Deleted = 'N' AND COALESCE(p.Physical_Qty, 0) <= COALESCE(p.ReOrder_Level, 0);

-- Stock valuation: every product with its categories, barcode, first supplier and lowest price, for this branch.
CREATE VIEW View_StockValuation AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, p.Cost_Price, p.Vat_Percentage, p.Physical_Qty,
    p.ReOrder_Level, p.Stock_Max_Level, p.Supplier_Code, c1.Category_Name1, c1.IsProduct, c2.Category_Name2,
    (SELECT TOP 1 b.Supplier_Product_Code FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS barcode,
    (SELECT TOP 1 s.Supplier_Name FROM Product_Supplier_BarCodes b INNER JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
        WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS Supplier_Name,
    (SELECT MIN(q.Price) FROM Product_Qty_PriceList q WHERE q.CentralProductCode = p.Central_Product_Code AND q.Is_Deleted = 'N') AS MinPrice,
    c3.Category_Name3 AS SubCATEGORY, c4.Category_Name4 AS SUBSUBCATEGORY, b.Br_Code
FROM Product_Master p LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
LEFT JOIN Product_Categories_Level3 c3 ON c3.Category_Id3 = p.Category_Id3
LEFT JOIN Product_Categories_Level4 c4 ON c4.Category_Id4 = p.Category_Id4
CROSS JOIN Branch_Information b
WHERE p.Is_Deleted = 'N';

-- The stock valuation rows the report screen fills per branch.
CREATE TABLE StockValuation (Central_Product_Code nvarchar(50), ProductDescription nvarchar(255), MinPrice money, Cost_Price money,
    Vat_Percentage decimal(18,2), Br_Code nvarchar(20), Physical_Qty decimal(18,3));
-- Stock valuation of the branch's products at cost and at their lowest selling price: the rows the report screen
-- filled from its filters.
CREATE VIEW View_rptPricing_StockValuation AS
SELECT Central_Product_Code, ProductDescription AS Product_Description, MinPrice, Vat_Percentage, Br_Code, Cost_Price, Physical_Qty
FROM StockValuation;

-- Customers list (THYRGON): customers with their type's name.
CREATE VIEW Rpt_GetCustomerList AS
SELECT c.CUSTOMER_ACNO AS Customer_AcNo, c.CompanyName, c.CUSTOMER_ADDRESS AS Customer_Address, c.Customer_AddressLine2,
    c.Customer_Town, c.CUSTOMER_POSTCODE AS Customer_PostCode,
    COALESCE((SELECT t.Customer_Type FROM Customer_Types t WHERE CAST(t.Customer_TypeID AS nvarchar(20)) = c.CUSTOMER_Type), c.CUSTOMER_Type) AS [Customer Type],
    c.Is_Deleted
FROM Customers c;

-- Product stock levels by date: per product and day, the stock before the range (Opening) and each kind of movement,
-- filled by GetProductStockHistory for the user who runs the report.
ALTER TABLE Stock_Transactions ADD COLUMN ExStock bit;
CREATE TABLE ProductStockHistory (UserID nvarchar(20), CentralProductCode nvarchar(50), TransactionDate datetime, Opening decimal(18,3),
    StockUpload decimal(18,3), Sales decimal(18,3), Refund decimal(18,3), StockAdjQty decimal(18,3), GrnQty decimal(18,3),
    StockMovQty decimal(18,3), ExtStockMovQty decimal(18,3));
GO

CREATE PROCEDURE GetProductStockHistory @UserID nvarchar(20), @Code nvarchar(50), @FromDate datetime, @ToDate datetime AS
delete from ProductStockHistory where UserID = @UserID and CentralProductCode = @Code;
insert into ProductStockHistory (UserID, CentralProductCode, TransactionDate, Opening, StockUpload, Sales, Refund, StockAdjQty, GrnQty, StockMovQty, ExtStockMovQty)
select @UserID, @Code, DATEADD(dd, 0, DATEDIFF(dd, 0, t.TransactionDate)),
    (select COALESCE(SUM(o.Qty), 0) from Stock_Transactions o where o.CentralProductCode = @Code and o.TransactionDate < @FromDate),
    SUM(CASE WHEN t.TransactionType IN ('Stock In', 'Stock Take') THEN t.Qty ELSE 0 END),
    SUM(CASE WHEN t.TransactionType = 'Sales' THEN t.Qty ELSE 0 END),
    SUM(CASE WHEN t.TransactionType = 'Refund' THEN t.Qty ELSE 0 END),
    SUM(CASE WHEN t.TransactionType IN ('Adjustment', 'SalesAdjustedQty') THEN t.Qty ELSE 0 END),
    SUM(CASE WHEN t.TransactionType IN ('Purchase', 'GRV') THEN t.Qty ELSE 0 END),
    SUM(CASE WHEN t.TransactionType = 'Movement' THEN t.Qty ELSE 0 END),
    SUM(CASE WHEN t.TransactionType = 'Stock Request' THEN t.Qty ELSE 0 END)
from Stock_Transactions t
where t.CentralProductCode = @Code and t.TransactionDate >= @FromDate and t.TransactionDate < @ToDate
group by DATEADD(dd, 0, DATEDIFF(dd, 0, t.TransactionDate));
GO

CREATE VIEW View_Rpt_ProductStockValutionWithDetail AS
SELECT h.CentralProductCode AS PLU, p.Central_Product_Code, p.Product_Name, p.Product_Description, p.Physical_Qty, h.Opening, h.StockUpload,
    h.Sales, h.Refund, h.StockAdjQty, h.GrnQty, h.StockMovQty, h.ExtStockMovQty, p.Category_ID1, p.Category_ID2, p.Category_Id3 AS Category_ID3,
    p.Category_Id4 AS Category_ID4, p.SubCategoryID, c1.Category_Name1, c2.Category_Name2, c3.Category_Name3, c4.Category_Name4,
    g.Category_Name2 AS SubCategoryName,
    (SELECT TOP 1 b.Supplier_Product_Code FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS Supplier_Product_Code,
    p.Cost_Price, u.Unit_Name, h.TransactionDate, h.UserID
FROM ProductStockHistory h INNER JOIN Product_Master p ON p.Central_Product_Code = h.CentralProductCode
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
LEFT JOIN Product_Categories_Level3 c3 ON c3.Category_Id3 = p.Category_Id3
LEFT JOIN Product_Categories_Level4 c4 ON c4.Category_Id4 = p.Category_Id4
LEFT JOIN SubCategories g ON g.Category_ID1 = p.SubCategoryID
LEFT JOIN Unit_Of_Measure u ON u.Unit_Id = p.UnitOfSale;

-- Suggested order for one supplier: each of its products with what sold in the last @SalesDays days, the stock,
-- and the quantity to order to cover @OrderDays days of such sales (never below 0).
CREATE TABLE ReorderingSuggested (ReorderingRequestID int, Supplier_Code nvarchar(20), CentralProductCode nvarchar(50),
    Product_Description nvarchar(255), Physical_Qty decimal(18,3), SoldQty decimal(18,3), SuggestedQty decimal(18,3),
    CreatedBy nvarchar(20), CreatedDateTime datetime);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('ReorderingRequestID', 1);
GO

CREATE PROCEDURE GetOrderingStocks_Reporting @SupplierCode nvarchar(20), @OrderDays decimal(18,3), @SalesDays decimal(18,3),
    @UserID nvarchar(20), @RequestID int AS
insert into ReorderingSuggested (ReorderingRequestID, Supplier_Code, CentralProductCode, Product_Description, Physical_Qty, SoldQty, SuggestedQty, CreatedBy, CreatedDateTime)
select @RequestID, @SupplierCode, x.Code, x.Product_Description, x.Physical_Qty, x.SoldQty,
    CASE WHEN x.SoldQty * @OrderDays / @SalesDays > x.Physical_Qty THEN x.SoldQty * @OrderDays / @SalesDays - x.Physical_Qty ELSE 0 END,
    @UserID, getdate()
from (select p.Central_Product_Code AS Code, p.Product_Description, COALESCE(p.Physical_Qty, 0) AS Physical_Qty,
        (select COALESCE(SUM(d.Qty), 0) from Sales_Dtl d inner join Sales_Mst m on m.Sales_OrderID = d.Sales_OrderID
         where d.CentralProductCode = p.Central_Product_Code and m.Sales_OrderDate >= DATEADD(dd, -@SalesDays, getdate())) AS SoldQty
    from Product_Master p
    where p.Is_Deleted = 'N' and p.Central_Product_Code in (select b.CentralProductCode from Product_Supplier_BarCodes b where b.Supplier_Code = @SupplierCode and b.Is_Deleted = 'N')) x;
GO

CREATE VIEW View_reordering_Suggested AS
SELECT r.*, s.Supplier_Name FROM ReorderingSuggested r LEFT JOIN Supplier_Details s ON s.Supplier_Code = r.Supplier_Code;

-- Back order list: products with their prices, categories, supplier and the quantity still on order.
CREATE VIEW View_BackOrderList AS
SELECT r.*, p.Category_ID1, p.Category_ID2, COALESCE(p.BackOrder_Qty, 0) AS BackOrder_Qty
FROM View_rptPricingReport r INNER JOIN Product_Master p ON p.Central_Product_Code = r.Central_Product_Code;

-- Products list (unsold products): every product with its categories and stock levels.
CREATE VIEW view_rpt_ProductsList AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, c1.Category_Name1, c2.Category_Name2, p.Physical_Qty,
    p.Stock_Max_Level, p.ReOrder_Level AS Reorder_Level, p.Cost_Price, p.Vat_Percentage
FROM Product_Master p LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
WHERE p.Is_Deleted = 'N';

-- Sold items by supplier: the sold lines with their product's first supplier.
CREATE VIEW View_Rpt_SoldItemSummaryBySuppliers AS
SELECT v.*, (SELECT TOP 1 b.Supplier_Code FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = v.CentralProductCode AND b.Is_Deleted = 'N') AS Supplier_Code
FROM View_rpt_ProductServicesSales v;

-- Category sales by sub category.
CREATE VIEW View_rpt_ProductSales_SubCategories AS
SELECT v.*, p.SubCategoryID, g.Category_Name2 AS SubCategoryName
FROM View_rpt_ProductServicesSales v LEFT JOIN Product_Master p ON p.Central_Product_Code = v.CentralProductCode
LEFT JOIN SubCategories g ON g.Category_ID1 = p.SubCategoryID;

-- VAT summary: each sale's totals.
CREATE VIEW View_rpt_VATSummary AS
SELECT Sales_OrderID, Sales_OrderDate, TillNo, TotalBillAmount, COALESCE(VatTotal, 0) AS VATTotal, ActuallyPaidExcludingCredit, Br_Code
FROM Sales_Mst;

-- Stock by location, and the stock by expiry date (per branch), from the product stock list.
CREATE VIEW View_StockList_LocationsWise AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, c1.Category_Name1, c2.Category_Name2, s.Location_Code, s.Quantity,
    s.Expiry_Date, s.br_code, COALESCE(l.ExternalBranch, 0) AS ExternalBranch, COALESCE(l.ServiceLocation, 0) AS ServiceLocation,
    (SELECT TOP 1 d.Supplier_Name FROM Product_Supplier_BarCodes b INNER JOIN Supplier_Details d ON d.Supplier_Code = b.Supplier_Code
        WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS Supplier_Name
FROM Product_StockList s INNER JOIN Product_Master p ON p.Central_Product_Code = s.CentralProductCode
LEFT JOIN Locations_Master l ON l.Location_Code = s.Location_Code
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
WHERE p.Is_Deleted = 'N';
CREATE VIEW VIEWSTOCKBYEXPIRYDATE AS
SELECT Central_Product_Code, Product_Description AS ProductDESCRIPTION, Category_Name1, Category_Name2, Supplier_Name, Location_Code,
    Quantity, Expiry_Date, COALESCE(br_code, (SELECT TOP 1 Br_Code FROM Branch_Information)) AS br_code
FROM View_StockList_LocationsWise;

-- Expiring products: stock with an expiry date.
CREATE VIEW View_ExpiringProducts AS
SELECT Central_Product_Code, Product_Name, Product_Description, Category_Name1, Location_Code, Quantity, Expiry_Date
FROM View_StockList_LocationsWise WHERE Expiry_Date IS NOT NULL;
CREATE VIEW View_ExpiringProducts_New AS SELECT * FROM View_ExpiringProducts;

-- Stock adjustments with the reason given (the transaction's reference) and who made them.
CREATE VIEW View_StockAdjustmentByReasons AS
SELECT t.TransID AS ConversionID, t.TransactionType, COALESCE(u.Usr_FName, t.UserID) AS UserName, t.Cost_Price AS CostPrice,
    t.Qty AS Quantity, t.PickedLocation, t.TransactionDate, p.Product_Description, t.CentralProductCode, t.Reference AS ReasonforAdjustment
FROM Stock_Transactions t LEFT JOIN Product_Master p ON p.Central_Product_Code = t.CentralProductCode
LEFT JOIN User_Logins u ON u.Usr_Code = t.UserID
WHERE t.TransactionType = 'Adjustment';

-- Stock take variance: each line a stock take changed (frmStockTakeNew writes the counted difference as a
-- 'Stock Take' transaction), with its product, category and the variance at cost.
CREATE VIEW View_StockTake_VarianceReport AS
SELECT t.TransID AS StockTakeLineID, t.CentralProductCode AS Central_Product_Code, p.Product_Description, c1.Category_Name1,
    c2.Category_Name2, t.PickedLocation AS Location_Code, t.Qty AS VarianceQty, COALESCE(p.Cost_Price, 0) AS Cost_Price,
    t.Qty * COALESCE(p.Cost_Price, 0) AS VarianceValue, COALESCE(p.Physical_Qty, 0) AS Physical_Qty, t.TransactionDate AS StockTakeClosedAt,
    COALESCE(u.Usr_FName, t.UserID) AS UserName, 1 AS UpdatedLine
FROM Stock_Transactions t INNER JOIN Product_Master p ON p.Central_Product_Code = t.CentralProductCode
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
LEFT JOIN User_Logins u ON u.Usr_Code = t.UserID
WHERE t.TransactionType = 'Stock Take';

-- Stock summary snapshot: per product and day of the range with a movement, the stock in (stock transactions
-- adding), out (stock transactions taking away, and sales), and the stock at the day's start and end, worked back
-- from the stock now. Sp_RunningStockbyDay_Report fills it for @FromDate <= day < @ToDate (one @Category, or all).
CREATE TABLE TempRunningStockbyDay (StockDate datetime, CentralProductCode nvarchar(50), Product_Description nvarchar(255),
    Category_Name1 nvarchar(100), OpeningStock decimal(18,3), StockIn decimal(18,3), StockOut decimal(18,3), ClosingStock decimal(18,3));
GO

CREATE PROCEDURE Sp_RunningStockbyDay_Report @FromDate datetime, @ToDate datetime, @Category nvarchar(100) AS
insert into TempRunningStockbyDay (StockDate, CentralProductCode, Product_Description, Category_Name1, StockIn, StockOut)
select DATEADD(dd, 0, DATEDIFF(dd, 0, x.MoveDate)), x.Code, p.Product_Description, c1.Category_Name1,
    SUM(CASE WHEN x.Qty > 0 THEN x.Qty ELSE 0 END), SUM(CASE WHEN x.Qty < 0 THEN -x.Qty ELSE 0 END)
from (select CentralProductCode AS Code, TransactionDate AS MoveDate, Qty from Stock_Transactions
    union all select d.CentralProductCode, m.Sales_OrderDate, -d.Qty from Sales_Dtl d inner join Sales_Mst m on m.Sales_OrderID = d.Sales_OrderID) x
inner join Product_Master p on p.Central_Product_Code = x.Code
left join Product_Categories_Level1 c1 on c1.Category_Id1 = p.Category_ID1
where x.MoveDate >= @FromDate and x.MoveDate < @ToDate and (@Category = '' or c1.Category_Name1 = @Category)
group by DATEADD(dd, 0, DATEDIFF(dd, 0, x.MoveDate)), x.Code;
update TempRunningStockbyDay set ClosingStock =
    (select COALESCE(p.Physical_Qty, 0) from Product_Master p where p.Central_Product_Code = TempRunningStockbyDay.CentralProductCode)
    - (select COALESCE(SUM(o.Qty), 0) from Stock_Transactions o where o.CentralProductCode = TempRunningStockbyDay.CentralProductCode
        and o.TransactionDate >= DATEADD(dd, 1, TempRunningStockbyDay.StockDate))
    + (select COALESCE(SUM(d.Qty), 0) from Sales_Dtl d inner join Sales_Mst m on m.Sales_OrderID = d.Sales_OrderID
        where d.CentralProductCode = TempRunningStockbyDay.CentralProductCode and m.Sales_OrderDate >= DATEADD(dd, 1, TempRunningStockbyDay.StockDate));
update TempRunningStockbyDay set OpeningStock = ClosingStock - StockIn + StockOut;
select * from TempRunningStockbyDay order by Category_Name1, Product_Description, StockDate;
GO

-- Sales turnover by source: each sale with the till it came in on (a web shop posts its sales under its own till).
CREATE VIEW View_rpt_SalesbyWebsite AS
SELECT Sales_OrderID, Sales_OrderDate, TillNo AS WebSite, Cust_Id, TotalBillAmount, COALESCE(VatTotal, 0) AS VatTotal, Br_Code
FROM Sales_Mst;

-- Modified services log: the changes made to saved appointments (frmNewAppointment logs them) with who made them.
CREATE VIEW View_CancelledAppointment_rpt_Details AS
SELECT m.LogMaster_Id, m.PrimaryKeyValue, m.ModifiedDateTime, m.ModifiedBy, u.Usr_Title, u.Usr_FName AS Usr_Fname, u.Usr_LName AS Usr_Lname,
    d.ColumnName, d.PreviousValue, d.NewValue
FROM Log_Master m INNER JOIN Log_Detail d ON d.Log_MasterID = m.LogMaster_Id
LEFT JOIN User_Logins u ON u.Usr_Code = m.ModifiedBy
WHERE m.TableChanged = 'Appointments_Master';

-- Age restriction log (CAPTURELOG_AGERESTRICTION): each age-restricted product a till asked about, and the answer.
CREATE TABLE AgeRestrictionsLog (AgeRestrictionsLogID int IDENTITY(1,1), CentralProductCode nvarchar(50), ProductDescription nvarchar(255),
    Response nvarchar(50), TillNo nvarchar(20), UserID nvarchar(20), CreatedDateTime datetime, Br_Code nvarchar(20));
CREATE VIEW View_AgeRestrictionsLog AS
SELECT a.AgeRestrictionsLogID, a.CreatedDateTime, a.TillNo, COALESCE(u.Usr_FName, a.UserID) AS UserName, a.CentralProductCode,
    a.ProductDescription, a.Response, a.Br_Code
FROM AgeRestrictionsLog a LEFT JOIN User_Logins u ON u.Usr_Code = a.UserID;

-- Sales discount summary: each discounted sold line (line discount amount in LineDiscountTotal), and per sale its
-- line discounts with the overall discounts given.
CREATE VIEW View_Sales_DiscountsWise AS
SELECT m.Sales_OrderID, m.Sales_OrderDate, m.TillNo, COALESCE(u.Usr_FName, m.UserID) AS UserName, d.CentralProductCode,
    d.ProductDescription, d.Qty, d.UnitPrice, d.Selling_Price, d.LineDiscountText, COALESCE(d.LineDiscount, 0) AS LineDiscountTotal, d.ReasonForDiscount
FROM Sales_Dtl d INNER JOIN Sales_Mst m ON m.Sales_OrderID = d.Sales_OrderID
LEFT JOIN User_Logins u ON u.Usr_Code = m.UserID;
CREATE VIEW View_SummaryDiscounts AS
SELECT Sales_OrderID, MAX(Sales_OrderDate) AS Sales_OrderDate, MAX(TillNo) AS TillNo, MAX(UserName) AS UserName,
    SUM(LineDiscountTotal) AS LineDiscountTotal,
    (SELECT COALESCE(m.Products_OverallDiscountAmount, 0) + COALESCE(m.Services_OverallDiscountAmount, 0) FROM Sales_Mst m WHERE m.Sales_OrderID = v.Sales_OrderID) AS OverallDiscountAmount,
    (SELECT m.Products_ReasonForOverallDiscount FROM Sales_Mst m WHERE m.Sales_OrderID = v.Sales_OrderID) AS ReasonForOverallDiscount
FROM View_Sales_DiscountsWise v
GROUP BY Sales_OrderID;

-- Commission on sales (misc. sales commission, and by brand for concessions): each sold line with who sold it, its
-- brand's commission percentage (Product_Categories_Level2.CommPerc) and the commission on the line.
CREATE VIEW View_rpt_ProductServicesSales_MiscCommission AS
SELECT v.*, COALESCE(u.Usr_FName, v.UserID) AS UserName, COALESCE(c2.CommPerc, 0) AS CommPerc,
    v.TotalLinePrice * COALESCE(c2.CommPerc, 0) / 100 AS Commission
FROM View_rpt_ProductServicesSales v LEFT JOIN Product_Master p ON p.Central_Product_Code = v.CentralProductCode
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
LEFT JOIN User_Logins u ON u.Usr_Code = v.UserID;
CREATE VIEW CommissionByBrands1 AS SELECT * FROM View_rpt_ProductServicesSales_MiscCommission;

-- Products list with barcodes: a row per product, its barcodes in one column.
CREATE VIEW ViewProductsList_GetBarcodesbyColumn1 AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, c1.Category_Name1, c2.Category_Name2, p.Physical_Qty, p.Cost_Price,
    p.Vat_Percentage, (SELECT MIN(q.Price) FROM Product_Qty_PriceList q WHERE q.CentralProductCode = p.Central_Product_Code AND q.Is_Deleted = 'N') AS MinPrice,
    (SELECT group_concat(b.Supplier_Product_Code, ', ') FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N') AS Barcodes
FROM Product_Master p LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_ID1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_ID2
WHERE p.Is_Deleted = 'N';
-- Products list with barcodes and promotions: the same, a row per promotion the product is bought in.
CREATE VIEW View_AllProductCustomizedReport AS
SELECT l.*, r.Promotion_Name, r.Promotion_From, r.Promotion_To, r.Buying_Qty, r.Discount_Percentage, r.PromotionPrice
FROM ViewProductsList_GetBarcodesbyColumn1 l
LEFT JOIN (SELECT d.Buying_CentralProductCode, m.Promotion_Name, COALESCE(m.Promotion_From, m.StartDate) AS Promotion_From,
        COALESCE(m.Promotion_To, m.EndDate) AS Promotion_To, d.Buying_Qty, d.Discount_Percentage, d.Price AS PromotionPrice
    FROM Promotions_Detail d INNER JOIN Promotions_Master m ON m.Promotion_ID = COALESCE(d.Promotion_MasterID, d.Promotion_ID)
    WHERE COALESCE(m.Is_Deleted, 'N') = 'N') r ON r.Buying_CentralProductCode = l.Central_Product_Code;

-- Locations list: the reports sort locations by their name.
ALTER TABLE Locations_Master ADD COLUMN Location_Name nvarchar(100);
GO

-- Stock valuation: a product's average cost over the goods received with a cost (0 when none, and the report then
-- takes the product's cost price).
CREATE PROCEDURE sp_GET_AVRPRICE @Prod_Code varchar(20), @AVGCOSTPRICE money OUTPUT AS
set @AVGCOSTPRICE = 0;
select @AVGCOSTPRICE = COALESCE(SUM(Qty * Cost_Price) / SUM(Qty), 0) from Stock_Transactions
where CentralProductCode = @Prod_Code and TransactionType = 'Purchase' and Qty > 0 and Cost_Price is not null;
GO

-- Rooms list: each room's description.
ALTER TABLE Service_Rooms ADD COLUMN Room_Description nvarchar(255);

-- Services rooms link report (frmServices_Rooms_Linking opened from the report screen): each service and room link.
CREATE VIEW View_Services_Rooms_Linking AS
SELECT l.ServiceRoomLinkID, l.Service_Code, s.ServiceName, l.RoomID, r.Room_Name, l.Linked, l.Br_Code
FROM Service_Rooms_Linking l LEFT JOIN Services_Master s ON s.Service_Code = l.Service_Code
LEFT JOIN Service_Rooms r ON r.RoomID = l.RoomID;
GO

-- Non selling items: the last time a product was sold (Sales_Mst/Sales_Dtl), NULL when never.
CREATE FUNCTION dbo.GetLastSoldDate(@central_product_code nvarchar(50)) RETURNS datetime AS
BEGIN
RETURN (SELECT TOP 1 m.Sales_OrderDate FROM Sales_Mst m INNER JOIN Sales_Dtl d ON d.Sales_OrderID = m.Sales_OrderID
    WHERE d.CentralProductCode = @central_product_code ORDER BY m.Sales_OrderDate DESC)
END
GO
