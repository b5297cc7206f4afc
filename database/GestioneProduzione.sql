-- Program database GestioneProduzione: the tables and views that the program's SQL reads and
-- writes, the ERP views over the master data tables of DBExport (loaded first), the export views
-- that Generale.SyncMagoXP reads, and the Progressivo counter row.
-- TipoUtente: 3211264 customer, 3211265 supplier (as in DBExport.dbo.CliFor).

CREATE TABLE [dbo].[Progressivo] (
    [Codice] int NOT NULL,
    [CodiceLotto] int NOT NULL,
    [Movimento] int NOT NULL,
    [TestataBolla] int NOT NULL,
    [MovimentoBolla] int NOT NULL,
    [Tracciabilita] int NOT NULL,
    [NumeroBolla] int NOT NULL,
    [TestataOrdine] int NOT NULL,
    [MovimentoOrdine] int NOT NULL,
    [NumeroOrdine] int NOT NULL,
    [PrenConfT] int NOT NULL,
    [PrenConfD] int NOT NULL,
    CONSTRAINT [PK_Progressivo] PRIMARY KEY ([Codice])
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

CREATE TABLE [dbo].[Clienti] (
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
    CONSTRAINT [PK_Clienti] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[Fornitori] (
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
    CONSTRAINT [PK_Fornitori] PRIMARY KEY ([ID])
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

CREATE TABLE [dbo].[Causale] (
    [ID] nvarchar(8) NOT NULL,
    [Descrizione] nvarchar(64) NULL,
    CONSTRAINT [PK_Causale] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[Associa_Nomi_Articoli] (
    [CodiceArticolo] varchar(21) NOT NULL,
    [NomeItaliano] varchar(50) NULL,
    [NomeLatino] varchar(50) NULL
)
GO

CREATE TABLE [dbo].[Nomi] (
    [NomeItaliano] varchar(50) NULL,
    [NomeLatino] varchar(50) NULL
)
GO

CREATE TABLE [dbo].[Traduzioni] (
    [Desc] nvarchar(255) NOT NULL,
    [DescEN] nvarchar(255) NULL,
    [DescDE] nvarchar(255) NULL,
    [DescSP] nvarchar(255) NULL,
    [DescFR] nvarchar(255) NULL
)
GO

CREATE TABLE [dbo].[Desvar] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [Chiave] nvarchar(50) NULL,
    [Descrizione] nvarchar(255) NULL,
    CONSTRAINT [PK_Desvar] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[TipologiaProduzione] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [riga1] nvarchar(64) NULL,
    [riga2] nvarchar(64) NULL,
    [etichetta] int NULL,
    [temperatura] nvarchar(64) NULL,
    CONSTRAINT [PK_TipologiaProduzione] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[LineaProduzione] (
    [ID] uniqueidentifier NOT NULL DEFAULT NEWID(),
    [Codice] int NULL,
    [Descrizione] nvarchar(255) NULL,
    CONSTRAINT [PK_LineaProduzione] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[Confezione] (
    [ID] uniqueidentifier NOT NULL DEFAULT NEWID(),
    [Codice] int NULL,
    [Descrizione] nvarchar(255) NULL,
    CONSTRAINT [PK_Confezione] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[EtichettaCartone] (
    [ID] uniqueidentifier NOT NULL DEFAULT NEWID(),
    [Codice] int NULL,
    [Descrizione] nvarchar(255) NULL,
    CONSTRAINT [PK_EtichettaCartone] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[LottoIN] (
    [CodiceLotto] varchar(50) NOT NULL,
    [CodiceArticolo] varchar(21) NULL,
    [Articolo] nvarchar(64) NULL,
    [NomeItaliano] nvarchar(64) NULL,
    [NomeLatino] nvarchar(64) NULL,
    [NomeVariante] varchar(64) NULL,
    [MetodoCattura] varchar(64) NULL,
    [Finitura] varchar(64) NULL,
    [Taglia] varchar(64) NULL,
    [StatoFisico] varchar(64) NULL,
    [TipoCongelamento] varchar(64) NULL,
    [PaeseDiOrigine] varchar(64) NULL,
    [ZonaFAO] varchar(64) NULL,
    [DataScadenza] varchar(64) NULL,
    [CodiceFornitore] varchar(12) NULL,
    [Fornitore] varchar(64) NULL,
    [DDTFornitore] varchar(64) NULL,
    [LottoFornitore] varchar(64) NULL,
    [DataArrivo] datetime NULL,
    [Quantita] real NULL,
    [Prezzo] money NULL,
    [Colli] int NULL,
    [Note] nvarchar(max) NULL,
    [QuantitaResidua] real NULL,
    [DataCongelamento] datetime NULL,
    [Congelatore] varchar(64) NULL,
    [Chiuso] bit NULL,
    [Stato] varchar(64) NULL,
    [Additivi] varchar(64) NULL,
    CONSTRAINT [PK_LottoIN] PRIMARY KEY ([CodiceLotto])
)
GO

CREATE TABLE [dbo].[LottoOUT] (
    [CodiceLotto] varchar(50) NOT NULL,
    [CodiceArticolo] varchar(21) NULL,
    [Articolo] nvarchar(64) NULL,
    [NomeItaliano] nvarchar(64) NULL,
    [NomeLatino] nvarchar(64) NULL,
    [DataScadenza] varchar(64) NULL,
    [DataProduzione] datetime NULL,
    [Quantita] real NULL,
    [Prezzo] money NULL,
    [PrezzoEtichetta] money NULL,
    [Pezzi] int NULL,
    [Colli] int NULL,
    [Note] nvarchar(max) NULL,
    [QuantitaResidua] real NULL,
    [TipologiaProduzione] int NULL,
    [Glassatura] varchar(64) NULL,
    [Temperatura] varchar(64) NULL,
    [Additivi] varchar(64) NULL,
    [Chiuso] bit NULL,
    [Stato] varchar(64) NULL,
    [ScadenzaDecongelato] varchar(64) NULL,
    [Taglia] varchar(64) NULL,
    CONSTRAINT [PK_LottoOUT] PRIMARY KEY ([CodiceLotto])
)
GO

CREATE TABLE [dbo].[AssociazioneLotti] (
    [CodiceLottoIN] varchar(50) NOT NULL,
    [CodiceLottoOUT] varchar(50) NOT NULL,
    [Sequenza] int NULL
)
GO

CREATE TABLE [dbo].[AssociazioneLottiIN] (
    [CodiceLottoIN] varchar(50) NOT NULL,
    [CodiceLottoINAssociato] varchar(50) NOT NULL
)
GO

CREATE TABLE [dbo].[AssociazioneLottiOUT] (
    [CodiceLottoOUT] varchar(50) NOT NULL,
    [CodiceLottoOUTAssociato] varchar(50) NOT NULL
)
GO

CREATE TABLE [dbo].[Movimento] (
    [Codice] int NOT NULL,
    [CodiceLottoIN] varchar(50) NULL,
    [CodiceLottoOUT] varchar(50) NULL,
    [Quantita] real NULL,
    [Data] datetime NULL,
    [Stato] varchar(2) NULL,
    [CodBolla] int NULL,
    [Reso] bit NULL,
    [Esportata] int NULL,
    CONSTRAINT [PK_Movimento] PRIMARY KEY ([Codice])
)
GO

CREATE TABLE [dbo].[Lotto] (
    [CodiceLotto] varchar(50) NOT NULL,
    [CodiceArticolo] varchar(21) NULL,
    [DescArticolo] nvarchar(64) NULL,
    [Prezzo] money NULL,
    [DescTipologiaProduzione] varchar(64) NULL,
    [DescTipologiaProduzione1] varchar(64) NULL,
    [Etichetta] int NULL,
    [Descrizione1] nvarchar(64) NULL,
    [Descrizione2] nvarchar(64) NULL,
    [Temperatura] varchar(64) NULL,
    [Additivi] varchar(64) NULL,
    [Scadenza] varchar(64) NULL,
    [Glassatura] varchar(64) NULL,
    [ScadenzaDecongelato] varchar(64) NULL,
    CONSTRAINT [PK_Lotto] PRIMARY KEY ([CodiceLotto])
)
GO

CREATE TABLE [dbo].[Ingredienti] (
    [CodiceLotto] varchar(50) NOT NULL,
    [Italiano] nvarchar(64) NULL,
    [Latino] nvarchar(64) NULL,
    [Paese] varchar(64) NULL,
    [Zona] varchar(64) NULL,
    [Metodo] varchar(64) NULL,
    [Sequenza] int NULL,
    [DataCongelamento] datetime NULL,
    [Congelatore] varchar(64) NULL
)
GO

CREATE TABLE [dbo].[Tracciabilita] (
    [ID] int NOT NULL,
    [CodiceLotto] varchar(50) NULL,
    [CodiceArticolo] varchar(50) NULL,
    [DescArticolo] nvarchar(50) NULL,
    [TotalePezzi] varchar(50) NULL,
    [TotalePeso] varchar(50) NULL,
    [TotaleImporto] varchar(50) NULL,
    [Data] varchar(50) NULL,
    [TotaleColli] varchar(50) NULL,
    [Carica] bit NULL,
    CONSTRAINT [PK_Tracciabilita] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[TestataBolla] (
    [Codice] int NOT NULL,
    [Data] datetime NULL,
    [Cliente] varchar(12) NULL,
    [Sede] varchar(8) NULL,
    [TipoBolla] varchar(64) NULL,
    [NumeroBolla] int NULL,
    [TipoUtente] int NULL,
    [Note] nvarchar(1000) NULL,
    [Esportata] int NULL,
    [Spedizione] nvarchar(50) NULL,
    CONSTRAINT [PK_TestataBolla] PRIMARY KEY ([Codice])
)
GO

CREATE TABLE [dbo].[MovimentoBolla] (
    [Codice] int NOT NULL,
    [CodiceTestataBolla] int NULL,
    [CodiceLottoOUT] varchar(50) NULL,
    [Quantita] real NULL,
    [PrezzoUnitario] money NULL,
    [Colli] int NULL,
    [Confezioni] int NULL,
    [Esportata] int NULL,
    CONSTRAINT [PK_MovimentoBolla] PRIMARY KEY ([Codice])
)
GO

CREATE TABLE [dbo].[TestataOrdine] (
    [IDOrdineT] int NOT NULL,
    [TipoOrdine] nvarchar(50) NULL,
    [NumeroOrdine] int NULL,
    [Cliente] varchar(12) NULL,
    [Sede] varchar(8) NULL,
    [TipoUtente] int NULL,
    [CodAgente] nvarchar(50) NULL,
    [Provvigione] nvarchar(50) NULL,
    [CodPagamento] nvarchar(50) NULL,
    [ScontoOrdine] nvarchar(50) NULL,
    [CodSpedizioneMerce] nvarchar(50) NULL,
    [CodConsegna] nvarchar(50) NULL,
    [DataPrev] datetime NULL,
    [CodZona] nvarchar(50) NULL,
    [RifCommessa] int NULL,
    [RifOrdine] int NULL,
    [Data] datetime NULL,
    [FasciaPrezzo] nvarchar(50) NULL,
    [DataSped] datetime NULL,
    [Spedizione] nvarchar(50) NULL,
    CONSTRAINT [PK_TestataOrdine] PRIMARY KEY ([IDOrdineT])
)
GO

CREATE TABLE [dbo].[MovimentoOrdine] (
    [IDOrdineD] int NOT NULL,
    [IDOrdineT] int NULL,
    [Codice] varchar(21) NULL,
    [QtaOrdi] real NULL,
    [QtaCons] real NULL,
    [Sconto] nvarchar(50) NULL,
    [Prezzo] money NULL,
    [Stato] nvarchar(50) NULL,
    [DataPrev] datetime NULL,
    [FasciaPrezzo] nvarchar(50) NULL,
    [IDProd] int NULL,
    [DataSped] datetime NULL,
    CONSTRAINT [PK_MovimentoOrdine] PRIMARY KEY ([IDOrdineD])
)
GO

CREATE TABLE [dbo].[ProduzionePlanet] (
    [IDOrdineProduzione] int IDENTITY(1,1) NOT NULL,
    [CodiceLotto] nvarchar(64) NULL,
    [CodiceArticolo] nvarchar(64) NULL,
    [BarCode] nvarchar(64) NULL,
    [Italiano] nvarchar(64) NULL,
    [Latino] nvarchar(64) NULL,
    [Prezzo] money NULL,
    [Stato] nvarchar(64) NULL,
    [Produzione] nvarchar(64) NULL,
    [Etichetta] nvarchar(64) NULL,
    [Temperatura] nvarchar(64) NULL,
    [Additivi] nvarchar(64) NULL,
    [Scadenza] nvarchar(64) NULL,
    [Glassatura] nvarchar(64) NULL,
    [ScadenzaDecongelato] nvarchar(64) NULL,
    [INGR1Italiano] nvarchar(64) NULL,
    [INGR1Latino] nvarchar(64) NULL,
    [INGR1Paese] nvarchar(64) NULL,
    [INGR1ZonaFAO] nvarchar(64) NULL,
    [INGR1Metodo] nvarchar(64) NULL,
    [INGR1DataCongelamento] nvarchar(64) NULL,
    [INGR1Congelatore] nvarchar(64) NULL,
    [INGR1Sequenza] int NULL,
    [Quantita] real NULL,
    [FasciaPrezzo] nvarchar(64) NULL,
    [Esportata] nvarchar(64) NULL,
    [DataIns] datetime NOT NULL DEFAULT GETDATE(),
    [DataMod] datetime NULL,
    [LineaProduzione] nvarchar(64) NULL,
    [Confezione] nvarchar(64) NULL,
    [EtichettaCartone] nvarchar(64) NULL,
    [Ordinamento] nvarchar(64) NULL,
    [IVA] int NULL,
    [Taglia] nvarchar(64) NULL,
    CONSTRAINT [PK_ProduzionePlanet] PRIMARY KEY ([IDOrdineProduzione])
)
GO

CREATE TABLE [dbo].[PrenConfT] (
    [ID] int NOT NULL,
    [TipoRecord] nvarchar(1) NULL,
    [SocietaCommittente] nvarchar(3) NULL,
    [DataBolla] nvarchar(8) NULL,
    [NumeroBolla] nvarchar(15) NULL,
    [DataFattura] nvarchar(8) NULL,
    [NumeroFattura] nvarchar(15) NULL,
    [DataConsegnaRichiesta] nvarchar(8) NULL,
    [OraConsegnaRichiesta] nvarchar(6) NULL,
    [CodiceDestinatario] nvarchar(15) NULL,
    [RagioneSociale] nvarchar(35) NULL,
    [Localita] nvarchar(30) NULL,
    [Indirizzo] nvarchar(35) NULL,
    [Provincia] nvarchar(2) NULL,
    [Cap] nvarchar(5) NULL,
    [Telefono] nvarchar(30) NULL,
    [PesoLordoTotale] nvarchar(9) NULL,
    [PesoNettoTotale] nvarchar(9) NULL,
    [NumeroColli] nvarchar(5) NULL,
    [NumeroEuroPallet] nvarchar(5) NULL,
    [VolumeFresco] nvarchar(9) NULL,
    [VolumeSurgelato] nvarchar(9) NULL,
    [VolumeUova] nvarchar(9) NULL,
    [VolumeSalumi] nvarchar(9) NULL,
    [VolumeCarniAppese] nvarchar(9) NULL,
    [VolumeAttrezzature] nvarchar(9) NULL,
    [ImportoContrassegno] nvarchar(9) NULL,
    [NoteTransito] nvarchar(90) NULL,
    [RiferimentoOrdineCommittente] nvarchar(10) NULL,
    [TipoOrdine] nvarchar(2) NULL,
    [StabilimentoProvenienzaMerce] nvarchar(3) NULL,
    [TargaAutomezzoDiRaccolta] nvarchar(9) NULL,
    [PiattaformaAiaPrimaria] nvarchar(3) NULL,
    [PiattaformaAiaSecondaria] nvarchar(3) NULL,
    [TipoDocumento] nvarchar(1) NULL,
    [Stato] nvarchar(50) NULL,
    CONSTRAINT [PK_PrenConfT] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[PrenConfD] (
    [ID] int NOT NULL,
    [IDPrenConfT] int NULL,
    [TipoRecord] nvarchar(1) NULL,
    [SocietaCommittente] nvarchar(3) NULL,
    [RiferimentoOrdineCommittente] nvarchar(10) NULL,
    [CodiceProdottoCommittente] nvarchar(20) NULL,
    [DescrizioneProdottoCommittente] nvarchar(60) NULL,
    [NColli] nvarchar(5) NULL,
    [PesoNettoInKG] nvarchar(7) NULL,
    [Stato] nvarchar(50) NULL,
    CONSTRAINT [PK_PrenConfD] PRIMARY KEY ([ID])
)
GO

CREATE VIEW [dbo].[Articoli_View] AS
SELECT ID, Descrizione, Natura, CodIVA, Categoria, SaleBarCode, BaseUoM, BaseUoMQty, BasePrice
FROM DBExport.dbo.Articoli
GO

CREATE VIEW [dbo].[Clienti_View] AS
SELECT ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA
FROM DBExport.dbo.CliFor
WHERE TipoUtente = 3211264
GO

CREATE VIEW [dbo].[Fornitori_View] AS
SELECT ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA
FROM DBExport.dbo.CliFor
WHERE TipoUtente = 3211265
GO

CREATE VIEW [dbo].[CliFor_View] AS
SELECT TipoUtente, ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA
FROM DBExport.dbo.CliFor
GO

CREATE VIEW [dbo].[SediClienti_View] AS
SELECT ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, Sede
FROM DBExport.dbo.SediClienti
GO

CREATE VIEW [dbo].[ArtCli_View] AS
SELECT IDArticolo, IDCliente, PrzTipico, Sconto1, Sconto2
FROM DBExport.dbo.ArtCli
GO

CREATE VIEW [dbo].[Causale_View] AS
SELECT ID, Descrizione
FROM DBExport.dbo.Causali
GO

CREATE VIEW [dbo].[EXP_Movimenti_View] AS
SELECT Movimento.Codice, COALESCE(LottoIN.CodiceArticolo, LottoOUT.CodiceArticolo) AS CodiceArticolo, Movimento.Quantita, Movimento.Stato,
    COALESCE(LottoIN.Prezzo, LottoOUT.Prezzo) AS Prezzo, Movimento.[Data], LottoIN.CodiceFornitore AS Fornitore, LottoIN.DDTFornitore, Movimento.Esportata
FROM Movimento
LEFT OUTER JOIN LottoIN ON Movimento.CodiceLottoIN = LottoIN.CodiceLotto
LEFT OUTER JOIN LottoOUT ON Movimento.CodiceLottoIN = '' AND Movimento.CodiceLottoOUT = LottoOUT.CodiceLotto
WHERE Movimento.Stato <> 'B'
GO

CREATE VIEW [dbo].[EXP_Bolle_View] AS
SELECT TestataBolla.Codice AS CodiceTestataBolla, TestataBolla.[Data], TestataBolla.Cliente, TestataBolla.Sede, TestataBolla.TipoBolla, TestataBolla.NumeroBolla,
    MovimentoBolla.Codice AS CodiceMovimentoBolla, LottoOUT.CodiceArticolo, MovimentoBolla.Quantita, MovimentoBolla.PrezzoUnitario, MovimentoBolla.Esportata
FROM MovimentoBolla
INNER JOIN TestataBolla ON MovimentoBolla.CodiceTestataBolla = TestataBolla.Codice
INNER JOIN LottoOUT ON MovimentoBolla.CodiceLottoOUT = LottoOUT.CodiceLotto
WHERE TestataBolla.NumeroBolla IS NOT NULL
GO

INSERT INTO [dbo].[Progressivo] ([Codice], [CodiceLotto], [Movimento], [TestataBolla], [MovimentoBolla], [Tracciabilita], [NumeroBolla], [TestataOrdine], [MovimentoOrdine], [NumeroOrdine], [PrenConfT], [PrenConfD])
VALUES (1, 0, 999, 999, 999, 0, 0, 0, 0, 0, 0, 0)
GO
