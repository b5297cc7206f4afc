Imports System.Data.SqlClient

''' <summary>
''' The main window's Strumenti and Impostazioni jobs, each run from its menu item on data made here.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestStrumenti

    Private principale As frmMain

    <SetUp>
    Public Sub Prepara()
        principale = Avvio.FinestraPrincipale()
        Dialoghi.Azzera()
    End Sub

    Private Shared Function Sql(ByVal testo As String, Optional ByVal export As Boolean = False) As Object
        Using cnn As New SqlConnection(If(export, GestioneProduzione.My.MySettings.Default.StrCnnDBExport, GestioneProduzione.My.MySettings.Default.StringConnection))
            cnn.Open()
            Return New SqlCommand(testo, cnn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Answers the next InputBox (a plain Form under Mono) with testo.</summary>
    Private Shared Sub Digita(ByVal testo As String)
        Dialoghi.Quando(Of Form)(Sub(f)
                                     f.Controls.OfType(Of TextBox)().First().Text = testo
                                     f.DialogResult = DialogResult.OK
                                 End Sub)
    End Sub

    '------------------------------- Strumenti -------------------------------

    <Test>
    Public Sub TraduzioneTerminiInserisceLeTraduzioni()
        Sql("DELETE FROM Traduzioni WHERE [Desc] = N'Orata'")
        Digita("Orata")
        Dialoghi.Quando(Of frmAddTraduzione)(Sub(f)
                                                  f.txtDescEN.Text = "Gilt-head bream"
                                                  f.txtDescDE.Text = "Goldbrasse"
                                                  f.txtDescSP.Text = "Dorada"
                                                  f.txtDescFR.Text = "Daurade"
                                                  f.btnConferma.PerformClick()
                                              End Sub)
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        Assert.That(Sql("SELECT DescFR FROM Traduzioni WHERE [Desc] = N'Orata'"), Iz.EqualTo("Daurade"))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiCambiaQuellaEsistente()
        Sql("DELETE FROM Traduzioni WHERE [Desc] = N'Spigola'")
        Sql("INSERT INTO Traduzioni ([Desc], DescEN, DescDE, DescSP, DescFR) VALUES (N'Spigola', N'Bass', N'Wolfsbarsch', N'Lubina', N'Bar')")
        Digita("Spigola")
        Dialoghi.Quando(Of frmAddTraduzione)(Sub(f)
                                                  f.txtDescEN.Text = "Sea bass"
                                                  f.btnConferma.PerformClick()
                                              End Sub)
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        Assert.That(Sql("SELECT COUNT(*) FROM Traduzioni WHERE [Desc] = N'Spigola'"), Iz.EqualTo(1))
        Assert.That(Sql("SELECT DescEN FROM Traduzioni WHERE [Desc] = N'Spigola'"), Iz.EqualTo("Sea bass"))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiCancellaDopoLaConferma()
        Sql("DELETE FROM Traduzioni WHERE [Desc] = N'Sogliola'")
        Sql("INSERT INTO Traduzioni ([Desc], DescEN, DescDE, DescSP, DescFR) VALUES (N'Sogliola', N'Sole', N'Seezunge', N'Lenguado', N'Sole')")
        Digita("Sogliola")
        Dialoghi.Quando(Of frmAddTraduzione)(Sub(f) f.btnCancella.PerformClick())
        Dialoghi.Rispondi(DialogResult.Yes)
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        Assert.That(Sql("SELECT COUNT(*) FROM Traduzioni WHERE [Desc] = N'Sogliola'"), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiSenzaTermineNonApreNulla()
        Dim righe As Object = Sql("SELECT COUNT(*) FROM Traduzioni")
        Digita("")
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        Assert.That(Application.OpenForms.OfType(Of frmAddTraduzione)().Any(Function(f) f.Visible), Iz.False)
        Assert.That(Sql("SELECT COUNT(*) FROM Traduzioni"), Iz.EqualTo(righe))
    End Sub

    <Test>
    Public Sub SyncMagoXPEsportaEMarcaInsieme()
        ' Under Mono the second connection cannot join the TransactionScope (no distributed
        ' transactions): the job reports the error and neither database changes. Elsewhere both do.
        Dim pendenti As Integer = Sql("SELECT COUNT(*) FROM EXP_Movimenti_View WHERE ( Esportata IS NULL or Esportata = 0 )")
        Dim esportati As Integer = Sql("SELECT COUNT(*) FROM EXP_Movimenti", True)
        principale.SyncMagoXPToolStripMenuItem.PerformClick()
        Dim nuovi As Integer = Sql("SELECT COUNT(*) FROM EXP_Movimenti", True) - esportati
        Dim marcati As Integer = pendenti - Sql("SELECT COUNT(*) FROM EXP_Movimenti_View WHERE ( Esportata IS NULL or Esportata = 0 )")
        Assert.That(nuovi, Iz.EqualTo(marcati))
        Assert.That(Dialoghi.Messaggi.Count, Iz.EqualTo(1))
    End Sub

    '------------------------------- Impostazioni -------------------------------

    <Test>
    Public Sub StampanteEtichetteMostraQuellaCorrente()
        principale.MagazzinoToolStripMenuItem.PerformClick()
        Assert.That(GestioneProduzione.My.MySettings.Default.LPTCorrente, Iz.EqualTo("LPTMagazzino"))
        Assert.That(principale.MagazzinoToolStripMenuItem.Checked And Not principale.UfficioToolStripMenuItem.Checked, Iz.True)
        principale.UfficioToolStripMenuItem.PerformClick()
        Assert.That(GestioneProduzione.My.MySettings.Default.LPTCorrente, Iz.EqualTo("LPTUfficio"))
        Assert.That(principale.UfficioToolStripMenuItem.Checked And Not principale.MagazzinoToolStripMenuItem.Checked, Iz.True)
    End Sub

    <Test>
    Public Sub FiltraLottiCambiaIlFiltro()
        Dim prima As Boolean = principale.StatoChiusoToolStripMenuItem.Checked
        principale.StatoChiusoToolStripMenuItem.PerformClick()
        Assert.That(principale.StatoChiusoToolStripMenuItem.Checked, Iz.Not.EqualTo(prima))
        principale.StatoChiusoToolStripMenuItem.PerformClick()
    End Sub

    <Test>
    Public Sub PercentualeAllarmeVieneSalvata()
        Dim prima As Integer = GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua
        Digita("25")
        principale.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.PerformClick()
        Assert.That(GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua, Iz.EqualTo(25))
        GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua = prima
    End Sub

    <Test>
    Public Sub PercentualeAllarmeNonNumericaERifiutata()
        Dim prima As Integer = GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua
        Digita("dieci")
        principale.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.PerformClick()
        Assert.That(Dialoghi.Messaggi, Has.Member("La percentuale deve essere un numero!"))
        Assert.That(GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua, Iz.EqualTo(prima))
    End Sub

End Class
