-- The till's other screens: the X and Z readings (frmAdmin) take the till's sales since its last Z reading,
-- which the Z reading stamps (the till also adds this column at start, CheckandAddDatabaseColumn).
ALTER TABLE TillSettings ADD COLUMN LastZReading datetime;
