-- The scales' traceability file (setting PathDBTracciabilita): an Access file on the scales' side,
-- here a SQLite file that start.sh and test.sh make from this script where it is missing. The
-- scale appends one row for each package it weighs; Strumenti > Bilancia > Carica i dati copies
-- the rows into Tracciabilita and empties the table.
CREATE TABLE Tabella1 (
    CodiceLotto TEXT,
    CodiceArticolo TEXT,
    DescArticolo TEXT,
    TotalePezzi TEXT,
    TotalePeso TEXT,
    TotaleImporto TEXT,
    Data TEXT,
    Ora TEXT
);
