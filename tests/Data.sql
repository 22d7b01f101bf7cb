INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (1, 9000000001, ' Riga1<CRLF>Riga2 ', 120);
INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (1, 9000000002, 'Totale<CRLF>', NULL);
INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (2, 9000000001, 'Line1<CRLF>Line2', 80);
INSERT INTO LocStrings (CodLingua, Codice, Testo, WebWidth) VALUES (2, 5, 'Only English', 50);
INSERT INTO Nazione (IDNazione, Descrizione, SiglaEstesa, Sigla, Predefinito) VALUES (1, 'Italia ', 'ITA', 'IT', 1);
INSERT INTO Nazione (IDNazione, Descrizione, SiglaEstesa, Sigla, Predefinito) VALUES (2, 'Francia', 'FRA', 'FR', 0);
INSERT INTO Nazione (IDNazione, Descrizione, SiglaEstesa, Sigla, Predefinito) VALUES (3, 'Germania', 'DEU', 'DE', 0);
