-- Taking payment on the till (037 frmPaymentForm_1 and the sales screens' AddSalesItemsDb): a sale's lines,
-- its payments and invoice payment, card transactions and their receipts, gift cards and vouchers, loyalty points, the
-- cash drawer log, and the views the sales receipt prints from. Sales_Mst itself is in 00_core.sql.

-- A sale's lines, written by UpdateSalesDetail (and its variants) one line per call. Selling_Price is the line's
-- amount after discounts (the screens pass the grid's line total), UnitPrice the price of one.
CREATE TABLE Sales_Dtl (
    Sales_DtlID int IDENTITY(1,1), Sales_OrderID int, CentralProductCode nvarchar(50), Qty decimal(18,3), UserID nvarchar(20),
    Location nvarchar(50), SupplierCode nvarchar(50), ProductDescription nvarchar(255), UnitOfSale nvarchar(20), UnitPrice money,
    OverallDiscountType nvarchar(5), OverallDiscount decimal(18,4), ReasonForDiscount nvarchar(255), Selling_Price money,
    LineDiscountText nvarchar(100), LineDiscount decimal(18,4), DeliveryQty decimal(18,3), VatAmount money,
    NonStockableItem nvarchar(10), CostPrice money, Weight decimal(18,3), Vat_Percentage decimal(18,2),
    OverallDiscountPercentage decimal(18,4), CostPriceFromMaster money, Br_Code nvarchar(20), PriceOverride bit,
    ActualSalesPrice money, HASVATRELIEF bit, SalesDate datetime DEFAULT getdate());
GO

CREATE PROCEDURE UpdateSalesDetail @CentralProductCode nvarchar(50), @Qty decimal(18,3), @UserID nvarchar(20), @Location nvarchar(50),
    @Sales_OrderID int, @SupplierCode nvarchar(50), @ProductDescription nvarchar(255), @UnitOfSale nvarchar(20), @UnitPrice money,
    @OverallDiscountType nvarchar(5), @OverallDiscount decimal(18,4), @ReasonForDiscount nvarchar(255), @Selling_Price money,
    @LineDiscountText nvarchar(100), @LineDiscount decimal(18,4), @DeliveryQty decimal(18,3), @VatAmount money,
    @NonStockableItem nvarchar(10), @CostPrice money, @Weight decimal(18,3), @Vat_Percentage decimal(18,2),
    @OverallDiscountPercentage decimal(18,4), @CostPriceFromMaster money, @Blank nvarchar(50), @Br_Code nvarchar(20),
    @PriceOverride bit = 0, @ActualSalesPrice money = 0, @HASVATRELIEF bit = 0 AS
insert into Sales_Dtl (Sales_OrderID, CentralProductCode, Qty, UserID, Location, SupplierCode, ProductDescription, UnitOfSale, UnitPrice,
    OverallDiscountType, OverallDiscount, ReasonForDiscount, Selling_Price, LineDiscountText, LineDiscount, DeliveryQty, VatAmount,
    NonStockableItem, CostPrice, Weight, Vat_Percentage, OverallDiscountPercentage, CostPriceFromMaster, Br_Code, PriceOverride,
    ActualSalesPrice, HASVATRELIEF)
values (@Sales_OrderID, @CentralProductCode, @Qty, @UserID, @Location, @SupplierCode, @ProductDescription, @UnitOfSale, @UnitPrice,
    @OverallDiscountType, @OverallDiscount, @ReasonForDiscount, @Selling_Price, @LineDiscountText, @LineDiscount, @DeliveryQty, @VatAmount,
    @NonStockableItem, @CostPrice, @Weight, @Vat_Percentage, @OverallDiscountPercentage, @CostPriceFromMaster, @Br_Code, @PriceOverride,
    @ActualSalesPrice, @HASVATRELIEF);
update Product_Master set Physical_Qty = isNull(Physical_Qty, 0) - @Qty where Central_Product_Code = @CentralProductCode and isNull(NonStockableItem, '') <> 'Y';
GO

CREATE PROCEDURE UpdateSalesDetail_ExpiryDate @CentralProductCode nvarchar(50), @Qty decimal(18,3), @UserID nvarchar(20), @Location nvarchar(50),
    @Sales_OrderID int, @SupplierCode nvarchar(50), @ProductDescription nvarchar(255), @UnitOfSale nvarchar(20), @UnitPrice money,
    @OverallDiscountType nvarchar(5), @OverallDiscount decimal(18,4), @ReasonForDiscount nvarchar(255), @Selling_Price money,
    @LineDiscountText nvarchar(100), @LineDiscount decimal(18,4), @DeliveryQty decimal(18,3), @VatAmount money,
    @NonStockableItem nvarchar(10), @CostPrice money, @Weight decimal(18,3), @Vat_Percentage decimal(18,2),
    @OverallDiscountPercentage decimal(18,4), @CostPriceFromMaster money, @Blank nvarchar(50), @Br_Code nvarchar(20),
    @PriceOverride bit = 0, @ActualSalesPrice money = 0 AS
insert into Sales_Dtl (Sales_OrderID, CentralProductCode, Qty, UserID, Location, SupplierCode, ProductDescription, UnitOfSale, UnitPrice,
    OverallDiscountType, OverallDiscount, ReasonForDiscount, Selling_Price, LineDiscountText, LineDiscount, DeliveryQty, VatAmount,
    NonStockableItem, CostPrice, Weight, Vat_Percentage, OverallDiscountPercentage, CostPriceFromMaster, Br_Code, PriceOverride, ActualSalesPrice)
values (@Sales_OrderID, @CentralProductCode, @Qty, @UserID, @Location, @SupplierCode, @ProductDescription, @UnitOfSale, @UnitPrice,
    @OverallDiscountType, @OverallDiscount, @ReasonForDiscount, @Selling_Price, @LineDiscountText, @LineDiscount, @DeliveryQty, @VatAmount,
    @NonStockableItem, @CostPrice, @Weight, @Vat_Percentage, @OverallDiscountPercentage, @CostPriceFromMaster, @Br_Code, @PriceOverride, @ActualSalesPrice);
update Product_Master set Physical_Qty = isNull(Physical_Qty, 0) - @Qty where Central_Product_Code = @CentralProductCode and isNull(NonStockableItem, '') <> 'Y';
GO

CREATE PROCEDURE UpdateSalesDetail_VATRelief @CentralProductCode nvarchar(50), @Qty decimal(18,3), @UserID nvarchar(20), @Location nvarchar(50),
    @Sales_OrderID int, @SupplierCode nvarchar(50), @ProductDescription nvarchar(255), @UnitOfSale nvarchar(20), @UnitPrice money,
    @OverallDiscountType nvarchar(5), @OverallDiscount decimal(18,4), @ReasonForDiscount nvarchar(255), @Selling_Price money,
    @LineDiscountText nvarchar(100), @LineDiscount decimal(18,4), @DeliveryQty decimal(18,3), @VatAmount money,
    @NonStockableItem nvarchar(10), @CostPrice money, @Weight decimal(18,3), @Vat_Percentage decimal(18,2),
    @OverallDiscountPercentage decimal(18,4), @CostPriceFromMaster money, @Blank nvarchar(50), @Br_Code nvarchar(20),
    @PriceOverride bit = 0, @ActualSalesPrice money = 0, @HASVATRELIEF bit = 0 AS
insert into Sales_Dtl (Sales_OrderID, CentralProductCode, Qty, UserID, Location, SupplierCode, ProductDescription, UnitOfSale, UnitPrice,
    OverallDiscountType, OverallDiscount, ReasonForDiscount, Selling_Price, LineDiscountText, LineDiscount, DeliveryQty, VatAmount,
    NonStockableItem, CostPrice, Weight, Vat_Percentage, OverallDiscountPercentage, CostPriceFromMaster, Br_Code, PriceOverride,
    ActualSalesPrice, HASVATRELIEF)
values (@Sales_OrderID, @CentralProductCode, @Qty, @UserID, @Location, @SupplierCode, @ProductDescription, @UnitOfSale, @UnitPrice,
    @OverallDiscountType, @OverallDiscount, @ReasonForDiscount, @Selling_Price, @LineDiscountText, @LineDiscount, @DeliveryQty, @VatAmount,
    @NonStockableItem, @CostPrice, @Weight, @Vat_Percentage, @OverallDiscountPercentage, @CostPriceFromMaster, @Br_Code, @PriceOverride,
    @ActualSalesPrice, @HASVATRELIEF);
update Product_Master set Physical_Qty = isNull(Physical_Qty, 0) - @Qty where Central_Product_Code = @CentralProductCode and isNull(NonStockableItem, '') <> 'Y';
GO

-- The misc-commission variant carries no price-override values.
CREATE PROCEDURE UpdateSalesDetail_MiscCommission @CentralProductCode nvarchar(50), @Qty decimal(18,3), @UserID nvarchar(20), @Location nvarchar(50),
    @Sales_OrderID int, @SupplierCode nvarchar(50), @ProductDescription nvarchar(255), @UnitOfSale nvarchar(20), @UnitPrice money,
    @OverallDiscountType nvarchar(5), @OverallDiscount decimal(18,4), @ReasonForDiscount nvarchar(255), @Selling_Price money,
    @LineDiscountText nvarchar(100), @LineDiscount decimal(18,4), @DeliveryQty decimal(18,3), @VatAmount money,
    @NonStockableItem nvarchar(10), @CostPrice money, @Weight decimal(18,3), @Vat_Percentage decimal(18,2),
    @OverallDiscountPercentage decimal(18,4), @CostPriceFromMaster money, @Blank nvarchar(50), @Br_Code nvarchar(20) AS
insert into Sales_Dtl (Sales_OrderID, CentralProductCode, Qty, UserID, Location, SupplierCode, ProductDescription, UnitOfSale, UnitPrice,
    OverallDiscountType, OverallDiscount, ReasonForDiscount, Selling_Price, LineDiscountText, LineDiscount, DeliveryQty, VatAmount,
    NonStockableItem, CostPrice, Weight, Vat_Percentage, OverallDiscountPercentage, CostPriceFromMaster, Br_Code)
values (@Sales_OrderID, @CentralProductCode, @Qty, @UserID, @Location, @SupplierCode, @ProductDescription, @UnitOfSale, @UnitPrice,
    @OverallDiscountType, @OverallDiscount, @ReasonForDiscount, @Selling_Price, @LineDiscountText, @LineDiscount, @DeliveryQty, @VatAmount,
    @NonStockableItem, @CostPrice, @Weight, @Vat_Percentage, @OverallDiscountPercentage, @CostPriceFromMaster, @Br_Code);
update Product_Master set Physical_Qty = isNull(Physical_Qty, 0) - @Qty where Central_Product_Code = @CentralProductCode and isNull(NonStockableItem, '') <> 'Y';
GO

-- One row per payment line of a sale (type, details such as the card's auth code or the voucher number, amount; the
-- cash line carries the change) and of customer payments (CustRefPaymentID).
CREATE TABLE Payment_Details (
    PaymentID int IDENTITY(1,1), AppointmentID int, Sales_OrderID int, PaymentType nvarchar(50), Payment_Amount money,
    PaymentDetails nvarchar(255), Payment_Date datetime, TillNo nvarchar(20), Payment_UserId nvarchar(20), PaymentFor nvarchar(50),
    Customer_PaymentId nvarchar(20), Br_Code nvarchar(20), Gratutity money, Change money, ExchageType nvarchar(20),
    ExchangeRate nvarchar(20), TotalExchange_PaymentAmount money, Customer_AccNo nvarchar(20), CustRefPaymentID int,
    RefundID int);

-- What an account customer paid towards invoices (a sale's non-credit part is recorded against its invoice).
CREATE TABLE Sales_Payment_Master (
    Payment_Id int, PaymentType nvarchar(50), Payment_Amount money, TillNo nvarchar(20), Payment_Date datetime,
    Payment_UserId nvarchar(20), Notes nvarchar(255), DiscountPayment_ID int, Customer_AccNo nvarchar(20), Br_Code nvarchar(20));
CREATE TABLE Sales_Payment_Details (
    Sales_Payment_DetailID int IDENTITY(1,1), Sales_Payment_MasterID int, Payment_Amount money, SalesType nvarchar(50),
    Sales_Ref int, Appointment_Ref int, RefundRef int, InvoiceAmount money, Already_PaidAmount money, InvoicedDate datetime);

CREATE TABLE InvoiceRefEmail (InvoiceRefEmailID int IDENTITY(1,1), InvoiceOrRefund nvarchar(20), InvoiceRefundRef int,
    EmailAddress nvarchar(255), Createddatetime datetime, CreatedBy nvarchar(20));

-- Card transactions (YESPAY: the payment screen adds the row, the terminal's answer fills it) and the terminals'
-- receipts.
CREATE TABLE CreditCard_Details (
    CreditCardID int IDENTITY(1,1), TransactionID nvarchar(50), TransactionType nvarchar(20), Amount money, AuthCode nvarchar(20),
    CardNumber nvarchar(30), ExpiryDate nvarchar(10), PGTRNumber nvarchar(50), Status nvarchar(20), TransactionDate datetime);
CREATE TABLE CreditcardReceiptsLog (ReceiptLogID int IDENTITY(1,1), ReceiptText ntext, TransactionID nvarchar(50),
    ReceiptType nvarchar(20), LoggedDateTime datetime DEFAULT getdate());
GO

CREATE PROCEDURE InsertCreditcardReceiptsLog @ReceiptText ntext, @TransactionID nvarchar(50), @ReceiptType nvarchar(20) AS
insert into CreditcardReceiptsLog (ReceiptText, TransactionID, ReceiptType) values (@ReceiptText, @TransactionID, @ReceiptType);
GO

-- Gift cards and vouchers: the balance goes up when one is bought ("Buying") and down when it pays ("Redemption",
-- a negative value). Picked marks a card read at the till.
CREATE TABLE GiftCardMaster (GiftCardRef nvarchar(50), Balance money, Picked bit, CreatedDate datetime, Br_Code nvarchar(20));
CREATE TABLE GiftCardLog (GiftCardLogID int IDENTITY(1,1), GiftCardRef nvarchar(50), TransactionValue money, SalesOrderID int,
    TransactionType nvarchar(50), Br_Code nvarchar(20), CreatedBy nvarchar(200), CreatedDate datetime DEFAULT getdate());
GO

CREATE PROCEDURE POSTGIFTCARD @GiftCardRef nvarchar(50), @TransactionValue float, @SalesOrderID int, @Brcode nvarchar(20),
    @CreatedBy nvarchar(200), @TransactionType nvarchar(50), @Error varchar(500) = '' OUTPUT AS
insert into GiftCardMaster (GiftCardRef, Balance, Picked, CreatedDate, Br_Code)
    select @GiftCardRef, 0, 0, getdate(), @Brcode where not exists (select 1 from GiftCardMaster where GiftCardRef = @GiftCardRef);
update GiftCardMaster set Balance = isNull(Balance, 0) + @TransactionValue where GiftCardRef = @GiftCardRef;
insert into GiftCardLog (GiftCardRef, TransactionValue, SalesOrderID, TransactionType, Br_Code, CreatedBy)
    values (@GiftCardRef, @TransactionValue, @SalesOrderID, @TransactionType, @Brcode, @CreatedBy);
set @Error = '';
GO

-- Loyalty: points earned and redeemed per sale; the customer's running total is Customers.TotalLoyaltyPoints.
ALTER TABLE Customers ADD COLUMN TotalLoyaltyPoints decimal(18,2);
CREATE TABLE CustomerLoyaltyPoints (LoyaltyID int IDENTITY(1,1), Customer_AcNo nvarchar(20), Points decimal(18,2),
    ValueFor1Money decimal(18,4), RedeemedPoints decimal(18,2), TransactionType nvarchar(20), TransactionRef int,
    CreatedDate datetime DEFAULT getdate());
GO

CREATE PROCEDURE AddEditCustomerLoyalty @Points int, @ValueFor1Money decimal(18,4), @Customer_AcNo nvarchar(20),
    @RedeemedPoints decimal(18,2), @TransactionType nvarchar(20), @TransactionRef int AS
insert into CustomerLoyaltyPoints (Customer_AcNo, Points, ValueFor1Money, RedeemedPoints, TransactionType, TransactionRef)
    values (@Customer_AcNo, @Points, @ValueFor1Money, @RedeemedPoints, @TransactionType, @TransactionRef);
update Customers set TotalLoyaltyPoints = isNull(TotalLoyaltyPoints, 0) + @Points - @RedeemedPoints where CUSTOMER_ACNO = @Customer_AcNo;
GO

-- Each opening of the cash drawer (OpenCashDrawerNew).
CREATE TABLE CashDrawer_Log (CashDrawerLogID int IDENTITY(1,1), CashDrawerDateTime datetime, OpenedBy nvarchar(20),
    OpenedScreen nvarchar(50), TillNo nvarchar(20));

-- What the sales receipt prints: the sale with its lines, and its payments.
CREATE VIEW View_SalesOrderReceipt AS
    SELECT m.Sales_OrderID, m.Sales_OrderDate, m.TillNo, m.UserID, m.Cust_Id, m.TotalBillAmount, m.PaidAmount, m.Change,
        m.ReceiptDisplay, m.VatTotal, m.NumberOfItems, m.Br_Code, d.CentralProductCode, d.SupplierCode, d.ProductDescription,
        d.Qty, d.UnitPrice, d.Selling_Price, d.LineDiscountText, d.Vat_Percentage
    FROM Sales_Mst m INNER JOIN Sales_Dtl d ON d.Sales_OrderID = m.Sales_OrderID;
CREATE VIEW View_SalesPayments AS
    SELECT Sales_OrderID, PaymentType, Payment_Amount, PaymentDetails, Change, ExchageType, ExchangeRate, TotalExchange_PaymentAmount,
        PaymentFor, RefundID, TillNo, CustRefPaymentID
    FROM Payment_Details;

-- Record numbers (GetMaxID): sales, card transactions, invoice payments, vouchers sold without a number.
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Sales_Mst', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('CreditCard_Details', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Sales_Payment_Master', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Voucher', 1);
