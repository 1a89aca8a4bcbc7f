-- HafHabu.mdb (Hafenhandbuch): Hafentabelle, Notizen und die gespeicherten Filterabfragen.
CREATE TABLE MSysAbfragen (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL);

CREATE TABLE hafen1 (Hafenname TEXT COLLATE NOCASE, Hafenkarte TEXT, SKZ TEXT, Hafenbild TEXT,
  Ansteuerung TEXT, Information TEXT, Hafenmeister TEXT, Beschreibung TEXT, AS_Wasser TEXT, AS_Strom TEXT,
  HN_Restaurant TEXT, HN_Kaufmann TEXT, HN_Bank TEXT, HN_Tankstelle TEXT, HN_Krankenhaus TEXT, HN_Apotheke TEXT,
  HN_Post TEXT, HN_Segelmacher TEXT, IH_Telefon TEXT, IH_Waschhaus TEXT, IH_Zoll TEXT, [IH_Liegeplätze] TEXT,
  IH_TankstelleDB TEXT, IH_TankstelleD TEXT, IH_Slipbahn TEXT, IH_Werkstatt TEXT, IH_Werft TEXT,
  IH_Waschmaschine TEXT, IH_Kran TEXT, IH_Cycle TEXT,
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
