-- ServiceAdmin reminder database (Reminder.mdb), as SQLite: sqlite3 Reminder.mdb < Reminder.sql
-- Declared types as in SA.sql.

CREATE TABLE [Reminder] (
    [RemID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Subject] TEXT(100) COLLATE NOCASE,
    [Comment] TEXT COLLATE NOCASE,
    [RDate] DATE,
    [RTime] TEXT(5) COLLATE NOCASE,
    [User] TEXT(30) COLLATE NOCASE,
    [For] TEXT(30) COLLATE NOCASE,
    [Done] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [Notes] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Title] TEXT(100) COLLATE NOCASE,
    [Created] DATE,
    [Priority] TEXT(10) COLLATE NOCASE,
    [State] TEXT(10) COLLATE NOCASE,
    [User] TEXT(30) COLLATE NOCASE,
    [Content] TEXT COLLATE NOCASE,
    [XPos] INT,
    [YPos] INT,
    [XDim] INT,
    [YDim] INT
);
