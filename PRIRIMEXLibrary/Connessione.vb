Imports System.Data.SqlClient

''' <summary>
''' The program's two shared connections, Cnn(0) and Cnn(1). The program creates them at start from
''' its connection string; each caller opens and closes them around its use.
''' </summary>
Public Module Connessione

    Public Cnn(1) As SqlConnection

End Module
