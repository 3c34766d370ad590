-- QTMMES10.accdb (conMES): program texts, messages, federal states, countries, screen objects.

CREATE TABLE tblMessage (
  MESOBJ INTEGER, MESNR INTEGER, MESTYP TEXT COLLATE NOCASE, MESHED TEXT COLLATE NOCASE, MESTX TEXT COLLATE NOCASE,
  MESYES BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, MESNO BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  MESCAN BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, MESOK BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  MESSFY BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, MESSFN BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  MESSFC BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, MESSFO BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  MESSEC INTEGER,
  PRIMARY KEY (MESOBJ, MESNR, MESTYP));
-- Every other showMesForm call has its own MessageBox when the message is missing. These three questions have
-- none: the caller only reads intRESP, so without the row the job cannot go on (20130 BUTH05 holidays of the year,
-- 20162 save before closing, 20170 stop the time account).
INSERT INTO tblMessage (MESOBJ, MESNR, MESTYP, MESHED, MESTX, MESYES, MESNO, MESCAN, MESOK, MESSFY, MESSFN, MESSFC, MESSFO, MESSEC) VALUES
  (20130, 4, 'DE', 'Bitte bestätigen!', 'Sollen die Feiertage des gewählten Jahres neu angelegt werden? Die vorhandenen Feiertage dieses Jahres werden dabei gelöscht.', 1, 1, 0, 0, 0, 1, 0, 0, 0),
  (20162, 5, 'DE', 'Bitte bestätigen!', 'Die Änderungen am Zeitmodell sind noch nicht gespeichert. Sollen sie jetzt gespeichert werden?', 1, 1, 0, 0, 1, 0, 0, 0, 0),
  (20170, 11, 'DE', 'Bitte bestätigen!', 'Soll das Zeitkonto nicht mehr geführt werden? Enddatum, Anfangswert und Saldo werden dabei gelöscht.', 1, 1, 0, 0, 0, 1, 0, 0, 0);

CREATE TABLE tblCaption (
  CAOBJ INTEGER, CANR INTEGER, CALNG TEXT COLLATE NOCASE, CAHLP TEXT COLLATE NOCASE, CACAP TEXT COLLATE NOCASE,
  PRIMARY KEY (CAOBJ, CANR, CALNG));

CREATE TABLE tblBundesland (
  BLKURZ TEXT COLLATE NOCASE, BLBEZ TEXT COLLATE NOCASE,
  PRIMARY KEY (BLKURZ));
-- The codes of QSTFST10 frm1100 cbxBULA, which tblStandort.SOBULA holds and frm20130 tests.
INSERT INTO tblBundesland (BLKURZ, BLBEZ) VALUES
  ('BB', 'Brandenburg'), ('BE', 'Berlin'), ('BW', 'Baden-Württemberg'), ('BY', 'Bayern'), ('HB', 'Bremen'),
  ('HE', 'Hessen'), ('HH', 'Hamburg'), ('MV', 'Mecklenburg-Vorpommern'), ('NI', 'Niedersachsen'),
  ('NW', 'Nordrhein-Westfalen'), ('RP', 'Rheinland-Pfalz'), ('SH', 'Schleswig-Holstein'), ('SL', 'Saarland'),
  ('SN', 'Sachsen'), ('ST', 'Sachsen-Anhalt'), ('TH', 'Thüringen');

-- Same table and rows as in QTMFIL10 (frmSUCHE reads it here, tLD_OPEN there).
CREATE TABLE tblLand (
  LDKURZ TEXT COLLATE NOCASE, LDLAND TEXT COLLATE NOCASE, LDDATEV TEXT COLLATE NOCASE, LDLFDNR INTEGER,
  PRIMARY KEY (LDKURZ));
INSERT INTO tblLand (LDKURZ, LDLAND, LDDATEV, LDLFDNR) VALUES
  ('DE', 'Deutschland', '000', 1), ('BE', 'Belgien', '124', 2), ('DK', 'Dänemark', '126', 3),
  ('FR', 'Frankreich', '129', 4), ('LU', 'Luxemburg', '143', 5), ('NL', 'Niederlande', '148', 6),
  ('AT', 'Österreich', '151', 7), ('PL', 'Polen', '152', 8), ('CH', 'Schweiz', '158', 9),
  ('CZ', 'Tschechien', '164', 10);

-- Screens whose access rights frm20190 lists: every number that tAC_READ checks (menu frm10200_Auswahl and the
-- forms that open others).
CREATE TABLE tblObjekte (
  OBJNR INTEGER, OBJLANG TEXT COLLATE NOCASE, OBJBEZ TEXT COLLATE NOCASE,
  PRIMARY KEY (OBJNR, OBJLANG));
INSERT INTO tblObjekte (OBJNR, OBJLANG, OBJBEZ) VALUES
  (20105, 'DE', 'Einstellungen'), (20107, 'DE', 'Kennwörter'), (20110, 'DE', 'Mandanten'), (20120, 'DE', 'Standorte'),
  (20130, 'DE', 'Feiertage'), (20140, 'DE', 'Abteilungen'), (20150, 'DE', 'Kostenstellen'),
  (20160, 'DE', 'Zeitmodelle'), (20170, 'DE', 'Personaldaten'), (20190, 'DE', 'Zugriffserlaubnis'),
  (20200, 'DE', 'Aufträge'), (20210, 'DE', 'Stempeluhren'), (30110, 'DE', 'Einsatzplanung'),
  (30120, 'DE', 'Liste Einsatzplan'), (30200, 'DE', 'Übernahme Planzeit'), (30300, 'DE', 'Urlaubsanträge'),
  (30400, 'DE', 'Urlaubsplanung'), (40110, 'DE', 'Personallisten'), (40140, 'DE', 'Anwesenheit'),
  (40200, 'DE', 'Anwesenheit Monat'), (40400, 'DE', 'Monatsabschluss'), (40500, 'DE', 'Auftragszeiten');

CREATE TABLE tblExport (
  EXLFDNR INTEGER PRIMARY KEY AUTOINCREMENT,
  EXNAME TEXT COLLATE NOCASE, EXBEZ TEXT COLLATE NOCASE, EXDATTYP INTEGER, EXNR INTEGER);
