-- The part of Northwind's schema that the program reads, for MariaDB.
CREATE TABLE IF NOT EXISTS Employees (
  EmployeeID INT NOT NULL AUTO_INCREMENT,
  FirstName VARCHAR(10) NOT NULL,
  CONSTRAINT PK_Employees PRIMARY KEY (EmployeeID)
);

CREATE TABLE IF NOT EXISTS Territories (
  TerritoryID VARCHAR(20) NOT NULL,
  TerritoryDescription VARCHAR(50) NOT NULL,
  CONSTRAINT PK_Territories PRIMARY KEY (TerritoryID)
);

CREATE TABLE IF NOT EXISTS EmployeeTerritories (
  EmployeeID INT NOT NULL,
  TerritoryID VARCHAR(20) NOT NULL,
  CONSTRAINT PK_EmployeeTerritories PRIMARY KEY (EmployeeID, TerritoryID),
  CONSTRAINT FK_EmployeeTerritories_Employees FOREIGN KEY (EmployeeID) REFERENCES Employees (EmployeeID),
  CONSTRAINT FK_EmployeeTerritories_Territories FOREIGN KEY (TerritoryID) REFERENCES Territories (TerritoryID)
);
