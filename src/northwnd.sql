-- Store schema of northwndModel for SQLite. Generated keys are declared int so the provider
-- reads them as Int32; the AFTER INSERT triggers at the end fill them from the row id.
CREATE TABLE Categories (
  CategoryID int PRIMARY KEY,
  CategoryName nvarchar NOT NULL,
  Description nvarchar,
  Picture blob
);
CREATE TABLE CustomerDemographics (
  CustomerTypeID nvarchar NOT NULL,
  CustomerDesc nvarchar,
  PRIMARY KEY (CustomerTypeID)
);
CREATE TABLE Customers (
  CustomerID nvarchar NOT NULL,
  CompanyName nvarchar NOT NULL,
  ContactName nvarchar,
  ContactTitle nvarchar,
  Address nvarchar,
  City nvarchar,
  Region nvarchar,
  PostalCode nvarchar,
  Country nvarchar,
  Phone nvarchar,
  Fax nvarchar,
  PRIMARY KEY (CustomerID)
);
CREATE TABLE Employees (
  EmployeeID int PRIMARY KEY,
  LastName nvarchar NOT NULL,
  FirstName nvarchar NOT NULL,
  Title nvarchar,
  TitleOfCourtesy nvarchar,
  BirthDate datetime,
  HireDate datetime,
  Address nvarchar,
  City nvarchar,
  Region nvarchar,
  PostalCode nvarchar,
  Country nvarchar,
  HomePhone nvarchar,
  Extension nvarchar,
  Photo blob,
  Notes nvarchar,
  ReportsTo int,
  PhotoPath nvarchar,
  FOREIGN KEY (ReportsTo) REFERENCES Employees (EmployeeID)
);
CREATE TABLE Order_Details (
  OrderID int NOT NULL,
  ProductID int NOT NULL,
  UnitPrice decimal NOT NULL,
  Quantity smallint NOT NULL,
  Discount real NOT NULL,
  PRIMARY KEY (OrderID, ProductID),
  FOREIGN KEY (OrderID) REFERENCES Orders (OrderID),
  FOREIGN KEY (ProductID) REFERENCES Products (ProductID)
);
CREATE TABLE Orders (
  OrderID int PRIMARY KEY,
  CustomerID nvarchar,
  EmployeeID int,
  OrderDate datetime,
  RequiredDate datetime,
  ShippedDate datetime,
  ShipVia int,
  Freight decimal,
  ShipName nvarchar,
  ShipAddress nvarchar,
  ShipCity nvarchar,
  ShipRegion nvarchar,
  ShipPostalCode nvarchar,
  ShipCountry nvarchar,
  FOREIGN KEY (EmployeeID) REFERENCES Employees (EmployeeID),
  FOREIGN KEY (ShipVia) REFERENCES Shippers (ShipperID)
);
CREATE TABLE Products (
  ProductID int PRIMARY KEY,
  ProductName nvarchar NOT NULL,
  SupplierID int,
  CategoryID int,
  QuantityPerUnit nvarchar,
  UnitPrice decimal,
  UnitsInStock smallint,
  UnitsOnOrder smallint,
  ReorderLevel smallint,
  Discontinued bit NOT NULL,
  FOREIGN KEY (CategoryID) REFERENCES Categories (CategoryID),
  FOREIGN KEY (SupplierID) REFERENCES Suppliers (SupplierID)
);
CREATE TABLE Regions (
  RegionID nvarchar NOT NULL,
  RegionDescription nvarchar NOT NULL,
  PRIMARY KEY (RegionID)
);
CREATE TABLE Shippers (
  ShipperID int PRIMARY KEY,
  CompanyName nvarchar NOT NULL,
  Phone nvarchar
);
CREATE TABLE Suppliers (
  SupplierID int PRIMARY KEY,
  CompanyName nvarchar NOT NULL,
  ContactName nvarchar,
  ContactTitle nvarchar,
  Address nvarchar,
  City nvarchar,
  Region nvarchar,
  PostalCode nvarchar,
  Country nvarchar,
  Phone nvarchar,
  Fax nvarchar,
  HomePage nvarchar
);
CREATE TABLE sysdiagrams (
  name nvarchar NOT NULL,
  principal_id int NOT NULL,
  diagram_id int PRIMARY KEY,
  version int,
  definition blob
);
CREATE TABLE Territories (
  TerritoryID nvarchar NOT NULL,
  TerritoryDescription nvarchar NOT NULL,
  RegionID nvarchar NOT NULL,
  PRIMARY KEY (TerritoryID)
);
CREATE TABLE CustomerCustomerDemo (
  CustomerID nvarchar NOT NULL REFERENCES Customers (CustomerID),
  CustomerTypeID nvarchar NOT NULL REFERENCES CustomerDemographics (CustomerTypeID),
  PRIMARY KEY (CustomerID, CustomerTypeID)
);
CREATE TABLE EmployeeTerritories (
  EmployeeID int NOT NULL REFERENCES Employees (EmployeeID),
  TerritoryID nvarchar NOT NULL REFERENCES Territories (TerritoryID),
  PRIMARY KEY (EmployeeID, TerritoryID)
);
CREATE TRIGGER Categories_CategoryID AFTER INSERT ON Categories WHEN NEW.CategoryID IS NULL
BEGIN UPDATE Categories SET CategoryID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER Employees_EmployeeID AFTER INSERT ON Employees WHEN NEW.EmployeeID IS NULL
BEGIN UPDATE Employees SET EmployeeID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER Orders_OrderID AFTER INSERT ON Orders WHEN NEW.OrderID IS NULL
BEGIN UPDATE Orders SET OrderID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER Products_ProductID AFTER INSERT ON Products WHEN NEW.ProductID IS NULL
BEGIN UPDATE Products SET ProductID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER Shippers_ShipperID AFTER INSERT ON Shippers WHEN NEW.ShipperID IS NULL
BEGIN UPDATE Shippers SET ShipperID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER Suppliers_SupplierID AFTER INSERT ON Suppliers WHEN NEW.SupplierID IS NULL
BEGIN UPDATE Suppliers SET SupplierID = NEW.rowid WHERE rowid = NEW.rowid; END;
CREATE TRIGGER sysdiagrams_diagram_id AFTER INSERT ON sysdiagrams WHEN NEW.diagram_id IS NULL
BEGIN UPDATE sysdiagrams SET diagram_id = NEW.rowid WHERE rowid = NEW.rowid; END;
