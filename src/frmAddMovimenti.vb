' Dialog for entering or editing one stock movement on an inbound ("IN") or outbound lot. avvia
' sets Nuovo, TipoLotto and CodiceMovimento, loads an existing row through caricaDati and shows
' the form modally. caricaDati also keeps the stored quantity and lot in qtaAppoggio and
' lottoAppoggio, which btnConferma_Click reads to check the lot's residual before it inserts or
' updates the row. Unloads are stored as negative quantities. After the write, the residual
' routine of the lot is called, and also that of the previous lot when an edit changed it.
Imports PRIRIMEXLibrary

Public Class frmAddMovimenti
    ''' <summary>
    ''' True when confirming inserts a new row; False when it updates the row CodiceMovimento. Set
    ''' by avvia before the dialog opens.
    ''' </summary>
    Private Nuovo As Boolean
    Private CodiceMovimento As Long
    ''' <summary>
    ''' "IN" selects inbound lots, read through Cnn(1) and written to CodiceLottoIN. Any other value
    ''' is treated as an outbound lot, read through Cnn(0) and written to CodiceLottoOUT.
    ''' </summary>
    Private TipoLotto As String
    ''' <summary>
    ''' Signed quantity of the edited movement as stored, so -4 for an unload of 4. It is filled
    ''' only by caricaDati and stays 0 for new movements.
    ''' </summary>
    Private qtaAppoggio As Decimal = 0
    ''' <summary>
    ''' Lot code of the movement being edited, as stored, set by caricaDati.
    ''' </summary>
    Private lottoAppoggio As String = ""
    ''' <summary>
    ''' Fields are cleared and the default direction is set before caricaDati runs, so for an edit
    ''' the stored sign overrides that default. For IN lots the Reso box is hidden and unchecked,
    ''' though caricaDati can still set it from the stored row. ShowDialog blocks until the form
    ''' closes.
    ''' </summary>
    Public Sub avvia(ByVal Codice As Long, ByVal Nuovo As Boolean, ByVal TipoLotto As String)
        pulisciCampi()
        Me.Nuovo = Nuovo
        Me.TipoLotto = TipoLotto
        BTCodiceLotto.SelectAll()
        If TipoLotto = "IN" Then
            rbtScarico.Checked = True
            chkReso.Checked = False
            chkReso.Visible = False
        Else
            rbtCarico.Checked = True
            chkReso.Checked = False
            chkReso.Visible = True
        End If
        Me.CodiceMovimento = Codice
        If Nuovo = True Then
            Me.ShowDialog()
        Else
            caricaDati(Codice)
            Me.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the movement by code on Cnn(0). If no row is found, the fields keep avvia's defaults
    ''' and lottoAppoggio is left unchanged.
    ''' </summary>
    Private Sub caricaDati(ByVal codice As Long)
        Connessione.Cnn(0).Open()
        cmdLeggiMovimentoUtente.Parameters("@Codice").Value = codice
        Dim dr As SqlClient.SqlDataReader = cmdLeggiMovimentoUtente.ExecuteReader()
        If dr.Read Then
            'seleziono in automatico il lotto scaricato o caricato
            If TipoLotto = "IN" Then
                BTCodiceLotto.Text = dr("CodiceLottoIN").ToString
            Else
                BTCodiceLotto.Text = dr("CodiceLottoOut").ToString
            End If
            lottoAppoggio = BTCodiceLotto.Text
            'caricamento del caricamento/scaricamento
            qtaAppoggio = formattaDecimal(CStr(dr("Quantita")))
            ' The sign picks the direction and the box shows the magnitude. A stored -4 checks
            ' Scarico and shows 4, while qtaAppoggio keeps -4.
            If CDec(formattaDecimal(CStr(dr("Quantita")))) < 0 Then
                rbtScarico.Checked = True
                BTQuantitaPrelevata.Text = formattaDecimal(-1 * dr("Quantita").ToString)
            Else
                rbtCarico.Checked = True
                BTQuantitaPrelevata.Text = formattaDecimal(dr("Quantita").ToString)
            End If
            'carico la data scaricamento
            DTMovimento.Value = CDate(dr("Data").ToString)
            chkReso.Checked = dr("Reso")
        End If
        dr.Close()
        Connessione.Cnn(0).Close()
    End Sub
    ''' <summary>
    ''' Quantity is reset to 0 rather than empty, so the required-field check on confirm passes
    ''' unless the user clears the box.
    ''' </summary>
    Public Sub pulisciCampi()
        BTCodiceLotto.Text = ""
        BTQuantitaPrelevata.Text = 0
        DTMovimento.Value = Now
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Order matters: the required check comes first, then the export check, then the lot lookup
    ''' and residual check. Only then does the write happen. Each failed step shows a message,
    ''' closes any reader and connection it opened, and returns with the dialog still open.
    ''' </summary>
    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If BTQuantitaPrelevata.Text = "" Then
            MsgBox("Quantita è un campo obbligatorio!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Runs before any lot lookup, and for new movements as well, using the code passed to
        ' avvia.
        If possoModificareMovimento(Me.CodiceMovimento, "", "") = False Then
            MsgBox("Non posso apportare modifiche al lotto in quanto è già stato esportato!")
            Exit Sub
        End If
        'verifica codice lotto
        If TipoLotto = "IN" Then
            ' Codes are left-padded with zeros to 10 characters, so "123" becomes "0000000123".
            ' The padded text is written back to the box, and the lookup and the saved row both
            ' use it.
            BTCodiceLotto.Text = BTCodiceLotto.Text.PadLeft(10, "0")
            Connessione.Cnn(1).Open()
            cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
            Dim dr As SqlClient.SqlDataReader = cmdLeggiLottoIN.ExecuteReader()
            If dr.Read = False Then
                MsgBox("Il codice del lotto è sbagliato!", MsgBoxStyle.Exclamation)
                dr.Close()
                Connessione.Cnn(1).Close()
                Exit Sub
            Else
                ' Only unloads are checked; loads are never limited. A new unload must not exceed
                ' the residual: with a residual of 5, an unload of 6 is refused and 5 is accepted.
                If Nuovo = True And rbtScarico.Checked = True And CDec(formattaDecimal(CStr(dr("QuantitaResidua")))) < CDec(formattaDecimal(BTQuantitaPrelevata.Text)) Then
                    MsgBox("Quantità elevata: non ce ne a sufficienza!", MsgBoxStyle.Exclamation)
                    dr.Close()
                    Connessione.Cnn(1).Close()
                    Exit Sub
                End If
                ' When editing, the stored signed quantity of this movement is taken back out of
                ' the residual of its own lot before checking. For example, with a residual of 10
                ' and an old unload of -4, up to 14 may be unloaded. If the old movement was a load
                ' of +4, only 6 may be unloaded. Another lot is checked against its own residual.
                If Nuovo = False And rbtScarico.Checked = True And (CDec(formattaDecimal(CStr(dr("QuantitaResidua")))) - IIf(BTCodiceLotto.Text = lottoAppoggio, qtaAppoggio, 0)) < CDec(formattaDecimal(BTQuantitaPrelevata.Text)) Then
                    MsgBox("Quantità elevata: non ce ne a sufficienza!", MsgBoxStyle.Exclamation)
                    dr.Close()
                    Connessione.Cnn(1).Close()
                    Exit Sub
                End If
                dr.Close()
                Connessione.Cnn(1).Close()
            End If
        Else
            BTCodiceLotto.Text = BTCodiceLotto.Text.PadLeft(10, "0")
            Connessione.Cnn(0).Open()
            cmdLeggiLottoOUT.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
            Dim dr As SqlClient.SqlDataReader = cmdLeggiLottoOUT.ExecuteReader()
            If dr.Read = False Then
                MsgBox("Il codice del lotto è sbagliato!", MsgBoxStyle.Exclamation)
                dr.Close()
                Connessione.Cnn(0).Close()
                Exit Sub
            Else
                If Nuovo = True And rbtScarico.Checked = True And CDec(formattaDecimal(CStr(dr("QuantitaResidua")))) < CDec(formattaDecimal(BTQuantitaPrelevata.Text)) Then
                    MsgBox("Quantità elevata: non ce ne a sufficienza!", MsgBoxStyle.Exclamation)
                    dr.Close()
                    Connessione.Cnn(0).Close()
                    Exit Sub
                End If
                ' Same edit rule as the IN branch, applied to the residual read from the outbound
                ' lot.
                If Nuovo = False And rbtScarico.Checked = True And (CDec(formattaDecimal(CStr(dr("QuantitaResidua")))) - IIf(BTCodiceLotto.Text = lottoAppoggio, qtaAppoggio, 0)) < CDec(formattaDecimal(BTQuantitaPrelevata.Text)) Then
                    MsgBox("Quantità elevata: non ce ne a sufficienza!", MsgBoxStyle.Exclamation)
                    dr.Close()
                    Connessione.Cnn(0).Close()
                    Exit Sub
                End If
                dr.Close()
                Connessione.Cnn(0).Close()
            End If
        End If
        '-----------------------------------------------------------fine
        If Nuovo = True Then
            Try
                Connessione.Cnn(0).Open()
                ' A new movement gets its code from assegnaProgressivo, not from CodiceMovimento.
                cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                If rbtScarico.Checked = True Then
                    ' Unloads are saved negative and loads positive, which matches the sign
                    ' caricaDati reads back.
                    cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(-1 * BTQuantitaPrelevata.Text)
                Else
                    cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(BTQuantitaPrelevata.Text)
                End If
                cmdAggiungiMovimento.Parameters("@Data").Value = DTMovimento.Value
                ' Saved movements always get Stato "M" and a null CodBolla.
                cmdAggiungiMovimento.Parameters("@Stato").Value = "M"
                cmdAggiungiMovimento.Parameters("@CodBolla").Value = DBNull.Value
                cmdAggiungiMovimento.Parameters("@Reso").Value = chkReso.Checked
                If TipoLotto = "IN" Then
                    cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = BTCodiceLotto.Text
                    ' The lot column that does not match TipoLotto is saved as an empty string,
                    ' not null.
                    cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = ""
                    cmdAggiungiMovimento.ExecuteNonQuery()
                    ' Called only after ExecuteNonQuery, so it runs once the new row is written.
                    settaQuantitaResiduaLottoIN(BTCodiceLotto.Text)
                Else
                    cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = ""
                    cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = BTCodiceLotto.Text
                    cmdAggiungiMovimento.ExecuteNonQuery()
                    aggiornaQuantitaLottoOUT(BTCodiceLotto.Text)
                End If
                ' The form closes only when every call in the block succeeds.
                Me.Close()
            Catch ex As Exception
                ' Any exception shows its message and leaves the dialog open, so the user can
                ' correct the fields and confirm again.
                MsgBox("Errore nella aggiunta del movimento: " & ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            Finally
                ' Cnn(0) is also the connection used for the write in the IN branch; it is closed
                ' here on every path.
                If Connessione.Cnn(0).State = ConnectionState.Open Then
                    Connessione.Cnn(0).Close()
                End If
            End Try
        Else
            Try
                Connessione.Cnn(0).Open()
                ' The update targets the code passed to avvia. The lot may differ from the stored
                ' one, which is kept in lottoAppoggio.
                cmdModificaMovimento.Parameters("@Codice").Value = Me.CodiceMovimento
                If rbtScarico.Checked = True Then
                    cmdModificaMovimento.Parameters("@Quantita").Value = formattaDecimal(-1 * BTQuantitaPrelevata.Text)
                Else
                    cmdModificaMovimento.Parameters("@Quantita").Value = formattaDecimal(BTQuantitaPrelevata.Text)
                End If
                cmdModificaMovimento.Parameters("@Data").Value = DTMovimento.Value
                cmdModificaMovimento.Parameters("@Stato").Value = "M"
                cmdModificaMovimento.Parameters("@CodBolla").Value = DBNull.Value
                cmdModificaMovimento.Parameters("@Reso").Value = chkReso.Checked
                If TipoLotto = "IN" Then
                    cmdModificaMovimento.Parameters("@CodiceLottoIN").Value = BTCodiceLotto.Text
                    cmdModificaMovimento.Parameters("@CodiceLottoOUT").Value = ""
                    cmdModificaMovimento.ExecuteNonQuery()
                    settaQuantitaResiduaLottoIN(BTCodiceLotto.Text)
                    ' When an edit moves the movement to another lot, the previous lot is passed
                    ' too, after the update, so both lots are processed.
                    If lottoAppoggio <> BTCodiceLotto.Text Then settaQuantitaResiduaLottoIN(lottoAppoggio)
                Else
                    cmdModificaMovimento.Parameters("@CodiceLottoIN").Value = ""
                    cmdModificaMovimento.Parameters("@CodiceLottoOUT").Value = BTCodiceLotto.Text
                    cmdModificaMovimento.ExecuteNonQuery()
                    aggiornaQuantitaLottoOUT(BTCodiceLotto.Text)
                    ' Same handling of the previous lot for outbound movements.
                    If lottoAppoggio <> BTCodiceLotto.Text Then aggiornaQuantitaLottoOUT(lottoAppoggio)
                End If
                Me.Close()
            Catch ex As Exception
                MsgBox("Errore nella aggiunta del movimento: " & ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            Finally
                If Connessione.Cnn(0).State = ConnectionState.Open Then
                    Connessione.Cnn(0).Close()
                End If
            End Try
        End If
    End Sub
    Private Sub frmAddMovimenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BTCodiceLotto.SelectAll()
    End Sub
    ''' <summary>
    ''' Pads the code in the same way as on confirm and checks that the lot exists. It then opens
    ''' the matching lot form with the padded code and fixed arguments. On an unknown code it shows
    ''' a message and returns before moving focus.
    ''' </summary>
    Private Sub visualizzaFinestra()
        If TipoLotto = "IN" Then
            BTCodiceLotto.Text = BTCodiceLotto.Text.PadLeft(10, "0")
            Connessione.Cnn(1).Open()
            cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
            Dim dr As SqlClient.SqlDataReader = cmdLeggiLottoIN.ExecuteReader()
            If dr.Read = False Then
                MsgBox("Il codice del lotto è sbagliato!", MsgBoxStyle.Exclamation)
                dr.Close()
                Connessione.Cnn(1).Close()
                Exit Sub
            Else
                dr.Close()
                Connessione.Cnn(1).Close()
                frmAddLottoIN = Nothing
                frmAddLottoIN.avvia(BTCodiceLotto.Text, False, False, True, False, 0)
            End If
        Else
            BTCodiceLotto.Text = BTCodiceLotto.Text.PadLeft(10, "0")
            Connessione.Cnn(0).Open()
            cmdLeggiLottoOUT.Parameters("@CodiceLotto").Value = BTCodiceLotto.Text
            Dim dr As SqlClient.SqlDataReader = cmdLeggiLottoOUT.ExecuteReader()
            If dr.Read = False Then
                MsgBox("Il codice del lotto è sbagliato!", MsgBoxStyle.Exclamation)
                dr.Close()
                Connessione.Cnn(0).Close()
                Exit Sub
            Else
                dr.Close()
                Connessione.Cnn(0).Close()
                frmADDLottoOUT = Nothing
                frmADDLottoOUT.avvia(BTCodiceLotto.Text, False, False, "", 0, True, False, 0)
            End If
        End If
        ' Focus moves to the quantity only after a valid lot code.
        BTQuantitaPrelevata.SelectAll()
    End Sub
    Private Sub BTCodiceLotto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BTCodiceLotto.KeyPress
        ' Enter in the lot code box opens the lot form; other keys are typed normally.
        If e.KeyChar = vbCr Then
            visualizzaFinestra()
        End If
    End Sub
End Class
