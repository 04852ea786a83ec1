-- Dati2017: the program's database, an SQLite file made from this text:
--   sqlite3 Dati2017.mdb < Dati2017.sql
-- BOOLEAN is a Jet Yes/No (read back as Boolean, never NULL, False by default); DATETIME a Date;
-- DOUBLE an amount (REAL would come back as Single). COLLATE NOCASE where the SQL compares text,
-- as Jet does.

CREATE TABLE AB_AZIENDE (
    CodiceAz        TEXT COLLATE NOCASE PRIMARY KEY,
    CF              TEXT COLLATE NOCASE,
    PIVA            TEXT,
    PERSONA         BOOLEAN NOT NULL DEFAULT 0,
    COGNOME         TEXT,
    NOME            TEXT,
    DENOMINAZIONE   TEXT,
    COMUNENASCITA   TEXT,
    PRNASCITA       TEXT,
    DATANASCITA     TEXT,
    SESSO           TEXT,
    TEL             TEXT,
    EMAIL           TEXT,
    RCF             TEXT,
    RCODICECARICA   TEXT,
    RCOGNOME        TEXT,
    RNOME           TEXT,
    RSESSO          TEXT,
    RDATANASCITA    TEXT,
    RCOMUNENASCITA  TEXT,
    RPRNASCITA      TEXT,
    RCFSOC          TEXT,
    INTCF           TEXT COLLATE NOCASE,
    ABACO           BOOLEAN NOT NULL DEFAULT 0
);

-- ID is the AutoNumber.
CREATE TABLE AB_MODELLO (
    ID                   INTEGER PRIMARY KEY AUTOINCREMENT,
    CodiceAz             TEXT COLLATE NOCASE,
    NUMERO               TEXT,
    ANNO                 INTEGER,
    DATACREAZIONEMOD     DATETIME,
    IMPEGNO              BOOLEAN NOT NULL DEFAULT 0,
    DATAIMPEGNO          TEXT,
    TIPO_IMPEGNO         TEXT,
    INVIATO              BOOLEAN NOT NULL DEFAULT 0,
    INTEGRATIVA          BOOLEAN NOT NULL DEFAULT 0,
    PROTOCOLLO1          TEXT,
    PROTOCOLLO2          TEXT,
    FIRMA                BOOLEAN NOT NULL DEFAULT 0,
    DATAFIRMA            TEXT,
    FIRMAST              TEXT,
    FIRMASTINT           TEXT,
    POST0103             BOOLEAN NOT NULL DEFAULT 0,
    ACQUISTI             BOOLEAN NOT NULL DEFAULT 0,
    IMPORTAZIONI         BOOLEAN NOT NULL DEFAULT 0,
    IMPOPERAZIONE        DOUBLE,
    IMPFINOACONCORRENZA  DOUBLE,
    PERIODODA            TEXT,
    PERIODOA             TEXT,
    DESCRIZIONEMERCE     TEXT,
    ANNODICHIARAZIONE    TEXT,
    DOGANA               BOOLEAN NOT NULL DEFAULT 0,
    DESTCF               TEXT,
    DESTPIVA             TEXT,
    DESTCOGNOME          TEXT,
    DESTNOME             TEXT,
    DESTDENOMINAZIONE    TEXT,
    DESTSESSO            TEXT,
    TIPOPLAFON           TEXT,
    DICIVAPRESENTATA     BOOLEAN NOT NULL DEFAULT 0,
    ESPORTAZIONI         BOOLEAN NOT NULL DEFAULT 0,
    CESSIONIINTRA        BOOLEAN NOT NULL DEFAULT 0,
    CESSIONISANMARINO    BOOLEAN NOT NULL DEFAULT 0,
    OPASSIMILATE         BOOLEAN NOT NULL DEFAULT 0,
    OPSTRAORDINARIE      BOOLEAN NOT NULL DEFAULT 0,
    Anomalia             BOOLEAN NOT NULL DEFAULT 0
);

-- Recipients, looked up by DESTCF.
CREATE TABLE ANA_DESTINATARI (
    DESTCF             TEXT COLLATE NOCASE,
    DESTPIVA           TEXT,
    DESTCOGNOME        TEXT,
    DESTNOME           TEXT,
    DESTDENOMINAZIONE  TEXT,
    DESTSESSO          TEXT
);

-- Constants: the row AGGIORNAMENTO holds the date of the last update check.
CREATE TABLE _COSTANTI (
    CODICE       TEXT COLLATE NOCASE PRIMARY KEY,
    DESCRIZIONE  TEXT
);

-- Towns, read by lookups the program does not call; left empty.
CREATE TABLE _Comuni (
    Comune         TEXT COLLATE NOCASE,
    ProvinciaID    TEXT,
    CodiceFiscale  TEXT COLLATE NOCASE
);

-- Date of the first start of the demo.
CREATE TABLE _AttivazioneDB (
    AttivazioneDB  DATETIME
);
