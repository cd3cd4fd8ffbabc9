-- Schema of the system database (MariaDB in place of SQL Server), loaded by scripts/start-mariadb.sh.

-- Days of the week. NUM_DOC is positive while a row is live; a soft delete negates it.
CREATE TABLE IF NOT EXISTS SemanaDias (
    NUM_DOC INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    DIA_NUMERO_EN INT NOT NULL,
    DIA_NOMBRE_CORTO_EN VARCHAR(10) NOT NULL,
    DIA_NOMBRE_EN VARCHAR(50) NOT NULL,
    DIA_NUMERO_ES INT NOT NULL,
    DIA_NOMBRE_CORTO_ES VARCHAR(10) NOT NULL,
    DIA_NOMBRE_ES VARCHAR(50) NOT NULL
);

-- Satellites registered for the projects of this system, with their serial keys.
CREATE TABLE IF NOT EXISTS Satellites (
    NAME VARCHAR(50) NOT NULL PRIMARY KEY,
    SERIAL_KEY VARCHAR(100) NOT NULL DEFAULT ''
);
