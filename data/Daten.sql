-- Daten.mdb (Access) as an SQLite script: the Jet stand-in (stubs/Jet) makes the database from it where the file
-- is missing (also daten.mdb: Windows does not tell the names apart). The staff; the orders with their recipients,
-- their lines, the articles, and the query RechnungsAbfrage (the invoice rows of an order) as a view. Made-up rows.
CREATE TABLE Personal (
  PersonalNr INTEGER PRIMARY KEY AUTOINCREMENT,
  Nachname VARCHAR(20) NOT NULL,
  Vorname VARCHAR(10) NOT NULL,
  Funktion VARCHAR(30),
  Geburtsdatum DATETIME,
  Monatsgehalt CURRENCY,
  Foto VARCHAR(255));
INSERT INTO Personal VALUES (1, 'Berger', 'Anna', 'Vertriebsleiterin', '1968-12-08 00:00:00', 4850, 'Berger.png');
INSERT INTO Personal VALUES (2, 'Krause', 'Jonas', 'Vertriebsmitarbeiter', '1975-03-05 00:00:00', 3120.5, 'Krause.png');
INSERT INTO Personal VALUES (3, 'Lindner', 'Marta', 'Assistentin', '1982-07-19 00:00:00', 2680, 'Lindner.png');
INSERT INTO Personal VALUES (4, 'Ostrowski', 'Paul', 'Vertriebsmitarbeiter', '1979-11-30 00:00:00', 3010, 'Ostrowski.png');

CREATE TABLE Artikel (
  ArtikelNr INTEGER PRIMARY KEY AUTOINCREMENT,
  Artikelname VARCHAR(40) NOT NULL,
  Einzelpreis CURRENCY);
INSERT INTO Artikel VALUES (1, 'Apfelsaft', 2.5);
INSERT INTO Artikel VALUES (2, 'Bergkäse', 14.9);
INSERT INTO Artikel VALUES (3, 'Honig', 6.75);
INSERT INTO Artikel VALUES (4, 'Kaffee', 9.95);

CREATE TABLE Bestellungen (
  BestellNr INTEGER PRIMARY KEY AUTOINCREMENT,
  KundenCode VARCHAR(5),
  Bestelldatum DATETIME,
  Versanddatum DATETIME,
  Empfaenger VARCHAR(40),
  Strasse VARCHAR(60),
  Ort VARCHAR(15),
  PLZ VARCHAR(10));
INSERT INTO Bestellungen VALUES (10248, 'ALPHA', '2024-03-04 00:00:00', '2024-03-06 00:00:00', 'Alpha Handel GmbH', 'Hafenstr. 12', 'Hamburg', '20457');
INSERT INTO Bestellungen VALUES (10249, 'DELTA', '2024-03-05 00:00:00', '2024-03-11 00:00:00', 'Delta Feinkost', 'Marktplatz 4', 'München', '80331');
INSERT INTO Bestellungen VALUES (10250, 'FELIX', '2024-03-08 00:00:00', '2024-03-12 00:00:00', 'Felix Lebensmittel', 'Lindenallee 8', 'Köln', '50667');

CREATE TABLE Bestelldetails (
  BestellNr INTEGER NOT NULL REFERENCES Bestellungen (BestellNr),
  ArtikelNr INTEGER NOT NULL REFERENCES Artikel (ArtikelNr),
  Einzelpreis CURRENCY,
  Anzahl SMALLINT,
  PRIMARY KEY (BestellNr, ArtikelNr));
INSERT INTO Bestelldetails VALUES (10248, 1, 2.5, 12);
INSERT INTO Bestelldetails VALUES (10248, 3, 6.75, 4);
INSERT INTO Bestelldetails VALUES (10249, 2, 14.9, 3);
INSERT INTO Bestelldetails VALUES (10250, 4, 9.95, 10);
INSERT INTO Bestelldetails VALUES (10250, 1, 2.5, 6);
INSERT INTO Bestelldetails VALUES (10250, 2, 14.9, 1);

CREATE VIEW RechnungsAbfrage AS
  SELECT Bestellungen.BestellNr, Bestellungen.KundenCode, Bestellungen.Versanddatum, Bestellungen.Empfaenger,
         Bestellungen.Strasse, Bestellungen.Ort, Bestellungen.PLZ, Bestelldetails.ArtikelNr, Artikel.Artikelname,
         Bestelldetails.Einzelpreis, Bestelldetails.Anzahl
  FROM (Bestellungen INNER JOIN Bestelldetails ON Bestellungen.BestellNr = Bestelldetails.BestellNr)
       INNER JOIN Artikel ON Bestelldetails.ArtikelNr = Artikel.ArtikelNr;
