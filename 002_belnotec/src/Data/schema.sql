-- The program's database (Data/BUDGETSWIFT_DATA.vdb4), built empty from this file by the build.
CREATE TABLE BUDGETSWIFT_USERS (USERID INTEGER PRIMARY KEY AUTOINCREMENT, USERNAME NVARCHAR(50) NOT NULL UNIQUE, PASSWORD BLOB);
-- The preferences dialog checks and changes the password through this view of the same rows.
CREATE VIEW password AS SELECT USERID AS id_autokey, PASSWORD AS password FROM BUDGETSWIFT_USERS;
CREATE TRIGGER password_update INSTEAD OF UPDATE ON password BEGIN UPDATE BUDGETSWIFT_USERS SET PASSWORD = NEW.password WHERE USERID = OLD.id_autokey; END;
-- Each user's settings; id_autokey is the user's USERID.
CREATE TABLE aaeuser (ID INTEGER PRIMARY KEY AUTOINCREMENT, id_autokey INTEGER NOT NULL, UserName NVARCHAR(200), payperiod INTEGER NOT NULL, paymilestone DATETIME, minimumamount MONEY NOT NULL, Notes TEXT);
CREATE TABLE CATEGORY (ID INTEGER PRIMARY KEY AUTOINCREMENT, UserID INTEGER, DESCR VARCHAR(200));
-- Period type codes are those of Interval.Convert: 4 days, 2 months, any other years.
CREATE TABLE PERIOD_TYPE (ID INTEGER PRIMARY KEY, DESCR VARCHAR(50), SEQ_NUMBER INTEGER);
INSERT INTO PERIOD_TYPE (ID, DESCR, SEQ_NUMBER) VALUES (4, 'Days', 1), (2, 'Months', 2), (1, 'Years', 3);
-- PeriodID is the owner's USERID.
CREATE TABLE BUDGET_ITEM (ID INTEGER PRIMARY KEY AUTOINCREMENT, PeriodID INTEGER, ShortDescription VARCHAR(50) NOT NULL, LongDescription TEXT NOT NULL DEFAULT '', InstalmentAmount DECIMAL NOT NULL, InstalmentPeriodType INTEGER, InstalmentFrequency INTEGER NOT NULL, Type INTEGER, Active BIT NOT NULL DEFAULT 1, LastInstalmentDate DATETIME, AmountRequired DECIMAL, Recurs BIT, Deleted BIT DEFAULT 0, Category INTEGER, PaydayContributionAmount DECIMAL);
