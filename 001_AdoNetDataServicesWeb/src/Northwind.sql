-- Northwind database for the data service: schema and a few rows of every table.
-- Loaded afresh by the start and test scripts: mysql -u root < Northwind.sql
DROP DATABASE IF EXISTS northwind;
CREATE DATABASE northwind CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'northwind'@'localhost' IDENTIFIED BY 'northwind';
CREATE USER IF NOT EXISTS 'northwind'@'127.0.0.1' IDENTIFIED BY 'northwind';
GRANT ALL ON northwind.* TO 'northwind'@'localhost';
GRANT ALL ON northwind.* TO 'northwind'@'127.0.0.1';
USE northwind;

CREATE TABLE Categories (
  CategoryID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CategoryName varchar(15) NOT NULL,
  Description mediumtext NULL,
  Picture longblob NULL
) ENGINE=InnoDB;

CREATE TABLE CustomerDemographics (
  CustomerTypeID varchar(10) NOT NULL PRIMARY KEY,
  CustomerDesc mediumtext NULL
) ENGINE=InnoDB;

CREATE TABLE Customers (
  CustomerID varchar(5) NOT NULL PRIMARY KEY,
  CompanyName varchar(40) NOT NULL,
  ContactName varchar(30) NULL,
  ContactTitle varchar(30) NULL,
  Address varchar(60) NULL,
  City varchar(15) NULL,
  Region varchar(15) NULL,
  PostalCode varchar(10) NULL,
  Country varchar(15) NULL,
  Phone varchar(24) NULL,
  Fax varchar(24) NULL
) ENGINE=InnoDB;

CREATE TABLE CustomerCustomerDemo (
  CustomerID varchar(5) NOT NULL,
  CustomerTypeID varchar(10) NOT NULL,
  PRIMARY KEY (CustomerID, CustomerTypeID),
  CONSTRAINT FK_CustomerCustomerDemo_Customers FOREIGN KEY (CustomerID) REFERENCES Customers (CustomerID),
  CONSTRAINT FK_CustomerCustomerDemo FOREIGN KEY (CustomerTypeID) REFERENCES CustomerDemographics (CustomerTypeID)
) ENGINE=InnoDB;

CREATE TABLE Employees (
  EmployeeID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  LastName varchar(20) NOT NULL,
  FirstName varchar(10) NOT NULL,
  Title varchar(30) NULL,
  TitleOfCourtesy varchar(25) NULL,
  BirthDate datetime NULL,
  HireDate datetime NULL,
  Address varchar(60) NULL,
  City varchar(15) NULL,
  Region varchar(15) NULL,
  PostalCode varchar(10) NULL,
  Country varchar(15) NULL,
  HomePhone varchar(24) NULL,
  Extension varchar(4) NULL,
  Photo longblob NULL,
  Notes mediumtext NULL,
  ReportsTo int NULL,
  PhotoPath varchar(255) NULL,
  CONSTRAINT FK_Employees_Employees FOREIGN KEY (ReportsTo) REFERENCES Employees (EmployeeID)
) ENGINE=InnoDB;

CREATE TABLE Region (
  RegionID int NOT NULL PRIMARY KEY,
  RegionDescription varchar(50) NOT NULL
) ENGINE=InnoDB;

CREATE TABLE Territories (
  TerritoryID varchar(20) NOT NULL PRIMARY KEY,
  TerritoryDescription varchar(50) NOT NULL,
  RegionID int NOT NULL,
  CONSTRAINT FK_Territories_Region FOREIGN KEY (RegionID) REFERENCES Region (RegionID)
) ENGINE=InnoDB;

CREATE TABLE EmployeeTerritories (
  EmployeeID int NOT NULL,
  TerritoryID varchar(20) NOT NULL,
  PRIMARY KEY (EmployeeID, TerritoryID),
  CONSTRAINT FK_EmployeeTerritories_Employees FOREIGN KEY (EmployeeID) REFERENCES Employees (EmployeeID),
  CONSTRAINT FK_EmployeeTerritories_Territories FOREIGN KEY (TerritoryID) REFERENCES Territories (TerritoryID)
) ENGINE=InnoDB;

CREATE TABLE Shippers (
  ShipperID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CompanyName varchar(40) NOT NULL,
  Phone varchar(24) NULL
) ENGINE=InnoDB;

CREATE TABLE Suppliers (
  SupplierID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CompanyName varchar(40) NOT NULL,
  ContactName varchar(30) NULL,
  ContactTitle varchar(30) NULL,
  Address varchar(60) NULL,
  City varchar(15) NULL,
  Region varchar(15) NULL,
  PostalCode varchar(10) NULL,
  Country varchar(15) NULL,
  Phone varchar(24) NULL,
  Fax varchar(24) NULL,
  HomePage mediumtext NULL
) ENGINE=InnoDB;

CREATE TABLE Products (
  ProductID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ProductName varchar(40) NOT NULL,
  SupplierID int NULL,
  CategoryID int NULL,
  QuantityPerUnit varchar(20) NULL,
  UnitPrice decimal(19,4) NULL DEFAULT 0,
  UnitsInStock smallint NULL DEFAULT 0,
  UnitsOnOrder smallint NULL DEFAULT 0,
  ReorderLevel smallint NULL DEFAULT 0,
  Discontinued tinyint(1) NOT NULL DEFAULT 0,
  CONSTRAINT FK_Products_Categories FOREIGN KEY (CategoryID) REFERENCES Categories (CategoryID),
  CONSTRAINT FK_Products_Suppliers FOREIGN KEY (SupplierID) REFERENCES Suppliers (SupplierID)
) ENGINE=InnoDB;

CREATE TABLE Orders (
  OrderID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CustomerID varchar(5) NULL,
  EmployeeID int NULL,
  OrderDate datetime NULL,
  RequiredDate datetime NULL,
  ShippedDate datetime NULL,
  ShipVia int NULL,
  Freight decimal(19,4) NULL DEFAULT 0,
  ShipName varchar(40) NULL,
  ShipAddress varchar(60) NULL,
  ShipCity varchar(15) NULL,
  ShipRegion varchar(15) NULL,
  ShipPostalCode varchar(10) NULL,
  ShipCountry varchar(15) NULL,
  CONSTRAINT FK_Orders_Customers FOREIGN KEY (CustomerID) REFERENCES Customers (CustomerID),
  CONSTRAINT FK_Orders_Employees FOREIGN KEY (EmployeeID) REFERENCES Employees (EmployeeID),
  CONSTRAINT FK_Orders_Shippers FOREIGN KEY (ShipVia) REFERENCES Shippers (ShipperID)
) ENGINE=InnoDB;

CREATE TABLE `Order Details` (
  OrderID int NOT NULL,
  ProductID int NOT NULL,
  UnitPrice decimal(19,4) NOT NULL DEFAULT 0,
  Quantity smallint NOT NULL DEFAULT 1,
  Discount float NOT NULL DEFAULT 0,
  PRIMARY KEY (OrderID, ProductID),
  CONSTRAINT FK_Order_Details_Orders FOREIGN KEY (OrderID) REFERENCES Orders (OrderID),
  CONSTRAINT FK_Order_Details_Products FOREIGN KEY (ProductID) REFERENCES Products (ProductID)
) ENGINE=InnoDB;

INSERT INTO Categories (CategoryID, CategoryName, Description) VALUES
  (1, 'Beverages', 'Soft drinks, coffees, teas, beers, and ales'),
  (2, 'Condiments', 'Sweet and savory sauces, relishes, spreads, and seasonings');

INSERT INTO CustomerDemographics (CustomerTypeID, CustomerDesc) VALUES
  ('RETAIL', 'Retail customers');

INSERT INTO Customers (CustomerID, CompanyName, ContactName, ContactTitle, Address, City, Region, PostalCode, Country, Phone, Fax) VALUES
  ('ALFKI', 'Alfreds Futterkiste', 'Maria Anders', 'Sales Representative', 'Obere Str. 57', 'Berlin', NULL, '12209', 'Germany', '030-0074321', '030-0076545'),
  ('ANATR', 'Ana Trujillo Emparedados y helados', 'Ana Trujillo', 'Owner', 'Avda. de la Constitucion 2222', 'Mexico D.F.', NULL, '05021', 'Mexico', '(5) 555-4729', '(5) 555-3745');

INSERT INTO CustomerCustomerDemo (CustomerID, CustomerTypeID) VALUES ('ALFKI', 'RETAIL');

INSERT INTO Employees (EmployeeID, LastName, FirstName, Title, TitleOfCourtesy, BirthDate, HireDate, City, Country, ReportsTo) VALUES
  (2, 'Fuller', 'Andrew', 'Vice President, Sales', 'Dr.', '1952-02-19', '1992-08-14', 'Tacoma', 'USA', NULL),
  (1, 'Davolio', 'Nancy', 'Sales Representative', 'Ms.', '1948-12-08', '1992-05-01', 'Seattle', 'USA', 2);

INSERT INTO Region (RegionID, RegionDescription) VALUES (1, 'Eastern'), (2, 'Western');

INSERT INTO Territories (TerritoryID, TerritoryDescription, RegionID) VALUES
  ('01581', 'Westboro', 1),
  ('98004', 'Bellevue', 2);

INSERT INTO EmployeeTerritories (EmployeeID, TerritoryID) VALUES (1, '98004'), (2, '01581');

INSERT INTO Shippers (ShipperID, CompanyName, Phone) VALUES
  (1, 'Speedy Express', '(503) 555-9831'),
  (2, 'United Package', '(503) 555-3199');

INSERT INTO Suppliers (SupplierID, CompanyName, ContactName, City, Country) VALUES
  (1, 'Exotic Liquids', 'Charlotte Cooper', 'London', 'UK'),
  (2, 'New Orleans Cajun Delights', 'Shelley Burke', 'New Orleans', 'USA');

INSERT INTO Products (ProductID, ProductName, SupplierID, CategoryID, QuantityPerUnit, UnitPrice, UnitsInStock, UnitsOnOrder, ReorderLevel, Discontinued) VALUES
  (1, 'Chai', 1, 1, '10 boxes x 20 bags', 18.0000, 39, 0, 10, 0),
  (2, 'Chang', 1, 1, '24 - 12 oz bottles', 19.0000, 17, 40, 25, 0),
  (3, 'Aniseed Syrup', 1, 2, '12 - 550 ml bottles', 10.0000, 13, 70, 25, 0),
  (4, 'Chef Anton''s Cajun Seasoning', 2, 2, '48 - 6 oz jars', 22.0000, 53, 0, 0, 0);

INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, RequiredDate, ShippedDate, ShipVia, Freight, ShipName, ShipAddress, ShipCity, ShipRegion, ShipPostalCode, ShipCountry) VALUES
  (10248, 'ALFKI', 1, '1996-07-04', '1996-08-01', '1996-07-16', 1, 32.3800, 'Alfreds Futterkiste', 'Obere Str. 57', 'Berlin', NULL, '12209', 'Germany'),
  (10249, 'ANATR', 2, '1996-07-05', '1996-08-16', '1996-07-10', 2, 11.6100, 'Ana Trujillo Emparedados y helados', 'Avda. de la Constitucion 2222', 'Mexico D.F.', NULL, '05021', 'Mexico');

INSERT INTO `Order Details` (OrderID, ProductID, UnitPrice, Quantity, Discount) VALUES
  (10248, 1, 14.4000, 12, 0),
  (10248, 2, 15.2000, 10, 0),
  (10249, 2, 15.2000, 9, 0.05);
