Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' Picks an incoming lot that still has a residual quantity. avvia returns its code, or "" when
''' the user closes the form without choosing.
''' </summary>
Public Class frmScegliLottoIN
    ''' <summary>
    ''' Filled only by bottoneConferma; avvia and btnAnnulla reset it to "".
    ''' </summary>
    Private CodiceLotto As String

    Public Function avvia() As String
        ' The field is cleared on every call, so closing the window without choosing returns ""
        ' even after an earlier pick.
        CodiceLotto = ""
        Me.ShowDialog()
        Return CodiceLotto
    End Function

    Private Sub frmScegliLottoIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Dt As New DataTable
        Cnn(0).Open()
        Dim Dad As New SqlClient.SqlDataAdapter(cmdLeggiLottiINQtaResPositiva)
        Dad.Fill(Dt)
        Cnn(0).Close()
        ' The grid is bound to the DataView itself, not the table. The filter handler casts
        ' DataSource to DataView, so it must stay that way.
        DBGLottiIN.DataSource = Dt.DefaultView
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        bottoneConferma()
    End Sub

    Private Sub DBGLottiIN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGLottiIN.DoubleClick
        bottoneConferma()
    End Sub

    ''' <summary>
    ''' Shared by the button and the grid double click, so both paths run the same selection check.
    ''' </summary>
    Private Sub bottoneConferma()
        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If
        CodiceLotto = CStr(DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        CodiceLotto = ""
        Me.Close()
    End Sub

    Private Sub TSDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizioneArticolo.KeyPress
        If e.KeyChar = vbCr Then
            Dim dv As DataView = DBGLottiIN.DataSource
            ' Enter applies a substring filter on Articolo, with quotes doubled; empty text shows
            ' every lot again.
            dv.RowFilter = "Articolo LIKE '*" & TSDescrizioneArticolo.Text.Replace("'", "''") & "*'"
        End If
    End Sub

End Class
