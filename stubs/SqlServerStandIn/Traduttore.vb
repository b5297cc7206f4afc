' Part of the stand-in for SQL Server used on this machine: turns the T-SQL that the program sends
' into PostgreSQL text, and installs in PostgreSQL the few objects that let that text run.
' Each database is a PostgreSQL schema (lower-case name); names stay unquoted so that PostgreSQL
' folds them to lower case, [Name] becomes "name". Text columns get the case-insensitive collation
' public.ci, as SQL Server's default collation compares text without regard to case. Every schema
' holds a side table standin_colonne with the name (case as written) and the T-SQL type of each
' column of its tables and views, filled by the translated CREATE TABLE / CREATE VIEW.
Imports System.Text.RegularExpressions
Imports Npgsql

''' <summary>
''' Rewrites T-SQL batches into PostgreSQL text. Proteggi sets literals and parameter values aside
''' so the batch can be split at semicolons and each statement rewritten by regular expressions, and
''' Ripristina then puts the values back. A per-schema cache of column names and T-SQL types answers
''' TipoColonna and NomeColonna. Prepara or Colonne fill it from the side table, and each translated
''' CREATE TABLE or CREATE VIEW extends it. Prepara installs the functions, collation and operator
''' that the rewritten text calls, so it has to run before that text. A BACKUP statement comes back
''' as a marker, which the caller runs through Backup.
''' </summary>
Public Module Traduttore

    ' Traduci returns MarcaBackup & schema & "|" & file for BACKUP DATABASE x TO DISK = 'file':
    ' the caller then runs Backup(cnn, schema, file).
    Public Const MarcaBackup As String = "--BACKUP:"

    Private Const RO As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    ' Literals and parameter values are set aside as Inizio & index & Fine while the text is rewritten.
    Private Const Inizio As Char = ChrW(1)
    Private Const Fine As Char = ChrW(2)

    ' schema -> "tabella.colonna" (lower case) -> {NomeOriginale, TipoTsql}
    Private ReadOnly cache As New Dictionary(Of String, Dictionary(Of String, String()))

    ''' <summary>
    ''' dateadd turns microsecond, nanosecond and any unknown unit into days, where SQL Server
    ''' supports the first two and rejects the rest. scope_identity returns lastval(), the last
    ''' value any sequence gave this session, so unlike SQL Server's SCOPE_IDENTITY it also returns
    ''' values drawn in triggers or other scopes, or by sequences that are not identities.
    ''' </summary>
    Private Const Compatibilita As String = "
CREATE OR REPLACE FUNCTION public.getdate() RETURNS timestamp LANGUAGE sql STABLE
    AS $$ SELECT statement_timestamp()::timestamp $$;
CREATE OR REPLACE FUNCTION public.newid() RETURNS uuid LANGUAGE sql VOLATILE AS $$ SELECT gen_random_uuid() $$;
CREATE OR REPLACE FUNCTION public.len(s text) RETURNS int LANGUAGE sql IMMUTABLE AS $$ SELECT length(rtrim(s)) $$;
CREATE OR REPLACE FUNCTION public.scope_identity() RETURNS bigint LANGUAGE plpgsql VOLATILE
    AS $$ BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END $$;
CREATE OR REPLACE FUNCTION public.dateadd(u text, n double precision, d timestamp) RETURNS timestamp
    LANGUAGE sql IMMUTABLE AS $$ SELECT d + trunc(n) * CASE
        WHEN lower(u) IN ('year', 'yy', 'yyyy') THEN interval '1 year'
        WHEN lower(u) IN ('quarter', 'qq', 'q') THEN interval '3 months'
        WHEN lower(u) IN ('month', 'mm', 'm') THEN interval '1 month'
        WHEN lower(u) IN ('week', 'wk', 'ww') THEN interval '1 week'
        WHEN lower(u) IN ('hour', 'hh') THEN interval '1 hour'
        WHEN lower(u) IN ('minute', 'mi', 'n') THEN interval '1 minute'
        WHEN lower(u) IN ('second', 'ss', 's') THEN interval '1 second'
        WHEN lower(u) IN ('millisecond', 'ms') THEN interval '1 millisecond'
        ELSE interval '1 day' END $$;
DO $$ BEGIN
    IF NOT EXISTS (SELECT 1 FROM pg_collation WHERE collname = 'ci' AND collnamespace = 'public'::regnamespace) THEN
        CREATE COLLATION public.ci (provider = icu, locale = 'und-u-ks-level2', deterministic = false);
    END IF;
    IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
        CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
    END IF;
END $$;"

    Public Sub Prepara(ByVal cnn As NpgsqlConnection)
        Using cmd As New NpgsqlCommand(Compatibilita, cnn)
            cmd.ExecuteNonQuery()
        End Using
        Dim schemi As New List(Of String)
        Using cmd As New NpgsqlCommand("SELECT table_schema FROM information_schema.tables WHERE table_name = 'standin_colonne'", cnn)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    schemi.Add(r.GetString(0))
                End While
            End Using
        End Using
        For Each s In schemi
            Carica(cnn, s)
        Next
    End Sub

    Public Sub Azzera(ByVal cnn As NpgsqlConnection, ByVal database As String)
        Dim s = database.ToLowerInvariant()
        Using cmd As New NpgsqlCommand("DROP SCHEMA IF EXISTS " & s & " CASCADE; CREATE SCHEMA " & s & "; " &
                                       "CREATE TABLE " & s & ".standin_colonne (tabella text, colonna text, nome text, tipo text)", cnn)
            cmd.ExecuteNonQuery()
        End Using
        SyncLock cache
            cache(s) = New Dictionary(Of String, String())
        End SyncLock
    End Sub

    Public Sub Backup(ByVal cnn As NpgsqlConnection, ByVal database As String, ByVal percorso As String)
        Dim c As New NpgsqlConnectionStringBuilder(cnn.ConnectionString)
        ' pg_dump writes a plain SQL script of the one schema and overwrites the file at percorso.
        ' SQL Server's BACKUP DATABASE instead writes a backup set and by default (NOINIT) appends
        ' it to an existing file. Any WITH options after the path are not read.
        Dim p As New ProcessStartInfo("pg_dump") With {.UseShellExecute = False, .RedirectStandardError = True}
        For Each a In {"--no-owner", "-h", If(c.Host, "localhost"), "-p", CStr(c.Port), "-U", c.Username, "-d", c.Database, "-n", database.ToLowerInvariant(), "-f", percorso}
            p.ArgumentList.Add(a)
        Next
        If Not String.IsNullOrEmpty(c.Password) Then p.Environment("PGPASSWORD") = c.Password
        Using pr = Process.Start(p)
            Dim errore = pr.StandardError.ReadToEnd()
            pr.WaitForExit()
            If pr.ExitCode <> 0 Then Throw New InvalidOperationException("BACKUP DATABASE: " & errore)
        End Using
    End Sub

    Public Function TipoColonna(ByVal cnn As NpgsqlConnection, ByVal schema As String, ByVal tabella As String, ByVal colonna As String) As String()
        Dim r As String() = Nothing
        If Colonne(cnn, schema.ToLowerInvariant()).TryGetValue((tabella & "." & colonna).ToLowerInvariant(), r) AndAlso r(1) IsNot Nothing Then Return r
        Return Nothing
    End Function

    Public Function NomeColonna(ByVal nomePg As String, ByVal sqlOriginale As String, ByVal nomeSchema As String) As String
        Dim voci = VociSelect(sqlOriginale)
        For Each v In voci
            If v IsNot Nothing AndAlso v <> "*" AndAlso String.Equals(v, nomePg, StringComparison.OrdinalIgnoreCase) Then Return v
        Next
        ' An expression without alias has no name in SQL Server.
        If voci.Contains(Nothing) AndAlso Not voci.Contains("*") Then Return ""
        SyncLock cache
            Dim d As Dictionary(Of String, String()) = Nothing
            If cache.TryGetValue(nomeSchema.ToLowerInvariant(), d) Then
                For Each k In d
                    If k.Key.EndsWith("." & nomePg.ToLowerInvariant()) Then Return k.Value(0)
                Next
            End If
        End SyncLock
        Return nomePg
    End Function

    Public Function Traduci(ByVal sql As String, ByVal parametri As IDictionary(Of String, String), ByVal database As String) As String
        Dim valori As New List(Of String)
        Dim testo = Proteggi(sql, valori, parametri)
        Dim tradotte As New List(Of String)
        For Each istruzione In testo.Split(";"c)
            Dim t = TraduciIstruzione(istruzione, database.ToLowerInvariant(), valori)
            If t.Trim() <> "" Then tradotte.Add(t.Trim())
        Next
        Return Ripristina(String.Join(";" & vbLf, tradotte), valori)
    End Function

    Private Function TraduciIstruzione(ByVal s As String, ByVal database As String, ByVal valori As List(Of String)) As String
        ' SET options (FMTONLY, NO_BROWSETABLE, isolation level ...) become nothing.
        s = Regex.Replace(s, "^\s*SET\s+(TRANSACTION\s+ISOLATION\s+LEVEL\s+(READ\s+\w+|REPEATABLE\s+READ|\w+)|\w+(\s*,\s*\w+)*\s+(ON|OFF)|" &
                          "IDENTITY_INSERT\s+\S+\s+(ON|OFF)|(TEXTSIZE|LOCK_TIMEOUT|ROWCOUNT|DATEFIRST|DATEFORMAT|LANGUAGE)\s+[\w-]+)\s*$", "", RO Or RegexOptions.Multiline)
        ' With these SET statements dropped, SET ROWCOUNT no longer caps rows. DATEFORMAT,
        ' DATEFIRST and LANGUAGE also no longer change how dates are read or weeks counted, as
        ' they do in SQL Server.
        If s.Trim() = "" Then Return ""

        Dim m = Regex.Match(s, "^\s*BACKUP\s+DATABASE\s+\[?(\w+)\]?\s+TO\s+DISK\s*=\s*" & Inizio & "(\d+)" & Fine, RO)
        If m.Success Then
            Dim file = valori(CInt(m.Groups(2).Value))
            Return MarcaBackup & m.Groups(1).Value.ToLowerInvariant() & "|" & file.Substring(1, file.Length - 2).Replace("''", "'")
        End If

        Dim registra = ""
        If Regex.IsMatch(s, "^\s*CREATE\s+TABLE\b", RO) Then
            s = CreaTabella(s, database, registra)
        ElseIf Regex.IsMatch(s, "^\s*CREATE\s+VIEW\b", RO) Then
            registra = RegistraVista(s, database, valori)
        End If

        ' Names: [Name] and "Name" -> "name"; Db.dbo.T -> db.t; dbo.T -> T.
        s = Regex.Replace(s, "\[([^\]]+)\]|""([^""]+)""", Function(x) """" & (x.Groups(1).Value & x.Groups(2).Value).ToLowerInvariant() & """")
        s = Regex.Replace(s, "(?<![\w.""])(\w+|""\w+"")\s*\.\s*(dbo|""dbo"")\s*\.\s*", Function(x) x.Groups(1).Value.Trim(""""c).ToLowerInvariant() & ".", RO)
        s = Regex.Replace(s, "(?<![\w.""])(dbo|""dbo"")\s*\.\s*", "", RO)

        ' Functions and types.
        s = Regex.Replace(s, "\bISNULL\s*\(", "COALESCE(", RO)
        s = Regex.Replace(s, "\bDATEADD\s*\(\s*(\w+)\s*,", "dateadd('$1',", RO)
        s = Regex.Replace(s, "\bAS\s+(\w+\s*(\(\s*(max|\d+(\s*,\s*\d+)?)\s*\))?)(?=\s*\))", Function(x) "AS " & TipoPg(x.Groups(1).Value), RO)
        s = Funzione(s, "CONVERT", Function(a) "CAST(" & a(1) & " AS " & TipoPg(a(0)) & ")")
        ' COALESCE(text column, 0): SQL Server turns the text into a number, PostgreSQL wants one type;
        ' a quoted number takes the type of the first argument.
        s = Funzione(s, "COALESCE", Function(a)
                                        If Not Regex.IsMatch(a(0), "^\s*(" & Inizio & "|NULL\b|-?\d)", RO) Then
                                            For i = 1 To a.Count - 1
                                                If Regex.IsMatch(a(i), "^\s*-?\d+(\.\d+)?\s*$") Then a(i) = "'" & a(i).Trim() & "'"
                                            Next
                                        End If
                                        Return "COALESCE(" & String.Join(",", a) & ")"
                                    End Function)
        ' PostgreSQL refuses REPLACE on text with the case-insensitive collation.
        s = Funzione(s, "REPLACE", Function(a) "REPLACE((" & a(0) & ") COLLATE ""default""," & String.Join(",", a.Skip(1)) & ")")

        s = Funzione(s, "COUNT", Function(a) "CAST(COUNT(" & String.Join(",", a) & ") AS int)")

        ' Statements.
        s = Regex.Replace(s, "^(\s*)DELETE\s+(?!FROM\b)([\w.""]+)\s+(FROM\s+\2\b\s*)?", "$1DELETE FROM $2 ", RO)
        ' SQL Server sorts NULL first.
        Dim iOrdine = CercaParola(s, "ORDER", 0)
        If iOrdine >= 0 AndAlso Regex.IsMatch(s.Substring(iOrdine), "^ORDER\s+BY\s", RO) Then
            Dim inizioOrdine = iOrdine + Regex.Match(s.Substring(iOrdine), "^ORDER\s+BY\s", RO).Length
            s = s.Substring(0, inizioOrdine) & String.Join(",", Dividi(s.Substring(inizioOrdine)).Select(
                Function(v) v.TrimEnd() & If(Regex.IsMatch(v, "\bDESC\s*$", RO), " NULLS LAST", " NULLS FIRST")))
        End If
        m = Regex.Match(s, "^(\s*SELECT\s+(DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?", RO)
        If m.Success Then s = m.Groups(1).Value & s.Substring(m.Length) & " LIMIT " & m.Groups(3).Value
        If Regex.IsMatch(s, "^\s*UPDATE\s", RO) Then s = TraduciUpdate(s)
        Return s & registra
    End Function

    ' UPDATE T SET T.c = .. FROM T [INNER|LEFT|RIGHT] JOIN X ON cond [WHERE w]
    '   -> UPDATE T SET c = .. FROM X WHERE cond [AND (w)]   (and FROM T alone is dropped)
    Private Function TraduciUpdate(ByVal s As String) As String
        Dim m = Regex.Match(s, "^\s*UPDATE\s+([\w.""]+)\s+SET\s", RO)
        If Not m.Success Then Return s
        Dim bersaglio = Ultimo(m.Groups(1).Value)
        Dim inizioSet = m.Index + m.Length
        Dim iFrom = CercaParola(s, "FROM", inizioSet)
        Dim iWhere = CercaParola(s, "WHERE", If(iFrom >= 0, iFrom, inizioSet))
        Dim fineSet = If(iFrom >= 0, iFrom, If(iWhere >= 0, iWhere, s.Length))
        Dim assegna = Dividi(s.Substring(inizioSet, fineSet - inizioSet)).Select(Function(a) Regex.Replace(a, "^\s*[\w""]+\s*\.\s*(?=[\w""]+\s*=)", " "))
        Dim testa = s.Substring(0, inizioSet) & String.Join(",", assegna).Trim() & " "
        Dim dove = If(iWhere >= 0, s.Substring(iWhere + 5).Trim(), "")
        If iFrom < 0 Then Return testa & If(dove <> "", "WHERE " & dove, "")
        Dim da = s.Substring(iFrom + 4, If(iWhere >= 0, iWhere, s.Length) - iFrom - 4).Trim()
        Dim iJoin = CercaParola(da, "JOIN", 0)
        If iJoin < 0 Then
            If Ultimo(da) = bersaglio Then Return testa & If(dove <> "", "WHERE " & dove, "")
            Return testa & "FROM " & da & If(dove <> "", " WHERE " & dove, "")
        End If
        Dim iOn = CercaParola(da, "ON", iJoin)
        Dim primo = Regex.Replace(da.Substring(0, iJoin), "\b(INNER|LEFT|RIGHT|FULL|OUTER)\b", "", RO).Trim()
        Dim secondo = da.Substring(iJoin + 4, iOn - iJoin - 4).Trim()
        Dim altro = If(Ultimo(primo) = bersaglio, secondo, primo)
        Return testa & "FROM " & altro & " WHERE " & da.Substring(iOn + 2).Trim() & If(dove <> "", " AND (" & dove & ")", "")
    End Function

    ' CREATE TABLE: PostgreSQL types, IDENTITY, collation; appends the rows of the side table.
    Private Function CreaTabella(ByVal s As String, ByVal database As String, ByRef registra As String) As String
        s = Regex.Replace(s, "\b(NON)?CLUSTERED\b", "", RO)
        Dim m = Regex.Match(s, "^\s*CREATE\s+TABLE\s+([^(]+?)\s*\(", RO)
        Dim parti = m.Groups(1).Value.Split("."c).Select(Function(p) p.Trim(" []""".ToCharArray())).ToArray()
        Dim tabella = parti.Last()
        Dim schema = If(parti.Length = 3, parti(0).ToLowerInvariant(), database)
        Dim apre = m.Index + m.Length - 1
        Dim chiude = Chiusa(s, apre)
        Dim nuove As New List(Of String), righe As New List(Of String)
        For Each v In Dividi(s.Substring(apre + 1, chiude - apre - 1))
            Dim c = Regex.Match(v, "^\s*(\[[^\]]+\]|""[^""]+""|\w+)\s+(\w+)\s*(\(\s*(max|\d+(\s*,\s*\d+)?)\s*\))?(.*)$", RO)
            If Regex.IsMatch(v, "^\s*(CONSTRAINT|PRIMARY|UNIQUE|FOREIGN|CHECK|INDEX)\b", RO) OrElse Not c.Success Then
                nuove.Add(v)
                Continue For
            End If
            Dim nome = c.Groups(1).Value.Trim("[]""".ToCharArray())
            Dim tipo = (c.Groups(2).Value & Regex.Replace(c.Groups(3).Value, "\s", "")).ToLowerInvariant()
            Dim tipoPgCol = TipoPg(tipo)
            If Regex.IsMatch(tipoPgCol, "^(varchar|char|text)\b") Then tipoPgCol &= " COLLATE public.ci"
            Dim resto = Regex.Replace(c.Groups(6).Value, "\b(ROWGUIDCOL|COLLATE\s+\w+)\b", "", RO)
            Dim id = Regex.Match(resto, "\bIDENTITY\s*(\(\s*(-?\d+)\s*,\s*(-?\d+)\s*\))?", RO)
            If id.Success Then
                ' GENERATED BY DEFAULT takes explicit values whether or not IDENTITY_INSERT was
                ' set, since that SET is dropped. SQL Server rejects them while it is OFF. An
                ' explicit value also does not move the sequence on, whereas SQL Server raises the
                ' current identity when a larger value is inserted, so a later generated value can
                ' repeat an inserted one.
                resto = resto.Remove(id.Index, id.Length).Insert(id.Index, " GENERATED BY DEFAULT AS IDENTITY" &
                    If(id.Groups(1).Success, " (START WITH " & id.Groups(2).Value & " INCREMENT BY " & id.Groups(3).Value & ")", ""))
                tipo &= " identity"
            End If
            nuove.Add(c.Groups(1).Value & " " & tipoPgCol & " " & resto.Trim())
            righe.Add(Riga(schema, tabella, nome, tipo))
        Next
        registra = ";" & vbLf & "INSERT INTO " & schema & ".standin_colonne (tabella, colonna, nome, tipo) VALUES " & String.Join(", ", righe)
        Return s.Substring(0, apre + 1) & String.Join(",", nuove) & ")"
    End Function

    ' CREATE VIEW: records the name of each column and, for a plain column reference, the type
    ' of the column it comes from.
    Private Function RegistraVista(ByVal s As String, ByVal database As String, ByVal valori As List(Of String)) As String
        Dim m = Regex.Match(s, "^\s*CREATE\s+VIEW\s+(\S+)\s+AS\s+(.*)$", RO)
        Dim vista = m.Groups(1).Value.Split("."c).Last().Trim("[]""".ToCharArray())
        Dim corpo = Regex.Replace(m.Groups(2).Value, "\[([^\]]+)\]", "$1")
        ' Tables of the FROM clause by alias and by name: -> {schema, tabella}
        Dim tabelle As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        For Each t As Match In Regex.Matches(corpo, "\b(FROM|JOIN)\s+([\w.]+)(\s+(AS\s+)?(?!(ON|WHERE|LEFT|RIGHT|INNER|FULL|CROSS|JOIN|GROUP|ORDER)\b)(?<alias>\w+))?", RO)
            Dim p = t.Groups(2).Value.Split("."c)
            Dim st = {If(p.Length = 3, p(0).ToLowerInvariant(), database), p.Last().ToLowerInvariant()}
            tabelle(p.Last()) = st
            If t.Groups("alias").Success Then tabelle(t.Groups("alias").Value) = st
        Next
        Dim righe As New List(Of String)
        Dim iFrom = CercaParola(corpo, "FROM", 0)
        For Each v In Dividi(Regex.Replace(corpo.Substring(0, If(iFrom < 0, corpo.Length, iFrom)), "^\s*SELECT\s+(DISTINCT\s+)?", "", RO))
            Dim nome = NomeVoce(v, valori)
            If nome Is Nothing OrElse nome = "*" Then Continue For
            Dim tipo As String = Nothing
            Dim r = Regex.Match(v.Trim(), "^((\w+)\s*\.\s*)?(\w+)(\s+(AS\s+)?\w+)?$", RO)
            If r.Success Then
                For Each t In tabelle.Where(Function(x) Not r.Groups(2).Success OrElse String.Equals(x.Key, r.Groups(2).Value, StringComparison.OrdinalIgnoreCase))
                    Dim d As Dictionary(Of String, String()) = Nothing, c As String() = Nothing
                    SyncLock cache
                        If cache.TryGetValue(t.Value(0), d) AndAlso d.TryGetValue(t.Value(1) & "." & r.Groups(3).Value.ToLowerInvariant(), c) Then tipo = c(1).Replace(" identity", "")
                    End SyncLock
                    If tipo IsNot Nothing Then Exit For
                Next
            End If
            righe.Add(Riga(database, vista, nome, tipo))
        Next
        If righe.Count = 0 Then Return ""
        Return ";" & vbLf & "INSERT INTO " & database & ".standin_colonne (tabella, colonna, nome, tipo) VALUES " & String.Join(", ", righe)
    End Function

    ' Records a column in the cache and gives its row for the side table.
    Private Function Riga(ByVal schema As String, ByVal tabella As String, ByVal nome As String, ByVal tipo As String) As String
        SyncLock cache
            If Not cache.ContainsKey(schema) Then cache(schema) = New Dictionary(Of String, String())
            cache(schema)((tabella & "." & nome).ToLowerInvariant()) = {nome, tipo}
        End SyncLock
        Return "('" & tabella.ToLowerInvariant() & "', '" & nome.ToLowerInvariant() & "', '" & nome & "', " & If(tipo Is Nothing, "NULL", "'" & tipo & "'") & ")"
    End Function

    Private Function Colonne(ByVal cnn As NpgsqlConnection, ByVal schema As String) As Dictionary(Of String, String())
        SyncLock cache
            If cache.ContainsKey(schema) Then Return cache(schema)
        End SyncLock
        Carica(cnn, schema)
        SyncLock cache
            Return cache(schema)
        End SyncLock
    End Function

    Private Sub Carica(ByVal cnn As NpgsqlConnection, ByVal schema As String)
        Dim d As New Dictionary(Of String, String())
        Using cmd As New NpgsqlCommand("SELECT to_regclass(@t)::text", cnn)
            cmd.Parameters.AddWithValue("t", schema & ".standin_colonne")
            If Not TypeOf cmd.ExecuteScalar() Is String Then d = Nothing
        End Using
        If d IsNot Nothing Then
            Using cmd As New NpgsqlCommand("SELECT tabella, colonna, nome, tipo FROM " & schema & ".standin_colonne", cnn)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        d(r.GetString(0) & "." & r.GetString(1)) = {r.GetString(2), If(r.IsDBNull(3), Nothing, r.GetString(3))}
                    End While
                End Using
            End Using
        End If
        SyncLock cache
            cache(schema) = If(d, New Dictionary(Of String, String()))
        End SyncLock
    End Sub

    ' T-SQL type -> PostgreSQL type.
    Private Function TipoPg(ByVal tipo As String) As String
        Dim m = Regex.Match(tipo.Trim(), "^(\w+)\s*(\(\s*(\w+)\s*(,\s*\d+\s*)?\))?$", RO)
        If Not m.Success Then Return tipo
        Dim argomenti = Regex.Replace(m.Groups(2).Value, "\s", "")
        Select Case m.Groups(1).Value.ToLowerInvariant()
            Case "nvarchar", "varchar" : Return If(m.Groups(3).Value.ToLowerInvariant() = "max", "text", "varchar" & argomenti)
            Case "nchar", "char" : Return "char" & argomenti
            Case "ntext", "text" : Return "text"
            ' timestamp keeps seconds and fractions as given, while SQL Server rounds
            ' smalldatetime to the minute and datetime to about 1/300 second.
            Case "datetime", "smalldatetime", "datetime2" : Return "timestamp"
            ' smallint holds -32768 to 32767. A bit column therefore keeps 2 or -1 where SQL
            ' Server stores 1 for any non-zero value, and a tinyint column accepts negatives and
            ' values above 255 that SQL Server rejects.
            Case "bit", "tinyint" : Return "smallint"
            Case "money" : Return "numeric(19,4)"
            Case "smallmoney" : Return "numeric(10,4)"
            ' Every float(n) becomes double precision, where SQL Server stores float(1) to
            ' float(24) as 4-byte real.
            Case "float" : Return "double precision"
            Case "uniqueidentifier" : Return "uuid"
            Case "image", "varbinary", "binary" : Return "bytea"
            Case Else : Return tipo
        End Select
    End Function

    ' Names of the select lists at the top level of a batch: the alias or the column (last part of a
    ' qualified name), "*" for a star, Nothing for an expression without alias.
    Private ReadOnly vociFatte As New Dictionary(Of String, List(Of String))

    Private Function VociSelect(ByVal sql As String) As List(Of String)
        SyncLock vociFatte
            If vociFatte.ContainsKey(sql) Then Return vociFatte(sql)
        End SyncLock
        Dim valori As New List(Of String)
        Dim t = Regex.Replace(Proteggi(sql, valori, Nothing), "\[([^\]]*)\]|""([^""]*)""", "$1$2")
        Dim voci As New List(Of String)
        Dim i = CercaParola(t, "SELECT", 0)
        While i >= 0
            Dim fine = t.Length
            For Each f In {CercaParola(t, "FROM", i + 6), CercaParola(t, ";", i + 6)}
                If f >= 0 AndAlso f < fine Then fine = f
            Next
            Dim lista = Regex.Replace(t.Substring(i + 6, fine - i - 6), "^\s*(DISTINCT\s+|ALL\s+)?(TOP\s*\(?\s*\d+\s*\)?)?", "", RO)
            voci.AddRange(Dividi(lista).Select(Function(v) NomeVoce(v, valori)))
            i = CercaParola(t, "SELECT", fine)
        End While
        SyncLock vociFatte
            If vociFatte.Count > 1000 Then vociFatte.Clear()
            vociFatte(sql) = voci
        End SyncLock
        Return voci
    End Function

    Private Function NomeVoce(ByVal voce As String, ByVal valori As List(Of String)) As String
        Dim v = voce.Trim()
        If v = "*" OrElse v.EndsWith(".*") Then Return "*"
        Dim m = Regex.Match(v, "^.*\S\s+AS\s+(\w+|" & Inizio & "\d+" & Fine & ")$", RO)
        If Not m.Success Then m = Regex.Match(v, "^(?:\w+\s*\.\s*)*(\w+)$", RO)
        If Not m.Success Then m = Regex.Match(v, "^.*[\w)" & Fine & "]\s+(?!END$)(\w+)$", RO)
        If Not m.Success Then Return Nothing
        Return Ripristina(m.Groups(1).Value, valori).Trim("'"c)
    End Function

    ' Sets aside string literals (N'..' -> '..') and parameter values, drops comments.
    Private Function Proteggi(ByVal sql As String, ByVal valori As List(Of String), ByVal parametri As IDictionary(Of String, String)) As String
        Dim b As New System.Text.StringBuilder()
        Dim i = 0
        While i < sql.Length
            Dim c = sql(i)
            If c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf
                    i += 1
                End While
            ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                Dim f = sql.IndexOf("*/", i + 2)
                i = If(f < 0, sql.Length, f + 2)
                b.Append(" "c)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not Lettera(sql(i - 1)))) Then
                Dim j = sql.IndexOf("'"c, i) + 1
                Dim inizioLit = j - 1
                While j < sql.Length AndAlso Not (sql(j) = "'"c AndAlso (j + 1 >= sql.Length OrElse sql(j + 1) <> "'"c))
                    j += If(sql(j) = "'"c, 2, 1)
                End While
                b.Append(Accantona(valori, sql.Substring(inizioLit, Math.Min(j + 1, sql.Length) - inizioLit)))
                i = j + 1
            ElseIf c = "["c OrElse c = """"c Then
                Dim f = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If f < 0 Then f = sql.Length - 1
                b.Append(sql, i, f - i + 1)
                i = f + 1
            ElseIf c = "@"c Then
                Dim m = Regex.Match(sql.Substring(i), "^@@?\w*")
                Dim nome = m.Value.Substring(1).ToLowerInvariant()
                Dim valore As String = Nothing
                ' @@IDENTITY becomes the same scope_identity() call, so it does not differ from
                ' SCOPE_IDENTITY as in SQL Server when a trigger inserts into a table with an
                ' identity.
                If nome = "@identity" Then
                    b.Append("scope_identity()")
                ElseIf parametri IsNot Nothing AndAlso parametri.TryGetValue(nome, valore) Then
                    b.Append(Accantona(valori, If(valore.StartsWith("-"), "(" & valore & ")", valore)))
                Else
                    b.Append(m.Value)
                End If
                i += m.Length
            Else
                b.Append(c)
                i += 1
            End If
        End While
        Return b.ToString()
    End Function

    Private Function Accantona(ByVal valori As List(Of String), ByVal valore As String) As String
        valori.Add(valore)
        Return Inizio & CStr(valori.Count - 1) & Fine
    End Function

    Private Function Ripristina(ByVal s As String, ByVal valori As List(Of String)) As String
        Return Regex.Replace(s, Inizio & "(\d+)" & Fine, Function(m) valori(CInt(m.Groups(1).Value)))
    End Function

    ' Rewrites each call nome(a, b, ...) through rifai (innermost and last calls first).
    Private Function Funzione(ByVal s As String, ByVal nome As String, ByVal rifai As Func(Of List(Of String), String)) As String
        Dim chiamate = Regex.Matches(s, "\b" & nome & "\s*\(", RO)
        For k = chiamate.Count - 1 To 0 Step -1
            Dim apre = chiamate(k).Index + chiamate(k).Length - 1
            Dim chiude = Chiusa(s, apre)
            If chiude < 0 Then Continue For
            s = s.Substring(0, chiamate(k).Index) & rifai(Dividi(s.Substring(apre + 1, chiude - apre - 1))) & s.Substring(chiude + 1)
        Next
        Return s
    End Function

    ' Index of the parenthesis that closes the one at apre, -1 if none.
    Private Function Chiusa(ByVal s As String, ByVal apre As Integer) As Integer
        Dim p = 0
        For i = apre To s.Length - 1
            If s(i) = "("c Then p += 1
            If s(i) = ")"c Then p -= 1
            If p = 0 Then Return i
        Next
        Return -1
    End Function

    ' Splits at the commas outside parentheses.
    Private Function Dividi(ByVal s As String) As List(Of String)
        Dim parti As New List(Of String)
        Dim p = 0, da = 0
        For i = 0 To s.Length - 1
            If s(i) = "("c Then p += 1
            If s(i) = ")"c Then p -= 1
            If s(i) = ","c AndAlso p = 0 Then
                parti.Add(s.Substring(da, i - da))
                da = i + 1
            End If
        Next
        parti.Add(s.Substring(da))
        Return parti
    End Function

    ' First occurrence of a word (or of ";") from da on, outside parentheses; -1 if none.
    Private Function CercaParola(ByVal s As String, ByVal parola As String, ByVal da As Integer) As Integer
        Dim p = 0
        For i = da To s.Length - parola.Length
            If s(i) = "("c Then p += 1
            If s(i) = ")"c Then p -= 1
            If p < 0 Then Return -1
            If p = 0 AndAlso String.Compare(s, i, parola, 0, parola.Length, StringComparison.OrdinalIgnoreCase) = 0 AndAlso
               (Not Lettera(parola(0)) OrElse ((i = 0 OrElse Not Lettera(s(i - 1))) AndAlso (i + parola.Length = s.Length OrElse Not Lettera(s(i + parola.Length))))) Then Return i
        Next
        Return -1
    End Function

    Private Function Lettera(ByVal c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "."c
    End Function

    ' Last part of a (qualified, quoted) name, lower case.
    Private Function Ultimo(ByVal nome As String) As String
        Return nome.Trim().Split({" "c, vbTab(0), vbLf(0), vbCr(0)})(0).Split("."c).Last().Trim(""""c).ToLowerInvariant()
    End Function

End Module
