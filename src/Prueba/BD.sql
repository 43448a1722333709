CREATE TABLE AQL (
    ID INTEGER PRIMARY KEY,
    codigo TEXT,
    lote TEXT,
    documentacion TEXT,
    nivel TEXT,
    status TEXT
);
