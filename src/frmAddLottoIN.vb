' Maintains one lot record of type IN in a modal form. avvia stores the mode flags and opens the
' dialog. The Load handler then either generates a new lot code or reads an existing row into the
' controls, and btnConferma_Click writes the data back along one of three paths. Those paths are a
' limited update when possoModificareMovimento refuses changes, a transactional insert of the lot
' with its first movement, and a transactional update of the lot and its movement. Load,
' caricadati and the confirm handler all read the fields that avvia sets, so avvia must run before
' the dialog appears.
Imports System.Data.SqlClient
Imports PRIRIMEXLibrary.Connessione

Public Class frmAddLottoIN

    ''' <summary>
    ''' Code of the lot being edited: generated in Load for a new lot, otherwise taken from avvia's
    ''' Codice. In copy mode it is the new code shown while the other fields come from the source
    ''' lot.
    ''' </summary>
    Private CodiceLotto As String
    Private Nuovo As Boolean
    Private CopiaDa As Boolean
    ''' <summary>
    ''' Holds avvia's Codice in every mode; it is the source lot for copy mode and for processing
    ''' mode (Lavorazione).
    ''' </summary>
    Private CodiceCopiaDa As String
    ''' <summary>
    ''' When True, caricadati switches the form to read-only through disattiva after loading.
    ''' </summary>
    Private visualizza As Boolean
    Private Lavorazione As Boolean
    ''' <summary>
    ''' Used only when Lavorazione is True: it replaces the stored quantity on load and is booked as
    ''' a negative movement on the source lot.
    ''' </summary>
    Private Qta As Decimal
    ''' <summary>
    ''' Every field must be set before ShowDialog, because ShowDialog raises Load and Load branches
    ''' on Nuovo, CopiaDa and CodiceLotto.
    ''' </summary>
    Public Sub avvia(ByVal Codice As String, ByVal Nuovo As Boolean, ByVal CopiaDa As Boolean, ByVal visualizza As Boolean, Optional ByVal lavorazione As Boolean = False, Optional ByVal qta As Decimal = 0)
        ' Clears values left from an earlier showing of the same instance, since a form closed
        ' after ShowDialog is hidden, not disposed; attiva likewise undoes a previous read-only
        ' mode.
        pulisciCampi()
        attiva()
        Me.Nuovo = Nuovo
        Me.CopiaDa = CopiaDa
        CodiceCopiaDa = Codice
        Me.visualizza = visualizza
        Me.Lavorazione = lavorazione
        Me.Qta = qta
        BTCodiceArticolo.SelectAll()
        If Nuovo Then
            Me.ShowDialog()
        Else
            ' For an existing lot the code is the key to read; for a new lot CodiceLotto is
            ' generated later in Load.
            Me.CodiceLotto = Codice
            Me.ShowDialog()
        End If
    End Sub

    Private Sub frmAddLottoIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Nuovo Then
            ' For a new lot the code comes from a counter named "CodiceLotto", so each new lot
            ' gets the next number.
            Dim Progressivo As Long
            Progressivo = assegnaProgressivo("CodiceLotto")
            ' Zero from assegnaProgressivo is treated as failure, and the form closes.
            If Progressivo = 0 Then
                MsgBox("Errore nella creazione del Codice Lotto !", MsgBoxStyle.Exclamation)
                Me.Close()
                Exit Sub
            Else
                ' The counter is left-padded to 8 digits and followed by the two-digit current
                ' year, so 42 becomes "00000042" plus two year digits. PadLeft never truncates, so
                ' a counter above 8 digits gives a longer code.
                CodiceLotto = Progressivo.ToString.PadLeft(8, "0") & Format(Now, "yy")
            End If
            If CopiaDa Then
                ' The combo boxes must be loaded before caricadati, because
                ' PRIRIMEX_SetValoreBomboBox selects among the items already loaded.
                caricaValoriBombi()
                ' Reads the source lot's row, but caricadati puts the new CodiceLotto into the
                ' code box, so confirming inserts a copy under the new code.
                caricadati(CodiceCopiaDa)
            Else
                ' A blank new lot starts with the default days setting and today as arrival date.
                BTCodiceLotto.Text = CodiceLotto
                BTgg.Text = My.Settings.GiorniPrimaDellaScadenza
                DTArrivo.Value = Now
                caricaValoriBombi()
            End If

        Else
            ' Existing lot: combos first, then the row, for the same ordering reason as in copy
            ' mode.
            caricaValoriBombi()
            caricadati(CodiceLotto)
        End If
    End Sub

    Private Sub caricaValoriBombi()
        BBArticolo.PRIRIMEX_LoadBomboBox()
        BBNomeItaliano.PRIRIMEX_LoadBomboBox()
        BBNomeLatino.PRIRIMEX_LoadBomboBox()
        BBMetodoCattura.PRIRIMEX_LoadBomboBox()
        BBFinitura.PRIRIMEX_LoadBomboBox()
        BBTaglia.PRIRIMEX_LoadBomboBox()
        BBStatoFisico.PRIRIMEX_LoadBomboBox()
        BBTipoCongelamento.PRIRIMEX_LoadBomboBox()
        BBPaeseOrigine.PRIRIMEX_LoadBomboBox()
        BBZonaFAO.PRIRIMEX_LoadBomboBox()
        BBFornitore.PRIRIMEX_LoadBomboBox()
    End Sub
    ''' <summary>
    ''' Fills the controls from the row read by cmdLeggiLottoIN on Cnn(1); if no row matches, the
    ''' controls keep the values set by pulisciCampi. The visualizza check still runs either way.
    ''' </summary>
    Private Sub caricadati(ByVal Codice As String)
        Dim reader As SqlClient.SqlDataReader
        Cnn(1).Open()
        cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = Codice
        reader = cmdLeggiLottoIN.ExecuteReader
        If reader.Read Then
            BBFinitura.PRIRIMEX_SetValoreBomboBox(reader("Finitura"))
            BBTaglia.PRIRIMEX_SetValoreBomboBox(reader("Taglia"))
            BBStatoFisico.PRIRIMEX_SetValoreBomboBox(reader("StatoFisico"))
            BBTipoCongelamento.PRIRIMEX_SetValoreBomboBox(reader("TipoCongelamento"))
            BBPaeseOrigine.PRIRIMEX_SetValoreBomboBox(reader("PaeseDiOrigine"))
            ' The DataScadenza column is loaded into the days box and written back from it on
            ' confirm, so it holds a number of days after arrival, not a date.
            BTgg.Text = reader("DataScadenza")
            BTDDTFornitore.Text = reader("DDTFornitore")
            BTLottoFornitore.Text = reader("LottoFornitore")
            DTArrivo.Value = reader("DataArrivo")
            BTPrezzo.Text = reader("Prezzo")
            BTColli.Text = reader("Colli")
            BTNote.Text = reader("Note")
            BTCongelante.Text = reader("Congelatore")
            ' A NULL freezing date leaves the checkbox unchecked; its CheckedChanged handler keeps
            ' the date picker hidden to match.
            If reader("DataCongelamento") Is Convert.DBNull Then
                chkAbilitaDataCongelamento.Checked = False
            Else
                chkAbilitaDataCongelamento.Checked = True
                DTCongelamento.Value = reader("DataCongelamento")
            End If
            ' Shows the form's own CodiceLotto rather than the row's code, which is what lets copy
            ' mode display the new code.
            BTCodiceLotto.Text = CodiceLotto
            BBArticolo.Text = reader("Articolo")
            BTCodiceArticolo.Text = reader("CodiceArticolo")
            BBNomeItaliano.Text = reader("NomeItaliano")
            BBNomeLatino.Text = reader("NomeLatino")
            BTNomeVariante.Text = reader("NomeVariante")
            BBMetodoCattura.PRIRIMEX_SetValoreBomboBox(reader("MetodoCattura"))
            BBZonaFAO.PRIRIMEX_SetValoreBomboBox(reader("ZonaFAO"))
            BTCodiceFornitore.Text = reader("CodiceFornitore")
            BBFornitore.PRIRIMEX_SetValoreBomboBox(reader("Fornitore"))
            ' In processing mode the quantity shown is the one passed to avvia, not the stored
            ' one.
            If Lavorazione Then
                BTQuantita.Text = Qta
            Else
                BTQuantita.Text = formattaDecimal(CStr(reader("Quantita")))
            End If
            chkChiuso.Checked = CBool(reader("Chiuso"))
            ' Additivi is the only text column mapped from NULL to an empty string here.
            BTAdditivi.Text = IIf(reader("Additivi") Is Convert.DBNull, "", reader("Additivi"))
        End If
        reader.Close()
        Cnn(1).Close()
        If visualizza Then
            disattiva()
            btnAnnulla.Select()
        End If
    End Sub
    ''' <summary>
    ''' attiva and disattiva toggle the two lookup buttons and hide the confirm button, so read-only
    ''' mode cannot save.
    ''' </summary>
    Private Sub attiva()
        btnCerca.Enabled = True
        Button1.Enabled = True
        btnConferma.Visible = True
    End Sub
    Private Sub disattiva()
        btnCerca.Enabled = False
        Button1.Enabled = False
        btnConferma.Visible = False
    End Sub
    Private Sub pulisciCampi()
        BTCodiceLotto.Text = ""
        BTCodiceArticolo.Text = ""
        BBArticolo.PRIRIMEX_SetValoreBomboBox("")
        BBNomeItaliano.PRIRIMEX_SetValoreBomboBox("")
        BBNomeLatino.PRIRIMEX_SetValoreBomboBox("")
        BTNomeVariante.Text = ""
        BBMetodoCattura.PRIRIMEX_SetValoreBomboBox("")
        BBFinitura.PRIRIMEX_SetValoreBomboBox("")
        BBTaglia.PRIRIMEX_SetValoreBomboBox("")
        BBStatoFisico.PRIRIMEX_SetValoreBomboBox("")
        BBTipoCongelamento.PRIRIMEX_SetValoreBomboBox("")
        BBPaeseOrigine.PRIRIMEX_SetValoreBomboBox("")
        BBZonaFAO.PRIRIMEX_SetValoreBomboBox("")
        BTgg.Text = ""
        ' The days box is reset to the configured default instead of left empty.
        BTgg.Text = My.Settings.GiorniPrimaDellaScadenza
        BTCodiceFornitore.Text = ""
        BBFornitore.PRIRIMEX_SetValoreBomboBox("")
        BTDDTFornitore.Text = ""
        BTLottoFornitore.Text = ""
        DTArrivo.Value = Now
        ' Quantity, price and packages start at 0, so the empty-field check in btnConferma_Click
        ' passes unless the user clears them.
        BTQuantita.Text = 0
        BTPrezzo.Text = 0
        BTColli.Text = 0
        BTNote.Text = ""
        chkAbilitaDataCongelamento.Checked = False
        ' Hidden to match the unchecked checkbox on the line above.
        DTCongelamento.Visible = False
        DTCongelamento.Value = Now
        BTCongelante.Text = ""
        BTAdditivi.Text = ""
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked 'finitura
        ' Editing a combo's list is allowed only while the main form's mnuEditaCampi menu item is
        ' checked; afterwards the combo is reloaded to show the edited list.
        If frmMain.mnuEditaCampi.Checked Then
            Dim frmDAtVar As New PRIRIMEXLibrary.frmModificaDesVar
            frmDAtVar.avvia(BBFinitura)
            BBFinitura.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ' Only quantity and price are checked for emptiness; other fields go to the commands as
        ' they are.
        If BTQuantita.Text = "" Or BTPrezzo.Text = "" Then
            MsgBox("Quantita e prezzo sono campi obbligatori!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        'prima differenzio il caso in cui sto modificando e il lotto IN e\o i suoi movimenti sono gia stati esportati, quindi lo posso modificare solo limitatamente
        If Not Nuovo And Not possoModificareMovimento("", BTCodiceLotto.Text, "") Then
            MsgBox("Il lotto non può subire modifiche in quanto i suoi movimenti sono gia esportati! " & vbNewLine & "Verranno modificati solo i campi DataCongelamento , Congelante e Note.")
            Try
                Cnn(0).Open()

                cmdModificaLimitataLottoIN.Parameters("@Note").Value = BTNote.Text
                cmdModificaLimitataLottoIN.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
                cmdModificaLimitataLottoIN.Parameters("@Congelatore").Value = BTCongelante.Text
                If chkAbilitaDataCongelamento.Checked Then
                    cmdModificaLimitataLottoIN.Parameters("@DataCongelamento").Value = DTCongelamento.Value.Date
                Else
                    ' An unchecked freezing date is stored as database NULL, which caricadati
                    ' reads back as an unchecked box.
                    cmdModificaLimitataLottoIN.Parameters("@DataCongelamento").Value = System.Convert.DBNull
                End If
                cmdModificaLimitataLottoIN.ExecuteNonQuery()

                ' The form closes only after a successful update; on an error the message is shown
                ' and the form stays open.
                Me.Close()
            Catch ex As Exception
                MsgBox("Errore nella modifica limitata del LottoIN : " & ex.Message)
            Finally
                ' Closes the connection on success and on failure alike.
                If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            End Try

        ElseIf Nuovo Then
            'in questo modo stiamo creando un nuovo Lotto e gestiamo in una transazione sia questo processo che la creazione del primo movimento
            Try
                Cnn(0).Open()

                ' The lot insert, its first movement and, in processing mode, the association and
                ' the source lot's movement all share this transaction, so either all are
                ' committed or all are rolled back.
                TransactionReadCommitted = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

                cmdAggiungiLottoIN.Transaction = TransactionReadCommitted
                cmdAggiungiLottoIN.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
                cmdAggiungiLottoIN.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                cmdAggiungiLottoIN.Parameters("@Articolo").Value = BBArticolo.Text
                cmdAggiungiLottoIN.Parameters("@NomeItaliano").Value = BBNomeItaliano.Text
                cmdAggiungiLottoIN.Parameters("@NomeLatino").Value = BBNomeLatino.Text
                cmdAggiungiLottoIN.Parameters("@NomeVariante").Value = BTNomeVariante.Text
                cmdAggiungiLottoIN.Parameters("@MetodoCattura").Value = BBMetodoCattura.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@Finitura").Value = BBFinitura.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@Taglia").Value = BBTaglia.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@StatoFisico").Value = BBStatoFisico.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@TipoCongelamento").Value = BBTipoCongelamento.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@PaeseDiOrigine").Value = BBPaeseOrigine.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@ZonaFAO").Value = BBZonaFAO.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@DataScadenza").Value = BTgg.Text
                cmdAggiungiLottoIN.Parameters("@CodiceFornitore").Value = BTCodiceFornitore.Text
                cmdAggiungiLottoIN.Parameters("@Fornitore").Value = BBFornitore.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdAggiungiLottoIN.Parameters("@DDTFornitore").Value = BTDDTFornitore.Text
                cmdAggiungiLottoIN.Parameters("@LottoFornitore").Value = BTLottoFornitore.Text
                cmdAggiungiLottoIN.Parameters("@DataArrivo").Value = DTArrivo.Value.Date
                cmdAggiungiLottoIN.Parameters("@Quantita").Value = formattaDecimal(BTQuantita.Text)
                cmdAggiungiLottoIN.Parameters("@Prezzo").Value = BTPrezzo.Text
                cmdAggiungiLottoIN.Parameters("@Colli").Value = BTColli.Text
                cmdAggiungiLottoIN.Parameters("@Note").Value = BTNote.Text
                ' A new lot starts with residual quantity equal to its full quantity;
                ' settaQuantitaResiduaLottoIN recomputes it after commit.
                cmdAggiungiLottoIN.Parameters("@QuantitaResidua").Value = formattaDecimal(BTQuantita.Text)
                If chkAbilitaDataCongelamento.Checked Then
                    cmdAggiungiLottoIN.Parameters("@DataCongelamento").Value = DTCongelamento.Value.Date
                Else
                    cmdAggiungiLottoIN.Parameters("@DataCongelamento").Value = System.Convert.DBNull
                End If
                cmdAggiungiLottoIN.Parameters("@Congelatore").Value = BTCongelante.Text
                cmdAggiungiLottoIN.Parameters("@Chiuso").Value = chkChiuso.Checked
                ' A lot record is stored with an empty Stato.
                cmdAggiungiLottoIN.Parameters("@Stato").Value = ""
                cmdAggiungiLottoIN.Parameters("@Additivi").Value = BTAdditivi.Text

                cmdAggiungiLottoIN.ExecuteNonQuery()


                cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                ' Each movement takes its own code from the "Movimento" counter.
                cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = BTCodiceLotto.Text
                cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = ""
                cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(BTQuantita.Text)
                cmdAggiungiMovimento.Parameters("@Data").Value = Now
                ' The opening movement carries the lot's positive quantity, Stato "I" and no
                ' CodBolla.
                cmdAggiungiMovimento.Parameters("@Stato").Value = "I"
                cmdAggiungiMovimento.Parameters("@CodBolla").Value = System.Convert.DBNull
                cmdAggiungiMovimento.Parameters("@Reso").Value = 0

                cmdAggiungiMovimento.ExecuteNonQuery()

                ' Processing mode links the new lot to the source lot and books the consumed
                ' quantity on the source lot.
                If Lavorazione Then

                    cmdAggiungiAssociazioneLottiIN.Transaction = TransactionReadCommitted
                    cmdAggiungiAssociazioneLottiIN.Parameters("@CodiceLottoIN").Value = CodiceCopiaDa
                    cmdAggiungiAssociazioneLottiIN.Parameters("@CodiceLottoINAssociato").Value = BTCodiceLotto.Text

                    cmdAggiungiAssociazioneLottiIN.ExecuteNonQuery()

                    cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                    cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                    cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = CodiceCopiaDa
                    cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = ""
                    ' The consumed quantity is negated, so Qta 5 books -5 on the source lot, with
                    ' Stato "M" and CodBolla "-1".
                    cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(Qta * -1)
                    cmdAggiungiMovimento.Parameters("@Data").Value = Now
                    cmdAggiungiMovimento.Parameters("@Stato").Value = "M"
                    cmdAggiungiMovimento.Parameters("@CodBolla").Value = "-1"
                    cmdAggiungiMovimento.Parameters("@Reso").Value = 0

                    cmdAggiungiMovimento.ExecuteNonQuery()
                End If

                ' Residual quantities are recomputed only after commit, so the recalculation sees
                ' the new movements; it runs outside the transaction.
                TransactionReadCommitted.Commit()

                If Lavorazione Then
                    settaQuantitaResiduaLottoIN(CodiceCopiaDa)
                End If
                settaQuantitaResiduaLottoIN(BTCodiceLotto.Text)

                Me.Close()
            Catch ex As Exception
                MsgBox("Errore nella creazione del LottoIN : " & ex.Message)
                ' Rollback errors are swallowed so that a failure before BeginTransaction, or on a
                ' finished transaction, does not raise a second exception.
                Try
                    TransactionReadCommitted.Rollback()
                Catch
                End Try
            Finally
                If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            End Try

        Else
            'in questo caso invece stiamo modificando e dunque non va eseguita alcuna operazione nella tabella dei movimenti

            Dim reader As SqlClient.SqlDataReader
            Dim Index As Long
            Dim lottiOUT As New List(Of String)
            'ricerchiamo se il lotto in è già stato utilizzato nello scarico di altri lotti in
            Cnn(0).Open()
            cmdTrovaLottiOUTAssociati.Parameters("@CodiceLottoIN").Value = BTCodiceLotto.Text
            reader = cmdTrovaLottiOUTAssociati.ExecuteReader
            lottiOUT.Clear()
            While reader.Read
                lottiOUT.Add(reader("CodiceLottoOUT"))
            End While

            ' Closing the connection also ends the open reader, so Cnn(0) can be reopened for the
            ' transaction below.
            Cnn(0).Close()

            'qui il codice per la modifica del lotto in 
            'pero mi tocca combinare il codice della modifica lotto in con quello della modifica singolo movimento
            Try
                Cnn(0).Open()
                TransactionReadCommitted = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)
                cmdModificaLottoIN.Transaction = TransactionReadCommitted
                cmdModificaLottoIN.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                cmdModificaLottoIN.Parameters("@Articolo").Value = BBArticolo.Text
                cmdModificaLottoIN.Parameters("@NomeItaliano").Value = BBNomeItaliano.Text
                cmdModificaLottoIN.Parameters("@NomeLatino").Value = BBNomeLatino.Text
                cmdModificaLottoIN.Parameters("@NomeVariante").Value = BTNomeVariante.Text
                cmdModificaLottoIN.Parameters("@MetodoCattura").Value = BBMetodoCattura.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@Finitura").Value = BBFinitura.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@Taglia").Value = BBTaglia.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@StatoFisico").Value = BBStatoFisico.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@TipoCongelamento").Value = BBTipoCongelamento.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@PaeseDiOrigine").Value = BBPaeseOrigine.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@ZonaFAO").Value = BBZonaFAO.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@DataScadenza").Value = BTgg.Text
                cmdModificaLottoIN.Parameters("@CodiceFornitore").Value = BTCodiceFornitore.Text
                cmdModificaLottoIN.Parameters("@Fornitore").Value = BBFornitore.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLottoIN.Parameters("@DDTFornitore").Value = BTDDTFornitore.Text
                cmdModificaLottoIN.Parameters("@LottoFornitore").Value = BTLottoFornitore.Text
                cmdModificaLottoIN.Parameters("@DataArrivo").Value = DTArrivo.Value.Date
                cmdModificaLottoIN.Parameters("@Quantita").Value = formattaDecimal(BTQuantita.Text)
                cmdModificaLottoIN.Parameters("@Prezzo").Value = BTPrezzo.Text
                cmdModificaLottoIN.Parameters("@Colli").Value = BTColli.Text
                cmdModificaLottoIN.Parameters("@Note").Value = BTNote.Text
                ' An edit resets the residual quantity to the full quantity before
                ' settaQuantitaResiduaLottoIN recomputes it from the movements.
                cmdModificaLottoIN.Parameters("@QuantitaResidua").Value = formattaDecimal(BTQuantita.Text)
                If chkAbilitaDataCongelamento.Checked Then
                    cmdModificaLottoIN.Parameters("@DataCongelamento").Value = DTCongelamento.Value.Date
                Else
                    cmdModificaLottoIN.Parameters("@DataCongelamento").Value = System.Convert.DBNull
                End If
                cmdModificaLottoIN.Parameters("@Congelatore").Value = BTCongelante.Text
                cmdModificaLottoIN.Parameters("@Chiuso").Value = chkChiuso.Checked
                cmdModificaLottoIN.Parameters("@Stato").Value = ""
                cmdModificaLottoIN.Parameters("@Additivi").Value = BTAdditivi.Text
                cmdModificaLottoIN.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text

                'qui il codice della modifica del movimento singolo (che per forza è per lotto in quindi non c'è confusione con i codici)
                cmdModificaMovimentoLottoIN.Transaction = TransactionReadCommitted
                cmdModificaMovimentoLottoIN.Parameters("@Quantita").Value = formattaDecimal(BTQuantita.Text)
                cmdModificaMovimentoLottoIN.Parameters("@Data").Value = Now
                cmdModificaMovimentoLottoIN.Parameters("@CodiceLottoIN").Value = BTCodiceLotto.Text
                ' An empty CodiceLottoOUT picks out this lot's own IN movement, whose quantity and
                ' date are brought in line with the edited lot.
                cmdModificaMovimentoLottoIN.Parameters("@CodiceLottoOUT").Value = ""
                'qui il codice effettivo di esecuzione dei comandi
                cmdModificaLottoIN.ExecuteNonQuery()
                cmdModificaMovimentoLottoIN.ExecuteNonQuery()
                TransactionReadCommitted.Commit()
                ' Recomputed after commit, as in the insert branch.
                settaQuantitaResiduaLottoIN(BTCodiceLotto.Text)
                Me.Close()

            Catch ex As Exception
                MsgBox("Errore nella creazione del LottoIN : " & ex.Message)
                Try
                    TransactionReadCommitted.Rollback()
                Catch
                End Try
            Finally
                If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            End Try

            ' Runs after the Try block, whether or not the update committed, and refreshes each
            ' OUT lot found earlier.
            For Index = 0 To lottiOUT.Count - 1 Step 1
                aggiornaIngredienti(lottiOUT(Index))
            Next
        End If
    End Sub 'pulsante conferma
    Private Sub BBDescrizioneArticolo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBArticolo.SelectedIndexChanged
        ' Copies the selected article's value into the article code box, keeping the code in line
        ' with the combo.
        BTCodiceArticolo.Text = BBArticolo.PRIRIMEX_GetValoreBomboBox(Nothing)
    End Sub

    Private Sub BBFornitore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBFornitore.SelectedIndexChanged
        ' Same pairing for the supplier combo and the supplier code box.
        BTCodiceFornitore.Text = BBFornitore.PRIRIMEX_GetValoreBomboBox(Nothing)
    End Sub

    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        frmArticoli = Nothing
        ' The article lookup is opened with "IN"; its result is used only when both Valore_1 and
        ' Valore_2 are non-empty, with Valore_1 taken as the article code.
        Dim selezionato As Selezionato = frmArticoli.avvia("IN")
        If Not selezionato.Valore_1 = "" And Not selezionato.Valore_2 = "" Then
            BTCodiceArticolo.Text = selezionato.Valore_1
            BBArticolo.PRIRIMEX_SetValoreBomboBox(selezionato.Valore_1)
            Dim reader As SqlClient.SqlDataReader
            Cnn(0).Open()
            'questa query mi deve tornare il codice di NomeItaliano e NomeLatino
            cmdCercaAssociazioneArticoloNomi.Parameters("@CodiceArticolo").Value = selezionato.Valore_1
            reader = cmdCercaAssociazioneArticoloNomi.ExecuteReader
            If reader.Read Then
                If Not reader Is Nothing Then
                    BBNomeItaliano.Text = reader("NomeItaliano")
                    BBNomeLatino.Text = reader("NomeLatino")
                End If
            Else
                BBNomeItaliano.Text = ""
                BBNomeLatino.Text = ""
            End If
            'chiudiamo la connessione
            reader.Close()
            Cnn(0).Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmFornitori = Nothing
        ' Supplier lookup, accepted under the same both-values-non-empty rule as the article
        ' lookup.
        Dim selezionato As Selezionato = frmFornitori.avvia()
        If Not selezionato.Valore_1 = "" And Not selezionato.Valore_2 = "" Then
            BTCodiceFornitore.Text = selezionato.Valore_1
            BBFornitore.PRIRIMEX_SetValoreBomboBox(selezionato.Valore_1)
        End If
    End Sub

    Private Sub BBNomeItaliano_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBNomeItaliano.SelectedIndexChanged
        If Not BBNomeItaliano.SelectedItem Is Nothing Then
            ' The Italian and Latin name combos mirror each other: picking one writes the selected
            ' item's Valore into the other's text.
            BBNomeLatino.Text = BBNomeItaliano.SelectedItem.Valore
        End If
    End Sub

    Private Sub BBNomeLatino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBNomeLatino.SelectedIndexChanged
        If Not BBNomeLatino.SelectedItem Is Nothing Then
            BBNomeItaliano.Text = BBNomeLatino.SelectedItem.Valore
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked 'paeseOrigine
        If frmMain.mnuEditaCampi.Checked Then
            Dim frm As New PRIRIMEXLibrary.frmModificaDesVar
            frm.avvia(BBPaeseOrigine)
            BBPaeseOrigine.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked 'statofisco
        If frmMain.mnuEditaCampi.Checked Then
            Dim frm As New PRIRIMEXLibrary.frmModificaDesVar
            frm.avvia(BBStatoFisico)
            BBStatoFisico.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked 'tipocongelamento
        If frmMain.mnuEditaCampi.Checked Then
            Dim frm As New PRIRIMEXLibrary.frmModificaDesVar
            frm.avvia(BBTipoCongelamento)
            BBTipoCongelamento.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked  ' zonaFao
        If frmMain.mnuEditaCampi.Checked Then
            Dim frm As New PRIRIMEXLibrary.frmModificaDesVar
            frm.avvia(BBZonaFAO)
            BBZonaFAO.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked  ' metododicattura
        If frmMain.mnuEditaCampi.Checked Then
            Dim frm As New PRIRIMEXLibrary.frmModificaDesVar
            frm.avvia(BBMetodoCattura)
            BBMetodoCattura.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked  ' taglia
        If frmMain.mnuEditaCampi.Checked Then
            Dim frm As New PRIRIMEXLibrary.frmModificaDesVar
            frm.avvia(BBTaglia)
            BBTaglia.PRIRIMEX_LoadBomboBox()
        End If
    End Sub

    ''' <summary>
    ''' Swaps the days box for a date picker showing arrival date plus the days entered; an empty
    ''' box counts as 0 days, so arrival plus 30 days for "30".
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAiutoDT.Click
        DTappoggio.Visible = True
        btnDTappoggio.Visible = True
        btnAiutoDT.Visible = False
        BTgg.Visible = False
        Dim appgiorni As String
        If Not BTgg.Text = "" Then
            appgiorni = BTgg.Text
        Else
            appgiorni = "0"
        End If
        ' The days text is converted implicitly to a number for AddDays.
        DTappoggio.Value = DTArrivo.Value.Date.AddDays(appgiorni)
    End Sub

    Private Sub btnDTappoggio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTappoggio.Click
        DTappoggio.Visible = False
        btnDTappoggio.Visible = False
        btnAiutoDT.Visible = True
        ' Converts the chosen date back to whole days after arrival: a date 10 days later gives
        ' "10", and an earlier date gives a negative count.
        BTgg.Text = DTappoggio.Value.Date.Subtract(DTArrivo.Value.Date).Days
        BTgg.Visible = True
    End Sub

    Private Sub chkAbilitaDataCongelamento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbilitaDataCongelamento.CheckedChanged
        ' The freezing date picker is visible only while the checkbox is checked, which matches
        ' the NULL/non-NULL handling on save.
        DTCongelamento.Visible = chkAbilitaDataCongelamento.Checked
    End Sub
End Class
