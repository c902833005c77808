-- Zalsarex database: tables.
-- MariaDB dialect, loaded into an empty database (sql_mode=MSSQL, lower_case_table_names=1)
-- before 02-viste.sql, 03-procedure.sql and 04-dati.sql.
-- Names keep the casing the program writes. Column types follow the typed DataSet (InitClass in
-- src/dbZalsarex*.Designer.vb) and the SqlParameter types in src/frmMain.Comandi.vb:
-- Money -> DECIMAL(19,4), Decimal -> DECIMAL(18,4), Real -> FLOAT, Bit -> TINYINT(1),
-- NVarChar(n) -> VARCHAR(n) in utf8mb4, DateTime -> DATETIME.

ALTER DATABASE CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci;

-- One row, Codice = 1, holding the last number handed out for each counter
-- (frmMain.assegnaProgressivo reads a column by name, adds 1 and writes it back).
CREATE TABLE Progressivo (
    Codice                   INT NOT NULL PRIMARY KEY,
    CodiceArticolo           INT NOT NULL DEFAULT 0,
    CodiceBarCode            INT NOT NULL DEFAULT 0,
    CodiceCliente            INT NOT NULL DEFAULT 0,
    CodiceMovimentoOrdine    INT NOT NULL DEFAULT 0,
    CodiceOrdine             INT NOT NULL DEFAULT 0,
    CodiceDocumento          INT NOT NULL DEFAULT 0,
    CodiceMovimentoDocumento INT NOT NULL DEFAULT 0,
    CodicePicking            INT NOT NULL DEFAULT 0,
    CodiceClientePicking     INT NOT NULL DEFAULT 0,
    CodiceMovimento          INT NOT NULL DEFAULT 0,
    CodiceOrdineWeb          INT NOT NULL DEFAULT 0
);

-- Price list names; Codice 0 is the base list.
CREATE TABLE NomeListino (
    Codice      INT NOT NULL PRIMARY KEY,
    NomeListino VARCHAR(50) NULL
);

-- Customers (Tipo 0) and suppliers (Tipo 1). Padre is the parent customer of a branch.
CREATE TABLE Cliente (
    Codice           INT NOT NULL PRIMARY KEY,
    CodiceGestionale VARCHAR(50) NULL,
    RagioneSociale   VARCHAR(50) NULL,
    Cap              VARCHAR(5) NULL,
    Via              VARCHAR(50) NULL,
    Citta            VARCHAR(50) NULL,
    Provincia        VARCHAR(50) NULL,
    Telefono         VARCHAR(50) NULL,
    Fax              VARCHAR(50) NULL,
    Listino          INT NULL,
    PartitaIva       VARCHAR(50) NULL,
    CodiceFiscale    VARCHAR(16) NULL,
    Padre            INT NULL,
    Tipo             INT NOT NULL DEFAULT 0,
    SyncErwin        INT NOT NULL DEFAULT 0,
    FilialeDefault   VARCHAR(10) NULL,
    KEY IX_Cliente_CodiceGestionale (CodiceGestionale),
    -- a list its customers use cannot be deleted (frmNomeListini.btnCancella)
    CONSTRAINT FK_Cliente_NomeListino FOREIGN KEY (Listino) REFERENCES NomeListino (Codice)
);

-- Branches of a customer (FilialeTableAdapter.GetFilialiDaCliente).
CREATE TABLE Filiale (
    IDFiliale   VARCHAR(6) NOT NULL,
    Descrizione VARCHAR(500) NULL,
    IDCliente   INT NOT NULL,
    PRIMARY KEY (IDFiliale, IDCliente),
    KEY IX_Filiale_IDCliente (IDCliente)
);

-- Locked customers, by CodiceGestionale (frmClientiLock: INSERT INTO ClientiLock VALUES (@Codice)).
CREATE TABLE ClientiLock (
    Codice VARCHAR(50) NOT NULL PRIMARY KEY
);

-- Link of a web-shop user (OrdineWeb.TestataWeb.codiceUtente) to the customer Cliente.Codice,
-- read and saved by OrdineWebAPP (SalvaAssociazioniID).
CREATE TABLE ClienteWeb (
    CodiceUtente VARCHAR(50) NOT NULL PRIMARY KEY,
    IDCliente    INT NOT NULL
);

-- Articles. Categoria/SottoCategoria/Codifica/TipoFiscale hold Desvar codes (CAT/SCA/CDA/TFS),
-- IVA the rate, which is the Desvar code under key IVA.
CREATE TABLE Articolo (
    Codice               INT NOT NULL PRIMARY KEY,
    CodiceGestionale     VARCHAR(50) NULL,
    Descrizione          VARCHAR(255) NULL,
    Note                 VARCHAR(100) NULL,
    Ubicazione           VARCHAR(50) NULL,
    Prezzo               DECIMAL(19,4) NULL,
    UnitaMisura          VARCHAR(50) NULL,
    Peso                 FLOAT NULL,
    IVA                  INT NULL,
    PezziXCollo          INT NULL,
    UnitaMisura2         VARCHAR(50) NULL,
    QtaXConf             FLOAT NULL,
    QtaMinima            DECIMAL(18,4) NULL,
    TipoFiscale          VARCHAR(50) NULL,
    Codifica             VARCHAR(10) NULL,
    Categoria            VARCHAR(10) NULL,
    SottoCategoria       VARCHAR(10) NULL,
    Export               INT NULL,
    Surgelato            INT NULL,
    Volume               DECIMAL(18,4) NULL,
    UsaListinoAutomatico INT NULL,
    KEY IX_Articolo_CodiceGestionale (CodiceGestionale)
);

-- Barcodes of articles. Column order fixed by INSERT INTO BarCode VALUES (@Codice, @BarCode, @CodiceArticolo).
CREATE TABLE Barcode (
    Codice         INT NOT NULL PRIMARY KEY,
    Barcode        VARCHAR(50) NULL,
    CodiceArticolo INT NULL,
    KEY IX_Barcode_Barcode (Barcode)
);

-- Prices of a list (Codice = NomeListino.Codice) per article. No unique key: cmdCreaListinoBase
-- inserts a base row without checking for an existing one.
CREATE TABLE Listino (
    Codice         INT NOT NULL,
    CodiceArticolo INT NOT NULL,
    ListinoRif     INT NULL,
    Prezzo1        DECIMAL(19,4) NULL,
    Perc1          DECIMAL(18,4) NULL,
    Magg1          DECIMAL(18,4) NULL,
    Prezzo2        DECIMAL(19,4) NULL,
    Perc2          DECIMAL(18,4) NULL,
    Magg2          DECIMAL(18,4) NULL,
    Note           VARCHAR(50) NULL,
    DataMod        DATETIME NULL,
    AttivaFascia2  INT NULL,
    Qta            DECIMAL(18,4) NULL,
    KEY IX_Listino_Codice (Codice, CodiceArticolo)
);

-- Orders.
CREATE TABLE HeaderOrdine (
    Codice              INT NOT NULL PRIMARY KEY,
    CodiceCliente       INT NULL,
    Data                DATETIME NULL,
    Note                VARCHAR(2000) NULL,
    NoteStampa          VARCHAR(2000) NULL,
    RifOrdineCliente    VARCHAR(50) NULL,
    DataOrdineCliente   DATETIME NULL,
    DataConsegnaCliente DATETIME NULL,
    VolumeNonS          DECIMAL(18,4) NULL,
    VolumeSurg          DECIMAL(18,4) NULL
);

-- Order lines. Column order fixed by INSERT INTO MovimentoOrdine VALUES (...) (frmMain.Comandi.vb).
-- Deleting the header deletes its lines (frmOrdini btnCancella deletes the header only).
CREATE TABLE MovimentoOrdine (
    Codice             INT NOT NULL PRIMARY KEY,
    CodiceHeaderOrdine INT NOT NULL,
    CodiceArticolo     INT NULL,
    Quantita           FLOAT NULL,
    QuantitaConsegnata FLOAT NULL,
    Prezzo             DECIMAL(19,4) NULL,
    KEY IX_MovimentoOrdine_Articolo (CodiceArticolo),
    CONSTRAINT FK_MovimentoOrdine_HeaderOrdine FOREIGN KEY (CodiceHeaderOrdine)
        REFERENCES HeaderOrdine (Codice) ON DELETE CASCADE
);

-- Documents: TipoDocumento BL (delivery note), RS (return), SC (receipt).
CREATE TABLE HeaderDocumento (
    Codice             INT NOT NULL PRIMARY KEY,
    CodiceHeaderOrdine INT NULL,
    CodiceCliente      INT NULL,
    TipoDocumento      VARCHAR(2) NULL,
    Data               DATETIME NULL,
    Note               VARCHAR(2000) NULL,
    NoteStampa         VARCHAR(2000) NULL,
    InfoPicking        VARCHAR(50) NULL,
    IDTrasporto        VARCHAR(50) NULL,
    IDVettore          VARCHAR(50) NULL,
    IDPagamento        VARCHAR(50) NULL,
    IDImballo          VARCHAR(50) NULL,
    Colli              INT NULL,
    DataTrasporto      DATETIME NULL,
    IDFiliale          VARCHAR(6) NULL,
    DDTAttrezzature    INT NULL
);

-- Document lines; Lotto is the lot code (Lotto.Lotto) of the article. Column order fixed by
-- INSERT INTO MovimentoDocumento VALUES (...) (frmMain.Comandi.vb). Deleting the header deletes its
-- lines (frmDocumenti btnCancella, frmDocumento riportaDocumentoNelPicking).
CREATE TABLE MovimentoDocumento (
    Codice                INT NOT NULL PRIMARY KEY,
    CodiceHeaderDocumento INT NOT NULL,
    CodiceArticolo        INT NULL,
    Quantita              FLOAT NULL,
    QuantitaConfermata    FLOAT NULL,
    Prezzo                DECIMAL(19,4) NULL,
    Trasferito            TINYINT(1) NULL,
    Confermato            TINYINT(1) NULL,
    Lotto                 VARCHAR(50) NULL,
    KEY IX_MovimentoDocumento_Articolo (CodiceArticolo),
    CONSTRAINT FK_MovimentoDocumento_HeaderDocumento FOREIGN KEY (CodiceHeaderDocumento)
        REFERENCES HeaderDocumento (Codice) ON DELETE CASCADE
);

-- Stock movements: Stato C (load) or S (unload). IDTrasformazione is the lot whose load it is
-- (NoteLotto 'CPF', frmAddLottoPF.CreaMovimentoCaricoLottoIniziale).
CREATE TABLE Movimenti (
    Codice           INT NOT NULL PRIMARY KEY,
    CodiceArticolo   INT NULL,
    Quantita         FLOAT NULL,
    Data             DATETIME NULL,
    Stato            CHAR(5) NULL,
    IDLotto          INT NULL,
    Lotto            VARCHAR(50) NULL,
    NoteLotto        VARCHAR(50) NULL,
    IDTrasformazione INT NULL,
    KEY IX_Movimenti_IDLotto (IDLotto),
    KEY IX_Movimenti_IDTrasformazione (IDTrasformazione)
);

-- Picking rows written by the barcode terminals, one session per IDTerminale + IDCliente.
CREATE TABLE Picking (
    Codice      INT NOT NULL,
    IDTerminale VARCHAR(2) NULL,
    IDCliente   VARCHAR(50) NULL,
    DataOra     DATETIME NULL,
    BarCode     VARCHAR(50) NULL,
    Quantita    FLOAT NULL,
    Lotto       VARCHAR(50) NULL,
    KEY IX_Picking_Sessione (IDTerminale, IDCliente)
);

-- Lookup values: Chiave is the list (TPL, TPR, CAT, ...), Codice the value the program stores.
CREATE TABLE Desvar (
    ID          INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Chiave      VARCHAR(10) NULL,
    Codice      VARCHAR(50) NULL,
    Descrizione VARCHAR(255) NULL,
    Sequenza    INT NULL,
    UserIns     VARCHAR(50) NOT NULL,
    DataIns     DATETIME NOT NULL,
    UserMod     VARCHAR(50) NULL,
    DataMod     DATETIME NULL,
    Lingue      VARCHAR(255) NULL,
    Note        VARCHAR(255) NOT NULL DEFAULT '',
    KEY IX_Desvar_Chiave (Chiave, Codice)
);

-- Recipes. Tipologia is a TPR code (2, 3, 4, equal to the TPL code of the lots it makes),
-- Stato 'ATT' (in use) or 'DEP' (retired). ResaAttesa is the yield of one run (giro).
CREATE TABLE Ricetta (
    ID                 INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Descrizione        VARCHAR(50) NOT NULL,
    Tipologia          VARCHAR(10) NULL,
    Note               VARCHAR(200) NULL,
    IDArticoloProdotto INT NULL,
    DataIns            DATETIME NOT NULL,
    UserIns            VARCHAR(50) NOT NULL,
    DataMod            DATETIME NULL,
    UserMod            VARCHAR(50) NULL,
    GiriStandard       DECIMAL(18,4) NULL,
    ResaAttesa         DECIMAL(18,4) NULL,
    DurataMesi         INT NULL,
    EtichettaTipo      VARCHAR(50) NULL,
    Stato              VARCHAR(5) NULL DEFAULT 'ATT',
    Evento1            VARCHAR(50) NULL,
    Evento2            VARCHAR(50) NULL,
    Evento3            VARCHAR(50) NULL,
    Evento4            VARCHAR(50) NULL
);

-- Ingredients of a recipe: Quantita of article IDArticolo for one run.
CREATE TABLE RicettaDettaglio (
    ID         INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    IDRicetta  INT NOT NULL,
    IDArticolo INT NOT NULL,
    Quantita   DECIMAL(18,4) NOT NULL,
    Note       VARCHAR(200) NULL,
    DataIns    DATETIME NOT NULL,
    UserIns    VARCHAR(50) NOT NULL,
    DataMod    DATETIME NULL,
    UserMod    VARCHAR(50) NULL,
    KEY IX_RicettaDettaglio_IDRicetta (IDRicetta)
);

-- Lots. TipoLavorazione is a TPL code (1 raw material, 2-4 semi-finished, 5 finished product),
-- Stato 0 in preparation / 1 complete (set by ImpostaStatoLotto), FlagEsaurito 0 or -1 (CInt(True)).
-- A lot code is unique per article.
CREATE TABLE Lotto (
    ID                 BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Lotto              VARCHAR(50) NOT NULL,
    CodArt             INT NOT NULL,
    IDRicetta          INT NULL,
    DataIns            DATETIME NULL,
    DataProd           DATETIME NULL,
    DataScad           DATETIME NULL,
    Qta                DECIMAL(18,4) NULL,
    FlagEsaurito       INT NULL DEFAULT 0,
    ResaAttesa         DECIMAL(18,4) NULL,
    IDFornitore        INT NULL,
    CodiceFornitore    VARCHAR(50) NULL,
    RifCodArtFornitore VARCHAR(50) NULL,
    RifLottoFornitore  VARCHAR(50) NULL,
    DataConsegna       DATETIME NULL,
    RifDDT             VARCHAR(50) NULL,
    RifDataDDT         DATETIME NULL,
    TipoLavorazione    VARCHAR(50) NULL,
    Note               VARCHAR(150) NULL,
    LavConclusa        INT NOT NULL DEFAULT 0,
    Stato              INT NULL DEFAULT 0,
    Evento1            INT NULL DEFAULT 0,
    Evento2            INT NULL DEFAULT 0,
    Evento3            INT NULL DEFAULT 0,
    Evento4            INT NULL DEFAULT 0,
    UNIQUE KEY UX_Lotto_LottoArticolo (Lotto, CodArt),
    KEY IX_Lotto_CodArt (CodArt)
);

-- Lot transformations: quantity Qta of lot IDLottoIN went into lot IDLottoOut.
CREATE TABLE Lotto_Lotto (
    ID         INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    IDLottoIN  INT NOT NULL,
    IDLottoOut INT NOT NULL,
    Qta        DECIMAL(18,4) NOT NULL,
    Data       DATETIME NOT NULL,
    UserIns    VARCHAR(50) NOT NULL,
    DataIns    DATETIME NOT NULL,
    UserMod    VARCHAR(50) NULL,
    DataMod    DATETIME NULL,
    KEY IX_Lotto_Lotto_IN (IDLottoIN),
    KEY IX_Lotto_Lotto_Out (IDLottoOut)
);

-- Tree of a lot per user, filled by frmSituazioneLotto and the procedure elementi:
-- Livello 0 the chosen lot, > 0 the lots made from it, < 0 the lots it was made from;
-- QtaUtil the quantity on the link that reached the lot.
CREATE TABLE tmpAlbero (
    IDUtente INT NOT NULL,
    IDLotto  INT NOT NULL,
    Livello  INT NOT NULL,
    QtaUtil  DECIMAL(18,4) NULL,
    KEY IX_tmpAlbero (IDUtente, Livello)
);
