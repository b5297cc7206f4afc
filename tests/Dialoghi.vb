''' <summary>
''' Drives the program's modal windows from a test. While ShowDialog or MsgBox waits, a timer on the
''' UI thread runs the action queued for the form on top (also while an action waits on a dialog it
''' opened); a message box with no action queued is answered with the next queued answer (OK when
''' none) and its text is kept in Messaggi.
''' </summary>
Public Module Dialoghi

    Public ReadOnly Messaggi As New List(Of String)
    Private ReadOnly azioni As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly risposte As New Queue(Of DialogResult)
    Private WithEvents orologio As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub Quando(Of T As Form)(ByVal azione As Action(Of T))
        azioni.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) azione(CType(f, T))))
    End Sub

    Public Sub Rispondi(ByVal risposta As DialogResult)
        risposte.Enqueue(risposta)
    End Sub

    Public Sub Azzera()
        Messaggi.Clear() : azioni.Clear() : risposte.Clear()
    End Sub

    Private Sub orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles orologio.Tick
        ' The last visible form: hidden ones stay listed (the print status dialog of a preview).
        Dim cima As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible Then cima = f
        Next
        If cima Is Nothing OrElse Not cima.Modal Then Return
        If azioni.Count > 0 AndAlso azioni.Peek().Key Is cima.GetType() Then
            azioni.Dequeue().Value.Invoke(cima)
        ElseIf cima.GetType().Name = "MessageBoxForm" Then
            Messaggi.Add(CStr(cima.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(cima)))
            cima.DialogResult = If(risposte.Count > 0, risposte.Dequeue(), DialogResult.OK)
        End If
    End Sub

End Module
