-- Schema of Auti.db, this program's own database: the vehicles of the partners.
CREATE TABLE Auti (
    ID INTEGER PRIMARY KEY,
    Partner INTEGER,
    Naziv TEXT NOT NULL,
    Marka TEXT NOT NULL,
    Sasija TEXT,
    Registracija TEXT,
    Godina INTEGER,
    Napomena1 TEXT,
    Napomena2 TEXT,
    DatumReg DATE
);
