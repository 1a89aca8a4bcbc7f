-- Vistanaut.mdb (Kartendatenbank): Tabellen und gespeicherte Abfragen, die der Code liest und schreibt.
-- Gespeicherte Abfragen stehen in MSysAbfragen (Name, SQL) im Access-Dialekt; der OleDb-Ersatz
-- setzt sie nach FROM/JOIN als Unterabfrage ein und bindet ihre PARAMETERS nach Position.
CREATE TABLE MSysAbfragen (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL);

CREATE TABLE Karten (
  ID INTEGER PRIMARY KEY AUTOINCREMENT, KartenName TEXT COLLATE NOCASE, GesamtKartenname TEXT COLLATE NOCASE,
  Projektion TEXT, Kartendatum TEXT, Massstab INTEGER, Masszahl INTEGER, Aufloesung INTEGER,
  GeoLaengeOL DOUBLE, GeoBreiteOL DOUBLE, GeoLaengeUR DOUBLE, GeoBreiteUR DOUBLE,
  GeoLaengeOL_Nav DOUBLE, GeoBreiteOL_Nav DOUBLE, GeoLaengeUR_Nav DOUBLE, GeoBreiteUR_Nav DOUBLE,
  GradProPixelWO DOUBLE, KonstKO DOUBLE, GroesseXinPix INTEGER, GroesseYinPix INTEGER, KarteAktiv BIT DEFAULT 1);
CREATE INDEX Karten_KartenName ON Karten (KartenName);

CREATE TABLE Katalog (KatalogNr INTEGER, KatalogName TEXT, KatalogBild TEXT, KatalogRef TEXT COLLATE NOCASE);

-- Nachbarkacheln im Uhrzeigersinn ab Nord: A=N, B=NO, C=O, D=SO, E=S, F=SW, G=W, H=NW
CREATE TABLE Nachbarn (ID INTEGER, Karte TEXT COLLATE NOCASE, A TEXT, B TEXT, C TEXT, D TEXT, E TEXT, F TEXT, G TEXT, H TEXT,
  A_ID INTEGER, B_ID INTEGER, C_ID INTEGER, D_ID INTEGER, E_ID INTEGER, F_ID INTEGER, G_ID INTEGER, H_ID INTEGER);
CREATE INDEX Nachbarn_Karte ON Nachbarn (Karte);

-- 7x7-Umgebung als eigene Tabelle (cEngine liest sie nur)
CREATE TABLE Umgebung7 (KartenName TEXT COLLATE NOCASE,
  O3L3 TEXT, O3L2 TEXT, O3L1 TEXT, O3MM TEXT, O3R1 TEXT, O3R2 TEXT, O3R3 TEXT,
  O2L3 TEXT, O2L2 TEXT, O2L1 TEXT, O2MM TEXT, O2R1 TEXT, O2R2 TEXT, O2R3 TEXT,
  O1L3 TEXT, O1L2 TEXT, O1L1 TEXT, O1MM TEXT, O1R1 TEXT, O1R2 TEXT, O1R3 TEXT,
  MML3 TEXT, MML2 TEXT, MML1 TEXT, MMR1 TEXT, MMR2 TEXT, MMR3 TEXT,
  U1L3 TEXT, U1L2 TEXT, U1L1 TEXT, U1MM TEXT, U1R1 TEXT, U1R2 TEXT, U1R3 TEXT,
  U2L3 TEXT, U2L2 TEXT, U2L1 TEXT, U2MM TEXT, U2R1 TEXT, U2R2 TEXT, U2R3 TEXT,
  U3L3 TEXT, U3L2 TEXT, U3L1 TEXT, U3MM TEXT, U3R1 TEXT, U3R2 TEXT, U3R3 TEXT);

-- Kataloge, deren Referenzkachel als aktive Karte vorhanden ist
INSERT INTO MSysAbfragen VALUES ('V_Katalog',
 'SELECT Katalog.* FROM Katalog WHERE KatalogRef IN (SELECT KartenName FROM Karten WHERE KarteAktiv = True) ORDER BY KatalogNr');

-- Aktive Karten, deren Navigationsbereich die Position (P1 = Länge, P2 = Breite) enthält, genaueste zuerst
INSERT INTO MSysAbfragen VALUES ('KartenAnPosition',
 'PARAMETERS P1 Double, P2 Double;
  SELECT KartenName, GesamtKartenname, Massstab, Masszahl, GroesseXinPix, GroesseYinPix FROM Karten
  WHERE KarteAktiv = True AND [P1] BETWEEN GeoLaengeOL_Nav AND GeoLaengeUR_Nav
    AND [P2] BETWEEN GeoBreiteUR_Nav AND GeoBreiteOL_Nav
  ORDER BY Massstab, KartenName');

-- 5x5-Umgebung einer Kachel aus Nachbarn und den Nachbarn der Nachbarn
INSERT INTO MSysAbfragen VALUES ('Umgebung',
 'SELECT n.Karte AS KartenName, n.H AS O1L1, n.A AS O1MM, n.B AS O1R1, n.G AS MML1, n.C AS MMR1, n.F AS U1L1, n.E AS U1MM, n.D AS U1R1,
    nh.H AS O2L2, nh.A AS O2L1, na.A AS O2MM, nb.A AS O2R1, nb.B AS O2R2, nh.G AS O1L2, nb.C AS O1R2, ng.G AS MML2, nc.C AS MMR2,
    nf.G AS U1L2, nd.C AS U1R2, nf.F AS U2L2, nf.E AS U2L1, ne.E AS U2MM, nd.E AS U2R1, nd.D AS U2R2
  FROM (((((((Nachbarn AS n LEFT JOIN Nachbarn AS na ON na.Karte = n.A) LEFT JOIN Nachbarn AS nb ON nb.Karte = n.B)
    LEFT JOIN Nachbarn AS nc ON nc.Karte = n.C) LEFT JOIN Nachbarn AS nd ON nd.Karte = n.D) LEFT JOIN Nachbarn AS ne ON ne.Karte = n.E)
    LEFT JOIN Nachbarn AS nf ON nf.Karte = n.F) LEFT JOIN Nachbarn AS ng ON ng.Karte = n.G) LEFT JOIN Nachbarn AS nh ON nh.Karte = n.H');
