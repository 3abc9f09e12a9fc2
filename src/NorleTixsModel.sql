-- Tables of NorleTixsModel for MariaDB, and the Bas_Status rows that the screens draw their
-- status name and "R,G,B" colour from.

CREATE TABLE IF NOT EXISTS Users (
    cID INT NOT NULL AUTO_INCREMENT,
    Username VARCHAR(255) NULL,
    Password VARCHAR(255) NULL,
    IsActive TINYINT(1) NULL,
    IsAdmin TINYINT(1) NULL,
    DisplayName VARCHAR(255) NULL,
    PRIMARY KEY (cID)
);

CREATE TABLE IF NOT EXISTS Setup_Location (
    cID INT NOT NULL AUTO_INCREMENT,
    cCity VARCHAR(255) NULL,
    cLocation VARCHAR(255) NULL,
    LocationType VARCHAR(255) NULL,
    AssetCount DECIMAL(18,0) NULL,
    PRIMARY KEY (cID)
);

CREATE TABLE IF NOT EXISTS NorleTixRegister (
    cID BIGINT NOT NULL AUTO_INCREMENT,
    AssetNo VARCHAR(255) NULL,
    MajorCategory VARCHAR(255) NULL,
    MinorCategory VARCHAR(255) NULL,
    Description VARCHAR(255) NULL,
    TagNumber VARCHAR(255) NULL,
    SerialNumber VARCHAR(255) NULL,
    BookType VARCHAR(255) NULL,
    Country VARCHAR(255) NULL,
    Emirates VARCHAR(255) NULL,
    Area VARCHAR(255) NULL,
    Building VARCHAR(255) NULL,
    Floor VARCHAR(255) NULL,
    OfficeNumber VARCHAR(255) NULL,
    Status INT NULL,
    DateReconsile DATETIME NULL,
    ReconsileRemarks VARCHAR(255) NULL,
    IsInfoModified TINYINT(1) NULL,
    NotRequired TINYINT(1) NULL,
    ClientDesc VARCHAR(255) NULL,
    PRIMARY KEY (cID)
);

CREATE TABLE IF NOT EXISTS ReconsileNorleTixRegister (
    cID BIGINT NOT NULL AUTO_INCREMENT,
    RefNumber DECIMAL(18,0) NULL,
    AssetNo VARCHAR(255) NULL,
    MajorCategory VARCHAR(255) NULL,
    MinorCategory VARCHAR(255) NULL,
    Description VARCHAR(255) NULL,
    TagNumber VARCHAR(255) NULL,
    SerialNumber VARCHAR(255) NULL,
    BookType VARCHAR(255) NULL,
    Country VARCHAR(255) NULL,
    Emirates VARCHAR(255) NULL,
    Area VARCHAR(255) NULL,
    Building VARCHAR(255) NULL,
    Floor VARCHAR(255) NULL,
    OfficeNumber VARCHAR(255) NULL,
    Status INT NULL,
    ActionTimeStamp DATETIME NULL,
    Remarks VARCHAR(255) NULL,
    DescriptionWhenCaptured VARCHAR(255) NULL,
    PRIMARY KEY (cID)
);

CREATE TABLE IF NOT EXISTS Setup_AssetCategories (
    cID INT NOT NULL AUTO_INCREMENT,
    MajorCategory VARCHAR(255) NULL,
    MinorCategory VARCHAR(255) NULL,
    AssetCount DECIMAL(18,0) NULL,
    EntityName VARCHAR(255) NULL,
    PRIMARY KEY (cID)
);

CREATE TABLE IF NOT EXISTS Bas_Status (
    cID INT NOT NULL,
    StatusName VARCHAR(255) NULL,
    StatusColor VARCHAR(255) NULL,
    PRIMARY KEY (cID)
);

CREATE TABLE IF NOT EXISTS NorleTixRegister_Pilot (
    cID BIGINT NOT NULL AUTO_INCREMENT,
    AssetNo VARCHAR(255) NULL,
    MajorCategory VARCHAR(255) NULL,
    MinorCategory VARCHAR(255) NULL,
    Description VARCHAR(255) NULL,
    TagNumber VARCHAR(255) NULL,
    SerialNumber VARCHAR(255) NULL,
    BookType VARCHAR(255) NULL,
    Country VARCHAR(255) NULL,
    Emirates VARCHAR(255) NULL,
    Area VARCHAR(255) NULL,
    Building VARCHAR(255) NULL,
    Floor VARCHAR(255) NULL,
    OfficeNumber VARCHAR(255) NULL,
    Status INT NULL,
    DateReconsile DATETIME NULL,
    ReconsileRemarks VARCHAR(255) NULL,
    IsInfoModified TINYINT(1) NULL,
    PRIMARY KEY (cID)
);

-- 1 pending (remaining), 2 reconsiled (found), 3 missing, 4 excess, 5 relocated, 50 not required.
INSERT IGNORE INTO Bas_Status (cID, StatusName, StatusColor) VALUES
    (1, 'Pending', '255,165,0'),
    (2, 'Reconsiled', '0,128,0'),
    (3, 'Missing', '255,0,0'),
    (4, 'Excess', '0,0,255'),
    (5, 'Relocated', '128,0,128'),
    (50, 'Not Required', '128,128,128');
