-- The Caldario database, built into AppData/caldario.mdb by the build (sqlite3). Yes/No columns
-- are BOOLEAN and Date/Time columns DATETIME; text compares without regard to case, as in Access.
CREATE TABLE tblHunterInfo (
    ID INTEGER PRIMARY KEY,
    HunterName TEXT COLLATE NOCASE,
    HarvestDate DATETIME,
    HarvestLocation TEXT COLLATE NOCASE,
    MyWeapon TEXT COLLATE NOCASE,
    MyStory TEXT,
    CertPic TEXT COLLATE NOCASE,
    Species TEXT COLLATE NOCASE,
    ScoreDate DATETIME,
    Category TEXT COLLATE NOCASE,
    Classification TEXT COLLATE NOCASE,
    BTR DOUBLE,
    BTRS DOUBLE,
    BTRClass TEXT,
    SCI_Typical DOUBLE,
    SCI_Nontypical DOUBLE,
    BC_GrossTypical DOUBLE,
    BC_GrossNonTypical DOUBLE,
    BC_NetTypical DOUBLE,
    BC_NetNonTypical DOUBLE,
    Percentage1 TEXT,
    Percentage2 TEXT
);

CREATE TABLE tblRackData (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    HunterInfoID INTEGER,
    RackItem INTEGER,
    RackSide INTEGER,
    RackValue DOUBLE,
    RackIndex INTEGER
);

CREATE TABLE tblPhotos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    HunterInfoID INTEGER,
    Photo TEXT COLLATE NOCASE
);

CREATE TABLE tblLastPhoto (
    LastPhotoID INTEGER
);
INSERT INTO tblLastPhoto (LastPhotoID) VALUES (1);

CREATE TABLE tblSpecies (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Species TEXT COLLATE NOCASE,
    BTR BOOLEAN,
    SCI BOOLEAN,
    BandC BOOLEAN
);
INSERT INTO tblSpecies (Species, BTR, SCI, BandC) VALUES
    ('Whitetail Deer', 1, 1, 1),
    ('Coues Deer', 1, 1, 1),
    ('Mule Deer', 0, 1, 1),
    ('Elk', 0, 1, 1),
    ('Moose', 0, 1, 1),
    ('North American Mountain Goat', 0, 1, 1);

CREATE TABLE tblCategory (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Category TEXT COLLATE NOCASE
);
INSERT INTO tblCategory (Category) VALUES ('Adult'), ('Youth'), ('Senior');

CREATE TABLE tblClassification (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Classification TEXT COLLATE NOCASE
);
INSERT INTO tblClassification (Classification) VALUES ('Hunter Harvest'), ('Pick Up'), ('Shed');

CREATE TABLE tblCertScores (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Species TEXT COLLATE NOCASE,
    BTR BOOLEAN,
    SCITypical BOOLEAN,
    SCINonTypical BOOLEAN,
    BCGrTypical BOOLEAN,
    BCGrNonTypical BOOLEAN,
    BCNetTypical BOOLEAN,
    BCNetNonTypical BOOLEAN
);
