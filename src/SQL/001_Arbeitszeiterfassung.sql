-- Tables of the working-time recording; run by ClassDBUpgrade at each start, so each statement
-- only creates what is missing.
CREATE TABLE IF NOT EXISTS ofmitarbeiter (
  idnr INT AUTO_INCREMENT PRIMARY KEY,
  Name VARCHAR(100) NOT NULL DEFAULT '',
  Vorname VARCHAR(100) NOT NULL DEFAULT '',
  Position VARCHAR(50) NULL
);

CREATE TABLE IF NOT EXISTS `ofmitarbeiter-arbeitszeit` (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  MitarbeiterIdnr INT NULL,
  Datum DATE NULL,
  Start TIME NULL,
  Ende TIME NULL,
  Pause INT NULL,
  Start2 TIME NULL,
  Ende2 TIME NULL,
  Pause2 INT NULL,
  Art VARCHAR(10) NULL,
  SollStunden DECIMAL(6,2) NULL,
  ErfasstAm TIMESTAMP NULL DEFAULT CURRENT_TIMESTAMP,
  Notiz VARCHAR(1000) NULL,
  UNIQUE KEY MitarbeiterDatum (MitarbeiterIdnr, Datum)
);

CREATE TABLE IF NOT EXISTS `ofmitarbeiter-wochenplan` (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  MitarbeiterIdnr INT NOT NULL,
  Wochentag INT NOT NULL,
  Start TIME NULL,
  Ende TIME NULL,
  Pause INT NULL,
  Start2 TIME NULL,
  Ende2 TIME NULL,
  Pause2 INT NULL,
  Art VARCHAR(10) NULL,
  SollStunden DECIMAL(6,2) NULL,
  ErfasstAm TIMESTAMP NULL DEFAULT CURRENT_TIMESTAMP,
  Notiz VARCHAR(1000) NULL,
  UNIQUE KEY MitarbeiterWochentag (MitarbeiterIdnr, Wochentag)
);
