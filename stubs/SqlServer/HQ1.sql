-- Stands in for Microsoft SQL Server's copy of the stores' own system (HQ1): only the Store table
-- that this program reads, with a few stores, one of them inactive.
CREATE TABLE Store (
    ID int NOT NULL PRIMARY KEY,
    Name nvarchar(50) NOT NULL,
    inactive bit NOT NULL DEFAULT 0
);
INSERT INTO Store (ID, Name, inactive) VALUES (1, 'CENTRO', 0);
INSERT INTO Store (ID, Name, inactive) VALUES (2, 'NORTE', 0);
INSERT INTO Store (ID, Name, inactive) VALUES (3, 'SUR', 1);
INSERT INTO Store (ID, Name, inactive) VALUES (4, 'ESTE', 0);
