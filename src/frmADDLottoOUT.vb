' A modal dialog for creating, copying, editing or only viewing an outgoing lot (LottoOUT)
' together with its label record. avvia stores the mode flags in the form's fields and then calls
' ShowDialog. The Load handler then either builds a new lot code from a counter and prefills names
' from the linked incoming lot, or loads an existing lot through caricadati. btnConferma_Click
' validates the fields and writes the lot. If its movements are already exported, it does a
' limited update. Otherwise it inserts or updates the lot, associations, movements and label in
' one transaction on Cnn(0), uses Cnn(1) for lookups, and refreshes the stored quantities after
' the commit.
Imports PRIRIMEXLibrary
Public Class frmADDLottoOUT

    ''' <summary>
    ''' Code of the lot shown in the form. For an existing lot, avvia sets it. For a new lot, the
    ''' Load handler builds it. The association, the incoming-lot movement and btnAssocia all read
    ''' it.
    ''' </summary>
    Dim CodiceLotto As String
    Dim Nuovo As Boolean
    ''' <summary>
    ''' CopiaDa marks a new lot that is prefilled from another LottoOUT. avvia always stores its
    ''' Codice argument in CodiceCopiaDa, so when editing it equals CodiceLotto. For a new lot it is
    ''' the source lot, which is copied or, in Lavorazione mode, receives the outgoing movement.
    ''' </summary>
    Dim CopiaDa As Boolean
    Dim CodiceCopiaDa As String

    ''' <summary>
    ''' Incoming lot linked to a new lot. It supplies the prefilled names in Load. When Lavorazione
    ''' is False, it also gets the association and a movement of minus QuantitaLottoAssociato on
    ''' save.
    ''' </summary>
    Dim CodiceLottoAssociato As String
    Dim QuantitaLottoAssociato As Decimal

    ''' <summary>
    ''' When Lavorazione is True, saving a new lot links it to CodiceCopiaDa instead of the incoming
    ''' lot. It also moves Qta from that lot to the new one.
    ''' </summary>
    Dim Lavorazione As Boolean
    Dim Qta As Decimal

    ''' <summary>
    ''' When True, caricadati hides the search, associate and confirm buttons after loading, so the
    ''' lot can only be viewed.
    ''' </summary>
    Dim visualizza As Boolean

    ''' <summary>
    ''' Entry point. Every field must be set before ShowDialog, because the Load handler that runs
    ''' inside ShowDialog reads them. ShowDialog blocks until the form closes, so the caller
    ''' continues only after the save or cancel.
    ''' </summary>
    Public Sub avvia(ByVal Codice As String, ByVal Nuovo As Boolean, ByVal CopiaDa As Boolean, ByVal CodiceLottoAssociato As String, ByVal QuantitaLottoAssociato As Decimal, ByVal visualizza As Boolean, Optional ByVal lavorazione As Boolean = False, Optional ByVal qta As Decimal = 0)

        ' Controls are reset and all buttons shown on each call, so values and a read-only state
        ' left by an earlier call do not carry over.
        pulisciCampi()
        attiva()
        Me.Nuovo = Nuovo
        Me.CopiaDa = CopiaDa
        Me.CodiceCopiaDa = Codice

        Me.CodiceLottoAssociato = CodiceLottoAssociato
        Me.QuantitaLottoAssociato = QuantitaLottoAssociato

        Me.visualizza = visualizza

        Me.Lavorazione = lavorazione
        Me.Qta = qta
        btnAssocia.Visible = False
        Me.BTCodiceArticolo.SelectAll()

        If Nuovo Then

            Me.ShowDialog()

        Else

            ' Only the edit and view path takes the code from the caller. A new lot gets its code
            ' from the counter in the Load handler.
            Me.CodiceLotto = Codice
            btnAssocia.Visible = True
            Me.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Chooses how to fill the form from the flags avvia set: a new lot (plain or copied) or an
    ''' existing lot to edit or view.
    ''' </summary>
    Private Sub frmADDLottoOUT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Nuovo = True Then 'AGGIUNTA DI UN NUOVO LOTTO

            Dim Codice As Long
            ' A counter value of 0 is treated as failure, and the form closes before reading any data.
            Codice = Generale.assegnaProgressivo("CodiceLotto")

            If Codice = 0 Then
                MsgBox("Errore nella creazione del Codice Lotto !", MsgBoxStyle.Exclamation)
                Me.Close()
                Exit Sub
            Else
                ' The counter is padded to 8 digits and followed by the two-digit year. For
                ' example, counter 1234 gives "00001234" plus the year digits. Counters longer
                ' than 8 digits are not cut, so the code gets longer.
                CodiceLotto = Codice.ToString.PadLeft(8, "0") & Format(Now, "yy")
            End If

            'CARICHIAMO LA DESCRIZIONE DEL LOTTO IN (SOLO IL PRIMO PERCHè E' QUELLO DEI GHIACCI)

            Connessione.Cnn(1).Open()
            ' Only the first row of the incoming lot is read. Italian and Latin names are assigned
            ' directly, while missing Additivi and Taglia become empty strings.
            With cmdLeggiLottoIN
                .Parameters("@CodiceLotto").Value = CodiceLottoAssociato
                Dim Reader As SqlClient.SqlDataReader
                Reader = .ExecuteReader

                If Reader.Read Then
                    BTNomeItaliano.Text = Reader("NomeItaliano")
                    BTNomeLatino.Text = Reader("NomeLatino")
                    BTAdditivi.Text = IIf(Reader("Additivi") Is System.Convert.DBNull, "", Reader("Additivi"))
                    BTTaglia.Text = IIf(Reader("Taglia") Is System.Convert.DBNull, "", Reader("Taglia"))
                End If
            End With
            Connessione.Cnn(1).Close()

            ' For a copy, caricadati runs on the source lot after the names above, so the source
            ' lot's values replace them. caricadati writes the CodiceLotto field into
            ' BTCodiceLotto, so the copy keeps the newly generated code.
            If CopiaDa Then
                'NEL CASO IN CUI IL PULSANTE PREMUTO SIA COPIA DA 

                'Carico i Combobox
                caricaValoriBombi()
                caricadati(CodiceCopiaDa)
            Else
                'NORMALE CARICAMENTO DI UN LOTTO OUT

                'Carico i valori nelle relative textbox

                BTCodiceLotto.Text = CodiceLotto

                ' BTgg holds a number of days, not a date. It is saved as DataScadenza, and
                ' btnAiutoDT converts it to and from a calendar date.
                BTgg.Text = My.Settings.GiorniPrimaDellaScadenza
                DTProduzione.Value = Now

                'Carico i Combobox
                caricaValoriBombi()

            End If
        Else

            'NEL CASO IN CUI IL PULSANTE PREMUTO SIA COPIA DA O MODIFICA

            'Carico i combobox
            caricaValoriBombi()
            ' Edit or view of an existing lot. The lists are loaded first so caricadati can select
            ' saved values in them.
            caricadati(CodiceLotto)

        End If

    End Sub

    ''' <summary>
    ''' Resets every input. The numeric boxes start at 0, so a price left untouched triggers the
    ''' zero-price question in btnConferma_Click rather than the missing-price error.
    ''' </summary>
    Private Sub pulisciCampi()

        'ripulisce tutte le textbox

        BTCodiceLotto.Text = ""
        BTCodiceArticolo.Text = ""
        BBArticolo.PRIRIMEX_SetValoreBomboBox("")
        BTNomeItaliano.Text = ""
        BTNomeLatino.Text = ""
        BTGlassatura.Text = ""
        BTTemperatura.Text = ""
        BTAdditivi.Text = ""
        BTTaglia.Text = ""
        BTgg.Text = ""
        ' The days field is not left empty: the assignment above is replaced by the configured
        ' default.
        BTgg.Text = My.Settings.GiorniPrimaDellaScadenza
        DTProduzione.Value = Now

        BTQuantita.Text = 0
        BTPezzi.Text = 0
        BTPrezzo.Text = 0

        BTPrezzoEtichetta.Text = 0

        BTColli.Text = 0
        BTNote.Text = ""

    End Sub

    ''' <summary>
    ''' The lists must be loaded before caricadati, so that SelectedValue and
    ''' PRIRIMEX_SetValoreBomboBox can find their items.
    ''' </summary>
    Private Sub caricaValoriBombi()
        BBArticolo.PRIRIMEX_LoadBomboBox()
        BBTipologiaProduzione.PRIRIMEX_LoadBomboBox()
        Me.BBScadenzaDecongelato.PRIRIMEX_LoadBomboBox()
    End Sub

    ''' <summary>
    ''' Fills the controls from the LottoOUT row whose code is given, using Cnn(0). If no row is
    ''' found, the controls keep their current values.
    ''' </summary>
    Private Sub caricadati(ByVal Codice As String)

        'METTE IN TEXTBOX I DATI PRESENTI NEL LOTTO OUT

        Dim Reader As SqlClient.SqlDataReader

        Connessione.Cnn(0).Open()
        With cmdLeggiLottoOUT
            .Parameters("@CodiceLotto").Value = Codice

            Reader = .ExecuteReader

            If Reader.Read Then

                ' The code shown comes from the CodiceLotto field, not from the Codice argument.
                ' In copy mode this shows the new lot's code over the source lot's data.
                BTCodiceLotto.Text = CodiceLotto
                BBArticolo.Text = Reader("Articolo")
                BTCodiceArticolo.Text = Reader("CodiceArticolo")
                BTgg.Text = Reader("DataScadenza")
                ' The quantity goes through formattaDecimal, while the other numeric columns are
                ' assigned as read.
                BTQuantita.Text = formattaDecimal(Reader("Quantita"))
                DTProduzione.Value = Reader("DataProduzione")
                BTPezzi.Text = Reader("Pezzi")
                BTPrezzo.Text = Reader("Prezzo")
                BTPrezzoEtichetta.Text = Reader("PrezzoEtichetta")
                BTColli.Text = Reader("Colli")
                BTNote.Text = Reader("Note")
                ' The production type is selected by the string form of its stored ID. The thaw
                ' expiry is selected through the library's value setter.
                BBTipologiaProduzione.SelectedValue = Reader("TipologiaProduzione").ToString
                Me.BBScadenzaDecongelato.PRIRIMEX_SetValoreBomboBox(Reader("ScadenzaDecongelato").ToString)

                BTNomeItaliano.Text = Reader("NomeItaliano")
                BTNomeLatino.Text = Reader("NomeLatino")
                BTGlassatura.Text = Reader("Glassatura")
                BTTemperatura.Text = Reader("Temperatura")
                BTAdditivi.Text = Reader("Additivi")
                BTTaglia.Text = IIf(Reader("Taglia") Is System.Convert.DBNull, "", Reader("Taglia"))
                chkChiuso.Checked = Reader("Chiuso")
            End If

            Reader.Close()

        End With
        Connessione.Cnn(0).Close()
        ' View mode is applied after loading, whether or not a row was found. Focus goes to the
        ' cancel button, the only action left.
        If visualizza Then
            disattiva()
            btnAnnulla.Select()
        End If

    End Sub

    ''' <summary>
    ''' Shows the three action buttons that disattiva hides.
    ''' </summary>
    Private Sub attiva()
        Me.btnCerca.Visible = True
        Me.btnAssocia.Visible = True
        Me.btnConferma.Visible = True
    End Sub

    Private Sub disattiva()
        Me.btnCerca.Visible = False
        Me.btnAssocia.Visible = False
        Me.btnConferma.Visible = False
    End Sub

    '''''''''''''''''''''''''''''PROCEDURE'''''''''''''''''''''''''''

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the fields, then does one of three saves: a limited update of an exported lot, the
    ''' insert of a new lot, or a full update of an existing one.
    ''' </summary>
    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click

        'CONTROLLI PRLIMINARI IN CASO DI DIMENTICANZE

        If Me.BBTipologiaProduzione.SelectedValue = "" Then
            MsgBox("Non hai inserito la tipologia di produzione! Settala?", MsgBoxStyle.YesNo)
            Exit Sub
        End If

        ' Answering No saves the lot with an empty article code.
        If BTCodiceArticolo.Text = "" Then
            If MsgBox("Non hai inserito l'articolo! Vuoi settarlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' Only the price box is tested here.
        If BTPrezzo.Text = "" Then
            MsgBox("Quantita e prezzo sono campi obbligatori!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' VB converts the text to a number for this comparison, so non-numeric text raises an
        ' error here, before any database work.
        If BTPrezzo.Text = 0 Then
            If MsgBox("Il prezzo è nullo, vuoi cambiarlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        If BTNomeItaliano.Text = "" Or BTNomeLatino.Text = "" Then
            If MsgBox("Le descrizioni italiano/latino non sono compilate, vuoi compilarle?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' Only an existing lot is checked. When possoModificareMovimento returns False for this
        ' lot code, only Note and ScadenzaDecongelato are written, on both the lot and its label.
        If Nuovo = False And possoModificareMovimento("", "", BTCodiceLotto.Text) = False Then

            MsgBox("Il lotto non può subire modifiche in quanto i suoi movimenti sono gia esportati!" & vbCrLf & "Verranno modificati solo i campi ScadenzaDecongelato e Note!", MsgBoxStyle.Exclamation)

            ' The two limited updates run without a transaction, so each is committed on its own.
            ' The form closes only if both succeed.
            Try
                Connessione.Cnn(0).Open()

                cmdModificaLimitataLottoOUT.Parameters("@Note").Value = BTNote.Text
                cmdModificaLimitataLottoOUT.Parameters("@ScadenzaDecongelato").Value = Me.BBScadenzaDecongelato.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLimitataLottoOUT.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
                cmdModificaLimitataLottoOUT.ExecuteNonQuery()

                cmdModificaLimitataEtichetta.Parameters("@ScadenzaDecongelato").Value = Me.BBScadenzaDecongelato.PRIRIMEX_GetValoreBomboBox("").ToString
                cmdModificaLimitataEtichetta.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text

                cmdModificaLimitataEtichetta.ExecuteNonQuery()

                Me.Close()
            Catch ex As Exception
                MsgBox("Errore nella modifica limitata del LottoOUT : " & ex.Message)
            Finally
                If Connessione.Cnn(0).State = ConnectionState.Open Then Connessione.Cnn(0).Close()
            End Try

        Else

            If Nuovo Then 'NUOVO LOTTO

                Dim ripesata As Boolean = False
                ' Only a Lavorazione lot offers reweighing. Choosing it saves quantity, residual,
                ' pieces and boxes as 0 and skips the positive movement onto the new lot.
                If Lavorazione Then

                    If MsgBox("Vuoi ripesare la merce nella bilancia?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ripesata = True
                    End If

                End If

                Try
                    Connessione.Cnn(0).Open()

                    ' The lot insert, association, movements and label insert share this
                    ' transaction on Cnn(0). A failure in any of them rolls all of them back. The
                    ' production-type lookup runs on Cnn(1), outside it.
                    TransactionReadCommitted = Connessione.Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

                    cmdAggiungiLottoOUT.Transaction = TransactionReadCommitted

                    cmdAggiungiLottoOUT.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
                    cmdAggiungiLottoOUT.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                    cmdAggiungiLottoOUT.Parameters("@Articolo").Value = BBArticolo.Text
                    cmdAggiungiLottoOUT.Parameters("@NomeItaliano").Value = BTNomeItaliano.Text
                    cmdAggiungiLottoOUT.Parameters("@NomeLatino").Value = BTNomeLatino.Text
                    cmdAggiungiLottoOUT.Parameters("@DataScadenza").Value = Me.BTgg.Text
                    cmdAggiungiLottoOUT.Parameters("@DataProduzione").Value = Me.DTProduzione.Value.Date
                    cmdAggiungiLottoOUT.Parameters("@Prezzo").Value = BTPrezzo.Text
                    cmdAggiungiLottoOUT.Parameters("@PrezzoEtichetta").Value = BTPrezzoEtichetta.Text
                    cmdAggiungiLottoOUT.Parameters("@Note").Value = BTNote.Text
                    cmdAggiungiLottoOUT.Parameters("@TipologiaProduzione").Value = BBTipologiaProduzione.SelectedValue
                    cmdAggiungiLottoOUT.Parameters("@Glassatura").Value = BTGlassatura.Text
                    cmdAggiungiLottoOUT.Parameters("@Temperatura").Value = BTTemperatura.Text
                    cmdAggiungiLottoOUT.Parameters("@Additivi").Value = BTAdditivi.Text
                    cmdAggiungiLottoOUT.Parameters("@Chiuso").Value = chkChiuso.Checked
                    cmdAggiungiLottoOUT.Parameters("@Stato").Value = ""
                    cmdAggiungiLottoOUT.Parameters("@ScadenzaDecongelato").Value = Me.BBScadenzaDecongelato.PRIRIMEX_GetValoreBomboBox("").ToString

                    If ripesata Then
                        cmdAggiungiLottoOUT.Parameters("@QuantitaResidua").Value = 0
                        cmdAggiungiLottoOUT.Parameters("@Quantita").Value = 0
                        cmdAggiungiLottoOUT.Parameters("@Pezzi").Value = 0
                        cmdAggiungiLottoOUT.Parameters("@Colli").Value = 0
                    Else
                        ' A new lot starts with its residual quantity equal to its full quantity.
                        cmdAggiungiLottoOUT.Parameters("@QuantitaResidua").Value = formattaDecimal(BTQuantita.Text)
                        cmdAggiungiLottoOUT.Parameters("@Quantita").Value = formattaDecimal(BTQuantita.Text)
                        cmdAggiungiLottoOUT.Parameters("@Pezzi").Value = BTPezzi.Text
                        cmdAggiungiLottoOUT.Parameters("@Colli").Value = BTColli.Text
                    End If

                    cmdAggiungiLottoOUT.Parameters("@Taglia").Value = BTTaglia.Text

                    cmdAggiungiLottoOUT.ExecuteNonQuery()

                    'AGGIUNGO MOVIMENTO ASSOCIANDO L'USCITA ALLA ENTRATA
                    'PER TRACCIARIT LEGAME UNIVOCO 'SEQUENZA'='0'

                    If Lavorazione Then  'NEL CASO IN CUI SIA UNA NUOVA LAVORAZIONE DA UNA MATERIA PRIMA

                        ' Lavorazione mode links the source LottoOUT to the new lot, then writes
                        ' two "M" movements with CodBolla "-1". For example, with Qta 12.5 the
                        ' source lot gets -12.5 and the new lot +12.5, so the total stays the
                        ' same. With reweighing, only the -12.5 is written.
                        cmdAggiungiAssociazioneLottiOUT.Transaction = TransactionReadCommitted
                        cmdAggiungiAssociazioneLottiOUT.Parameters("@CodiceLottoOUT").Value = CodiceCopiaDa
                        cmdAggiungiAssociazioneLottiOUT.Parameters("@CodiceLottoOUTAssociato").Value = BTCodiceLotto.Text
                        cmdAggiungiAssociazioneLottiOUT.ExecuteNonQuery()

                        'movimento associato a copia da LOTTO OUT

                        cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                        ' Each movement takes a new code from the "Movimento" counter.
                        cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                        cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = ""
                        cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = CodiceCopiaDa
                        cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(Qta * -1)
                        cmdAggiungiMovimento.Parameters("@Data").Value = Now
                        'QUI IN QUANTO MOVIMENTO DEL LOTTO DI PARTENZA (USCITA DA)
                        'IL CODICE DEL LOTTO VA MESSO IN LOTTOOUT
                        cmdAggiungiMovimento.Parameters("@Stato").Value = "M"
                        cmdAggiungiMovimento.Parameters("@CodBolla").Value = "-1"
                        cmdAggiungiMovimento.Parameters("@Reso").Value = 0

                        cmdAggiungiMovimento.ExecuteNonQuery()

                        If Not ripesata Then

                            'movimento assegnato al CodiceLottoOUT (codice LOTTO OUT appena creato)
                            'di totalità di QUANTITA

                            cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                            ' The same command object is reused. Every parameter is assigned
                            ' again, so nothing from the first movement carries over.
                            cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                            cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = ""
                            cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = BTCodiceLotto.Text
                            cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(Qta)
                            cmdAggiungiMovimento.Parameters("@Data").Value = Now
                            cmdAggiungiMovimento.Parameters("@Stato").Value = "M"
                            cmdAggiungiMovimento.Parameters("@CodBolla").Value = "-1"
                            cmdAggiungiMovimento.Parameters("@Reso").Value = 0

                            cmdAggiungiMovimento.ExecuteNonQuery()

                        End If

                    Else  'NEL CASO IN CUI SIA UNA NUOVA LAVORAZIONE DA PIUONI A GHIACCI E DA GHIACCI A PRODOTTO FINITO

                        ' In the other path, the new lot is associated with the incoming lot at
                        ' Sequenza 0. One "I" movement with no delivery note then takes
                        ' QuantitaLottoAssociato out of that lot, for example 30 becomes -30.
                        ' CodiceLotto here matches BTCodiceLotto, since Load set both to the
                        ' generated code.
                        cmdAggiungiAssociazione.Transaction = TransactionReadCommitted
                        cmdAggiungiAssociazione.Parameters("@CodiceLottoIN").Value = CodiceLottoAssociato
                        cmdAggiungiAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                        cmdAggiungiAssociazione.Parameters("@Sequenza").Value = 0
                        cmdAggiungiAssociazione.ExecuteNonQuery()

                        cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                        cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                        cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = CodiceLottoAssociato
                        cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                        cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(QuantitaLottoAssociato * -1)
                        cmdAggiungiMovimento.Parameters("@Data").Value = Now
                        'QUI IN QUANTO MOVIMENTO DEL LOTTO DI PARTENZA (USCITA DA)
                        'IL CODICE DEL LOTTO VA MESSO IN LOTTOOUT
                        cmdAggiungiMovimento.Parameters("@Stato").Value = "I"
                        cmdAggiungiMovimento.Parameters("@CodBolla").Value = Convert.DBNull
                        cmdAggiungiMovimento.Parameters("@Reso").Value = 0
                        cmdAggiungiMovimento.ExecuteNonQuery()

                    End If

                    ' The label record uses the same lot and article code as the lot row just
                    ' inserted.
                    cmdAggiungiEtichetta.Transaction = TransactionReadCommitted
                    cmdAggiungiEtichetta.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
                    cmdAggiungiEtichetta.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                    cmdAggiungiEtichetta.Parameters("@DescArticolo").Value = BBArticolo.Text

                    ' The label price is PrezzoEtichetta unless it is 0, in which case it is
                    ' Prezzo. For example, 0 and 9.90 give 9.90, and 12 and 9.90 give 12.
                    If Me.BTPrezzoEtichetta.Text <> 0 Then
                        cmdAggiungiEtichetta.Parameters("@Prezzo").Value = Me.BTPrezzoEtichetta.Text
                    Else
                        cmdAggiungiEtichetta.Parameters("@Prezzo").Value = Me.BTPrezzo.Text
                    End If

                    'CERCO INFORMAZIONI SU TIPO DI PRODUZIONE
                    Connessione.Cnn(1).Open()
                    Dim Reader As SqlClient.SqlDataReader
                    Dim riga1 As String
                    Dim riga2 As String
                    Dim etichetta As Long

                    cmdLeggiTipoProduzione.Parameters("@ID").Value = Me.BBTipologiaProduzione.SelectedValue

                    Reader = cmdLeggiTipoProduzione.ExecuteReader
                    If Reader.Read Then
                        riga1 = Reader("riga1").ToString
                        riga2 = Reader("riga2").ToString
                        etichetta = Val(Reader("etichetta").ToString)
                    Else
                        riga1 = ""
                        riga2 = ""
                        etichetta = 0
                    End If
                    Reader.Close()
                    Connessione.Cnn(1).Close()

                    cmdAggiungiEtichetta.Parameters("@DescTipologiaProduzione").Value = riga1
                    cmdAggiungiEtichetta.Parameters("@DescTipologiaProduzione1").Value = riga2
                    cmdAggiungiEtichetta.Parameters("@Etichetta").Value = etichetta

                    ' On insert, the first label description is the article text. The update path
                    ' uses the Italian name instead.
                    cmdAggiungiEtichetta.Parameters("@Descrizione1").Value = BBArticolo.Text
                    cmdAggiungiEtichetta.Parameters("@Descrizione2").Value = BTNomeLatino.Text

                    cmdAggiungiEtichetta.Parameters("@Temperatura").Value = BTTemperatura.Text
                    cmdAggiungiEtichetta.Parameters("@Additivi").Value = BTAdditivi.Text
                    cmdAggiungiEtichetta.Parameters("@Scadenza").Value = BTgg.Text
                    cmdAggiungiEtichetta.Parameters("@Glassatura").Value = BTGlassatura.Text

                    cmdAggiungiEtichetta.Parameters("@ScadenzaDecongelato").Value = Me.BBScadenzaDecongelato.PRIRIMEX_GetValoreBomboBox("").ToString

                    cmdAggiungiEtichetta.ExecuteNonQuery()

                    ' The stored quantities are refreshed only after the commit and outside the
                    ' transaction. If one of these calls fails, the catch block's Rollback on the
                    ' committed transaction throws, that error is swallowed, and the form stays
                    ' open.
                    TransactionReadCommitted.Commit()

                    ' The incoming lot's residual is refreshed in both paths, including
                    ' Lavorazione. The source lot is refreshed only in Lavorazione, and the new
                    ' lot always.
                    settaQuantitaResiduaLottoIN(CodiceLottoAssociato)
                    If Lavorazione Then
                        aggiornaQuantitaLottoOUT(CodiceCopiaDa)
                    End If
                    aggiornaQuantitaLottoOUT(CodiceLotto)

                    Me.Close()

                Catch ex As Exception
                    MsgBox("Errore nella creazione del LottoOUT : " & ex.Message)
                    Try
                        ' Rollback may itself fail, for example once the transaction has already
                        ' committed. The empty Catch keeps that error from replacing the message
                        ' just shown.
                        TransactionReadCommitted.Rollback()
                    Catch

                    End Try
                Finally
                    ' Both connections are closed on success and on failure, so the next Open on
                    ' either does not fail.
                    If Connessione.Cnn(0).State = ConnectionState.Open Then Connessione.Cnn(0).Close()
                    If Connessione.Cnn(1).State = ConnectionState.Open Then Connessione.Cnn(1).Close()
                End Try
            Else
                'LOTTO MODIFICATO

                Try
                    Connessione.Cnn(0).Open()
                    ' The lot update and the label update share this transaction. The
                    ' production-type lookup again runs on Cnn(1), outside it.
                    TransactionReadCommitted = Connessione.Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)
                    cmdModificaLottoOUT.Transaction = TransactionReadCommitted


                    cmdModificaLottoOUT.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                    cmdModificaLottoOUT.Parameters("@Articolo").Value = BBArticolo.Text
                    cmdModificaLottoOUT.Parameters("@NomeItaliano").Value = BTNomeItaliano.Text
                    cmdModificaLottoOUT.Parameters("@NomeLatino").Value = BTNomeLatino.Text
                    cmdModificaLottoOUT.Parameters("@DataScadenza").Value = Me.BTgg.Text
                    cmdModificaLottoOUT.Parameters("@DataProduzione").Value = Me.DTProduzione.Value.Date
                    cmdModificaLottoOUT.Parameters("@Quantita").Value = formattaDecimal(Me.BTQuantita.Text)
                    cmdModificaLottoOUT.Parameters("@Prezzo").Value = BTPrezzo.Text
                    cmdModificaLottoOUT.Parameters("@PrezzoEtichetta").Value = BTPrezzoEtichetta.Text
                    cmdModificaLottoOUT.Parameters("@Pezzi").Value = BTPezzi.Text
                    cmdModificaLottoOUT.Parameters("@Colli").Value = BTColli.Text
                    cmdModificaLottoOUT.Parameters("@Note").Value = BTNote.Text
                    ' Editing resets the residual quantity to the full quantity entered.
                    ' aggiornaQuantitaLottoOUT is called on the lot after the commit.
                    cmdModificaLottoOUT.Parameters("@QuantitaResidua").Value = formattaDecimal(Me.BTQuantita.Text)
                    cmdModificaLottoOUT.Parameters("@TipologiaProduzione").Value = Me.BBTipologiaProduzione.SelectedValue
                    cmdModificaLottoOUT.Parameters("@Glassatura").Value = BTGlassatura.Text
                    cmdModificaLottoOUT.Parameters("@Temperatura").Value = BTTemperatura.Text
                    cmdModificaLottoOUT.Parameters("@Additivi").Value = BTAdditivi.Text
                    cmdModificaLottoOUT.Parameters("@Chiuso").Value = chkChiuso.Checked
                    cmdModificaLottoOUT.Parameters("@Stato").Value = ""
                    cmdModificaLottoOUT.Parameters("@ScadenzaDecongelato").Value = Me.BBScadenzaDecongelato.PRIRIMEX_GetValoreBomboBox("").ToString
                    cmdModificaLottoOUT.Parameters("@Taglia").Value = Me.BTTaglia.Text
                    cmdModificaLottoOUT.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text

                    'CERCO INFORMAZIONI SU TIPO DI PRODUZIONE
                    Dim Reader As SqlClient.SqlDataReader
                    Dim riga1 As String
                    Dim riga2 As String
                    Dim etichetta As Long

                    cmdModificaEtichetta.Transaction = TransactionReadCommitted
                    cmdModificaEtichetta.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
                    cmdModificaEtichetta.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                    cmdModificaEtichetta.Parameters("@DescArticolo").Value = BBArticolo.Text
                    If Me.BTPrezzoEtichetta.Text <> 0 Then
                        cmdModificaEtichetta.Parameters("@Prezzo").Value = Me.BTPrezzoEtichetta.Text
                    Else
                        cmdModificaEtichetta.Parameters("@Prezzo").Value = Me.BTPrezzo.Text
                    End If

                    ' The lookup finishes before either update runs, so both writes come together
                    ' just before the commit.
                    Connessione.Cnn(1).Open()
                    cmdLeggiTipoProduzione.Parameters("@ID").Value = Me.BBTipologiaProduzione.SelectedValue
                    Reader = cmdLeggiTipoProduzione.ExecuteReader
                    If Reader.Read Then
                        riga1 = Reader("riga1").ToString
                        riga2 = Reader("riga2").ToString
                        etichetta = Val(Reader("etichetta").ToString)
                    Else
                        riga1 = ""
                        riga2 = ""
                        etichetta = 0
                    End If
                    Reader.Close()
                    Connessione.Cnn(1).Close()

                    cmdModificaEtichetta.Parameters("@DescTipologiaProduzione").Value = riga1
                    cmdModificaEtichetta.Parameters("@DescTipologiaProduzione1").Value = riga2
                    cmdModificaEtichetta.Parameters("@Etichetta").Value = etichetta

                    cmdModificaEtichetta.Parameters("@Descrizione1").Value = BTNomeItaliano.Text
                    cmdModificaEtichetta.Parameters("@Descrizione2").Value = BTNomeLatino.Text
                    cmdModificaEtichetta.Parameters("@Temperatura").Value = BTTemperatura.Text
                    cmdModificaEtichetta.Parameters("@Additivi").Value = BTAdditivi.Text
                    cmdModificaEtichetta.Parameters("@Scadenza").Value = BTgg.Text
                    cmdModificaEtichetta.Parameters("@Glassatura").Value = BTGlassatura.Text
                    cmdModificaEtichetta.Parameters("@ScadenzaDecongelato").Value = Me.BBScadenzaDecongelato.PRIRIMEX_GetValoreBomboBox("").ToString

                    ' The lot row and its label are updated together and committed as one unit.
                    cmdModificaLottoOUT.ExecuteNonQuery()
                    cmdModificaEtichetta.ExecuteNonQuery()
                    TransactionReadCommitted.Commit()
                    aggiornaQuantitaLottoOUT(BTCodiceLotto.Text)
                    Me.Close()

                Catch ex As Exception
                    MsgBox("Errore nella creazione del LottoOUT : " & ex.Message)
                    Try
                        TransactionReadCommitted.Rollback()
                    Catch

                    End Try
                Finally
                    If Connessione.Cnn(0).State = ConnectionState.Open Then Connessione.Cnn(0).Close()
                    If Connessione.Cnn(1).State = ConnectionState.Open Then Connessione.Cnn(1).Close()
                End Try

            End If

            ' These two lines run after the insert or update attempt, whether it succeeded or not.
            ' On success, Me.Close has already been called, but the method continues to here.
            btnAssocia.Visible = True
            Generale.aggiornaIngredienti(BTCodiceLotto.Text)

        End If

    End Sub

    Private Sub btnAssocia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssocia.Click
        'ASSOCIA LOTTI IN
        Me.Cursor = Cursors.WaitCursor
        frmAssociaLotti = Nothing
        ' The current CodiceLotto is passed on. For a new lot the button only appears after a save
        ' attempt, once the code exists.
        frmAssociaLotti.avvia(CodiceLotto)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lets the user pick an article. Only a pick with both values non-empty fills the code, the
    ''' combo, the names from the article association and the base price.
    ''' </summary>
    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click

        'CERCA E METTE IN TEXTBOX I DATI DI UN ARTICOLO PRESCELTO

        frmArticoli = Nothing
        Dim Selezione As Selezionato
        Selezione = frmArticoli.avvia("OUT")

        If Selezione.Valore_1 <> "" And Selezione.Valore_2 <> "" Then
            BTCodiceArticolo.Text = Selezione.Valore_1
            BBArticolo.PRIRIMEX_SetValoreBomboBox(Selezione.Valore_1)

            Dim Reader As SqlClient.SqlDataReader

            'METTE IN TEXTBOX I NOMI E IL PREZZO BASE PRESENTE NEGLI ARTICOLI
            Connessione.Cnn(0).Open()
            cmdCercaAssociazioneArticoloNomi.Parameters("@CodiceArticolo").Value = Selezione.Valore_1
            Reader = cmdCercaAssociazioneArticoloNomi.ExecuteReader

            ' If the article has no name association, the names are cleared rather than left from
            ' an earlier pick.
            If Reader.Read Then
                If Reader IsNot Nothing Then
                    BTNomeItaliano.Text = Reader("NomeItaliano")
                    BTNomeLatino.Text = Reader("NomeLatino")
                End If
            Else
                BTNomeItaliano.Text = ""
                BTNomeLatino.Text = ""
            End If

            Reader.Close()
            cmdLeggiPrezzoBaseArticolo.Parameters("@CodArt").Value = BTCodiceArticolo.Text
            ' The base price fills both price boxes. If the query returns no value, the price text
            ' becomes empty, and confirming then stops at the required-price check.
            BTPrezzo.Text = cmdLeggiPrezzoBaseArticolo.ExecuteScalar
            BTPrezzoEtichetta.Text = BTPrezzo.Text
            Connessione.Cnn(0).Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the article code box in step with the value selected in the article combo.
    ''' </summary>
    Private Sub BBArticolo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBArticolo.SelectedIndexChanged
        'seleziona articolo (ID)
        BTCodiceArticolo.Text = BBArticolo.PRIRIMEX_GetValoreBomboBox(Nothing)
    End Sub

    Private Sub BBNomeItaliano_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'seleziona prodotto

    End Sub

    Private Sub BBNomeLatino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'seleziona latino
    End Sub

    ''' <summary>
    ''' Editing the production-type list is allowed only while the main form's edit menu is checked.
    ''' The list is reloaded after avvia returns so the edited entries appear.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        'MODIFICA TIPOLOGIA PRODUZIONE

        If frmMain.mnuEditaCampi.Checked = True Then

            Dim frm As New frmModificaDesVar
            frm.avvia(BBTipologiaProduzione)
            BBTipologiaProduzione.PRIRIMEX_LoadBomboBox()
            BBTipologiaProduzione.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, so loading a saved lot does not
    ''' replace its temperature. A type with no temperature leaves the current text.
    ''' </summary>
    Private Sub BBTipologiaProduzione_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBTipologiaProduzione.SelectionChangeCommitted
        'LEGGE LA TEMPERATURA DALLA TIPOLOGIA DI PRODUZIONE (TABELLA)

        cmdLeggiTemperatura.Parameters("@ID").Value = Me.BBTipologiaProduzione.SelectedValue
        Connessione.Cnn(0).Open()
        Dim Reader As SqlClient.SqlDataReader

        Reader = cmdLeggiTemperatura.ExecuteReader

        If Reader.Read Then
            If Reader("temperatura") IsNot Convert.DBNull Then
                BTTemperatura.Text = Reader("temperatura")
            End If
        End If

        Reader.Close()
        Connessione.Cnn(0).Close()
    End Sub

    ''' <summary>
    ''' Replaces the day count with a date picker set to the production date plus the days. For
    ''' example, a 10-day count shows the production date plus 10. An empty count gives the
    ''' production date, while non-numeric text raises a conversion error.
    ''' </summary>
    Private Sub btnAiutoDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAiutoDT.Click
        'AIUTO PER IMPOSTARE DATASCADENZA
        DTappoggio.Visible = True
        btnDTappoggio.Visible = True
        btnAiutoDT.Visible = False
        BTgg.Visible = False

        Dim Giorni As String = ""

        If BTgg.Text <> "" Then
            Giorni = BTgg.Text
        Else
            Giorni = "0"
        End If

        DTappoggio.Value = DTProduzione.Value.Date.AddDays(Giorni)
    End Sub

    ''' <summary>
    ''' Converts the chosen date back to a day count from the production date, ignoring time of day.
    ''' For example, a date 15 days later gives "15", and an earlier date gives a negative count.
    ''' </summary>
    Private Sub btnDTappoggio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTappoggio.Click
        'AIUTO PER IMPOSTARE DATASCADENZA
        Me.DTappoggio.Visible = False
        Me.btnDTappoggio.Visible = False
        Me.btnAiutoDT.Visible = True
        BTgg.Text = DTappoggio.Value.Date.Subtract(DTProduzione.Value.Date).Days
        Me.BTgg.Visible = True
    End Sub

    ''' <summary>
    ''' Same pattern as the production-type link: the thaw-expiry list can be edited only while the
    ''' edit menu is checked, and it is reloaded afterwards.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'MODIFICA SCADENZA DECONGELATO

        If frmMain.mnuEditaCampi.Checked = True Then

            Dim frm As New frmModificaDesVar
            frm.avvia(BBScadenzaDecongelato)
            BBScadenzaDecongelato.PRIRIMEX_LoadBomboBox()
            BBScadenzaDecongelato.Refresh()
        End If
    End Sub

End Class
