-- Nordwind.mdb (Access) as an SQLite script: the Jet stand-in (stubs/Jet) makes the database from it
-- where the file is missing. Made-up rows.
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

CREATE TABLE Kunden (
  KundenCode VARCHAR(5) PRIMARY KEY,
  Firma VARCHAR(40) NOT NULL,
  Kontaktperson VARCHAR(30),
  Funktion VARCHAR(30),
  Strasse VARCHAR(60),
  Ort VARCHAR(15),
  Region VARCHAR(15),
  PLZ VARCHAR(10),
  Land VARCHAR(15),
  Telefon VARCHAR(24),
  Telefax VARCHAR(24));
INSERT INTO Kunden VALUES ('ALPHA', 'Alpha Handel GmbH', 'Erika Brandt', 'Inhaberin', 'Hafenstr. 12', 'Hamburg', NULL, '20457', 'Deutschland', '040-551230', NULL);
INSERT INTO Kunden VALUES ('BRIDG', 'Bridge Street Traders', 'Oliver Hunt', 'Einkäufer', '14 Bridge Street', 'London', NULL, 'SE1 9AA', 'Großbritannien', '(020) 555-0114', NULL);
INSERT INTO Kunden VALUES ('CEDAR', 'Cedar & Sons', 'Grace Miller', 'Geschäftsführerin', '3 Cedar Row', 'London', NULL, 'N1 7GU', 'Großbritannien', '(020) 555-0172', '(020) 555-0173');
INSERT INTO Kunden VALUES ('DELTA', 'Delta Feinkost', 'Karl Vogt', 'Einkaufsleiter', 'Marktplatz 4', 'München', 'Bayern', '80331', 'Deutschland', '089-224410', NULL);
INSERT INTO Kunden VALUES ('EAGLE', 'Eagle Imports Ltd.', 'Sarah Cole', 'Vertriebsleiterin', '27 King''s Road', 'London', NULL, 'SW3 4RP', 'Großbritannien', '(020) 555-0190', NULL);
INSERT INTO Kunden VALUES ('FELIX', 'Felix Lebensmittel', 'Nina Roth', 'Inhaberin', 'Lindenallee 8', 'Köln', NULL, '50667', 'Deutschland', '0221-998877', NULL);

CREATE TABLE Artikel (
  ArtikelNr INTEGER PRIMARY KEY AUTOINCREMENT,
  Artikelname VARCHAR(40) NOT NULL,
  Einzelpreis CURRENCY,
  Mindestbestand SMALLINT);
INSERT INTO Artikel VALUES (1, 'Apfelsaft', 2.5, 10);
INSERT INTO Artikel VALUES (2, 'Bergkäse', 14.9, 5);
INSERT INTO Artikel VALUES (3, 'Honig', 6.75, 8);
INSERT INTO Artikel VALUES (4, 'Kaffee', 9.95, 20);
INSERT INTO Artikel VALUES (5, 'Zwieback', 1.8, 15);

CREATE TABLE Bestellungen (
  BestellNr INTEGER PRIMARY KEY AUTOINCREMENT,
  KundenCode VARCHAR(5) REFERENCES Kunden (KundenCode),
  PersonalNr INTEGER REFERENCES Personal (PersonalNr),
  Bestelldatum DATETIME,
  Versanddatum DATETIME);
INSERT INTO Bestellungen VALUES (10248, 'ALPHA', 1, '2024-03-04 00:00:00', '2024-03-06 00:00:00');
INSERT INTO Bestellungen VALUES (10249, 'BRIDG', 2, '2024-03-05 00:00:00', '2024-03-11 00:00:00');
INSERT INTO Bestellungen VALUES (10250, 'ALPHA', 4, '2024-03-08 00:00:00', '2024-03-12 00:00:00');
INSERT INTO Bestellungen VALUES (10251, 'DELTA', 2, '2024-03-08 00:00:00', NULL);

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
INSERT INTO Bestelldetails VALUES (10250, 5, 1.8, 6);
INSERT INTO Bestelldetails VALUES (10251, 1, 2.5, 24);
