Partial Public Class DBGestioneProduzioneDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LineaProduzioneRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrizioneNull()
            Me(Me.tableLineaProduzione.DescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ConfezioneRow
        Inherits Global.System.Data.DataRow
        
        Private tableConfezione As ConfezioneDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConfezione = CType(Me.Table,ConfezioneDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableConfezione.IDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableConfezione.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codice() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableConfezione.CodiceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'Confezione' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConfezione.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tableConfezione.DescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'Confezione' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConfezione.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableConfezione.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceNull()
            Me(Me.tableConfezione.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableConfezione.DescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrizioneNull()
            Me(Me.tableConfezione.DescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EtichettaCartoneRow
        Inherits Global.System.Data.DataRow
        
        Private tableEtichettaCartone As EtichettaCartoneDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEtichettaCartone = CType(Me.Table,EtichettaCartoneDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableEtichettaCartone.IDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableEtichettaCartone.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codice() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEtichettaCartone.CodiceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'EtichettaCartone' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEtichettaCartone.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tableEtichettaCartone.DescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'EtichettaCartone' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEtichettaCartone.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableEtichettaCartone.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceNull()
            Me(Me.tableEtichettaCartone.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableEtichettaCartone.DescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrizioneNull()
            Me(Me.tableEtichettaCartone.DescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MovimentoOrdineRow
        Inherits Global.System.Data.DataRow
        
        Private tableMovimentoOrdine As MovimentoOrdineDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMovimentoOrdine = CType(Me.Table,MovimentoOrdineDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codice() As String
            Get
                Try 
                    Return CType(Me(Me.tableMovimentoOrdine.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'MovimentoOrdine' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMovimentoOrdine.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtaOrdi() As Single
            Get
                Try 
                    Return CType(Me(Me.tableMovimentoOrdine.QtaOrdiColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'QtaOrdi' nella tabella 'MovimentoOrdine' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMovimentoOrdine.QtaOrdiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDOrdineD() As Integer
            Get
                Return CType(Me(Me.tableMovimentoOrdine.IDOrdineDColumn),Integer)
            End Get
            Set
                Me(Me.tableMovimentoOrdine.IDOrdineDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Stato() As String
            Get
                Try 
                    Return CType(Me(Me.tableMovimentoOrdine.StatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Stato' nella tabella 'MovimentoOrdine' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMovimentoOrdine.StatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableMovimentoOrdine.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceNull()
            Me(Me.tableMovimentoOrdine.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtaOrdiNull() As Boolean
            Return Me.IsNull(Me.tableMovimentoOrdine.QtaOrdiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtaOrdiNull()
            Me(Me.tableMovimentoOrdine.QtaOrdiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetArticoliRows() As ArticoliRow()
            If (Me.Table.ChildRelations("MovimentoOrdine_Articoli") Is Nothing) Then
                Return New ArticoliRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("MovimentoOrdine_Articoli")),ArticoliRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ArticoliRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticoli As ArticoliDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticoli = CType(Me.Table,ArticoliDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableArticoli.IDColumn),String)
            End Get
            Set
                Me(Me.tableArticoli.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tableArticoli.DescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'Articoli' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArticoli.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MovimentoOrdineRow() As MovimentoOrdineRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("MovimentoOrdine_Articoli")),MovimentoOrdineRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("MovimentoOrdine_Articoli"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableArticoli.DescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrizioneNull()
            Me(Me.tableArticoli.DescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ProduzionePlanetRow
        Inherits Global.System.Data.DataRow
        
        Private tableProduzionePlanet As ProduzionePlanetDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProduzionePlanet = CType(Me.Table,ProduzionePlanetDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDOrdineProduzione() As Integer
            Get
                Return CType(Me(Me.tableProduzionePlanet.IDOrdineProduzioneColumn),Integer)
            End Get
            Set
                Me(Me.tableProduzionePlanet.IDOrdineProduzioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodiceLotto() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.CodiceLottoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceLotto' nella tabella 'ProduzionePlanet' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.CodiceLottoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodiceArticolo() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.CodiceArticoloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceArticolo' nella tabella 'ProduzionePlanet' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.CodiceArticoloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BarCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.BarCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'BarCode' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.BarCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Italiano() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.ItalianoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Italiano' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.ItalianoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Latino() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.LatinoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Latino' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.LatinoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prezzo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.PrezzoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Prezzo' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.PrezzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Stato() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.StatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Stato' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.StatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produzione() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.ProduzioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Produzione' nella tabella 'ProduzionePlanet' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.ProduzioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Etichetta() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.EtichettaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Etichetta' nella tabella 'ProduzionePlanet' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.EtichettaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Temperatura() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.TemperaturaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Temperatura' nella tabella 'ProduzionePlanet' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.TemperaturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Additivi() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.AdditiviColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Additivi' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.AdditiviColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Scadenza() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.ScadenzaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Scadenza' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.ScadenzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Glassatura() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.GlassaturaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Glassatura' nella tabella 'ProduzionePlanet' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.GlassaturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScadenzaDecongelato() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.ScadenzaDecongelatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ScadenzaDecongelato' nella tabella 'ProduzionePlanet' "& _ 
                            "è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.ScadenzaDecongelatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1Italiano() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1ItalianoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1Italiano' nella tabella 'ProduzionePlanet' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1ItalianoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1Latino() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1LatinoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1Latino' nella tabella 'ProduzionePlanet' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1LatinoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1Paese() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1PaeseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1Paese' nella tabella 'ProduzionePlanet' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1PaeseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1ZonaFAO() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1ZonaFAOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1ZonaFAO' nella tabella 'ProduzionePlanet' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1ZonaFAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1Metodo() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1MetodoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1Metodo' nella tabella 'ProduzionePlanet' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1MetodoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1DataCongelamento() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1DataCongelamentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1DataCongelamento' nella tabella 'ProduzionePlanet"& _ 
                            "' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1DataCongelamentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1Congelatore() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1CongelatoreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1Congelatore' nella tabella 'ProduzionePlanet' è D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1CongelatoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INGR1Sequenza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.INGR1SequenzaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'INGR1Sequenza' nella tabella 'ProduzionePlanet' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.INGR1SequenzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantita() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.QuantitaColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Quantita' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.QuantitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FasciaPrezzo() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.FasciaPrezzoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FasciaPrezzo' nella tabella 'ProduzionePlanet' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.FasciaPrezzoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
