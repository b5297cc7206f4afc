Partial Public Class DBGestioneProduzioneDataSet
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub TipologiaProduzioneRowChangeEventHandler(ByVal sender As Object, ByVal e As TipologiaProduzioneRowChangeEvent)
    
    Public Delegate Sub LineaProduzioneRowChangeEventHandler(ByVal sender As Object, ByVal e As LineaProduzioneRowChangeEvent)
    
    Public Delegate Sub ConfezioneRowChangeEventHandler(ByVal sender As Object, ByVal e As ConfezioneRowChangeEvent)
    
    Public Delegate Sub EtichettaCartoneRowChangeEventHandler(ByVal sender As Object, ByVal e As EtichettaCartoneRowChangeEvent)
    
    Public Delegate Sub MovimentoOrdineRowChangeEventHandler(ByVal sender As Object, ByVal e As MovimentoOrdineRowChangeEvent)
    
    Public Delegate Sub ArticoliRowChangeEventHandler(ByVal sender As Object, ByVal e As ArticoliRowChangeEvent)
    
    Public Delegate Sub ProduzionePlanetRowChangeEventHandler(ByVal sender As Object, ByVal e As ProduzionePlanetRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TipologiaProduzioneRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TipologiaProduzioneRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TipologiaProduzioneRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TipologiaProduzioneRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LineaProduzioneRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LineaProduzioneRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LineaProduzioneRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LineaProduzioneRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ConfezioneRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ConfezioneRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ConfezioneRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ConfezioneRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EtichettaCartoneRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EtichettaCartoneRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EtichettaCartoneRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EtichettaCartoneRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MovimentoOrdineRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MovimentoOrdineRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As MovimentoOrdineRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As MovimentoOrdineRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ArticoliRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ArticoliRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ArticoliRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ArticoliRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ProduzionePlanetRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ProduzionePlanetRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ProduzionePlanetRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ProduzionePlanetRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Partial Public Class ProduzionePlanetRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Esportata() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.EsportataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Esportata' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.EsportataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataIns() As Date
            Get
                Return CType(Me(Me.tableProduzionePlanet.DataInsColumn),Date)
            End Get
            Set
                Me(Me.tableProduzionePlanet.DataInsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataMod() As Date
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.DataModColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DataMod' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.DataModColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineaProduzione() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.LineaProduzioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'LineaProduzione' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.LineaProduzioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Confezione() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.ConfezioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Confezione' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.ConfezioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EtichettaCartone() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.EtichettaCartoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EtichettaCartone' nella tabella 'ProduzionePlanet' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.EtichettaCartoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ordinamento() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.OrdinamentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Ordinamento' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.OrdinamentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IVA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.IVAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IVA' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Taglia() As String
            Get
                Try 
                    Return CType(Me(Me.tableProduzionePlanet.TagliaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Taglia' nella tabella 'ProduzionePlanet' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProduzionePlanet.TagliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceLottoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.CodiceLottoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceLottoNull()
            Me(Me.tableProduzionePlanet.CodiceLottoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceArticoloNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.CodiceArticoloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceArticoloNull()
            Me(Me.tableProduzionePlanet.CodiceArticoloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarCodeNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.BarCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarCodeNull()
            Me(Me.tableProduzionePlanet.BarCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItalianoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.ItalianoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItalianoNull()
            Me(Me.tableProduzionePlanet.ItalianoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLatinoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.LatinoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLatinoNull()
            Me(Me.tableProduzionePlanet.LatinoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrezzoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.PrezzoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrezzoNull()
            Me(Me.tableProduzionePlanet.PrezzoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.StatoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatoNull()
            Me(Me.tableProduzionePlanet.StatoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProduzioneNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.ProduzioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProduzioneNull()
            Me(Me.tableProduzionePlanet.ProduzioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEtichettaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.EtichettaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEtichettaNull()
            Me(Me.tableProduzionePlanet.EtichettaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTemperaturaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.TemperaturaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTemperaturaNull()
            Me(Me.tableProduzionePlanet.TemperaturaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdditiviNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.AdditiviColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdditiviNull()
            Me(Me.tableProduzionePlanet.AdditiviColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScadenzaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.ScadenzaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScadenzaNull()
            Me(Me.tableProduzionePlanet.ScadenzaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGlassaturaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.GlassaturaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGlassaturaNull()
            Me(Me.tableProduzionePlanet.GlassaturaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScadenzaDecongelatoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.ScadenzaDecongelatoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScadenzaDecongelatoNull()
            Me(Me.tableProduzionePlanet.ScadenzaDecongelatoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1ItalianoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1ItalianoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1ItalianoNull()
            Me(Me.tableProduzionePlanet.INGR1ItalianoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1LatinoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1LatinoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1LatinoNull()
            Me(Me.tableProduzionePlanet.INGR1LatinoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1PaeseNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1PaeseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1PaeseNull()
            Me(Me.tableProduzionePlanet.INGR1PaeseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1ZonaFAONull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1ZonaFAOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1ZonaFAONull()
            Me(Me.tableProduzionePlanet.INGR1ZonaFAOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1MetodoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1MetodoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1MetodoNull()
            Me(Me.tableProduzionePlanet.INGR1MetodoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1DataCongelamentoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1DataCongelamentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1DataCongelamentoNull()
            Me(Me.tableProduzionePlanet.INGR1DataCongelamentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1CongelatoreNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1CongelatoreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1CongelatoreNull()
            Me(Me.tableProduzionePlanet.INGR1CongelatoreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINGR1SequenzaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.INGR1SequenzaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINGR1SequenzaNull()
            Me(Me.tableProduzionePlanet.INGR1SequenzaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantitaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.QuantitaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantitaNull()
            Me(Me.tableProduzionePlanet.QuantitaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFasciaPrezzoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.FasciaPrezzoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFasciaPrezzoNull()
            Me(Me.tableProduzionePlanet.FasciaPrezzoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEsportataNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.EsportataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEsportataNull()
            Me(Me.tableProduzionePlanet.EsportataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataModNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.DataModColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataModNull()
            Me(Me.tableProduzionePlanet.DataModColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLineaProduzioneNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.LineaProduzioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLineaProduzioneNull()
            Me(Me.tableProduzionePlanet.LineaProduzioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConfezioneNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.ConfezioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConfezioneNull()
            Me(Me.tableProduzionePlanet.ConfezioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEtichettaCartoneNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.EtichettaCartoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEtichettaCartoneNull()
            Me(Me.tableProduzionePlanet.EtichettaCartoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrdinamentoNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.OrdinamentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrdinamentoNull()
            Me(Me.tableProduzionePlanet.OrdinamentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVANull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.IVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVANull()
            Me(Me.tableProduzionePlanet.IVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTagliaNull() As Boolean
            Return Me.IsNull(Me.tableProduzionePlanet.TagliaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTagliaNull()
            Me(Me.tableProduzionePlanet.TagliaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
