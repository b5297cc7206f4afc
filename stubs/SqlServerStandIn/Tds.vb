' Part of the stand-in for SQL Server used on this machine: one client connection speaking TDS 7.4
' (PRELOGIN without encryption, LOGIN7, SQL batches, RPC sp_executesql, transaction requests,
' attention, MARS sessions over SMP). Each statement is translated by Traduttore and run on one
' PostgreSQL connection; results are read whole and sent as SQL Server types.

Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

Public Class Connessione

    Private ReadOnly client As TcpClient
    Private ReadOnly flusso As NetworkStream
    Private pg As NpgsqlConnection
    Private database As String = "master"
    Private dimensionePacchetto As Integer = 4096
    Private mars As Boolean = False
    Private fmtOnly As Boolean = False
    Private browse As Boolean = False
    Private transazione As Long = 0
    Private contatoreTransazioni As Long = 0
    ' MARS: per session, the message being received, the last sequence number received and sent.
    Private ReadOnly messaggi As New Dictionary(Of Integer, MemoryStream)
    Private ReadOnly ricevuti As New Dictionary(Of Integer, UInteger)
    Private ReadOnly inviati As New Dictionary(Of Integer, UInteger)
    Private Shared ReadOnly colonneTabelle As New Dictionary(Of String, Object())

    Public Sub New(ByVal client As TcpClient)
        Me.client = client
        client.NoDelay = True
        flusso = client.GetStream()
    End Sub

    Public Sub Esegui()
        Try
            While True
                Dim intestazione As Byte() = Leggi(1)
                If intestazione Is Nothing Then Exit While
                If intestazione(0) = &H53 Then
                    mars = True
                    RiceviSmp()
                Else
                    Dim resto As Byte() = Leggi(7)
                    If resto Is Nothing Then Exit While
                    Dim pacchetto As Byte() = intestazione.Concat(resto).ToArray()
                    Dim lunghezza As Integer = pacchetto(2) * 256 + pacchetto(3)
                    RiceviPacchetto(-1, pacchetto.Concat(Leggi(lunghezza - 8)).ToArray())
                End If
            End While
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        Finally
            client.Close()
            If pg IsNot Nothing Then pg.Dispose()
        End Try
    End Sub

    Private Function Leggi(ByVal n As Integer) As Byte()
        Dim buffer(n - 1) As Byte
        Dim letti As Integer = 0
        While letti < n
            Dim r As Integer = flusso.Read(buffer, letti, n - letti)
            If r = 0 Then Return Nothing
            letti += r
        End While
        Return buffer
    End Function

    ' SMP header: SMID, flags (SYN 1, ACK 2, FIN 4, DATA 8), session id, length, sequence, window.
    Private Sub RiceviSmp()
        Dim h As Byte() = Leggi(15)
        Dim flags As Byte = h(0)
        Dim sid As Integer = BitConverter.ToUInt16(h, 1)
        Dim lunghezza As Integer = BitConverter.ToInt32(h, 3)
        Dim sequenza As UInteger = BitConverter.ToUInt32(h, 7)
        Dim dati As Byte() = If(lunghezza > 16, Leggi(lunghezza - 16), New Byte() {})
        Select Case flags
            Case 1
                messaggi(sid) = New MemoryStream()
                ricevuti(sid) = 0
                inviati(sid) = 0
            Case 4
                messaggi.Remove(sid)
            Case 8
                ricevuti(sid) = sequenza
                If (dati(1) And 1) = 0 Then ScriviSmp(sid, 2, New Byte() {})
                RiceviPacchetto(sid, dati)
        End Select
    End Sub

    Private Sub ScriviSmp(ByVal sid As Integer, ByVal flags As Byte, ByVal dati As Byte())
        If flags = 8 Then inviati(sid) += 1UI
        Dim h As New MemoryStream()
        Dim w As New BinaryWriter(h)
        w.Write(CByte(&H53)) : w.Write(flags) : w.Write(CUShort(sid)) : w.Write(16 + dati.Length)
        w.Write(inviati(sid)) : w.Write(ricevuti(sid) + 4UI) : w.Write(dati)
        flusso.Write(h.ToArray(), 0, CInt(h.Length))
    End Sub

    ' TDS packet header: type, status (1 = end of message, 8 = reset connection), length, spid,
    ' packet id, window. The message is processed once its last packet arrives.
    Private ReadOnly attesa As New MemoryStream()

    Private Sub RiceviPacchetto(ByVal sid As Integer, ByVal pacchetto As Byte())
        Dim buffer As MemoryStream = If(sid < 0, attesa, messaggi(sid))
        buffer.Write(pacchetto, 8, pacchetto.Length - 8)
        If (pacchetto(1) And 1) = 0 Then Return
        Dim messaggio As Byte() = buffer.ToArray()
        buffer.SetLength(0)
        Dim risposta As New Risposta()
        If (pacchetto(1) And 8) <> 0 Then Azzera(risposta)
        Try
            Select Case pacchetto(0)
                Case &H12 : Prelogin(messaggio, risposta)
                Case &H10 : Login(messaggio, risposta)
                Case &H1 : Batch(Encoding.Unicode.GetString(messaggio, SaltaIntestazioni(messaggio), messaggio.Length - SaltaIntestazioni(messaggio)), New Dictionary(Of String, String), risposta, False)
                Case &H3 : Rpc(messaggio, risposta)
                Case &HE : RichiestaTransazione(messaggio, risposta)
                ' In this stub an attention only gets its acknowledgement: messages are handled
                ' one at a time on this thread, so the previous request has already run to the end
                ' and nothing is cancelled, unlike SQL Server, which stops the running request.
                Case &H6 : risposta.Done(&H20, 0, 0, &HFD)
            End Select
        Catch ex As Exception
            risposta.Errore(ex.Message)
            risposta.Done(2, 0, 0, &HFD)
        End Try
        Invia(sid, risposta.Dati())
    End Sub

    Private Sub Invia(ByVal sid As Integer, ByVal dati As Byte())
        Dim posizione As Integer = 0
        Dim numero As Byte = 1
        Do
            Dim n As Integer = Math.Min(dimensionePacchetto - 8, dati.Length - posizione)
            Dim pacchetto(n + 7) As Byte
            pacchetto(0) = 4
            pacchetto(1) = If(posizione + n >= dati.Length, CByte(1), CByte(0))
            pacchetto(2) = CByte((n + 8) >> 8) : pacchetto(3) = CByte((n + 8) And 255)
            pacchetto(5) = 51 : pacchetto(6) = numero
            Array.Copy(dati, posizione, pacchetto, 8, n)
            If sid < 0 Then flusso.Write(pacchetto, 0, pacchetto.Length) Else ScriviSmp(sid, 8, pacchetto)
            posizione += n
            numero = CByte((numero + 1) And 255)
        Loop While posizione < dati.Length
    End Sub

    Private Shared Function SaltaIntestazioni(ByVal m As Byte()) As Integer
        Return BitConverter.ToInt32(m, 0)
    End Function

    ' ---------------------------------------------------------------- login

    Private Sub Prelogin(ByVal m As Byte(), ByVal r As Risposta)
        Dim i As Integer = 0
        While m(i) <> &HFF
            If m(i) = 4 Then mars = m(m(i + 1) * 256 + m(i + 2)) = 1
            i += 5
        End While
        Dim opzioni As New List(Of Byte())
        opzioni.Add(New Byte() {15, 0, 7, 208, 0, 0})
        ' In this stub the reply to the encryption option is always the value for "encryption not
        ' supported", so no TLS handshake follows, unlike SQL Server, which can negotiate
        ' encryption.
        opzioni.Add(New Byte() {2})
        opzioni.Add(New Byte() {0})
        opzioni.Add(New Byte() {})
        opzioni.Add(New Byte() {If(mars, CByte(1), CByte(0))})
        Dim posizione As Integer = opzioni.Count * 5 + 1
        For k As Integer = 0 To opzioni.Count - 1
            r.W.Write(CByte(k))
            r.W.Write(CByte(posizione >> 8)) : r.W.Write(CByte(posizione And 255))
            r.W.Write(CByte(0)) : r.W.Write(CByte(opzioni(k).Length))
            posizione += opzioni(k).Length
        Next
        r.W.Write(CByte(&HFF))
        For Each o As Byte() In opzioni
            r.W.Write(o)
        Next
        mars = False
    End Sub

    ''' <summary>
    ''' In this stub no user name or password is read or checked: any LOGIN7 opens a PostgreSQL
    ''' connection and gets a LOGINACK, unlike SQL Server, which authenticates the login.
    ''' </summary>
    Private Sub Login(ByVal m As Byte(), ByVal r As Risposta)
        Dim dimensione As Integer = BitConverter.ToInt32(m, 8)
        Dim posizione As Integer = BitConverter.ToUInt16(m, 68)
        Dim lunghezza As Integer = BitConverter.ToUInt16(m, 70)
        Dim db As String = Encoding.Unicode.GetString(m, posizione, lunghezza * 2)
        pg = New NpgsqlConnection(Program.StringaPg)
        pg.Open()
        CambiaDatabase(If(db = "", "master", db), r)
        r.EnvChange(7, Risposta.Collazione, New Byte() {})
        If dimensione >= 512 AndAlso dimensione <= 32767 Then dimensionePacchetto = dimensione
        r.EnvChange(4, dimensionePacchetto.ToString(), "4096")
        Dim nome As Byte() = Encoding.Unicode.GetBytes("SQL Server")
        r.W.Write(CByte(&HAD))
        r.W.Write(CUShort(1 + 4 + 1 + nome.Length + 4))
        r.W.Write(CByte(1))
        r.W.Write(New Byte() {&H74, 0, 0, 4})
        r.W.Write(CByte(nome.Length \ 2)) : r.W.Write(nome)
        r.W.Write(New Byte() {15, 0, 7, 208})
        r.Done(0, 0, 0, &HFD)
    End Sub

    Private Sub CambiaDatabase(ByVal db As String, ByVal r As Risposta)
        Esegui("SET search_path TO " & db.ToLowerInvariant() & ", public")
        r.EnvChange(1, db, database)
        database = db
    End Sub

    ' Reset of a pooled connection: no transaction, no options, back to nothing pending.
    Private Sub Azzera(ByVal r As Risposta)
        If transazione <> 0 Then Esegui("ROLLBACK")
        transazione = 0
        fmtOnly = False
        browse = False
        r.EnvChange(18, New Byte() {}, New Byte() {})
    End Sub

    Private Sub Esegui(ByVal sql As String)
        Using cmd As New NpgsqlCommand(sql, pg)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' ---------------------------------------------------------------- transactions

    Private Sub RichiestaTransazione(ByVal m As Byte(), ByVal r As Risposta)
        Dim i As Integer = SaltaIntestazioni(m)
        Dim tipo As Integer = BitConverter.ToUInt16(m, i)
        Dim vecchia As Byte() = BitConverter.GetBytes(transazione)
        ' In this stub only begin, commit and rollback do anything; any other transaction request,
        ' such as a save, only gets a DONE, unlike SQL Server, which carries it out.
        Select Case tipo
            Case 5
                ' In this stub "no change" (level 0) begins a READ COMMITTED transaction instead
                ' of keeping the session's current level, unlike SQL Server.
                Dim livelli As String() = {"READ COMMITTED", "READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE", "REPEATABLE READ"}
                Esegui("BEGIN ISOLATION LEVEL " & livelli(m(i + 2)))
                contatoreTransazioni += 1
                transazione = contatoreTransazioni
                r.EnvChange(8, BitConverter.GetBytes(transazione), New Byte() {})
            Case 7, 8
                If transazione <> 0 Then Esegui(If(tipo = 7, "COMMIT", "ROLLBACK"))
                transazione = 0
                r.EnvChange(If(tipo = 7, CByte(9), CByte(10)), New Byte() {}, vecchia)
        End Select
        r.Done(0, 0, 0, &HFD)
    End Sub

    ' ---------------------------------------------------------------- RPC

    Private Sub Rpc(ByVal m As Byte(), ByVal r As Risposta)
        Dim i As Integer = SaltaIntestazioni(m)
        Dim lunghezza As Integer = BitConverter.ToUInt16(m, i)
        Dim procedura As String
        If lunghezza = &HFFFF Then
            procedura = If(BitConverter.ToUInt16(m, i + 2) = 10, "sp_executesql", "?")
            i += 4
        Else
            procedura = Encoding.Unicode.GetString(m, i + 2, lunghezza * 2)
            i += 2 + lunghezza * 2
        End If
        i += 2
        Dim argomenti As New List(Of KeyValuePair(Of String, Object))
        While i < m.Length
            Dim nome As String = Encoding.Unicode.GetString(m, i + 1, m(i) * 2)
            i += 1 + m(i) * 2 + 1
            argomenti.Add(New KeyValuePair(Of String, Object)(nome.TrimStart("@"c).ToLowerInvariant(), Valori.Leggi(m, i)))
        End While
        ' In this stub any procedure other than sp_executesql ends in an error message, unlike SQL
        ' Server, which runs any stored procedure that exists.
        If procedura.ToLowerInvariant() <> "sp_executesql" Then Throw New Exception("Procedura non gestita: " & procedura)
        Dim parametri As New Dictionary(Of String, String)
        For k As Integer = 2 To argomenti.Count - 1
            parametri(argomenti(k).Key) = Valori.Letterale(argomenti(k).Value)
        Next
        Batch(CStr(argomenti(0).Value), parametri, r, True)
    End Sub

    ' ---------------------------------------------------------------- statements

    Private Sub Batch(ByVal testo As String, ByVal parametri As Dictionary(Of String, String), ByVal r As Risposta, ByVal procedura As Boolean)
        For Each parte As String In Dividi(testo)
            Dim t As String = parte.Trim()
            Dim mt As Match = Regex.Match(t, "^SET\s+(FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)$", RegexOptions.IgnoreCase)
            If mt.Success Then
                If mt.Groups(1).Value.ToUpperInvariant() = "FMTONLY" Then fmtOnly = mt.Groups(2).Value.ToUpperInvariant() = "ON" Else browse = mt.Groups(2).Value.ToUpperInvariant() = "ON"
                Continue For
            End If
            mt = Regex.Match(t, "^USE\s+\[?(\w+)\]?$", RegexOptions.IgnoreCase)
            If mt.Success Then
                CambiaDatabase(mt.Groups(1).Value, r)
                Continue For
            End If
            ' In this stub every other SET statement is skipped and its option has no effect,
            ' unlike SQL Server, which applies it to the session.
            If Regex.IsMatch(t, "^SET\s", RegexOptions.IgnoreCase) OrElse t = "" Then Continue For
            Dim sql As String = Traduttore.Traduci(t, parametri, database.ToLowerInvariant())
            If sql.Trim() = "" Then Continue For
            If sql.StartsWith(Traduttore.MarcaBackup) Then
                Dim dove As String() = sql.Substring(Traduttore.MarcaBackup.Length).Split({"|"c}, 2)
                Traduttore.Backup(pg, dove(0), dove(1))
                r.Done(1, 0, 0, If(procedura, &HFF, &HFD))
                Continue For
            End If
            Istruzione(t, sql, r, procedura)
        Next
        If procedura Then
            r.W.Write(CByte(&H79)) : r.W.Write(0)
            r.Done(0, 0, 0, &HFE)
        Else
            r.Done(0, 0, 0, &HFD)
        End If
    End Sub

    ' Splits a batch on semicolons outside quotes and brackets, and around the SET options that
    ' SqlClient puts before and after a statement without a semicolon.
    Private Shared Function Dividi(ByVal testo As String) As List(Of String)
        Dim parti As New List(Of String)
        For Each pezzo As String In Regex.Split(testo, "(\bSET\s+(?:FMTONLY|NO_BROWSETABLE)\s+(?:ON|OFF)\b)", RegexOptions.IgnoreCase)
            If Regex.IsMatch(pezzo, "^SET\s", RegexOptions.IgnoreCase) Then parti.Add(pezzo) Else parti.AddRange(DividiPuntoEVirgola(pezzo))
        Next
        Return parti
    End Function

    Private Shared Function DividiPuntoEVirgola(ByVal testo As String) As List(Of String)
        Dim parti As New List(Of String)
        Dim inizio As Integer = 0
        Dim chiusura As Char = Nothing
        For i As Integer = 0 To testo.Length - 1
            Dim c As Char = testo(i)
            If chiusura <> Nothing Then
                If c = chiusura Then chiusura = Nothing
            ElseIf c = "'"c Then
                chiusura = "'"c
            ElseIf c = "["c Then
                chiusura = "]"c
            ElseIf c = ";"c Then
                parti.Add(testo.Substring(inizio, i - inizio))
                inizio = i + 1
            End If
        Next
        parti.Add(testo.Substring(inizio))
        Return parti
    End Function

    ' Inside a transaction each statement runs under a savepoint, so that an error undoes only that
    ' statement, as SQL Server does, instead of aborting the whole transaction.
    Private Sub Istruzione(ByVal originale As String, ByVal sql As String, ByVal r As Risposta, ByVal procedura As Boolean)
        Dim selezione As Boolean = Regex.IsMatch(originale, "^\(*\s*SELECT\b", RegexOptions.IgnoreCase)
        If fmtOnly AndAlso Not selezione Then Return
        Dim token As Byte = If(procedura, CByte(&HFF), CByte(&HFD))
        If transazione <> 0 Then Esegui("SAVEPOINT standin")
        Try
            Using cmd As New NpgsqlCommand(sql, pg)
                Using reader As NpgsqlDataReader = cmd.ExecuteReader(If(fmtOnly, Data.CommandBehavior.SchemaOnly, Data.CommandBehavior.Default))
                    If reader.FieldCount > 0 Then
                        Dim righe As New List(Of Object())
                        While reader.Read()
                            Dim valori(reader.FieldCount - 1) As Object
                            reader.GetValues(valori)
                            righe.Add(valori)
                        End While
                        Dim schema = reader.GetColumnSchema()
                        reader.Close()
                        Dim colonne As List(Of Colonna) = Descrivi(schema, righe, originale)
                        r.Metadati(colonne)
                        If browse Then r.InfoTabelle(colonne)
                        For Each riga As Object() In righe
                            r.Riga(colonne, riga)
                        Next
                        r.Done(&H11, &HC1, righe.Count, token)
                    Else
                        reader.Close()
                        Dim comando As Integer = 0
                        Select Case Regex.Match(originale, "^\w+").Value.ToUpperInvariant()
                            Case "INSERT" : comando = &HC3
                            Case "UPDATE" : comando = &HC5
                            Case "DELETE" : comando = &HC4
                        End Select
                        r.Done(If(comando = 0, &H1, &H11), comando, Math.Max(reader.RecordsAffected, 0), token)
                    End If
                End Using
            End Using
            If transazione <> 0 Then Esegui("RELEASE SAVEPOINT standin")
        Catch ex As PostgresException
            If transazione <> 0 Then Esegui("ROLLBACK TO SAVEPOINT standin")
            Console.Error.WriteLine(ex.MessageText & " <- " & sql)
            r.Errore(ex.MessageText)
            r.Done(3, 0, 0, token)
        End Try
    End Sub

    ' The SQL Server type of each result column: from the schema's own declaration when the column is
    ' a table column, else from PostgreSQL's type (and the values, for the scale of numerics).
    Private Function Descrivi(ByVal schema As IList(Of Schema.NpgsqlDbColumn), ByVal righe As List(Of Object()), ByVal originale As String) As List(Of Colonna)
        Dim colonne As New List(Of Colonna)
        For i As Integer = 0 To schema.Count - 1
            Dim s = schema(i)
            Dim c As New Colonna With {.Nome = Traduttore.NomeColonna(s.ColumnName, originale, database.ToLowerInvariant())}
            Dim dichiarato As String = Nothing
            If s.TableOID <> 0 Then
                Dim t As Object() = Tabella(s.TableOID, s.ColumnAttributeNumber.GetValueOrDefault())
                If t IsNot Nothing Then
                    c.Tabella = CStr(t(0)) : c.Base = CStr(t(1)) : c.Chiave = CBool(t(2)) : c.Identita = CBool(t(3))
                    Dim tipo As String() = Traduttore.TipoColonna(pg, CStr(t(4)), c.Tabella, c.Base)
                    If tipo IsNot Nothing Then c.Base = tipo(0) : dichiarato = tipo(1).ToLowerInvariant()
                End If
            End If
            c.Tipo = Valori.TipoSql(s.DataTypeName, dichiarato, righe, i)
            colonne.Add(c)
        Next
        Return colonne
    End Function

    ' Table name, column name, key, identity and schema of a table column, cached by oid and number.
    Private Function Tabella(ByVal oid As UInteger, ByVal numero As Short) As Object()
        Dim chiave As String = oid & ":" & numero
        SyncLock colonneTabelle
            If colonneTabelle.ContainsKey(chiave) Then Return colonneTabelle(chiave)
        End SyncLock
        Dim risultato As Object() = Nothing
        Using cmd As New NpgsqlCommand("SELECT c.relname, a.attname, COALESCE((SELECT i.indisprimary FROM pg_index i WHERE i.indrelid = c.oid AND i.indisprimary AND a.attnum = ANY(i.indkey)), false), a.attidentity <> '', n.nspname FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace n ON n.oid = c.relnamespace WHERE a.attrelid = @oid AND a.attnum = @num", pg)
            cmd.Parameters.AddWithValue("oid", NpgsqlTypes.NpgsqlDbType.Oid, oid)
            cmd.Parameters.AddWithValue("num", numero)
            Using rd = cmd.ExecuteReader()
                If rd.Read() Then risultato = {rd.GetString(0), rd.GetString(1), rd.GetBoolean(2), rd.GetBoolean(3), rd.GetString(4)}
            End Using
        End Using
        SyncLock colonneTabelle
            colonneTabelle(chiave) = risultato
        End SyncLock
        Return risultato
    End Function

End Class

Public Class Colonna
    Public Nome As String
    Public Tipo As String
    Public Tabella As String
    Public Base As String
    Public Chiave As Boolean
    Public Identita As Boolean
End Class
