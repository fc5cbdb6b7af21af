-- Booker promotions (018 BookerPromotions): ClsBookers.ReadData imports a promotions workbook into these.

-- Settings by name (first column) and value (second). Sheets: the workbook's sheets to import, separated by '*'.
CREATE TABLE BKConfig (ConfigName nvarchar(50), ConfigValue nvarchar(255));
INSERT INTO BKConfig (ConfigName, ConfigValue) VALUES ('Sheets', 'Club*Premier');

-- One row per promotion of a sheet (Period: the workbook's promotion number; PSht: the sheet).
CREATE TABLE BK_DwdMst (
    Promotion_Id int, NSPID int, CONSUMERPROMOTIONNUMBER int, Promotion_Name nvarchar(255), Description nvarchar(255),
    Promotion_From datetime, Promotion_To datetime, Type_Of_Promotion nvarchar(50), CreatedBy nvarchar(20),
    CreatedDateTime datetime, Period int, PType nvarchar(20), PGroup nvarchar(100), PSht nvarchar(50));

-- The products of each promotion.
CREATE TABLE BK_DwdDtl (
    Promotion_MasterID int, Buying_CentralProductCode nvarchar(50), Buying_Qty decimal(18,2), Getting_Qty decimal(18,2),
    Getting_CentralProductCode nvarchar(50), PkgAmt decimal(18,2), Type nvarchar(5), DisType nvarchar(5), IsBoGoF nvarchar(1),
    CreatedBy nvarchar(20), CreatedDateTime datetime);
