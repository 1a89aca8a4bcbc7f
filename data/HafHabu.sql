-- HafHabu.mdb (Hafenhandbuch): Hafentabelle, Notizen und die gespeicherten Filterabfragen.
CREATE TABLE MSysAbfragen (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL);

CREATE TABLE hafen1 (Hafenname TEXT COLLATE NOCASE, Hafenkarte TEXT, SKZ TEXT, Hafenbild TEXT,
  Ansteuerung TEXT, Information TEXT, Hafenmeister TEXT, Beschreibung TEXT, AS_Wasser BIT DEFAULT 0, AS_Strom BIT DEFAULT 0,
  HN_Restaurant BIT DEFAULT 0, HN_Kaufmann BIT DEFAULT 0, HN_Bank BIT DEFAULT 0, HN_Tankstelle BIT DEFAULT 0, HN_Krankenhaus BIT DEFAULT 0, HN_Apotheke BIT DEFAULT 0,
  HN_Post BIT DEFAULT 0, HN_Segelmacher BIT DEFAULT 0, IH_Telefon BIT DEFAULT 0, IH_Waschhaus BIT DEFAULT 0, IH_Zoll BIT DEFAULT 0, [IH_Liegeplätze] BIT DEFAULT 0,
  IH_TankstelleDB BIT DEFAULT 0, IH_TankstelleD BIT DEFAULT 0, IH_Slipbahn BIT DEFAULT 0, IH_Werkstatt BIT DEFAULT 0, IH_Werft BIT DEFAULT 0,
  IH_Waschmaschine BIT DEFAULT 0, IH_Kran BIT DEFAULT 0, IH_Cycle BIT DEFAULT 0,
  BreiteDir TEXT, hbreitegrad DOUBLE, hbreiteminuten DOUBLE, LaengeDir TEXT, hlaengegrad DOUBLE, hlaengeminuten DOUBLE);

CREATE TABLE Hafennotiz (Hafenname TEXT COLLATE NOCASE, Hafennotiz TEXT);

-- Position in vorzeichenbehafteten Grad, dann Haversine-Hilfswert und Entfernung in sm (1 sm = 1 Bogenminute)
INSERT INTO MSysAbfragen VALUES ('HafenPosition',
 'SELECT hafen1.*, IIf(BreiteDir = ''S'', -1, 1) * (hbreitegrad + hbreiteminuten / 60) AS HafenBreite,
         IIf(LaengeDir = ''W'', -1, 1) * (hlaengegrad + hlaengeminuten / 60) AS HafenLaenge FROM hafen1');
INSERT INTO MSysAbfragen VALUES ('HafenEntfernung',
 'PARAMETERS [Meine Länge] Double, [Meine Breite] Double;
  SELECT *, 5400 / Atn(1) * Atn(Sqr(Hav / (1 - Hav))) AS Entfernung FROM
  (SELECT HafenPosition.*, Sin(([Meine Breite] - HafenBreite) * Atn(1) / 90) * Sin(([Meine Breite] - HafenBreite) * Atn(1) / 90)
     + Cos([Meine Breite] * Atn(1) / 45) * Cos(HafenBreite * Atn(1) / 45)
     * Sin(([Meine Länge] - HafenLaenge) * Atn(1) / 90) * Sin(([Meine Länge] - HafenLaenge) * Atn(1) / 90) AS Hav FROM HafenPosition) AS H');
INSERT INTO MSysAbfragen VALUES ('HafenFilterAlph',
 'PARAMETERS [Meine Länge] Double, [Meine Breite] Double, Fangbereich Double;
  SELECT * FROM HafenEntfernung WHERE Entfernung <= [Fangbereich] ORDER BY Hafenname');
INSERT INTO MSysAbfragen VALUES ('HafenFilterEntf',
 'PARAMETERS [Meine Länge] Double, [Meine Breite] Double, Fangbereich Double;
  SELECT * FROM HafenEntfernung WHERE Entfernung <= [Fangbereich] ORDER BY Entfernung');
