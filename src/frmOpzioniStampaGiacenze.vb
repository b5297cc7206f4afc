''' <summary>
''' Dialog for choosing which stock report to print. The caller passes a type to avvia, which stores
''' it and opens the form modally. Clicking btnStampa combines the articles-or-lots choice, the
''' zero-quantity checkbox and the stored type into a flag and a report code for frmStampa.avvia,
''' then closes the dialog.
''' </summary>
Public Class frmOpzioniStampaGiacenze
    Private tipo As String
    ''' <summary>
    ''' tipo must be set before ShowDialog because btnStampa_Click reads it while the modal dialog
    ''' is open.
    ''' </summary>
    Public Sub avvia(ByVal tipo As String)
        Me.tipo = tipo
        Me.ShowDialog()
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        If rdbArticoli.Checked Then
            '-> Giacenze Articoli
            If chkQtaZero.Checked Then
                '-> Esclude giac nulle
                frmStampa = Nothing
                If tipo = "IN" Then
                    ' The first argument is "V" when zero stocks are excluded and "F" when they
                    ' are included; both date arguments are Date.MinValue in every branch.
                    frmStampa.avvia("V", "GAI", Date.MinValue, Date.MinValue, "Default", Nothing)
                Else
                    frmStampa.avvia("V", "GAO", Date.MinValue, Date.MinValue, "Default", Nothing)
                End If
                ' Closing here ends the ShowDialog call in avvia and returns control to its
                ' caller.
                Me.Close()
            Else
                '-> Giacenze comprese nulle
                frmStampa = Nothing
                If tipo = "IN" Then
                    frmStampa.avvia("F", "GAI", Date.MinValue, Date.MinValue, "Default", Nothing)
                Else
                    frmStampa.avvia("F", "GAO", Date.MinValue, Date.MinValue, "Default", Nothing)
                End If
                Me.Close()
            End If
        Else
            '-> Giacenze lotti
            If chkQtaZero.Checked Then
                '-> Esclude giac nulle
                frmStampa = Nothing
                If tipo = "IN" Then
                    frmStampa.avvia("V", "GLI", Date.MinValue, Date.MinValue, "Default", Nothing)
                Else
                    frmStampa.avvia("V", "GLO", Date.MinValue, Date.MinValue, "Default", Nothing)
                End If
                Me.Close()
            Else
                '-> Giacenze comprese nulle
                frmStampa = Nothing
                If tipo = "IN" Then
                    frmStampa.avvia("F", "GLI", Date.MinValue, Date.MinValue, "Default", Nothing)
                Else
                    frmStampa.avvia("F", "GLO", Date.MinValue, Date.MinValue, "Default", Nothing)
                End If
                Me.Close()
            End If
        End If
    End Sub
End Class
