Imports GestioneProduzione.Generale
Imports PRIRIMEXLibrary.Connessione

Public Class frmStampa
    Private Codice As String
    Private Tipo As String
    Private DataDa As Date
    Private DataA As Date
    Private Lingua As String
    ''' <summary>
    ''' Read only by the "LSTIN" report, which projects its columns.
    ''' </summary>
    Private Dati As DataTable

    ''' <summary>
    ''' Filled by carica or caricaBolla during Load, then read by Load to bind the grid and by
    ''' PrintPage to draw the pages.
    ''' </summary>
    Friend Intestazione As String
    Friend Tabella As DataTable
    ''' <summary>
    ''' Index of the next row to print. It carries over between PrintPage calls, so each page
    ''' resumes where the last one stopped.
    ''' </summary>
    Private riga As Integer     '- prima riga della pagina in stampa

    ''' <summary>
    ''' Tipo picks the report: "GAI"/"GAO"/"GLI"/"GLO" stock by article or lot (Codice "V" leaves
    ''' out null stock, "F" keeps it), "SC" product sheet of lot Codice, "LSTIN" the lots in Dati,
    ''' "BL"/"BLS" delivery note Codice with and without details (no Codice: a blank note), "PG"
    ''' production and "PC" pieces per package from DataDa to DataA, "MD" movements from DataDa to
    ''' DataA, "ML" movements of lot Codice. Lingua is "Default" or the suffix of a Traduzioni
    ''' column ("EN", "DE", "SP", "FR").
    ''' </summary>
    Public Sub avvia(ByVal Codice As String, ByVal Tipo As String, ByVal DataDa As Date, ByVal DataA As Date, ByVal Lingua As String, ByVal Dati As DataTable)
        ' All parameters are stored before ShowDialog because ShowDialog raises Load, and carica
        ' reads them there.
        Me.Codice = Codice
        Me.Tipo = Tipo
        Me.DataDa = DataDa
        Me.DataA = DataA
        Me.Lingua = Lingua
        Me.Dati = Dati
        Me.ShowDialog()
    End Sub

    Private Sub frmStampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One connection stays open for the whole load. leggi, and the ExecuteScalar in
        ' caricaBolla, rely on it being open, and Finally closes it even when a query throws.
        Cnn(0).Open()
        Try
            carica()
        Finally
            Cnn(0).Close()
        End Try
        lblIntestazione.Text = Intestazione
        DBGStampa.DataSource = Tabella
        DBGStampa.AutoResizeColumns()
        ' Margins are in hundredths of an inch, so 40 gives 0.4 inch on each side.
        PrintDocument1.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 40, 40, 40)
    End Sub

    ''' <summary>
    ''' The adapter leaves an open connection as it finds it, so this works only inside the
    ''' open/close pair in Load.
    ''' </summary>
    Private Function leggi(ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim t As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(t)
        Return t
    End Function

    ''' <summary>
    ''' The range covers whole days: it runs to the last instant of DataA, so movements stored with
    ''' their time on that day are in.
    ''' </summary>
    Private Function leggiPeriodo(ByVal cmd As SqlClient.SqlCommand) As DataTable
        cmd.Parameters("@DTda").Value = DataDa.Date
        ' If DataA is 15/03, the upper bound is 15/03 23:59:59.997. Three milliseconds is the SQL
        ' Server datetime step, so the bound does not round up to midnight of 16/03.
        cmd.Parameters("@DTa").Value = DataA.Date.AddDays(1).AddMilliseconds(-3)
        Return leggi(cmd)
    End Function

    ''' <summary>
    ''' DataScadenza holds a number of days: the column becomes the date Inizio plus those days, as
    ''' the lists show it.
    ''' </summary>
    Private Sub mostraScadenza(ByVal t As DataTable, ByVal Inizio As String, ByVal Giorni As String)
        ' The new Date column goes into the old column's position, the day count is removed, and
        ' the new column takes its name. Column order is kept. For example, Inizio 10/01 with 30
        ' days becomes 09/02, and a null in either input leaves the cell null.
        Dim Scadenza As DataColumn = t.Columns.Add(Giorni & "_Data", GetType(Date))
        Scadenza.SetOrdinal(t.Columns(Giorni).Ordinal)
        For Each r As DataRow In t.Rows
            If Not IsDBNull(r(Inizio)) And Not IsDBNull(r(Giorni)) Then r(Scadenza) = CDate(r(Inizio)).AddDays(Val(r(Giorni)))
        Next
        t.Columns.Remove(Giorni)
        Scadenza.ColumnName = Giorni
    End Sub

    Private Sub carica()
        ' Shared suffix used by the PG, PC and MD headings.
        Dim periodo As String = " dal " & Format(DataDa, "dd/MM/yyyy") & " al " & Format(DataA, "dd/MM/yyyy")

        Select Case Tipo
            Case "GAI"
                Intestazione = "Giacenza materie prime per articolo"
                ' Only a Codice of exactly "V" picks the command that leaves out null stock; any
                ' other value keeps all rows.
                Tabella = leggi(If(Codice = "V", cmdRptGiacenzaArticoliIN_Filtrato, cmdRptGiacenzaArticoliIN))
            Case "GAO"
                Intestazione = "Giacenza prodotti finiti per articolo"
                Tabella = leggi(If(Codice = "V", cmdRptGiacenzaArticoliOUT_Filtrato, cmdRptGiacenzaArticoliOUT))
            Case "GLI"
                Intestazione = "Giacenza materie prime per lotto"
                Tabella = leggi(If(Codice = "V", cmdRptGiacenzaLottiIN_Filtrato, cmdRptGiacenzaLottiIN))
            Case "GLO"
                Intestazione = "Giacenza prodotti finiti per lotto"
                Tabella = leggi(If(Codice = "V", cmdRptGiacenzaLottiOUT_Filtrato, cmdRptGiacenzaLottiOUT))
            Case "SC"
                cmdRptSchedaProdotto.Parameters("@CodiceLottoOUT").Value = Codice
                Tabella = leggi(cmdRptSchedaProdotto)
                ' The day counts are turned into dates before the heading is built, so the heading
                ' shows LottoOUT_DataScadenza as a date.
                mostraScadenza(Tabella, "LottoOUT_DataProduzione", "LottoOUT_DataScadenza")
                mostraScadenza(Tabella, "LottoIN_DataArrivo", "LottoIN_DataScadenza")
                Intestazione = "Scheda prodotto - lotto " & Codice
                ' The LottoOUT_ fields are read from the first row only, then dropped by the
                ' projection below. With no rows, the heading keeps just the lot number.
                If Tabella.Rows.Count > 0 Then
                    With Tabella.Rows(0)
                        Intestazione &= vbCrLf & .Item("LottoOUT_CodiceArticolo") & " " & .Item("LottoOUT_Articolo") & " - " & .Item("LottoOUT_NomeItaliano") & " (" & .Item("LottoOUT_NomeLatino") & ")" & vbCrLf & _
                            "Prodotto il " & String.Format("{0:dd/MM/yyyy}", .Item("LottoOUT_DataProduzione")) & ", scadenza " & String.Format("{0:dd/MM/yyyy}", .Item("LottoOUT_DataScadenza")) & _
                            ", quantità " & .Item("LottoOUT_Quantita") & ", colli " & .Item("LottoOUT_Colli") & vbCrLf & "Note: " & .Item("LottoOUT_Note")
                    End With
                End If
                ' ToTable(False, ...) keeps only the listed columns, in that order, and throws if
                ' any name is missing.
                Tabella = Tabella.DefaultView.ToTable(False, "LottoIN_CodiceLotto", "LottoIN_Articolo", "LottoIN_NomeLatino", "LottoIN_ZonaFAO", "LottoIN_MetodoCattura", "LottoIN_PaeseDiOrigine", "LottoIN_Fornitore", "LottoIN_LottoFornitore", "LottoIN_DataArrivo", "LottoIN_DataScadenza", "LottoIN_Quantita")
            Case "LSTIN"
                Intestazione = "Lotti in ingresso"
                ' Dati must hold every listed column. The expiry conversion runs after the
                ' projection, on the copy.
                Tabella = Dati.DefaultView.ToTable(False, "CodiceLotto", "Articolo", "NomeLatino", "ZonaFAO", "MetodoCattura", "Fornitore", "LottoFornitore", "DataArrivo", "DataScadenza", "Quantita", "QuantitaResidua")
                mostraScadenza(Tabella, "DataArrivo", "DataScadenza")
            Case "PG"
                Intestazione = "Produzione" & periodo
                Tabella = leggiPeriodo(cmdRptSchedaProdotto1)
                ' The sort is applied through DefaultView, and ToTable copies the rows in that
                ' order. Sequenza orders the rows but is not printed.
                Tabella.DefaultView.Sort = "LottoOUT_DataProduzione, LottoOUT_CodiceLotto, Sequenza"
                Tabella = Tabella.DefaultView.ToTable(False, "LottoOUT_DataProduzione", "LottoOUT_CodiceLotto", "LottoOUT_Articolo", "LottoOUT_Quantita", "LottoOUT_Colli", "Pezzi", "LottoIN_CodiceLotto", "LottoIN_Articolo", "LottoIN_Fornitore", "LottoIN_LottoFornitore")
            Case "PC"
                Intestazione = "Dettaglio pezzi per collo" & periodo
                Tabella = leggiPeriodo(cmdRptColliPezzi)
            Case "MD"
                Intestazione = "Movimenti" & periodo
                Tabella = leggiPeriodo(cmdRptMovimenti)
            Case "ML"
                Intestazione = "Movimenti del lotto " & Codice
                cmdRptMovimenti3.Parameters("@Codice").Value = Codice
                Tabella = leggi(cmdRptMovimenti3)
            Case "BL", "BLS"
                ' caricaBolla sets both Intestazione and Tabella.
                caricaBolla()
        End Select
        ' "G" covers the four stock reports, the only ones where "V" filters.
        If Tipo.StartsWith("G") And Codice = "V" Then Intestazione &= " (escluse giacenze nulle)"
        ' The lot prefixes go, so that the names tell apart in print; "IN " marks the incoming lots.
        For Each c As DataColumn In Tabella.Columns
            ' For example, in PG "LottoIN_Articolo" becomes "IN Articolo" and "LottoOUT_Articolo"
            ' becomes "Articolo". In every other report both prefixes are just dropped.
            c.ColumnName = c.ColumnName.Replace("LottoOUT_", "").Replace("LottoIN_", If(Tipo = "PG", "IN ", ""))
        Next
    End Sub

    ''' <summary>
    ''' The note's header, its site and tax status, and its lines with the article descriptions
    ''' in Lingua where Traduzioni holds them. Without Codice the layout comes out blank.
    ''' </summary>
    Private Sub caricaBolla()
        ' This blank heading stays unless a header row is found below.
        Intestazione = "Bolla n. ________ del ____________" & vbCrLf & "Destinatario:" & vbCrLf & "Destinazione:"
        ' Val turns an empty or non-numeric Codice into 0.
        cmdLeggiTestataBollaCliFor.Parameters("@Codice").Value = Val(Codice)
        Dim Testata As DataTable = leggi(cmdLeggiTestataBollaCliFor)
        If Testata.Rows.Count > 0 Then
            With Testata.Rows(0)
                Intestazione = .Item("TipoBolla") & " n. " & .Item("NumeroBolla") & " del " & String.Format("{0:dd/MM/yyyy}", .Item("Data")) & vbCrLf & _
                    "Destinatario: " & .Item("Cliente") & " " & .Item("Descrizione")
                ' The site is looked up by the header's customer and site.
                cmdLeggiSedeCliente.Parameters("@Codice").Value = .Item("Cliente")
                cmdLeggiSedeCliente.Parameters("@Sede").Value = .Item("Sede")
                Dim Sede As DataTable = leggi(cmdLeggiSedeCliente)
                If Sede.Rows.Count > 0 Then
                    With Sede.Rows(0)
                        Intestazione &= vbCrLf & "Destinazione: " & .Item("Descrizione") & ", " & .Item("Indirizzo") & ", " & .Item("Cap") & " " & .Item("Citta") & " (" & .Item("Provincia") & ")"
                    End With
                End If
                cmdIsTaxLess.Parameters("@CodiceTestataBolla").Value = .Item("Codice")
                ' ExecuteScalar gives Nothing when no row comes back and DBNull for a null value,
                ' so both are checked before use.
                Dim Iva As Object = cmdIsTaxLess.ExecuteScalar
                ' IVA holds the customer's exemption code, empty for a taxed customer.
                If Not IsDBNull(Iva) AndAlso Iva IsNot Nothing AndAlso Iva.ToString <> "" Then Intestazione &= vbCrLf & "Esente IVA (" & Iva.ToString & ")"
                Intestazione &= vbCrLf & "Note: " & .Item("Note")
            End With
        End If

        cmdLeggiMovimentiTestataBolla.Parameters("@CodiceTestataBolla").Value = Val(Codice)
        Tabella = leggi(cmdLeggiMovimentiTestataBolla)
        ' Each line runs its own lookup by article description. For example, "EN" reads DescEN,
        ' and the original text stays when nothing matches or the translation is empty.
        If Lingua <> "Default" Then
            For Each r As DataRow In Tabella.Rows
                cmdLegTermine.Parameters("@Desc").Value = r("Articolo")
                Dim Termine As DataTable = leggi(cmdLegTermine)
                If Termine.Rows.Count > 0 AndAlso Termine.Rows(0)("Desc" & Lingua).ToString <> "" Then r("Articolo") = Termine.Rows(0)("Desc" & Lingua)
            Next
        End If
        ' "BL" keeps Confezioni and PrezzoUnitario, while "BLS" drops them.
        If Tipo = "BL" Then
            Tabella = Tabella.DefaultView.ToTable(False, "Articolo", "CodiceLottoOUT", "Colli", "Confezioni", "Quantita", "PrezzoUnitario")
        Else
            Tabella = Tabella.DefaultView.ToTable(False, "Articolo", "CodiceLottoOUT", "Colli", "Quantita")
        End If
        '-> bolla vuota: righe da compilare a mano
        If Testata.Rows.Count = 0 Then
            ' Fifteen empty rows are added after the projection, so they carry only the printed
            ' columns and print as blank lines.
            For i As Integer = 1 To 15
                Tabella.Rows.Add()
            Next
        End If
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Reset at the start of each print job, so printing after the preview has drawn the pages
        ' starts again from the first row.
        riga = 0
    End Sub

    ''' <summary>
    ''' The heading on the first page, then the column names and as many rows as fit, in equal
    ''' columns across the margins.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim carattere As New Font("Arial", 7)
        Dim grassetto As New Font("Arial", 7, FontStyle.Bold)
        ' A row is the font height plus 2 units, the space left for the separator line.
        Dim altezza As Single = carattere.GetHeight(e.Graphics) + 2
        ' Every column gets the same share. For example, 750 units over 6 columns give 125 each,
        ' with text clipped to 121 and an ellipsis.
        Dim larghezza As Single = e.MarginBounds.Width / Tabella.Columns.Count
        Dim formato As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter}
        Dim y As Single = e.MarginBounds.Top

        ' Since riga is 0 only on the first page, the heading prints once, while the column names
        ' repeat on every page.
        If riga = 0 Then
            Dim titolo As New Font("Arial", 11, FontStyle.Bold)
            e.Graphics.DrawString(Intestazione, titolo, Brushes.Black, e.MarginBounds.Left, y)
            y += e.Graphics.MeasureString(Intestazione, titolo).Height + altezza
        End If
        For c As Integer = 0 To Tabella.Columns.Count - 1
            e.Graphics.DrawString(Tabella.Columns(c).ColumnName, grassetto, Brushes.Black, New RectangleF(e.MarginBounds.Left + c * larghezza, y, larghezza - 4, altezza), formato)
        Next
        y += altezza
        e.Graphics.DrawLine(Pens.Black, e.MarginBounds.Left, y, e.MarginBounds.Right, y)
        y += 2
        ' The loop stops when the next row would cross the bottom margin; the rows left over go to
        ' the next page.
        Do While riga < Tabella.Rows.Count AndAlso y + altezza <= e.MarginBounds.Bottom
            For c As Integer = 0 To Tabella.Columns.Count - 1
                Dim v As Object = Tabella.Rows(riga)(c)
                ' Dates print day first. DBNull.ToString gives "", so null cells and the blank
                ' note rows print empty.
                Dim testo As String = If(TypeOf v Is Date, Format(v, "dd/MM/yyyy"), v.ToString)
                e.Graphics.DrawString(testo, carattere, Brushes.Black, New RectangleF(e.MarginBounds.Left + c * larghezza, y, larghezza - 4, altezza), formato)
            Next
            y += altezza
            e.Graphics.DrawLine(Pens.LightGray, e.MarginBounds.Left, y, e.MarginBounds.Right, y)
            riga += 1
        Loop
        ' Another PrintPage is requested while rows remain.
        e.HasMorePages = riga < Tabella.Rows.Count
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
