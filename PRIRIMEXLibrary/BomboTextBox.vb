''' <summary>
''' A TextBox that, when PRIRIMEX_Valuta is set, shows its number rounded to at most PRIRIMEX_Decimali
''' decimals (and the thousands separator when PRIRIMEX_SeparatoreMigliaia) once the user leaves it;
''' a whole number stays whole, as integer fields (Colli) need.
''' </summary>
Public Class BomboTextBox
    Inherits TextBox

    Public Property PRIRIMEX_Decimali As Integer
    Public Property PRIRIMEX_RifNomeCampoTabella As String
    Public Property PRIRIMEX_SeparatoreMigliaia As Boolean
    Public Property PRIRIMEX_Valuta As Boolean

    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
        Dim numero As Decimal
        If PRIRIMEX_Valuta AndAlso Decimal.TryParse(Text, numero) Then
            Text = numero.ToString(If(PRIRIMEX_SeparatoreMigliaia, "#,##0.", "0.") & New String("#"c, PRIRIMEX_Decimali))
        End If
        MyBase.OnValidated(e)
    End Sub

End Class
