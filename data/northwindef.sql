-- northwindef.db: the SQLite database that part 009's northwindEF model maps (one table per entity set,
-- EmployeesTerritories for the many-to-many link, View1 over Categories), with a few made-up rows each.
-- The build of 009 makes northwindef.db from this script beside the program (sqlite3 northwindef.db < northwindef.sql).
PRAGMA foreign_keys = ON;

CREATE TABLE Categories (
    CategoryID INTEGER PRIMARY KEY, CategoryName VARCHAR(15) NOT NULL, Description TEXT, Picture BLOB);
INSERT INTO Categories VALUES (1, 'Getränke', 'Säfte, Tee und Kaffee', NULL);
INSERT INTO Categories VALUES (2, 'Gewürze', 'Senf, Soßen und Würzmittel', NULL);
INSERT INTO Categories VALUES (3, 'Süßwaren', 'Kekse und Schokolade', NULL);

CREATE VIEW View1 AS SELECT CategoryID, CategoryName, Description, Picture FROM Categories;

CREATE TABLE Suppliers (
    SupplierID INTEGER PRIMARY KEY, CompanyName VARCHAR(40) NOT NULL, ContactName VARCHAR(30), ContactTitle VARCHAR(30),
    Address VARCHAR(60), City VARCHAR(15), Region VARCHAR(15), PostalCode VARCHAR(10), Country VARCHAR(15),
    Phone VARCHAR(24), Fax VARCHAR(24), HomePage TEXT);
INSERT INTO Suppliers VALUES (1, 'Mühlenhof Vertrieb', 'Karla Brand', 'Einkauf', 'Am Bach 3', 'Lüneburg', NULL, '21335', 'Deutschland', '04131-1111', NULL, NULL);
INSERT INTO Suppliers VALUES (2, 'Alpenkost', 'Peter Moser', 'Inhaber', 'Talweg 12', 'Innsbruck', 'Tirol', '6020', 'Österreich', '0512-2222', '0512-2223', NULL);

CREATE TABLE Products (
    ProductID INTEGER PRIMARY KEY, ProductName VARCHAR(40) NOT NULL,
    SupplierID INTEGER REFERENCES Suppliers (SupplierID), CategoryID INTEGER REFERENCES Categories (CategoryID),
    QuantityPerUnit VARCHAR(20), UnitPrice DECIMAL, UnitsInStock SMALLINT, UnitsOnOrder SMALLINT, ReorderLevel SMALLINT,
    Discontinued BIT NOT NULL DEFAULT 0, DiscontinuedDate DATETIME);
INSERT INTO Products VALUES (1, 'Apfelsaft naturtrüb', 1, 1, '12 x 1 l', 14.5, 40, 0, 10, 0, NULL);
INSERT INTO Products VALUES (2, 'Bergkräutertee', 2, 1, '20 Beutel', 4.2, 120, 20, 30, 0, NULL);
INSERT INTO Products VALUES (3, 'Feigensenf', 1, 2, '6 Gläser', 23.9, 15, 0, 5, 0, NULL);
INSERT INTO Products VALUES (4, 'Nusskekse', 2, 3, '10 Packungen', 18, 0, 0, 0, 1, '2008-03-31 00:00:00');

CREATE TABLE Regions (RegionID INTEGER PRIMARY KEY, RegionDescription VARCHAR(50) NOT NULL);
INSERT INTO Regions VALUES (1, 'Nord');
INSERT INTO Regions VALUES (2, 'Süd');

CREATE TABLE Territories (
    TerritoryID INTEGER PRIMARY KEY, TerritoryDescription VARCHAR(50) NOT NULL,
    RegionID INTEGER NOT NULL REFERENCES Regions (RegionID));
INSERT INTO Territories VALUES (1, 'Hamburg', 1);
INSERT INTO Territories VALUES (2, 'Bremen', 1);
INSERT INTO Territories VALUES (3, 'München', 2);

CREATE TABLE Customers (
    CustomerID VARCHAR(5) PRIMARY KEY, CompanyName VARCHAR(40) NOT NULL, ContactName VARCHAR(30), ContactTitle VARCHAR(30),
    Address VARCHAR(60), City VARCHAR(15), Region VARCHAR(15), PostalCode VARCHAR(10), Country VARCHAR(15),
    Phone VARCHAR(24), Fax VARCHAR(24));
INSERT INTO Customers VALUES ('KORNA', 'Kornblume Feinkost', 'Jana Kern', 'Inhaberin', 'Marktplatz 1', 'Hamburg', NULL, '20095', 'Deutschland', '040-3333', NULL);
INSERT INTO Customers VALUES ('SEEBL', 'Seeblick Gasthaus', 'Tom Weber', 'Einkauf', 'Uferstraße 8', 'Konstanz', NULL, '78462', 'Deutschland', '07531-4444', '07531-4445');

CREATE TABLE Employees (
    EmployeeID INTEGER PRIMARY KEY, LastName VARCHAR(20) NOT NULL, FirstName VARCHAR(10) NOT NULL, Title VARCHAR(30),
    TitleOfCourtesy VARCHAR(25), BirthDate DATETIME, HireDate DATETIME, Address VARCHAR(60), City VARCHAR(15),
    Region VARCHAR(15), PostalCode VARCHAR(10), Country VARCHAR(15), HomePhone VARCHAR(24), Extension VARCHAR(4),
    Photo BLOB, Notes TEXT, PhotoPath VARCHAR(255));
INSERT INTO Employees VALUES (1, 'Hansen', 'Lena', 'Vertrieb', 'Frau', '1975-04-12 00:00:00', '2005-01-01 00:00:00', 'Lindenweg 4', 'Hamburg', NULL, '20144', 'Deutschland', '040-5555', '101', NULL, NULL, NULL);
INSERT INTO Employees VALUES (2, 'Roth', 'Max', 'Vertrieb', 'Herr', '1980-09-30 00:00:00', '2007-06-15 00:00:00', 'Isarring 9', 'München', NULL, '80805', 'Deutschland', '089-6666', '102', NULL, NULL, NULL);

CREATE TABLE PreviousEmployees (
    EmployeeID INTEGER PRIMARY KEY, LastName VARCHAR(20) NOT NULL, FirstName VARCHAR(10) NOT NULL, Title VARCHAR(30),
    TitleOfCourtesy VARCHAR(25), BirthDate DATETIME, HireDate DATETIME, Address VARCHAR(60), City VARCHAR(15),
    Region VARCHAR(15), PostalCode VARCHAR(10), Country VARCHAR(15), HomePhone VARCHAR(24), Extension VARCHAR(4),
    Photo BLOB, Notes TEXT, PhotoPath VARCHAR(255));
INSERT INTO PreviousEmployees VALUES (9, 'Falk', 'Uwe', 'Lager', 'Herr', '1960-02-01 00:00:00', '1995-03-01 00:00:00', 'Hafenstraße 2', 'Bremen', NULL, '28195', 'Deutschland', '0421-7777', '109', NULL, 'Im Ruhestand', NULL);

CREATE TABLE EmployeesTerritories (
    EmployeeID INTEGER NOT NULL REFERENCES Employees (EmployeeID),
    TerritoryID INTEGER NOT NULL REFERENCES Territories (TerritoryID),
    PRIMARY KEY (EmployeeID, TerritoryID));
INSERT INTO EmployeesTerritories VALUES (1, 1);
INSERT INTO EmployeesTerritories VALUES (1, 2);
INSERT INTO EmployeesTerritories VALUES (2, 3);

CREATE TABLE Orders (
    OrderID INTEGER PRIMARY KEY, CustomerID VARCHAR(5) REFERENCES Customers (CustomerID), EmployeeID INTEGER,
    OrderDate DATETIME, RequiredDate DATETIME, ShippedDate DATETIME, Freight DECIMAL, ShipName VARCHAR(40),
    ShipAddress VARCHAR(60), ShipCity VARCHAR(15), ShipRegion VARCHAR(15), ShipPostalCode VARCHAR(10), ShipCountry VARCHAR(15));
INSERT INTO Orders VALUES (1, 'KORNA', 1, '2008-05-02 00:00:00', '2008-05-16 00:00:00', '2008-05-06 00:00:00', 12.8, 'Kornblume Feinkost', 'Marktplatz 1', 'Hamburg', NULL, '20095', 'Deutschland');
INSERT INTO Orders VALUES (2, 'SEEBL', 2, '2008-05-07 00:00:00', '2008-05-21 00:00:00', NULL, 7.5, 'Seeblick Gasthaus', 'Uferstraße 8', 'Konstanz', NULL, '78462', 'Deutschland');

CREATE TABLE InternationalOrders (
    OrderID INTEGER PRIMARY KEY REFERENCES Orders (OrderID), CustomsDescription VARCHAR(100) NOT NULL, ExciseTax DECIMAL NOT NULL);
INSERT INTO InternationalOrders VALUES (2, 'Lebensmittel, Zollfreigabe Schweiz', 3.4);

CREATE TABLE OrderDetails (
    OrderID INTEGER NOT NULL REFERENCES Orders (OrderID), ProductID INTEGER NOT NULL REFERENCES Products (ProductID),
    UnitPrice DECIMAL NOT NULL, Quantity SMALLINT NOT NULL, Discount REAL NOT NULL DEFAULT 0,
    PRIMARY KEY (OrderID, ProductID));
INSERT INTO OrderDetails VALUES (1, 1, 14.5, 3, 0);
INSERT INTO OrderDetails VALUES (1, 3, 23.9, 1, 0.05);
INSERT INTO OrderDetails VALUES (2, 2, 4.2, 10, 0);
