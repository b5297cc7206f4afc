''' <summary>
''' Starts the program once for all tests, as its own start does: the main form's default instance
''' shown, whose Load creates the connections and the commands.
''' </summary>
Public Module Avvio

    Public Function FinestraPrincipale() As frmMain
        Dim principale As frmMain = GestioneProduzione.My.MyProject.Forms.frmMain
        If Not principale.Visible Then principale.Show()
        Return principale
    End Function

End Module
