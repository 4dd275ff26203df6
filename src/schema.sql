-- The database of the program, with its fixed rows. Make a database file from it with
-- sqlite3 pension.accdb < schema.sql
CREATE TABLE Persoenliche_Daten (ID INTEGER PRIMARY KEY, Hotel TEXT, VorNachname TEXT, Strasse TEXT, Ort TEXT, Tel TEXT, Email TEXT, Homepage TEXT, Bank TEXT, Iban TEXT, Bic TEXT, Uid TEXT);
INSERT INTO Persoenliche_Daten VALUES (1, '', '', '', '', '', '', '', '', '', '', '');

CREATE TABLE Zusatzpreise (ID INTEGER PRIMARY KEY, Kurtaxe DOUBLE, Hund DOUBLE, Umsatzsteuer DOUBLE);
INSERT INTO Zusatzpreise VALUES (1, 0, 0, 0);

CREATE TABLE Zimmer (ZimmerID INTEGER PRIMARY KEY, Zimmer TEXT, PreisproPerson DOUBLE, MaxPersonen DOUBLE, EZZuschlag DOUBLE);
INSERT INTO Zimmer VALUES (1, 'Zimmer 1', 0, 2, 0), (2, 'Zimmer 2', 0, 2, 0), (3, 'Zimmer 3', 0, 2, 0), (4, 'Zimmer 4', 0, 2, 0),
    (5, 'Zimmer 5', 0, 2, 0), (6, 'Zimmer 6', 0, 2, 0), (7, 'Zimmer 7', 0, 2, 0), (8, 'Zimmer 8', 0, 2, 0),
    (9, 'Zimmer 9', 0, 2, 0), (10, 'Zimmer 10', 0, 2, 0), (11, 'Zimmer 11', 0, 2, 0), (12, 'Zimmer 12', 0, 2, 0),
    (13, 'Zimmer 13/1', 0, 2, 0), (14, 'Zimmer 13/2', 0, 2, 0);

CREATE TABLE Plattformdata (ID INTEGER PRIMARY KEY, Plattform TEXT, Firmenname TEXT, Strasse TEXT, Ort TEXT, Land TEXT, Email TEXT, Telefonnummer TEXT, Zahlungsfrist INTEGER);

CREATE TABLE offene_Buchungen (ID INTEGER PRIMARY KEY, Anreise DATETIME, Abreise DATETIME, ZimmerID INTEGER, Naechte INTEGER,
    Vorname TEXT, Nachname TEXT, Personen INTEGER, Zimmerpreis DOUBLE, EZ_Zuschlag DOUBLE, Haustier DOUBLE, Sonstpreis DOUBLE,
    Preisexkl DOUBLE, Preisinkl DOUBLE, Strasse TEXT, HausNr TEXT, PLZ TEXT, Ort TEXT, Email TEXT, Tel TEXT, Plattform TEXT,
    Vorgangsnummer TEXT, Rechnung BOOLEAN DEFAULT FALSE);

-- Datum holds comma-separated entries: a room as name.month.year ("Eins.3.2024") and days as
-- day.month.year ("5.3.2024").
CREATE TABLE reservierung (ID INTEGER PRIMARY KEY, Datum TEXT, Storniert TEXT DEFAULT 'nein');
