' Stand-in for SQL Server used on this machine: a TDS server on localhost that hands every statement
' to PostgreSQL, so that the program's own System.Data.SqlClient code runs unchanged. Each SQL Server
' database is a PostgreSQL schema of one PostgreSQL database.
'   SqlServerStandIn --port 14330 --pg "<Npgsql connection string>"
'                    [--reset <Database>] [--load <Database> <file.sql>]...
' --reset drops and recreates the database's schema; --load runs a T-SQL file (batches separated by
' lines GO) in the database, before listening.

Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Npgsql

Module Program

    Public StringaPg As String

    Sub Main(ByVal args As String())
        Dim porta As Integer = 14330
        Dim operazioni As New List(Of String())
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "--port" : porta = CInt(args(i + 1)) : i += 1
                Case "--pg" : StringaPg = args(i + 1) : i += 1
                Case "--reset" : operazioni.Add({args(i + 1)}) : i += 1
                Case "--load" : operazioni.Add({args(i + 1), args(i + 2)}) : i += 2
            End Select
            i += 1
        End While

        Using cnn As New NpgsqlConnection(StringaPg)
            cnn.Open()
            Traduttore.Prepara(cnn)
            For Each op As String() In operazioni
                If op.Length = 1 Then
                    Traduttore.Azzera(cnn, op(0).ToLowerInvariant())
                Else
                    Carica(cnn, op(0), op(1))
                End If
            Next
        End Using

        Dim ascoltatori As New List(Of TcpListener) From {New TcpListener(IPAddress.Loopback, porta)}
        If Socket.OSSupportsIPv6 Then ascoltatori.Add(New TcpListener(IPAddress.IPv6Loopback, porta))
        For Each ascoltatore As TcpListener In ascoltatori
            ascoltatore.Start()
            Dim a As TcpListener = ascoltatore
            Dim t As New Thread(Sub()
                                    While True
                                        Dim client As TcpClient = a.AcceptTcpClient()
                                        Dim c As New Thread(Sub() Call New Connessione(client).Esegui())
                                        c.IsBackground = True
                                        c.Start()
                                    End While
                                End Sub)
            t.Start()
        Next
        Console.WriteLine("listening on " & porta)
    End Sub

    ''' <summary>Runs a T-SQL file in a database, batch by batch.</summary>
    Sub Carica(ByVal cnn As NpgsqlConnection, ByVal database As String, ByVal file As String)
        Dim schema As String = database.ToLowerInvariant()
        Using cmd As New NpgsqlCommand("SET search_path TO " & schema & ", public", cnn)
            cmd.ExecuteNonQuery()
        End Using
        For Each batch As String In Text.RegularExpressions.Regex.Split(IO.File.ReadAllText(file), "^\s*GO\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
            If batch.Trim() = "" Then Continue For
            Dim sql As String = Traduttore.Traduci(batch, New Dictionary(Of String, String), schema)
            If sql.Trim() = "" Then Continue For
            Try
                Using cmd As New NpgsqlCommand(sql, cnn)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Throw New Exception(file & ": " & ex.Message & vbLf & batch, ex)
            End Try
        Next
    End Sub

End Module
