CREATE DATABASE IF NOT EXISTS passwordresetportal;
CREATE USER IF NOT EXISTS 'passwordresetportal'@'localhost' IDENTIFIED BY 'passwordresetportal';
GRANT ALL ON passwordresetportal.* TO 'passwordresetportal'@'localhost';
USE passwordresetportal;

CREATE TABLE IF NOT EXISTS UserAccounts (
  UserID VARCHAR(100) NOT NULL PRIMARY KEY,
  FirstName VARCHAR(100) NOT NULL,
  Surname VARCHAR(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS SecurityGroupMembership (
  SecurityGroupID INT NOT NULL,
  UserID VARCHAR(100) NOT NULL,
  PRIMARY KEY (SecurityGroupID, UserID)
);
