-- User profile database Data\admin.mdb (SQLite, read through the JetSqlite provider): the login table.
-- First user: UserID admin, password admin (frmLogin compares UserId and UserPass as plain text; frmSettings loads ID 1).
CREATE TABLE Tbl_User (ID INTEGER PRIMARY KEY AUTOINCREMENT, UserID TEXT(50) COLLATE NOCASE, UserName TEXT(50) COLLATE NOCASE, UserPass TEXT(50) COLLATE NOCASE);
INSERT INTO Tbl_User (ID, UserID, UserName, UserPass) VALUES (1, 'admin', 'Administrator', 'admin');
