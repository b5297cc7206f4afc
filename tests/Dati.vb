Imports System.Data.SqlClient

''' <summary>
''' Puts a test's rows into the program's database and reads them back, on a connection of its own
''' with the program's connection string; values go in as @p0, @p1...
''' </summary>
Public Module Dati

    Public Sub Esegui(ByVal sql As String, ByVal ParamArray valori() As Object)
        Valore(sql, valori)
    End Sub

    Public Function Valore(ByVal sql As String, ByVal ParamArray valori() As Object) As Object
        Using cnn As New SqlConnection(GestioneProduzione.My.MySettings.Default.StringConnection)
            Dim cmd As New SqlCommand(sql, cnn)
            For i As Integer = 0 To valori.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            cnn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
