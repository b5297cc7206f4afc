Imports PRIRIMEXLibrary.Connessione

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestDatabase

    ''' <summary>
    ''' Starts each test from the main window with the Dialoghi messages cleared, because the first
    ''' test compares the whole message list.
    ''' </summary>
    <SetUp>
    Public Sub Prepara()
        Avvio.FinestraPrincipale()
        Dialoghi.Azzera()
    End Sub

    <Test>
    Public Sub IlProgressivoDaCodiciConsecutiviFinoALPN()
        Dim primo As Long = Generale.assegnaProgressivo("Movimento")
        Assert.That(Generale.assegnaProgressivo("Movimento"), Iz.EqualTo(primo + 1))
        ' Sets the counter one below 999999999. The next call returns 999999999, and the call
        ' after that returns 0 with the "Codici esauriti!" message.
        Dati.Esegui("UPDATE Progressivo SET Movimento = 999999998 WHERE Codice = 1")
        Try
            Assert.That(Generale.assegnaProgressivo("Movimento"), Iz.EqualTo(999999999))
            Assert.That(Generale.assegnaProgressivo("Movimento"), Iz.EqualTo(0))
            Assert.That(Dialoghi.Messaggi, Iz.EqualTo(New String() {"Codici esauriti!"}))
        Finally
            ' Puts back primo+1, the last value handed out before the jump, so later calls carry
            ' on from primo+2.
            Dati.Esegui("UPDATE Progressivo SET Movimento = " & (primo + 1) & " WHERE Codice = 1")
        End Try
    End Sub

    ''' <summary>A read that fails on the shared connection leaves it closed for the next one.</summary>
    <Test>
    Public Sub UnaLetturaFallitaChiudeLaConnessione()
        ' The form must be shown so that clicking btnAssocia runs its handler.
        Dim nomi As New frmAssociaArticoli_Nomi
        ' Pairs each shared command with an action that executes it.
        Dim prove As New Dictionary(Of SqlClient.SqlCommand, TestDelegate) From {
            {Generale.cmdLeggiClienti, Sub() Call New frmClienti().aggiornaDBG()},
            {Generale.cmdCercaAssociazioneArticoloNomi, Sub() nomi.btnAssocia.PerformClick()}}
        nomi.Show()
        Try
            For Each prova As KeyValuePair(Of SqlClient.SqlCommand, TestDelegate) In prove
                Dim testo As String = prova.Key.CommandText
                ' A query on a nonexistent table makes the command fail. The Finally restores the
                ' text even if Assert.Catch fails, so later users of the shared command still
                ' work.
                prova.Key.CommandText = "SELECT Manca FROM Manca"
                Try
                    Assert.Catch(prova.Value)
                Finally
                    prova.Key.CommandText = testo
                End Try
                ' The original command text is passed as the assertion message to tell which
                ' command left the connection open.
                Assert.That(Cnn(0).State, Iz.EqualTo(ConnectionState.Closed), testo)
            Next
        Finally
            nomi.Close()
        End Try
    End Sub

    <Test>
    Public Sub UnUpdateFromCambiaSoloLeRigheDellArticolo()
        Dati.Esegui("INSERT INTO LottoOUT (CodiceLotto, CodiceArticolo, Quantita) VALUES ('DB-A', 'ART-A', 0)")
        Dati.Esegui("INSERT INTO LottoOUT (CodiceLotto, CodiceArticolo, Quantita) VALUES ('DB-B', 'ART-B', 0)")
        Dati.Esegui("INSERT INTO Ingredienti (CodiceLotto, Italiano) VALUES ('DB-A', 'vecchio')")
        Dati.Esegui("INSERT INTO Ingredienti (CodiceLotto, Italiano) VALUES ('DB-B', 'vecchio')")
        ' ExecuteNonQuery needs an open connection, so the test opens Cnn(0) and closes it itself.
        Cnn(0).Open()
        Generale.cmdAggiornaDescArtIngredienti.Parameters("@Italiano").Value = "Orata"
        Generale.cmdAggiornaDescArtIngredienti.Parameters("@Latino").Value = "Sparus aurata"
        Generale.cmdAggiornaDescArtIngredienti.Parameters("@CodiceArticolo").Value = "ART-A"
        ' One affected row: only DB-A's ingredient belongs to ART-A, and DB-B's keeps "vecchio".
        Assert.That(Generale.cmdAggiornaDescArtIngredienti.ExecuteNonQuery(), Iz.EqualTo(1))
        Cnn(0).Close()
        Assert.That(Dati.Valore("SELECT Latino FROM Ingredienti WHERE CodiceLotto = 'DB-A'"), Iz.EqualTo("Sparus aurata"))
        Assert.That(Dati.Valore("SELECT Italiano FROM Ingredienti WHERE CodiceLotto = 'DB-B'"), Iz.EqualTo("vecchio"))
    End Sub

End Class
