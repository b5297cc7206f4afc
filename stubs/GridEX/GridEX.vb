' Stand-in for the Janus GridEX grid (Janus.Windows.GridEX), a commercial control that no package
' registry serves. The program's build compiles this file in. It holds only what frmExpPlanet and
' frmConvalidaOrdine call: a DataGridView bound as usual, whose columns and named drop-downs are
' declared by the layout string of its DesignTimeLayout.
'
' The layout string is this stand-in's own plain format: one item a line, fields separated by "|".
'   Colonna|DataMember|Caption               a column bound to DataMember
'   Colonna|DataMember|Caption|DropDown      a column that takes its value from the named drop-down
'   DropDown|Name|ValueMember|DisplayMember  a drop-down, filled by its SetDataBinding
'   DropDown|Name|ValueMember|DisplayMember|Table
'                                            a drop-down filled from that table of the DataSet the
'                                            grid is bound to
' A drop-down column shows the DisplayMember and stores the ValueMember as text, with a blank choice
' first; a value missing from the list is shown as it is.

Imports System.ComponentModel

Namespace Global.Janus.Windows.GridEX

    Public Enum ColumnAutoSizeMode
        None
        DataCellsWithHeaders
    End Enum

    Public Class GridEXLayout
        Public Property LayoutString As String
    End Class

    Public Class GridEX
        Inherits DataGridView

        Public ReadOnly DropDowns As New Dictionary(Of String, GridEX)
        Private disposizione As GridEXLayout
        Private proprietario As GridEX
        Private valore, testo, tabella As String
        Private elenco As IList
        Private ReadOnly voci As New List(Of KeyValuePair(Of String, String))

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
        End Sub

        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
            Get
                Return If(AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, Global.Janus.Windows.GridEX.ColumnAutoSizeMode.DataCellsWithHeaders, Global.Janus.Windows.GridEX.ColumnAutoSizeMode.None)
            End Get
            Set(ByVal value As ColumnAutoSizeMode)
                AutoSizeColumnsMode = If(value = Global.Janus.Windows.GridEX.ColumnAutoSizeMode.DataCellsWithHeaders, DataGridViewAutoSizeColumnsMode.AllCells, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return disposizione
            End Get
            Set(ByVal value As GridEXLayout)
                disposizione = value
                For Each riga As String In value.LayoutString.Split(ControlChars.Lf)
                    Dim campi() As String = riga.Trim().Split("|"c)
                    If campi(0) = "Colonna" Then
                        Dim colonna As DataGridViewColumn = New DataGridViewTextBoxColumn
                        If campi.Length > 3 Then colonna = New DataGridViewComboBoxColumn With {.Tag = campi(3)}
                        colonna.Name = campi(1)
                        colonna.DataPropertyName = campi(1)
                        colonna.HeaderText = campi(2)
                        Columns.Add(colonna)
                    ElseIf campi(0) = "DropDown" Then
                        DropDowns.Add(campi(1), New GridEX With {.proprietario = Me, .valore = campi(2), .testo = campi(3), .tabella = If(campi.Length > 4, campi(4), "")})
                    End If
                Next
            End Set
        End Property

        ''' <summary>
        ''' The position of the current row, -1 when there is none.
        ''' </summary>
        Public ReadOnly Property Row As Integer
            Get
                If CurrentRow Is Nothing Then Return -1
                Return CurrentRow.Index
            End Get
        End Property

        ''' <summary>
        ''' Binds a drop-down to a list and fills its columns in the grid that owns it.
        ''' </summary>
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            elenco = ListBindingHelper.GetList(dataSource, dataMember)
            If proprietario IsNot Nothing Then proprietario.caricaTendine()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            caricaTendine()
        End Sub

        ' Mono's combo cells keep the text chosen in the list: the cell shows the drop-down's text
        ' for the stored value, and stores the value of the text chosen.
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            Dim tendina As GridEX = tendinaDi(e.ColumnIndex)
            If tendina Is Nothing Then Return
            For Each voce As KeyValuePair(Of String, String) In tendina.voci
                If voce.Key = e.Value.ToString Then
                    e.Value = voce.Value
                    e.FormattingApplied = True
                    Return
                End If
            Next
        End Sub

        ' A changed cell is written to its row at once, so the forms save what the grid shows.
        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex < 0 Then Return
            Dim tendina As GridEX = tendinaDi(e.ColumnIndex)
            Dim cella As DataGridViewCell = Rows(e.RowIndex).Cells(e.ColumnIndex)
            If tendina IsNot Nothing AndAlso Not tendina.voci.Exists(Function(v) v.Key = cella.Value.ToString) Then
                Dim scelta As Integer = tendina.voci.FindIndex(Function(v) v.Value = cella.Value.ToString)
                If scelta >= 0 Then
                    cella.Value = tendina.voci(scelta).Key
                    Return
                End If
            End If
            If DataSource IsNot Nothing Then BindingContext(DataSource, DataMember).EndCurrentEdit()
        End Sub

        ' A value missing from its drop-down's list is shown as it is, without a message.
        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

        Private Function tendinaDi(ByVal indice As Integer) As GridEX
            If indice < 0 OrElse TypeOf Columns(indice) IsNot DataGridViewComboBoxColumn Then Return Nothing
            Return DropDowns(CStr(Columns(indice).Tag))
        End Function

        Private Sub caricaTendine()
            For Each colonna As DataGridViewColumn In Columns
                Dim tendina As GridEX = tendinaDi(colonna.Index)
                If tendina Is Nothing Then Continue For
                If tendina.tabella <> "" Then
                    Dim origine As Object = DataSource
                    If TypeOf origine Is BindingSource Then origine = CType(origine, BindingSource).DataSource
                    tendina.elenco = ListBindingHelper.GetList(origine, tendina.tabella)
                End If
                tendina.voci.Clear()
                tendina.voci.Add(New KeyValuePair(Of String, String)("", ""))
                If tendina.elenco IsNot Nothing Then
                    For Each voce As DataRowView In tendina.elenco
                        tendina.voci.Add(New KeyValuePair(Of String, String)(voce(tendina.valore).ToString, voce(tendina.testo).ToString))
                    Next
                End If
                Dim elementi As DataGridViewComboBoxCell.ObjectCollection = CType(colonna, DataGridViewComboBoxColumn).Items
                elementi.Clear()
                For Each voce As KeyValuePair(Of String, String) In tendina.voci
                    elementi.Add(voce.Value)
                Next
            Next
        End Sub

    End Class

End Namespace
