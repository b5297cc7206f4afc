-- The label file the scales print from (setting PathDBEtichette): an Access file on the scales'
-- side, here a SQLite file that start.sh and test.sh make from this script where it is missing.
-- Strumenti > Bilancia > Esporta i dati rewrites both tables from the program's Lotto and
-- Ingredienti.
CREATE TABLE Lotto (
    CodiceLotto TEXT,
    CodiceArticolo TEXT,
    Descrizione1 TEXT,
    Descrizione2 TEXT,
    Prezzo REAL,
    Stato TEXT,
    Produzione TEXT,
    Etichetta INTEGER,
    Temperatura TEXT,
    Additivi TEXT,
    Scadenza TEXT,
    Glassatura TEXT,
    ScadenzaDecongelato TEXT
);

CREATE TABLE Ingredienti (
    CodiceLotto TEXT,
    Italiano TEXT,
    Latino TEXT,
    Paese TEXT,
    Zona TEXT,
    Metodo TEXT,
    DataCongelamento TEXT,
    Congelatore TEXT,
    Sequenza INTEGER
);
