-- Tables of InfoSafePlus.mdb (a SQLite file). SELECT * readers take the columns by position,
-- so the order below matters. REC_ID is 0 for rows made on the PC and need not be unique;
-- REC_STATUS is the sync state (0 plain, 2 deleted, 4 changed, 8 new).
CREATE TABLE InfoSafeMain (
    REC_ID INTEGER,
    REC_STATUS SMALLINT,
    [Key] TEXT,
    Value0 TEXT,
    Category TEXT,
    Label0 TEXT,
    Label1 TEXT,
    Value1 TEXT,
    Label2 TEXT,
    Value2 TEXT,
    Label3 TEXT,
    Value3 TEXT,
    Label4 TEXT,
    Value4 TEXT,
    Label5 TEXT,
    Value5 TEXT,
    Label6 TEXT,
    Value6 TEXT,
    Label7 TEXT,
    Value7 TEXT,
    Label8 TEXT,
    Value8 TEXT,
    Label9 TEXT,
    Value9 TEXT,
    Label10 TEXT,
    Value10 TEXT,
    Label11 TEXT,
    Value11 TEXT
);

CREATE TABLE InfoSafeCat (
    REC_ID INTEGER,
    REC_STATUS SMALLINT,
    [Key] TEXT,
    Master TEXT,
    Field0 TEXT,
    Field1 TEXT,
    Field2 TEXT,
    Field3 TEXT,
    Field4 TEXT,
    Field5 TEXT,
    Field6 TEXT,
    Field7 TEXT,
    Field8 TEXT,
    Field9 TEXT,
    Field10 TEXT,
    Field11 TEXT
);

CREATE TABLE InfoSafeField (
    REC_ID INTEGER,
    REC_STATUS SMALLINT,
    [Key] TEXT,
    Master TEXT
);

CREATE TABLE InfoSafeCatX (
    REC_ID INTEGER,
    REC_STATUS SMALLINT,
    [Key] TEXT
);

CREATE TABLE InfoSafePrefs (
    REC_ID INTEGER,
    REC_STATUS SMALLINT,
    [Key] TEXT,
    PrefStr TEXT
);

CREATE TABLE InfoSafeReg (
    REC_ID INTEGER,
    REC_STATUS SMALLINT,
    [Key] TEXT,
    UserName TEXT
);

-- The password generator's settings (frmPasswordGen), as save_pref writes them.
INSERT INTO InfoSafePrefs (REC_ID,REC_STATUS,[Key],PrefStr) VALUES
    (0,8,'pwgen_length','8'),
    (0,8,'pwgen_lower','1'),
    (0,8,'pwgen_upper','1'),
    (0,8,'pwgen_num','1'),
    (0,8,'pwgen_punct','0');
