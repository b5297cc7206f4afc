' Lists note headers in one grid and the lines of the selected header in a second grid, and lets
' the user add, edit, delete, print and confirm notes. Each handler that changes data reloads both
' grids afterwards by calling aggiornaDBG and then caricaMovimentiBolla, because the lines grid
' reads the current row of the headers grid. Database work opens and closes the shared connection
' Cnn(0) around each step. Deletion runs its writes inside one read-committed transaction and
' updates lot quantities afterwards, outside it. Edit and delete refuse a header whose NumeroBolla
' is already set.
Imports PRIRIMEXLibrary.Connessione

Public Class frmBolle
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Setting the default form instance to Nothing disposes it, so the next access builds a
        ' fresh frmAddBolla. An empty code with True opens it for a new note.
        frmAddBolla = Nothing
        frmAddBolla.avvia("", True)
        aggiornaDBG()
        caricaMovimentiBolla()
    End Sub

    Private Sub frmBolle_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Maximizes the window each time the form gains focus, so it comes back maximized even
        ' after the user shrinks it.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Rebinds the headers grid. My.Settings.FiltroBolle picks the filtered or the full header
    ''' query.
    ''' </summary>
    Public Sub aggiornaDBG()
        Dim dta As SqlClient.SqlDataAdapter
        Dim dta2 As New DataTable

        If My.Settings.FiltroBolle Then
            dta = New SqlClient.SqlDataAdapter(cmdLeggiTestateBollaFiltrate)
        Else
            dta = New SqlClient.SqlDataAdapter(cmdLeggiTestateBolla)
        End If

        ' The connection is opened before Fill, so the adapter leaves it open and the explicit
        ' Close below is what releases it.
        Cnn(0).Open()
        dta.Fill(dta2)
        DBGBolle.DataSource = dta2
        Cnn(0).Close()

        ' Columns exist only after binding, so the key column is hidden here. Its value is still
        ' read by the other handlers through the current row.
        DBGBolle.Columns.Item("Codice").Visible = False
    End Sub
    Private Sub btnCancella_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        Dim CodBolla As String
        Dim dtr As SqlClient.SqlDataReader
        Dim ListaCodiciLottoOUT As New List(Of String)
        Dim i As Long

        If (DBGBolle.CurrentRow Is Nothing) Then
            MsgBox("Devi selezionare una bolla!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The hidden Codice cell of the selected row is the key used by every query below.
        CodBolla = DBGBolle.CurrentRow.Cells("Codice").Value

        Cnn(0).Open()


        cmdLeggiTestataBollaCliFor.Parameters.Item("@Codice").Value = CodBolla
        dtr = cmdLeggiTestataBollaCliFor.ExecuteReader

        ' A header whose NumeroBolla holds a value counts as confirmed and is left untouched. If
        ' no row is read at all, deletion continues.
        If dtr.Read Then
            If (Not dtr.Item("NumeroBolla") Is System.Convert.DBNull) Then
                MsgBox("La bolla è gia stata confermata, non può essere cancellata!", MsgBoxStyle.Information)
                Cnn(0).Close()
                Exit Sub
            End If
        End If

        Cnn(0).Close()

        ' Answering No skips everything up to the grid refresh, which leaves ListaCodiciLottoOUT
        ' empty.
        If (MsgBox("Vuoi davvero eliminare la bolla?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            Try
                'cancello la bolla
                Cnn(0).Open()
                ' Every delete and quantity update below shares this transaction, so a failure in
                ' any of them rolls all of them back together.
                TransactionReadCommitted_1 = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

                cmdCancellaMovimentiDellaBolla.Transaction = TransactionReadCommitted_1
                cmdCancellaMovimentiDellaBolla.Connection = Cnn(0)
                cmdCancellaMovimentiDellaBolla.Parameters.Item("@CodBolla").Value = CodBolla
                cmdCancellaMovimentiDellaBolla.ExecuteNonQuery()
                'aggiorno le quantità nel lottoOUT
                cmdLeggiMovimentiTestataBolla.Transaction = TransactionReadCommitted_1
                cmdLeggiMovimentiTestataBolla.Parameters.Item("@CodiceTestataBolla").Value = CodBolla
                dtr = cmdLeggiMovimentiTestataBolla.ExecuteReader
                ListaCodiciLottoOUT.Clear()

                ' Each note line adds its Confezioni and Colli back to the Pezzi and Colli of its
                ' output lot, then goes itself. Its lot code is kept so the lot can be
                ' recalculated after the commit.
                While (dtr.Read)
                    cmdModifica_Pezzi_Colli_LottoOUT.Transaction = TransactionReadCommitted_1
                    cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Pezzi").Value = dtr.Item("Confezioni")
                    cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Colli").Value = dtr.Item("Colli")
                    cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@CodiceLotto").Value = dtr.Item("CodiceLottoOUT")
                    cmdModifica_Pezzi_Colli_LottoOUT.ExecuteNonQuery()
                    cmdCancellaMovimentoBolla.Transaction = TransactionReadCommitted_1
                    cmdCancellaMovimentoBolla.Parameters.Item("@Codice").Value = dtr.Item("Codice")
                    cmdCancellaMovimentoBolla.ExecuteNonQuery()
                    ListaCodiciLottoOUT.Add(dtr.Item("CodiceLottoOUT"))
                End While
                dtr.Close()

                ' The header is deleted last, after all its lines are gone.
                cmdCancellaBolla.Transaction = TransactionReadCommitted_1
                cmdCancellaBolla.Parameters.Item("@Codice").Value = CodBolla
                cmdCancellaBolla.ExecuteNonQuery()

                TransactionReadCommitted_1.Commit()
                MsgBox("Operazione completata!", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Errore: " & ex.Message)
                ' The rollback sits in its own Try, so a second failure is only reported and
                ' Finally still closes the connection.
                Try
                    TransactionReadCommitted_1.Rollback()
                    MsgBox("Rollback eseguito!")
                Catch ex2 As Exception
                    MsgBox("Errore: " & ex2.Message)
                End Try
            Finally
                Cnn(0).Close()
            End Try
        End If

        'esecuzione fuori dalla transazzione
        cmdCancellaMovimentiDellaBolla.Connection = Cnn(1)
        ' Runs once per collected entry. A lot shared by several lines appears several times in
        ' the list and is processed that many times.
        For i = 0 To (ListaCodiciLottoOUT.Count - 1)
            aggiornaQuantitaLottoOUT(ListaCodiciLottoOUT(i))
        Next

        aggiornaDBG()
        caricaMovimentiBolla()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        Dim CodBolla As String
        Dim dtr As SqlClient.SqlDataReader

        If (DBGBolle.CurrentRow Is Nothing) Then
            MsgBox("Devi selezionare una bolla!", MsgBoxStyle.Information)
            Exit Sub
        End If

        CodBolla = DBGBolle.CurrentRow.Cells("Codice").Value
        ' When this menu option is checked, the confirmed check is skipped and any note can be
        ' opened for editing.
        If (frmMain.mnuDisabilitaControlloModifiche.Checked = False) Then
            Cnn(0).Open()

            cmdLeggiTestataBollaCliFor.Parameters.Item("@Codice").Value = CodBolla
            dtr = cmdLeggiTestataBollaCliFor.ExecuteReader

            If dtr.Read Then
                If (Not dtr.Item("NumeroBolla") Is System.Convert.DBNull) Then
                    MsgBox("La bolla è gia stata confermata, non può essere modificata!", MsgBoxStyle.Information)
                    Cnn(0).Close()
                    Exit Sub
                End If
            End If

            Cnn(0).Close()
        End If

        frmAddBolla = Nothing
        ' False opens the form on the existing note identified by CodBolla.
        frmAddBolla.avvia(CodBolla, False)
        aggiornaDBG()
        caricaMovimentiBolla()
    End Sub

    Private Sub DBGBolle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGBolle.Click
        caricaMovimentiBolla()
    End Sub

    ''' <summary>
    ''' Shows the lines of the selected header. The grid is emptied first, so it stays blank when no
    ''' header is selected.
    ''' </summary>
    Public Sub caricaMovimentiBolla()
        Dim CodBolla As Long
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiMovimentiTestataBolla)
        Dim dta2 As New DataTable


        DBGArticoliBolla.DataSource = Nothing

        If (DBGBolle.CurrentRow Is Nothing) Then
            Exit Sub
        End If

        CodBolla = DBGBolle.CurrentRow.Cells("Codice").Value
        Cnn(0).Open()
        cmdLeggiMovimentiTestataBolla.Parameters.Item("@CodiceTestataBolla").Value = CodBolla

        dta.Fill(dta2)
        DBGArticoliBolla.DataSource = dta2
        Cnn(0).Close()

        ' Key columns are hidden only after binding, when the grid has created them.
        DBGArticoliBolla.Columns.Item("Codice").Visible = False
        DBGArticoliBolla.Columns.Item("CodiceTestataBolla").Visible = False

    End Sub
    Private Sub frmBolle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        aggiornaDBG()
        caricaMovimentiBolla()
    End Sub

    Private Sub btnStampa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Dim CodBolla As String
        Dim Lingua As String
        Dim r As MsgBoxResult

        If (DBGBolle.CurrentRow Is Nothing) Then
            MsgBox("Devi selezionare una bolla!", MsgBoxStyle.Information)
            Exit Sub
        End If

        CodBolla = DBGBolle.CurrentRow.Cells("Codice").Value
        ' The language picked in frmScegliLingua is passed straight to the print form.
        Lingua = frmScegliLingua.avvia
        r = MsgBox("Vuoi stampare i dettagli ? ", MsgBoxStyle.YesNo)
        ' Yes prints with details using report code "BL", and No uses "BLS". frmStampa is reset
        ' first so each print starts from a fresh instance.
        If (r = MsgBoxResult.Yes) Then
            frmStampa = Nothing
            frmStampa.avvia(CodBolla, "BL", Nothing, Nothing, Lingua, Nothing)

        Else
            frmStampa = Nothing
            frmStampa.avvia(CodBolla, "BLS", Nothing, Nothing, Lingua, Nothing)
        End If
    End Sub

    Private Sub btnConferme_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConferme.Click
        Dim ListaBolle As List(Of Integer)

        ' frmSceltaBolle.avvia returns the chosen note codes. Only a non-empty list reaches
        ' frmMain.GeneraConferma.
        ListaBolle = frmSceltaBolle.avvia

        If (ListaBolle.Count > 0) Then

            frmMain.GeneraConferma(ListaBolle)
        Else
            MsgBox("Devi selezionare almeno una bolla!", MsgBoxStyle.Information)
        End If

    End Sub
End Class
