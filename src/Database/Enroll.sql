-- Enroll database (SQLite; the file is named Enroll.mdb and opened through stubs/Jet).
-- Columns in the typed dataset's order (select * is read by position). Text columns compare without
-- regard to case and, as Jet's Text(n) fields, refuse text longer than n. Date/Time columns are
-- DATETIME and hold 'yyyy-MM-dd HH:mm:ss' (a time alone on 1899-12-30): the triggers at the end pass
-- every written value through JETDATE, a function that stubs/Jet registers, which turns culture text
-- such as dd/MM/yyyy or HH:mm into that form (so the file is written by the program, not the sqlite3 shell).
PRAGMA page_size = 4096;

CREATE TABLE TblSociete (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  Lib_Soc TEXT(255) COLLATE NOCASE CHECK (length(Lib_Soc) <= 255),
  Adr_Soc TEXT(100) COLLATE NOCASE CHECK (length(Adr_Soc) <= 100),
  Tin TEXT(50) COLLATE NOCASE CHECK (length(Tin) <= 50),
  Tel_Soc TEXT(50) COLLATE NOCASE CHECK (length(Tel_Soc) <= 50),
  Fax_Soc TEXT(50) COLLATE NOCASE CHECK (length(Fax_Soc) <= 50),
  Mail_Soc TEXT(50) COLLATE NOCASE CHECK (length(Mail_Soc) <= 50),
  Resp_Soc TEXT(50) COLLATE NOCASE CHECK (length(Resp_Soc) <= 50),
  Deb_Pnt TEXT(2) COLLATE NOCASE CHECK (length(Deb_Pnt) <= 2),
  Fin_Pnt TEXT(2) COLLATE NOCASE CHECK (length(Fin_Pnt) <= 2),
  PRIMARY KEY (cod_soc)
);

CREATE TABLE TblDepartements (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  cod_dep TEXT(10) COLLATE NOCASE NOT NULL CHECK (length(cod_dep) <= 10),
  lib_dep TEXT(50) COLLATE NOCASE CHECK (length(lib_dep) <= 50),
  PRIMARY KEY (cod_soc, cod_dep)
);

CREATE TABLE TblServices (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  cod_srv TEXT(10) COLLATE NOCASE NOT NULL CHECK (length(cod_srv) <= 10),
  lib_srv TEXT(50) COLLATE NOCASE CHECK (length(lib_srv) <= 50),
  cod_dep TEXT(10) COLLATE NOCASE CHECK (length(cod_dep) <= 10),
  PRIMARY KEY (cod_soc, cod_srv)
);

CREATE TABLE TblPersonnel (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  mat_pers TEXT(10) COLLATE NOCASE NOT NULL CHECK (length(mat_pers) <= 10),
  enroll_id TEXT(30) COLLATE NOCASE CHECK (length(enroll_id) <= 30),
  nom_pers TEXT(100) COLLATE NOCASE CHECK (length(nom_pers) <= 100),
  sexe TEXT(20) COLLATE NOCASE CHECK (length(sexe) <= 20),
  cod_dep TEXT(10) COLLATE NOCASE CHECK (length(cod_dep) <= 10),
  cod_srv TEXT(10) COLLATE NOCASE CHECK (length(cod_srv) <= 10),
  cin TEXT(8) COLLATE NOCASE CHECK (length(cin) <= 8),
  num_carte TEXT(30) COLLATE NOCASE CHECK (length(num_carte) <= 30),
  COD_SHIFT TEXT(5) COLLATE NOCASE CHECK (length(COD_SHIFT) <= 5),
  cod_prv TEXT(5) COLLATE NOCASE CHECK (length(cod_prv) <= 5),
  pass_prv TEXT(5) COLLATE NOCASE CHECK (length(pass_prv) <= 5),
  activ_prv TEXT(5) COLLATE NOCASE CHECK (length(activ_prv) <= 5),
  DAYOFF TEXT(20) COLLATE NOCASE CHECK (length(DAYOFF) <= 20),
  swarning TEXT(5) COLLATE NOCASE CHECK (length(swarning) <= 5),
  IMG BLOB,
  PRIMARY KEY (cod_soc, mat_pers)
);

CREATE TABLE TblShift (
  COD_SHIFT TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(COD_SHIFT) <= 5),
  LIB_SHIFT TEXT(50) COLLATE NOCASE CHECK (length(LIB_SHIFT) <= 50),
  ENT01 TEXT(5) COLLATE NOCASE CHECK (length(ENT01) <= 5),
  SRT01 TEXT(5) COLLATE NOCASE CHECK (length(SRT01) <= 5),
  ENT02 TEXT(5) COLLATE NOCASE CHECK (length(ENT02) <= 5),
  SRT02 TEXT(5) COLLATE NOCASE CHECK (length(SRT02) <= 5),
  TOL_RETARD TEXT(5) COLLATE NOCASE CHECK (length(TOL_RETARD) <= 5),
  TOL_PAUSE TEXT(5) COLLATE NOCASE CHECK (length(TOL_PAUSE) <= 5),
  TOL_SORTIE TEXT(5) COLLATE NOCASE CHECK (length(TOL_SORTIE) <= 5),
  DEB_ENT TEXT(5) COLLATE NOCASE CHECK (length(DEB_ENT) <= 5),
  FIN_ENT TEXT(5) COLLATE NOCASE CHECK (length(FIN_ENT) <= 5),
  DEB_SRT TEXT(5) COLLATE NOCASE CHECK (length(DEB_SRT) <= 5),
  FIN_SRT TEXT(5) COLLATE NOCASE CHECK (length(FIN_SRT) <= 5),
  DEB_ENT2 TEXT(5) COLLATE NOCASE CHECK (length(DEB_ENT2) <= 5),
  FIN_ENT2 TEXT(5) COLLATE NOCASE CHECK (length(FIN_ENT2) <= 5),
  DEB_SRT2 TEXT(5) COLLATE NOCASE CHECK (length(DEB_SRT2) <= 5),
  FIN_SRT2 TEXT(5) COLLATE NOCASE CHECK (length(FIN_SRT2) <= 5),
  DBL_SEANCE TEXT(5) COLLATE NOCASE CHECK (length(DBL_SEANCE) <= 5),
  NIGHT_SHIFT TEXT(5) COLLATE NOCASE CHECK (length(NIGHT_SHIFT) <= 5),
  PRIMARY KEY (COD_SHIFT)
);

CREATE TABLE TblMotifs (
  COD_MOTIF TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(COD_MOTIF) <= 5),
  LIB_MOTIF TEXT(50) COLLATE NOCASE CHECK (length(LIB_MOTIF) <= 50),
  DEDUCTIBLE TEXT(10) COLLATE NOCASE CHECK (length(DEDUCTIBLE) <= 10),
  PRIMARY KEY (COD_MOTIF)
);

CREATE TABLE TblPrivileges (
  cod_prv TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_prv) <= 5),
  lib_prv TEXT(50) COLLATE NOCASE CHECK (length(lib_prv) <= 50),
  PRIMARY KEY (cod_prv)
);

CREATE TABLE TblCalendar (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  mat_pers TEXT(10) COLLATE NOCASE NOT NULL CHECK (length(mat_pers) <= 10),
  JOUR DATETIME NOT NULL,
  COD_MOTIF TEXT(5) COLLATE NOCASE CHECK (length(COD_MOTIF) <= 5),
  COD_SHIFT TEXT(5) COLLATE NOCASE CHECK (length(COD_SHIFT) <= 5),
  cod_jour INTEGER,
  PRIMARY KEY (cod_soc, mat_pers, JOUR)
);

CREATE TABLE TblPointages (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  enroll_id TEXT(30) COLLATE NOCASE NOT NULL CHECK (length(enroll_id) <= 30),
  jour DATETIME NOT NULL,
  heure DATETIME NOT NULL,
  num_point TEXT(3) COLLATE NOCASE CHECK (length(num_point) <= 3),
  cod_jour INTEGER NOT NULL,
  mouchard TEXT(100) COLLATE NOCASE CHECK (length(mouchard) <= 100),
  id_pnt INTEGER PRIMARY KEY AUTOINCREMENT,
  UNIQUE (cod_soc, enroll_id, jour, heure, cod_jour)
);

CREATE TABLE TblPointBrut (
  cod_soc TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(cod_soc) <= 5),
  mat_pers TEXT(10) COLLATE NOCASE NOT NULL CHECK (length(mat_pers) <= 10),
  nom_pers TEXT(100) COLLATE NOCASE NOT NULL CHECK (length(nom_pers) <= 100),
  lib_dep TEXT(50) COLLATE NOCASE NOT NULL CHECK (length(lib_dep) <= 50),
  lib_srv TEXT(50) COLLATE NOCASE NOT NULL CHECK (length(lib_srv) <= 50),
  jour DATETIME NOT NULL,
  point_brut TEXT(255) COLLATE NOCASE CHECK (length(point_brut) <= 255),
  ent1 TEXT(20) COLLATE NOCASE CHECK (length(ent1) <= 20),
  srt1 TEXT(20) COLLATE NOCASE CHECK (length(srt1) <= 20),
  ent2 TEXT(20) COLLATE NOCASE CHECK (length(ent2) <= 20),
  srt2 TEXT(20) COLLATE NOCASE CHECK (length(srt2) <= 20),
  hour_total TEXT(20) COLLATE NOCASE CHECK (length(hour_total) <= 20),
  retard TEXT(20) COLLATE NOCASE CHECK (length(retard) <= 20),
  hour_supp TEXT(20) COLLATE NOCASE CHECK (length(hour_supp) <= 20),
  PRIMARY KEY (cod_soc, mat_pers, nom_pers, lib_dep, lib_srv, jour)
);

CREATE TABLE TblDevices (
  ID_DEV INTEGER NOT NULL PRIMARY KEY,
  LIB_DEV TEXT(100) COLLATE NOCASE CHECK (length(LIB_DEV) <= 100),
  TYPE_DEV TEXT(50) COLLATE NOCASE CHECK (length(TYPE_DEV) <= 50),
  IP_DEV TEXT(20) COLLATE NOCASE CHECK (length(IP_DEV) <= 20),
  PORT_DEV TEXT(10) COLLATE NOCASE CHECK (length(PORT_DEV) <= 10),
  COLOR_DEV TEXT(50) COLLATE NOCASE CHECK (length(COLOR_DEV) <= 50),
  AUTO_CNX TEXT(5) COLLATE NOCASE CHECK (length(AUTO_CNX) <= 5),
  AUTO_LOGDATA TEXT(5) COLLATE NOCASE CHECK (length(AUTO_LOGDATA) <= 5),
  COD_SOC TEXT(5) COLLATE NOCASE CHECK (length(COD_SOC) <= 5)
);

CREATE TABLE TblUser (
  IDUser INTEGER PRIMARY KEY AUTOINCREMENT,
  User_Login TEXT(50) COLLATE NOCASE CHECK (length(User_Login) <= 50),
  Pass TEXT(25) COLLATE NOCASE CHECK (length(Pass) <= 25),
  Ty_pe TEXT(15) COLLATE NOCASE CHECK (length(Ty_pe) <= 15),
  config TEXT(5) COLLATE NOCASE CHECK (length(config) <= 5),
  ctrl TEXT(5) COLLATE NOCASE CHECK (length(ctrl) <= 5),
  rpt TEXT(5) COLLATE NOCASE CHECK (length(rpt) <= 5),
  sett TEXT(5) COLLATE NOCASE CHECK (length(sett) <= 5),
  opt TEXT(5) COLLATE NOCASE CHECK (length(opt) <= 5),
  tools_ TEXT(5) COLLATE NOCASE CHECK (length(tools_) <= 5),
  cnx TEXT(5) COLLATE NOCASE CHECK (length(cnx) <= 5),
  enroll_ TEXT(5) COLLATE NOCASE CHECK (length(enroll_) <= 5),
  del_ TEXT(5) COLLATE NOCASE CHECK (length(del_) <= 5),
  download_ TEXT(5) COLLATE NOCASE CHECK (length(download_) <= 5),
  upload_ TEXT(5) COLLATE NOCASE CHECK (length(upload_) <= 5),
  usb_ TEXT(5) COLLATE NOCASE CHECK (length(usb_) <= 5),
  time_ TEXT(5) COLLATE NOCASE CHECK (length(time_) <= 5),
  param TEXT(5) COLLATE NOCASE CHECK (length(param) <= 5),
  prvadmins TEXT(5) COLLATE NOCASE CHECK (length(prvadmins) <= 5),
  manualpnt TEXT(5) COLLATE NOCASE CHECK (length(manualpnt) <= 5),
  mdb_ TEXT(5) COLLATE NOCASE CHECK (length(mdb_) <= 5)
);

CREATE TABLE TblFeries (
  COD_FERIE TEXT(5) COLLATE NOCASE NOT NULL CHECK (length(COD_FERIE) <= 5),
  ANNEE TEXT(4) COLLATE NOCASE NOT NULL CHECK (length(ANNEE) <= 4),
  LIB_FERIE TEXT(255) COLLATE NOCASE CHECK (length(LIB_FERIE) <= 255),
  JOUR DATETIME,
  cod_jour INTEGER,
  PRIMARY KEY (COD_FERIE, ANNEE)
);

CREATE TABLE TblLogo (
  Logo BLOB
);

-- The single company of single-company mode (code 01, which new terminals and placeholder departments take).
INSERT INTO TblSociete (cod_soc, Lib_Soc, Deb_Pnt, Fin_Pnt) VALUES ('01', 'Société', '26', '25');

-- Date/Time store form (see the head of this file).
CREATE TRIGGER TblCalendar_JourIns AFTER INSERT ON TblCalendar BEGIN
  UPDATE TblCalendar SET JOUR = JETDATE(JOUR) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblCalendar_JourUpd AFTER UPDATE OF JOUR ON TblCalendar BEGIN
  UPDATE TblCalendar SET JOUR = JETDATE(JOUR) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblPointages_JourIns AFTER INSERT ON TblPointages BEGIN
  UPDATE TblPointages SET jour = JETDATE(jour), heure = JETDATE(heure) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblPointages_JourUpd AFTER UPDATE OF jour, heure ON TblPointages BEGIN
  UPDATE TblPointages SET jour = JETDATE(jour), heure = JETDATE(heure) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblPointBrut_JourIns AFTER INSERT ON TblPointBrut BEGIN
  UPDATE TblPointBrut SET jour = JETDATE(jour) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblPointBrut_JourUpd AFTER UPDATE OF jour ON TblPointBrut BEGIN
  UPDATE TblPointBrut SET jour = JETDATE(jour) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblFeries_JourIns AFTER INSERT ON TblFeries BEGIN
  UPDATE TblFeries SET JOUR = JETDATE(JOUR) WHERE rowid = NEW.rowid;
END;
CREATE TRIGGER TblFeries_JourUpd AFTER UPDATE OF JOUR ON TblFeries BEGIN
  UPDATE TblFeries SET JOUR = JETDATE(JOUR) WHERE rowid = NEW.rowid;
END;

-- Views: LEFT joins from the person/punch/day table, so a row whose shift, privilege, department
-- or service is missing still shows.
CREATE VIEW V_PERS AS
SELECT P.cod_soc AS cod_soc, S.Lib_Soc AS Lib_Soc, P.mat_pers AS mat_pers, P.enroll_id AS enroll_id,
       P.nom_pers AS nom_pers, P.sexe AS sexe, P.cod_dep AS cod_dep, D.lib_dep AS lib_dep,
       P.cod_srv AS cod_srv, V.lib_srv AS lib_srv, P.cin AS cin, P.num_carte AS num_carte,
       P.COD_SHIFT AS COD_SHIFT, H.LIB_SHIFT AS LIB_SHIFT, H.ENT01 AS ENT01, H.SRT01 AS SRT01,
       H.TOL_RETARD AS TOL_RETARD, H.TOL_PAUSE AS TOL_PAUSE, H.TOL_SORTIE AS TOL_SORTIE,
       P.cod_prv AS cod_prv, R.lib_prv AS lib_prv, P.pass_prv AS pass_prv, P.activ_prv AS activ_prv,
       P.DAYOFF AS DAYOFF, P.swarning AS swarning, P.IMG AS IMG, H.ENT02 AS ENT02, H.SRT02 AS SRT02
FROM TblPersonnel P
LEFT JOIN TblSociete S ON S.cod_soc = P.cod_soc
LEFT JOIN TblDepartements D ON D.cod_soc = P.cod_soc AND D.cod_dep = P.cod_dep
LEFT JOIN TblServices V ON V.cod_soc = P.cod_soc AND V.cod_srv = P.cod_srv
LEFT JOIN TblShift H ON H.COD_SHIFT = P.COD_SHIFT
LEFT JOIN TblPrivileges R ON R.cod_prv = P.cod_prv;

CREATE VIEW V_POINTAGE AS
SELECT T.cod_soc AS cod_soc, S.Lib_Soc AS Lib_Soc, T.enroll_id AS enroll_id, T.jour AS jour,
       T.heure AS heure, T.num_point AS num_point, P.mat_pers AS mat_pers, P.nom_pers AS nom_pers,
       P.sexe AS sexe, P.cod_dep AS cod_dep, D.lib_dep AS lib_dep, P.cod_srv AS cod_srv,
       V.lib_srv AS lib_srv, P.cin AS cin, P.num_carte AS num_carte, P.pass_prv AS pass_prv,
       P.activ_prv AS activ_prv, P.DAYOFF AS DAYOFF, T.cod_jour AS cod_jour, T.mouchard AS mouchard,
       T.id_pnt AS id_pnt, P.COD_SHIFT AS COD_SHIFT, H.LIB_SHIFT AS LIB_SHIFT, H.ENT01 AS ENT01,
       H.SRT01 AS SRT01, H.ENT02 AS ENT02, H.SRT02 AS SRT02, H.TOL_RETARD AS TOL_RETARD,
       H.TOL_PAUSE AS TOL_PAUSE, H.TOL_SORTIE AS TOL_SORTIE, H.DEB_ENT AS DEB_ENT, H.FIN_ENT AS FIN_ENT,
       H.DEB_SRT AS DEB_SRT, H.FIN_SRT AS FIN_SRT, H.DEB_ENT2 AS DEB_ENT2, H.FIN_ENT2 AS FIN_ENT2,
       H.DEB_SRT2 AS DEB_SRT2, H.FIN_SRT2 AS FIN_SRT2, H.DBL_SEANCE AS DBL_SEANCE, H.NIGHT_SHIFT AS NIGHT_SHIFT
FROM TblPointages T
LEFT JOIN TblPersonnel P ON P.cod_soc = T.cod_soc AND P.enroll_id = T.enroll_id
LEFT JOIN TblSociete S ON S.cod_soc = T.cod_soc
LEFT JOIN TblDepartements D ON D.cod_soc = P.cod_soc AND D.cod_dep = P.cod_dep
LEFT JOIN TblServices V ON V.cod_soc = P.cod_soc AND V.cod_srv = P.cod_srv
LEFT JOIN TblShift H ON H.COD_SHIFT = P.COD_SHIFT;

-- DAYWEEKNUMBER: the day of the week of JOUR as Jet's Weekday() numbers it (Sunday = 1), as text.
CREATE VIEW V_CALENDAR AS
SELECT C.cod_soc AS cod_soc, S.Lib_Soc AS Lib_Soc, C.mat_pers AS mat_pers, P.enroll_id AS enroll_id,
       P.nom_pers AS nom_pers, P.cod_dep AS cod_dep, D.lib_dep AS lib_dep, P.cod_srv AS cod_srv,
       V.lib_srv AS lib_srv, C.JOUR AS JOUR, C.COD_MOTIF AS COD_MOTIF, M.LIB_MOTIF AS LIB_MOTIF,
       C.COD_SHIFT AS COD_SHIFT, H.LIB_SHIFT AS LIB_SHIFT, C.cod_jour AS cod_jour, P.activ_prv AS activ_prv,
       CAST(CAST(strftime('%w', C.JOUR) AS INTEGER) + 1 AS TEXT) AS DAYWEEKNUMBER,
       H.ENT01 AS ENT01, H.SRT01 AS SRT01, H.ENT02 AS ENT02, H.SRT02 AS SRT02,
       H.TOL_RETARD AS TOL_RETARD, H.TOL_PAUSE AS TOL_PAUSE, H.TOL_SORTIE AS TOL_SORTIE,
       H.DEB_ENT AS DEB_ENT, H.FIN_ENT AS FIN_ENT, H.DEB_SRT AS DEB_SRT, H.FIN_SRT AS FIN_SRT,
       H.DEB_ENT2 AS DEB_ENT2, H.FIN_ENT2 AS FIN_ENT2, H.DEB_SRT2 AS DEB_SRT2, H.FIN_SRT2 AS FIN_SRT2,
       H.DBL_SEANCE AS DBL_SEANCE, H.NIGHT_SHIFT AS NIGHT_SHIFT
FROM TblCalendar C
LEFT JOIN TblPersonnel P ON P.cod_soc = C.cod_soc AND P.mat_pers = C.mat_pers
LEFT JOIN TblSociete S ON S.cod_soc = C.cod_soc
LEFT JOIN TblDepartements D ON D.cod_soc = P.cod_soc AND D.cod_dep = P.cod_dep
LEFT JOIN TblServices V ON V.cod_soc = P.cod_soc AND V.cod_srv = P.cod_srv
LEFT JOIN TblMotifs M ON M.COD_MOTIF = C.COD_MOTIF
LEFT JOIN TblShift H ON H.COD_SHIFT = C.COD_SHIFT;

CREATE VIEW V_PointBrut AS
SELECT B.cod_soc AS cod_soc, B.mat_pers AS mat_pers, B.nom_pers AS nom_pers, B.lib_dep AS lib_dep,
       B.lib_srv AS lib_srv, B.jour AS jour, B.point_brut AS point_brut, C.COD_MOTIF AS COD_MOTIF,
       M.LIB_MOTIF AS LIB_MOTIF, B.ent1 AS ent1, B.srt1 AS srt1, C.COD_SHIFT AS COD_SHIFT,
       B.ent2 AS ent2, B.srt2 AS srt2, B.hour_total AS hour_total, B.retard AS retard, B.hour_supp AS hour_supp
FROM TblPointBrut B
LEFT JOIN TblCalendar C ON C.cod_soc = B.cod_soc AND C.mat_pers = B.mat_pers AND C.JOUR = B.jour
LEFT JOIN TblMotifs M ON M.COD_MOTIF = C.COD_MOTIF;

CREATE VIEW V_DEP AS
SELECT D.cod_soc AS cod_soc, S.Lib_Soc AS Lib_Soc, D.cod_dep AS cod_dep, D.lib_dep AS lib_dep
FROM TblDepartements D
LEFT JOIN TblSociete S ON S.cod_soc = D.cod_soc;

CREATE VIEW V_SERV AS
SELECT V.cod_soc AS cod_soc, S.Lib_Soc AS Lib_Soc, V.cod_srv AS cod_srv, V.lib_srv AS lib_srv,
       V.cod_dep AS cod_dep, D.lib_dep AS lib_dep
FROM TblServices V
LEFT JOIN TblSociete S ON S.cod_soc = V.cod_soc
LEFT JOIN TblDepartements D ON D.cod_soc = V.cod_soc AND D.cod_dep = V.cod_dep;
