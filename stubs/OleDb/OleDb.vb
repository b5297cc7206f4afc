' Stand-in for the Access (Jet) provider of System.Data.OleDb, used on this machine only.
' Mono throws NotImplementedException from New OleDbConnection, so the program's build compiles
' this file in on non-Windows systems: the types and members the program calls, handing every
' statement on to a SQLite file at the path the connection string names (Mono.Data.Sqlite).
' Parameters are bound by position, as OleDb does.

Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        Currency = 6
        VarChar = 200
    End Enum

    Public Class OleDbConnection

        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim percorso As String = ""
            For Each parte As String In connectionString.Split(";"c)
                If parte.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then percorso = parte.Trim().Substring(12)
            Next
            Sqlite = New SqliteConnection("Data Source=" & percorso.Replace("\"c, IO.Path.DirectorySeparatorChar))
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    ' Only the value is kept: OleDb binds by position, and SQLite takes the value's own type.
    Public Class OleDbParameter
        Public Value As Object

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, Optional ByVal size As Integer = 0)
        End Sub
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New Collections.Generic.List(Of OleDbParameter)

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ' Each @name of the text takes the value of the parameter in the same position.
        Private Function crea() As SqliteCommand
            Dim cmd As New SqliteCommand(Connection.Sqlite)
            Dim posizione As Integer = 0
            cmd.CommandText = Text.RegularExpressions.Regex.Replace(CommandText, "@\w+", Function(m)
                                                                                              posizione += 1
                                                                                              Return "@p" & posizione
                                                                                          End Function)
            For i As Integer = 0 To Parameters.Count - 1
                cmd.Parameters.AddWithValue("@p" & (i + 1), If(Parameters(i).Value, DBNull.Value))
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = crea()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(crea().ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly lettore As SqliteDataReader

        Friend Sub New(ByVal lettore As SqliteDataReader)
            Me.lettore = lettore
        End Sub

        Public Function Read() As Boolean
            Return lettore.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return lettore(name)
            End Get
        End Property

        Public Sub Close()
            lettore.Close()
        End Sub
    End Class

End Namespace
