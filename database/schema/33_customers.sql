-- Back office sales, customers, payments, appointments and cash-up (036 NorteZa, issue 10): customer types and
-- customers as the back office adds them, refunds, sales enquiry, customer account history, petty cash, the cash
-- drawer, end of day balancing and its denominations, loyalty settings, vouchers, recurring deposits, magazines and
-- their deliveries, appointments. Sales_Mst, Sales_Dtl, Payment_Details, HoldSales_*, Sales_Payment_* are in 21_sales /
-- 22_payment.

-- The customers list (not deleted), with the type's name.
CREATE VIEW ViewCustomerList AS
    SELECT c.Cust_ID, c.CUSTOMER_ACNO, c.CompanyName, c.Customer_FirstName, c.Customer_LastName, c.CUSTOMER_ADDRESS, c.Customer_Town,
        c.Customer_County, c.CUSTOMER_POSTCODE, c.CUSTOMER_TEL, c.CUSTOMER_FAX, isNull(t.Customer_Type, c.CUSTOMER_Type) AS Customer_Type
    FROM Customers c LEFT JOIN Customer_Types t ON t.Customer_TypeID = c.CUSTOMER_Type
    WHERE isNull(c.Is_Deleted, 'N') = 'N';

-- Sales the back office rings up, refunds against them.
ALTER TABLE Sales_Mst ADD COLUMN EmployeeLinkedToSales nvarchar(100);
ALTER TABLE Sales_Mst ADD COLUMN RecurringInvoice bit;
ALTER TABLE Refund_Mst ADD COLUMN Sales_OrderID int;
ALTER TABLE Refund_Mst ADD COLUMN TillNo nvarchar(20);
ALTER TABLE Refund_Mst ADD COLUMN UserID nvarchar(20);
ALTER TABLE Refund_Mst ADD COLUMN RecursiveFeeIncVAT money;
ALTER TABLE Refund_Mst ADD COLUMN Br_Code nvarchar(20);
CREATE TABLE Refund_Detail (Refund_DetailID int IDENTITY(1,1), Refund_MstId int, Sales_DtlID int, CentralProductCode nvarchar(50),
    RefundSupplierCode nvarchar(50), RefundProductDescription nvarchar(255), RefundQty decimal(18,3), RefundUnitPrice money,
    RefundLinePrice money);

-- Sales enquiry: a sale (its AppointmentID is its own reference), and its lines with what has been refunded of each.
CREATE VIEW View_Sales_Enquiry_New AS
    SELECT Sales_OrderID AS AppointmentID, Sales_OrderID, Sales_OrderDate, 'Sales' AS PaymentFor, TotalBillAmount, PaidAmount,
        Change, Cust_ID, TillNo FROM Sales_Mst;
CREATE VIEW View_Sales_Enquiry_New_V AS
    SELECT Sales_OrderID AS AppointmentID, Sales_OrderID, Sales_OrderDate, 'Sales' AS PaymentFor, TotalBillAmount, PaidAmount,
        Change, isNull(VatTotal, 0) AS VATTOTAL, Cust_ID, TillNo FROM Sales_Mst;
CREATE VIEW ViewSalesEnquiry AS
    SELECT d.Sales_DtlID AS Appointment_DtlID, d.Sales_OrderID AS SalesID, d.Sales_OrderID AS AppointmentID,
        d.CentralProductCode AS Main_Service_Code, d.ProductDescription AS Main_Service_Name, d.UnitOfSale, d.Qty AS Quantity,
        d.UnitPrice AS TotalCourseValue, d.LineDiscountText AS PromtionalDisc, isNull(d.LineDiscount, 0) AS LineDiscTotal,
        d.Selling_Price AS LinePrice, isNull(d.Vat_Percentage, 0) AS VATPERCENTAGE, isNull(d.CostPrice, 0) AS CostPrice,
        isNull(d.Weight, 0) AS WeightofItem,
        (SELECT isNull(sum(r.RefundQty), 0) FROM Refund_Detail r WHERE r.Sales_DtlID = d.Sales_DtlID) AS RefundedQty
    FROM Sales_Dtl d;

-- A customer's account: every sale on it with what was paid (Customer Payments pays the balance off), and the
-- invoice payments.
CREATE VIEW View_Customer_Sales_History AS
    SELECT Sales_OrderID, Sales_OrderDate, isNull(Sales_Type, 'Sales') AS Type, TotalBillAmount, isNull(ActuallyPaidExcludingCredit, 0) AS ActuallyPaidExcludingCredit,
        'Sales_Mst' AS TableName, 'Sales_OrderID' AS PrimaryColumn, Cust_ID FROM Sales_Mst;
CREATE VIEW View_Customer_InvoicePayments AS
    SELECT m.Payment_Id, m.PaymentType, m.Payment_Amount AS TotalPaid, m.Payment_Date, m.Customer_AccNo, c.CompanyName,
        d.Sales_Ref, d.SalesType, d.InvoiceAmount, d.Already_PaidAmount, d.Payment_Amount
    FROM Sales_Payment_Master m LEFT JOIN Sales_Payment_Details d ON d.Sales_Payment_MasterID = m.Payment_Id
        LEFT JOIN Customers c ON c.CUSTOMER_ACNO = m.Customer_AccNo;

-- Petty cash paid out of / into the till.
CREATE TABLE PettyCash (PettyCashID int IDENTITY(1,1), TransactionDateTime datetime, ReasonForTransaction nvarchar(255),
    TransactionType nvarchar(20), Amount money, Notes nvarchar(255), TillNo nvarchar(20), UserID nvarchar(20), Br_Code nvarchar(20));
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Cleaning', 'Petty Cash Reasons List');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Stationery', 'Petty Cash Reasons List');

-- Cash put into or taken out of the drawer (float, cash in, cash out, banked).
CREATE TABLE CashDrawer_BankedAmt (CashDrawer_BankedAmtID int IDENTITY(1,1), TransactionDateTime datetime, TransactionType nvarchar(20),
    Amount money, Notes nvarchar(255), TillNo nvarchar(20), UserID nvarchar(20), Br_Code nvarchar(20));
CREATE VIEW View_CashDrawer AS SELECT * FROM CashDrawer_BankedAmt;

-- End of day balancing: the cash counted against what the day says, its denominations and the day's takings.
CREATE TABLE EndDay_BalancingMst (DailyBalancingId int, TillNo nvarchar(20), DailyBalancingDateTime datetime, BalancingForDate datetime,
    UserID nvarchar(20), TotalSales money, CashExpected money, CashCounted money, Difference money, Payouts float,
    FloatCarriedFwd float, Br_Code nvarchar(20));
CREATE TABLE EndDay_BalancingDtl (EndDay_BalancingDtlID int IDENTITY(1,1), DailyBalancingId int, LineType nvarchar(20),
    Description nvarchar(100), UnitValue money, Qty decimal(18,2), Amount money);
CREATE VIEW View_EndOfDayBalancingReport AS
    SELECT m.DailyBalancingId AS EndOfDay_MstID, m.TillNo, m.DailyBalancingDateTime, m.BalancingForDate, m.UserID, m.TotalSales,
        m.CashExpected, m.CashCounted, m.Difference, m.Payouts, m.FloatCarriedFwd, d.LineType, d.Description, d.UnitValue, d.Qty, d.Amount
    FROM EndDay_BalancingMst m LEFT JOIN EndDay_BalancingDtl d ON d.DailyBalancingId = m.DailyBalancingId;
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('EndDay_BalancingMst', 1);

-- Notes and coins (end of day count, cash payment screen).
CREATE TABLE Currency_HotKeys (CurrencyID int, CurrencyDisplayText nvarchar(20), CurrencyValue money);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (1, '50.00', 50);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (2, '20.00', 20);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (3, '10.00', 10);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (4, '5.00', 5);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (5, '2.00', 2);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (6, '1.00', 1);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (7, '0.50', 0.5);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (8, '0.20', 0.2);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (9, '0.10', 0.1);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (10, '0.05', 0.05);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (11, '0.02', 0.02);
INSERT INTO Currency_HotKeys (CurrencyID, CurrencyDisplayText, CurrencyValue) VALUES (12, '0.01', 0.01);

-- Loyalty settings and their log; vouchers; recurring deposits.
CREATE TABLE Customer_Loyality_Settings (Valuefor1Point decimal(18,2), NumberofPointsfor1Value decimal(18,2));
CREATE TABLE Loyality_Settings_Log (LogID int IDENTITY(1,1), ChangedColumn nvarchar(100), ChangedFrom nvarchar(100), ChangedTo nvarchar(100),
    ChangedDateTime datetime, ChangedBy nvarchar(20));
CREATE TABLE Customer_Vouchers (VoucherID int IDENTITY(1,1), VoucherNo nvarchar(20), Customer_AccNo nvarchar(20), Amount money,
    IssuedDate datetime, ExpiryDate datetime, Redeemed nvarchar(1), RedeemedDate datetime, IssuedBy nvarchar(20), Br_Code nvarchar(20));
CREATE TABLE Customer_RecurringDeposits (RecurringID int IDENTITY(1,1), Customer_AccNo nvarchar(20), Amount money, Frequency nvarchar(20),
    StartDate datetime, CreatedBy nvarchar(20), CreatedDateTime datetime);

-- Magazines: which customer takes which magazine (a product) in which round and shift, the rounds delivered, the
-- customers' holidays (magazines off), and the billing of deliveries.
CREATE TABLE CustomerMagazinesLink_Master (LinkID int, CustomerAccNo nvarchar(20), CentralProductCode nvarchar(50), MagazineType nvarchar(50),
    Qty decimal(18,2), DeliveryGroup nvarchar(100), Shift nvarchar(20), DeliveryOrder int, Active bit, StartDate datetime, CreatedBy nvarchar(20));
CREATE TABLE CustomerMagazines_DeliveryMaster (DeliveryID int, RoadLinkedTo nvarchar(100), EmployeeLinkedTo nvarchar(50), Shift nvarchar(20),
    DeliveryDateTime datetime, CreatedBy nvarchar(20), CreatedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE CustomerMagazines_DeliveryDetail (DeliverydtlID int IDENTITY(1,1), DeliveryMstID int, CustomerAccNo nvarchar(20),
    CentralProductCode nvarchar(50), MagazinePrice money, CreatedBy nvarchar(20), CreatedDateTime datetime, Br_Code nvarchar(20), BilledSalesID int);
CREATE TABLE CustomerMagazines_Off (OffID int IDENTITY(1,1), CustomerAccNo nvarchar(20), StartDate datetime, EndDate datetime,
    Is_Deleted nvarchar(1) DEFAULT 'N');
CREATE VIEW View_CustomerMagazinesList AS
    SELECT l.LinkID, l.CustomerAccNo, c.CompanyName, c.CUSTOMER_ADDRESS AS Customer_Address, c.Customer_AddressLine2,
        c.CUSTOMER_POSTCODE AS Customer_PostCode, l.DeliveryGroup, l.DeliveryOrder, l.Shift
    FROM CustomerMagazinesLink_Master l LEFT JOIN Customers c ON c.CUSTOMER_ACNO = l.CustomerAccNo;
CREATE VIEW ViewCustomerMagazine_DeliveryList AS
    SELECT l.LinkID, l.CustomerAccNo, c.CUSTOMER_Type AS Customer_Type, c.CompanyName, c.CUSTOMER_ADDRESS AS Customer_Address,
        l.CentralProductCode, p.Product_Description, l.MagazineType, l.Qty, l.StartDate, l.Active, l.Shift, l.DeliveryGroup, l.DeliveryOrder
    FROM CustomerMagazinesLink_Master l LEFT JOIN Customers c ON c.CUSTOMER_ACNO = l.CustomerAccNo
        LEFT JOIN Product_Master p ON p.Central_Product_Code = l.CentralProductCode;
CREATE VIEW View_CustomerMagazinesOff AS SELECT * FROM CustomerMagazines_Off;
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Daily', 'Magazine Types');
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('CustomerMagazines_DeliveryMaster', 1);

-- Appointments: the booking (master), a line a service, a row a part of a service (time, staff, room, status).
CREATE TABLE Appointments_Master (AppointmentID int, CustomerAccNo nvarchar(20), FinalStatus nvarchar(20), Notes nvarchar(255),
    CancellationReason nvarchar(255), CancelledBy nvarchar(20), CancelledDateTime datetime, TotalAmount money DEFAULT 0,
    ServicesTotal money DEFAULT 0, ProductsTotal money DEFAULT 0, PaidAmount money DEFAULT 0, Deposit money DEFAULT 0,
    Deposit_Refund money DEFAULT 0, ActuallyPaidExcludingCredit money DEFAULT 0, Appointments_LineDiscountValue money,
    Appointments_OverallDiscountValue money, Vat_Percentage decimal(18,2), AppointmentsVAT money, SalesID int DEFAULT 0,
    ReceiptDisplay nvarchar(255), DiscountReason nvarchar(255), Appointments_TotalOveralllDiscount decimal(18,2),
    CreatedBy nvarchar(20), CreatedDateTime datetime, ModifiedBy nvarchar(20), ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE Appointments_Detail (Appointment_DtlID int, Appointment_MasterID int, ServiceBarCode nvarchar(50), Main_Service_Code nvarchar(50),
    Main_Service_Name nvarchar(100), TotalCourseValue money, LineDiscountPercentage decimal(18,2), LineDiscountReason nvarchar(255),
    OverallDiscounPercentage decimal(18,2), VATPercentage decimal(18,2), TotalLinePrice money, Br_Code nvarchar(20));
CREATE TABLE Appointments_Sub_Detail (Appointment_SubDtlID int, Appointment_DtlID int, Appointment_MasterID int, Main_Service_Code nvarchar(50),
    Sub_Service_Code nvarchar(50), Sub_Service_Code_Name nvarchar(100), AppointmentStartDateTime datetime, AppointmentEndDateTime datetime,
    AppointmentSlotTime nvarchar(10), TobeServedBy nvarchar(20), ActullayServedBy nvarchar(20), CommissionPercentage decimal(18,2),
    ServiceStatus nvarchar(20), ServiceRoom nvarchar(50), IndividualServiceValue money, CreatedBy nvarchar(20), CreatedDateTime datetime,
    ModifiedBy nvarchar(20), ModifiedDateTime datetime, Br_Code nvarchar(20));
CREATE TABLE Service_Rooms (RoomID int IDENTITY(1,1), Room_Name nvarchar(50));
INSERT INTO Service_Rooms (Room_Name) VALUES ('Room 1');
CREATE VIEW View_Services_Pricing AS
    SELECT s.Service_BarCode, s.Service_Code, s.ServiceName, s.ServiceDescription, p.Price, p.NumberOfServices, s.Vat_Percentage
    FROM Services_Master s JOIN Services_Pricing p ON p.Service_Code = s.Service_Code
    WHERE isNull(s.Is_Deleted, 'N') = 'N' AND isNull(p.Is_Deleted, 'N') = 'N';
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Appointments_Master', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Appointments_Detail', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Appointments_Sub_Detail', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Log_Master', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Refund_Mst', 1);

-- Refunds are taken within this many days of the sale (the returns screen reads it).
UPDATE Branch_Information SET Refund_Days = 30 WHERE Refund_Days IS NULL;

-- The back office sales screen asks whether a product is in a running promotion before it works the promotion out.
CREATE PROCEDURE Sp_CheckPromotionExists @Code nvarchar(50) AS
select d.Promotion_DetailID, d.Promotion_ID
from Promotions_Detail d inner join Promotions_Master m on m.Promotion_ID = d.Promotion_ID
where m.Is_Deleted = 'N' and getdate() between m.StartDate and m.EndDate
and (charindex(@Code, d.Buying_CentralProductCode) > 0 or charindex(@Code, d.Getting_CentralProductCode) > 0);
GO
