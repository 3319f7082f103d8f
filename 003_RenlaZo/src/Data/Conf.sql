-- Conf.mdb: the one configuration row (GetPriceConf reads Prezzi, SelectLanguages reads Lingua and Stampa).
CREATE TABLE Configurazione (Prezzi TEXT, Lingua TEXT, Stampa TEXT);
INSERT INTO Configurazione VALUES ('2024','English','English');
