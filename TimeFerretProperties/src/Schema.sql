-- The program's database; MainForm.OpenDatabase runs this when the database file is new.
CREATE TABLE tblActivity (ID INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT NOT NULL);
CREATE TABLE tblTask (ID INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT NOT NULL);
CREATE TABLE tblProgramUsed (ID INTEGER PRIMARY KEY AUTOINCREMENT, ParentID INTEGER NOT NULL DEFAULT -1,
    Name TEXT NOT NULL, Location TEXT, AppTitle TEXT);
-- Tracked time: a program with the activity and task current then (-1 for none), its seconds,
-- and when it was last used as 'yyyy-MM-dd HH:mm:ss'.
CREATE TABLE tblUsage (ID INTEGER PRIMARY KEY AUTOINCREMENT, ProgramID INTEGER NOT NULL,
    ActivityID INTEGER NOT NULL DEFAULT -1, TaskID INTEGER NOT NULL DEFAULT -1,
    TimeInSeconds INTEGER NOT NULL DEFAULT 0, TimeLastUsed TEXT NOT NULL);
CREATE INDEX ixUsageTimeLastUsed ON tblUsage (TimeLastUsed);
-- The one activity that leads to tasks (EncodedStringTable.NewActivity).
INSERT INTO tblActivity (Name) VALUES ('Task');
