-- Products, categories, suppliers, units, promotions, services and the lists the back office (036) keeps
-- for them, with the views its product screens and lists query. Ids the screens do not set themselves
-- (Product_Supplier_Id, Product_Qty_Id, Product_MixedID) number themselves; flags the screens leave
-- unset default to the value the lists filter on (Is_Deleted 'N').

-- Tables 21_sales.sql creates first for the till: the columns the back office's screens add to them.
-- Sub categories, each under a category; level 3 (sub sub categories) hang under them.
ALTER TABLE SubCategories ADD COLUMN Category_Name2 nvarchar(50);
ALTER TABLE SubCategories ADD COLUMN Description2 nvarchar(255);
ALTER TABLE SubCategories ADD COLUMN Category_ID1 int;
ALTER TABLE SubCategories ADD COLUMN CreatedBy nvarchar(50);
ALTER TABLE SubCategories ADD COLUMN CreatedDateTime datetime;
ALTER TABLE SubCategories ADD COLUMN ModifiedBy nvarchar(50);
ALTER TABLE SubCategories ADD COLUMN ModifiedDateTime datetime;
ALTER TABLE SubCategories ADD COLUMN Br_Code nvarchar(20);

ALTER TABLE Product_Master ADD COLUMN MainProductDescription nvarchar(255);
ALTER TABLE Product_Master ADD COLUMN Category_Id3 int;
ALTER TABLE Product_Master ADD COLUMN Category_Id4 int;
ALTER TABLE Product_Master ADD COLUMN Dimension nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN ReOrder_Level decimal(18,2);
ALTER TABLE Product_Master ADD COLUMN Stock_Max_Level decimal(18,2);
ALTER TABLE Product_Master ADD COLUMN BackOrder_Qty decimal(18,3) DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN NotToReOrdered nvarchar(1) DEFAULT 'N';
ALTER TABLE Product_Master ADD COLUMN HasExpiry nvarchar(1) DEFAULT 'N';
ALTER TABLE Product_Master ADD COLUMN Catalogue_PageNumber nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN Catalogue_Description nvarchar(255);
ALTER TABLE Product_Master ADD COLUMN Supplier_Code nvarchar(20);
ALTER TABLE Product_Master ADD COLUMN ProductSize nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN ProductColor nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN Fitting nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN ProductUnitSize decimal(18,3);
ALTER TABLE Product_Master ADD COLUMN ProductUnitMeasure nvarchar(20);
ALTER TABLE Product_Master ADD COLUMN UploadtoWeb bit DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN SubTaxLevel nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN ExporttoWeighingScale bit DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN WeighingScaleDepartment nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN QtyEmbeddedProduct bit DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN WeightEmbeddedProduct bit DEFAULT 0;
ALTER TABLE Product_Master ADD COLUMN CreatedBy nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN CreatedDateTime datetime;
ALTER TABLE Product_Master ADD COLUMN ModifiedBy nvarchar(50);
ALTER TABLE Product_Master ADD COLUMN ModifiedDateTime datetime;
ALTER TABLE Product_Master ADD COLUMN Br_Code nvarchar(20);
-- The seeded products (21_sales.sql) hold in these columns what the product screens write.
UPDATE Product_Master SET Catalogue_PageNumber = '', Catalogue_Description = '', Dimension = '', ReOrder_Level = 0, Stock_Max_Level = 0;

ALTER TABLE Till_Category_Linking ADD COLUMN ModifiedBy nvarchar(50);
ALTER TABLE Till_Category_Linking ADD COLUMN ModifiedDateTime datetime;

ALTER TABLE Promotions_Master ADD COLUMN Description nvarchar(255);
ALTER TABLE Promotions_Master ADD COLUMN Type_Of_Promotion nvarchar(100);
ALTER TABLE Promotions_Master ADD COLUMN Promotion_From datetime;
ALTER TABLE Promotions_Master ADD COLUMN Promotion_To datetime;
ALTER TABLE Promotions_Master ADD COLUMN Param1OrAmount decimal(18,4);
ALTER TABLE Promotions_Master ADD COLUMN Param2OrCount decimal(18,4);
ALTER TABLE Promotions_Master ADD COLUMN CreatedBranch nvarchar(20);
ALTER TABLE Promotions_Master ADD COLUMN CreatedBy nvarchar(50);
ALTER TABLE Promotions_Master ADD COLUMN CreatedDateTime datetime;
ALTER TABLE Promotions_Master ADD COLUMN ModifiedBy nvarchar(50);
ALTER TABLE Promotions_Master ADD COLUMN ModifiedDateTime datetime;
ALTER TABLE Promotions_Master ADD COLUMN Br_Code nvarchar(20);

INSERT INTO Unit_Of_Measure (Unit_Name, Description, Is_Deleted) VALUES ('Each', 'Single item', 'N');
INSERT INTO Unit_Of_Measure (Unit_Name, Description, Is_Deleted) VALUES ('Kg', 'Kilogram', 'N');
-- The seeded products' unit of sale: the unit the product screen lists, by the Unit_Id it writes.
UPDATE Product_Master SET UnitOfSale = (SELECT u.Unit_Id FROM Unit_Of_Measure u WHERE u.Unit_Name = Product_Master.UnitOfProduct);

CREATE TABLE Product_Categories_Level3 (
    Category_Id3 int, Category_Name3 nvarchar(50), Description3 nvarchar(255), Category_ID2 int, Category_ID1 int,
    Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50),
    ModifiedDateTime datetime, Br_Code nvarchar(20));

CREATE TABLE Product_Categories_Level4 (
    Category_Id4 int, Category_Name4 nvarchar(50), Description4 nvarchar(255), Category_ID3 int,
    Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50),
    ModifiedDateTime datetime, Br_Code nvarchar(20));

CREATE TABLE Supplier_Details (
    Supplier_Code nvarchar(20), Supplier_Name nvarchar(100), Supplier_Description nvarchar(255), AddressLine1 nvarchar(100),
    AddressLine2 nvarchar(100), Town nvarchar(50), County nvarchar(50), Country nvarchar(50), PostCode nvarchar(20),
    PhoneNumber1 nvarchar(30), PhoneNumber2 nvarchar(30), Mobile nvarchar(30), Fax nvarchar(30), Email nvarchar(100),
    ContactPerson nvarchar(100), Condition_Of_Purchase nvarchar(255), LeadTime nvarchar(50), CreditLimit decimal(18,2),
    BankName nvarchar(100), AccountNumber nvarchar(30), SortCode nvarchar(20), CurrencyType nvarchar(20),
    PopUpNotes nvarchar(255), Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime,
    ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));

CREATE TABLE Product_Qty_PriceList_Branch (
    Product_Qty_Id int IDENTITY(1,1), CentralProductCode nvarchar(50), Br_Code nvarchar(20), Number_Of_Items int,
    Price money, Is_Deleted nvarchar(1) DEFAULT 'N', ModifiedBy nvarchar(50), ModifiedDateTime datetime);

-- Products made of other products (a main code and its parts).
CREATE TABLE Product_MixedProducts (
    Product_MixedID int IDENTITY(1,1), MainCode nvarchar(50), Sub_CentralProductCode nvarchar(50), OptionalTopping bit DEFAULT 0,
    PercentageoFUOS decimal(18,3), CreatedBy nvarchar(50), CreatedDateTime datetime);

-- Product groupings (multi-buy prices): GroupQty of the listed products for GroupPrice.
CREATE TABLE Product_DiscountGrouping (
    Product_DiscountGroupingID int, Product_DiscountGroupingName nvarchar(100), Description nvarchar(255), GroupQty decimal(18,2),
    GroupPrice decimal(18,4), StartDate datetime, EndDate datetime, CreatedBy nvarchar(50), CreatedDateTime datetime,
    ModifiedBy nvarchar(50), ModifiedDateTime datetime);
CREATE TABLE Product_DiscountGrouping_Detail (
    Product_DiscountGrouping_DetailID int IDENTITY(1,1), Product_DiscountGrouping_MasterID int, CentralProductCode nvarchar(50));

CREATE TABLE ShelfEdge_ProductsList (ID int IDENTITY(1,1), ProductCode nvarchar(50), printedref int);
CREATE TABLE ExcelQueue (ID int IDENTITY(1,1), Productcode nvarchar(50), clearedfromqueue bit DEFAULT 0);
-- Counters (GetMaxID): Create Code's product codes, the print queue's batch (and service barcode) numbers, branch
-- prices and promotions, and the services' rows.
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Product_Master', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('ServiceBarCode', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Br_Product_Qty_Id', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Br_Promotion_Id', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Services_Pricing', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Services_MixedServices', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Service_Rooms_Linking', 1);


GO
CREATE PROCEDURE TillCategoriesLinking @CategoryId int, @TillNo nvarchar(20), @Display bit, @UserId nvarchar(50) AS
delete from Till_Category_Linking where CategoryId = @CategoryId and TillNo = @TillNo;
insert into Till_Category_Linking (CategoryId, TillNo, Display, ModifiedBy, ModifiedDateTime) values (@CategoryId, @TillNo, @Display, @UserId, getdate());
GO

-- Import Old Data's Change Codes: a product's code changed from @OldCode to @NewCode in the product and the lists
-- kept by its code (bar codes, prices, stock and its history, mixed products, groupings, promotions, quick menus).
CREATE PROCEDURE UpdateCodes @NewCode nvarchar(50), @OldCode nvarchar(50) AS
update Product_Master set Central_Product_Code = @NewCode where Central_Product_Code = @OldCode;
update Product_Supplier_BarCodes set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update Product_Qty_PriceList set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update Product_Qty_PriceList_Branch set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update CustomerType_Product_Qty_PriceList set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update Product_StockList set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update Stock_Transactions set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update Products_mixedProducts set MainCode = @NewCode where MainCode = @OldCode;
update Products_mixedProducts set Sub_CentralProductCode = @NewCode where Sub_CentralProductCode = @OldCode;
update Product_MixedProducts set MainCode = @NewCode where MainCode = @OldCode;
update Product_MixedProducts set Sub_CentralProductCode = @NewCode where Sub_CentralProductCode = @OldCode;
update Product_DiscountGrouping_Detail set CentralProductCode = @NewCode where CentralProductCode = @OldCode;
update Promotions_Detail set Buying_CentralProductCode = @NewCode where Buying_CentralProductCode = @OldCode;
update Promotions_Detail set Getting_CentralProductCode = @NewCode where Getting_CentralProductCode = @OldCode;
update QuickMenus set Central_product_code = @NewCode where Central_product_code = @OldCode;
GO

-- Multi Price Update: a product's single-item price raised or lowered by a percentage or a value, or set to the
-- manual price (@Manual = 'Y', the price in @Value); the _ByBranch form does the same to one branch's price.
CREATE PROCEDURE UpdateSalesPrice_Batch @Code nvarchar(50), @Direction nvarchar(20), @Mode nvarchar(10), @Value money,
    @UserID nvarchar(50), @Manual nvarchar(1) AS
update Product_Qty_PriceList set Price = case when @Manual = 'Y' then @Value
    else Price + (case when @Direction = 'Decrease' then -1 else 1 end) * (case when @Mode = 'Perc' then Price * @Value / 100 else @Value end) end,
    ModifiedBy = @UserID, ModifiedDateTime = getdate() where CentralProductCode = @Code and Number_Of_Items = 1 and Is_Deleted = 'N';
GO

CREATE PROCEDURE UpdateSalesPrice_Batch_ByBranch @Code nvarchar(50), @Direction nvarchar(20), @Mode nvarchar(10), @Value money,
    @UserID nvarchar(50), @BrCode nvarchar(20) AS
update Product_Qty_PriceList_Branch set Price = Price + (case when @Direction = 'Decrease' then -1 else 1 end) * (case when @Mode = 'Perc' then Price * @Value / 100 else @Value end),
    ModifiedBy = @UserID, ModifiedDateTime = getdate() where CentralProductCode = @Code and Br_Code = @BrCode and Number_Of_Items = 1 and Is_Deleted = 'N';
GO

-- Promotions: one master row per promotion, its kind in Type_Of_Promotion ("Discount on Product/s",
-- "Bundle For Fixed Price", "Free Less Price Products On Purchase"), details per kind.
CREATE TABLE PromotionsBundle (
    Promotion_Id int, Serial_No int, Quantity decimal(18,2), Clasification nvarchar(100), Br_Code nvarchar(20));
CREATE TABLE PromotionProducts (
    PromotionId int, Serial_No nvarchar(10), Product_Id nvarchar(50), Br_Code nvarchar(20));
CREATE TABLE PromotionBranchLinking (PromotionID int, BranchCode nvarchar(20));
CREATE TABLE Branches_List (BranchCode nvarchar(20), BranchName nvarchar(100));

-- Services (salon/clinic side): each service, its prices, the services a mixed service is made of,
-- and the rooms and users it is linked to.
CREATE TABLE Services_Master (
    Service_Code nvarchar(50), ServiceName nvarchar(100), ServiceDescription nvarchar(255), Category_Id1 int, Category_Id2 int,
    Vat_Percentage decimal(18,2), ServiceTime int, Service_BarCode nvarchar(50), MixedCourseYesNo nvarchar(1),
    CommissionPercentage decimal(18,2), Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime,
    ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE Services_Pricing (
    Service_PriceID int IDENTITY(1,1), Service_Code nvarchar(50), NumberOfServices decimal(18,2), Price decimal(18,4),
    Is_Deleted nvarchar(1) DEFAULT 'N', CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50),
    ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE Services_MixedServices (
    Service_DtlID int IDENTITY(1,1), Service_Code nvarchar(50), IndividualService_Code nvarchar(50), Product_Description nvarchar(255),
    CreatedBy nvarchar(50), CreatedDateTime datetime, ModifiedBy nvarchar(50), ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE Service_Rooms_Linking (
    ServiceRoomLinkID int IDENTITY(1,1), Service_Code nvarchar(50), RoomID int, Linked bit, Br_Code nvarchar(20));
CREATE TABLE Services_Users_Linking (Service_Code nvarchar(50), User_Id nvarchar(50), Linked bit);

-- Views the product screens and lists read.
CREATE VIEW ViewCategories12 AS
SELECT c2.Category_Id2, c2.Category_Name2, c2.Description2, c1.Category_Id1, c1.Category_Name1, c1.IsProduct
FROM Product_Categories_Level2 c2 INNER JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = c2.Category_ID1
WHERE c2.Is_Deleted = 'N' AND c1.Is_Deleted = 'N';

CREATE VIEW ViewCategoriessubcategories AS
SELECT s.Category_ID2, s.Category_Name2, s.Description2, c1.Category_Id1, c1.Category_Name1, c1.IsProduct
FROM SubCategories s INNER JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = s.Category_ID1
WHERE s.Is_Deleted = 'N' AND c1.Is_Deleted = 'N';

CREATE VIEW ViewCategories123 AS
SELECT c3.Category_Id3, c3.Category_Name3, c3.Description3, s.Category_ID2, s.Category_Name2, c1.Category_Id1, c1.Category_Name1
FROM Product_Categories_Level3 c3 INNER JOIN SubCategories s ON s.Category_ID2 = c3.Category_ID2
INNER JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = s.Category_ID1
WHERE c3.Is_Deleted = 'N' AND s.Is_Deleted = 'N' AND c1.Is_Deleted = 'N';

CREATE VIEW ViewCategories1234 AS
SELECT c4.Category_Id4, c4.Category_Name4, v.Category_Id3, v.Category_Name3, v.Category_ID2, v.Category_Name2, v.Category_Id1, v.Category_Name1
FROM Product_Categories_Level4 c4 INNER JOIN ViewCategories123 v ON v.Category_Id3 = c4.Category_ID3
WHERE c4.Is_Deleted = 'N';

CREATE VIEW ViewProductSupplierCodes AS
SELECT b.Product_Supplier_Id, '' AS SrNo, b.Supplier_Product_Code, s.Supplier_Name, b.Supplier_Code, b.Supplier_Description,
    b.Purchase_Price, b.Vat_Percentage, b.LeadTime, b.Unit_Of_Purchase, b.Unit_Of_Sale_Equivalent, b.Availabilty_Indicator,
    b.Suppliers_Catalogue_PageNumber, b.Recommended_RetailPrice, b.NumberOfItems, b.SupplierCostPrice, b.CentralProductCode
FROM Product_Supplier_BarCodes b LEFT JOIN Supplier_Details s ON s.Supplier_Code = b.Supplier_Code
WHERE b.Is_Deleted = 'N';

CREATE VIEW View_MixedProductsList AS
SELECT m.Product_MixedID, m.MainCode, m.Sub_CentralProductCode, p.Product_Description, m.OptionalTopping, m.PercentageoFUOS, u.Unit_Name
FROM Product_MixedProducts m LEFT JOIN Product_Master p ON p.Central_Product_Code = m.Sub_CentralProductCode
LEFT JOIN Unit_Of_Measure u ON u.Unit_Id = p.UnitOfSale;

-- 21_sales.sql's product summary lacks the columns the back office's product search reads: made again with them all.
DROP VIEW ViewProductsSummaryQuery;
CREATE VIEW ViewProductsSummaryQuery AS
SELECT p.*, c1.Category_Name1, c2.Category_Name2, c3.Category_Name3, c4.Category_Name4,
    (SELECT b.Supplier_Product_Code FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N' LIMIT 1) AS Supplier_Product_Code
FROM Product_Master p LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_Id1
LEFT JOIN Product_Categories_Level2 c2 ON c2.Category_Id2 = p.Category_Id2
LEFT JOIN Product_Categories_Level3 c3 ON c3.Category_Id3 = p.Category_Id3
LEFT JOIN Product_Categories_Level4 c4 ON c4.Category_Id4 = p.Category_Id4;

CREATE VIEW ViewProductsLinktoPricing AS
SELECT p.Central_Product_Code, p.Product_Name, p.Product_Description, p.Vat_Percentage, p.Cost_Price, p.Category_Id1,
    c1.Category_Name1, p.Catalogue_PageNumber, q.Product_Qty_Id, q.Number_Of_Items, q.Price, u.Unit_Name AS UnitName,
    p.ProductUnitMeasure, p.ProductUnitSize, p.Catalogue_Description
FROM Product_Master p INNER JOIN Product_Qty_PriceList q ON q.CentralProductCode = p.Central_Product_Code AND q.Is_Deleted = 'N'
LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = p.Category_Id1
LEFT JOIN Unit_Of_Measure u ON u.Unit_Id = p.UnitOfSale
WHERE p.Is_Deleted = 'N';

CREATE VIEW View_ProductSizes_Details AS
SELECT p.Central_Product_Code, p.MainProductCode, p.Product_Name, p.MainProductDescription, p.Product_Description,
    p.Category_Id1, p.Category_Id2, p.UnitOfSale, p.Vat_Percentage, p.Cost_Price,
    (SELECT q.Price FROM Product_Qty_PriceList q WHERE q.CentralProductCode = p.Central_Product_Code AND q.Number_Of_Items = 1 AND q.Is_Deleted = 'N' LIMIT 1) AS Price,
    p.Supplier_Code, p.ProductSize, p.ProductColor, p.Fitting, p.ReOrder_Level, p.Stock_Max_Level, p.Physical_Qty,
    (SELECT b.Supplier_Product_Code FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code AND b.Is_Deleted = 'N' LIMIT 1) AS Supplier_Product_Code,
    p.PopUpNotes, p.Catalogue_PageNumber, p.Catalogue_Description, p.Is_Deleted
FROM Product_Master p
WHERE p.MainProductCode <> '';

CREATE VIEW ViewForProductGrouping AS
SELECT g.Product_DiscountGroupingID AS FamilyGroupID, g.Product_DiscountGroupingName AS FamilyGroupName, g.Description,
    d.CentralProductCode
FROM Product_DiscountGrouping g LEFT JOIN Product_DiscountGrouping_Detail d ON d.Product_DiscountGrouping_MasterID = g.Product_DiscountGroupingID;

CREATE VIEW viewpromotions AS
SELECT m.Promotion_Id, m.Promotion_Name, m.Type_Of_Promotion, m.Promotion_From, m.Promotion_To, d.Promotion_DetailId,
    d.Buying_CentralProductCode, d.Buying_Qty, d.Discount_Percentage
FROM Promotions_Master m INNER JOIN Promotions_Detail d ON d.Promotion_MasterID = m.Promotion_Id;

CREATE VIEW View_ServicesList AS
SELECT s.Service_Code, '' AS SrNo, s.Service_Code AS Code, s.ServiceName, s.ServiceDescription, c1.Category_Name1,
    (SELECT pr.Price FROM Services_Pricing pr WHERE pr.Service_Code = s.Service_Code AND pr.NumberOfServices = 1 AND pr.Is_Deleted = 'N' LIMIT 1) AS Price,
    s.ServiceTime
FROM Services_Master s LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = s.Category_Id1
WHERE s.Is_Deleted = 'N';

-- The services a mixed service is made of carry how many of each and the commission on each (frmServices_Individual
-- writes them and deletes rows by Is_Deleted); the service search lists each service with its parts.
ALTER TABLE Services_MixedServices ADD COLUMN NumberOfServices decimal(18,2);
ALTER TABLE Services_MixedServices ADD COLUMN CommissionPercentage decimal(18,2);
ALTER TABLE Services_MixedServices ADD COLUMN Is_Deleted nvarchar(1) DEFAULT 'N';
CREATE VIEW View_Services_MixedServicesLink AS
SELECT s.Service_Code, s.ServiceName, s.ServiceDescription, s.Vat_Percentage, s.MixedCourseYesNo, c1.Category_Name1, m.IndividualService_Code
FROM Services_Master s LEFT JOIN Product_Categories_Level1 c1 ON c1.Category_Id1 = s.Category_Id1
    LEFT JOIN Services_MixedServices m ON m.Service_Code = s.Service_Code AND m.Is_Deleted = 'N'
WHERE isNull(s.Is_Deleted, 'N') = 'N';

-- Marketing messages shown between the dates given (frmPromotionsMarketing); the procedure adds one (ID 0) or
-- changes the one with the ID.
CREATE TABLE PromotionMarketingList (PromotionMarketingID int IDENTITY(1,1), MarketingName nvarchar(100), MarketingDescription nvarchar(255),
    DisplayFrom datetime, DisplayTo datetime, MarketingImagePath nvarchar(255), CreatedBy nvarchar(20), CreatedDateTime datetime);
CREATE PROCEDURE Sp_PromotionMarketingList @PromotionMarketingID int, @MarketingName nvarchar(100), @MarketingDescription nvarchar(255),
    @DisplayFrom datetime, @DisplayTo datetime, @MarketingImagePath nvarchar(255), @UserID nvarchar(20) AS
update PromotionMarketingList set MarketingName = @MarketingName, MarketingDescription = @MarketingDescription, DisplayFrom = @DisplayFrom,
    DisplayTo = @DisplayTo, MarketingImagePath = @MarketingImagePath where PromotionMarketingID = @PromotionMarketingID;
insert into PromotionMarketingList (MarketingName, MarketingDescription, DisplayFrom, DisplayTo, MarketingImagePath, CreatedBy, CreatedDateTime)
    select @MarketingName, @MarketingDescription, @DisplayFrom, @DisplayTo, @MarketingImagePath, @UserID, getdate()
    where not exists (select PromotionMarketingID from PromotionMarketingList where PromotionMarketingID = @PromotionMarketingID);
GO

-- The products export (product search, Export) in the columns of the products import sheet.
CREATE VIEW Excel_ProductsTemplate AS
SELECT p.Central_Product_Code AS [Product Code **], p.Product_Description AS [Description],
    (SELECT min(b.Supplier_Product_Code) FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code) AS Barcode,
    (SELECT min(b.Supplier_Code) FROM Product_Supplier_BarCodes b WHERE b.CentralProductCode = p.Central_Product_Code) AS [Supllier Code],
    p.Cost_Price AS [Supplier cost Euro], p.Vat_Percentage AS [VAT]
FROM Product_Master p WHERE isNull(p.Is_Deleted, 'N') = 'N';
