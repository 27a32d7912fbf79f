-- Base tables of Einsatzstellenverwaltung.mdb that no code of the program creates, in SQLite as the
-- Access engine replacement (stubs/OleDb) writes them: "BIT INTEGER" yes/no (-1/0), "SHORT INTEGER"
-- short, text COLLATE NOCASE. The version row 0.5.0.0 lets Datenbank.DB_Update run the whole upgrade
-- chain from V0510 at first start; the chain adds the other tables and columns.
-- A fresh database without password: stubs/OleDb/neue-datenbank.sh <file>
CREATE TABLE System (Version VARCHAR(50) COLLATE NOCASE);
INSERT INTO System (Version) VALUES ('0.5.0.0');
CREATE TABLE Einsatz (Einsatznummer SHORT INTEGER, Straße VARCHAR(255) COLLATE NOCASE, ort VARCHAR(255) COLLATE NOCASE, Einsatzbeginn VARCHAR(255) COLLATE NOCASE, Einsatzende VARCHAR(255) COLLATE NOCASE, Einsatzleiter VARCHAR(255) COLLATE NOCASE, Witterung VARCHAR(255) COLLATE NOCASE, Alarmstichwort VARCHAR(255) COLLATE NOCASE, Disponent VARCHAR(255) COLLATE NOCASE);
CREATE TABLE Funkruf (ID INTEGER PRIMARY KEY AUTOINCREMENT, Stadt VARCHAR(255) COLLATE NOCASE, Ortswehr VARCHAR(255) COLLATE NOCASE, Typ VARCHAR(255) COLLATE NOCASE, Funkruf VARCHAR(255) COLLATE NOCASE, Kennzeichen VARCHAR(255) COLLATE NOCASE, Status VARCHAR(255) COLLATE NOCASE, Besatzung VARCHAR(255) COLLATE NOCASE, Standort VARCHAR(255) COLLATE NOCASE, BOS VARCHAR(255) COLLATE NOCASE, FMSKennung VARCHAR(255) COLLATE NOCASE);
CREATE TABLE AB (AB VARCHAR(255) COLLATE NOCASE, Standort VARCHAR(255) COLLATE NOCASE, WLF VARCHAR(255) COLLATE NOCASE);
CREATE TABLE Disponent (Name VARCHAR(255) COLLATE NOCASE, Kürzel VARCHAR(255) COLLATE NOCASE, Funktion VARCHAR(255) COLLATE NOCASE, Passwort VARCHAR(255) COLLATE NOCASE, Disponiert BIT INTEGER DEFAULT 0);
CREATE TABLE Telefon (Organisation VARCHAR(255) COLLATE NOCASE, Name VARCHAR(255) COLLATE NOCASE, Telefon VARCHAR(255) COLLATE NOCASE);
CREATE TABLE Straßenverzeichnis (ID INTEGER PRIMARY KEY AUTOINCREMENT, Straße VARCHAR(255) COLLATE NOCASE, Stadt VARCHAR(255) COLLATE NOCASE);
CREATE TABLE Hydranten (lat VARCHAR(255) COLLATE NOCASE, lng VARCHAR(255) COLLATE NOCASE, Typ VARCHAR(255) COLLATE NOCASE, Durchmesser VARCHAR(255) COLLATE NOCASE, Beschreibung VARCHAR(255) COLLATE NOCASE);
CREATE TABLE Alarmstichworte (Alarmstichwort VARCHAR(255) COLLATE NOCASE);
CREATE TABLE AAO (Name VARCHAR(255) COLLATE NOCASE, Schleifen NTEXT COLLATE NOCASE, IDlist NTEXT COLLATE NOCASE);
CREATE TABLE Schleifen (ID INTEGER PRIMARY KEY AUTOINCREMENT, Name VARCHAR(255) COLLATE NOCASE, Schleife VARCHAR(255) COLLATE NOCASE);
CREATE TABLE KennworteFunk (Name VARCHAR(255) COLLATE NOCASE, Kürzel VARCHAR(255) COLLATE NOCASE, [4Meter] VARCHAR(255) COLLATE NOCASE, Kanal4Meter VARCHAR(255) COLLATE NOCASE, [2Meter] VARCHAR(255) COLLATE NOCASE, Kanal2Meter VARCHAR(255) COLLATE NOCASE);
CREATE TABLE Funkalphabet (Buchstabe VARCHAR(255) COLLATE NOCASE, deutsch VARCHAR(255) COLLATE NOCASE, international VARCHAR(255) COLLATE NOCASE);
-- The phonetic alphabet is only read by the program (Funkalphabet.vb): it ships filled.
INSERT INTO Funkalphabet (Buchstabe, deutsch, international) VALUES ('A', 'Anton', 'Alfa'), ('Ä', 'Ärger', 'Alfa Echo'), ('B', 'Berta', 'Bravo'), ('C', 'Cäsar', 'Charlie'), ('D', 'Dora', 'Delta'), ('E', 'Emil', 'Echo'), ('F', 'Friedrich', 'Foxtrot'), ('G', 'Gustav', 'Golf'), ('H', 'Heinrich', 'Hotel'), ('I', 'Ida', 'India'), ('J', 'Julius', 'Juliett'), ('K', 'Kaufmann', 'Kilo'), ('L', 'Ludwig', 'Lima'), ('M', 'Martha', 'Mike'), ('N', 'Nordpol', 'November'), ('O', 'Otto', 'Oscar'), ('Ö', 'Ökonom', 'Oscar Echo'), ('P', 'Paula', 'Papa'), ('Q', 'Quelle', 'Quebec'), ('R', 'Richard', 'Romeo'), ('S', 'Samuel', 'Sierra'), ('T', 'Theodor', 'Tango'), ('U', 'Ulrich', 'Uniform'), ('Ü', 'Übermut', 'Uniform Echo'), ('V', 'Viktor', 'Victor'), ('W', 'Wilhelm', 'Whiskey'), ('X', 'Xanthippe', 'X-ray'), ('Y', 'Ypsilon', 'Yankee'), ('Z', 'Zacharias', 'Zulu');
CREATE TABLE Funkschlüssel (Code VARCHAR(255) COLLATE NOCASE, Bedeutung VARCHAR(255) COLLATE NOCASE);
