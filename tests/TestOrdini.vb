Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' Ordini from the toolbar: order 110001, put in as the order entry does, validated in
''' frmConvalidaOrdine from the list.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestOrdini

    ''' <summary>
    ''' Builds order 110001 straight in the database with the library's own insert commands, then
    ''' runs the UI: the Ordini list opened from the toolbar, the order selected, and
    ''' frmConvalidaOrdine opened with btnConvalida. The handler queued for the validation form
    ''' changes the second row before pressing OK. The test then checks the saved row in
    ''' MovimentoOrdine and the row shown in the list's detail grid. The commands run on Cnn(0),
    ''' which is opened and closed around each block of database work, and the data must be in place
    ''' before the list is opened so that it appears there.
    ''' </summary>
    <Test>
    Public Sub UnaRigaCambiataInConvalidaVieneSalvata()
        Dim principale As frmMain = Avvio.FinestraPrincipale()
        Cnn(0).Open()
        cmdAggiungiTestataOrdine.Parameters.Item("@IDOrdineT").Value = 110001
        cmdAggiungiTestataOrdine.Parameters.Item("@TipoOrdine").Value = "ORDINE"
        cmdAggiungiTestataOrdine.Parameters.Item("@NumeroOrdine").Value = 1
        cmdAggiungiTestataOrdine.Parameters.Item("@Cliente").Value = "ORC1"
        cmdAggiungiTestataOrdine.Parameters.Item("@Sede").Value = "S1"
        cmdAggiungiTestataOrdine.Parameters.Item("@TipoUtente").Value = 0
        ' These header fields only need to be set; each gets an empty string.
        For Each nome As String In {"@CodAgente", "@Provvigione", "@CodPagamento", "@ScontoOrdine", "@CodSpedizioneMerce", "@CodConsegna", "@CodZona", "@FasciaPrezzo"}
            cmdAggiungiTestataOrdine.Parameters.Item(nome).Value = ""
        Next
        cmdAggiungiTestataOrdine.Parameters.Item("@RifCommessa").Value = 0
        cmdAggiungiTestataOrdine.Parameters.Item("@RifOrdine").Value = 0
        cmdAggiungiTestataOrdine.Parameters.Item("@DataPrev").Value = Today
        cmdAggiungiTestataOrdine.Parameters.Item("@Data").Value = Today
        cmdAggiungiTestataOrdine.Parameters.Item("@DataSped").Value = Today
        cmdAggiungiTestataOrdine.ExecuteNonQuery()
        ' Two detail rows: IDOrdineD 110001 with OR01 and QtaOrdi 10, and IDOrdineD 110002 with
        ' OR02 and QtaOrdi 20, both in state ORDINATO.
        For i As Integer = 1 To 2
            cmdAggiungiMovimentoOrdine.Parameters.Item("@IDOrdineD").Value = 110000 + i
            cmdAggiungiMovimentoOrdine.Parameters.Item("@IDOrdineT").Value = 110001
            cmdAggiungiMovimentoOrdine.Parameters.Item("@Codice").Value = "OR0" & i
            cmdAggiungiMovimentoOrdine.Parameters.Item("@QtaOrdi").Value = 10 * i
            cmdAggiungiMovimentoOrdine.Parameters.Item("@QtaCons").Value = 0
            cmdAggiungiMovimentoOrdine.Parameters.Item("@Sconto").Value = ""
            cmdAggiungiMovimentoOrdine.Parameters.Item("@Prezzo").Value = 5
            cmdAggiungiMovimentoOrdine.Parameters.Item("@Stato").Value = "ORDINATO"
            cmdAggiungiMovimentoOrdine.Parameters.Item("@DataPrev").Value = Today
            cmdAggiungiMovimentoOrdine.Parameters.Item("@FasciaPrezzo").Value = "0"
            cmdAggiungiMovimentoOrdine.Parameters.Item("@DataSped").Value = Today
            cmdAggiungiMovimentoOrdine.ExecuteNonQuery()
        Next
        Cnn(0).Close()

        ' The list is read from the default form instance that the toolbar button fills.
        principale.ToolStripButton2.PerformClick()
        Dim elenco As frmOrdini = GestioneProduzione.My.MyProject.Forms.frmOrdini
        For Each riga As DataGridViewRow In elenco.DBGOrdini.Rows
            ' Making a cell of the order's row current is what selects order 110001 for
            ' btnConvalida.
            If riga.Cells("IDOrdineT").Value = 110001 Then elenco.DBGOrdini.CurrentCell = riga.Cells("Cliente")
        Next
        ' Queued before btnConvalida is clicked, since that click is what opens the validation
        ' form.
        Dialoghi.Quando(Of frmConvalidaOrdine)(Sub(f)
                                                   For Each riga As DataGridViewRow In f.GridEX1.Rows
                                                       ' QtaOrdi 20 matches only OR02 (i = 2), so only that
                                                       ' row changes: to 15 and DA PRODURRE.
                                                       If riga.Cells("QtaOrdi").Value = 20 Then
                                                           riga.Cells("QtaOrdi").Value = 15
                                                           riga.Cells("Stato").Value = "DA PRODURRE"
                                                       End If
                                                   Next
                                                   f.btnOK.PerformClick()
                                               End Sub)
        elenco.btnConvalida.PerformClick()

        Cnn(0).Open()
        ' Reads the changed row back from the database, independently of what the form shows.
        Dim cmd As New SqlClient.SqlCommand("SELECT QtaOrdi, Stato FROM MovimentoOrdine WHERE IDOrdineD = 110002", Cnn(0))
        Dim dtr As SqlClient.SqlDataReader = cmd.ExecuteReader
        dtr.Read()
        Assert.That(dtr.Item("QtaOrdi"), Iz.EqualTo(15))
        Assert.That(dtr.Item("Stato"), Iz.EqualTo("DA PRODURRE"))
        dtr.Close()
        Cnn(0).Close()
        ' Codes, quantities and states are joined into strings so the grid content can be compared
        ' in one assertion.
        Dim mostrati As New List(Of String)
        For Each riga As DataGridViewRow In elenco.DBGRigheOrdine.Rows
            mostrati.Add(riga.Cells("Codice").Value & " " & riga.Cells("QtaOrdi").Value & " " & riga.Cells("Stato").Value)
        Next
        ' EquivalentTo ignores row order; OR01 must still be unchanged while OR02 shows the values
        ' saved in validation.
        Assert.That(mostrati, Iz.EquivalentTo({"OR01 10 ORDINATO", "OR02 15 DA PRODURRE"}))
        ' Closes the list so that the next test that uses frmOrdini does not reuse this open
        ' instance.
        elenco.Close()
    End Sub

End Class
