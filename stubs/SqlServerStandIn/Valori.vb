' Part of the stand-in for SQL Server used on this machine: SQL Server values on the wire. Reads the
' typed parameters of an RPC, writes them as PostgreSQL literals, chooses the SQL Server type of a
' result column and writes the tokens of a response.

Imports System.Globalization
Imports System.IO
Imports System.Text

Public Module Valori

    Private ReadOnly Inizio As New DateTime(1900, 1, 1)

    ''' <summary>A parameter's TYPE_INFO and value, from position i of an RPC message.</summary>
    Public Function Leggi(ByVal m As Byte(), ByRef i As Integer) As Object
        Dim tipo As Byte = m(i)
        i += 1
        Select Case tipo
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                Dim n As Integer = m(i + 1)
                i += 2
                If n = 0 Then Return DBNull.Value
                Dim v As Object
                Select Case tipo
                    Case &H26 : v = If(n = 1, CLng(m(i)), If(n = 2, CLng(BitConverter.ToInt16(m, i)), If(n = 4, CLng(BitConverter.ToInt32(m, i)), BitConverter.ToInt64(m, i))))
                    Case &H68 : v = m(i) <> 0
                    Case &H6D : v = If(n = 4, CDbl(BitConverter.ToSingle(m, i)), BitConverter.ToDouble(m, i))
                    Case &H6E : v = If(n = 4, BitConverter.ToInt32(m, i) / 10000D, ((CLng(BitConverter.ToInt32(m, i)) << 32) Or BitConverter.ToUInt32(m, i + 4)) / 10000D)
                    Case &H6F : v = If(n = 4, Inizio.AddDays(BitConverter.ToUInt16(m, i)).AddMinutes(BitConverter.ToUInt16(m, i + 2)), Inizio.AddDays(BitConverter.ToInt32(m, i)).AddTicks(CLng(Math.Round(BitConverter.ToUInt32(m, i + 4) * 100000D / 3))))
                    Case Else : v = New Guid(m.Skip(i).Take(16).ToArray())
                End Select
                i += n
                Return v
            Case &H6A, &H6C
                Dim scala As Byte = m(i + 2)
                Dim n As Integer = m(i + 3)
                i += 4
                If n = 0 Then Return DBNull.Value
                Dim cifre(15) As Byte
                Array.Copy(m, i + 1, cifre, 0, n - 1)
                Dim d As New Decimal(BitConverter.ToInt32(cifre, 0), BitConverter.ToInt32(cifre, 4), BitConverter.ToInt32(cifre, 8), m(i) = 0, scala)
                i += n
                Return d
            Case &HE7, &HA7, &HEF, &HAF
                Dim massimo As Integer = BitConverter.ToUInt16(m, i)
                i += 7
                Dim dati As New MemoryStream()
                If massimo = &HFFFF Then
                    Dim totale As ULong = BitConverter.ToUInt64(m, i)
                    i += 8
                    If totale = ULong.MaxValue Then Return DBNull.Value
                    Do
                        Dim n As Integer = BitConverter.ToInt32(m, i)
                        i += 4
                        If n = 0 Then Exit Do
                        dati.Write(m, i, n)
                        i += n
                    Loop
                Else
                    Dim n As Integer = BitConverter.ToUInt16(m, i)
                    i += 2
                    If n = &HFFFF Then Return DBNull.Value
                    dati.Write(m, i, n)
                    i += n
                End If
                Return If(tipo = &HE7 OrElse tipo = &HEF, Encoding.Unicode, Encoding.Latin1).GetString(dati.ToArray())
            Case &H63, &H23
                i += 9
                Dim n As Integer = BitConverter.ToInt32(m, i)
                i += 4
                If n = -1 Then Return DBNull.Value
                Dim s As String = If(tipo = &H63, Encoding.Unicode, Encoding.Latin1).GetString(m, i, n)
                i += n
                Return s
        End Select
        ' Only the parameter types listed above are read; any other type, such as varbinary, date,
        ' time or datetime2, raises this exception, whereas SQL Server accepts those parameter
        ' types.
        Throw New Exception("Tipo di parametro non gestito: " & tipo)
    End Function

    ''' <summary>A value as a PostgreSQL literal; text stays quoted, so PostgreSQL fits it to the
    ''' column it meets, as SQL Server converts implicitly.</summary>
    Public Function Letterale(ByVal v As Object) As String
        If v Is DBNull.Value OrElse v Is Nothing Then Return "NULL"
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If TypeOf v Is DateTime Then Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.ffffff", CultureInfo.InvariantCulture) & "'"
        If TypeOf v Is String OrElse TypeOf v Is Guid Then Return "'" & v.ToString().Replace("'", "''") & "'"
        Dim testo As String = If(TypeOf v Is Double, CDbl(v).ToString("R", CultureInfo.InvariantCulture), Convert.ToString(v, CultureInfo.InvariantCulture))
        Return If(testo.StartsWith("-"), "(" & testo & ")", testo)
    End Function

    ''' <summary>The SQL Server type of a result column: the schema's declaration for a table column,
    ''' else the one that fits PostgreSQL's type and the values.</summary>
    Public Function TipoSql(ByVal tipoPg As String, ByVal dichiarato As String, ByVal righe As List(Of Object()), ByVal i As Integer) As String
        If dichiarato IsNot Nothing Then
            dichiarato = dichiarato.Replace(" identity", "").Replace(" ", "")
            Dim base As String = dichiarato.Split("("c)(0)
            Select Case base
                Case "int", "bigint", "smallint", "tinyint", "bit", "money", "real", "float" : Return base
                ' smallmoney columns are reported as 8-byte money, whereas SQL Server reports a
                ' smallmoney column with a 4-byte money value.
                Case "smallmoney" : Return "money"
                ' date, smalldatetime and datetime2 columns are all reported as datetime, whereas
                ' SQL Server reports each column with its declared type.
                Case "datetime", "smalldatetime", "date", "datetime2" : Return "datetime"
                Case "decimal", "numeric" : Return If(dichiarato.Contains("("), "decimal" & dichiarato.Substring(base.Length), "decimal(18,0)")
                ' char, varchar and nchar are reported as nvarchar, and text and ntext as
                ' nvarchar(max), whereas SQL Server reports each declared type with its own token.
                Case "nvarchar", "varchar", "nchar", "char"
                    Return If(dichiarato.Contains("max") OrElse Not dichiarato.Contains("("), "nvarchar(max)", "nvarchar" & dichiarato.Substring(base.Length))
                Case "text", "ntext" : Return "nvarchar(max)"
                Case "uniqueidentifier" : Return base
            End Select
        End If
        Select Case tipoPg
            Case "integer", "smallint" : Return "int"
            Case "bigint" : Return If(righe.All(Function(r) r(i) Is DBNull.Value OrElse Math.Abs(CLng(r(i))) <= Integer.MaxValue), "int", "bigint")
            Case "real" : Return "real"
            Case "double precision" : Return "float"
            Case "boolean" : Return "bit"
            Case "uuid" : Return "uniqueidentifier"
            Case "numeric"
                Dim scala As Integer = 0
                For Each r As Object() In righe
                    If r(i) IsNot DBNull.Value Then scala = Math.Max(scala, (Decimal.GetBits(CDec(r(i)))(3) >> 16) And 255)
                Next
                Return "decimal(38," & scala & ")"
        End Select
        If tipoPg.StartsWith("timestamp") OrElse tipoPg = "date" Then Return "datetime"
        Return If(righe.All(Function(r) r(i) Is DBNull.Value OrElse r(i).ToString().Length <= 4000), "nvarchar(4000)", "nvarchar(max)")
    End Function

End Module

''' <summary>The tokens of one response, in TDS 7.4 format.</summary>
Public Class Risposta

    Private ReadOnly flusso As New MemoryStream()
    Public ReadOnly W As New BinaryWriter(flusso)
    ''' <summary>
    ''' Every string column carries these same fixed collation bytes, whereas SQL Server sends each
    ''' column's own collation.
    ''' </summary>
    Public Shared ReadOnly Collazione As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Function Dati() As Byte()
        Return flusso.ToArray()
    End Function

    Public Sub Done(ByVal stato As Integer, ByVal comando As Integer, ByVal righe As Long, ByVal token As Byte)
        W.Write(token) : W.Write(CUShort(stato)) : W.Write(CUShort(comando)) : W.Write(righe)
    End Sub

    ''' <summary>
    ''' The error number (50000), state (1), class (16), line (1) and server name are fixed here,
    ''' whereas SQL Server reports the actual values for each error it raises.
    ''' </summary>
    Public Sub Errore(ByVal testo As String)
        Dim server As String = "standin"
        W.Write(CByte(&HAA))
        W.Write(CUShort(4 + 1 + 1 + 2 + testo.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        W.Write(50000) : W.Write(CByte(1)) : W.Write(CByte(16))
        W.Write(CUShort(testo.Length)) : W.Write(Encoding.Unicode.GetBytes(testo))
        W.Write(CByte(server.Length)) : W.Write(Encoding.Unicode.GetBytes(server))
        W.Write(CByte(0)) : W.Write(1)
    End Sub

    Public Sub EnvChange(ByVal tipo As Byte, ByVal nuovo As String, ByVal vecchio As String)
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + (nuovo.Length + vecchio.Length) * 2))
        W.Write(tipo)
        W.Write(CByte(nuovo.Length)) : W.Write(Encoding.Unicode.GetBytes(nuovo))
        W.Write(CByte(vecchio.Length)) : W.Write(Encoding.Unicode.GetBytes(vecchio))
    End Sub

    Public Sub EnvChange(ByVal tipo As Byte, ByVal nuovo As Byte(), ByVal vecchio As Byte())
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + nuovo.Length + vecchio.Length))
        W.Write(tipo)
        W.Write(CByte(nuovo.Length)) : W.Write(nuovo)
        W.Write(CByte(vecchio.Length)) : W.Write(vecchio)
    End Sub

    Public Sub Metadati(ByVal colonne As List(Of Colonna))
        W.Write(CByte(&H81)) : W.Write(CUShort(colonne.Count))
        For Each c As Colonna In colonne
            W.Write(0)
            W.Write(CUShort(1 Or If(c.Identita, &H10, If(c.Tabella Is Nothing, 0, 8))))
            Dim base As String = c.Tipo.Split("("c)(0)
            Select Case base
                Case "int", "bigint", "smallint", "tinyint"
                    W.Write(CByte(&H26)) : W.Write(Lunghezza(base))
                Case "bit" : W.Write(CByte(&H68)) : W.Write(CByte(1))
                Case "money" : W.Write(CByte(&H6E)) : W.Write(CByte(8))
                Case "real" : W.Write(CByte(&H6D)) : W.Write(CByte(4))
                Case "float" : W.Write(CByte(&H6D)) : W.Write(CByte(8))
                Case "datetime" : W.Write(CByte(&H6F)) : W.Write(CByte(8))
                Case "uniqueidentifier" : W.Write(CByte(&H24)) : W.Write(CByte(16))
                Case "decimal"
                    Dim ps As String() = c.Tipo.Substring(8).TrimEnd(")"c).Split(","c)
                    ' The data length is always 17 bytes whatever the precision, whereas SQL
                    ' Server sizes it by precision (5, 9, 13 or 17 bytes).
                    W.Write(CByte(&H6A)) : W.Write(CByte(17)) : W.Write(CByte(ps(0))) : W.Write(CByte(ps(1)))
                Case Else
                    Dim n As String = c.Tipo.Substring(9).TrimEnd(")"c)
                    W.Write(CByte(&HE7)) : W.Write(If(n = "max", UShort.MaxValue, CUShort(Math.Min(CInt(n), 4000) * 2))) : W.Write(Collazione)
            End Select
            W.Write(CByte(c.Nome.Length)) : W.Write(Encoding.Unicode.GetBytes(c.Nome))
        Next
    End Sub

    Private Shared Function Lunghezza(ByVal tipo As String) As Byte
        Select Case tipo
            Case "bigint" : Return 8
            Case "smallint" : Return 2
            Case "tinyint" : Return 1
        End Select
        Return 4
    End Function

    ''' <summary>Browse mode: the base tables (TABNAME) and, per column, its table, key and base
    ''' name (COLINFO), as SqlCommandBuilder reads them.</summary>
    Public Sub InfoTabelle(ByVal colonne As List(Of Colonna))
        Dim tabelle As List(Of String) = colonne.Where(Function(c) c.Tabella IsNot Nothing).Select(Function(c) c.Tabella).Distinct().ToList()
        Dim t As New MemoryStream()
        Dim wt As New BinaryWriter(t)
        For Each nome As String In tabelle
            wt.Write(CByte(1)) : wt.Write(CUShort(nome.Length)) : wt.Write(Encoding.Unicode.GetBytes(nome))
        Next
        W.Write(CByte(&HA4)) : W.Write(CUShort(t.Length)) : W.Write(t.ToArray())
        Dim info As New MemoryStream()
        Dim wi As New BinaryWriter(info)
        For k As Integer = 0 To colonne.Count - 1
            Dim c As Colonna = colonne(k)
            wi.Write(CByte(k + 1))
            If c.Tabella Is Nothing Then
                wi.Write(CByte(0)) : wi.Write(CByte(4))
            Else
                Dim diverso As Boolean = Not String.Equals(c.Base, c.Nome, StringComparison.OrdinalIgnoreCase)
                wi.Write(CByte(tabelle.IndexOf(c.Tabella) + 1))
                wi.Write(CByte(If(c.Chiave, 8, 0) Or If(diverso, &H20, 0)))
                If diverso Then wi.Write(CByte(c.Base.Length)) : wi.Write(Encoding.Unicode.GetBytes(c.Base))
            End If
        Next
        W.Write(CByte(&HA5)) : W.Write(CUShort(info.Length)) : W.Write(info.ToArray())
    End Sub

    Public Sub Riga(ByVal colonne As List(Of Colonna), ByVal valori As Object())
        W.Write(CByte(&HD1))
        For k As Integer = 0 To colonne.Count - 1
            Dim v As Object = valori(k)
            Dim nullo As Boolean = v Is DBNull.Value OrElse v Is Nothing
            Dim base As String = colonne(k).Tipo.Split("("c)(0)
            Select Case base
                Case "int", "bigint", "smallint", "tinyint"
                    Dim n As Byte = Lunghezza(base)
                    W.Write(If(nullo, CByte(0), n))
                    If Not nullo Then W.Write(BitConverter.GetBytes(Convert.ToInt64(v)), 0, n)
                Case "bit"
                    W.Write(If(nullo, CByte(0), CByte(1)))
                    If Not nullo Then W.Write(If(Convert.ToInt64(v) <> 0, CByte(1), CByte(0)))
                Case "money"
                    W.Write(If(nullo, CByte(0), CByte(8)))
                    If Not nullo Then
                        Dim x As Long = CLng(Decimal.Round(Convert.ToDecimal(v) * 10000D))
                        W.Write(CInt(x >> 32)) : W.Write(CUInt(x And &HFFFFFFFFL))
                    End If
                Case "real"
                    W.Write(If(nullo, CByte(0), CByte(4)))
                    If Not nullo Then W.Write(Convert.ToSingle(v))
                Case "float"
                    W.Write(If(nullo, CByte(0), CByte(8)))
                    If Not nullo Then W.Write(Convert.ToDouble(v))
                Case "datetime"
                    W.Write(If(nullo, CByte(0), CByte(8)))
                    If Not nullo Then
                        Dim d As DateTime = CDate(v)
                        W.Write(CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays))
                        W.Write(CUInt(Math.Round(d.TimeOfDay.Ticks * 3 / 100000D)))
                    End If
                Case "uniqueidentifier"
                    W.Write(If(nullo, CByte(0), CByte(16)))
                    If Not nullo Then W.Write(CType(v, Guid).ToByteArray())
                Case "decimal"
                    W.Write(If(nullo, CByte(0), CByte(17)))
                    If Not nullo Then
                        Dim scala As Integer = CInt(colonne(k).Tipo.Split(","c)(1).TrimEnd(")"c))
                        Dim d As Decimal = Decimal.Round(Convert.ToDecimal(v), scala)
                        Dim bits As Integer() = Decimal.GetBits(d)
                        Dim mantissa As New Numerics.BigInteger(New Byte() {}.Concat(BitConverter.GetBytes(bits(0))).Concat(BitConverter.GetBytes(bits(1))).Concat(BitConverter.GetBytes(bits(2))).Concat({CByte(0)}).ToArray())
                        Dim intero As Numerics.BigInteger = mantissa * Numerics.BigInteger.Pow(10, scala - ((bits(3) >> 16) And 255))
                        Dim cifre(15) As Byte
                        Dim b As Byte() = intero.ToByteArray()
                        Array.Copy(b, cifre, Math.Min(16, b.Length))
                        W.Write(If(d < 0, CByte(0), CByte(1)))
                        W.Write(cifre)
                    End If
                Case Else
                    Dim testo As Byte() = If(nullo, Nothing, Encoding.Unicode.GetBytes(If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))))
                    If colonne(k).Tipo.EndsWith("(max)") Then
                        If nullo Then
                            W.Write(ULong.MaxValue)
                        Else
                            W.Write(CULng(testo.Length))
                            If testo.Length > 0 Then W.Write(testo.Length) : W.Write(testo)
                            W.Write(0)
                        End If
                    Else
                        W.Write(If(nullo, UShort.MaxValue, CUShort(testo.Length)))
                        If Not nullo Then W.Write(testo)
                    End If
            End Select
        Next
    End Sub

End Class
