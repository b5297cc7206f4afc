-- Export database DBExport (the one the setting StrCnnDBExport names): the tables EXP_Movimenti and
-- EXP_Bolle that Generale.SyncMagoXP fills (settings TabEXP_Movimenti and TabEXP_Bolle), and plain
-- tables holding the ERP's master data, which the ERP views of GestioneProduzione read.
-- CliFor.TipoUtente: 3211264 customer, 3211265 supplier. Articoli.Natura: 22413314 bought (raw
-- fish, LottoIN), 22413313 produced (LottoOUT).

CREATE TABLE [dbo].[EXP_Movimenti] (
    [Codice] int NOT NULL,
    [CodiceArticolo] varchar(21) NULL,
    [Quantita] real NULL,
    [Stato] varchar(8) NULL,
    [Prezzo] money NULL,
    [Data] datetime NULL,
    [Fornitore] varchar(12) NULL,
    [DDTFornitore] varchar(64) NULL,
    [Esportata] int NULL
)
GO

CREATE TABLE [dbo].[EXP_Bolle] (
    [CodiceTestataBolla] int NOT NULL,
    [Data] datetime NULL,
    [Cliente] varchar(12) NULL,
    [Sede] varchar(8) NULL,
    [TipoBolla] varchar(8) NULL,
    [NumeroBolla] int NULL,
    [CodiceMovimentoBolla] int NOT NULL,
    [CodiceArticolo] nvarchar(21) NULL,
    [Quantita] real NULL,
    [PrezzoUnitario] money NULL,
    [Esportata] int NULL
)
GO

CREATE TABLE [dbo].[Articoli] (
    [ID] varchar(21) NOT NULL,
    [Descrizione] nvarchar(128) NULL,
    [Natura] int NULL,
    [CodIVA] nvarchar(8) NULL,
    [Categoria] nvarchar(21) NULL,
    [SaleBarCode] nvarchar(21) NULL,
    [BaseUoM] nvarchar(8) NULL,
    [BaseUoMQty] real NULL,
    [BasePrice] money NULL,
    CONSTRAINT [PK_Articoli] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[CliFor] (
    [TipoUtente] int NOT NULL,
    [ID] varchar(12) NOT NULL,
    [Descrizione] nvarchar(128) NULL,
    [Indirizzo] nvarchar(128) NULL,
    [Cap] nvarchar(10) NULL,
    [Citta] nvarchar(64) NULL,
    [Provincia] nvarchar(4) NULL,
    [Telefono1] nvarchar(20) NULL,
    [Fax] nvarchar(20) NULL,
    [ScontoTip1] real NULL,
    [ScontoTip2] real NULL,
    [IVA] nvarchar(8) NULL,
    CONSTRAINT [PK_CliFor] PRIMARY KEY ([TipoUtente], [ID])
)
GO

CREATE TABLE [dbo].[SediClienti] (
    [ID] varchar(12) NOT NULL,
    [Sede] varchar(8) NOT NULL,
    [Descrizione] nvarchar(128) NULL,
    [Indirizzo] nvarchar(128) NULL,
    [Cap] nvarchar(10) NULL,
    [Citta] nvarchar(64) NULL,
    [Provincia] nvarchar(4) NULL,
    [Telefono1] nvarchar(20) NULL,
    [Fax] nvarchar(20) NULL,
    CONSTRAINT [PK_SediClienti] PRIMARY KEY ([ID], [Sede])
)
GO

CREATE TABLE [dbo].[ArtCli] (
    [IDArticolo] varchar(21) NOT NULL,
    [IDCliente] varchar(12) NOT NULL,
    [PrzTipico] money NULL,
    [Sconto1] real NULL,
    [Sconto2] real NULL,
    CONSTRAINT [PK_ArtCli] PRIMARY KEY ([IDArticolo], [IDCliente])
)
GO

CREATE TABLE [dbo].[Causali] (
    [ID] nvarchar(8) NOT NULL,
    [Descrizione] nvarchar(64) NULL,
    CONSTRAINT [PK_Causali] PRIMARY KEY ([ID])
)
GO
