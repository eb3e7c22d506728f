-- The database of APhones2, for the SQLite engine behind the OLE DB stand-in (stubs/OleDb).
-- start.sh makes App_Data/Phones.db from this file when it is missing.
PRAGMA journal_mode = WAL;

CREATE TABLE Phones (ID INTEGER PRIMARY KEY AUTOINCREMENT, BrandName TEXT, PhoneName TEXT, Picture TEXT,
    PhoneVersion TEXT, DateRelease TEXT, Review TEXT);
CREATE TABLE Comments (ID INTEGER PRIMARY KEY AUTOINCREMENT, UserName TEXT, Title TEXT, Body TEXT,
    Phone_fkid INTEGER REFERENCES Phones(ID));
CREATE TABLE DiscussionForum (ID INTEGER PRIMARY KEY AUTOINCREMENT, Author TEXT, DiscussionTitle TEXT,
    DiscussionBody TEXT, TimePost DATETIME);
CREATE TABLE UserLikes (ID INTEGER PRIMARY KEY AUTOINCREMENT, PhoneID INTEGER REFERENCES Phones(ID), Reader TEXT);
CREATE TABLE Ratings (ID INTEGER PRIMARY KEY AUTOINCREMENT, PhonesID INTEGER REFERENCES Phones(ID), UserName TEXT,
    Rating INTEGER);
CREATE TABLE TAGS (ID INTEGER PRIMARY KEY AUTOINCREMENT, TagName TEXT);
CREATE TABLE PROFILE (UserName TEXT PRIMARY KEY, SurName TEXT, OtherName TEXT, Gender TEXT, Status TEXT,
    Birthday TEXT, PreviousPhone TEXT, Country TEXT, Location TEXT, Email TEXT, Picture TEXT);

CREATE TABLE PhoneVersions (PhoneVersion TEXT PRIMARY KEY);
INSERT INTO PhoneVersions VALUES ('Android'), ('iOS'), ('Windows Phone'), ('BlackBerry OS');
CREATE TABLE Genders (Gender TEXT PRIMARY KEY);
INSERT INTO Genders VALUES ('Female'), ('Male');
CREATE TABLE Statuses (Status TEXT PRIMARY KEY);
INSERT INTO Statuses VALUES ('Single'), ('Married'), ('Student'), ('Working');

-- A row for each user of the sign-in stand-in (Web.config): Register1 updates it.
INSERT INTO PROFILE (UserName) VALUES ('alice'), ('bob');
