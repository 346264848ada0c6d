-- FirmaSQL (SQL Server) for the SQL Server stand-in (stubs/SqlServer): a small firm's customers, articles and orders,
-- and the database users Buchhalter and Vertrieb. T-SQL batches, split at GO lines. Made-up rows.
CREATE TABLE Kunden (
  KundenNr int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  Firma nvarchar(40) NOT NULL,
  Ort nvarchar(30) NULL)
GO
INSERT INTO Kunden (Firma, Ort) VALUES (N'Gartenbau Huber', N'München')
INSERT INTO Kunden (Firma, Ort) VALUES (N'Schreinerei Vogt', N'Kassel')
INSERT INTO Kunden (Firma, Ort) VALUES (N'Bäckerei Lange', N'Bremen')
GO
CREATE TABLE Artikel (
  ArtikelNr int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  Bezeichnung nvarchar(40) NOT NULL,
  Preis money NOT NULL)
GO
INSERT INTO Artikel (Bezeichnung, Preis) VALUES (N'Schraubensatz', 12.5)
INSERT INTO Artikel (Bezeichnung, Preis) VALUES (N'Werkzeugkoffer', 89)
GO
CREATE TABLE Bestellungen (
  BestellNr int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  KundenNr int NOT NULL REFERENCES Kunden (KundenNr),
  ArtikelNr int NOT NULL REFERENCES Artikel (ArtikelNr),
  Menge int NOT NULL,
  Datum datetime NOT NULL)
GO
INSERT INTO Bestellungen (KundenNr, ArtikelNr, Menge, Datum) VALUES (1, 2, 1, '2008-03-04')
INSERT INTO Bestellungen (KundenNr, ArtikelNr, Menge, Datum) VALUES (3, 1, 4, '2008-03-11')
GO
CREATE USER Buchhalter WITHOUT LOGIN
CREATE USER Vertrieb WITHOUT LOGIN
GO
