-- Northwind for the SQL Server stand-in (stubs/SqlServer): the tables as the parts and their models name them, with a
-- few made-up rows, and the stored procedure "Sales by Year". T-SQL batches, split at GO lines; the stand-in makes
-- an SQLite file from them and keeps each procedure as its CREATE text.

CREATE TABLE [Categories] (
    [CategoryID] int IDENTITY(1,1) PRIMARY KEY,
    [CategoryName] nvarchar(15) NOT NULL,
    [Description] ntext NULL,
    [Picture] image NULL)

CREATE TABLE [Suppliers] (
    [SupplierID] int IDENTITY(1,1) PRIMARY KEY,
    [CompanyName] nvarchar(40) NOT NULL,
    [ContactName] nvarchar(30) NULL,
    [ContactTitle] nvarchar(30) NULL,
    [Address] nvarchar(60) NULL,
    [City] nvarchar(15) NULL,
    [Region] nvarchar(15) NULL,
    [PostalCode] nvarchar(10) NULL,
    [Country] nvarchar(15) NULL,
    [Phone] nvarchar(24) NULL,
    [Fax] nvarchar(24) NULL,
    [HomePage] ntext NULL)

CREATE TABLE [Products] (
    [ProductID] int IDENTITY(1,1) PRIMARY KEY,
    [ProductName] nvarchar(40) NOT NULL,
    [EnglishName] nvarchar(40) NULL,
    [SupplierID] int NULL REFERENCES [Suppliers] ([SupplierID]),
    [CategoryID] int NULL REFERENCES [Categories] ([CategoryID]),
    [QuantityPerUnit] nvarchar(20) NULL,
    [UnitPrice] money NULL DEFAULT 0,
    [UnitsInStock] smallint NULL DEFAULT 0,
    [UnitsOnOrder] smallint NULL DEFAULT 0,
    [ReorderLevel] smallint NULL DEFAULT 0,
    [Discontinued] bit NOT NULL DEFAULT 0)

CREATE TABLE [Region] (
    [RegionID] int NOT NULL PRIMARY KEY,
    [RegionDescription] nchar(50) NOT NULL)

CREATE TABLE [Territories] (
    [TerritoryID] nvarchar(20) NOT NULL PRIMARY KEY,
    [TerritoryDescription] nchar(50) NOT NULL,
    [RegionID] int NOT NULL REFERENCES [Region] ([RegionID]))

CREATE TABLE [Employees] (
    [EmployeeID] int IDENTITY(1,1) PRIMARY KEY,
    [LastName] nvarchar(20) NOT NULL,
    [FirstName] nvarchar(10) NOT NULL,
    [Title] nvarchar(30) NULL,
    [TitleOfCourtesy] nvarchar(25) NULL,
    [BirthDate] datetime NULL,
    [HireDate] datetime NULL,
    [Address] nvarchar(60) NULL,
    [City] nvarchar(15) NULL,
    [Region] nvarchar(15) NULL,
    [PostalCode] nvarchar(10) NULL,
    [Country] nvarchar(15) NULL,
    [HomePhone] nvarchar(24) NULL,
    [Extension] nvarchar(4) NULL,
    [Photo] image NULL,
    [Notes] ntext NULL,
    [ReportsTo] int NULL REFERENCES [Employees] ([EmployeeID]),
    [PhotoPath] nvarchar(255) NULL)

CREATE TABLE [Customers] (
    [CustomerID] nchar(5) NOT NULL PRIMARY KEY,
    [CompanyName] nvarchar(40) NOT NULL,
    [ContactName] nvarchar(30) NULL,
    [ContactTitle] nvarchar(30) NULL,
    [Address] nvarchar(60) NULL,
    [City] nvarchar(15) NULL,
    [Region] nvarchar(15) NULL,
    [PostalCode] nvarchar(10) NULL,
    [Country] nvarchar(15) NULL,
    [Phone] nvarchar(24) NULL,
    [Fax] nvarchar(24) NULL)

CREATE TABLE [Shippers] (
    [ShipperID] int IDENTITY(1,1) PRIMARY KEY,
    [CompanyName] nvarchar(40) NOT NULL,
    [Phone] nvarchar(24) NULL)

CREATE TABLE [Orders] (
    [OrderID] int IDENTITY(1,1) PRIMARY KEY,
    [CustomerID] nchar(5) NULL REFERENCES [Customers] ([CustomerID]),
    [EmployeeID] int NULL REFERENCES [Employees] ([EmployeeID]),
    [OrderDate] datetime NULL,
    [RequiredDate] datetime NULL,
    [ShippedDate] datetime NULL,
    [ShipVia] int NULL REFERENCES [Shippers] ([ShipperID]),
    [Freight] money NULL DEFAULT 0,
    [ShipName] nvarchar(40) NULL,
    [ShipAddress] nvarchar(60) NULL,
    [ShipCity] nvarchar(15) NULL,
    [ShipRegion] nvarchar(15) NULL,
    [ShipPostalCode] nvarchar(10) NULL,
    [ShipCountry] nvarchar(15) NULL)

CREATE TABLE [Order Details] (
    [OrderID] int NOT NULL REFERENCES [Orders] ([OrderID]),
    [ProductID] int NOT NULL REFERENCES [Products] ([ProductID]),
    [UnitPrice] money NOT NULL DEFAULT 0,
    [Quantity] smallint NOT NULL DEFAULT 1,
    [Discount] real NOT NULL DEFAULT 0,
    PRIMARY KEY ([OrderID], [ProductID]))
GO

INSERT INTO [Categories] ([CategoryName], [Description]) VALUES (N'Getränke', N'Säfte, Tee, Kaffee, Bier')
INSERT INTO [Categories] ([CategoryName], [Description]) VALUES (N'Gewürze', N'Senf, Soßen, Würzmittel')
INSERT INTO [Categories] ([CategoryName], [Description]) VALUES (N'Süßwaren', N'Kuchen, Schokolade, Bonbons')
INSERT INTO [Categories] ([CategoryName], [Description]) VALUES (N'Milchprodukte', N'Käse, Butter')

INSERT INTO [Suppliers] ([CompanyName], [ContactName], [City], [Country], [Phone]) VALUES (N'Talmühle Getränke', N'Ina Roth', N'Freiburg', N'Deutschland', N'0761-554433')
INSERT INTO [Suppliers] ([CompanyName], [ContactName], [City], [Country], [Phone]) VALUES (N'Feinkost Amsel', N'Jonas Kehl', N'Leipzig', N'Deutschland', N'0341-778899')
INSERT INTO [Suppliers] ([CompanyName], [ContactName], [City], [Country], [Phone]) VALUES (N'Alpenhof Käserei', N'Vreni Huber', N'Bregenz', N'Österreich', N'05574-2211')

INSERT INTO [Products] ([ProductName], [SupplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [ReorderLevel]) VALUES (N'Apfelschorle', 1, 1, N'12 x 0,7 l', 14.50, 40, 10)
INSERT INTO [Products] ([ProductName], [SupplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [ReorderLevel]) VALUES (N'Kräutertee', 1, 1, N'20 Beutel', 4.20, 75, 20)
INSERT INTO [Products] ([ProductName], [SupplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [ReorderLevel]) VALUES (N'Senf mittelscharf', 2, 2, N'6 Gläser', 9.80, 30, 5)
INSERT INTO [Products] ([ProductName], [SupplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [ReorderLevel]) VALUES (N'Nusskuchen', 2, 3, N'1 Stück', 12.00, 8, 2)
INSERT INTO [Products] ([ProductName], [SupplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [ReorderLevel]) VALUES (N'Bergkäse', 3, 4, N'1 kg', 21.35, 15, 5)
INSERT INTO [Products] ([ProductName], [SupplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [Discontinued]) VALUES (N'Butter', 3, 4, N'10 x 250 g', 18.00, 0, 1)

INSERT INTO [Region] ([RegionID], [RegionDescription]) VALUES (1, N'Nord')
INSERT INTO [Region] ([RegionID], [RegionDescription]) VALUES (2, N'Süd')
INSERT INTO [Territories] ([TerritoryID], [TerritoryDescription], [RegionID]) VALUES (N'20095', N'Hamburg', 1)
INSERT INTO [Territories] ([TerritoryID], [TerritoryDescription], [RegionID]) VALUES (N'80331', N'München', 2)

INSERT INTO [Employees] ([LastName], [FirstName], [Title], [TitleOfCourtesy], [BirthDate], [HireDate], [City], [Country]) VALUES (N'Lindner', N'Petra', N'Vertriebsleiterin', N'Frau', '1961-03-12', '1992-05-01', N'Hamburg', N'Deutschland')
INSERT INTO [Employees] ([LastName], [FirstName], [Title], [TitleOfCourtesy], [BirthDate], [HireDate], [City], [Country], [ReportsTo]) VALUES (N'Brandt', N'Oliver', N'Vertriebsmitarbeiter', N'Herr', '1970-11-02', '1994-08-15', N'München', N'Deutschland', 1)
INSERT INTO [Employees] ([LastName], [FirstName], [Title], [TitleOfCourtesy], [BirthDate], [HireDate], [City], [Country], [ReportsTo]) VALUES (N'Vogt', N'Sabine', N'Vertriebsmitarbeiterin', N'Frau', '1975-06-23', '1999-01-10', N'Köln', N'Deutschland', 1)

INSERT INTO [Customers] ([CustomerID], [CompanyName], [ContactName], [ContactTitle], [City], [PostalCode], [Country], [Phone]) VALUES (N'BAUMH', N'Baumhaus Spielwaren', N'Karl Ebert', N'Inhaber', N'Kassel', N'34117', N'Deutschland', N'0561-123456')
INSERT INTO [Customers] ([CustomerID], [CompanyName], [ContactName], [ContactTitle], [City], [PostalCode], [Country], [Phone]) VALUES (N'FLUSS', N'Flussblick Gasthof', N'Marta Senn', N'Einkauf', N'Passau', N'94032', N'Deutschland', N'0851-445566')
INSERT INTO [Customers] ([CustomerID], [CompanyName], [ContactName], [ContactTitle], [City], [PostalCode], [Country], [Phone]) VALUES (N'GRUEN', N'Grünzeug Markt', N'Timo Rahn', N'Geschäftsführer', N'Bremen', N'28195', N'Deutschland', N'0421-998877')
INSERT INTO [Customers] ([CustomerID], [CompanyName], [ContactName], [ContactTitle], [City], [PostalCode], [Country], [Phone]) VALUES (N'SEEBL', N'Seeblick Café', N'Anna Moser', N'Inhaberin', N'Konstanz', N'78462', N'Deutschland', N'07531-2468')
INSERT INTO [Customers] ([CustomerID], [CompanyName], [ContactName], [ContactTitle], [City], [PostalCode], [Country], [Phone]) VALUES (N'WIENE', N'Wiener Eck', N'Franz Pichler', N'Einkauf', N'Wien', N'1010', N'Österreich', N'01-5123344')

INSERT INTO [Shippers] ([CompanyName], [Phone]) VALUES (N'Blitzkurier', N'040-111222')
INSERT INTO [Shippers] ([CompanyName], [Phone]) VALUES (N'Paketdienst Nord', N'040-333444')
INSERT INTO [Shippers] ([CompanyName], [Phone]) VALUES (N'Spedition Sonne', N'089-555666')

INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'BAUMH', 2, '1996-06-10', '1996-07-08', '1996-06-20', 1, 12.40, N'Baumhaus Spielwaren', N'Kassel', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'FLUSS', 2, '1996-07-03', '1996-07-31', '1996-07-09', 2, 8.75, N'Flussblick Gasthof', N'Passau', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'GRUEN', 3, '1997-02-14', '1997-03-14', '1997-02-20', 3, 21.00, N'Grünzeug Markt', N'Bremen', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'SEEBL', 1, '1998-11-05', '1998-12-03', '1998-11-12', 1, 5.30, N'Seeblick Café', N'Konstanz', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'WIENE', 2, '2001-04-18', '2001-05-16', '2001-04-25', 2, 30.10, N'Wiener Eck', N'Wien', N'Österreich')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'BAUMH', 3, '2003-09-01', '2003-09-29', '2003-09-08', 3, 14.60, N'Baumhaus Spielwaren', N'Kassel', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'FLUSS', 1, '2006-06-20', '2006-07-18', '2006-06-28', 1, 9.90, N'Flussblick Gasthof', N'Passau', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'GRUEN', 2, '2006-11-02', '2006-11-30', '2006-11-10', 2, 17.45, N'Grünzeug Markt', N'Bremen', N'Deutschland')
INSERT INTO [Orders] ([CustomerID], [EmployeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipCity], [ShipCountry]) VALUES (N'SEEBL', 3, '2006-12-18', '2007-01-15', NULL, 3, 6.20, N'Seeblick Café', N'Konstanz', N'Deutschland')

INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (1, 1, 14.50, 10, 0)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (2, 2, 4.20, 20, 0)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (2, 5, 21.35, 4, 0.1)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (3, 3, 9.80, 12, 0)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (4, 4, 12.00, 3, 0.05)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (4, 1, 14.50, 6, 0)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (5, 5, 21.35, 10, 0.15)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (6, 6, 18.00, 5, 0)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (7, 2, 4.20, 50, 0.2)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (8, 3, 9.80, 7, 0)
INSERT INTO [Order Details] ([OrderID], [ProductID], [UnitPrice], [Quantity], [Discount]) VALUES (9, 4, 12.00, 2, 0)
GO

-- Orders shipped from @Beginning_Date to @Ending_Date, each with the sum of its lines.
CREATE PROCEDURE [Sales by Year]
    @Beginning_Date datetime,
    @Ending_Date datetime
AS
SELECT o.ShippedDate, o.OrderID,
       ROUND(SUM(d.UnitPrice * d.Quantity * (1 - d.Discount)), 2) AS Subtotal,
       DATENAME(yy, o.ShippedDate) AS [Year]
FROM Orders o INNER JOIN [Order Details] d ON d.OrderID = o.OrderID
WHERE o.ShippedDate BETWEEN @Beginning_Date AND @Ending_Date
GROUP BY o.ShippedDate, o.OrderID
ORDER BY o.ShippedDate
GO

-- The local cache of part 007 synchronises Categories, Customers, Orders and Products through SQL Server change
-- tracking; its sync adapters also carry each row's LastEditDate and CreationDate.
ALTER TABLE [Categories] ADD [LastEditDate] datetime NULL
ALTER TABLE [Categories] ADD [CreationDate] datetime NULL
ALTER TABLE [Customers] ADD [LastEditDate] datetime NULL
ALTER TABLE [Customers] ADD [CreationDate] datetime NULL
ALTER TABLE [Orders] ADD [LastEditDate] datetime NULL
ALTER TABLE [Orders] ADD [CreationDate] datetime NULL
ALTER TABLE [Products] ADD [LastEditDate] datetime NULL
ALTER TABLE [Products] ADD [CreationDate] datetime NULL
ALTER TABLE [Categories] ENABLE CHANGE_TRACKING
ALTER TABLE [Customers] ENABLE CHANGE_TRACKING
ALTER TABLE [Orders] ENABLE CHANGE_TRACKING
ALTER TABLE [Products] ENABLE CHANGE_TRACKING
GO
