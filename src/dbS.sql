-- dbS.mdb as SQLite: the tables, the views that stand for Access's saved queries, and seed rows.
-- Dates are 'yyyy-MM-dd' text.
CREATE TABLE tblCo (fldNameE TEXT, fldNameA TEXT, fldAddE TEXT, fldAddA TEXT, fldTel TEXT, fldFax TEXT, fldEmail TEXT, fldLogo TEXT);
CREATE TABLE tblCustomer (fldCus INTEGER PRIMARY KEY, fldName TEXT, fldTel TEXT, fldFax TEXT, fldMobile TEXT, fldEmail TEXT, fldAdd TEXT);
CREATE TABLE tblUser (fldUser TEXT);
CREATE TABLE tblCur (fldD TEXT, fldDs TEXT, fldF TEXT, fldFs TEXT, fldE TEXT);
CREATE TABLE tblRec (fldRec INTEGER PRIMARY KEY, fldDate TEXT, fldCus INTEGER, fldUser TEXT);
CREATE TABLE tblPmt (fldPmt INTEGER PRIMARY KEY, fldDate TEXT, fldCus INTEGER, fldUser TEXT);
CREATE TABLE tblLine (fldNr INTEGER, fldType TEXT, fldAmount DOUBLE, fldMethod TEXT, fldChqDate TEXT, fldBank TEXT, fldDetails TEXT);

CREATE VIEW QRecYear AS SELECT tblRec.fldRec AS fldRec, tblRec.fldCus AS fldCus, fldName, fldDate, SUM(fldAmount) AS SumOffldAmount, fldUser, CAST(substr(fldDate, 1, 4) AS INTEGER) AS fldY
    FROM tblRec JOIN tblCustomer ON tblCustomer.fldCus = tblRec.fldCus JOIN tblLine ON fldNr = fldRec AND fldType = 'REC' GROUP BY fldRec;
CREATE VIEW QPmtYear AS SELECT tblPmt.fldPmt AS fldPmt, tblPmt.fldCus AS fldCus, fldName, fldDate, SUM(fldAmount) AS SumOffldAmount, fldUser, CAST(substr(fldDate, 1, 4) AS INTEGER) AS fldY
    FROM tblPmt JOIN tblCustomer ON tblCustomer.fldCus = tblPmt.fldCus JOIN tblLine ON fldNr = fldPmt AND fldType = 'PMT' GROUP BY fldPmt;
CREATE VIEW QRecTotal AS SELECT fldRec, fldCus, fldName, fldDate, SumOffldAmount, fldUser, CAST(substr(fldDate, 6, 2) AS INTEGER) AS fldD
    FROM QRecYear WHERE fldY = CAST(strftime('%Y', 'now', 'localtime') AS INTEGER);
CREATE VIEW QPmtTotal AS SELECT fldPmt, fldCus, fldName, fldDate, SumOffldAmount, fldUser, CAST(substr(fldDate, 6, 2) AS INTEGER) AS fldD
    FROM QPmtYear WHERE fldY = CAST(strftime('%Y', 'now', 'localtime') AS INTEGER);
CREATE VIEW QRecDetail AS SELECT fldNr, fldAmount, fldMethod, fldChqDate, fldBank, fldDetails FROM tblLine WHERE fldType = 'REC';
CREATE VIEW QPmtDetail AS SELECT fldNr, fldAmount, fldMethod, fldChqDate, fldBank, fldDetails, fldType FROM tblLine WHERE fldType = 'PMT';
CREATE VIEW QDRec AS SELECT fldRec, fldAmount, fldMethod, fldChqDate, fldBank, fldDetails, fldUser FROM tblLine JOIN tblRec ON fldNr = fldRec WHERE fldType = 'REC';
CREATE VIEW QDPmt AS SELECT fldPmt, fldAmount, fldMethod, fldChqDate, fldBank, fldDetails, fldUser FROM tblLine JOIN tblPmt ON fldNr = fldPmt WHERE fldType = 'PMT';
CREATE VIEW QAll AS
    SELECT 'REC' AS fldType, fldRec AS fldNr, fldCus AS "tblRec.fldCus", NULL AS "tblPmt.fldCus", fldDate, SumOffldAmount FROM QRecYear
    UNION ALL SELECT 'PMT', fldPmt, NULL, fldCus, fldDate, SumOffldAmount FROM QPmtYear;

INSERT INTO tblCo VALUES ('Example Software Est.', 'مؤسسة المثال للبرمجيات', 'P.O. Box 1000, Dubai', 'ص.ب 1000، دبي', '04-0000000', '04-0000001', 'info@example.com', 'blank.png');
INSERT INTO tblUser VALUES ('Admin ');
INSERT INTO tblCur VALUES ('درهم', 'دراهم', 'فلس', 'فلوس', 'AED');
