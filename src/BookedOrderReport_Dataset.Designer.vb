Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("BookedOrderReport_Dataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class BookedOrderReport_Dataset
    Inherits Global.System.Data.DataSet
    
    Private tableUSP_BookedOrderStyle As USP_BookedOrderStyleDataTable
    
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
            If (Not (ds.Tables("USP_BookedOrderStyle")) Is Nothing) Then
                MyBase.Tables.Add(New USP_BookedOrderStyleDataTable(ds.Tables("USP_BookedOrderStyle")))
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
    Public ReadOnly Property USP_BookedOrderStyle() As USP_BookedOrderStyleDataTable
        Get
            Return Me.tableUSP_BookedOrderStyle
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
        Dim cln As BookedOrderReport_Dataset = CType(MyBase.Clone,BookedOrderReport_Dataset)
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
            If (Not (ds.Tables("USP_BookedOrderStyle")) Is Nothing) Then
                MyBase.Tables.Add(New USP_BookedOrderStyleDataTable(ds.Tables("USP_BookedOrderStyle")))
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
        Me.tableUSP_BookedOrderStyle = CType(MyBase.Tables("USP_BookedOrderStyle"),USP_BookedOrderStyleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSP_BookedOrderStyle) Is Nothing) Then
                Me.tableUSP_BookedOrderStyle.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "BookedOrderReport_Dataset"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/BookedOrderReport_Dataset.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUSP_BookedOrderStyle = New USP_BookedOrderStyleDataTable()
        MyBase.Tables.Add(Me.tableUSP_BookedOrderStyle)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUSP_BookedOrderStyle() As Boolean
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
        Dim ds As BookedOrderReport_Dataset = New BookedOrderReport_Dataset()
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
    
    Public Delegate Sub USP_BookedOrderStyleRowChangeEventHandler(ByVal sender As Object, ByVal e As USP_BookedOrderStyleRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class USP_BookedOrderStyleDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnIpono As Global.System.Data.DataColumn
        
        Private columnOrderNo As Global.System.Data.DataColumn
        
        Private columnOrderDt As Global.System.Data.DataColumn
        
        Private columnMerchant As Global.System.Data.DataColumn
        
        Private columnBShCode As Global.System.Data.DataColumn
        
        Private columnSeason As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnArtNo As Global.System.Data.DataColumn
        
        Private columnFabric As Global.System.Data.DataColumn
        
        Private columnGarment As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnDest As Global.System.Data.DataColumn
        
        Private columnShipMode As Global.System.Data.DataColumn
        
        Private columnUnit As Global.System.Data.DataColumn
        
        Private columnCurr As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnShipQty As Global.System.Data.DataColumn
        
        Private columnBalQty As Global.System.Data.DataColumn
        
        Private columnRate As Global.System.Data.DataColumn
        
        Private columnTotalValue As Global.System.Data.DataColumn
        
        Private columnDivision As Global.System.Data.DataColumn
        
        Private columnShipDate As Global.System.Data.DataColumn
        
        Private columnBuyerId As Global.System.Data.DataColumn
        
        Private columnOrderId As Global.System.Data.DataColumn
        
        Private columnFactory As Global.System.Data.DataColumn
        
        Private columnFactory_DeliveryDate As Global.System.Data.DataColumn
        
        Private columnFactoryPrice As Global.System.Data.DataColumn
        
        Private columnExchange_Rate As Global.System.Data.DataColumn
        
        Private columnImageData As Global.System.Data.DataColumn
        
        Private columnFactoryValue As Global.System.Data.DataColumn
        
        Private columnShippedValue As Global.System.Data.DataColumn
        
        Private columnBalValue As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "USP_BookedOrderStyle"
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
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IponoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIpono
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MerchantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMerchant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BShCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBShCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabric
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GarmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGarment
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
        Public ReadOnly Property ShipModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShipQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BalQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DivisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShipDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Factory_DeliveryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactory_DeliveryDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactoryPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Exchange_RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExchange_Rate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactoryValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShippedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippedValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BalValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalValue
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As USP_BookedOrderStyleRow
            Get
                Return CType(Me.Rows(index),USP_BookedOrderStyleRow)
            End Get
        End Property
        
        Public Event USP_BookedOrderStyleRowChanging As USP_BookedOrderStyleRowChangeEventHandler
        
        Public Event USP_BookedOrderStyleRowChanged As USP_BookedOrderStyleRowChangeEventHandler
        
        Public Event USP_BookedOrderStyleRowDeleting As USP_BookedOrderStyleRowChangeEventHandler
        
        Public Event USP_BookedOrderStyleRowDeleted As USP_BookedOrderStyleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUSP_BookedOrderStyleRow(ByVal row As USP_BookedOrderStyleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUSP_BookedOrderStyleRow( _
                    ByVal Company As String,  _
                    ByVal Ipono As Integer,  _
                    ByVal OrderNo As String,  _
                    ByVal OrderDt As String,  _
                    ByVal Merchant As String,  _
                    ByVal BShCode As String,  _
                    ByVal Season As String,  _
                    ByVal Style As String,  _
                    ByVal ArtNo As String,  _
                    ByVal Fabric As String,  _
                    ByVal Garment As String,  _
                    ByVal Country As String,  _
                    ByVal Dest As String,  _
                    ByVal ShipMode As String,  _
                    ByVal Unit As String,  _
                    ByVal Curr As String,  _
                    ByVal Qty As Integer,  _
                    ByVal ShipQty As Integer,  _
                    ByVal BalQty As Integer,  _
                    ByVal Rate As Decimal,  _
                    ByVal TotalValue As Decimal,  _
                    ByVal Division As String,  _
                    ByVal ShipDate As String,  _
                    ByVal BuyerId As Integer,  _
                    ByVal OrderId As Integer,  _
                    ByVal Factory As String,  _
                    ByVal Factory_DeliveryDate As String,  _
                    ByVal FactoryPrice As Decimal,  _
                    ByVal Exchange_Rate As Decimal,  _
                    ByVal ImageData() As Byte,  _
                    ByVal FactoryValue As Decimal,  _
                    ByVal ShippedValue As Decimal,  _
                    ByVal BalValue As Decimal) As USP_BookedOrderStyleRow
            Dim rowUSP_BookedOrderStyleRow As USP_BookedOrderStyleRow = CType(Me.NewRow,USP_BookedOrderStyleRow)
            Dim columnValuesArray() As Object = New Object() {Company, Ipono, OrderNo, OrderDt, Merchant, BShCode, Season, Style, ArtNo, Fabric, Garment, Country, Dest, ShipMode, Unit, Curr, Qty, ShipQty, BalQty, Rate, TotalValue, Division, ShipDate, BuyerId, OrderId, Factory, Factory_DeliveryDate, FactoryPrice, Exchange_Rate, ImageData, FactoryValue, ShippedValue, BalValue}
            rowUSP_BookedOrderStyleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUSP_BookedOrderStyleRow)
            Return rowUSP_BookedOrderStyleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As USP_BookedOrderStyleDataTable = CType(MyBase.Clone,USP_BookedOrderStyleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New USP_BookedOrderStyleDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnIpono = MyBase.Columns("Ipono")
            Me.columnOrderNo = MyBase.Columns("OrderNo")
            Me.columnOrderDt = MyBase.Columns("OrderDt")
            Me.columnMerchant = MyBase.Columns("Merchant")
            Me.columnBShCode = MyBase.Columns("BShCode")
            Me.columnSeason = MyBase.Columns("Season")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnArtNo = MyBase.Columns("ArtNo")
            Me.columnFabric = MyBase.Columns("Fabric")
            Me.columnGarment = MyBase.Columns("Garment")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnDest = MyBase.Columns("Dest")
            Me.columnShipMode = MyBase.Columns("ShipMode")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnCurr = MyBase.Columns("Curr")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnShipQty = MyBase.Columns("ShipQty")
            Me.columnBalQty = MyBase.Columns("BalQty")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnTotalValue = MyBase.Columns("TotalValue")
            Me.columnDivision = MyBase.Columns("Division")
            Me.columnShipDate = MyBase.Columns("ShipDate")
            Me.columnBuyerId = MyBase.Columns("BuyerId")
            Me.columnOrderId = MyBase.Columns("OrderId")
            Me.columnFactory = MyBase.Columns("Factory")
            Me.columnFactory_DeliveryDate = MyBase.Columns("Factory_DeliveryDate")
            Me.columnFactoryPrice = MyBase.Columns("FactoryPrice")
            Me.columnExchange_Rate = MyBase.Columns("Exchange_Rate")
            Me.columnImageData = MyBase.Columns("ImageData")
            Me.columnFactoryValue = MyBase.Columns("FactoryValue")
            Me.columnShippedValue = MyBase.Columns("ShippedValue")
            Me.columnBalValue = MyBase.Columns("BalValue")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnIpono = New Global.System.Data.DataColumn("Ipono", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIpono)
            Me.columnOrderNo = New Global.System.Data.DataColumn("OrderNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo)
            Me.columnOrderDt = New Global.System.Data.DataColumn("OrderDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDt)
            Me.columnMerchant = New Global.System.Data.DataColumn("Merchant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerchant)
            Me.columnBShCode = New Global.System.Data.DataColumn("BShCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBShCode)
            Me.columnSeason = New Global.System.Data.DataColumn("Season", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeason)
            Me.columnStyle = New Global.System.Data.DataColumn("Style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyle)
            Me.columnArtNo = New Global.System.Data.DataColumn("ArtNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtNo)
            Me.columnFabric = New Global.System.Data.DataColumn("Fabric", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabric)
            Me.columnGarment = New Global.System.Data.DataColumn("Garment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGarment)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnDest = New Global.System.Data.DataColumn("Dest", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDest)
            Me.columnShipMode = New Global.System.Data.DataColumn("ShipMode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipMode)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnCurr = New Global.System.Data.DataColumn("Curr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurr)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnShipQty = New Global.System.Data.DataColumn("ShipQty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipQty)
            Me.columnBalQty = New Global.System.Data.DataColumn("BalQty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalQty)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnTotalValue = New Global.System.Data.DataColumn("TotalValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalValue)
            Me.columnDivision = New Global.System.Data.DataColumn("Division", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDivision)
            Me.columnShipDate = New Global.System.Data.DataColumn("ShipDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipDate)
            Me.columnBuyerId = New Global.System.Data.DataColumn("BuyerId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerId)
            Me.columnOrderId = New Global.System.Data.DataColumn("OrderId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderId)
            Me.columnFactory = New Global.System.Data.DataColumn("Factory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactory)
            Me.columnFactory_DeliveryDate = New Global.System.Data.DataColumn("Factory_DeliveryDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactory_DeliveryDate)
            Me.columnFactoryPrice = New Global.System.Data.DataColumn("FactoryPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryPrice)
            Me.columnExchange_Rate = New Global.System.Data.DataColumn("Exchange_Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExchange_Rate)
            Me.columnImageData = New Global.System.Data.DataColumn("ImageData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageData)
            Me.columnFactoryValue = New Global.System.Data.DataColumn("FactoryValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryValue)
            Me.columnShippedValue = New Global.System.Data.DataColumn("ShippedValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippedValue)
            Me.columnBalValue = New Global.System.Data.DataColumn("BalValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalValue)
            Me.columnCompany.AllowDBNull = false
            Me.columnCompany.MaxLength = 75
            Me.columnIpono.AllowDBNull = false
            Me.columnOrderNo.AllowDBNull = false
            Me.columnOrderNo.MaxLength = 20
            Me.columnOrderDt.ReadOnly = true
            Me.columnOrderDt.MaxLength = 10
            Me.columnMerchant.AllowDBNull = false
            Me.columnMerchant.MaxLength = 6
            Me.columnBShCode.AllowDBNull = false
            Me.columnBShCode.MaxLength = 10
            Me.columnSeason.AllowDBNull = false
            Me.columnSeason.MaxLength = 20
            Me.columnStyle.AllowDBNull = false
            Me.columnStyle.MaxLength = 30
            Me.columnArtNo.AllowDBNull = false
            Me.columnArtNo.MaxLength = 30
            Me.columnFabric.MaxLength = 200
            Me.columnGarment.MaxLength = 200
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 50
            Me.columnDest.AllowDBNull = false
            Me.columnDest.MaxLength = 15
            Me.columnShipMode.AllowDBNull = false
            Me.columnShipMode.MaxLength = 12
            Me.columnUnit.AllowDBNull = false
            Me.columnUnit.MaxLength = 15
            Me.columnCurr.AllowDBNull = false
            Me.columnCurr.MaxLength = 12
            Me.columnQty.AllowDBNull = false
            Me.columnShipQty.AllowDBNull = false
            Me.columnBalQty.ReadOnly = true
            Me.columnRate.AllowDBNull = false
            Me.columnTotalValue.ReadOnly = true
            Me.columnDivision.ReadOnly = true
            Me.columnDivision.MaxLength = 20
            Me.columnShipDate.ReadOnly = true
            Me.columnShipDate.MaxLength = 10
            Me.columnBuyerId.AllowDBNull = false
            Me.columnOrderId.AllowDBNull = false
            Me.columnFactory.ReadOnly = true
            Me.columnFactory.MaxLength = 75
            Me.columnFactory_DeliveryDate.ReadOnly = true
            Me.columnFactory_DeliveryDate.MaxLength = 10
            Me.columnFactoryPrice.ReadOnly = true
            Me.columnExchange_Rate.AllowDBNull = false
            Me.columnImageData.ReadOnly = true
            Me.columnFactoryValue.ReadOnly = true
            Me.columnShippedValue.ReadOnly = true
            Me.columnBalValue.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUSP_BookedOrderStyleRow() As USP_BookedOrderStyleRow
            Return CType(Me.NewRow,USP_BookedOrderStyleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New USP_BookedOrderStyleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(USP_BookedOrderStyleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.USP_BookedOrderStyleRowChangedEvent) Is Nothing) Then
                RaiseEvent USP_BookedOrderStyleRowChanged(Me, New USP_BookedOrderStyleRowChangeEvent(CType(e.Row,USP_BookedOrderStyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.USP_BookedOrderStyleRowChangingEvent) Is Nothing) Then
                RaiseEvent USP_BookedOrderStyleRowChanging(Me, New USP_BookedOrderStyleRowChangeEvent(CType(e.Row,USP_BookedOrderStyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.USP_BookedOrderStyleRowDeletedEvent) Is Nothing) Then
                RaiseEvent USP_BookedOrderStyleRowDeleted(Me, New USP_BookedOrderStyleRowChangeEvent(CType(e.Row,USP_BookedOrderStyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.USP_BookedOrderStyleRowDeletingEvent) Is Nothing) Then
                RaiseEvent USP_BookedOrderStyleRowDeleting(Me, New USP_BookedOrderStyleRowChangeEvent(CType(e.Row,USP_BookedOrderStyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUSP_BookedOrderStyleRow(ByVal row As USP_BookedOrderStyleRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BookedOrderReport_Dataset = New BookedOrderReport_Dataset()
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
            attribute2.FixedValue = "USP_BookedOrderStyleDataTable"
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
    Partial Public Class USP_BookedOrderStyleRow
        Inherits Global.System.Data.DataRow
        
        Private tableUSP_BookedOrderStyle As USP_BookedOrderStyleDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUSP_BookedOrderStyle = CType(Me.Table,USP_BookedOrderStyleDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.CompanyColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ipono() As Integer
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.IponoColumn),Integer)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.IponoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.OrderNoColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.OrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDt() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.OrderDtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDt' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.OrderDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Merchant() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.MerchantColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.MerchantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BShCode() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.BShCodeColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.BShCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Season() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.SeasonColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.SeasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.StyleColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtNo() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.ArtNoColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.ArtNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fabric() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.FabricColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fabric' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.FabricColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Garment() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.GarmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Garment' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.GarmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.CountryColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dest() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.DestColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.DestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipMode() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.ShipModeColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.ShipModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.UnitColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.UnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Curr() As String
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.CurrColumn),String)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.CurrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Integer
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.QtyColumn),Integer)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipQty() As Integer
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.ShipQtyColumn),Integer)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.ShipQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BalQty() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.BalQtyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalQty' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.BalQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.TotalValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalValue' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.TotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Division() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.DivisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Division' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.DivisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.ShipDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipDate' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.ShipDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerId() As Integer
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.BuyerIdColumn),Integer)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.BuyerIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderId() As Integer
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.OrderIdColumn),Integer)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.OrderIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Factory() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.FactoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Factory' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.FactoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Factory_DeliveryDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.Factory_DeliveryDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Factory_DeliveryDate' in table 'USP_BookedOrderStyle' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.Factory_DeliveryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactoryPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.FactoryPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactoryPrice' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.FactoryPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Exchange_Rate() As Decimal
            Get
                Return CType(Me(Me.tableUSP_BookedOrderStyle.Exchange_RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.Exchange_RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImageData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.ImageDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImageData' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.ImageDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactoryValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.FactoryValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactoryValue' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.FactoryValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShippedValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.ShippedValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippedValue' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.ShippedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BalValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUSP_BookedOrderStyle.BalValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalValue' in table 'USP_BookedOrderStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUSP_BookedOrderStyle.BalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderDtNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.OrderDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderDtNull()
            Me(Me.tableUSP_BookedOrderStyle.OrderDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.FabricColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricNull()
            Me(Me.tableUSP_BookedOrderStyle.FabricColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGarmentNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.GarmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGarmentNull()
            Me(Me.tableUSP_BookedOrderStyle.GarmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBalQtyNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.BalQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBalQtyNull()
            Me(Me.tableUSP_BookedOrderStyle.BalQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalValueNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.TotalValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalValueNull()
            Me(Me.tableUSP_BookedOrderStyle.TotalValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDivisionNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.DivisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDivisionNull()
            Me(Me.tableUSP_BookedOrderStyle.DivisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShipDateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.ShipDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShipDateNull()
            Me(Me.tableUSP_BookedOrderStyle.ShipDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.FactoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryNull()
            Me(Me.tableUSP_BookedOrderStyle.FactoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactory_DeliveryDateNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.Factory_DeliveryDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactory_DeliveryDateNull()
            Me(Me.tableUSP_BookedOrderStyle.Factory_DeliveryDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryPriceNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.FactoryPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryPriceNull()
            Me(Me.tableUSP_BookedOrderStyle.FactoryPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageDataNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.ImageDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageDataNull()
            Me(Me.tableUSP_BookedOrderStyle.ImageDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryValueNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.FactoryValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryValueNull()
            Me(Me.tableUSP_BookedOrderStyle.FactoryValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShippedValueNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.ShippedValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShippedValueNull()
            Me(Me.tableUSP_BookedOrderStyle.ShippedValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBalValueNull() As Boolean
            Return Me.IsNull(Me.tableUSP_BookedOrderStyle.BalValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBalValueNull()
            Me(Me.tableUSP_BookedOrderStyle.BalValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class USP_BookedOrderStyleRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As USP_BookedOrderStyleRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As USP_BookedOrderStyleRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As USP_BookedOrderStyleRow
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
