-- Stand-in for Baza.db, the database of the larger business program, which is not here:
-- only its table Partneri, as far as this program reads it (ID, Naziv), with a few partners
-- for a first start.
CREATE TABLE Partneri (
    ID INTEGER PRIMARY KEY,
    Naziv TEXT
);
INSERT INTO Partneri (ID, Naziv) VALUES (5, 'Auto Kovač');
INSERT INTO Partneri (ID, Naziv) VALUES (9, 'Bračni par Horvat');
INSERT INTO Partneri (ID, Naziv) VALUES (3, 'Zagrebački transport d.o.o.');
