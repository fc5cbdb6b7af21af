-- Card payments by file exchange (012 DrateLio) and the nightly backup (023 PellaTor).

-- 012's card transactions: a row per request written to the card terminal (Status 'Pending' until the terminal's
-- reply sets the result text, TillStatus Authorised/Declined/Void); IsDeleted 'Y' once cancelled.
CREATE TABLE CCTransactionDetails (
    TransactionId nvarchar(50), TargetRef nvarchar(20), TransactionAmount money, TransactionType nvarchar(20),
    TransactionDateTime datetime DEFAULT getdate(), TableNumber nvarchar(20), Status nvarchar(100) DEFAULT 'Pending',
    TillStatus nvarchar(20), IsDeleted nvarchar(1) DEFAULT 'N', CCAuthCode nvarchar(20), PGTRNumber nvarchar(50),
    CardVerificationMethod nvarchar(50), VerifyAmount int, TransactionEndDAteTime datetime, AID nvarchar(50));

-- 012's request numbers (TargetRef: btn_Start_Click reads MaxIDTable, ProcessCard PrimaryKeyMax_IDS).
CREATE TABLE MaxIDTable (Name nvarchar(50), MaxId int);
INSERT INTO MaxIDTable (Name, MaxId) VALUES ('TargetRef', 0);
INSERT INTO PrimaryKeyMax_IDS (UniqueTableName, UniqueColumnMaxValue) VALUES ('TargetRef', 0);

-- Failures WriteErrorLog records.
CREATE TABLE Branch_FailureLogTable (FailureID int IDENTITY(1,1), ProcedureLinked nvarchar(255), FailureReason ntext, FailureDateTime datetime DEFAULT getdate());

-- 023 PellaTor runs this on master: a backup copy of the suite's database (NorteZa). On the SQL Server stand-in the
-- file lands in its data folder as EPOSBackup/NorteZa.bak.
CREATE PROCEDURE sp_EPOSBackup AS
BACKUP DATABASE NorteZa TO DISK = 'C:\EPOSBackup\NorteZa.bak' WITH INIT;
GO
