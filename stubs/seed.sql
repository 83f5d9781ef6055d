-- Sample data for a manual run: the company list in Elririo and two company databases to patch.
CREATE DATABASE IF NOT EXISTS Elririo;
CREATE TABLE IF NOT EXISTS Elririo.CompanyDetails (id INT PRIMARY KEY, DatabaseName VARCHAR(100) NOT NULL);
INSERT IGNORE INTO Elririo.CompanyDetails VALUES (1, 'Alpha2023'), (2, 'Beta2024');
CREATE DATABASE IF NOT EXISTS Alpha2023;
CREATE TABLE IF NOT EXISTS Alpha2023.Orders (id INT PRIMARY KEY, Amount DECIMAL(10, 2));
CREATE DATABASE IF NOT EXISTS Beta2024;
CREATE TABLE IF NOT EXISTS Beta2024.Orders (id INT PRIMARY KEY, Amount DECIMAL(10, 2));
