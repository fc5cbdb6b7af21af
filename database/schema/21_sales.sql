-- Selling on the till's sales screens (037 frmSales, frmSales_V1, frmSales_V1_EV): products and their barcodes and
-- quantity prices, the category/product buttons, customers and customer types, promotions, held and deleted lines,
-- and the procedures the screens call. A few rows let a new till sell at once: the misc/pay-out/PayPoint/PayZone
-- products the screens insist on (9999, 0000, 1111, 22222222, 33333333), a product sold by barcode, a hot-key product,
-- a weighed product, a customer type and a customer.

CREATE TABLE Product_Master (
    Central_Product_Code nvarchar(50), MainProductCode nvarchar(50), SupplierProductCode nvarchar(50),
    Product_Name nvarchar(100), Product_Description nvarchar(255), UnitOfProduct nvarchar(20), UnitOfSale int,
    Category_ID1 int, Category_ID2 int, SubCategoryID int, HotProduct bit, WeighProduct bit, NotaweightProduct bit,
    PriceLast4Digits bit, Vat_Percentage decimal(18,2), Cost_Price money, Weight decimal(18,3), Physical_Qty decimal(18,3),
    NonStockableItem nvarchar(1), FamilyGroupName nvarchar(50), HasNoDiscount bit, PopUpNotes nvarchar(255),
    BackColor nvarchar(30), ForeColor nvarchar(30), Prod_Image image, Is_Deleted nvarchar(1));

-- A product's barcodes and supplier codes; the back office (036) keeps each by its Product_Supplier_Id.
CREATE TABLE Product_Supplier_BarCodes (
    Product_Supplier_Id int IDENTITY(1,1), BarCodeID int, SrNo int, CentralProductCode nvarchar(50), Supplier_Product_Code nvarchar(50),
    Supplier_Code nvarchar(20), Supplier_Description nvarchar(255), Purchase_Price money, Vat_Percentage decimal(18,2),
    LeadTime int, Unit_Of_Purchase int, Unit_Of_Sale_Equivalent decimal(18,3) DEFAULT 1, Availabilty_Indicator nvarchar(1) DEFAULT 'Y',
    SupplierCostPrice money, Recommended_RetailPrice money, Suppliers_Catalogue_PageNumber nvarchar(50),
    NumberOfItems int, Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime,
    ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));

-- The selling price: the row with the largest Number_Of_Items not above the quantity sold.
CREATE TABLE Product_Qty_PriceList (
    Product_Qty_Id int IDENTITY(1,1), CentralProductCode nvarchar(50), Number_Of_Items int, Price money,
    Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50),
    ModifiedDateTime datetime, Br_Code nvarchar(20));

CREATE TABLE Unit_Of_Measure (
    Unit_Id int IDENTITY(1,1), Unit_Name nvarchar(50), Description nvarchar(255), Is_Deleted nvarchar(1) DEFAULT 'N',
    CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));

CREATE TABLE Product_Categories_Level1 (
    Category_ID1 int, Category_Name1 nvarchar(100), Description1 nvarchar(255), IsProduct bit DEFAULT 1, BackColor nvarchar(30),
    ForeColor nvarchar(30), DoNotApplyDiscount bit DEFAULT 0, PopUpMsg nvarchar(255), Is_Deleted nvarchar(1) DEFAULT 'N',
    CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));
-- Level 2 are the brands, each under a category.
CREATE TABLE Product_Categories_Level2 (
    Category_ID2 int, Category_Name2 nvarchar(100), Description2 nvarchar(255), Category_ID1 int, BackColor nvarchar(30),
    ForeColor nvarchar(30), CommPerc decimal(18,2), Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50),
    CreatedDateTime datetime, ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE SubCategories (Category_ID2 int, Category_Name2 nvarchar(50), Category_ID1 int, BackColor nvarchar(30), ForeColor nvarchar(30),
    Is_Deleted nvarchar(1));
CREATE TABLE Till_Category_Linking (TillNo nvarchar(20), CategoryID int, display bit);
CREATE TABLE Products_mixedProducts (MainCode nvarchar(50), Sub_CentralProductCode nvarchar(50), PercentageOfUOS decimal(18,2));
CREATE TABLE QuickMenus (Central_product_code nvarchar(50), BackColor nvarchar(30), ForeColor nvarchar(30), DisplayOrder int);

CREATE VIEW View_QuickMenus AS
    SELECT q.Central_product_code, p.Product_Description AS Product_name, q.BackColor, q.ForeColor, p.Prod_Image, q.DisplayOrder
    FROM QuickMenus q INNER JOIN Product_Master p ON p.Central_Product_Code = q.Central_product_code;

-- Customer types and customers: the back office (036) adds them without an ID or Is_Deleted, which the database gives;
-- its customer screen writes no names or DoNotDisplayOnReceipt, which the sales screens read ('' and 0).
CREATE TABLE Customer_Types (Customer_TypeID int IDENTITY(1,1), Customer_Type nvarchar(50), RegistrationRequired nvarchar(1),
    CustomerFlatDisc decimal(18,2), Is_Deleted nvarchar(1) DEFAULT 'N', Credit_Available nvarchar(1), Flat_Discount decimal(18,2),
    CreatedBy nvarchar(20), CreatedDateTime datetime, ModifiedBy nvarchar(20), ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE CustomerType_Product_Qty_PriceList (CentralProductCode nvarchar(50), CustomerType int, Number_Of_Items int,
    Discount_Percentage decimal(18,2));

CREATE TABLE Customers (
    Cust_ID int IDENTITY(1,1), CUSTOMER_ACNO nvarchar(20), CompanyName nvarchar(100), Customer_Title nvarchar(10) DEFAULT '',
    Customer_FirstName nvarchar(50) DEFAULT '', Customer_LastName nvarchar(50) DEFAULT '', CUSTOMER_ADDRESS nvarchar(255), Customer_AddressLine2 nvarchar(255),
    Customer_Town nvarchar(50), Customer_County nvarchar(50), CUSTOMER_POSTCODE nvarchar(20), CUSTOMER_COUNTRY nvarchar(50),
    CUSTOMER_TEL nvarchar(30), Customer_Mob nvarchar(30), Customer_WorkTel nvarchar(30), CUSTOMER_FAX nvarchar(30),
    CUSTOMER_EMAIL nvarchar(100), Customer_DOB datetime, CUSTOMER_Type nvarchar(50), CREDIT_LIMIT money, LoyaltyBarcode nvarchar(50),
    PopUpNotes nvarchar(255), Gender nvarchar(10), Hear_AboutUs nvarchar(100), Epliation_Results nvarchar(255),
    Which_Treatment_You_Require nvarchar(255), Branch_Code_CreatedAt nvarchar(20), CreatedBy nvarchar(20), CreatedDateTime datetime,
    ModifiedBy nvarchar(20), ModifiedDateTime datetime, DoNotDisplayOnReceipt bit DEFAULT 0, TotalLoyaltyPoints decimal(18,2),
    Is_Deleted nvarchar(1) DEFAULT 'N');

CREATE VIEW ViewGetCustomerDetails AS SELECT * FROM Customers;

-- Sales and refunds (the screens read customers' balances from them; saving a sale writes Sales_Mst).
CREATE TABLE Sales_Mst (
    Sales_OrderID int, Sales_OrderDate datetime, TillNo nvarchar(20), UserID nvarchar(20), DeliveryAmount money,
    DeliveryAddressSameAsCustomerAddress nvarchar(5), Delivery_Title nvarchar(20), Delivery_FirstName nvarchar(50),
    Delivery_LastName nvarchar(50), Delivery_CompanyName nvarchar(100), Delivery_AddressLine1 nvarchar(255), Delivery_Town nvarchar(50),
    Delivery_County nvarchar(50), Delivery_Postcode nvarchar(20), Sales_Type nvarchar(50), vat_Percentage decimal(18,2),
    Cust_Id nvarchar(20), DeliveryType nvarchar(50), DeliveryDate datetime, ReceiptDisplay nvarchar(255), TotalBillAmount money,
    PaidAmount money, Change money, AppointmentID int, Products_OverallDiscountAmount money, Products_OverallDiscountPercentage decimal(18,4),
    Products_ReasonForOverallDiscount nvarchar(255), Products_OverallUserLineDiscountAmt money, Services_OverallDiscountAmount money,
    Services_ReasonForOverallDiscount nvarchar(255), Services_OverallUserLineDiscountAmt money, NumberOfItems decimal(18,3),
    Br_Code nvarchar(20), ZeroRatedVat bit, DeliveryPhoneNo nvarchar(30), Gratuity money, ActuallyPaidExcludingCredit money,
    gratuity_To_Employee nvarchar(50), isgiftcard bit, OverallPromotionsDiscAmt money, VatTotal money, customerpoints decimal(18,2),
    TotalLoyaltyPointsbeforeSale decimal(18,2), RedeemedLoyaltyPoints decimal(18,2), PricingType nvarchar(20), Deposit money);
CREATE TABLE Refund_Mst (RefundID int, CustomerID nvarchar(20), RefundAmount money, RefundActuallyPaidExcludingCredit money,
    RefundDate datetime);

-- Held orders (hold / unhold on the sales screens).
CREATE TABLE HoldSales_Mst (
    Sales_OrderID int, Sales_OrderDate datetime, TillNo nvarchar(20), User_ID nvarchar(20), Cust_Id nvarchar(20),
    Sales_Type nvarchar(50), OrderType nvarchar(20), AppointmentSubDtlID decimal(18,0), AppointmentSubDtlID_Status nvarchar(50),
    AppointmentSubDtl_ServedBy nvarchar(50), TableNo nvarchar(20), UserEntered_Services_OverallDisc int,
    UserEntered_Products_OverallDisc int, Services_OverallDiscount decimal(18,4), Services_OverallDiscount_Reason nvarchar(255),
    Products_OverallDiscount decimal(18,4), Products_OverallDiscount_Reason nvarchar(255), Deposit money,
    EmployeeLinkedToSales nvarchar(100));
CREATE TABLE HoldSales_Dtl (
    Sales_OrderID int, CentralProductCode nvarchar(50), SupplierCode nvarchar(50), ProductDescription nvarchar(255),
    UnitOfSale nvarchar(20), Qty decimal(18,3), UnitPrice money, PromotionColumn nvarchar(255), DiscountValue nvarchar(50),
    TotalPrice money, TempQty decimal(18,3), ReasonForDiscount nvarchar(255), FamilyGroupName nvarchar(50), IsinPromotion nvarchar(10),
    PromotionID int, BuyingQty decimal(18,3), PromotionQty decimal(18,3), PriceOverride bit, WeightofItem decimal(18,3),
    actualsalesprice money, HASVATRELIEF bit, HasNoDiscount bit);
CREATE VIEW ViewUnHoldSalesOrder AS SELECT Sales_OrderID, TillNo, Sales_OrderDate, OrderType FROM HoldSales_Mst;

-- Lines taken off a sale before payment (delete, new sale, log out).
CREATE TABLE DeletedLines (DeletedLineID int IDENTITY(1,1), DeletedOn datetime, UserCode nvarchar(20), TillNo nvarchar(20),
    ProductCode nvarchar(50), Description nvarchar(255), Qty decimal(18,3), UnitPrice money);
CREATE VIEW View_DeletedLinesSummary AS
    SELECT d.DeletedOn, u.Usr_LName, d.TillNo, d.ProductCode, d.Description, d.Qty, d.UnitPrice
    FROM DeletedLines d LEFT JOIN User_Logins u ON u.Usr_Code = d.UserCode;

-- Changes a sale makes to other records (the appointment it pays).
CREATE TABLE Log_Master (LogMaster_Id int, TableChanged nvarchar(100), PrimaryKeyCoulumnName nvarchar(100), PrimaryKeyValue nvarchar(50),
    ModifiedDateTime datetime, ModifiedBranch nvarchar(20), ModifiedBy nvarchar(20), TaskDone nvarchar(50));
CREATE TABLE Log_Detail (Log_MasterID int, ColumnName nvarchar(100), PreviousValue nvarchar(255), NewValue nvarchar(255), Br_Code nvarchar(20));

-- Promotions: a detail row with a getting product is "buy these, get those at Discount_Percentage off"; one without is a
-- price reduction once Buying_Qty is bought; a master row with SpentAmount is an overall discount on spending that much.
CREATE TABLE Promotions_Master (Promotion_ID int, Promotion_Name nvarchar(100), StartDate datetime, EndDate datetime,
    SpentAmount money, OverallDiscountPercentage decimal(18,2), MarketingImagePath nvarchar(255), MarketingDescription nvarchar(255),
    Is_Deleted nvarchar(1));
-- The back office (036) files its detail rows under Promotion_MasterID.
CREATE TABLE Promotions_Detail (
    Promotion_DetailId int IDENTITY(1,1), Promotion_ID int, Promotion_MasterID int, Buying_CentralProductCode nvarchar(255),
    Buying_Qty int, Getting_CentralProductCode nvarchar(255), Getting_Qty int, Discount_Percentage decimal(18,4), Price money,
    CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));

CREATE PROCEDURE Sp_GetProductDetails_ProductCode @Code nvarchar(50), @Qty decimal(18,3) = 1, @SupplierCode nvarchar(50) = '' AS
select p.Central_Product_Code as Code, '' as SrNo, isNull(p.SupplierProductCode, '') as SupplierCode, p.Product_Description as ProductDescription,
    isNull(p.UnitOfProduct, 'Each') as UnitOfSale, @Qty as Qty,
    isNull((select q.Price from Product_Qty_PriceList q where q.CentralProductCode = p.Central_Product_Code and q.Is_Deleted = 'N'
        and q.Number_Of_Items = (select max(q2.Number_Of_Items) from Product_Qty_PriceList q2 where q2.CentralProductCode = p.Central_Product_Code
        and q2.Is_Deleted = 'N' and q2.Number_Of_Items <= @Qty)),
        isNull((select q3.Price from Product_Qty_PriceList q3 where q3.CentralProductCode = p.Central_Product_Code and q3.Is_Deleted = 'N' and q3.Number_Of_Items = 1), 0)) as ProductPrice,
    '' as PromotionColumn, '' as DiscountValue, 0 as TotalPrice, '' as Blank, 0 as TempQty, '' as ReasonForDiscount,
    isNull(p.FamilyGroupName, '') as FamilyGroupName, '' as IsinPromotion, '' as PromotionID, '' as BuyingQty, '' as PromotionQty,
    0 as PriceOverride, 0 as WeightofItem, 0 as actualsalesprice, 0 as HASVATRELIEF, isNull(p.HasNoDiscount, 0) as HasNoDiscount
from Product_Master p where p.Central_Product_Code = @Code and p.Is_Deleted = 'N';
GO

CREATE PROCEDURE GetProductDetails_byBarcode @Barcode nvarchar(50) AS
select p.Central_Product_Code, isNull(p.NotaweightProduct, 0) as NotaweightProduct from Product_Master p
where p.Is_Deleted = 'N' and p.Central_Product_Code in (select b.CentralProductCode from Product_Supplier_BarCodes b where b.Supplier_Product_Code = @Barcode and b.Is_Deleted = 'N');
GO

CREATE PROCEDURE Sp_GetFamilyGroupItems @Code nvarchar(50) AS
select Central_Product_Code from Product_Master where Is_Deleted = 'N' and isNull(FamilyGroupName, '') <> ''
and FamilyGroupName = (select FamilyGroupName from Product_Master where Central_Product_Code = @Code);
GO

CREATE PROCEDURE Sp_GetFreeProducts_Multi_Promotion @Code nvarchar(50) AS
select d.Promotion_DetailID, d.Buying_CentralProductCode, d.Buying_Qty, d.Getting_CentralProductCode, d.Getting_Qty, d.Discount_Percentage, m.Promotion_Name
from Promotions_Detail d inner join Promotions_Master m on m.Promotion_ID = d.Promotion_MasterID
where isNull(m.Is_Deleted, 'N') = 'N' and getdate() between m.Promotion_From and dateadd(dd, 1, m.Promotion_To) and isNull(d.Getting_CentralProductCode, '') <> ''
and (charindex(@Code, d.Buying_CentralProductCode) > 0 or charindex(@Code, d.Getting_CentralProductCode) > 0)
order by d.Discount_Percentage desc;
GO

CREATE PROCEDURE Sp_GetFreeProductsPromotion @Code nvarchar(50), @Qty decimal(18,3) AS
select (select q.Price from Product_Qty_PriceList q where q.CentralProductCode = @Code and q.Number_Of_Items = 1 and q.Is_Deleted = 'N') as ProductPrice,
    d.Discount_Percentage, m.Promotion_Name
from Promotions_Detail d inner join Promotions_Master m on m.Promotion_ID = d.Promotion_MasterID
where isNull(m.Is_Deleted, 'N') = 'N' and getdate() between m.Promotion_From and dateadd(dd, 1, m.Promotion_To) and isNull(d.Getting_CentralProductCode, '') = ''
and d.Buying_CentralProductCode = @Code and d.Buying_Qty <= @Qty
order by d.Discount_Percentage desc;
GO

CREATE PROCEDURE Sp_GetSpentAmountPromotion @Amount money AS
select OverallDiscountPercentage, Promotion_Name from Promotions_Master
where Is_Deleted = 'N' and getdate() between StartDate and EndDate and isNull(SpentAmount, 0) > 0 and SpentAmount <= @Amount
order by SpentAmount desc;
GO

CREATE PROCEDURE Sp_GetPriceReductionForCustomers @Code nvarchar(50), @Qty decimal(18,3), @CustomerType nvarchar(50), @HasPriceList nvarchar(1) AS
select (select q.Price from Product_Qty_PriceList q where q.CentralProductCode = @Code and q.Number_Of_Items = 1 and q.Is_Deleted = 'N') as ProductPrice,
    isNull(t.CustomerFlatDisc, 0) as CustomerFlatDisc,
    isNull((select max(l.Discount_Percentage) from CustomerType_Product_Qty_PriceList l where l.CentralProductCode = @Code
        and l.CustomerType = t.Customer_TypeID and l.Number_Of_Items <= @Qty), 0) as Discount_Percentage
from Customer_Types t where t.Customer_Type = @CustomerType and t.Is_Deleted = 'N';
GO

CREATE PROCEDURE GETRUNNINGPROMOS_DISPLAY AS
select Promotion_Name, MarketingImagePath, MarketingDescription from Promotions_Master
where Is_Deleted = 'N' and getdate() between StartDate and EndDate;
GO

INSERT INTO Product_Categories_Level1 (Category_ID1, Category_Name1, IsProduct, Is_Deleted) VALUES (1, 'Groceries', 1, 'N');
INSERT INTO Product_Categories_Level1 (Category_ID1, Category_Name1, IsProduct, Is_Deleted) VALUES (2, 'Fresh Produce', 1, 'N');
INSERT INTO Product_Categories_Level2 (Category_ID2, Category_Name2, Category_ID1, Is_Deleted) VALUES (1, 'Drinks', 1, 'N');
INSERT INTO Product_Categories_Level2 (Category_ID2, Category_Name2, Category_ID1, Is_Deleted) VALUES (2, 'Fruit', 2, 'N');
INSERT INTO SubCategories (Category_ID2, Category_Name2, Category_ID1, Is_Deleted) VALUES (1, 'Drinks', 1, 'N');
INSERT INTO SubCategories (Category_ID2, Category_Name2, Category_ID1, Is_Deleted) VALUES (2, 'Fruit', 2, 'N');

INSERT INTO Product_Master (Central_Product_Code, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('9999', 'Miscellaneous', 'Miscellaneous', 'Each', 0, 0, 0, 0, 20, 0, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('0000', 'Miscellaneous Zero VAT', 'Miscellaneous Zero VAT', 'Each', 0, 0, 0, 0, 0, 0, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('1111', 'Pay Out', 'Pay Out', 'Each', 0, 0, 0, 0, 0, 0, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('22222222', 'Pay point', 'Pay point', 'Each', 0, 0, 0, 0, 0, 0, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('33333333', 'Pay zone', 'Pay zone', 'Each', 0, 0, 0, 0, 0, 0, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, SupplierProductCode, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, SubCategoryID, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('P1001', '5000112548167', 'Cola 330ml', 'Cola 330ml', 'Each', 1, 1, 1, 1, 0, 20, 0.50, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, SupplierProductCode, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, SubCategoryID, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('P1002', '5010029000078', 'Orange Juice 1L', 'Orange Juice 1L', 'Each', 1, 1, 1, 1, 0, 0, 1.00, '', 'N', 0, 'N');
INSERT INTO Product_Master (Central_Product_Code, Product_Name, Product_Description, UnitOfProduct, Category_ID1, Category_ID2, SubCategoryID, HotProduct, WeighProduct, Vat_Percentage, Cost_Price, PopUpNotes, NonStockableItem, Physical_Qty, Is_Deleted)
    VALUES ('W2001', 'Apples', 'Apples', 'Kg', 2, 2, 2, 0, 1, 0, 1.20, '', 'N', 0, 'N');

INSERT INTO Product_Supplier_BarCodes (BarCodeID, CentralProductCode, Supplier_Product_Code, NumberOfItems, Is_Deleted) VALUES (1, 'P1001', '5000112548167', 1, 'N');
INSERT INTO Product_Supplier_BarCodes (BarCodeID, CentralProductCode, Supplier_Product_Code, NumberOfItems, Is_Deleted) VALUES (2, 'P1002', '5010029000078', 1, 'N');
INSERT INTO Product_Supplier_BarCodes (BarCodeID, CentralProductCode, Supplier_Product_Code, NumberOfItems, Is_Deleted) VALUES (3, 'W2001', 'W2001', 1, 'N');
INSERT INTO Product_Supplier_BarCodes (BarCodeID, CentralProductCode, Supplier_Product_Code, NumberOfItems, Is_Deleted) VALUES (4, '9999', '9999', 1, 'N');

INSERT INTO Product_Qty_PriceList (CentralProductCode, Number_Of_Items, Price, Is_Deleted) VALUES ('P1001', 1, 0.80, 'N');
INSERT INTO Product_Qty_PriceList (CentralProductCode, Number_Of_Items, Price, Is_Deleted) VALUES ('P1001', 6, 0.70, 'N');
INSERT INTO Product_Qty_PriceList (CentralProductCode, Number_Of_Items, Price, Is_Deleted) VALUES ('P1002', 1, 1.50, 'N');
INSERT INTO Product_Qty_PriceList (CentralProductCode, Number_Of_Items, Price, Is_Deleted) VALUES ('W2001', 1, 2.40, 'N');

INSERT INTO Customer_Types (Customer_TypeID, Customer_Type, RegistrationRequired, CustomerFlatDisc, Is_Deleted, Credit_Available, Flat_Discount) VALUES (1, 'Staff', 'N', 10, 'N', 'N', 10);
INSERT INTO Customers (Cust_ID, CUSTOMER_ACNO, CompanyName, Customer_Title, Customer_FirstName, Customer_LastName, CUSTOMER_ADDRESS, Customer_AddressLine2, Customer_Town, Customer_County, CUSTOMER_POSTCODE, CUSTOMER_COUNTRY, CUSTOMER_TEL, Customer_Mob, Customer_WorkTel, CUSTOMER_FAX, CUSTOMER_EMAIL, CUSTOMER_Type, CREDIT_LIMIT, PopUpNotes, Hear_AboutUs)
    VALUES (1, 'C0001', 'Jane Walker', '', 'Jane', 'Walker', '12 High Street', '', 'Leeds', 'West Yorkshire', 'LS1 4AB', '', '', '', '', '', '', '1', 500, '', '');

-- Promotion lists the screens load when they open: spend promotions, buy-get (free or cheaper) promotions, and bundles
-- (a detail row whose buying products are several codes joined by '¬').
CREATE VIEW View_Prom_Amt_Spend AS
    SELECT Promotion_ID, Promotion_Name, StartDate, EndDate, SpentAmount, OverallDiscountPercentage FROM Promotions_Master
    WHERE Is_Deleted = 'N' AND isNull(SpentAmount, 0) > 0;
CREATE VIEW View_Products_Prom_Amt_Spend AS
    SELECT d.Promotion_ID, d.Buying_CentralProductCode FROM Promotions_Detail d INNER JOIN View_Prom_Amt_Spend m ON m.Promotion_ID = d.Promotion_ID;
CREATE VIEW View_Prom_free_cheap AS
    SELECT DISTINCT m.Promotion_ID, m.Promotion_Name, m.StartDate, m.EndDate FROM Promotions_Master m INNER JOIN Promotions_Detail d ON d.Promotion_ID = m.Promotion_ID
    WHERE m.Is_Deleted = 'N' AND isNull(d.Getting_CentralProductCode, '') <> '';
CREATE VIEW View_products_promo_free_cheap AS
    SELECT d.* FROM Promotions_Detail d INNER JOIN View_Prom_free_cheap m ON m.Promotion_ID = d.Promotion_ID WHERE isNull(d.Getting_CentralProductCode, '') <> '';
CREATE VIEW View_products_prom_bundle AS
    SELECT d.* FROM Promotions_Detail d WHERE charindex('¬', d.Buying_CentralProductCode) > 0;
CREATE VIEW View_Prom_Bundle AS
    SELECT DISTINCT m.Promotion_ID, m.Promotion_Name, m.StartDate, m.EndDate FROM Promotions_Master m INNER JOIN View_products_prom_bundle d ON d.Promotion_ID = m.Promotion_ID
    WHERE m.Is_Deleted = 'N';
CREATE VIEW View_prom_bundle_clasify AS
    SELECT Promotion_ID, Promotion_DetailID, Buying_CentralProductCode, Buying_Qty, Discount_Percentage FROM View_products_prom_bundle;

-- Errors the screens catch and log (CaptureFailedLog).
CREATE TABLE FailedLog (FailedLogID int IDENTITY(1,1), FailureDesc ntext, FailureMethodScreen nvarchar(255), FailedOn datetime DEFAULT getdate());

-- Reasons offered for a line or overall discount (frmNumPadWithDiscount).
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Damaged packaging', 'Discount Reason List');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Manager offer', 'Discount Reason List');

-- The sales screens' price of a line (getProductUnitPrice): @TotP = @PreviousTot + @Quantity times the price of the
-- largest Number_Of_Items not above @Quantity (as the screens' own fallback query); @Err tells when there is none.
CREATE PROCEDURE getProductUnitPrice @CentralProductCode varchar(50), @Quantity int, @PreviousTot money = 0,
    @TotP money OUTPUT, @Err varchar(25) OUTPUT AS
set @TotP = round(@PreviousTot + @Quantity * (select q.Price from Product_Qty_PriceList q where q.CentralProductCode = @CentralProductCode
    and q.Is_Deleted = 'N' and q.Number_Of_Items = (select max(q2.Number_Of_Items) from Product_Qty_PriceList q2
    where q2.CentralProductCode = @CentralProductCode and q2.Number_Of_Items <= @Quantity and q2.Is_Deleted = 'N')), 4);
set @Err = case when @TotP is null then 'No price for the quantity' else '' end;
GO
