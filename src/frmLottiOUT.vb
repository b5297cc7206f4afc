' Lists production lots from the LottoOUT table in a grid and runs the actions to create, edit,
' delete, print and sub-process them. aggiornaDBG is the central refresh. It picks a query from
' two main-menu flags, reloads the grid, restores the previously selected lot and highlights rows
' with little remaining quantity. Every action calls it after its dialog returns, and so does the
' Activated event. Each database step opens Cnn(0) or Cnn(1) and closes it again, so a step must
' begin with its connection closed, because opening an already open SqlConnection throws.
Imports System.Data.SqlClient
Imports PRIRIMEXLibrary

Public Class frmLottiOUT

    Public Sub aggiornaDBG()
        ' This initial adapter is always replaced, because the four branches below cover every
        ' combination of the two flags.
        Dim Dad As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(cmdLeggiLottiOUT)
        Dim Dt As New DataTable
        Dim CodiceLotto As String

        ' The two menu flags give four queries. The three inline ones keep only lots produced in
        ' the last 365 days, add Chiuso = 0 when StatoChiuso is checked, and add QuantitaResidua
        ' <> 0 when QuantitaResidueNulle is checked.
        If Not frmMain.QuantitaResidueNulleToolStripMenuItem.Checked And Not frmMain.StatoChiusoToolStripMenuItem.Checked Then
            ' With neither flag checked, the prebuilt command is used instead of an inline query.
            Dad = New SqlClient.SqlDataAdapter(cmdLeggiLottiOUT)

        ElseIf Not frmMain.QuantitaResidueNulleToolStripMenuItem.Checked And frmMain.StatoChiusoToolStripMenuItem.Checked Then
            ' DataScad treats DataScadenza as a number of days added to DataProduzione: a lot
            ' produced on the 1st with DataScadenza 10 shows a DataScad of the 11th.
            Dad = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT CodiceLotto, DataProduzione, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, DataScadenza, dateadd(dd,cast(DataScadenza as int),DataProduzione) as DataScad, Quantita, Prezzo, Pezzi, QuantitaResidua, TipologiaProduzione, Glassatura, Temperatura, Additivi, Colli, Note FROM LottoOUT WHERE ( Chiuso = 0  AND DataProduzione >= dateadd(dd,-365,getdate()) )  ORDER BY CodiceLotto ", Connessione.Cnn(0)))

        ElseIf frmMain.QuantitaResidueNulleToolStripMenuItem.Checked And frmMain.StatoChiusoToolStripMenuItem.Checked Then
            Dad = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT CodiceLotto, DataProduzione, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, DataScadenza, dateadd(dd,cast(DataScadenza as int),DataProduzione) as DataScad ,Quantita, Prezzo, Pezzi, QuantitaResidua, TipologiaProduzione, Glassatura, Temperatura, Additivi, Colli, Note FROM LottoOUT WHERE ( Chiuso = 0 AND QuantitaResidua <> 0 AND DataProduzione >= dateadd(dd,-365,getdate()) ) ORDER BY CodiceLotto ", Connessione.Cnn(0)))

        ElseIf frmMain.QuantitaResidueNulleToolStripMenuItem.Checked And Not frmMain.StatoChiusoToolStripMenuItem.Checked Then
            Dad = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT CodiceLotto, DataProduzione, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, DataScadenza, dateadd(dd,cast(DataScadenza as int),DataProduzione) as DataScad ,Quantita, Prezzo, Pezzi, QuantitaResidua, TipologiaProduzione, Glassatura, Temperatura, Additivi, Colli, Note FROM LottoOUT WHERE ( QuantitaResidua <> 0 AND DataProduzione >= dateadd(dd,-365,getdate()) ) ORDER BY CodiceLotto ", Connessione.Cnn(0)))

        End If

        ' The selected lot code is read before Fill rebinds the grid, so that the same lot can be
        ' selected again afterwards.
        If DBGLottiOUT.CurrentRow Is Nothing Then
            CodiceLotto = ""
        Else
            CodiceLotto = DBGLottiOUT.CurrentRow.Cells("CodiceLotto").Value
        End If

        ' The connection is opened explicitly. Fill leaves an open connection open, so the Finally
        ' block is what closes it.
        Connessione.Cnn(0).Open()
        Try
            Dad.Fill(Dt)
            ' Binding the DefaultView makes DataSource a DataView, which later code sorts,
            ' searches and filters. A fresh view also drops any description filter set from the
            ' search box.
            DBGLottiOUT.DataSource = Dt.DefaultView
        Finally
            Connessione.Cnn(0).Close()
        End Try

        If CodiceLotto <> "" Then
            Dim r As Long

            ' DataView.Find searches on the Sort key and returns the row's index in the sorted
            ' view, or -1. Since the grid shows the view's rows in that order, the index also
            ' addresses the grid row.
            DBGLottiOUT.DataSource.sort = "CodiceLotto"
            r = DBGLottiOUT.DataSource.find(CodiceLotto)

            If r <> -1 Then
                DBGLottiOUT.Rows(CInt(r)).Selected = True
                DBGLottiOUT.CurrentCell = DBGLottiOUT.Rows(r).Cells(0)

            End If
        End If
        ' The column layout is reapplied after each bind, because the grid receives a new table
        ' every time.
        DBGLottiOUT.Columns("CodiceArticolo").Visible = False
        DBGLottiOUT.Columns("DataScad").Visible = True
        DBGLottiOUT.Columns("DataScadenza").Visible = False
        DBGLottiOUT.Columns("Prezzo").Visible = False
        DBGLottiOUT.Columns("NomeItaliano").Visible = False
        DBGLottiOUT.Columns("NomeLatino").Visible = False
        DBGLottiOUT.Columns("Pezzi").Visible = False
        DBGLottiOUT.Columns("TipologiaProduzione").Visible = False
        DBGLottiOUT.Columns("Glassatura").Visible = True
        DBGLottiOUT.Columns("Temperatura").Visible = False
        DBGLottiOUT.Columns("Additivi").Visible = True

        DBGLottiOUT.Columns("CodiceLotto").Width = 100
        DBGLottiOUT.Columns("DataProduzione").Width = 90
        DBGLottiOUT.Columns("Articolo").Width = 350
        DBGLottiOUT.Columns("Quantita").Width = 90
        DBGLottiOUT.Columns("QuantitaResidua").Width = 90
        DBGLottiOUT.Columns("Colli").Width = 50
        DBGLottiOUT.Columns("Note").Width = 350
        ' Highlighting must run after binding, because it reads the values from the grid rows.
        segnalaRighePocoPesanti()
        DBGLottiOUT.Refresh()
    End Sub

    ''' <summary>
    ''' Colors a row when its remaining quantity, as a whole percentage of Quantita, is at or below
    ''' the alarm setting. For example, Quantita 200 and QuantitaResidua 30 give 15, which is
    ''' colored when the setting is 20. Rows with Quantita 0 are skipped to avoid dividing by zero.
    ''' </summary>
    Private Sub segnalaRighePocoPesanti()
        For ii As Long = 0 To DBGLottiOUT.RowCount - 1
            If DBGLottiOUT.Rows(ii).Cells("Quantita").Value <> 0 Then
                If CInt(DBGLottiOUT.Rows(ii).Cells("QuantitaResidua").Value * 100 / DBGLottiOUT.Rows(ii).Cells("Quantita").Value) <= My.Settings.PercentualeAllarmeQuantitaResidua Then
                    DBGLottiOUT.Rows(ii).DefaultCellStyle.BackColor = My.Settings.ColoreAllarme
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, including when a dialog closes, so the
    ''' grid is reloaded and the form maximized each time.
    ''' </summary>
    Private Sub frmLottiOUT_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized

        aggiornaDBG()

    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
' RIPETI restarts the flow. A zero quantity sends the user back to choosing an input lot, while an
' empty lot choice ends with a warning.
RIPETI:

        Dim LottoIN As String
        Dim Quantita As Decimal

        frmScegliLottoIN = Nothing
        LottoIN = frmScegliLottoIN.avvia()
        If LottoIN <> "" Then
            frmQuantita = Nothing
            ' The quantity is requested in "IN" mode for the chosen input lot.
            Quantita = frmQuantita.avvia(LottoIN, "IN")

            If Quantita = 0 Then GoTo RIPETI

            frmADDLottoOUT = Nothing
            ' An empty lot code with the second argument True opens the editor for a new lot,
            ' linked to the chosen input lot and quantity.
            frmADDLottoOUT.avvia("", True, False, LottoIN, Quantita, False, False, 0)
            aggiornaDBG()
        Else
            MsgBox("Non puoi creare un lotto produzione senza associarlo ad un lotto in ingresso!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        bottoneModifica()
    End Sub

    ''' <summary>
    ''' Shared by the Modifica button and a double-click on the grid. It opens the editor on the
    ''' selected lot's code and then reloads the grid.
    ''' </summary>
    Private Sub bottoneModifica()
        If DBGLottiOUT.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
        Else

            Dim CodiceLotto As String

            CodiceLotto = CStr(DBGLottiOUT.CurrentRow.Cells("CodiceLotto").Value)


            ' cerco il lotto in produzione nel db  e carico i dati nella form frmAddLottoOUT


            frmADDLottoOUT = Nothing
            frmADDLottoOUT.avvia(CodiceLotto, False, False, "", 0, False, False, 0)

            aggiornaDBG()


        End If

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub DBGLottiOUT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGLottiOUT.DoubleClick
        bottoneModifica()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles the article description box. Pressing Enter filters the bound
    ''' view to rows whose Articolo contains the typed text. The filter stays in place until
    ''' aggiornaDBG binds a new view.
    ''' </summary>
    Private Sub TSCodiceLottoOUT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizioneArticolo.KeyPress

        Dim dv As DataView


        If e.KeyChar = vbCr Then

            dv = DBGLottiOUT.DataSource

            ' Turning off the default sort keeps the CodiceLotto sort set by aggiornaDBG.
            dv.ApplyDefaultSort = False

            ' Single quotes are doubled so that the text stays one RowFilter literal: typing o'x
            ' gives Articolo LIKE '*o''x*'.
            dv.RowFilter = "Articolo LIKE '*" + TSDescrizioneArticolo.Text.Replace("'", "''") + "*'"


        End If

    End Sub


    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click

        ' cancello il lotto in produzione e tutte le sue associazioni, pulisco la tabella dalle eventuali associazioni senza lottoIN

        Dim CodiceLotto As String
        Dim ii As Long
        Dim lottiIN As New List(Of String)
        Dim Dtr As SqlDataReader
        If DBGLottiOUT.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
        Else

            CodiceLotto = CStr(DBGLottiOUT.CurrentRow.Cells("CodiceLotto").Value)

            ' Deletion checks run in order: exported movements, sub-processing, user confirmation,
            ' then movements in delivery notes. Any failing check exits before anything is
            ' deleted.
            If possoModificareMovimento("", "", CodiceLotto) = False Then
                MsgBox("Il lotto non può subire modifiche in quanto i suoi movimenti sono gia esportati!")
                Exit Sub
            End If

            'controllo che non abbia sottolavorazioni
            Connessione.Cnn(0).Open()
            cmdHaSottoLavorazioni_OUT.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            Dim SottoLavorazioni As Object = cmdHaSottoLavorazioni_OUT.ExecuteScalar
            Connessione.Cnn(0).Close()
            ' SottoLavorazioni is an Object, so this comparison is resolved at run time against
            ' the scalar the command returned.
            If SottoLavorazioni > 0 Then
                MsgBox("Il lotto presenta sottolavorazioni e non può essere cancellato!")
                Exit Sub
            End If
            If MsgBox("Vuoi davvero eliminare il Lotto e le sue associazioni?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then


                Connessione.Cnn(0).Open()
                cmdLeggiMovimentiConCodiceLottoOUT.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                Dim NumeroMovimenti As Long = cmdLeggiMovimentiConCodiceLottoOUT.ExecuteScalar
                Connessione.Cnn(0).Close()
                If NumeroMovimenti <> 0 Then
                    MsgBox("Inpossibile eliminare il Lotto: esistono movimenti in bolla associati!", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' The associated input lots are collected before the transaction, because the
                ' transaction deletes the associations that link them.
                lottiIN.Clear()

                ' Cnn(1) is used for the reader, and it is closed before the transaction starts on
                ' Cnn(0).
                Connessione.Cnn(1).Open()
                cmdLottiINAssociati.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                Dtr = cmdLottiINAssociati.ExecuteReader
                While Dtr.Read
                    lottiIN.Add(CStr(Dtr("CodiceLotto")))
                End While

                Dtr.Close()
                Connessione.Cnn(1).Close()

                Connessione.Cnn(0).Open()

                Try
                    ' All deletions share one transaction on Cnn(0). A failed deletion or commit is
                    ' rolled back and shown, and the connection is closed in every case.
                    TransactionReadCommitted = Connessione.Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

                    'CANCELLAZIONE LOTTO
                    cmdCancellaLottoOUT.Transaction = TransactionReadCommitted
                    cmdCancellaLottoOUT.Parameters("@CodiceLotto").Value = CodiceLotto
                    cmdCancellaLottoOUT.ExecuteNonQuery()

                    'CANCELLAZIONE ASSOCIAZIONI LOTTO
                    cmdCancellaAssociazioniLotto.Transaction = TransactionReadCommitted
                    cmdCancellaAssociazioniLotto.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                    cmdCancellaAssociazioniLotto.ExecuteNonQuery()

                    'CANCELLAZIONE ASSOCIAZIONI LOTTOOUT
                    cmdCancellaAssociazioniLottoOUT.Transaction = TransactionReadCommitted
                    cmdCancellaAssociazioniLottoOUT.Parameters("@CodiceLottoOUTAssociato").Value = CodiceLotto
                    cmdCancellaAssociazioniLottoOUT.ExecuteNonQuery()

                    'CANCELLAZIONE MOVIMENTI LOTTO
                    cmdCancellaMovimentiAssociazioneCodiceOUT.Transaction = TransactionReadCommitted
                    cmdCancellaMovimentiAssociazioneCodiceOUT.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                    cmdCancellaMovimentiAssociazioneCodiceOUT.ExecuteNonQuery()

                    cmdCancellaEtichetta.Transaction = TransactionReadCommitted
                    cmdCancellaEtichetta.Parameters("@CodiceLotto").Value = CodiceLotto
                    cmdCancellaEtichetta.ExecuteNonQuery()

                    cmdCancellaIngredienti.Transaction = TransactionReadCommitted
                    cmdCancellaIngredienti.Parameters("@CodiceLotto").Value = CodiceLotto
                    cmdCancellaIngredienti.ExecuteNonQuery()

                    TransactionReadCommitted.Commit()
                Catch ex As Exception
                    MsgBox("Errore nella cancellazione del LottoOUT : " & ex.Message)
                    Try
                        ' The rollback has its own Try because it can also fail. Its error is
                        ' ignored, so that the Finally block still closes the connection.
                        TransactionReadCommitted.Rollback()
                    Catch ex1 As Exception

                    End Try
                Finally
                    Connessione.Cnn(0).Close()
                End Try

            End If
            ' Each input lot that was linked to the deleted lot has its remaining quantity
            ' recomputed. This runs whether the transaction committed or rolled back. If the user
            ' answered No, the list is empty and nothing runs.
            For ii = 0 To lottiIN.Count - 1
                settaQuantitaResiduaLottoIN(lottiIN(CInt(ii)))
            Next

            aggiornaDBG()

        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If DBGLottiOUT.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
        Else
            Dim CodiceLotto As String

            CodiceLotto = CStr(DBGLottiOUT.CurrentRow.Cells("CodiceLotto").Value)


            frmStampa = Nothing
            ' Opens the print form for the selected lot in "SC" mode with the "Default" option.
            frmStampa.avvia(CodiceLotto, "SC", Nothing, Nothing, "Default", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Starts a sub-processing of the selected production lot. The quantity is requested in "OUT"
    ''' mode, and a zero quantity cancels.
    ''' </summary>
    Private Sub btnNuovaLavorazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaLavorazione.Click
        If DBGLottiOUT.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
        Else
            Dim CodiceLottoOUT As String
            Dim Quantita As Decimal

            CodiceLottoOUT = CStr(DBGLottiOUT.CurrentRow.Cells("CodiceLotto").Value)

            frmQuantita = Nothing
            Quantita = frmQuantita.avvia(CodiceLottoOUT, "OUT")


            If Quantita = 0 Then Exit Sub

            frmADDLottoOUT = Nothing
            ' The selected lot code and the chosen quantity are passed as the source of the new
            ' processing, with no input lot.
            frmADDLottoOUT.avvia(CodiceLottoOUT, True, True, "", 0, False, True, Quantita)

            aggiornaDBG()
        End If

    End Sub
End Class
