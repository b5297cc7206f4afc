Imports PRIRIMEXLibrary.Connessione
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

''' <summary>
''' Edits the pending production rows for the label scales and exports them to IMPORT.TXT in
''' ExpPlanetFolder, with IMPORT.SEM as the lock file. Every close deletes the pending rows.
''' </summary>
Public Class frmExpPlanet

    Private Sub frmExpPlanet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including Esci and both export outcomes. Grid edits not yet saved
        ' with Applica or Esporta are lost.
        cancellaRigheProduzioneDaEsportare()

    End Sub

    ''' <summary>
    ''' Each dropdown name must match one in the grid layout, or the CType of a missing dropdown
    ''' fails on load.
    ''' </summary>
    Private Sub frmExpPlanet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ProduzionePlanetTableAdapter.Fill(Me.DBGestioneProduzioneDataSet.ProduzionePlanet)
        Me.ConfezioneTableAdapter.Fill(Me.DBGestioneProduzioneDataSet.Confezione)
        CType(GRDProduzione.DropDowns("DDConfezione"), Janus.Windows.GridEX.GridEX).SetDataBinding( _
                Me.DBGestioneProduzioneDataSet, "Confezione")

        Me.LineaProduzioneTableAdapter.Fill(Me.DBGestioneProduzioneDataSet.LineaProduzione)
        CType(GRDProduzione.DropDowns("DDLineaProd"), Janus.Windows.GridEX.GridEX).SetDataBinding( _
                Me.DBGestioneProduzioneDataSet, "LineaProduzione")


        Me.TipologiaProduzioneTableAdapter.Fill(Me.DBGestioneProduzioneDataSet.TipologiaProduzione)
        CType(GRDProduzione.DropDowns("DDEtichetta"), Janus.Windows.GridEX.GridEX).SetDataBinding( _
                Me.DBGestioneProduzioneDataSet, "TipologiaProduzione")


    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        applicaModifiche()
    End Sub

    Private Sub applicaModifiche()
        ' The row still being edited is ended first, so GetChanges sees it.
        Me.ProduzionePlanetBindingSource.EndEdit()
        Dim dtbModificati As DataTable = Me.DBGestioneProduzioneDataSet.ProduzionePlanet.GetChanges
        Dim dtrRigaCorrente As DataRow

        ' GetChanges returns Nothing when there are no pending inserts, edits or deletes, so no
        ' update is sent.
        If Not dtbModificati Is Nothing Then
            For Each dtrRigaCorrente In Me.DBGestioneProduzioneDataSet.ProduzionePlanet.Rows
                If dtrRigaCorrente.RowState = DataRowState.Modified Then
                    With dtrRigaCorrente
                        .BeginEdit()
                        .Item("DataMod") = Now
                        .EndEdit()
                    End With
                End If

            Next
            ' Saves duplicated rows, edited rows and rows deleted through the navigator in one
            ' call.
            Me.ProduzionePlanetTableAdapter.Update(Me.DBGestioneProduzioneDataSet.ProduzionePlanet)
            Me.DBGestioneProduzioneDataSet.ProduzionePlanet.AcceptChanges()
        End If

    End Sub

    Private Sub creaFileExportPlanet()
        Dim rdrExpPlanet As SqlDataReader
        'Parametro: PLANET Formattazione del file da esportare
        '
        '1	IDOrdineProduzione	C	10
        '2	TipoRiga	N	4	1	01
        '3	CodiceArticolo	C	15	3	200848
        'Codice dell'articolo
        '4	CodiceLotto	C	15	18
        'Codice del lotto*	60001A023000
        '5	BarCode	C	13	33	8031645200985
        'Codice EAN univoco, 13 cifre, senza lettere, altrimenti viene rifiutato
        '6	Prezzo	N	10	46	5.6300
        'Prezzo del prodotto
        '7	UM(1)	C	10	56	CONFEZIONE
        'Unità di misura
        '8	Confezione	C	15	66	SELE001
        'Numero o codice della linea
        '9	Descrizione(1)	C	70	81	SELPEZZO MACINAT.  6/2/1,25 KG I BIRR
        '10	Quantita	N	10	151	18.0000
        '11	Scadenza	C	10	161	 02/06/12
        '12	FasciaPrezzo	N	70	171	11,00
        ' sono gli etti
        '13	TipoConfezione	C	70	241
        '14	Ubicazione	C	70	311
        '15	CodiceInterno	C	15	381	20657
        '16	ScadConf	C	10	396	 02/06/12
        '17	Descrizione(2)	C	70	406	SELPEZZO MACINAT.  6/2/1,25 IT ROS
        '18	DescrBreve	C	30	476
        '19	DescrAggiuntiva	C	70	506
        '20	Suddivisione	C	15	576	TRAD
        '21	Altro1	C	15	591
        '22	Altro2	C	15	606
        '23	TempConosPrepTr	C	70	621	FATTO
        '24	TempStoccaggioMaxAr	C	35	691	ertemoatmosferiche 15 °C max
        '25	TempTrasportoMaxTr	C	70	726	Refrigerato 4°C max
        '26	Conservante	C	70	796
        '27	PercentualeSale	C	70	866
        '28	Cultura	C	70	936
        '29	TipoCrosta	C	70	1006	NO
        '30	Stagionatura	C	70	1076
        '31	MaturazioneFrutta	C	70	1146
        '32	RiduzioneEnergetica	C	70	1216
        '33	ProteineSole	C	70	1286
        '34	CodiceLoreto	C	70	1356
        '35	ColoreArticolo	C	70	1426
        '36	MisuraTaglia	C	70	1496
        '37	Stagione	C	70	1566
        '38	NomeNonGeneric	C	70	1636
        '39	ZonaNonGeneric	C	70	1706
        '40	MetodoNonGeneric	C	70	1776
        '41	NomeMaterPrima	C	70	1846
        '42	ZonaMaterPrima	C	70	1916
        '43	MetodoMaterPrima	C	70	1986	PESC-SUPER
        '44	CodiceFsc	C	100	2056
        '45	NomeMaterPrima2	C	70	2156
        '46	ZonaMaterPrima2	C	70	2226
        '47	MetodoMaterPrima2	C	70	2296	PESC-SUPER
        '48	NomeMaterPrima3	C	70	2366
        '49	ZonaMaterPrima3	C	70	2436
        '50	MetodoMaterPrima3	C	70	2506	PESC-SUPER
        '51	Temperatura	C	70	2576
        '52	ConservTrasp	C	70	2646	+3/+5
        '53	Umidita	C	70	2716
        '54	CielaTrasp	C	70	2786	
        '55	Gas	C	70	2856	
        '56	PAT	C	70	2926
        '57	Accessorio	C	70	2996
        '58	ScortaGiorni	N	6	3066	000000
        '59	FlagViewPrezzo	N	1	3072	0
        '60	DataConf	D	8	3073	02/06/12
        '61	DataScad	D	8	3081	02/06/12
        '62	Ingred1Rintracc	N	13	3089	0000000000000
        '63	Ingred1Italiano	C	70	3102
        '64	Ingred1Latino	C	70	3172
        '65	Ingred1Categoria	C	70	3242	PESCE
        '66	Ingred1Zona	C	35	3312	FAO67
        '67	Ingred1Descriz2	C	70	3347
        '68	Ingred1Descriz3	C	70	3417
        '69	Ingred1Origine	C	70	3487	ORIGINE non specificata
        '70	Ingred1ElTransfP	C	70	3557	PESCHE
        '71	Ingred1Metodo	C	70	3627	PESC-SUPER
        '72	Ingred1Suddivisio	C	15	3697
        '73	Ingred1Dicitura1	C	70	3712
        '74	Ingred1CodTipolo	N	3	3782	005
        '75	Ingred1FlagCongel	N	1	3785	0
        '76	Ingred1ResoLungh	N	5	3786	00000
        '77	Ingred1TempMax	C	70	3791
        '78	Ingred1Congelator	C	15	3861	CO13
        '79	Ingred1TracciaAnt	C	70	3876
        '80	Ingred1DataCongel	D	8	3946	02/06/12
        '81	Ingred1QtaIngred	N	6	3954
        '82	Ingred1Contro1	N	1	3960	1
        '83	Ingred1Contro2	N	1	3961	0
        '84	Ingred1Sequenza	C	35	3962	A1
        '85	Ingred1Filler	C	55	3997
        '86	Ingr1Macrozona	C	15	4052
        '87	Ingr1Accedi	N	6	4067	000001
        '88	DescLotto	C	70	4073
        '89	flagOK	L	1	4143	T
        '90	ConfezioneMin	N	1	4144	0
        '91	Confezione(1)	C	10	4145
        '92	DataProd	D	8	4155	20130809
        '93	Etichetta	C	10	4163	ETIC002
        '94	Unita	C	10	4173
        '95	confezione2	C	1	4183
        '96	TA	N	2	4184
        '97	nota	C	1	4186
        '98	DataMod	D	8	4187
        '99	id	N	6	4195
        '100	Ordinamento	C	70	4201
        '101	Note	C	70	4271
        '102	EtichettaCartone	C	10	4341



        '1. Nella ricezione dei file (cominciano con ORDLIB) veniva prodotto un ILOG con questa dicitura:
        'Codice 09: Errore creazione cartella Temp
        'Questa dicitura, come pure altre che possono comparire nell’ILOG e nell’ISTLOG non sono in realtà errori bloccanti, il file poi viene comunque restituito.

        '2. Il file da inviare va rinominato con lo stesso nome, in automatico, con l’aggiunta dell’estensione “SEM” per cui se il file da restituire si chiama ““IMPORT.TXT” dovrà quindi essere aggiunto, in automatico un file “IMPORT. SEM” ad indicare l’ avvenuta acquisizione dello stesso.
        '1)	Il nome del file è definito dall’ufficio vendite, pertanto non può essere modificato
        '2)	Il formato del file importato deve essere quello standard, non devono essere presenti intestazioni
        '3)	Il formato dei campi deve essere quello standard come da tavola allegata
        '4)	Lo stato del file (ultima riga) deve essere il seguente C:\TempSoft\IMPORT.TXT Rif. Ordine:100000
        '5)	All’interno del csv:
        'a)	I decimali possono essere separati solo dal punto
        '2.	Se si dovesse presentare un problema con l’importazione il sistema propone un messaggio di errore ed un codice corrispondente alla possibile causa. Nella cartella \IMPRural\Local viene creato un file di log che contiene i dettagli dell’errore



        Dim strExpPlanet As String = ""

        Dim strPlanet01_IDORDINEPRODUZIONE As String = ""
        ' Constant for every record: three spaces then "1".
        Dim strPlanet02_TIPORIGA As String = "1".PadLeft(4, " ")
        Dim strPlanet03_CODICEARTICOLO As String = ""
        Dim strPlanet04_CODICELOTTO As String = ""
        Dim strPlanet05_BARCODE As String = ""
        Dim strPlanet06_PREZZO As String
        Dim strPlanet06_PREZZO_LISTINO As String = ""
        Dim strPlanet07_UM1 As String = "0"
        Dim strPlanet08_CONFEZIONE As String = ""
        Dim strPlanet09_DESCRIZIONE As String = ""
        Dim strPlanet093_DESCRIZ2 As String = ""
        Dim strPlanet10_QUANTITA As String = ""
        Dim strPlanet11_SCADENZA As String = ""
        Dim strPlanet12_FASCIA_PREZZO As String = ""
        Dim strTemp_RIF As String = ""
        Dim strEtic As String
        Dim strPlanet92_DATACONS As String = ""

        Dim STRPlanet22_Temp_Conos_Prep_Trasp As String = ""
        Dim STRPlanet23_Temp_Stocc_Max_Amb As String = ""


        Dim strDEFormat As String = ""

        Dim strPlanet35_Congel As String = ""
        Dim strPlanet36_Paese As String = ""
        Dim strPlanet36_ZonaFAO As String = ""
        Dim strPlanet36_Metodo As String = ""
        Dim strPlanet37_Data_Congel As String = ""


        Dim strPlanet38_NOMEMATPRIMA_Italiano As String = ""
        Dim strPlanet38_NOMEMATPRIMA_Latino As String = ""


        Dim strPlanet38_FLAGCONGELAM As String = ""
        Dim strPlanet38_ScadDecongel As String = ""
        Dim strPlanet40_LINEAPROD As String = ""
        Dim strPlanet40_ETICHETTA As String = ""
        Dim strPlanet41_IDETICHETTACARTONE As String = ""
        Dim strPlanet_Ordinamento As String = ""


        Dim strDataProd As String = ""

        ' The reader must be closed before Cnn(0) is closed or opened again further down.
        Cnn(0).Open()
        Try
            rdrExpPlanet = cmdLeggiProduzionePlanet.ExecuteReader()
            While rdrExpPlanet.Read()

                ' Every field is padded on the left with spaces to a fixed width. PadLeft never
                ' shortens, so a value longer than its width widens the record and shifts every later
                ' field.
                strPlanet01_IDORDINEPRODUZIONE = CStr(rdrExpPlanet.Item("IDOrdineProduzione")).PadLeft(10, " ")

                ' Format uses the current culture, so a comma decimal separator is replaced by a
                ' point. Example: 18 gives "18,0000", then "   18.0000" at width 10.
                strPlanet10_QUANTITA = Format(rdrExpPlanet.Item("Quantita"), "##0.0000").Replace(",", ".").PadLeft(10, " ")
                strPlanet12_FASCIA_PREZZO = CStr(rdrExpPlanet.Item("FasciaPrezzo")).PadLeft(70, " ")
                strPlanet04_CODICELOTTO = CStr(rdrExpPlanet.Item("CodiceLotto")).PadLeft(15, " ")
                strPlanet03_CODICEARTICOLO = CStr(rdrExpPlanet.Item("CodiceArticolo")).PadLeft(15, " ")
                strPlanet05_BARCODE = CStr(rdrExpPlanet.Item("BarCode")).PadLeft(13, " ")
                strPlanet09_DESCRIZIONE = CStr(rdrExpPlanet.Item("Italiano")).PadLeft(70, " ")
                strPlanet093_DESCRIZ2 = CStr(rdrExpPlanet.Item("Latino")).PadLeft(70, " ")

                strPlanet06_PREZZO_LISTINO = Format(rdrExpPlanet.Item("Prezzo"), "##0.0000").Replace(",", ".")
                Dim dtmDataCongelamento As Date
                ' The list price is raised by FasciaPrezzo percent, then by IVA percent. Example: 5.63
                ' with 10 and 10 gives 6.193, then 6.8123, written as "    6.8123".
                Dim dblPrezzoDeiCaspiacci As Decimal = rdrExpPlanet.Item("Prezzo") + ((rdrExpPlanet.Item("Prezzo") * rdrExpPlanet.Item("FasciaPrezzo")) / 100)
                'Aggiungo l'Iva e ciò nonostante rmane incasinato il prezzo
                dblPrezzoDeiCaspiacci = dblPrezzoDeiCaspiacci + ((dblPrezzoDeiCaspiacci * rdrExpPlanet.Item("IVA")) / 100)
                strPlanet06_PREZZO = Format(dblPrezzoDeiCaspiacci, "##0.0000").Replace(",", ".").PadLeft(10, " ")


                ' CStr throws on DBNull, so the query must return a non-null value for every column
                ' read with CStr here. Only INGR1DataCongelamento is checked for null.
                strDEFormat = CStr(rdrExpPlanet.Item("Stato")).PadLeft(70, " ")
                strTemp_RIF = CStr(rdrExpPlanet.Item("Produzione")).PadLeft(70, " ")
                strPlanet40_ETICHETTA = CStr(rdrExpPlanet.Item("Etichetta")).PadLeft(10, " ")

                ' Repeats the article code. It is already at least 15 wide, so PadLeft adds nothing.
                strEtic = strPlanet03_CODICEARTICOLO.PadLeft(15, " ")
                strPlanet37_Data_Congel = CStr(rdrExpPlanet.Item("Temperatura")).PadLeft(70, " ")
                strPlanet35_Congel = CStr(rdrExpPlanet.Item("Additivi")).PadLeft(70, " ")
                strPlanet11_SCADENZA = CStr(rdrExpPlanet.Item("Scadenza")).PadLeft(10, " ")
                strPlanet38_FLAGCONGELAM = CStr(rdrExpPlanet.Item("Glassatura")).PadLeft(70, " ")
                strPlanet38_ScadDecongel = CStr(rdrExpPlanet.Item("ScadenzaDecongelato")).PadLeft(70, " ")

                strPlanet38_NOMEMATPRIMA_Italiano = CStr(rdrExpPlanet.Item("INGR1Italiano")).PadLeft(70, " ")
                strPlanet38_NOMEMATPRIMA_Latino = CStr(rdrExpPlanet.Item("INGR1Latino")).PadLeft(70, " ")
                strPlanet36_Paese = CStr(rdrExpPlanet.Item("INGR1Paese")).PadLeft(70, " ")
                strPlanet36_ZonaFAO = CStr(rdrExpPlanet.Item("INGR1ZonaFAO")).PadLeft(70, " ")
                strPlanet36_Metodo = CStr(rdrExpPlanet.Item("INGR1Metodo")).PadLeft(70, " ")

                ' DBNull and an empty string both give ten blanks, so the column width stays the same.
                If Not rdrExpPlanet.Item("INGR1DataCongelamento") Is Convert.DBNull _
                                    AndAlso CStr(rdrExpPlanet.Item("INGR1DataCongelamento")) <> "" Then
                    dtmDataCongelamento = CType(rdrExpPlanet.Item("INGR1DataCongelamento"), Date)
                    ' The "/" in the pattern takes the current culture's date separator. A "."
                    ' separator would come out as ":". With "/" the field is exactly 10 characters,
                    ' e.g. "02/06/2012".
                    strPlanet92_DATACONS = Format(dtmDataCongelamento.Date, "dd/MM/yyyy").Replace(".", ":").PadLeft(10, " ")
                Else
                    dtmDataCongelamento = Nothing
                    strPlanet92_DATACONS = "".PadLeft(10, " ")
                End If

                STRPlanet23_Temp_Stocc_Max_Amb = CStr(rdrExpPlanet.Item("INGR1Congelatore")).PadLeft(70, " ")
                STRPlanet22_Temp_Conos_Prep_Trasp = CStr(rdrExpPlanet.Item("INGR1Sequenza")).PadLeft(70, " ")


                ' Width 5 here, and the order in the record below differs from the table above. The
                ' concatenation is what is written.
                strPlanet40_LINEAPROD = CStr(rdrExpPlanet.Item("LineaProduzione")).PadLeft(5, " ")
                strPlanet08_CONFEZIONE = CStr(rdrExpPlanet.Item("Confezione")).PadLeft(15, " ")
                strPlanet41_IDETICHETTACARTONE = CStr(rdrExpPlanet.Item("EtichettaCartone")).PadLeft(10, " ")

                strPlanet_Ordinamento = CStr(rdrExpPlanet.Item("Ordinamento")).PadLeft(70, " ")

                ' When every value fits its width, a record is 153 characters of short fields plus 17
                ' fields of 70, so 1343 characters, then CRLF. Nothing is written between fields, so
                ' the order must stay as it is.
                strExpPlanet = strExpPlanet & strPlanet01_IDORDINEPRODUZIONE _
                                            & strPlanet02_TIPORIGA _
                                            & strPlanet07_UM1 _
                                            & strPlanet40_LINEAPROD _
                                            & strEtic _
                                            & strPlanet03_CODICEARTICOLO _
                                            & strPlanet04_CODICELOTTO _
                                            & strPlanet08_CONFEZIONE _
                                            & strPlanet05_BARCODE _
                                            & strPlanet06_PREZZO _
                                            & strPlanet40_ETICHETTA _
                                            & strPlanet41_IDETICHETTACARTONE _
                                            & strPlanet11_SCADENZA _
                                            & strPlanet10_QUANTITA _
                                            & strPlanet92_DATACONS _
                                            & strPlanet09_DESCRIZIONE _
                                            & strPlanet093_DESCRIZ2 _
                                            & strDEFormat _
                                            & strTemp_RIF _
                                            & strPlanet36_Paese _
                                            & strPlanet36_Metodo _
                                            & strPlanet36_ZonaFAO _
                                            & strPlanet37_Data_Congel _
                                            & strPlanet35_Congel _
                                            & STRPlanet23_Temp_Stocc_Max_Amb _
                                            & strPlanet38_FLAGCONGELAM _
                                            & strPlanet38_ScadDecongel _
                                            & strPlanet38_NOMEMATPRIMA_Latino _
                                            & strPlanet38_NOMEMATPRIMA_Italiano _
                                            & STRPlanet22_Temp_Conos_Prep_Trasp _
                                            & strPlanet12_FASCIA_PREZZO _
                                            & strPlanet_Ordinamento _
                                            & vbCrLf

            End While

            rdrExpPlanet.Close()
        Finally
            Cnn(0).Close()
        End Try

        ' ExpPlanetFolder is joined without a separator, so the setting must end with one. If
        ' IMPORT.SEM exists, nothing is written or marked as exported. Mono's File.Exists does not
        ' take "\" as a separator, so the path is given in the system's own.
        If File.Exists((My.Settings.ExpPlanetFolder & "IMPORT.SEM").Replace("\"c, Path.DirectorySeparatorChar)) = False Then
            ' Code page 1252 stores each character in one byte, so widths counted in characters
            ' match the bytes in the file. Characters outside that code page are not kept as
            ' written.
            File.WriteAllText(My.Settings.ExpPlanetFolder & "IMPORT.TXT", strExpPlanet, Encoding.GetEncoding(1252))
            Cnn(0).Open()
            Try
                ' Runs after IMPORT.TXT is written. If either update throws, the text file stays on
                ' disk without IMPORT.SEM.
                cmdAggiornaMovOrdiniEsportati.ExecuteNonQuery()
                cmdAggiornaMovProduzioneEsportate.ExecuteNonQuery()
            Finally
                Cnn(0).Close()
            End Try

            ' The empty lock file is written last, so it only appears once the data file is
            ' complete and the rows are marked.
            File.WriteAllText(My.Settings.ExpPlanetFolder & "IMPORT.SEM", "")
        Else
            MsgBox("Riprovare, dati bilancia bloccati!")
        End If

        ' Closes in both branches, so FormClosed deletes the pending rows even when the export was
        ' blocked.
        Me.Close()


    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub


    Private Sub cancellaRigheProduzioneDaEsportare()
        Cnn(0).Open()
        cmdCancellaMovProduzioneDaEsportare.ExecuteNonQuery()
        Cnn(0).Close()
    End Sub

    Private Sub btnEsporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsporta.Click
        ' The reader queries the database, so grid edits must be saved first or the file would
        ' show the old values.
        applicaModifiche()

        creaFileExportPlanet()

    End Sub

    Private Sub btnDuplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDuplica.Click
        Dim rigaDuplicata As DBGestioneProduzioneDataSet.ProduzionePlanetRow
        Dim rigaDaDuplicareCorrente As DBGestioneProduzioneDataSet.ProduzionePlanetRow

        ' A negative value means no data row is current.
        If Me.GRDProduzione.Row >= 0 Then
            rigaDuplicata = Me.DBGestioneProduzioneDataSet.ProduzionePlanet.NewProduzionePlanetRow

            ' The source row is taken from the binding source, not from the grid, so grid sorting
            ' does not change which row is copied.
            rigaDaDuplicareCorrente = (CType(CType(Me.ProduzionePlanetBindingSource.Current, _
                                DataRowView).Row, DBGestioneProduzioneDataSet.ProduzionePlanetRow))

            ' Columns are copied by position, so this depends on the dataset's column order.
            ' Column 0 is not copied and keeps what NewProduzionePlanetRow gives it.
            rigaDuplicata.Item(1) = rigaDaDuplicareCorrente.Item(1)
            rigaDuplicata.Item(2) = rigaDaDuplicareCorrente.Item(2)
            rigaDuplicata.Item(3) = rigaDaDuplicareCorrente.Item(3)
            rigaDuplicata.Item(4) = rigaDaDuplicareCorrente.Item(4)
            rigaDuplicata.Item(5) = rigaDaDuplicareCorrente.Item(5)
            rigaDuplicata.Item(6) = rigaDaDuplicareCorrente.Item(6)
            rigaDuplicata.Item(7) = rigaDaDuplicareCorrente.Item(7)
            rigaDuplicata.Item(8) = rigaDaDuplicareCorrente.Item(8)
            rigaDuplicata.Item(9) = rigaDaDuplicareCorrente.Item(9)
            rigaDuplicata.Item(10) = rigaDaDuplicareCorrente.Item(10)
            rigaDuplicata.Item(11) = rigaDaDuplicareCorrente.Item(11)
            rigaDuplicata.Item(12) = rigaDaDuplicareCorrente.Item(12)
            rigaDuplicata.Item(13) = rigaDaDuplicareCorrente.Item(13)
            rigaDuplicata.Item(14) = rigaDaDuplicareCorrente.Item(14)
            rigaDuplicata.Item(15) = rigaDaDuplicareCorrente.Item(15)
            rigaDuplicata.Item(16) = rigaDaDuplicareCorrente.Item(16)
            rigaDuplicata.Item(17) = rigaDaDuplicareCorrente.Item(17)
            rigaDuplicata.Item(18) = rigaDaDuplicareCorrente.Item(18)
            rigaDuplicata.Item(19) = rigaDaDuplicareCorrente.Item(19)
            rigaDuplicata.Item(20) = rigaDaDuplicareCorrente.Item(20)
            rigaDuplicata.Item(21) = rigaDaDuplicareCorrente.Item(21)
            rigaDuplicata.Item(22) = rigaDaDuplicareCorrente.Item(22)
            ' These two columns get fixed values instead of the source values.
            rigaDuplicata.Item(23) = "1000000"
            rigaDuplicata.Item(24) = "0"
            rigaDuplicata.Item(25) = rigaDaDuplicareCorrente.Item(25)
            rigaDuplicata.Item(26) = rigaDaDuplicareCorrente.Item(26)
            rigaDuplicata.Item(27) = rigaDaDuplicareCorrente.Item(27)
            rigaDuplicata.Item(28) = rigaDaDuplicareCorrente.Item(28)
            rigaDuplicata.Item(29) = rigaDaDuplicareCorrente.Item(29)
            rigaDuplicata.Item(30) = rigaDaDuplicareCorrente.Item(30)
            rigaDuplicata.Item(31) = rigaDaDuplicareCorrente.Item(31)
            rigaDuplicata.Item(32) = rigaDaDuplicareCorrente.Item(32)
            rigaDuplicata.Item(33) = rigaDaDuplicareCorrente.Item(33)
            ' DataIns and DataMod are set by name, so they stay correct if positions change.
            rigaDuplicata.Item("DataIns") = Now
            rigaDuplicata.Item("DataMod") = Now

            ' The copy exists only in the dataset until Applica or Esporta saves it.
            Me.DBGestioneProduzioneDataSet.ProduzionePlanet.Rows.Add(rigaDuplicata)
        Else
            MsgBox("Seleziona una riga!")
        End If

    End Sub
End Class
