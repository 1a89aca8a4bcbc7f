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

-- 7x7-Umgebung einer Kachel: Nachbarn bis zum dritten Ring, jeder Schritt von der Mitte aus erst schräg, dann gerade
INSERT INTO MSysAbfragen VALUES ('Umgebung7',
 'SELECT n.Karte AS KartenName, no2l2.H AS O3L3, no2l1.H AS O3L2, no2mm.H AS O3L1, no2mm.A AS O3MM, no2mm.B AS O3R1,
    no2r1.B AS O3R2, no2r2.B AS O3R3, no1l2.H AS O2L3, no1l1.H AS O2L2, no1mm.H AS O2L1, no1mm.A AS O2MM,
    no1mm.B AS O2R1, no1r1.B AS O2R2, no1r2.B AS O2R3, nmml2.H AS O1L3, nmml1.H AS O1L2, n.H AS O1L1, n.A AS O1MM,
    n.B AS O1R1, nmmr1.B AS O1R2, nmmr2.B AS O1R3, nmml2.G AS MML3, nmml1.G AS MML2, n.G AS MML1, n.C AS MMR1,
    nmmr1.C AS MMR2, nmmr2.C AS MMR3, nmml2.F AS U1L3, nmml1.F AS U1L2, n.F AS U1L1, n.E AS U1MM, n.D AS U1R1,
    nmmr1.D AS U1R2, nmmr2.D AS U1R3, nu1l2.F AS U2L3, nu1l1.F AS U2L2, nu1mm.F AS U2L1, nu1mm.E AS U2MM,
    nu1mm.D AS U2R1, nu1r1.D AS U2R2, nu1r2.D AS U2R3, nu2l2.F AS U3L3, nu2l1.F AS U3L2, nu2mm.F AS U3L1,
    nu2mm.E AS U3MM, nu2mm.D AS U3R1, nu2r1.D AS U3R2, nu2r2.D AS U3R3
  FROM (((((((((((((((((((((((Nachbarn AS n LEFT JOIN Nachbarn AS no1l1 ON no1l1.Karte = n.H)
    LEFT JOIN Nachbarn AS no1mm ON no1mm.Karte = n.A) LEFT JOIN Nachbarn AS no1r1 ON no1r1.Karte = n.B)
    LEFT JOIN Nachbarn AS nmml1 ON nmml1.Karte = n.G) LEFT JOIN Nachbarn AS nmmr1 ON nmmr1.Karte = n.C)
    LEFT JOIN Nachbarn AS nu1l1 ON nu1l1.Karte = n.F) LEFT JOIN Nachbarn AS nu1mm ON nu1mm.Karte = n.E)
    LEFT JOIN Nachbarn AS nu1r1 ON nu1r1.Karte = n.D) LEFT JOIN Nachbarn AS no2l2 ON no2l2.Karte = no1l1.H)
    LEFT JOIN Nachbarn AS no2l1 ON no2l1.Karte = no1mm.H) LEFT JOIN Nachbarn AS no2mm ON no2mm.Karte = no1mm.A)
    LEFT JOIN Nachbarn AS no2r1 ON no2r1.Karte = no1mm.B) LEFT JOIN Nachbarn AS no2r2 ON no2r2.Karte = no1r1.B)
    LEFT JOIN Nachbarn AS no1l2 ON no1l2.Karte = nmml1.H) LEFT JOIN Nachbarn AS no1r2 ON no1r2.Karte = nmmr1.B)
    LEFT JOIN Nachbarn AS nmml2 ON nmml2.Karte = nmml1.G) LEFT JOIN Nachbarn AS nmmr2 ON nmmr2.Karte = nmmr1.C)
    LEFT JOIN Nachbarn AS nu1l2 ON nu1l2.Karte = nmml1.F) LEFT JOIN Nachbarn AS nu1r2 ON nu1r2.Karte = nmmr1.D)
    LEFT JOIN Nachbarn AS nu2l2 ON nu2l2.Karte = nu1l1.F) LEFT JOIN Nachbarn AS nu2l1 ON nu2l1.Karte = nu1mm.F)
    LEFT JOIN Nachbarn AS nu2mm ON nu2mm.Karte = nu1mm.E) LEFT JOIN Nachbarn AS nu2r1 ON nu2r1.Karte = nu1mm.D)
    LEFT JOIN Nachbarn AS nu2r2 ON nu2r2.Karte = nu1r1.D');
