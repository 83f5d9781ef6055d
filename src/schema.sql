-- The patch library: database, tables and the account that App.config names.
CREATE DATABASE IF NOT EXISTS online;
CREATE USER IF NOT EXISTS 'online'@'localhost' IDENTIFIED BY 'online';
GRANT ALL PRIVILEGES ON online.* TO 'online'@'localhost';
USE online;
CREATE TABLE IF NOT EXISTS Users (
    UserName VARCHAR(50) NOT NULL PRIMARY KEY,
    -- SHA2(CONCAT(UserName, password), 256), which frmLogin compares.
    Password CHAR(64) NOT NULL
);
CREATE TABLE IF NOT EXISTS PatchMaster (
    PatchID INT AUTO_INCREMENT PRIMARY KEY,
    PatchTitle VARCHAR(255) NOT NULL,
    Sql_ TEXT NOT NULL,
    dbObject VARCHAR(255) NOT NULL,
    Dated DATETIME
);
-- A table made before passwords were hashed: widen the column and hash the passwords it holds.
ALTER TABLE Users MODIFY Password CHAR(64) NOT NULL;
UPDATE Users SET Password = SHA2(CONCAT(UserName, Password), 256) WHERE Password NOT REGEXP '^[0-9a-f]{64}$';
