'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("LCRequestOrderDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class LCRequestOrderDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableLCRequestOrderPrint As LCRequestOrderPrintDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("LCRequestOrderPrint")) Is Nothing) Then
                MyBase.Tables.Add(New LCRequestOrderPrintDataTable(ds.Tables("LCRequestOrderPrint")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LCRequestOrderPrint() As LCRequestOrderPrintDataTable
        Get
            Return Me.tableLCRequestOrderPrint
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As LCRequestOrderDataSet = CType(MyBase.Clone,LCRequestOrderDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("LCRequestOrderPrint")) Is Nothing) Then
                MyBase.Tables.Add(New LCRequestOrderPrintDataTable(ds.Tables("LCRequestOrderPrint")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableLCRequestOrderPrint = CType(MyBase.Tables("LCRequestOrderPrint"),LCRequestOrderPrintDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLCRequestOrderPrint) Is Nothing) Then
                Me.tableLCRequestOrderPrint.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "LCRequestOrderDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/LCRequestOrderDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableLCRequestOrderPrint = New LCRequestOrderPrintDataTable()
        MyBase.Tables.Add(Me.tableLCRequestOrderPrint)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLCRequestOrderPrint() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As LCRequestOrderDataSet = New LCRequestOrderDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    
    Public Delegate Sub LCRequestOrderPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As LCRequestOrderPrintRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class LCRequestOrderPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnIPono As Global.System.Data.DataColumn
        
        Private columnLcRequestId As Global.System.Data.DataColumn
        
        Private columnPono As Global.System.Data.DataColumn
        
        Private columnImageId As Global.System.Data.DataColumn
        
        Private columnFactory As Global.System.Data.DataColumn
        
        Private columnModelNo As Global.System.Data.DataColumn
        
        Private columnArticle As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnGoodsDescription As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnDest As Global.System.Data.DataColumn
        
        Private columnFabric As Global.System.Data.DataColumn
        
        Private columnTotal As Global.System.Data.DataColumn
        
        Private columnFactoryDate As Global.System.Data.DataColumn
        
        Private columnShipMode As Global.System.Data.DataColumn
        
        Private columnFactoryPrice As Global.System.Data.DataColumn
        
        Private columnBuyerPrice As Global.System.Data.DataColumn
        
        Private columnProfitPerPc As Global.System.Data.DataColumn
        
        Private columnProfitPer As Global.System.Data.DataColumn
        
        Private columnFactoryValue As Global.System.Data.DataColumn
        
        Private columnBuyerValue As Global.System.Data.DataColumn
        
        Private columnProfitValue As Global.System.Data.DataColumn
        
        Private columnModeofShipment As Global.System.Data.DataColumn
        
        Private columnShipDt As Global.System.Data.DataColumn
        
        Private columnBuyer As Global.System.Data.DataColumn
        
        Private columnSeason As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LCRequestOrderPrint"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IPonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIPono
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LcRequestIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLcRequestId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPono
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModelNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArticleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArticle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GoodsDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoodsDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabric
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactoryDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShipModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactoryPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfitPerPcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfitPerPc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfitPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfitPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactoryValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfitValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfitValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModeofShipmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModeofShipment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShipDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As LCRequestOrderPrintRow
            Get
                Return CType(Me.Rows(index),LCRequestOrderPrintRow)
            End Get
        End Property
        
        Public Event LCRequestOrderPrintRowChanging As LCRequestOrderPrintRowChangeEventHandler
        
        Public Event LCRequestOrderPrintRowChanged As LCRequestOrderPrintRowChangeEventHandler
        
        Public Event LCRequestOrderPrintRowDeleting As LCRequestOrderPrintRowChangeEventHandler
        
        Public Event LCRequestOrderPrintRowDeleted As LCRequestOrderPrintRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLCRequestOrderPrintRow(ByVal row As LCRequestOrderPrintRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLCRequestOrderPrintRow( _
                    ByVal LcRequestId As Long,  _
                    ByVal Pono As String,  _
                    ByVal ImageId As Integer,  _
                    ByVal Factory As String,  _
                    ByVal ModelNo As String,  _
                    ByVal Article As String,  _
                    ByVal Style As String,  _
                    ByVal GoodsDescription As String,  _
                    ByVal Country As String,  _
                    ByVal Dest As String,  _
                    ByVal Fabric As String,  _
                    ByVal Total As Integer,  _
                    ByVal FactoryDate As String,  _
                    ByVal ShipMode As String,  _
                    ByVal FactoryPrice As Decimal,  _
                    ByVal BuyerPrice As Decimal,  _
                    ByVal ProfitPerPc As Decimal,  _
                    ByVal ProfitPer As Decimal,  _
                    ByVal FactoryValue As Decimal,  _
                    ByVal BuyerValue As Decimal,  _
                    ByVal ProfitValue As Decimal,  _
                    ByVal ModeofShipment As String,  _
                    ByVal ShipDt As String,  _
                    ByVal Buyer As String,  _
                    ByVal Season As String) As LCRequestOrderPrintRow
            Dim rowLCRequestOrderPrintRow As LCRequestOrderPrintRow = CType(Me.NewRow,LCRequestOrderPrintRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LcRequestId, Pono, ImageId, Factory, ModelNo, Article, Style, GoodsDescription, Country, Dest, Fabric, Total, FactoryDate, ShipMode, FactoryPrice, BuyerPrice, ProfitPerPc, ProfitPer, FactoryValue, BuyerValue, ProfitValue, ModeofShipment, ShipDt, Buyer, Season}
            rowLCRequestOrderPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLCRequestOrderPrintRow)
            Return rowLCRequestOrderPrintRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LCRequestOrderPrintDataTable = CType(MyBase.Clone,LCRequestOrderPrintDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LCRequestOrderPrintDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIPono = MyBase.Columns("IPono")
            Me.columnLcRequestId = MyBase.Columns("LcRequestId")
            Me.columnPono = MyBase.Columns("Pono")
            Me.columnImageId = MyBase.Columns("ImageId")
            Me.columnFactory = MyBase.Columns("Factory")
            Me.columnModelNo = MyBase.Columns("ModelNo")
            Me.columnArticle = MyBase.Columns("Article")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnGoodsDescription = MyBase.Columns("GoodsDescription")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnDest = MyBase.Columns("Dest")
            Me.columnFabric = MyBase.Columns("Fabric")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnFactoryDate = MyBase.Columns("FactoryDate")
            Me.columnShipMode = MyBase.Columns("ShipMode")
            Me.columnFactoryPrice = MyBase.Columns("FactoryPrice")
            Me.columnBuyerPrice = MyBase.Columns("BuyerPrice")
            Me.columnProfitPerPc = MyBase.Columns("ProfitPerPc")
            Me.columnProfitPer = MyBase.Columns("ProfitPer")
            Me.columnFactoryValue = MyBase.Columns("FactoryValue")
            Me.columnBuyerValue = MyBase.Columns("BuyerValue")
            Me.columnProfitValue = MyBase.Columns("ProfitValue")
            Me.columnModeofShipment = MyBase.Columns("ModeofShipment")
            Me.columnShipDt = MyBase.Columns("ShipDt")
            Me.columnBuyer = MyBase.Columns("Buyer")
            Me.columnSeason = MyBase.Columns("Season")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIPono = New Global.System.Data.DataColumn("IPono", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIPono)
            Me.columnLcRequestId = New Global.System.Data.DataColumn("LcRequestId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLcRequestId)
            Me.columnPono = New Global.System.Data.DataColumn("Pono", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPono)
            Me.columnImageId = New Global.System.Data.DataColumn("ImageId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageId)
            Me.columnFactory = New Global.System.Data.DataColumn("Factory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactory)
            Me.columnModelNo = New Global.System.Data.DataColumn("ModelNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelNo)
            Me.columnArticle = New Global.System.Data.DataColumn("Article", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArticle)
            Me.columnStyle = New Global.System.Data.DataColumn("Style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyle)
            Me.columnGoodsDescription = New Global.System.Data.DataColumn("GoodsDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGoodsDescription)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnDest = New Global.System.Data.DataColumn("Dest", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDest)
            Me.columnFabric = New Global.System.Data.DataColumn("Fabric", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabric)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnFactoryDate = New Global.System.Data.DataColumn("FactoryDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryDate)
            Me.columnShipMode = New Global.System.Data.DataColumn("ShipMode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipMode)
            Me.columnFactoryPrice = New Global.System.Data.DataColumn("FactoryPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryPrice)
            Me.columnBuyerPrice = New Global.System.Data.DataColumn("BuyerPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerPrice)
            Me.columnProfitPerPc = New Global.System.Data.DataColumn("ProfitPerPc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitPerPc)
            Me.columnProfitPer = New Global.System.Data.DataColumn("ProfitPer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitPer)
            Me.columnFactoryValue = New Global.System.Data.DataColumn("FactoryValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryValue)
            Me.columnBuyerValue = New Global.System.Data.DataColumn("BuyerValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerValue)
            Me.columnProfitValue = New Global.System.Data.DataColumn("ProfitValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitValue)
            Me.columnModeofShipment = New Global.System.Data.DataColumn("ModeofShipment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModeofShipment)
            Me.columnShipDt = New Global.System.Data.DataColumn("ShipDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipDt)
            Me.columnBuyer = New Global.System.Data.DataColumn("Buyer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer)
            Me.columnSeason = New Global.System.Data.DataColumn("Season", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeason)
            Me.columnIPono.AutoIncrement = true
            Me.columnIPono.AllowDBNull = false
            Me.columnIPono.ReadOnly = true
            Me.columnLcRequestId.AllowDBNull = false
            Me.columnPono.AllowDBNull = false
            Me.columnPono.MaxLength = 20
            Me.columnImageId.AllowDBNull = false
            Me.columnFactory.ReadOnly = true
            Me.columnFactory.MaxLength = 75
            Me.columnModelNo.AllowDBNull = false
            Me.columnModelNo.MaxLength = 30
            Me.columnArticle.AllowDBNull = false
            Me.columnArticle.MaxLength = 30
            Me.columnStyle.AllowDBNull = false
            Me.columnStyle.MaxLength = 30
            Me.columnGoodsDescription.AllowDBNull = false
            Me.columnGoodsDescription.MaxLength = 200
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 50
            Me.columnDest.AllowDBNull = false
            Me.columnDest.MaxLength = 30
            Me.columnFabric.MaxLength = 200
            Me.columnTotal.ReadOnly = true
            Me.columnFactoryDate.ReadOnly = true
            Me.columnFactoryDate.MaxLength = 10
            Me.columnShipMode.AllowDBNull = false
            Me.columnShipMode.MaxLength = 12
            Me.columnFactoryPrice.ReadOnly = true
            Me.columnBuyerPrice.ReadOnly = true
            Me.columnProfitPerPc.ReadOnly = true
            Me.columnProfitPer.ReadOnly = true
            Me.columnFactoryValue.AllowDBNull = false
            Me.columnBuyerValue.ReadOnly = true
            Me.columnProfitValue.ReadOnly = true
            Me.columnModeofShipment.AllowDBNull = false
            Me.columnModeofShipment.MaxLength = 30
            Me.columnShipDt.ReadOnly = true
            Me.columnShipDt.MaxLength = 10
            Me.columnBuyer.AllowDBNull = false
            Me.columnBuyer.MaxLength = 75
            Me.columnSeason.AllowDBNull = false
            Me.columnSeason.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLCRequestOrderPrintRow() As LCRequestOrderPrintRow
            Return CType(Me.NewRow,LCRequestOrderPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LCRequestOrderPrintRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LCRequestOrderPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent LCRequestOrderPrintRowChanged(Me, New LCRequestOrderPrintRowChangeEvent(CType(e.Row,LCRequestOrderPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent LCRequestOrderPrintRowChanging(Me, New LCRequestOrderPrintRowChangeEvent(CType(e.Row,LCRequestOrderPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent LCRequestOrderPrintRowDeleted(Me, New LCRequestOrderPrintRowChangeEvent(CType(e.Row,LCRequestOrderPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent LCRequestOrderPrintRowDeleting(Me, New LCRequestOrderPrintRowChangeEvent(CType(e.Row,LCRequestOrderPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLCRequestOrderPrintRow(ByVal row As LCRequestOrderPrintRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LCRequestOrderDataSet = New LCRequestOrderDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "LCRequestOrderPrintDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    Public Class LCRequestOrderPrintRow
        Inherits Global.System.Data.DataRow
        
        Private tableLCRequestOrderPrint As LCRequestOrderPrintDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLCRequestOrderPrint = CType(Me.Table,LCRequestOrderPrintDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IPono() As Integer
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.IPonoColumn),Integer)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.IPonoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LcRequestId() As Long
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.LcRequestIdColumn),Long)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.LcRequestIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pono() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.PonoColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.PonoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImageId() As Integer
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.ImageIdColumn),Integer)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ImageIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Factory() As String
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.FactoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Factory' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.FactoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModelNo() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.ModelNoColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ModelNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Article() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.ArticleColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.StyleColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GoodsDescription() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.GoodsDescriptionColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.GoodsDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.CountryColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dest() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.DestColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.DestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fabric() As String
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.FabricColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fabric' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.FabricColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactoryDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.FactoryDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactoryDate' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.FactoryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipMode() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.ShipModeColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ShipModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactoryPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.FactoryPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactoryPrice' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.FactoryPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.BuyerPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerPrice' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.BuyerPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfitPerPc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.ProfitPerPcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfitPerPc' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ProfitPerPcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfitPer() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.ProfitPerColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfitPer' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ProfitPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactoryValue() As Decimal
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.FactoryValueColumn),Decimal)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.FactoryValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.BuyerValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerValue' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.BuyerValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfitValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.ProfitValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfitValue' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ProfitValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModeofShipment() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.ModeofShipmentColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ModeofShipmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipDt() As String
            Get
                Try 
                    Return CType(Me(Me.tableLCRequestOrderPrint.ShipDtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipDt' in table 'LCRequestOrderPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.ShipDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.BuyerColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Season() As String
            Get
                Return CType(Me(Me.tableLCRequestOrderPrint.SeasonColumn),String)
            End Get
            Set
                Me(Me.tableLCRequestOrderPrint.SeasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.FactoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryNull()
            Me(Me.tableLCRequestOrderPrint.FactoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.FabricColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricNull()
            Me(Me.tableLCRequestOrderPrint.FabricColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tableLCRequestOrderPrint.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryDateNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.FactoryDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryDateNull()
            Me(Me.tableLCRequestOrderPrint.FactoryDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryPriceNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.FactoryPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryPriceNull()
            Me(Me.tableLCRequestOrderPrint.FactoryPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerPriceNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.BuyerPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerPriceNull()
            Me(Me.tableLCRequestOrderPrint.BuyerPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfitPerPcNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.ProfitPerPcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfitPerPcNull()
            Me(Me.tableLCRequestOrderPrint.ProfitPerPcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfitPerNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.ProfitPerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfitPerNull()
            Me(Me.tableLCRequestOrderPrint.ProfitPerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerValueNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.BuyerValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerValueNull()
            Me(Me.tableLCRequestOrderPrint.BuyerValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfitValueNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.ProfitValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfitValueNull()
            Me(Me.tableLCRequestOrderPrint.ProfitValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShipDtNull() As Boolean
            Return Me.IsNull(Me.tableLCRequestOrderPrint.ShipDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShipDtNull()
            Me(Me.tableLCRequestOrderPrint.ShipDtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LCRequestOrderPrintRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LCRequestOrderPrintRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LCRequestOrderPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LCRequestOrderPrintRow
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
End Class
