-- EasyPOS master database: the tables and columns that POSitron Setup reads and writes, and the
-- one settings row that company setup fills in. Running it again replaces all data.
DROP TABLE IF EXISTS settings;
DROP TABLE IF EXISTS Inventory;
CREATE TABLE settings (
    CompanyName nvarchar(100) NULL,
    TaxPercent decimal(5, 2) NULL,
    Country nvarchar(100) NULL,
    CompanyAddress nvarchar(255) NULL,
    postcode nvarchar(20) NULL,
    CompanyPhone nvarchar(50) NULL,
    CompanyEmail nvarchar(100) NULL,
    CompanyWebsite nvarchar(100) NULL,
    currency nvarchar(10) NULL,
    applytaxtoall int NULL,
    paypalid nvarchar(100) NULL,
    etnwallett nvarchar(100) NULL,
    creditcardmethod nvarchar(20) NULL,
    cryptoon int NULL,
    eftposon int NULL,
    taxnumber nvarchar(50) NULL,
    expid nvarchar(50) NULL,
    expdate datetime NULL,
    instdate datetime NULL,
    exppwd nvarchar(100) NULL,
    regnumber decimal(18, 0) NULL
);
CREATE TABLE Inventory (
    ItemCode nvarchar(50) NOT NULL,
    Description nvarchar(255) NULL,
    Price decimal(18, 2) NULL,
    Quantity int NULL
);
INSERT INTO settings (regnumber) VALUES (0);
