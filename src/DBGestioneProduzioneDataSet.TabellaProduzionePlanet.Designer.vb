Option Strict Off
Option Explicit On

Partial Public Class DBGestioneProduzioneDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProduzionePlanetDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProduzionePlanetRow
            Get
                Return CType(Me.Rows(index),ProduzionePlanetRow)
            End Get
        End Property
        
        Public Event ProduzionePlanetRowChanging As ProduzionePlanetRowChangeEventHandler
        
        Public Event ProduzionePlanetRowChanged As ProduzionePlanetRowChangeEventHandler
        
        Public Event ProduzionePlanetRowDeleting As ProduzionePlanetRowChangeEventHandler
        
        Public Event ProduzionePlanetRowDeleted As ProduzionePlanetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddProduzionePlanetRow(ByVal row As ProduzionePlanetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddProduzionePlanetRow( _
                    ByVal CodiceLotto As String,  _
                    ByVal CodiceArticolo As String,  _
                    ByVal BarCode As String,  _
                    ByVal Italiano As String,  _
                    ByVal Latino As String,  _
                    ByVal Prezzo As Decimal,  _
                    ByVal Stato As String,  _
                    ByVal Produzione As String,  _
                    ByVal Etichetta As String,  _
                    ByVal Temperatura As String,  _
                    ByVal Additivi As String,  _
                    ByVal Scadenza As String,  _
                    ByVal Glassatura As String,  _
                    ByVal ScadenzaDecongelato As String,  _
                    ByVal INGR1Italiano As String,  _
                    ByVal INGR1Latino As String,  _
                    ByVal INGR1Paese As String,  _
                    ByVal INGR1ZonaFAO As String,  _
                    ByVal INGR1Metodo As String,  _
                    ByVal INGR1DataCongelamento As String,  _
                    ByVal INGR1Congelatore As String,  _
                    ByVal INGR1Sequenza As Integer,  _
                    ByVal Quantita As Single,  _
                    ByVal FasciaPrezzo As String,  _
                    ByVal Esportata As String,  _
                    ByVal DataIns As Date,  _
                    ByVal DataMod As Date,  _
                    ByVal LineaProduzione As String,  _
                    ByVal Confezione As String,  _
                    ByVal EtichettaCartone As String,  _
                    ByVal Ordinamento As String,  _
                    ByVal IVA As Integer,  _
                    ByVal Taglia As String) As ProduzionePlanetRow
            Dim rowProduzionePlanetRow As ProduzionePlanetRow = CType(Me.NewRow,ProduzionePlanetRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, CodiceLotto, CodiceArticolo, BarCode, Italiano, Latino, Prezzo, Stato, Produzione, Etichetta, Temperatura, Additivi, Scadenza, Glassatura, ScadenzaDecongelato, INGR1Italiano, INGR1Latino, INGR1Paese, INGR1ZonaFAO, INGR1Metodo, INGR1DataCongelamento, INGR1Congelatore, INGR1Sequenza, Quantita, FasciaPrezzo, Esportata, DataIns, DataMod, LineaProduzione, Confezione, EtichettaCartone, Ordinamento, IVA, Taglia}
            rowProduzionePlanetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProduzionePlanetRow)
            Return rowProduzionePlanetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIDOrdineProduzione(ByVal IDOrdineProduzione As Integer) As ProduzionePlanetRow
            Return CType(Me.Rows.Find(New Object() {IDOrdineProduzione}),ProduzionePlanetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProduzionePlanetDataTable = CType(MyBase.Clone,ProduzionePlanetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProduzionePlanetDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIDOrdineProduzione = MyBase.Columns("IDOrdineProduzione")
            Me.columnCodiceLotto = MyBase.Columns("CodiceLotto")
            Me.columnCodiceArticolo = MyBase.Columns("CodiceArticolo")
            Me.columnBarCode = MyBase.Columns("BarCode")
            Me.columnItaliano = MyBase.Columns("Italiano")
            Me.columnLatino = MyBase.Columns("Latino")
            Me.columnPrezzo = MyBase.Columns("Prezzo")
            Me.columnStato = MyBase.Columns("Stato")
            Me.columnProduzione = MyBase.Columns("Produzione")
            Me.columnEtichetta = MyBase.Columns("Etichetta")
            Me.columnTemperatura = MyBase.Columns("Temperatura")
            Me.columnAdditivi = MyBase.Columns("Additivi")
            Me.columnScadenza = MyBase.Columns("Scadenza")
            Me.columnGlassatura = MyBase.Columns("Glassatura")
            Me.columnScadenzaDecongelato = MyBase.Columns("ScadenzaDecongelato")
            Me.columnINGR1Italiano = MyBase.Columns("INGR1Italiano")
            Me.columnINGR1Latino = MyBase.Columns("INGR1Latino")
            Me.columnINGR1Paese = MyBase.Columns("INGR1Paese")
            Me.columnINGR1ZonaFAO = MyBase.Columns("INGR1ZonaFAO")
            Me.columnINGR1Metodo = MyBase.Columns("INGR1Metodo")
            Me.columnINGR1DataCongelamento = MyBase.Columns("INGR1DataCongelamento")
            Me.columnINGR1Congelatore = MyBase.Columns("INGR1Congelatore")
            Me.columnINGR1Sequenza = MyBase.Columns("INGR1Sequenza")
            Me.columnQuantita = MyBase.Columns("Quantita")
            Me.columnFasciaPrezzo = MyBase.Columns("FasciaPrezzo")
            Me.columnEsportata = MyBase.Columns("Esportata")
            Me.columnDataIns = MyBase.Columns("DataIns")
            Me.columnDataMod = MyBase.Columns("DataMod")
            Me.columnLineaProduzione = MyBase.Columns("LineaProduzione")
            Me.columnConfezione = MyBase.Columns("Confezione")
            Me.columnEtichettaCartone = MyBase.Columns("EtichettaCartone")
            Me.columnOrdinamento = MyBase.Columns("Ordinamento")
            Me.columnIVA = MyBase.Columns("IVA")
            Me.columnTaglia = MyBase.Columns("Taglia")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIDOrdineProduzione = New Global.System.Data.DataColumn("IDOrdineProduzione", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDOrdineProduzione)
            Me.columnCodiceLotto = New Global.System.Data.DataColumn("CodiceLotto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceLotto)
            Me.columnCodiceArticolo = New Global.System.Data.DataColumn("CodiceArticolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceArticolo)
            Me.columnBarCode = New Global.System.Data.DataColumn("BarCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarCode)
            Me.columnItaliano = New Global.System.Data.DataColumn("Italiano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItaliano)
            Me.columnLatino = New Global.System.Data.DataColumn("Latino", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLatino)
            Me.columnPrezzo = New Global.System.Data.DataColumn("Prezzo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrezzo)
            Me.columnStato = New Global.System.Data.DataColumn("Stato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStato)
            Me.columnProduzione = New Global.System.Data.DataColumn("Produzione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduzione)
            Me.columnEtichetta = New Global.System.Data.DataColumn("Etichetta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtichetta)
            Me.columnTemperatura = New Global.System.Data.DataColumn("Temperatura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemperatura)
            Me.columnAdditivi = New Global.System.Data.DataColumn("Additivi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditivi)
            Me.columnScadenza = New Global.System.Data.DataColumn("Scadenza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScadenza)
            Me.columnGlassatura = New Global.System.Data.DataColumn("Glassatura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGlassatura)
            Me.columnScadenzaDecongelato = New Global.System.Data.DataColumn("ScadenzaDecongelato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScadenzaDecongelato)
            Me.columnINGR1Italiano = New Global.System.Data.DataColumn("INGR1Italiano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1Italiano)
            Me.columnINGR1Latino = New Global.System.Data.DataColumn("INGR1Latino", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1Latino)
            Me.columnINGR1Paese = New Global.System.Data.DataColumn("INGR1Paese", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1Paese)
            Me.columnINGR1ZonaFAO = New Global.System.Data.DataColumn("INGR1ZonaFAO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1ZonaFAO)
            Me.columnINGR1Metodo = New Global.System.Data.DataColumn("INGR1Metodo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1Metodo)
            Me.columnINGR1DataCongelamento = New Global.System.Data.DataColumn("INGR1DataCongelamento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1DataCongelamento)
            Me.columnINGR1Congelatore = New Global.System.Data.DataColumn("INGR1Congelatore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1Congelatore)
            Me.columnINGR1Sequenza = New Global.System.Data.DataColumn("INGR1Sequenza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINGR1Sequenza)
            Me.columnQuantita = New Global.System.Data.DataColumn("Quantita", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantita)
            Me.columnFasciaPrezzo = New Global.System.Data.DataColumn("FasciaPrezzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFasciaPrezzo)
            Me.columnEsportata = New Global.System.Data.DataColumn("Esportata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEsportata)
            Me.columnDataIns = New Global.System.Data.DataColumn("DataIns", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataIns)
            Me.columnDataMod = New Global.System.Data.DataColumn("DataMod", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataMod)
            Me.columnLineaProduzione = New Global.System.Data.DataColumn("LineaProduzione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineaProduzione)
            Me.columnConfezione = New Global.System.Data.DataColumn("Confezione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfezione)
            Me.columnEtichettaCartone = New Global.System.Data.DataColumn("EtichettaCartone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtichettaCartone)
            Me.columnOrdinamento = New Global.System.Data.DataColumn("Ordinamento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrdinamento)
            Me.columnIVA = New Global.System.Data.DataColumn("IVA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVA)
            Me.columnTaglia = New Global.System.Data.DataColumn("Taglia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaglia)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIDOrdineProduzione}, true))
            Me.columnIDOrdineProduzione.AutoIncrement = true
            Me.columnIDOrdineProduzione.AutoIncrementSeed = -1
            Me.columnIDOrdineProduzione.AutoIncrementStep = -1
            Me.columnIDOrdineProduzione.AllowDBNull = false
            Me.columnIDOrdineProduzione.ReadOnly = true
            Me.columnIDOrdineProduzione.Unique = true
            Me.columnCodiceLotto.MaxLength = 64
            Me.columnCodiceArticolo.MaxLength = 64
            Me.columnBarCode.MaxLength = 64
            Me.columnItaliano.MaxLength = 64
            Me.columnLatino.MaxLength = 64
            Me.columnStato.MaxLength = 64
            Me.columnProduzione.MaxLength = 64
            Me.columnEtichetta.MaxLength = 64
            Me.columnTemperatura.MaxLength = 64
            Me.columnAdditivi.MaxLength = 64
            Me.columnScadenza.MaxLength = 64
            Me.columnGlassatura.MaxLength = 64
            Me.columnScadenzaDecongelato.MaxLength = 64
            Me.columnINGR1Italiano.MaxLength = 64
            Me.columnINGR1Latino.MaxLength = 64
            Me.columnINGR1Paese.MaxLength = 64
            Me.columnINGR1ZonaFAO.MaxLength = 64
            Me.columnINGR1Metodo.MaxLength = 64
            Me.columnINGR1DataCongelamento.MaxLength = 64
            Me.columnINGR1Congelatore.MaxLength = 64
            Me.columnFasciaPrezzo.MaxLength = 64
            Me.columnEsportata.MaxLength = 64
            Me.columnDataIns.AllowDBNull = false
            Me.columnLineaProduzione.MaxLength = 64
            Me.columnConfezione.MaxLength = 64
            Me.columnEtichettaCartone.MaxLength = 64
            Me.columnOrdinamento.MaxLength = 64
            Me.columnTaglia.MaxLength = 64
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewProduzionePlanetRow() As ProduzionePlanetRow
            Return CType(Me.NewRow,ProduzionePlanetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProduzionePlanetRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProduzionePlanetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ProduzionePlanetRowChangedEvent) Is Nothing) Then
                RaiseEvent ProduzionePlanetRowChanged(Me, New ProduzionePlanetRowChangeEvent(CType(e.Row,ProduzionePlanetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ProduzionePlanetRowChangingEvent) Is Nothing) Then
                RaiseEvent ProduzionePlanetRowChanging(Me, New ProduzionePlanetRowChangeEvent(CType(e.Row,ProduzionePlanetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ProduzionePlanetRowDeletedEvent) Is Nothing) Then
                RaiseEvent ProduzionePlanetRowDeleted(Me, New ProduzionePlanetRowChangeEvent(CType(e.Row,ProduzionePlanetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ProduzionePlanetRowDeletingEvent) Is Nothing) Then
                RaiseEvent ProduzionePlanetRowDeleting(Me, New ProduzionePlanetRowChangeEvent(CType(e.Row,ProduzionePlanetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveProduzionePlanetRow(ByVal row As ProduzionePlanetRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DBGestioneProduzioneDataSet = New DBGestioneProduzioneDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ProduzionePlanetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TipologiaProduzioneRow
        Inherits Global.System.Data.DataRow
        
        Private tableTipologiaProduzione As TipologiaProduzioneDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTipologiaProduzione = CType(Me.Table,TipologiaProduzioneDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTipologiaProduzione.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTipologiaProduzione.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tableTipologiaProduzione.DescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'TipologiaProduzione' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTipologiaProduzione.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Etichetta() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTipologiaProduzione.EtichettaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Etichetta' nella tabella 'TipologiaProduzione' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTipologiaProduzione.EtichettaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Temp() As String
            Get
                Try 
                    Return CType(Me(Me.tableTipologiaProduzione.TempColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Temp' nella tabella 'TipologiaProduzione' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTipologiaProduzione.TempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableTipologiaProduzione.DescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrizioneNull()
            Me(Me.tableTipologiaProduzione.DescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEtichettaNull() As Boolean
            Return Me.IsNull(Me.tableTipologiaProduzione.EtichettaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEtichettaNull()
            Me(Me.tableTipologiaProduzione.EtichettaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTempNull() As Boolean
            Return Me.IsNull(Me.tableTipologiaProduzione.TempColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTempNull()
            Me(Me.tableTipologiaProduzione.TempColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LineaProduzioneRow
        Inherits Global.System.Data.DataRow
        
        Private tableLineaProduzione As LineaProduzioneDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLineaProduzione = CType(Me.Table,LineaProduzioneDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return CType(Me(Me.tableLineaProduzione.IDColumn),System.Guid)
            End Get
            Set
                Me(Me.tableLineaProduzione.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codice() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLineaProduzione.CodiceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'LineaProduzione' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLineaProduzione.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tableLineaProduzione.DescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'LineaProduzione' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableLineaProduzione.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableLineaProduzione.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceNull()
            Me(Me.tableLineaProduzione.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableLineaProduzione.DescrizioneColumn)
        End Function
        
    End Class
    
End Class
