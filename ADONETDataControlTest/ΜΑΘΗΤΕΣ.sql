-- The students database of the program. The build makes it into ΜΑΘΗΤΕΣ.MDB (an SQLite file, which the
-- OLE DB stand-in opens) beside the program, when that file is not there yet.
-- Dates are written as yyyy-MM-dd HH:mm:ss, the form in which the data adapter writes them back.
CREATE TABLE ΤΑΞΕΙΣ (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    ΤΑΞΗ TEXT
);

CREATE TABLE ΜΑΘΗΤΕΣ (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    ΕΠΩΝΥΜΟ TEXT,
    ΟΝΟΜΑ TEXT,
    ΕΤΟΣ_ΓΕΝΝΗΣΗΣ INTEGER,
    ΗΜΕΡΟΜ_ΕΓΓΡΑΦΗΣ DATETIME,
    ΤΑΞΗ INTEGER REFERENCES ΤΑΞΕΙΣ (ID),
    ΔΙΕΚΟΨΕ BIT
);

INSERT INTO ΤΑΞΕΙΣ (ΤΑΞΗ) VALUES ('Α1'), ('Α2'), ('Β1'), ('Γ1');

INSERT INTO ΜΑΘΗΤΕΣ (ΕΠΩΝΥΜΟ, ΟΝΟΜΑ, ΕΤΟΣ_ΓΕΝΝΗΣΗΣ, ΗΜΕΡΟΜ_ΕΓΓΡΑΦΗΣ, ΤΑΞΗ, ΔΙΕΚΟΨΕ) VALUES
    ('Αντωνίου', 'Μαρία', 1982, '2001-09-11 00:00:00', 2, 0),
    ('Παπαδόπουλος', 'Γιώργος', 1975, '1995-09-12 00:00:00', 1, 1),
    ('Κωνσταντίνου', 'Ελένη', 1978, '1996-09-10 00:00:00', 3, 0),
    ('Δημητρίου', 'Σοφία', 1990, '2008-09-15 00:00:00', 4, 0),
    ('Παπαδόπουλος', 'Νίκος', 1985, '2003-09-11 00:00:00', 2, 0),
    ('Ζαχαρίου', NULL, NULL, NULL, NULL, NULL);
