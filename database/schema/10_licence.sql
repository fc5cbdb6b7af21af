-- Licence tables of the key dialogs and expiry check (017, called by 033 POSConfig and 037 the till).
-- syskeys (00_core.sql): C1 key, C2 company, C3 date entered, C4 expiry date (C1, C3, C4 as the dialogs encode
-- them); the columns are added here in case the table lacks them. sysModules1: the same per module (C2 = module).
-- General_ReasonList TableLinkedTo='LCTY', Reason='NL' marks a system not yet validated.
-- No licence rows: a new database is unlicensed.
ALTER TABLE syskeys ADD COLUMN C1 nvarchar(255);
ALTER TABLE syskeys ADD COLUMN C2 nvarchar(255);
ALTER TABLE syskeys ADD COLUMN C3 nvarchar(255);
ALTER TABLE syskeys ADD COLUMN C4 nvarchar(255);
CREATE TABLE sysModules1 (C1 nvarchar(255), C2 nvarchar(100), C3 nvarchar(255), C4 nvarchar(255));
