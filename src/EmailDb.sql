-- The program's data file. EmailDb.mdb is made from this file: sqlite3 EmailDb.mdb < EmailDb.sql
CREATE TABLE tblAtar (AtarId INTEGER PRIMARY KEY AUTOINCREMENT, AtarName TEXT, UrlAddress TEXT, SugAtar TEXT, Email TEXT, UserName TEXT, Sisma TEXT, Remark TEXT);
CREATE TABLE tblMessage (MessageId INTEGER PRIMARY KEY AUTOINCREMENT, Subject TEXT, MessageBody TEXT);
CREATE TABLE tblUser (UserId INTEGER PRIMARY KEY AUTOINCREMENT, UserName TEXT, FirstName TEXT, LastName TEXT, Email TEXT, PasValid TEXT);
INSERT INTO tblMessage (Subject, MessageBody) VALUES ('הצעה לשיתוף פעולה', 'שלום רב,
אשמח להוסיף את האתר שלי לאתר שלכם.
תודה');
