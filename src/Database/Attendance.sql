-- Attendance database read by the "import from .mdb" job (ClassCon.EstablishConnection_Mdb,
-- MainMenu.MdbImportWorker.vb): an SQLite file opened through stubs/Jet, named by the str_mdb_att setting.
-- CHECKTIME holds 'yyyy-MM-dd HH:mm:ss'; the trigger brings other date text to that form (JETDATE).
CREATE TABLE USERINFO (
  USERID INTEGER PRIMARY KEY,
  Badgenumber TEXT(24) COLLATE NOCASE CHECK (length(Badgenumber) <= 24)
);

CREATE TABLE CHECKINOUT (
  USERID INTEGER,
  CHECKTIME DATETIME NOT NULL
);

CREATE TRIGGER CHECKINOUT_TimeIns AFTER INSERT ON CHECKINOUT BEGIN
  UPDATE CHECKINOUT SET CHECKTIME = JETDATE(CHECKTIME) WHERE rowid = NEW.rowid;
END;
