Imports PRIRIMEXLibrary

''' <summary>
''' The movements entered by hand (Stato 'M') on incoming lots (TipoLotto "IN") or production lots
''' ("OUT"): Nuovo and Modifica through frmAddMovimenti, Cancella followed by the lot's residual.
''' </summary>
Public Class frmMovimenti

    ''' <summary>
    ''' Holds "IN" or any other value, which counts as "OUT". It picks the query, the caption, the
    ''' lot column read on delete ("CodiceLotto" &amp; TipoLotto) and which residual routine runs
    ''' after a deletion.
    ''' </summary>
    Private TipoLotto As String

    ''' <summary>
    ''' TipoLotto is stored before Show because Show raises Activated, and its reload reads
    ''' TipoLotto to choose the query.
    ''' </summary>
    Public Sub avvia(ByVal TipoLotto As String)
        Me.TipoLotto = TipoLotto
        If TipoLotto = "IN" Then
            Me.Text = "Movimenti lotti in ingresso"
        Else
            Me.Text = "Movimenti lotti in produzione"
        End If
        Me.MdiParent = frmMain
        Me.Show()
    End Sub

    ''' <summary>
    ''' Fills a new DataTable on every call and swaps it in as the grid's source. The connection is
    ''' opened and closed around the Fill alone.
    ''' </summary>
    Sub aggiornaDBG()
        Dim Dt As New DataTable
        Dim Ad As SqlClient.SqlDataAdapter
        If TipoLotto = "IN" Then
            Ad = New SqlClient.SqlDataAdapter(cmdLeggiMovimentiUtenteIN)
        Else
            Ad = New SqlClient.SqlDataAdapter(cmdLeggiMovimentiUtenteOUT)
        End If
        Connessione.Cnn(0).Open()
        Ad.Fill(Dt)
        Connessione.Cnn(0).Close()
        DBGMovimenti.DataSource = Dt
    End Sub

    ''' <summary>
    ''' Activated fires each time the form gets focus back, so the grid is reloaded then too, as
    ''' well as on the first Show.
    ''' </summary>
    Private Sub frmMovimenti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        aggiornaDBG()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Setting the default instance to Nothing makes the next access build a new form, so avvia
        ' never starts from a previous dialog's state.
        frmAddMovimenti = Nothing
        frmAddMovimenti.avvia(0, True, TipoLotto)
        aggiornaDBG()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click, DBGMovimenti.DoubleClick
        If DBGMovimenti.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Movimento!", MsgBoxStyle.Information)
            Exit Sub
        End If
        frmAddMovimenti = Nothing
        ' Only the current row's Codice is passed; the False flag sets this call apart from the
        ' one in btnNuovo_Click.
        frmAddMovimenti.avvia(DBGMovimenti.CurrentRow.Cells("Codice").Value, False, TipoLotto)
        aggiornaDBG()
    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        If DBGMovimenti.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Movimento!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Both values are read before the delete, because the reload afterwards removes the row.
        ' For example, TipoLotto "IN" reads the "CodiceLottoIN" cell.
        Dim codice As Long = DBGMovimenti.CurrentRow.Cells("Codice").Value
        Dim lotto As String = DBGMovimenti.CurrentRow.Cells("CodiceLotto" & TipoLotto).Value
        If possoModificareMovimento(codice, "", "") = False Then
            MsgBox("Non posso apportare modifiche al lotto in quanto è già stato esportato!")
            Exit Sub
        End If
        If MsgBox("Vuoi davvero eliminare il Movimento?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The residual is recomputed only after the delete has run and the connection is
            ' closed, so the recount no longer sees the removed movement.
            Connessione.Cnn(0).Open()
            cmdCancellaMovimento.Parameters("@Codice").Value = codice
            cmdCancellaMovimento.ExecuteNonQuery()
            Connessione.Cnn(0).Close()
            If TipoLotto = "IN" Then
                settaQuantitaResiduaLottoIN(lotto)
            Else
                aggiornaQuantitaLottoOUT(lotto)
            End If
            aggiornaDBG()
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
