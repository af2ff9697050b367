-- CentralDb.mdb, the clients and licence database under the DataPath setting, as a SQLite file
-- (the OleDb replacement in stubs/ opens it as Jet did). The build makes it from this script in
-- the program's data folder when it is not there yet (Directory.Build.targets). Column types
-- carry the Jet names the replacement reads. It holds no licence: a licence is
-- entered in the program.

-- Businesses (ClientType '0') and employees (ClientType '1', EmployerId = the business).
CREATE TABLE ClientData (
    ClientId INTEGER PRIMARY KEY AUTOINCREMENT,
    EmployerId INT,
    ClientType TEXT(50),
    Title TEXT(50),
    FirstName TEXT(50),
    Inital TEXT(50),
    Surname TEXT(50),
    NINO TEXT(50),
    DateOfBirth TEXT(50),
    Male TEXT(50),
    Female TEXT(50),
    Director YESNO NOT NULL DEFAULT 0,
    WorkNumber TEXT(50),
    TaxCode TEXT(50),
    BusName TEXT(50),
    Address TEXT(50),
    Postcode TEXT(50),
    Telephone TEXT(50),
    Fax TEXT(50),
    Email TEXT(50),
    Contact TEXT(50),
    BusCustomer TEXT(50),
    BusSupplier TEXT(50),
    PAYEReference TEXT(20),
    TaxDistrict TEXT(50),
    TaxReference TEXT(50),
    AccountsOffice TEXT(50),
    Memo MEMO,
    PMWClientId INT,
    PMWDataFile TEXT(100)
);

CREATE TABLE Departments (
    DepartmentId INTEGER PRIMARY KEY AUTOINCREMENT,
    DepartmentName TEXT(50),
    EmployerId INT,
    PMWId INT
);

CREATE TABLE ClientDepartments (
    ClientId INT NOT NULL,
    DepartmentId INT NOT NULL,
    PRIMARY KEY (ClientId, DepartmentId)
);

-- The client types that ClientTypes.vb lists (BUSINESS_TYPE "0", EMPLOYEE_TYPE "1").
CREATE TABLE ClientType (
    ClientTypeId INT NOT NULL PRIMARY KEY,
    ClientType TEXT(50)
);
INSERT INTO ClientType (ClientTypeId, ClientType) VALUES (0, 'Business');
INSERT INTO ClientType (ClientTypeId, ClientType) VALUES (1, 'Employee');

CREATE TABLE Product (
    product_id INT NOT NULL PRIMARY KEY,
    product_name TEXT(50),
    product_seed INT
);

-- The program is product 3 (CLicencing(3)). Its seed is not 0: with a seed of 0 the licence check
-- would take the code "00". A licence code is issued for the seed; none is shipped.
INSERT INTO Product (product_id, product_name, product_seed) VALUES (3, 'P11D', 7417);

CREATE TABLE ClientTypeProducts (
    Client_type INT NOT NULL,
    Product_id INT NOT NULL,
    PRIMARY KEY (Client_type, Product_id)
);

CREATE TABLE Organisation (
    Organisation TEXT(255)
);

-- ProductPW holds the startup password, encrypted (Main.WritePassword).
CREATE TABLE Licence (
    licence_id INTEGER PRIMARY KEY AUTOINCREMENT,
    licence_type TEXT(50),
    licence_product_id INT,
    licence_date_entered DATETIME,
    licence_expiry_date DATETIME,
    licence_screens INT,
    licence_limit1 INT,
    licence_limit2 INT,
    licence_limit3 INT,
    licence_authorisation_code TEXT(50),
    ProductPW TEXT(64)
);

CREATE TABLE Registration (
    reg_user_id INT,
    reg_product_id INT,
    reg_date DATETIME
);

-- The saved query CLicencing reads for the number of clients registered to a product.
CREATE VIEW RegistrationCountQuery AS
    SELECT reg_product_id, COUNT(*) AS [Count] FROM Registration GROUP BY reg_product_id;
