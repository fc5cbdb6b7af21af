-- Back office sales, customers, payments, appointments and cash-up (036 NorteZa): customer types and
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
ALTER TABLE Refund_Mst ADD COLUMN RecursiveFeeIncVAT money DEFAULT 0;
ALTER TABLE Refund_Mst ADD COLUMN Br_Code nvarchar(20);
CREATE TABLE Refund_Detail (Refund_DetailID int IDENTITY(1,1), Refund_MstId int, Sales_DtlID int, CentralProductCode nvarchar(50),
    RefundSupplierCode nvarchar(50), RefundProductDescription nvarchar(255), RefundQty decimal(18,3), RefundUnitPrice money,
    RefundLinePrice money);

-- A refund's receipt (Sales Enquiry reprints it): its lines with the refund's header, on A4 with the branch's details,
-- and its payments. The returns screen notes a payment's refund in PaymentDetails ('Refund <RefundID>').
CREATE VIEW View_RefundReceipt AS
    SELECT d.Refund_MstId AS Refund_MstID, d.CentralProductCode, d.RefundProductDescription, d.RefundQty, d.RefundUnitPrice,
        d.RefundLinePrice, m.RefundDate, m.RefundAmount, m.RefundActuallyPaidExcludingCredit, m.CustomerID, m.Sales_OrderID,
        m.TillNo, m.UserID, m.Br_Code
    FROM Refund_Detail d INNER JOIN Refund_Mst m ON m.RefundID = d.Refund_MstId;
CREATE VIEW View_RefundBranchInformation AS
    SELECT r.Refund_MstID AS RefundID, r.*, b.Br_Name, b.Br_Address, b.Br_PostCode, b.BR_EMAIL, b.ReceiptText, b.CurrencySymbol
    FROM View_RefundReceipt r LEFT JOIN Branch_Information b ON b.Br_Code = r.Br_Code;
CREATE VIEW View_RefundPaymentDetails AS
    SELECT m.RefundID, p.PaymentType, p.Payment_Amount, p.PaymentDetails, p.Change, p.Payment_Date, p.TillNo, p.PaymentFor
    FROM Payment_Details p INNER JOIN Refund_Mst m
        ON m.RefundID = p.RefundID OR (p.PaymentFor = 'Refund' AND p.PaymentDetails = 'Refund ' + convert(nvarchar(20), m.RefundID));

-- Sales Enquiry's other prints: a sale's delivery note and picking list, a recurring order on A4 with the branch's details.
CREATE VIEW View_DeliveryNote AS
    SELECT m.Sales_OrderID, m.Sales_OrderDate, m.Cust_Id, m.Delivery_Title, m.Delivery_FirstName, m.Delivery_LastName,
        m.Delivery_CompanyName, m.Delivery_AddressLine1, m.Delivery_Town, m.Delivery_County, m.Delivery_Postcode, m.DeliveryPhoneNo,
        m.DeliveryType, m.DeliveryDate, d.CentralProductCode, d.ProductDescription, d.UnitOfSale, d.Qty, d.DeliveryQty
    FROM Sales_Mst m INNER JOIN Sales_Dtl d ON d.Sales_OrderID = m.Sales_OrderID;
CREATE VIEW View_PickingList AS
    SELECT d.Sales_OrderID AS SalesOrderID, d.CentralProductCode, d.SupplierCode, d.ProductDescription, d.UnitOfSale, d.Qty, d.Location,
        m.Sales_OrderDate, m.Cust_Id, m.DeliveryDate
    FROM Sales_Dtl d INNER JOIN Sales_Mst m ON m.Sales_OrderID = d.Sales_OrderID;
CREATE VIEW View_SalesOrderBranchInformation AS
    SELECT r.Sales_OrderID AS OrderID, r.*, b.Br_Name, b.Br_Address, b.Br_PostCode, b.BR_EMAIL, b.ReceiptText, b.CurrencySymbol
    FROM View_SalesOrderReceipt r LEFT JOIN Branch_Information b ON b.Br_Code = r.Br_Code;
-- Tills whose takings Sales Enquiry reconciles from their own database (setting UPDATE_RECONCILIATION_RESILIENCE_TILLS).
CREATE TABLE GMSBTillLinking (TillNo nvarchar(20), IPAddress nvarchar(50), DbName nvarchar(50), UserID nvarchar(50), PWD nvarchar(50));

-- Customer details: the customer's card, the account numbers it hands out (prefix + last number), activities and
-- their sub-activities.
CREATE VIEW View_CustomerCard AS SELECT * FROM Customers;
CREATE TABLE IdentityMaster (TableName nvarchar(100), Prefix nvarchar(10), LastID int);
INSERT INTO IdentityMaster (TableName, Prefix, LastID) VALUES ('Customers', 'C', 0);
CREATE TABLE Customer_Activities (Activity_Id int IDENTITY(1,1), Activity_Name nvarchar(100));
CREATE TABLE Customer_Sub_Activities (Sub_Activity_Id int IDENTITY(1,1), Activity_ID int, Sub_Activity_Name nvarchar(100));

-- Compliment letters (birthdays and yearly occasions) and the letters printed for each customer and year.
CREATE TABLE CustomerComplimentList (ComplimentID int IDENTITY(1,1), ComplimentTitle nvarchar(100), ComplimentaryNotes ntext,
    DisplayDateForEveryYear datetime, BirthDay bit DEFAULT 0);
CREATE TABLE Customer_Compliments_Letters (Compliment_CustomerID int, ComplimentID int, Customer_AccNo nvarchar(20),
    PrintedYear nvarchar(4), Printed bit, PrintedBy nvarchar(20), PrintedDateTime datetime, NoOfPrints int DEFAULT 0);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Customer_Compliments_Letters', 1);
CREATE VIEW View_rpt_ComplimentList AS
    SELECT l.Compliment_CustomerID, l.ComplimentID, l.Customer_AccNo, l.PrintedYear, l.PrintedDateTime, k.ComplimentTitle,
        k.ComplimentaryNotes, c.Customer_Title, c.Customer_FirstName, c.Customer_LastName, c.CompanyName, c.CUSTOMER_ADDRESS,
        c.Customer_AddressLine2, c.Customer_Town, c.Customer_County, c.CUSTOMER_POSTCODE
    FROM Customer_Compliments_Letters l LEFT JOIN CustomerComplimentList k ON k.ComplimentID = l.ComplimentID
        LEFT JOIN Customers c ON c.CUSTOMER_ACNO = l.Customer_AccNo;

-- General medical history questions, and a customer's answers to them.
CREATE TABLE CustomerMedicalHistoryList (MedicalID int IDENTITY(1,1), MedicalReason nvarchar(255), Notes nvarchar(255), Br_Code nvarchar(20));
CREATE TABLE Customer_MedicalHistory_Link (Customer_MedicalID int IDENTITY(1,1), Customer_AccNo nvarchar(20), MedicalID int,
    Medical_Checked bit, Notes nvarchar(255));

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
-- The same as the customer's transactions history.
CREATE VIEW View_Customer_Sales_Log AS SELECT * FROM View_Customer_Sales_History;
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
-- Magazine types (the delivery screen's rounds take a weekday's name, Weekly, Fortnight or Monthly) and the delivery
-- screen's shifts (those the link screen offers).
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Daily', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Weekly', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Fortnight', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Monthly', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Monday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Tuesday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Wednesday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Thursday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Friday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Saturday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Sunday', 'Magazine Types');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Morning', 'PaperRounding');
INSERT INTO General_ReasonList (Reason, TableLinkedTo) VALUES ('Evening', 'PaperRounding');
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('CustomerMagazines_DeliveryMaster', 1);
-- The rounds already delivered (the delivery screen ticks them), and a round's sheet for its paper boy or girl.
CREATE VIEW View_AlreadyDeliverySummary AS
    SELECT m.DeliveryID, m.RoadLinkedTo, m.EmployeeLinkedTo, m.Shift, m.DeliveryDateTime, d.DeliverydtlID AS DeliveryDtlID,
        d.CustomerAccNo, d.CentralProductCode, d.MagazinePrice
    FROM CustomerMagazines_DeliveryMaster m INNER JOIN CustomerMagazines_DeliveryDetail d ON d.DeliveryMstID = m.DeliveryID;
CREATE VIEW View_rptPaperRounding AS
    SELECT a.EmployeeLinkedTo AS Usr_Code, u.Usr_FName, u.Usr_LName, a.RoadLinkedTo, a.Shift, a.DeliveryDateTime, a.CustomerAccNo,
        c.CompanyName, c.CUSTOMER_ADDRESS AS Customer_Address, c.CUSTOMER_POSTCODE AS Customer_PostCode, a.CentralProductCode,
        p.Product_Description, a.MagazinePrice
    FROM View_AlreadyDeliverySummary a LEFT JOIN User_Logins u ON u.Usr_Code = a.EmployeeLinkedTo
        LEFT JOIN Customers c ON c.CUSTOMER_ACNO = a.CustomerAccNo LEFT JOIN Product_Master p ON p.Central_Product_Code = a.CentralProductCode;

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
-- An appointment's receipt (Sales Enquiry reprints it) and its payments.
CREATE VIEW View_rpt_ServicesReceipt AS
    SELECT m.AppointmentID, m.CustomerAccNo, c.CompanyName, m.TotalAmount, m.PaidAmount, m.Deposit, m.AppointmentsVAT, m.ReceiptDisplay,
        m.CreatedDateTime, m.Br_Code, d.Main_Service_Code, d.Main_Service_Name, d.TotalCourseValue, d.VATPercentage, d.TotalLinePrice
    FROM Appointments_Master m INNER JOIN Appointments_Detail d ON d.Appointment_MasterID = m.AppointmentID
        LEFT JOIN Customers c ON c.CUSTOMER_ACNO = m.CustomerAccNo;
CREATE VIEW View_ServicesPayment AS
    SELECT AppointmentID, PaymentType, Payment_Amount, PaymentDetails, Change, Payment_Date, TillNo, PaymentFor FROM Payment_Details;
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

-- The free/less price promotion screen asks, before it saves, whether a product of it is in another such promotion
-- (PromotionProducts) whose dates meet the ones chosen; the head office's form also names the branch ('' for any).
CREATE PROCEDURE Sp_CheckPromotionExists_CheapestProductfree @Code nvarchar(50), @BranchCode nvarchar(20), @PromotionID int,
    @FromDate datetime, @ToDate datetime, @Purchased decimal(18,4), @Free decimal(18,4) AS
select m.Promotion_ID, m.Promotion_Name
from PromotionProducts p inner join Promotions_Master m on m.Promotion_ID = p.PromotionId
where isNull(m.Is_Deleted, 'N') = 'N' and m.Promotion_ID <> @PromotionID and p.Product_Id = @Code
and m.Promotion_From <= @ToDate and m.Promotion_To >= @FromDate
and (@BranchCode = '' or m.Promotion_ID in (select l.PromotionID from PromotionBranchLinking l where l.BranchCode = @BranchCode));
GO

CREATE PROCEDURE Sp_CheckPromotionExists_CheapestProductfree_singlestore @Code nvarchar(50), @PromotionID int,
    @FromDate datetime, @ToDate datetime, @Purchased decimal(18,4), @Free decimal(18,4) AS
select m.Promotion_ID, m.Promotion_Name
from PromotionProducts p inner join Promotions_Master m on m.Promotion_ID = p.PromotionId
where isNull(m.Is_Deleted, 'N') = 'N' and m.Promotion_ID <> @PromotionID and p.Product_Id = @Code
and m.Promotion_From <= @ToDate and m.Promotion_To >= @FromDate;
GO
