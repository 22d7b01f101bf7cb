INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (1, 9000000001, 'Codice', 80);
INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (1, 9000000002, 'Descrizione<CRLF>articolo', 200);
INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (2, 9000000001, 'Code', 80);
INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (2, 9000000002, 'Item<CRLF>description', 200);
INSERT INTO Nazione (IDNazione, Descrizione, SiglaEstesa, Sigla, Predefinito) VALUES (1, 'Italia', 'ITA', 'IT', 1);
INSERT INTO Nazione (IDNazione, Descrizione, SiglaEstesa, Sigla, Predefinito) VALUES (2, 'Francia', 'FRA', 'FR', 0);
INSERT INTO Nazione (IDNazione, Descrizione, SiglaEstesa, Sigla, Predefinito) VALUES (3, 'Germania', 'DEU', 'DE', 0);
