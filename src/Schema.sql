-- The tables that BelviLin reads.
CREATE TABLE LocStrings (
  CodLingua int NOT NULL,
  Codice bigint NOT NULL,
  Testo nvarchar(4000) NULL,
  WebWidth int NULL,
  PRIMARY KEY (CodLingua, Codice)
);

CREATE TABLE Nazione (
  IDNazione int NOT NULL PRIMARY KEY,
  Descrizione nvarchar(100) NULL,
  SiglaEstesa nvarchar(10) NULL,
  Sigla nvarchar(5) NULL,
  Predefinito bit NULL,
  TimeStampCol rowversion
);
