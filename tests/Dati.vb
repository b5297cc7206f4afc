Imports System.Data.SqlClient

''' <summary>
''' Puts a test's rows into the program's database and reads them back, on a connection of its own
''' with the program's connection string.
''' </summary>
Public Module Dati

    Public Sub Esegui(ByVal sql As String)
        Using cnn As New SqlConnection(GestioneProduzione.My.MySettings.Default.StringConnection)
            cnn.Open()
            Call New SqlCommand(sql, cnn).ExecuteNonQuery()
        End Using
    End Sub

    Public Function Valore(ByVal sql As String) As Object
        Using cnn As New SqlConnection(GestioneProduzione.My.MySettings.Default.StringConnection)
            cnn.Open()
            Return New SqlCommand(sql, cnn).ExecuteScalar()
        End Using
    End Function

End Module
