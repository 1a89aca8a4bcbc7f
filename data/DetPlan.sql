-- DetPlan.mdb (Detailpläne): Plantabelle und die gespeicherten Abfragen nach Name und Entfernung.
CREATE TABLE MSysAbfragen (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL);

CREATE TABLE detail1 (DetailKarteName TEXT COLLATE NOCASE, DetailBezeichnung TEXT COLLATE NOCASE, DetailHintergrundBild TEXT,
  DetailFoto1 TEXT, DetailFoto2 TEXT, DetailFoto3 TEXT, DetailFotoText TEXT, DetailInfo TEXT,
  DetailBreiteDir TEXT, DetailBreiteGrad DOUBLE, DetailLaengeDir TEXT, DetailLaengeGrad DOUBLE, DetailPositionAnzeigen BIT DEFAULT 0);

-- Entfernung in sm von der eigenen Position (Haversine, 1 sm = 1 Bogenminute)
INSERT INTO MSysAbfragen VALUES ('DetailEntfernung',
 'PARAMETERS [Meine Länge] Double, [Meine Breite] Double;
  SELECT *, 5400 / Atn(1) * Atn(Sqr(Hav / (1 - Hav))) AS Entfernung FROM
  (SELECT P.*, Sin(([Meine Breite] - B) * Atn(1) / 90) * Sin(([Meine Breite] - B) * Atn(1) / 90)
     + Cos([Meine Breite] * Atn(1) / 45) * Cos(B * Atn(1) / 45) * Sin(([Meine Länge] - L) * Atn(1) / 90) * Sin(([Meine Länge] - L) * Atn(1) / 90) AS Hav
   FROM (SELECT detail1.*, IIf(DetailBreiteDir = ''S'', -1, 1) * DetailBreiteGrad AS B,
                IIf(DetailLaengeDir = ''W'', -1, 1) * DetailLaengeGrad AS L FROM detail1) AS P) AS H');
INSERT INTO MSysAbfragen VALUES ('DetailAlph', 'SELECT * FROM DetailEntfernung ORDER BY DetailBezeichnung');
INSERT INTO MSysAbfragen VALUES ('DetailEntf', 'SELECT * FROM DetailEntfernung ORDER BY Entfernung');
