-- Purchasing and stock of the back office (036_NorteZa): purchase orders (and their branch copies and the
-- handheld order queue), supplier invoices and remittances, goods received notes, goods returns, stock locations,
-- the stock at each location and the stock transactions, with the views and procedures these screens call.
-- Procedures in the stand-in's form (see 00_core.sql): plain statements, parameters bound by name.

-- Columns of tables made in other files that these screens read and write.
ALTER TABLE Product_Master ADD COLUMN BackOrder_Qty decimal(18,3) DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN Physical_Qty decimal(18,3) DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN Reorder_Level decimal(18,3) DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN Stock_Max_Level decimal(18,3) DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN Cost_Price money;
ALTER TABLE Product_Master ADD COLUMN ModifiedDateTime datetime;
ALTER TABLE Product_Master ADD COLUMN NonStockableItem nvarchar(1);
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN Supplier_Code nvarchar(20);
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN Purchase_Price money;
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN Unit_Of_Sale_Equivalent decimal(18,3);
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN Unit_Of_Purchase nvarchar(20);
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN Vat_Percentage decimal(18,2);
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN Availabilty_Indicator nvarchar(1);
ALTER TABLE Product_Supplier_BarCodes ADD COLUMN ModifiedDateTime datetime;
ALTER TABLE Product_Qty_PriceList ADD COLUMN Product_Qty_Id int;
ALTER TABLE Supplier_Details ADD COLUMN LeadTime int;
ALTER TABLE Supplier_Details ADD COLUMN Supplier_Description nvarchar(255);

-- Purchase orders: PUR_ORDER_CODE is <branch>/POD/<date>/<PURCHASE_ID>; STATUS Order Placed, Partial Order Received,
-- Full Order Received. Quantities: UOP = packs ordered, UOS = selling units.
CREATE TABLE Purchase_Orders (
    PURCHASE_ID int, PUR_ORDER_CODE nvarchar(100), ORDER_DATE datetime, DELIVERY_DATE datetime, NOTES nvarchar(255),
    SUPPLIER_CODE nvarchar(20), IS_DELETED nvarchar(1) DEFAULT 'N', STATUS nvarchar(50), FINISH_FLAG nvarchar(1) DEFAULT 'N',
    BRANCHCODE nvarchar(20), Br_Code nvarchar(20), BranchPurchase_FromHO bit DEFAULT 0, TotalEx_VAT money, Total_VAT money,
    TotalInc_VAT money, Supp_InvoiceRef nvarchar(50), CurrencyDisplay nvarchar(20), ExchangeRate decimal(18,4),
    CREATEDBY nvarchar(20), CREATEDDATETIME datetime, MODIFIEDBY nvarchar(50), MODIFIEDDATETIME datetime);
CREATE TABLE Purchase_Order_Details (
    POD_ID int IDENTITY(1,1), PUR_ORDER_CODE nvarchar(100), CentralProductCode nvarchar(50), SUPP_PROD_CODE nvarchar(50),
    NOTES nvarchar(255), UOP_ID int, COST_PER_UOP decimal(18,3), OrderedDate_Cost_Per_UOP decimal(18,3),
    Currency_Cost_Per_UOP decimal(18,3), QTY_IN_UOP decimal(18,3), QTY_IN_UOS decimal(18,3), QTY_RECEIVED decimal(18,3) DEFAULT 0,
    TOTAL_COST decimal(18,3), Vat_Percentage decimal(18,2), Total_Cost_IncVAT decimal(18,2), ModifiedDate datetime,
    StockUpdatedAt datetime);
-- The same order as each branch sees it when branches buy through head office.
CREATE TABLE Br_Purchase_Orders (
    Br_PURCHASE_ID int, Branch_PUR_ORDER_CODE nvarchar(100), HeadOffice_PUR_ORDER_CODE nvarchar(100), ORDER_DATE datetime,
    Delivery_Date datetime, NOTES nvarchar(255), SUPPLIER_CODE nvarchar(20), STATUS nvarchar(50), BRANCHCODE nvarchar(20),
    CREATEDBY nvarchar(20), CREATEDDateTime datetime, ModifiedBy nvarchar(20), ModifiedDateTime datetime);
CREATE TABLE Br_Purchase_Order_Details (
    POD_ID int IDENTITY(1,1), Branch_PUR_ORDER_CODE nvarchar(100), HeadOffice_PUR_ORDER_CODE nvarchar(100),
    CentralProductCode nvarchar(50), SUPP_PROD_CODE nvarchar(50), Notes nvarchar(255), UOP_ID int, COST_PER_UOP decimal(18,3),
    QTY_IN_UOP decimal(18,3), QTY_IN_UOS decimal(18,3), QTY_RECEIVED decimal(18,3) DEFAULT 0, TOTAL_COST decimal(18,3));
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Br_Purchase_Orders', 1);
-- Products scanned on a handheld for the next order (P_POQueue adds one).
CREATE TABLE POQueue (
    QueueID int IDENTITY(1,1), QueueRef nvarchar(100), ProductCode nvarchar(50), OrderQty decimal(18,3), CreatedBy nvarchar(20),
    CreatedDateTime datetime, Deleted bit DEFAULT 0, DeletedBy nvarchar(20), DeleteddateTime datetime);
GO
CREATE PROCEDURE P_POQueue @QueueRef nvarchar(100), @ProductCode nvarchar(50), @OrderQty decimal(18,3), @UserID nvarchar(20) AS
insert into POQueue (QueueRef, ProductCode, OrderQty, CreatedBy, CreatedDateTime, Deleted)
values (@QueueRef, @ProductCode, @OrderQty, @UserID, getdate(), 0);
GO

-- Supplier invoices (and credits from goods returns), numbered through PrimaryKeyMax_IDS, and their payments.
CREATE TABLE Purchase_Inv_Entry_Master (
    PurchaseRefID int, Supplier_Code nvarchar(20), Supp_InvoiceRef nvarchar(50), Internal_PurchaseRef nvarchar(100),
    PurchaseType nvarchar(20), InventoryBased nvarchar(50), NonInventoryBasedReason nvarchar(255), Notes nvarchar(255),
    InvoicedDate datetime, Nett_Total money, VAT_Total money, Gross_Total money, DeliveryCharges money DEFAULT 0,
    VATPercentage nvarchar(10), Paid_Amount money DEFAULT 0, BranchCode nvarchar(20), CreatedBy nvarchar(20),
    CreatedDateTime datetime);
CREATE TABLE Purchase_Inv_Entry_Detail (
    Purchase_DetailID int, Pur_Inv_MasterID int, CentralProductCode nvarchar(50), SUPP_PROD_CODE nvarchar(50),
    Product_Description nvarchar(255), QTY_IN_UOP decimal(18,3), COST_PER_UOP decimal(18,3), TOTAL_COST decimal(18,3),
    Vat_Percentage decimal(18,2), Total_Cost_IncVAT decimal(18,2));
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Purchase_Inv_Entry_Master', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Purchase_Inv_Entry_Detail', 1);
CREATE TABLE Purchase_Payment_Master (
    Payment_Id int, Supplier_Code nvarchar(20), Payment_Date datetime, Payment_Amount money, PaymentType nvarchar(50),
    PaymentRef nvarchar(100), PaymentBy nvarchar(50), BankName nvarchar(100), SortCode nvarchar(20), AccountNumber nvarchar(30),
    BankPaidBy nvarchar(50), DiscountPayment_ID int, Notes nvarchar(255), Payment_UserId nvarchar(20), TillNo nvarchar(20),
    Br_Code nvarchar(20));
CREATE TABLE Purchase_Payment_Details (
    Purchase_Payment_DetailID int IDENTITY(1,1), Purchase_Payment_MasterID int, PurchaseRefID int, Supp_Inv_Ref nvarchar(50),
    PurchaseType nvarchar(20), InvoicedDate datetime, InvoiceAmount money, PaidAmount money);
CREATE TABLE BankDetails (BankName nvarchar(100), SortCode nvarchar(20), AccountNumber nvarchar(30));
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Purchase_Payment_Master', 1);
-- What each invoice of a payment got (the remittance screen writes it); the remittance advice, and a supplier's
-- invoices, credits and payments (payments lessen the balance).
ALTER TABLE Purchase_Payment_Details ADD COLUMN Payment_Amount money;
ALTER TABLE Purchase_Payment_Details ADD COLUMN Br_Code nvarchar(20);
CREATE VIEW View_rpt_Purchase_RemmittanceAdvice AS
    SELECT m.Payment_Id, m.DiscountPayment_ID, m.SortCode, m.AccountNumber, m.BankPaidBy, m.Payment_Date, m.Payment_Amount AS TotalPaid,
        m.PaymentType, m.PaymentBy, m.PaymentRef, m.Notes, m.Supplier_Code, s.Supplier_Name, s.AddressLine1, s.AddressLine2, s.Town,
        s.County, s.PostCode, d.Supp_Inv_Ref, d.InvoicedDate, d.PurchaseType, d.InvoiceAmount, d.PaidAmount, d.Payment_Amount
    FROM Purchase_Payment_Master m LEFT JOIN Purchase_Payment_Details d ON d.Purchase_Payment_MasterID = m.Payment_Id
        LEFT JOIN Supplier_Details s ON s.Supplier_Code = m.Supplier_Code;
CREATE VIEW View_Supplier_Invoice_Log AS
    SELECT 0 AS Payment_ID, PurchaseType, InvoicedDate, Supp_InvoiceRef,
        CASE WHEN PurchaseType = 'Credit' THEN -Gross_Total ELSE Gross_Total END AS PayAmt, isNull(Paid_Amount, 0) AS PaidBy,
        '' AS PaymentBy, '' AS BankPaidBy, '' AS PaymentRef, Supplier_Code
    FROM Purchase_Inv_Entry_Master
    UNION ALL
    SELECT Payment_Id, PaymentType, Payment_Date, PaymentRef, -Payment_Amount, PaymentType, PaymentBy, BankPaidBy, PaymentRef, Supplier_Code
    FROM Purchase_Payment_Master;

-- Stock locations (one shop floor) and the stock of each product at each location.
CREATE TABLE Locations_Master (
    Location_Code nvarchar(20), Description nvarchar(100), ShopFloor nvarchar(1) DEFAULT 'N', ExternalBranch bit DEFAULT 0,
    ServiceLocation bit DEFAULT 0, Is_Deleted nvarchar(1) DEFAULT 'N', Br_Code nvarchar(20), CreatedBy nvarchar(20),
    CreatedDateTime datetime, ModifiedBy nvarchar(20), ModifiedDateTime datetime);
INSERT INTO Locations_Master (Location_Code, Description, ShopFloor, ExternalBranch, ServiceLocation, Is_Deleted)
VALUES ('SHOP', 'Shop Floor', 'Y', 0, 0, 'N');
CREATE TABLE Product_StockList (
    CentralProductCode nvarchar(50), Location_Code nvarchar(20), Quantity decimal(18,3) DEFAULT 0, Expiry_Date datetime,
    br_code nvarchar(20), ModifiedBy nvarchar(20), ModifiedDateTime datetime);
-- Every change of stock: Purchase (goods received), GRV (goods returned), Adjustment, Movement (PickedLocation to
-- DestinationLocation), Stock In, Stock Take, Conversion, Stock Request, Sales.
CREATE TABLE Stock_Transactions (
    TransID int IDENTITY(1,1), CentralProductCode nvarchar(50), TransactionDate datetime, TransactionType nvarchar(50),
    Qty decimal(18,3), PickedLocation nvarchar(20), DestinationLocation nvarchar(20), Reference nvarchar(255),
    SalesRef nvarchar(50), GrnNo nvarchar(100), Cost_Price money, Selling_Price money, Vat_Percentage decimal(18,2),
    UserID nvarchar(20), Br_Code nvarchar(20));
GO

-- Adds @Qty (deducts when negative) of a product at a location: the location's stock (its row made when missing),
-- the product's stock, and the transaction.
CREATE PROCEDURE AddOrDeductItemToStock @CentralProductCode nvarchar(50), @Qty decimal(18,3), @Location_Code nvarchar(20),
    @TransactionType nvarchar(50), @UserID nvarchar(20), @Reference nvarchar(255) AS
insert into Product_StockList (CentralProductCode, Location_Code, Quantity, ModifiedBy, ModifiedDateTime, Expiry_Date)
select @CentralProductCode, @Location_Code, 0, @UserID, getdate(), '2050-01-01'
where not exists (select 1 from Product_StockList where CentralProductCode = @CentralProductCode and Location_Code = @Location_Code);
update Product_StockList set Quantity = coalesce(Quantity, 0) + @Qty, ModifiedBy = @UserID, ModifiedDateTime = getdate()
where CentralProductCode = @CentralProductCode and Location_Code = @Location_Code;
update Product_Master set Physical_Qty = coalesce(Physical_Qty, 0) + @Qty where Central_Product_Code = @CentralProductCode;
insert into Stock_Transactions (CentralProductCode, TransactionDate, TransactionType, Qty, PickedLocation, Reference, UserID)
values (@CentralProductCode, getdate(), @TransactionType, @Qty, @Location_Code, @Reference, @UserID);
GO

-- Moves stock between two locations; the product's total stays as it is.
CREATE PROCEDURE MoveStockBetweenLocations @CentralProductCode nvarchar(50), @Qty decimal(18,3), @FromLocation nvarchar(20),
    @ToLocation nvarchar(20), @UserID nvarchar(20), @Reason nvarchar(255) AS
insert into Product_StockList (CentralProductCode, Location_Code, Quantity, ModifiedBy, ModifiedDateTime, Expiry_Date)
select @CentralProductCode, @ToLocation, 0, @UserID, getdate(), '2050-01-01'
where not exists (select 1 from Product_StockList where CentralProductCode = @CentralProductCode and Location_Code = @ToLocation);
update Product_StockList set Quantity = coalesce(Quantity, 0) - @Qty, ModifiedBy = @UserID, ModifiedDateTime = getdate()
where CentralProductCode = @CentralProductCode and Location_Code = @FromLocation;
update Product_StockList set Quantity = coalesce(Quantity, 0) + @Qty, ModifiedBy = @UserID, ModifiedDateTime = getdate()
where CentralProductCode = @CentralProductCode and Location_Code = @ToLocation;
insert into Stock_Transactions (CentralProductCode, TransactionDate, TransactionType, Qty, PickedLocation, DestinationLocation, Reference, UserID)
values (@CentralProductCode, getdate(), 'Movement', @Qty, @FromLocation, @ToLocation, @Reason, @UserID);
GO

-- Goods received notes and what each line received.
CREATE TABLE Grn_Mst (
    Grn_Id int, Grn_No nvarchar(100), Grn_Date datetime, Status nvarchar(50), Supplier_Code nvarchar(20), Branch_Code nvarchar(20),
    Pur_order_Code nvarchar(100), Order_Received_By nvarchar(20), GoodsReceiptNotes nvarchar(255), SupplierInvRef nvarchar(50),
    CreatedBy nvarchar(20), CreatedDateTime datetime, ModifiedBy nvarchar(50), ModifiedDateTime datetime);
CREATE TABLE Grn_Dtl (
    Grn_DtlId int IDENTITY(1,1), GrnMst_No nvarchar(100), CentralProductCode nvarchar(50), Supplier_Product_Code nvarchar(50),
    OrderedQty decimal(18,3), ReceivedQty decimal(18,3));
CREATE TABLE Grn_Logs (
    GrnLogID int IDENTITY(1,1), GrnNo nvarchar(100), OrderRef nvarchar(100), Supplier_Product_Code nvarchar(50),
    CentralProductCode nvarchar(50), ReceivedQty decimal(18,3), Cost_Per_UOP decimal(18,3), UserID nvarchar(20), LogDateTime datetime);
GO
CREATE PROCEDURE AddModifyGrnLogs @GrnNo nvarchar(100), @OrderRef nvarchar(100), @SuppProdCode nvarchar(50),
    @CentralProductCode nvarchar(50), @ReceivedQty decimal(18,3), @CostPerUOP decimal(18,3), @UserID nvarchar(20) AS
insert into Grn_Logs (GrnNo, OrderRef, Supplier_Product_Code, CentralProductCode, ReceivedQty, Cost_Per_UOP, UserID, LogDateTime)
values (@GrnNo, @OrderRef, @SuppProdCode, @CentralProductCode, @ReceivedQty, @CostPerUOP, @UserID, getdate());
GO
-- One location's share of a received line (the location's own stock is kept by the caller): the product's stock goes
-- up by @Qty units, its back order (when received against an order) down, and the receipt is a 'Purchase' transaction.
CREATE PROCEDURE Sp_GrnConfirmation_DeliveryNote @DtlId int, @CentralProductCode nvarchar(50), @OOB decimal(18,3),
    @ReceivedQty decimal(18,3), @PurOrderCode nvarchar(100), @GrnNo nvarchar(100), @Location_Code nvarchar(20), @Qty decimal(18,3),
    @BarCheck nvarchar(1), @UserID nvarchar(20), @BranchCode nvarchar(20), @CostPrice money, @SellingPrice money,
    @VatPercentage decimal(18,2) AS
update Product_Master set Physical_Qty = coalesce(Physical_Qty, 0) + @Qty,
    BackOrder_Qty = case when @PurOrderCode = '' then coalesce(BackOrder_Qty, 0)
                         when coalesce(BackOrder_Qty, 0) < @Qty then 0 else coalesce(BackOrder_Qty, 0) - @Qty end
where Central_Product_Code = @CentralProductCode;
insert into Stock_Transactions (CentralProductCode, TransactionDate, TransactionType, Qty, PickedLocation, Reference, GrnNo,
    Cost_Price, Selling_Price, Vat_Percentage, UserID, Br_Code)
values (@CentralProductCode, getdate(), 'Purchase', @Qty, @Location_Code, @PurOrderCode, @GrnNo, @CostPrice, @SellingPrice,
    @VatPercentage, @UserID, @BranchCode);
GO

-- Goods returned to a supplier.
CREATE TABLE GoodsReturn_Mst (
    Refund_ID int, REFUND_ORDER_CODE nvarchar(100), REFUND_DATE datetime, NOTES nvarchar(255), SUPPLIER_CODE nvarchar(20),
    Is_Deleted nvarchar(1) DEFAULT 'N', FINISH_FLAG nvarchar(1), STATUS nvarchar(50), CREATEDBY nvarchar(20), CREATEDDATETIME datetime,
    ModifiedBy nvarchar(20), ModifiedDateTime datetime, DELETED_BY nvarchar(20), TotalEx_VAT money, Total_VAT money,
    TotalInc_VAT money, Br_Code nvarchar(20));
CREATE TABLE GoodsReturn_Dtl (
    REF_ID int IDENTITY(1,1), REFUND_ORDER_CODE nvarchar(100), CENTRALPRODUCTCODE nvarchar(50), SUPP_PROD_CODE nvarchar(50),
    Notes nvarchar(255), RETURN_QTY decimal(18,3), COST_PRICE decimal(18,3), VAT_PERCENTAGE decimal(18,2), TOTAL_COST decimal(18,3),
    TOTAL_VATCOST decimal(18,3), TOTAL_COST_INCVAT decimal(18,3), SupplierCatalogueID int, Supplier_Code nvarchar(20));
GO
CREATE PROCEDURE AddModifyGRVMST @Refund_ID int, @REFUND_ORDER_CODE nvarchar(100), @REFUND_DATE datetime, @NOTES nvarchar(255),
    @SUPPLIER_CODE nvarchar(20), @Is_Deleted nvarchar(1), @FINISH_FLAG nvarchar(1), @STATUS nvarchar(50), @UserID nvarchar(20),
    @TotalEx_VAT money, @Total_VAT money, @TotalInc_VAT money, @Br_Code nvarchar(20) AS
delete from GoodsReturn_Mst where REFUND_ORDER_CODE = @REFUND_ORDER_CODE;
insert into GoodsReturn_Mst (Refund_ID, REFUND_ORDER_CODE, REFUND_DATE, NOTES, SUPPLIER_CODE, Is_Deleted, FINISH_FLAG, STATUS,
    CREATEDBY, CREATEDDATETIME, ModifiedBy, ModifiedDateTime, TotalEx_VAT, Total_VAT, TotalInc_VAT, Br_Code)
values (@Refund_ID, @REFUND_ORDER_CODE, @REFUND_DATE, @NOTES, @SUPPLIER_CODE, @Is_Deleted, @FINISH_FLAG, @STATUS,
    @UserID, getdate(), @UserID, getdate(), @TotalEx_VAT, @Total_VAT, @TotalInc_VAT, @Br_Code);
GO
CREATE PROCEDURE AddModifyGRVDtls @REFUND_ORDER_CODE nvarchar(100), @CENTRALPRODUCTCODE nvarchar(50), @SUPP_PROD_CODE nvarchar(50),
    @Notes nvarchar(255), @RETURN_QTY decimal(18,3), @COST_PRICE decimal(18,3), @VAT_PERCENTAGE decimal(18,2),
    @TOTAL_COST decimal(18,3), @TOTAL_VATCOST decimal(18,3), @TOTAL_COST_INCVAT decimal(18,3), @SupplierCatalogueID int,
    @Supplier_Code nvarchar(20) AS
insert into GoodsReturn_Dtl (REFUND_ORDER_CODE, CENTRALPRODUCTCODE, SUPP_PROD_CODE, Notes, RETURN_QTY, COST_PRICE, VAT_PERCENTAGE,
    TOTAL_COST, TOTAL_VATCOST, TOTAL_COST_INCVAT, SupplierCatalogueID, Supplier_Code)
values (@REFUND_ORDER_CODE, @CENTRALPRODUCTCODE, @SUPP_PROD_CODE, @Notes, @RETURN_QTY, @COST_PRICE, @VAT_PERCENTAGE,
    @TOTAL_COST, @TOTAL_VATCOST, @TOTAL_COST_INCVAT, @SupplierCatalogueID, @Supplier_Code);
GO

-- Stock requests from other branches.
CREATE TABLE Stock_Request_Mst (
    Request_ID int, Request_Ref nvarchar(100), Request_Date datetime, Request_From nvarchar(20), Br_Code nvarchar(20),
    Status nvarchar(20), Notes nvarchar(255), Requested_By nvarchar(20));
CREATE TABLE Stock_Request_Dtl (Request_Ref nvarchar(100), CentralProductCode nvarchar(50), Requested_Qty decimal(18,3));

-- What a supplier sells, for ordering: the supplier's code, price and pack, the product's stock, back order and levels,
-- and the packs that bring the stock back up to its maximum level (QtyinUOP; QtyInUOS in selling units).
CREATE VIEW View_OrderItems AS
SELECT b.Supplier_Code, s.Supplier_Description, p.Central_Product_Code, p.Product_Name, p.Product_Description,
    p.Category_ID1, p.Category_ID2, p.SubCategoryID, b.Supplier_Product_Code, coalesce(s.LeadTime, 0) AS LeadTime,
    coalesce(b.Unit_Of_Purchase, '') AS Unit_Of_Purchase, coalesce(b.Purchase_Price, 0) AS Purchase_Price,
    coalesce(b.Unit_Of_Sale_Equivalent, 0) AS Unit_Of_Sale_Equivalent,
    coalesce(b.Vat_Percentage, coalesce(p.Vat_Percentage, 0)) AS Vat_percentage,
    coalesce(p.Physical_Qty, 0) AS Physical_Qty, coalesce(p.BackOrder_Qty, 0) AS BackOrder_Qty,
    coalesce(p.Reorder_Level, 0) AS Reorder_Level,
    coalesce(p.Stock_Max_Level, 0) AS Stock_Max_Level, coalesce(p.Physical_Qty, 0) AS AvailableStock, 0 AS Qtyreceived,
    CASE WHEN coalesce(p.Stock_Max_Level, 0) - coalesce(p.Physical_Qty, 0) - coalesce(p.BackOrder_Qty, 0) <= 0 THEN 1
         WHEN coalesce(b.Unit_Of_Sale_Equivalent, 0) <= 0 THEN coalesce(p.Stock_Max_Level, 0) - coalesce(p.Physical_Qty, 0) - coalesce(p.BackOrder_Qty, 0)
         ELSE cast((coalesce(p.Stock_Max_Level, 0) - coalesce(p.Physical_Qty, 0) - coalesce(p.BackOrder_Qty, 0) + b.Unit_Of_Sale_Equivalent - 1) / b.Unit_Of_Sale_Equivalent as int) END AS QtyinUOP,
    CASE WHEN coalesce(p.Stock_Max_Level, 0) - coalesce(p.Physical_Qty, 0) - coalesce(p.BackOrder_Qty, 0) <= 0 THEN 1
         ELSE coalesce(p.Stock_Max_Level, 0) - coalesce(p.Physical_Qty, 0) - coalesce(p.BackOrder_Qty, 0) END AS QtyInUOS
FROM Product_Supplier_BarCodes b INNER JOIN Product_Master p ON p.Central_Product_Code = b.CentralProductCode
LEFT JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
WHERE b.Is_Deleted = 'N' AND p.Is_Deleted = 'N';

-- What may be returned to a supplier, at the cost of one unit of sale: the supplier's price over its units per case
-- (times 1.0: SQLite divides two whole numbers to a whole number).
CREATE VIEW View_GrvProductDtl AS
SELECT b.Supplier_Code, p.Central_Product_Code, p.Product_Description, b.Supplier_Product_Code, '' AS Notes,
    coalesce(p.Physical_Qty, 0) AS Physical_Qty, coalesce(b.Purchase_Price * 1.0 / CASE WHEN b.Unit_Of_Sale_Equivalent > 0 THEN b.Unit_Of_Sale_Equivalent ELSE 1 END,
    coalesce(p.Cost_Price, 0)) AS CostPrice, 0 AS LinePrice, coalesce(b.Vat_Percentage, coalesce(p.Vat_Percentage, 0)) AS Vat_Percentage, 0 AS LineVAT, 0 AS LineIncVAT
FROM Product_Supplier_BarCodes b INNER JOIN Product_Master p ON p.Central_Product_Code = b.CentralProductCode
WHERE b.Is_Deleted = 'N' AND p.Is_Deleted = 'N';

CREATE VIEW View_LocationsStock AS
SELECT s.Location_Code, p.Central_Product_Code, p.Product_Description, s.Quantity, s.Expiry_Date
FROM Product_StockList s INNER JOIN Product_Master p ON p.Central_Product_Code = s.CentralProductCode;

-- frmStockAdjustment's list: key, Sr.No., code, description, stock, back order, reorder and maximum levels, cost.
CREATE VIEW View_ProductListForStockAdjustment AS
SELECT Central_Product_Code AS ProductID, '' AS SrNo, Central_Product_Code, Product_Description,
    coalesce(Physical_Qty, 0) AS Physical_Qty, coalesce(BackOrder_Qty, 0) AS BackOrder_Qty, coalesce(Reorder_Level, 0) AS ReorderLevel,
    coalesce(Stock_Max_Level, 0) AS Stock_Max_Level, coalesce(Cost_Price, 0) AS CostPrice
FROM Product_Master WHERE Is_Deleted = 'N';

-- Report views: a purchase order, a goods return, a goods received note by location.
CREATE VIEW View_rptPurchaseOrders AS
SELECT o.PUR_ORDER_CODE AS Pur_Order_Code, o.ORDER_DATE, o.DELIVERY_DATE, o.STATUS, o.NOTES, o.SUPPLIER_CODE, s.Supplier_Name,
    s.AddressLine1, s.Town, s.PostCode, d.CentralProductCode, p.Product_Description, d.SUPP_PROD_CODE, d.COST_PER_UOP,
    d.QTY_IN_UOP, d.QTY_IN_UOS, d.TOTAL_COST, d.Vat_Percentage, d.Total_Cost_IncVAT, o.TotalEx_VAT, o.Total_VAT, o.TotalInc_VAT,
    o.CurrencyDisplay, o.ExchangeRate, d.Currency_Cost_Per_UOP
FROM Purchase_Orders o INNER JOIN Purchase_Order_Details d ON d.PUR_ORDER_CODE = o.PUR_ORDER_CODE
LEFT JOIN Supplier_Details s ON s.Supplier_Code = o.SUPPLIER_CODE
LEFT JOIN Product_Master p ON p.Central_Product_Code = d.CentralProductCode;
CREATE VIEW View_rptGoodsReturnOrders AS
SELECT m.REFUND_ORDER_CODE, m.REFUND_DATE, m.STATUS, m.NOTES, m.SUPPLIER_CODE, s.Supplier_Name, s.AddressLine1, s.Town, s.PostCode,
    d.CENTRALPRODUCTCODE, p.Product_Description, d.SUPP_PROD_CODE, d.RETURN_QTY, d.COST_PRICE, d.TOTAL_COST, d.VAT_PERCENTAGE,
    d.TOTAL_COST_INCVAT, m.TotalEx_VAT, m.Total_VAT, m.TotalInc_VAT
FROM GoodsReturn_Mst m INNER JOIN GoodsReturn_Dtl d ON d.REFUND_ORDER_CODE = m.REFUND_ORDER_CODE
LEFT JOIN Supplier_Details s ON s.Supplier_Code = m.SUPPLIER_CODE
LEFT JOIN Product_Master p ON p.Central_Product_Code = d.CENTRALPRODUCTCODE;
CREATE VIEW View_rpt_GRN_StockLocations AS
SELECT g.Grn_No, g.Grn_Date, g.Pur_order_Code, g.Supplier_Code, g.SupplierInvRef, t.CentralProductCode, p.Product_Description,
    t.PickedLocation AS Location_Code, t.Qty
FROM Grn_Mst g INNER JOIN Stock_Transactions t ON t.GrnNo = g.Grn_No AND t.TransactionType = 'Purchase'
LEFT JOIN Product_Master p ON p.Central_Product_Code = t.CentralProductCode;
