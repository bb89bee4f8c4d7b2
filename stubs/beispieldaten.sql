-- Beispielzeilen: stehen für die Daten des ERP, das hier nicht vorhanden ist.
INSERT INTO Mitarbeiter (Mitarbeiter, Mandant, Anmeldename, Passwort, Art) VALUES
  (1, 1, 'meier', 'geheim', 0),
  (2, 1, 'schulz', 'lager', 1),
  (3, 1, 'admin', 'admin', 200),
  (4, 2, 'fremd', 'fremd', 0);

INSERT INTO Artikel (Artikel, Mandant, Artikelnummer, EANNummer, Zusatznummer, Bezeichnung, Einheit, Bestand, Mindestbestand, Reserviert, Bestellt, Maximalbestand) VALUES
  (11, 1, 'A-100', '4001234567892', NULL, 'Schraube M6', 'Stk', 120, 20, 5, 30, 500),
  (12, 1, 'A-200', '4009876543210', 'Z-200', 'Mutter M6', 'Stk', 80, 10, 7, 15, 300),
  (13, 2, 'B-100', '4005555555555', NULL, 'Fremdartikel', 'Stk', 1, 1, 1, 1, 1);

INSERT INTO Artikel_Eig (Artikel, EAN, Eigen1, Eigen2, Eigen3, Eigen4) VALUES
  (12, '2000000000018', 'rot', 'gross', 'verzinkt', 'Karton');
