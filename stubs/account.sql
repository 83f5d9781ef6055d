-- The MariaDB account through which the SQL Server stand-in reaches every database.
CREATE USER IF NOT EXISTS 'sqlserver'@'localhost' IDENTIFIED BY 'sqlserver';
GRANT ALL PRIVILEGES ON *.* TO 'sqlserver'@'localhost';
