-- The tables of the database PhoneBookDB: run this script in that database.
CREATE TABLE MaleOrFemale (
    RowID int NOT NULL PRIMARY KEY,
    MaleOrFemale nvarchar(10) NOT NULL
);

CREATE TABLE PhoneBook (
    RowID int NOT NULL PRIMARY KEY,
    FirstName nvarchar(50) NOT NULL,
    LastName nvarchar(50) NOT NULL,
    PhoneNumber nvarchar(20) NULL,
    MobileNumber nvarchar(11) NOT NULL,
    Address nvarchar(200) NULL,
    MaleOrFemale_ID int NULL REFERENCES MaleOrFemale (RowID)
);

INSERT INTO MaleOrFemale (RowID, MaleOrFemale) VALUES (1, N'مرد');
INSERT INTO MaleOrFemale (RowID, MaleOrFemale) VALUES (2, N'زن');
