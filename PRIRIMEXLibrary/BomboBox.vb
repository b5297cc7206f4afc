Imports System.Data.SqlClient

''' <summary>
''' A ComboBox that fills itself from its query PRIRIMEX_SQL (columns PRIRIMEX_NomeCampoID and
''' Descrizione) or, when PRIRIMEX_Tabella is False, from the Desvar rows of its PRIRIMEX_Chiave, with
''' an empty first item when PRIRIMEX_ValoreVuoto. It is set and read by value: the ID when
''' PRIRIMEX_GetValore is True, the description otherwise. frmModificaDesVar edits the rows of its
''' PRIRIMEX_SQLfrmModifica, whose PRIRIMEX_MascheraModifica column the database fills.
''' </summary>
Public Class BomboBox
    Inherits ComboBox

    Public Property PRIRIMEX_Chiave As String
    Public Property PRIRIMEX_GetValore As Boolean
    Public Property PRIRIMEX_MascheraModifica As String
    Public Property PRIRIMEX_NomeCampoID As String = "ID"
    Public Property PRIRIMEX_RifNomeCampoTabella As String
    Public Property PRIRIMEX_SQL As String
    Public Property PRIRIMEX_SQLfrmModifica As String
    Public Property PRIRIMEX_Tabella As Boolean
    Public Property PRIRIMEX_ValoreVuoto As Boolean

    Public Class Elemento
        Public Property Valore As Object
        Public Property Descrizione As String

        Public Overrides Function ToString() As String
            Return Descrizione
        End Function
    End Class

    Public Sub PRIRIMEX_LoadBomboBox()
        Items.Clear()
        If PRIRIMEX_ValoreVuoto Then Items.Add(New Elemento With {.Valore = "", .Descrizione = ""})
        Using cnn As New SqlConnection(Connessione.Cnn(0).ConnectionString)
            Dim cmd As New SqlCommand(PRIRIMEX_SQL, cnn)
            If Not PRIRIMEX_Tabella Then
                cmd.CommandText = "SELECT ID, Descrizione FROM Desvar WHERE Chiave = @Chiave ORDER BY Descrizione"
                cmd.Parameters.AddWithValue("@Chiave", PRIRIMEX_Chiave)
            End If
            cnn.Open()
            Using reader As SqlDataReader = cmd.ExecuteReader
                While reader.Read
                    Items.Add(New Elemento With {.Valore = reader(PRIRIMEX_NomeCampoID), .Descrizione = reader("Descrizione").ToString})
                End While
            End Using
        End Using
    End Sub

    Public Sub PRIRIMEX_SetValoreBomboBox(ByVal Valore As Object)
        For Each elemento As Elemento In Items
            If Convert.ToString(If(PRIRIMEX_GetValore, elemento.Valore, elemento.Descrizione)) = Convert.ToString(Valore) Then
                SelectedItem = elemento
                Return
            End If
        Next
        SelectedIndex = -1
        If DropDownStyle <> ComboBoxStyle.DropDownList Then Text = Convert.ToString(Valore)
    End Sub

    ''' <summary>
    ''' ValoreNullo is returned when no item is chosen (the typed text, for a description).
    ''' </summary>
    Public Function PRIRIMEX_GetValoreBomboBox(ByVal ValoreNullo As Object) As Object
        If SelectedItem Is Nothing Then Return If(PRIRIMEX_GetValore OrElse Text = "", ValoreNullo, Text)
        Return If(PRIRIMEX_GetValore, SelectedItem.Valore, SelectedItem.Descrizione)
    End Function

End Class
