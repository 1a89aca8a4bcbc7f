-- Logbuch (LogVorlage.mdb und Log_Standard.mdb): Tabellen eines Logbuchs und die Tagesabfragen V_*,
-- die nach [Datumauswahl] (Text ddMMyyyy) filtern. Zeitstempel sind Text yyyyMMddHHmmss.
CREATE TABLE MSysAbfragen (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL);

CREATE TABLE GPRMC (ID INTEGER PRIMARY KEY AUTOINCREMENT, TimeStamp_T TEXT, TimeStampUTC_T TEXT, Datum TEXT, Uhrzeit TEXT,
  Status TEXT, Breite TEXT, BreiteDir TEXT, Laenge TEXT, LaengeDir TEXT, Speed TEXT, Heading TEXT, MagVar TEXT, MagRef TEXT,
  Art TEXT, GPS BIT DEFAULT 0, TrackKennung INTEGER DEFAULT 0);
CREATE INDEX GPRMC_Datum ON GPRMC (Datum);
CREATE TABLE Nautik (ID INTEGER PRIMARY KEY AUTOINCREMENT, Datum TEXT, TimeStampUTC_T TEXT, TimeStamp_T TEXT, Lat TEXT, LatDir TEXT,
  [Long] TEXT, LongDir TEXT, KueG TEXT, VueG TEXT, Bemerkung TEXT, Segel TEXT, Art TEXT, Status TEXT);
CREATE TABLE Wetter (ID INTEGER PRIMARY KEY AUTOINCREMENT, Datum TEXT, TimeStampUTC_T TEXT, TimeStamp_T TEXT, Windstaerke_ms DOUBLE,
  Windrichtung DOUBLE, Luftfeuchte DOUBLE, Luftdruck DOUBLE, Temperatur DOUBLE, Seegang TEXT, Sicht TEXT, Bewoelkung TEXT, Kommentar TEXT);
CREATE TABLE Technik (ID INTEGER PRIMARY KEY AUTOINCREMENT, Datum TEXT, TimeStampUTC_T TEXT, TimeStamp_T TEXT, Kommentar TEXT,
  Chk_Motoroel BIT DEFAULT 0, Chk_Getriebeoel BIT DEFAULT 0, Chk_Keilriemen BIT DEFAULT 0, Chk_Dichtigkeit BIT DEFAULT 0, Chk_Ruderanlage BIT DEFAULT 0, Chk_Laternen BIT DEFAULT 0, Chk_Batterie BIT DEFAULT 0, Chk_Seenotsignale BIT DEFAULT 0, Chk_Rettungskragen BIT DEFAULT 0, Chk_Rettungswesten BIT DEFAULT 0, Chk_StehendesGut BIT DEFAULT 0, Chk_LaufendesGut BIT DEFAULT 0,
  Uebertrag_Wasser TEXT, Uebertrag_Diesel TEXT, Uebertrag_Gas TEXT, Uebertrag_Benzin TEXT, Uebertrag_Spiritus TEXT, Uebertrag_Petrolium TEXT, Uebertrag_Zweitaktoel TEXT,
  Verbrauch_Wasser TEXT, Verbrauch_Diesel TEXT, Verbrauch_Gas TEXT, Verbrauch_Benzin TEXT, Verbrauch_Spiritus TEXT, Verbrauch_Petrolium TEXT, Verbrauch_Zweitaktoel TEXT,
  Betankung_Wasser TEXT, Betankung_Diesel TEXT, Betankung_Gas TEXT, Betankung_Benzin TEXT, Betankung_Spiritus TEXT, Betankung_Petrolium TEXT, Betankung_Zweitaktoel TEXT,
  Bestand_Wasser TEXT, Bestand_Diesel TEXT, Bestand_Gas TEXT, Bestand_Benzin TEXT, Bestand_Spiritus TEXT, Bestand_Petrolium TEXT, Bestand_Zweitaktoel TEXT);
CREATE TABLE Ereignisse (ID INTEGER PRIMARY KEY AUTOINCREMENT, Eintrag TEXT, Datum TEXT, TimeStampUTC_T TEXT, TimeStamp_T TEXT);
CREATE TABLE Allgemein (Name TEXT, Yachtdaten TEXT, Versicherung TEXT, Eigner TEXT, Motor TEXT, nurMotor BIT DEFAULT 0,
  Medium_1 BIT DEFAULT 1, Medium_2 BIT DEFAULT 1, Medium_3 BIT DEFAULT 1, Medium_4 BIT DEFAULT 1, Medium_5 BIT DEFAULT 1, Medium_6 BIT DEFAULT 1, Medium_7 BIT DEFAULT 1);
CREATE TABLE Polardiagramm (ID INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT, Laenge DOUBLE, Kommentar TEXT);
CREATE TABLE Polarpunkte (DiagrammID INTEGER, Nr INTEGER, V_Wind DOUBLE, Phi_Wind DOUBLE, V_Schiff DOUBLE);

-- Allgemein hat genau eine Zeile (Yachtdaten des Logbuchs), die frmService liest und fortschreibt
INSERT INTO Allgemein DEFAULT VALUES;
INSERT INTO MSysAbfragen VALUES ('V_GPRMC', 'PARAMETERS Datumauswahl Text; SELECT * FROM GPRMC WHERE Datum = [Datumauswahl] ORDER BY ID');
INSERT INTO MSysAbfragen VALUES ('V_Nautik', 'PARAMETERS Datumauswahl Text; SELECT * FROM Nautik WHERE Datum = [Datumauswahl] ORDER BY ID');
INSERT INTO MSysAbfragen VALUES ('V_Wetter', 'PARAMETERS Datumauswahl Text; SELECT * FROM Wetter WHERE Datum = [Datumauswahl] ORDER BY ID');
INSERT INTO MSysAbfragen VALUES ('V_Technik', 'PARAMETERS Datumauswahl Text; SELECT * FROM Technik WHERE Datum = [Datumauswahl] ORDER BY ID');
INSERT INTO MSysAbfragen VALUES ('V_Ereignisse', 'PARAMETERS Datumauswahl Text; SELECT * FROM Ereignisse WHERE Datum = [Datumauswahl] ORDER BY ID');
