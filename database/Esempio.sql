-- Example master data for the ERP tables of DBExport (loaded after the schema, into DBExport): a few
-- articles (raw fish and finished products), two customers with a site each, two suppliers,
-- customer-article prices and discounts, causali. Strumenti > Gestionale > Carica dati copies them
-- into GestioneProduzione.

INSERT INTO [dbo].[Articoli] ([ID], [Descrizione], [Natura], [CodIVA], [Categoria], [SaleBarCode], [BaseUoM], [BaseUoMQty], [BasePrice]) VALUES
    ('MP-SALMONE', N'Salmone atlantico intero fresco', 22413314, N'10', N'PESCE', NULL, N'KG', 1, 9.50),
    ('MP-TONNO', N'Tonno pinna gialla a tranci', 22413314, N'10', N'PESCE', NULL, N'KG', 1, 14.00),
    ('MP-MERLUZZO', N'Merluzzo nordico intero', 22413314, N'10', N'PESCE', NULL, N'KG', 1, 7.20),
    ('PF-SALMONE-AFF', N'Salmone affumicato a fette 200 g', 22413313, N'10', N'AFFUMICATI', N'8000000000017', N'PZ', 0.2, 4.90),
    ('PF-TONNO-TRANCI', N'Tranci di tonno surgelati 300 g', 22413313, N'10', N'SURGELATI', N'8000000000024', N'PZ', 0.3, 6.90),
    ('PF-MERLUZZO-FIL', N'Filetti di merluzzo surgelati 400 g', 22413313, N'10', N'SURGELATI', N'8000000000031', N'PZ', 0.4, 5.40)
GO

INSERT INTO [dbo].[CliFor] ([TipoUtente], [ID], [Descrizione], [Indirizzo], [Cap], [Citta], [Provincia], [Telefono1], [Fax], [ScontoTip1], [ScontoTip2], [IVA]) VALUES
    (3211264, 'C0001', N'Pescheria Da Mario', N'Via del Porto 12', N'30122', N'Venezia', N'VE', N'041 5550101', NULL, 5, 0, NULL),
    (3211264, 'C0002', N'Ristorante Il Faro', N'Corso Italia 40', N'16145', N'Genova', N'GE', N'010 5550202', N'010 5550203', 0, 0, NULL),
    (3211265, 'F0001', N'Nordic Seafood Export', N'Bryggen 3', N'5003', N'Bergen', NULL, N'+47 55 555000', NULL, 0, 0, NULL),
    (3211265, 'F0002', N'Cooperativa Pescatori Adriatico', N'Riva Vena 8', N'30015', N'Chioggia', N'VE', N'041 5550303', NULL, 0, 0, NULL)
GO

INSERT INTO [dbo].[SediClienti] ([ID], [Sede], [Descrizione], [Indirizzo], [Cap], [Citta], [Provincia], [Telefono1], [Fax]) VALUES
    ('C0001', '01', N'Pescheria Da Mario - negozio', N'Via del Porto 12', N'30122', N'Venezia', N'VE', N'041 5550101', NULL),
    ('C0002', '01', N'Ristorante Il Faro - cucina', N'Corso Italia 40', N'16145', N'Genova', N'GE', N'010 5550202', N'010 5550203')
GO

INSERT INTO [dbo].[ArtCli] ([IDArticolo], [IDCliente], [PrzTipico], [Sconto1], [Sconto2]) VALUES
    ('PF-SALMONE-AFF', 'C0001', 4.50, 5, 0),
    ('PF-TONNO-TRANCI', 'C0001', 6.50, 0, 0),
    ('PF-SALMONE-AFF', 'C0002', 4.70, 0, 0),
    ('PF-MERLUZZO-FIL', 'C0002', 5.10, 3, 2)
GO

INSERT INTO [dbo].[Causali] ([ID], [Descrizione]) VALUES
    (N'ACQ', N'Acquisto da fornitore'),
    (N'PRO', N'Carico da produzione'),
    (N'VEN', N'Vendita a cliente'),
    (N'RES', N'Reso da cliente')
GO
