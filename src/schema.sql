-- Tabellen und Spalten, die ElmeRa im ERP liest.
CREATE TABLE Mitarbeiter (
  Mitarbeiter INT NOT NULL PRIMARY KEY,
  Mandant INT NOT NULL,
  Anmeldename VARCHAR(50) NOT NULL,
  Passwort VARCHAR(50),
  Art INT NOT NULL DEFAULT 0
);

CREATE TABLE Artikel (
  Artikel INT NOT NULL PRIMARY KEY,
  Mandant INT NOT NULL,
  Artikelnummer VARCHAR(50),
  EANNummer VARCHAR(50),
  Zusatznummer VARCHAR(50),
  Bezeichnung VARCHAR(100),
  Einheit VARCHAR(20),
  Bestand INT,
  Mindestbestand INT,
  Reserviert INT,
  Bestellt INT,
  Maximalbestand INT
);

CREATE TABLE Artikel_Eig (
  Artikel INT NOT NULL,
  EAN VARCHAR(50) NOT NULL,
  Eigen1 VARCHAR(50),
  Eigen2 VARCHAR(50),
  Eigen3 VARCHAR(50),
  Eigen4 VARCHAR(50)
);
