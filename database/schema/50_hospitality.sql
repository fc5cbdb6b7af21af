-- Hospitality till (025 HospitalityReports, 029 TableManagement): tables, tabs, standard messages, corporate customers'
-- payments and the views the reports read. Customers exists already (21_sales/33_customers): the hospitality columns
-- are added to it here.

-- Settings by type and sub type (CompanyDetail / NoOfTabs: how many tabs the tab screen offers).
CREATE TABLE CodeList (CodeID int IDENTITY(1,1), CodeType nvarchar(50), CodeSubType nvarchar(50), CodeValue nvarchar(255));
INSERT INTO CodeList (CodeType, CodeSubType, CodeValue) VALUES ('CompanyDetail', 'NoOfTabs', '20');
INSERT INTO CodeList (CodeType, CodeSubType, CodeValue) VALUES ('CompanyDetail', 'CompanyName', 'Hospitality');
INSERT INTO CodeList (CodeType, CodeSubType, CodeValue) VALUES ('CompanyDetail', 'Address', '1 High Street');
INSERT INTO CodeList (CodeType, CodeSubType, CodeValue) VALUES ('CompanyDetail', 'PostCode', 'AB1 2CD');

CREATE TABLE TableDetails (TableID int IDENTITY(1,1), TableLocation nvarchar(50), TableNumber int, MaxSeats int);
INSERT INTO TableDetails (TableLocation, TableNumber, MaxSeats) VALUES ('Window', 1, 2);
INSERT INTO TableDetails (TableLocation, TableNumber, MaxSeats) VALUES ('Window', 2, 4);
INSERT INTO TableDetails (TableLocation, TableNumber, MaxSeats) VALUES ('Main', 3, 4);
INSERT INTO TableDetails (TableLocation, TableNumber, MaxSeats) VALUES ('Main', 4, 6);

-- Standard messages sent to a kitchen or bar printer.
CREATE TABLE ApplicationMessages (ApplicationID int IDENTITY(1,1), Message nvarchar(255), Printer nvarchar(255));
INSERT INTO ApplicationMessages (Message, Printer) VALUES ('No salt', 'POSPrinter');
INSERT INTO ApplicationMessages (Message, Printer) VALUES ('Extra sauce', 'POSPrinter');

CREATE TABLE ComplimentaryReasons (ComplimentID int IDENTITY(1,1), Reason nvarchar(255));
INSERT INTO ComplimentaryReasons (Reason) VALUES ('Birthday');

-- Orders (TabOrder 1: a tab, OrderNumber its number; else TableNumbers holds the tables).
CREATE TABLE TempOrders (
    OrderID int, OrderNumber int, TabOrder bit DEFAULT 0, TableNumbers nvarchar(100), OrderStatus nvarchar(50),
    OrderDate datetime, CustId int, CustName nvarchar(100), OrderRef nvarchar(50), TotalOrderValue money DEFAULT 0,
    Gratutity money DEFAULT 0, cordiscount money DEFAULT 0, AmountPaid money DEFAULT 0,
    AmountPaidExclidingCredit money DEFAULT 0, TillNumber int, EmpID int);
CREATE TABLE TempOrderDetails (
    OrderDetailId int IDENTITY(1,1), SetOrderDetailId int DEFAULT 0, OrderID int, ProductName nvarchar(100),
    Quantity decimal(18,2), Price money, Printer nvarchar(255), OrderPlaced bit DEFAULT 0, Deleted bit DEFAULT 0,
    TransferOrderId int DEFAULT 0);

ALTER TABLE Customers ADD COLUMN CustId int;
ALTER TABLE Customers ADD COLUMN Title nvarchar(10);
ALTER TABLE Customers ADD COLUMN FirstName nvarchar(50);
ALTER TABLE Customers ADD COLUMN LastName nvarchar(50);
ALTER TABLE Customers ADD COLUMN Address nvarchar(255);
ALTER TABLE Customers ADD COLUMN City nvarchar(50);
ALTER TABLE Customers ADD COLUMN ZipCode nvarchar(20);
ALTER TABLE Customers ADD COLUMN CreditLimit money;
ALTER TABLE Customers ADD COLUMN OutStandingBalance money;

CREATE TABLE Customer_MultipleAddresses (CustAddrID int, CustomerID int, CustomerAddress nvarchar(255), City nvarchar(50),
    PostCode nvarchar(20), Telephone nvarchar(30), Extension nvarchar(10));

-- A corporate customer's payment (RefID from PrimaryKeyMax_IDS), its till payment row and its split over orders.
CREATE TABLE CustPayment (CustPaymentID int IDENTITY(1,1), CustomerId int, OrderID int, Amount money,
    TransactionType nvarchar(50), RefID int, PaymentDetails nvarchar(255), TransactionDate datetime DEFAULT getdate());
CREATE TABLE PaymentDetails (PaymentID int IDENTITY(1,1), OrderId int, CardPayment money, Cash money, Cheque money,
    CorporateCustomerId int, CorporateCustomer bit, TillNumber int, EmpId int, PaymentFor nvarchar(50),
    PaymentDate datetime DEFAULT getdate());
CREATE TABLE CustomerOrderWisePayments (ID int IDENTITY(1,1), CustomerPaymentID int, OrderID int, PaymentAmt money);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('CustPayment', 1);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('Customer_MultipleAddresses', 1);

CREATE VIEW View_OrdersList_Summary AS
    SELECT o.OrderID, o.OrderNumber, o.TabOrder, o.TableNumbers, o.OrderStatus, o.OrderDate, o.TotalOrderValue, o.AmountPaid,
        c.Title, c.FirstName, c.LastName
    FROM TempOrders o LEFT JOIN Customers c ON c.CustId = o.CustId;

CREATE VIEW View_KitchenMessages AS
    SELECT OrderID, OrderNumber, TabOrder, TableNumbers, OrderDate FROM TempOrders;

CREATE VIEW QryCompanyDetails AS
    SELECT max(CASE WHEN CodeSubType = 'CompanyName' THEN CodeValue END) AS CompanyName,
        max(CASE WHEN CodeSubType = 'Address' THEN CodeValue END) AS Address,
        max(CASE WHEN CodeSubType = 'PostCode' THEN CodeValue END) AS PostCode
    FROM CodeList WHERE CodeType = 'CompanyDetail';

-- An order's lines with their order and kitchen printer (the order slips, receipts and messages read these).
CREATE VIEW QryGarmetraAllItem AS
    SELECT d.OrderDetailId, d.SetOrderDetailId, d.OrderID, d.ProductName, d.Quantity, d.Price, d.Quantity * d.Price AS LineTotal,
        d.Printer, d.OrderPlaced, d.Deleted, d.TransferOrderId, o.OrderNumber, o.TabOrder, o.TableNumbers, o.OrderDate
    FROM TempOrderDetails d JOIN TempOrders o ON o.OrderID = d.OrderID;
CREATE VIEW QryOrderPrinters AS SELECT * FROM QryGarmetraAllItem;
CREATE VIEW QryTransferOrder AS SELECT * FROM QryGarmetraAllItem;

CREATE VIEW QryReceipt_V2 AS
    SELECT o.OrderID, o.OrderNumber, o.TabOrder, o.TableNumbers, o.OrderDate, o.CustName, o.OrderStatus, o.TotalOrderValue,
        o.Gratutity, o.cordiscount, o.AmountPaid, d.ProductName, d.Quantity, d.Price, d.Quantity * d.Price AS LineTotal
    FROM TempOrders o LEFT JOIN TempOrderDetails d ON d.OrderID = o.OrderID AND d.Deleted = 0;
CREATE VIEW QryReceipt AS SELECT * FROM QryReceipt_V2;

-- A corporate customer's statement: payments taken (credit) and orders on account (debit).
CREATE VIEW QryCustomerStatement AS
    SELECT CustomerId AS CustomerID, TransactionDate, TransactionDate AS TransactionDateTime, TransactionType, 0 AS Debit,
        Amount AS Credit, PaymentDetails FROM CustPayment
    UNION ALL
    SELECT CustId, OrderDate, OrderDate, 'Order', TotalOrderValue + Gratutity - cordiscount, 0, OrderRef FROM TempOrders
    WHERE CustId IS NOT NULL;

-- Staff, their clock-ins, table reservations and the menu, for the staff, reservation and product reports.
CREATE TABLE Employees (EmpID int IDENTITY(1,1), FirstName nvarchar(50), LastName nvarchar(50), JobTitle nvarchar(50),
    Status nvarchar(20) DEFAULT 'Active');
CREATE TABLE EmployeeClockIns (ClockInID int IDENTITY(1,1), EmpID int, ClockInDate datetime, CheckedInTime datetime,
    CheckedOutTime datetime);
CREATE TABLE TableReservations (ReservationId int IDENTITY(1,1), CustName nvarchar(100), Telephone nvarchar(30),
    TableNumbers nvarchar(100), NoOfPeople int, ReservationDate datetime, ReservationTime nvarchar(10),
    ReservationStatus nvarchar(20), Deposit money DEFAULT 0);
CREATE TABLE Products (ProductID int IDENTITY(1,1), ProductName nvarchar(100), CategoryID int, ParentName nvarchar(50),
    Price money, VatRate decimal(18,2), Printer nvarchar(255));

CREATE VIEW QryEmployeesList AS SELECT EmpID, FirstName, LastName, JobTitle, Status FROM Employees;
CREATE VIEW QryEmployeeWorkingHrs AS
    SELECT k.EmpID, e.FirstName, e.LastName, k.ClockInDate, k.CheckedInTime, k.CheckedOutTime,
        datediff(mi, k.CheckedInTime, k.CheckedOutTime) AS MinutesWorked
    FROM EmployeeClockIns k JOIN Employees e ON e.EmpID = k.EmpID;
CREATE VIEW QryTablesReservation AS SELECT * FROM TableReservations;
CREATE VIEW QryReservationDeposit AS SELECT r.*, c.CompanyName, c.Address, c.PostCode FROM TableReservations r, QryCompanyDetails c;
CREATE VIEW QryProductList AS SELECT ProductID, ProductName, CategoryID, ParentName, Price, VatRate, Printer FROM Products;

-- Orders with what was paid, by day (OrderDate1 dd/mm/yyyy, endid the day) and till; VAT by order.
CREATE VIEW QryTransactionSummary AS
    SELECT o.OrderID, convert(varchar(10), o.OrderDate, 103) AS OrderDate1, o.OrderDate AS endid, o.TillNumber,
        o.EmpID AS EmpPaymentID, o.CustId AS CorporateCustomerID, o.TotalOrderValue, o.Gratutity, o.cordiscount,
        isNull(p.Cash, 0) AS Cash, isNull(p.CardPayment, 0) AS CardPayment, isNull(p.Cheque, 0) AS Cheque
    FROM TempOrders o LEFT JOIN PaymentDetails p ON p.OrderId = o.OrderID;
CREATE VIEW QryVatReport AS
    SELECT o.OrderID AS Orderid, o.OrderDate, o.OrderDate AS OrderDateValue, o.TotalOrderValue FROM TempOrders o;
