-- The account pay-off (036 frmCustomerSalesPayments) writes the branch on each Sales_Payment_Details row.
ALTER TABLE Sales_Payment_Details ADD COLUMN Br_Code nvarchar(20);
