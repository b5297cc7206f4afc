' Shared helpers for the lot and stock program: they hand out progressive codes, compute and store
' lot quantities, rebuild an output lot's ingredient list from its associated input lots, read and
' write text files, print label files, format numbers, check whether movements may still be
' edited, and export movements and delivery notes to MagoXP. They share the connections Cnn(0) and
' Cnn(1) and prebuilt command objects, so call order matters. Most procedures call Open without
' checking state and close the connection when they finish, so a caller must not already hold that
' connection open. possoModificareMovimento, and the Cnn(0) handling in calcolaQuantitaResidua,
' are the exceptions.
Imports System.Data.SqlClient
Imports System.Transactions
Imports PRIRIMEXLibrary.Connessione

Partial Module Generale

    ''Progressivo''
    ''Lotti''

    ''Export MagoXP'''''''''''''


    Public Function assegnaProgressivo(ByVal nome As String) As Long


        ' When the read returns no row, Progressivo stays 0, and that 0 is written back and
        ' returned.
        Dim Progressivo As Long
        Dim rs As SqlDataReader
        Try

            Cnn(1).Open()
            ' Serializable keeps the row read below locked until Commit, so another caller's
            ' read-and-increment of the same counter cannot slip between this read and the update.
            TransactionSerializable = Cnn(1).BeginTransaction(System.Data.IsolationLevel.Serializable)

            cmdCercaProgressivo.Transaction = TransactionSerializable

            rs = cmdCercaProgressivo.ExecuteReader
            If rs.Read Then

                If nome = "TestataBolla" Or nome = "MovimentoBolla" Or nome = "Movimento" Then
                    ' Only these three counters are range-checked. Example: with FPN 1000 and LPN
                    ' 1999 the stored value must lie between 999 and 1998, so the value handed out
                    ' lies between 1000 and 1999; a stored 1999 raises "Codici esauriti!".
                    If rs.Item(nome) < My.Settings.FPN - 1 Or rs.Item(nome) > My.Settings.LPN - 1 Then
                        Throw New Exception("Codici esauriti!")
                    End If

                End If
                ' nome picks both the column read here and the column updated below, so it must
                ' name a column of the Progressivo table.
                Progressivo = rs.Item(nome) + 1

            End If
            rs.Close()
            ' The update always targets the row with Codice = 1, which is where the new counter
            ' value is stored.
            cmdSettaProgressivo = New SqlClient.SqlCommand("Update Progressivo SET " & nome & " = " & CStr(Progressivo) & " WHERE Codice = 1", Cnn(1))

            cmdSettaProgressivo.Transaction = TransactionSerializable

            cmdSettaProgressivo.ExecuteNonQuery()

            TransactionSerializable.Commit()

            Cnn(1).Close()

            Return Progressivo
        Catch ex As Exception
            MsgBox(ex.Message)

            Try
                ' The inner Try swallows a Rollback that fails itself, so the message already
                ' shown stays the only one.
                TransactionSerializable.Rollback()
            Catch

            End Try
            ' Nothing converted to Long is 0, so callers receive 0 when no code could be assigned.
            Return Nothing
        Finally
            If Cnn(1).State = ConnectionState.Open Then Cnn(1).Close()
        End Try

    End Function

    Public Sub settaQuantitaResiduaLottoIN(ByVal CodiceLotto As String)
        ' The residue is computed before Cnn(1) is opened here, because calcolaQuantitaResidua
        ' opens and closes Cnn(1) itself.
        Dim QuantitaResidua As Decimal = calcolaQuantitaResidua(CodiceLotto, "IN")

        Try
            Cnn(1).Open()
            cmdSettaQtaResiduaLottoIN.Parameters.Item("@QuantitaResidua").Value = QuantitaResidua
            cmdSettaQtaResiduaLottoIN.Parameters.Item("@CodiceLotto").Value = CodiceLotto
            cmdSettaQtaResiduaLottoIN.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Errore nella modifica della quantita Residua! " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If Cnn(1).State = ConnectionState.Open Then Cnn(1).Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the quantity for an IN or OUT lot. Any other TipoLotto runs no query and yields 0.
    ''' </summary>
    Public Function calcolaQuantitaResidua(ByVal CodiceLotto As String, ByVal TipoLotto As String) As Decimal
        Dim QuantitaResidua As Decimal = 0
        Dim rs As SqlDataReader
        Try
            ' Cnn(1) is opened unconditionally, so it must be closed on entry. Cnn(0) is opened
            ' only if closed, but both are closed on exit, even a Cnn(0) the caller had open.
            Cnn(1).Open()
            If Cnn(0).State = ConnectionState.Closed Then Cnn(0).Open()
            Select Case TipoLotto
                Case "IN"
                    cmdQuantitaTotaleLottoIN.Parameters.Item("@CodiceLottoIN").Value = CodiceLotto
                    rs = cmdQuantitaTotaleLottoIN.ExecuteReader
                    If rs.Read AndAlso rs.Item("Quantita") IsNot System.Convert.DBNull Then
                        ' The value passes through formattaDecimal and back to Decimal, which
                        ' rounds it to three decimals: 12.34567 becomes 12.346.
                        QuantitaResidua = formattaDecimal(rs.Item("Quantita"))
                    End If
                    rs.Close()
                Case "OUT"
                    cmdQuantitaResiduaLottoOUT.Parameters.Item("@CodiceLottoOUT").Value = CodiceLotto
                    rs = cmdQuantitaResiduaLottoOUT.ExecuteReader
                    If rs.Read Then
                        ' A NULL column prints as an empty string, so a lot with no movements gets
                        ' 0. This branch keeps full precision, unlike the IN branch.
                        If rs.Item("Quantita").ToString = "" Then
                            QuantitaResidua = 0
                        Else
                            QuantitaResidua = rs.Item("Quantita")
                        End If

                    End If
                    rs.Close()
            End Select

        Catch ex As Exception
            MsgBox("Errore nel calcolo della quantita residua: " & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        Finally
            If Cnn(1).State = ConnectionState.Open Then Cnn(1).Close()
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            ' Assigning the function name here is what returns the computed value when the Try
            ' completes normally.
            calcolaQuantitaResidua = QuantitaResidua
        End Try

    End Function
    Public Sub aggiornaIngredienti(ByVal CodiceLottoOut As String)
        Try
            ' Existing ingredient rows are deleted first so the rebuild below does not duplicate
            ' them. If the delete fails, the sub exits without rebuilding.
            Cnn(0).Open()
            cmdCancellaIngredienti.Parameters.Item("@CodiceLotto").Value = CodiceLottoOut
            cmdCancellaIngredienti.ExecuteNonQuery()
            Cnn(0).Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try

        Cnn(0).Open()

        Dim UltimoLotto As String = CodiceLottoOut
        Dim Corrente As String

        Dim cmdCercaCodiceOut As New SqlClient.SqlCommand("SELECT CodiceLottoOUT FROM AssociazioneLottiOUT WHERE CodiceLottoOUTAssociato = @CodiceLotto", Cnn(0))
        cmdCercaCodiceOut.Parameters.Add("@CodiceLotto", SqlDbType.NVarChar, 50)
        Try
            ' Walks up the association chain. If A is associated under B, and B under C, the
            ' lookups return B, C, then nothing, leaving Corrente = C, the top lot.
            Do
                Corrente = UltimoLotto
                cmdCercaCodiceOut.Parameters.Item("@CodiceLotto").Value = Corrente
                ' With no matching row ExecuteScalar gives Nothing, and in VB a Nothing string
                ' equals "", which ends the loop.
                UltimoLotto = cmdCercaCodiceOut.ExecuteScalar
            Loop Until UltimoLotto = ""
        Finally
            Cnn(0).Close()
        End Try

        Dim ordine As Long = 0
        Cnn(1).Open()

        ' Ingredients come from the IN lots of the top lot found above, but they are stored under
        ' the lot passed in.
        cmdLottiINAssociati.Parameters.Item("@CodiceLottoOUT").Value = Corrente
        Dim rs As SqlDataReader = cmdLottiINAssociati.ExecuteReader
        Do While rs.Read

            Try

                ' Each insert opens and closes Cnn(0), because the reader keeps Cnn(1) busy until
                ' rs.Close.
                Cnn(0).Open()
                cmdAggiungiIngrediente.Parameters.Item("@CodiceLotto").Value = CodiceLottoOut
                cmdAggiungiIngrediente.Parameters.Item("@Italiano").Value = rs.Item("NomeItaliano").ToString
                cmdAggiungiIngrediente.Parameters.Item("@Latino").Value = rs.Item("NomeLatino").ToString
                cmdAggiungiIngrediente.Parameters.Item("@Paese").Value = rs.Item("PaeseDiOrigine").ToString
                cmdAggiungiIngrediente.Parameters.Item("@Zona").Value = rs.Item("ZonaFAO").ToString
                cmdAggiungiIngrediente.Parameters.Item("@Metodo").Value = rs.Item("MetodoCattura").ToString
                cmdAggiungiIngrediente.Parameters.Item("@Sequenza").Value = ordine
                cmdAggiungiIngrediente.Parameters.Item("@DataCongelamento").Value = rs.Item("DataCongelamento")
                cmdAggiungiIngrediente.Parameters.Item("@Congelatore").Value = rs.Item("Congelatore")

                cmdAggiungiIngrediente.ExecuteNonQuery()
                Cnn(0).Close()
                ' ordine advances only after a successful insert, so the stored sequence stays 0,
                ' 1, 2… with no gaps when a row fails.
                ordine += 1
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            End Try

        Loop
        rs.Close()
        Cnn(1).Close()
    End Sub
    Public Sub aggiornaQuantitaLottoOUT(ByVal CodiceLottoOUT As String)
        ' Cnn(1) is opened outside any Try, and the read phase has no Catch. Read errors therefore
        ' reach the caller after the Finally closes the connection.
        Cnn(1).Open()
        cmdQuantitaCaricataLottoOUT.Parameters.Item("@CodiceLottoOUT").Value = CodiceLottoOUT
        Dim Quantita As Decimal
        Dim QuantitaResidua As Decimal
        Try
            Dim rs As SqlDataReader = cmdQuantitaCaricataLottoOUT.ExecuteReader
            If rs.Read Then
                ' An empty (NULL) sum counts as 0, and if no row is read, Quantita keeps its
                ' default of 0.
                If rs.Item("Quantita").ToString = "" Then
                    Quantita = 0
                Else
                    Quantita = formattaDecimal(rs.Item("Quantita"))
                End If
            End If
            rs.Close()

            cmdQuantitaResiduaLottoOUT.Parameters.Item("@CodiceLottoOUT").Value = CodiceLottoOUT
            rs = cmdQuantitaResiduaLottoOUT.ExecuteReader
            If rs.Read Then
                If rs.Item("Quantita").ToString = "" Then
                    QuantitaResidua = 0
                Else
                    QuantitaResidua = formattaDecimal(rs.Item("Quantita"))
                End If
            End If
            rs.Close()
        Finally
            Cnn(1).Close()
        End Try

        Try
            Cnn(1).Open()

            ' The loaded and residual quantities are written in one transaction, so either both
            ' columns change or neither does. The values come from the reads above, made outside
            ' this transaction.
            TransactionReadCommitted = Cnn(1).BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            cmdSettaQtaLottoOUT.Transaction = TransactionReadCommitted
            cmdSettaQtaLottoOUT.Parameters.Item("@CodiceLotto").Value = CodiceLottoOUT
            cmdSettaQtaLottoOUT.Parameters.Item("@Quantita").Value = Quantita
            cmdSettaQtaLottoOUT.ExecuteNonQuery()

            cmdSettaQtaResiduaLottoOUT.Transaction = TransactionReadCommitted
            cmdSettaQtaResiduaLottoOUT.Parameters.Item("@CodiceLotto").Value = CodiceLottoOUT
            cmdSettaQtaResiduaLottoOUT.Parameters.Item("@QuantitaResidua").Value = QuantitaResidua
            cmdSettaQtaResiduaLottoOUT.ExecuteNonQuery()
            TransactionReadCommitted.Commit()
            Cnn(1).Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                ' A failing Rollback is ignored so only the original error message is shown.
                TransactionReadCommitted.Rollback()
            Catch

            End Try
        Finally
            If Cnn(1).State = ConnectionState.Open Then Cnn(1).Close()
        End Try


    End Sub
    Public Function getFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String

        Dim strContents As String
        Dim objReader As System.IO.StreamReader
        Try

            objReader = New System.IO.StreamReader(FullPath)
            ' StreamReader built from a path detects the encoding from a byte-order mark and
            ' defaults to UTF-8.
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        ' An empty file also returns "", so callers tell a failure apart only by a non-empty
        ' ErrInfo.
        Return ""
    End Function
    Public Function saveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As Boolean

        Dim bAns As Boolean = False
        Dim objWriter As System.IO.StreamWriter
        Try
            ' StreamWriter built from a path overwrites an existing file and writes UTF-8.
            objWriter = New System.IO.StreamWriter(FullPath)
            objWriter.Write(strData)
            objWriter.Close()
            ' bAns is set only after Close succeeds, so True means the whole text reached the
            ' file.
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        Return bAns

    End Function
    Public Sub stampaEtichetta(ByVal NomeFileEtichetta As String)


        ' Any value other than "LPTMagazzino" sends the label to the office device. PathEtichetta
        ' is joined directly to the file name, so it must end with a path separator.
        If My.Settings.LPTCorrente = "LPTMagazzino" Then
            ' The quotes let the path contain spaces. Shell does not wait for the print command,
            ' so this returns before printing ends.
            Shell("print " & """" & My.Settings.PathEtichetta & NomeFileEtichetta & """" & " /D:" & My.Settings.LPTMagazzino, _
                AppWinStyle.MinimizedFocus, False, -1)
        Else
            Shell("print " & """" & My.Settings.PathEtichetta & NomeFileEtichetta & """" & " /D:" & My.Settings.LPTUfficio, _
                AppWinStyle.MinimizedFocus, False, -1)
        End If
    End Sub
    ''' <summary>
    ''' Converts with the current culture and returns exactly three decimals. For example, 2.5
    ''' becomes 2.500, using the culture's separator.
    ''' </summary>
    Public Function formattaDecimal(ByVal TestoNumero As String) As String
        Dim Numero As Decimal
        Try
            Numero = CDec(TestoNumero)
        Catch ex As Exception
            MsgBox("Errore nella conversione di " & TestoNumero & " in Decimal.")
            ' On bad input the user sees a message and the result is Nothing instead of a number.
            Return Nothing
        End Try
        Return Numero.ToString("0.000")
    End Function

    Public Function isLottoVenditaDiretta(ByVal Codice As String) As Boolean
        Dim rs As SqlDataReader
        Dim ProduzioneIN As Boolean = False
        Dim ProduzioneOUT As Boolean = False

        ' Both lookups call Open directly, so Cnn(1) and Cnn(0) must be closed on entry.
        Cnn(1).Open()
        cmdLeggiLottoIN.Parameters.Item("@CodiceLotto").Value = Codice
        rs = cmdLeggiLottoIN.ExecuteReader
        If rs.Read Then
            If rs IsNot Nothing Then ProduzioneIN = True
        End If

        rs.Close()
        Cnn(1).Close()

        Cnn(0).Open()
        cmdLeggiLottoOUT.Parameters.Item("@CodiceLotto").Value = Codice
        rs = cmdLeggiLottoOUT.ExecuteReader
        If rs.Read Then
            If rs IsNot Nothing Then ProduzioneOUT = True
        End If

        rs.Close()
        Cnn(0).Close()

        ' True only when the code is found by both the IN and the OUT lookup. Otherwise Nothing is
        ' returned, which as a Boolean is False.
        If ProduzioneIN And ProduzioneOUT Then
            Return True
        Else
            Return Nothing
        End If



    End Function

    ''' <summary>
    ''' False when the movement, or the movements of the lot (of the association, when both lots
    ''' are given), are already exported; empty codes are not checked.
    ''' </summary>
    Public Function possoModificareMovimento(ByVal codiceMovimento As String, ByVal codiceLottoIN As String, ByVal codiceLottoOUT As String) As Boolean
        Dim esportato As Boolean = False
        ' Cnn(0) is opened only if closed, and closed only if opened here, so a caller may already
        ' hold it open.
        Dim apri As Boolean = Cnn(0).State = ConnectionState.Closed
        If apri Then Cnn(0).Open()
        Try
            If codiceMovimento <> "" Then
                cmdCTRLMovimento.Parameters("@Codice").Value = codiceMovimento
                esportato = CInt(cmdCTRLMovimento.ExecuteScalar) <> 0
            End If
            ' When both lot codes are given, only the association check runs. The single-lot
            ' checks are used when just one code is present.
            If codiceLottoIN <> "" And codiceLottoOUT <> "" Then
                cmdCTRLMovimentiAssociazione.Parameters("@CodiceLottoIN").Value = codiceLottoIN
                cmdCTRLMovimentiAssociazione.Parameters("@CodiceLottoOUT").Value = codiceLottoOUT
                ' Or keeps a true result from the movement check, so a later check can add to it
                ' but never clear it.
                esportato = esportato Or cmdCTRLMovimentiAssociazione.ExecuteScalar > 0
            ElseIf codiceLottoIN <> "" Then
                cmdCTRLMovimentiLottoIN.Parameters("@CodiceLottoIN").Value = codiceLottoIN
                esportato = esportato Or cmdCTRLMovimentiLottoIN.ExecuteScalar > 0
            ElseIf codiceLottoOUT <> "" Then
                cmdCTRLMovimentiLottoOUT.Parameters("@CodiceLottoOUT").Value = codiceLottoOUT
                esportato = esportato Or cmdCTRLMovimentiLottoOUT.ExecuteScalar > 0
            End If
        Finally
            If apri Then Cnn(0).Close()
        End Try
        Return Not esportato
    End Function
    Public Function formattaPrezzo(ByVal TestoPrezzo As String) As String
        Dim Numero As Decimal
        Try
            Numero = CDec(TestoPrezzo)
        Catch ex As Exception
            MsgBox("Errore nella conversione di " & TestoPrezzo & " in Decimal.")
            Return Nothing
        End Try
        ' Two decimals, rounded: 3.456 becomes 3.46.
        Return Numero.ToString("0.00")
    End Function
    Public Sub SyncMagoXP()

        Dim ContLines As Integer = 0
        Dim ContBolle As Integer = 0
        Dim tot As Integer
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Cnn(0).Open()
        ' The total counts movement and delivery-note rows still to export. It sizes the progress
        ' bar and is read outside the transaction below.
        tot = cmdConteggioEXPMovimenti.ExecuteScalar + cmdConteggioEXPBolle.ExecuteScalar
        Cnn(0).Close()
        ' Forcing a value of at least 1 keeps the bar's maximum above zero when nothing needs
        ' exporting.
        If tot = 0 Then tot = 1
        Dim rs As SqlDataReader

        Dim opzioniTransazione As New TransactionOptions
        opzioniTransazione.IsolationLevel = System.Transactions.IsolationLevel.ReadCommitted
        opzioniTransazione.Timeout = New TimeSpan(0, 2, 0)

        Application.DoEvents()
        ' Connections opened inside the scope enlist in its ambient transaction. Both databases
        ' therefore commit together at scope.Complete or roll back together, including when the
        ' two-minute timeout expires.
        Using scope As New TransactionScope(TransactionScopeOption.Required, opzioniTransazione)
            Try
                CnnMagoXP.Open()
                ' Opening two connections in one scope promotes the transaction to a distributed
                ' one.
                Cnn(0).Open()

                frmMain.StatusStrip1.Visible = True
                frmMain.Messaggio.Text = "Esporto Movimenti e Bolle su MagoXP "
                frmMain.ProgBar.Value = 0
                frmMain.ProgBar.Maximum = tot
                frmMain.ProgBar.Step = 1


                rs = cmdLeggiEXPMovimenti.ExecuteReader

                Do While rs.Read
                    ContLines += 1

                    cmdAggiungiEXPMovimento.Parameters.Item("@Codice").Value = rs.Item("Codice")
                    cmdAggiungiEXPMovimento.Parameters.Item("@CodiceArticolo").Value = rs.Item("CodiceArticolo")
                    cmdAggiungiEXPMovimento.Parameters.Item("@Quantita").Value = rs.Item("Quantita")
                    cmdAggiungiEXPMovimento.Parameters.Item("@Stato").Value = rs.Item("Stato")
                    cmdAggiungiEXPMovimento.Parameters.Item("@Prezzo").Value = rs.Item("Prezzo")
                    cmdAggiungiEXPMovimento.Parameters.Item("@Data").Value = rs.Item("Data")
                    cmdAggiungiEXPMovimento.Parameters.Item("@Fornitore").Value = rs.Item("Fornitore")
                    cmdAggiungiEXPMovimento.Parameters.Item("@DDTFornitore").Value = rs.Item("DDTFornitore")

                    ' The copy in MagoXP is written already marked as exported.
                    cmdAggiungiEXPMovimento.Parameters.Item("@Esportata").Value = 1

                    cmdAggiungiEXPMovimento.ExecuteNonQuery()
                    frmMain.ProgBar.PerformStep()

                Loop
                rs.Close()


                ' The same query is run again to mark the source movements, and it must return the
                ' same rows as the copy pass. The marks are placed only after every copy
                ' succeeded.
                rs = cmdLeggiEXPMovimenti.ExecuteReader

                Do While rs.Read
                    cmdModificaEsportataMovimento.Parameters.Item("@Esportata").Value = 1
                    cmdModificaEsportataMovimento.Parameters.Item("@Codice").Value = rs.Item("Codice")
                    cmdModificaEsportataMovimento.ExecuteNonQuery()


                Loop

                rs.Close()

                rs = cmdLeggiEXPBolle.ExecuteReader

                Do While rs.Read
                    ' ContBolle counts every row returned by the query, so the message reports
                    ' rows copied.
                    ContBolle += 1
                    cmdAggiungiEXPBolla.Parameters.Item("@CodiceTestataBolla").Value = rs.Item("CodiceTestataBolla")
                    cmdAggiungiEXPBolla.Parameters.Item("@Data").Value = rs.Item("Data")
                    cmdAggiungiEXPBolla.Parameters.Item("@Cliente").Value = rs.Item("Cliente")
                    cmdAggiungiEXPBolla.Parameters.Item("@Sede").Value = rs.Item("Sede")
                    cmdAggiungiEXPBolla.Parameters.Item("@TipoBolla").Value = rs.Item("TipoBolla")
                    cmdAggiungiEXPBolla.Parameters.Item("@NumeroBolla").Value = rs.Item("NumeroBolla")
                    cmdAggiungiEXPBolla.Parameters.Item("@CodiceMovimentoBolla").Value = rs.Item("CodiceMovimentoBolla")
                    cmdAggiungiEXPBolla.Parameters.Item("@CodiceArticolo").Value = rs.Item("CodiceArticolo")
                    cmdAggiungiEXPBolla.Parameters.Item("@Quantita").Value = rs.Item("Quantita")
                    cmdAggiungiEXPBolla.Parameters.Item("@PrezzoUnitario").Value = rs.Item("PrezzoUnitario")
                    cmdAggiungiEXPBolla.Parameters.Item("@Esportata").Value = 1
                    cmdAggiungiEXPBolla.ExecuteNonQuery()
                    frmMain.ProgBar.PerformStep()

                Loop
                rs.Close()

                ' The source notes are marked only after all of them were copied. Both the line
                ' update and the header update are keyed on CodiceMovimentoBolla.
                rs = cmdLeggiEXPBolle.ExecuteReader

                Do While rs.Read
                    cmdModificaEsportataBolla.Parameters.Item("@Esportata").Value = 1
                    cmdModificaEsportataBolla.Parameters.Item("@Codice").Value = rs.Item("CodiceMovimentoBolla")
                    cmdModificaEsportataBolla.ExecuteNonQuery()
                    cmdModificaEsportataTestataBolla.Parameters.Item("@Esportata").Value = 1
                    cmdModificaEsportataTestataBolla.Parameters.Item("@Codice").Value = rs.Item("CodiceMovimentoBolla")
                    cmdModificaEsportataTestataBolla.ExecuteNonQuery()

                Loop
                rs.Close()


                ' Without Complete, disposing the scope rolls back both the MagoXP inserts and the
                ' exported flags.
                scope.Complete()
                MsgBox("Operazione Completata !" & vbNewLine & "Movimenti esportati : " & ContLines & vbNewLine & "Bolle esportate : " & ContBolle)

            Catch ex As Exception
                ' On any error nothing is committed, and the reported counts are never shown.
                MsgBox("Errore nella transazione: " & vbNewLine & ex.Message)
            Finally
                If CnnMagoXP.State = ConnectionState.Open Then CnnMagoXP.Close()
                If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
                scope.Dispose()
            End Try
        End Using

        frmMain.StatusStrip1.Visible = False
        Application.DoEvents()

        Cursor.Current = Cursors.Default
        Application.DoEvents()

    End Sub


End Module
