-- ShelachToSql adds one row to tblEbayZonEng at each start; Mumlatz shows the address in the second
-- column of the first row of tblMumlatzEng.
CREATE TABLE IF NOT EXISTS tblEbayZonEng (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Mdate DATE NOT NULL,
  Mtime CHAR(5) NOT NULL,
  Girsa VARCHAR(100) NOT NULL
);
CREATE TABLE IF NOT EXISTS tblMumlatzEng (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Url VARCHAR(255) NOT NULL
);
