-- VereinDB (SQL Server): members, clubs with their chairman and member lists, vehicles (one table:
-- Fahrzeugtyp 1 Kleinwagen, 2 Mittelklasse, 3 Van), TestTabelle, the function TestFunktion and the procedure
-- Mitgliederanzahl. The SQL Server stand-in (stubs/SqlServer) makes the database from this script. Made-up rows.
CREATE TABLE Mitglieder (
  Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  Vorname nvarchar(50) NOT NULL,
  Nachname nvarchar(50) NOT NULL)
GO
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Anna', N'Berger')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Jonas', N'Krause')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Marta', N'Lindner')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Paul', N'Ostrowski')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Gerda', N'Gerber')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Lukas', N'Gebhardt')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Sabine', N'Hoffmann')
INSERT INTO Mitglieder (Vorname, Nachname) VALUES (N'Thomas', N'Richter')
GO
CREATE TABLE Vereine (
  Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  Name nvarchar(50) NULL,
  Strasse nvarchar(50) NULL,
  PLZ nvarchar(10) NULL,
  Ort nvarchar(50) NULL,
  Vorsitzender int NOT NULL REFERENCES Mitglieder (Id))
GO
INSERT INTO Vereine (Name, Strasse, PLZ, Ort, Vorsitzender) VALUES (N'Schachfreunde', N'Turmstraße 8', N'10115', N'Berlin', 1)
INSERT INTO Vereine (Name, Strasse, PLZ, Ort, Vorsitzender) VALUES (N'Kegelclub Alle Neune', N'Bahnhofstraße 2', N'50667', N'Köln', 4)
GO
CREATE TABLE Mitgliedsliste (
  Mitglied int NOT NULL REFERENCES Mitglieder (Id),
  Verein int NOT NULL REFERENCES Vereine (Id),
  PRIMARY KEY (Mitglied, Verein))
GO
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (1, 1)
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (2, 1)
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (5, 1)
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (4, 2)
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (6, 2)
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (7, 2)
INSERT INTO Mitgliedsliste (Mitglied, Verein) VALUES (8, 2)
GO
CREATE TABLE Fahrzeuge (
  Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  Fahrzeugtyp int NOT NULL,
  Bezeichnung nvarchar(50) NULL,
  Sitzplätze int NULL,
  Maximalgewicht int NULL,
  Zuglast int NULL)
GO
INSERT INTO Fahrzeuge (Fahrzeugtyp, Bezeichnung, Sitzplätze, Maximalgewicht, Zuglast) VALUES (1, N'Stadtflitzer', 4, 1200, NULL)
INSERT INTO Fahrzeuge (Fahrzeugtyp, Bezeichnung, Sitzplätze, Maximalgewicht, Zuglast) VALUES (2, N'Reiselimousine', 5, 1900, NULL)
INSERT INTO Fahrzeuge (Fahrzeugtyp, Bezeichnung, Sitzplätze, Maximalgewicht, Zuglast) VALUES (3, N'Vereinsbus', 9, 3200, 2000)
GO
CREATE TABLE TestTabelle (
  Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  Testspalte nvarchar(50) NULL)
GO
INSERT INTO TestTabelle (Testspalte) VALUES (N'erste Zeile')
INSERT INTO TestTabelle (Testspalte) VALUES (N'zweite Zeile')
GO
CREATE TABLE sysdiagrams (
  name nvarchar(128) NOT NULL,
  principal_id int NOT NULL,
  diagram_id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
  version int NULL,
  definition varbinary(max) NULL)
GO
CREATE FUNCTION dbo.TestFunktion (@Vorname nvarchar(50), @Nachname nvarchar(50))
RETURNS nvarchar(101)
AS
BEGIN
  RETURN @Nachname + N', ' + @Vorname
END
GO
CREATE PROCEDURE dbo.Mitgliederanzahl
AS
SELECT COUNT(*) FROM Mitglieder
GO
