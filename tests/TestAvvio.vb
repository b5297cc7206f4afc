''' <summary>
''' Shows the main form once and checks that its Load created the shared commands, with
''' cmdCercaProgressivo on connection 1 and cmdLeggiLottiIN on connection 0.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestAvvio

    <Test>
    Public Sub LaFinestraPrincipaleCreaIComandi()
        Dim principale As frmMain = Avvio.FinestraPrincipale()
        Assert.That(principale.Visible, Iz.True)
        Assert.That(Generale.cmdCercaProgressivo, Iz.Not.Null)
        Assert.That(Generale.cmdCercaProgressivo.Connection, Iz.SameAs(PRIRIMEXLibrary.Connessione.Cnn(1)))
        Assert.That(Generale.cmdLeggiLottiIN.Connection, Iz.SameAs(PRIRIMEXLibrary.Connessione.Cnn(0)))
    End Sub

End Class
