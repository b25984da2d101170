-- The GameHouse database's schema and first rows; the OleDb stand-in makes GameHouse.mdb from it.
CREATE TABLE GeneralSettings (ID INTEGER PRIMARY KEY, ServerIP TEXT NOT NULL DEFAULT '', ServerPort INTEGER NOT NULL DEFAULT 2302, MonetaryUnitSign TEXT NOT NULL DEFAULT '', CalendarType INTEGER NOT NULL DEFAULT 0);
CREATE TABLE ClientSkin (ID INTEGER PRIMARY KEY, CustomText TEXT NOT NULL DEFAULT '');
CREATE TABLE ServerUsers (ID INTEGER PRIMARY KEY, UserName TEXT NOT NULL DEFAULT '', AccountPassword TEXT NOT NULL DEFAULT '', BuiltIn BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Games (ID INTEGER PRIMARY KEY, GameTitle TEXT, ExecutableAddress TEXT, WorkingDirectory TEXT, Arguments TEXT, ImageAddress TEXT);
CREATE TABLE TimeLimits (ID INTEGER PRIMARY KEY, FromTime DATETIME, ToTime DATETIME, Fee DOUBLE);
CREATE TABLE Admins (ID INTEGER PRIMARY KEY, UserName TEXT NOT NULL);
INSERT INTO GeneralSettings (ServerPort) VALUES (2302);
INSERT INTO ServerUsers (UserName, AccountPassword, BuiltIn) VALUES ('', '', 1);
