-- WPundRouten.mdb: Wegpunkte, Routen, Alarmzonen, Textmarken und GRIB-Wetterdaten (Tabellen *_S für Strömung).
CREATE TABLE MSysAbfragen (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL);

-- wp_*_grad: vorzeichenbehaftete Grad; Katalog: Liste "nr/" oder '*' für alle Kataloge
CREATE TABLE Wegpunkte (wp_nummer INTEGER, wp_karte TEXT, wp_name TEXT COLLATE NOCASE,
  wp_breite_g INTEGER, wp_breite_m DOUBLE, wp_breite_grad DOUBLE, wp_breite_dir TEXT,
  wp_laenge_g INTEGER, wp_laenge_m DOUBLE, wp_laenge_grad DOUBLE, wp_laenge_dir TEXT,
  wp_eigene BIT DEFAULT 0, wp_selbst BIT DEFAULT 0, Katalog TEXT);
CREATE TABLE Routen (ID INTEGER PRIMARY KEY AUTOINCREMENT, Bezeichnung TEXT COLLATE NOCASE, Stand DATETIME);
CREATE TABLE Routenpunkte (RouteID INTEGER, WP_Nr INTEGER, Bg DOUBLE, Lg DOUBLE, Bezeichnung TEXT);
CREATE TABLE Alarmzonen (ID INTEGER PRIMARY KEY AUTOINCREMENT, Bezeichnung TEXT, Typ INTEGER);
CREATE TABLE Alarmzonenpunkte (ZoneID INTEGER, Pkt_Nr INTEGER, Bg DOUBLE, Lg DOUBLE);
CREATE TABLE Textmarkierungen (ID INTEGER PRIMARY KEY AUTOINCREMENT, Bezeichnung TEXT, Lg DOUBLE, Bg DOUBLE, Typ INTEGER);

-- GRIB: Zeitpunkte der Vorhersage und Gitterpunkte (x, y = Gitterindex, Lg/Bg in Grad) je Zeitpunkt
CREATE TABLE GRIB_Zeit (ID INTEGER PRIMARY KEY AUTOINCREMENT, DatumZeit DATETIME);
CREATE TABLE GRIB_Daten (ID INTEGER PRIMARY KEY AUTOINCREMENT, DatumZeit DATETIME, x INTEGER, y INTEGER, Lg DOUBLE, Bg DOUBLE,
  Pressure DOUBLE, Temperature DOUBLE, Weather DOUBLE, WindMax DOUBLE, Wind_0 DOUBLE, Wind_1 DOUBLE, WaveMax DOUBLE,
  WavePeriod DOUBLE, WaveDirection DOUBLE, CloudCover DOUBLE, Flow_0 DOUBLE, Flow_1 DOUBLE);
CREATE INDEX GRIB_Daten_Zeit ON GRIB_Daten (DatumZeit);
CREATE TABLE GRIB_Zeit_S (ID INTEGER PRIMARY KEY AUTOINCREMENT, DatumZeit DATETIME);
CREATE TABLE GRIB_Daten_S (ID INTEGER PRIMARY KEY AUTOINCREMENT, DatumZeit DATETIME, x INTEGER, y INTEGER, Lg DOUBLE, Bg DOUBLE,
  Pressure DOUBLE, Temperature DOUBLE, Weather DOUBLE, WindMax DOUBLE, Wind_0 DOUBLE, Wind_1 DOUBLE, WaveMax DOUBLE,
  WavePeriod DOUBLE, WaveDirection DOUBLE, CloudCover DOUBLE, Flow_0 DOUBLE, Flow_1 DOUBLE);
CREATE INDEX GRIB_Daten_S_Zeit ON GRIB_Daten_S (DatumZeit);

-- Eigene Position, Haversine-Hilfswert und Entfernung in sm; Eigene = 'true' lässt nur eigene Punkte zu
INSERT INTO MSysAbfragen VALUES ('WegpunktEntf',
 'PARAMETERS [Meine Länge] Double, [Meine Breite] Double, Fangbereich Double, Eigene Text;
  SELECT * FROM (SELECT *, 5400 / Atn(1) * Atn(Sqr(Hav / (1 - Hav))) AS Entfernung FROM
  (SELECT Wegpunkte.*, Sin(([Meine Breite] - wp_breite_grad) * Atn(1) / 90) * Sin(([Meine Breite] - wp_breite_grad) * Atn(1) / 90)
     + Cos([Meine Breite] * Atn(1) / 45) * Cos(wp_breite_grad * Atn(1) / 45)
     * Sin(([Meine Länge] - wp_laenge_grad) * Atn(1) / 90) * Sin(([Meine Länge] - wp_laenge_grad) * Atn(1) / 90) AS Hav
   FROM Wegpunkte WHERE wp_eigene = True OR [Eigene] <> ''true'') AS H) AS E WHERE Entfernung <= [Fangbereich]');

-- Gitterpunkte im Bereich zu einem Zeitpunkt, Gitterweite DX/DY in Grad
INSERT INTO MSysAbfragen VALUES ('V_GRIB_DatenImBereich',
 'PARAMETERS Lg_OL Double, Lg_UR Double, Bg_OL Double, Bg_UR Double, Zeit DateTime;
  SELECT ID, x, y, Lg, Bg, Pressure, Temperature, Weather, WindMax, Wind_0, Wind_1, WaveMax, WavePeriod, WaveDirection, CloudCover, Flow_0, Flow_1
  FROM GRIB_Daten WHERE Lg BETWEEN [Lg_OL] AND [Lg_UR] AND Bg BETWEEN [Bg_UR] AND [Bg_OL] AND DatumZeit = [Zeit]');
INSERT INTO MSysAbfragen VALUES ('V_GRIB_DX', 'SELECT IIf(Max(x) > Min(x), (Max(Lg) - Min(Lg)) / (Max(x) - Min(x)), Null) AS DX FROM GRIB_Daten');
INSERT INTO MSysAbfragen VALUES ('V_GRIB_DY', 'SELECT IIf(Max(y) > Min(y), (Max(Bg) - Min(Bg)) / (Max(y) - Min(y)), Null) AS DY FROM GRIB_Daten');
INSERT INTO MSysAbfragen VALUES ('V_GRIB_DatenImBereich_S',
 'PARAMETERS Lg_OL Double, Lg_UR Double, Bg_OL Double, Bg_UR Double, Zeit DateTime;
  SELECT ID, x, y, Lg, Bg, Pressure, Temperature, Weather, WindMax, Wind_0, Wind_1, WaveMax, WavePeriod, WaveDirection, CloudCover, Flow_0, Flow_1
  FROM GRIB_Daten_S WHERE Lg BETWEEN [Lg_OL] AND [Lg_UR] AND Bg BETWEEN [Bg_UR] AND [Bg_OL] AND DatumZeit = [Zeit]');
INSERT INTO MSysAbfragen VALUES ('V_GRIB_DX_S', 'SELECT IIf(Max(x) > Min(x), (Max(Lg) - Min(Lg)) / (Max(x) - Min(x)), Null) AS DX FROM GRIB_Daten_S');
INSERT INTO MSysAbfragen VALUES ('V_GRIB_DY_S', 'SELECT IIf(Max(y) > Min(y), (Max(Bg) - Min(Bg)) / (Max(y) - Min(y)), Null) AS DY FROM GRIB_Daten_S');
