-- Till (037 PelleTro): the tables its start, clock in/out and stop notices use beyond 00_core.sql (which holds the
-- branch, till Till01, user 1001 with its access rights, logins and settings). No licence rows: syskeys stays empty.

-- Staff sign in / sign out (frmClockIn writes a row at sign in and closes it at sign out; frmAdjustSignOut closes
-- a forgotten one at a chosen time). A new row is not yet clocked out: frmClockIn compares ClockedOut with True.
CREATE TABLE User_ClockIn_ClockOut (ClockID int IDENTITY(1,1), UserCode nvarchar(20), ClockedIn bit, ClockedInDateTime datetime,
    ClockedOut bit DEFAULT 0, ClockedOutDateTime datetime, Pay money, SalaryType nvarchar(20), Br_Code nvarchar(20));

-- Notices and stops from the vendor's activation/stop service (LicenseDetails writes, CheckStopData and
-- frmWarningScreen read). The till widens AdvNotes to 1000 at start.
CREATE TABLE ObsatiaAds (advid int, AdvNotes nvarchar(1000), AdvLink nvarchar(100), AdvImageURL nvarchar(255), I int,
    AdvConfirmedAt datetime, Bal decimal(18,2));

-- Upload failures; the till deletes rows older than 15 days at start.
CREATE TABLE ServiceFailure (UploadedDatetime datetime);

-- Clock in reads the user's pay and salary type (frmClockIn): give the seeded user of 00_core.sql values, as the
-- back office's employee screen does (salary type defaults to Permanent there).
UPDATE User_Logins SET Amount = 0, SalaryType = 'Permanent' WHERE Usr_Code = '1001' AND Amount IS NULL;
-- The start reads the stop flag as a Boolean (CheckStopData): a branch without a stop has HasBio 0.
UPDATE Branch_Information SET HasBio = 0 WHERE HasBio IS NULL;

-- A colour scheme in the system colours. The till paints every form from it at load (SetFormColors) and reports
-- "SET FORM COLORS" when a colour is missing, so each ControlLink it reads needs its row.
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('Background', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('Button', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('TextBox', 'Window', 'WindowText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('TextBoxrequired', 'Window', 'WindowText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('Title(header)', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('Title_Header', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('Footer', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('tabs', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('label', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle) VALUES ('Panel', 'Control', 'ControlText', '', 0, 0);
INSERT INTO Color_Scheme (ControlLink, BackColor, Forecolor, FontName, IncreaseFontbypoints, ControlAngle, Default_EmptyArea_BackColor,
    Default_GridEven_Backcolor, Default_GridEven_Forecolor, Default_Gridodd_Backcolor, Default_Gridodd_Forecolor,
    Default_Gridhighlight_Backcolor, Default_Gridhighlight_Forecolor)
VALUES ('Grid', 'Window', 'WindowText', '', 0, 0, 'Window', 'Window', 'WindowText', 'Window', 'WindowText', 'Highlight', 'HighlightText');
