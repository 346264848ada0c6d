-- The local cache of part 007 (stands in for its SQL Server Compact file): the four tables its sync agent keeps, with
-- the tracking columns of the Compact file that its model maps, empty until the first sync. The sync's client
-- provider reads the local changes through change tracking and keeps its anchors in tables of its own.

CREATE TABLE [Categories] (
    [CategoryID] int IDENTITY(1,1) PRIMARY KEY,
    [CategoryName] nvarchar(15) NOT NULL,
    [Description] ntext NULL,
    [Picture] image NULL,
    [LastEditDate] datetime NULL,
    [CreationDate] datetime NULL,
    [__sysChangeTxBsn] bigint NULL,
    [__sysInsertTxBsn] bigint NULL,
    [__sysTrackingContext] uniqueidentifier NULL)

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
    [Fax] nvarchar(24) NULL,
    [LastEditDate] datetime NULL,
    [CreationDate] datetime NULL,
    [__sysChangeTxBsn] bigint NULL,
    [__sysInsertTxBsn] bigint NULL,
    [__sysTrackingContext] uniqueidentifier NULL)

CREATE TABLE [Orders] (
    [OrderID] int IDENTITY(1,1) PRIMARY KEY,
    [CustomerID] nchar(5) NULL,
    [EmployeeID] int NULL,
    [OrderDate] datetime NULL,
    [RequiredDate] datetime NULL,
    [ShippedDate] datetime NULL,
    [ShipVia] int NULL,
    [Freight] money NULL,
    [ShipName] nvarchar(40) NULL,
    [ShipAddress] nvarchar(60) NULL,
    [ShipCity] nvarchar(15) NULL,
    [ShipRegion] nvarchar(15) NULL,
    [ShipPostalCode] nvarchar(10) NULL,
    [ShipCountry] nvarchar(15) NULL,
    [LastEditDate] datetime NULL,
    [CreationDate] datetime NULL,
    [__sysChangeTxBsn] bigint NULL,
    [__sysInsertTxBsn] bigint NULL,
    [__sysTrackingContext] uniqueidentifier NULL)

CREATE TABLE [Products] (
    [ProductID] int IDENTITY(1,1) PRIMARY KEY,
    [ProductName] nvarchar(40) NOT NULL,
    [SupplierID] int NULL,
    [CategoryID] int NULL,
    [QuantityPerUnit] nvarchar(20) NULL,
    [UnitPrice] money NULL,
    [UnitsInStock] smallint NULL,
    [UnitsOnOrder] smallint NULL,
    [ReorderLevel] smallint NULL,
    [Discontinued] bit NOT NULL,
    [LastEditDate] datetime NULL,
    [CreationDate] datetime NULL,
    [__sysChangeTxBsn] bigint NULL,
    [__sysInsertTxBsn] bigint NULL,
    [__sysTrackingContext] uniqueidentifier NULL)

ALTER TABLE [Categories] ENABLE CHANGE_TRACKING
ALTER TABLE [Customers] ENABLE CHANGE_TRACKING
ALTER TABLE [Orders] ENABLE CHANGE_TRACKING
ALTER TABLE [Products] ENABLE CHANGE_TRACKING
GO
