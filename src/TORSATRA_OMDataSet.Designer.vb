'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TORSATRA_OMDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class TORSATRA_OMDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCostingStatusReport As CostingStatusReportDataTable
    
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
            If (Not (ds.Tables("CostingStatusReport")) Is Nothing) Then
                MyBase.Tables.Add(New CostingStatusReportDataTable(ds.Tables("CostingStatusReport")))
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
    Public ReadOnly Property CostingStatusReport() As CostingStatusReportDataTable
        Get
            Return Me.tableCostingStatusReport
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
        Dim cln As TORSATRA_OMDataSet = CType(MyBase.Clone,TORSATRA_OMDataSet)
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
            If (Not (ds.Tables("CostingStatusReport")) Is Nothing) Then
                MyBase.Tables.Add(New CostingStatusReportDataTable(ds.Tables("CostingStatusReport")))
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
        Me.tableCostingStatusReport = CType(MyBase.Tables("CostingStatusReport"),CostingStatusReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCostingStatusReport) Is Nothing) Then
                Me.tableCostingStatusReport.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TORSATRA_OMDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TORSATRA_OMDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCostingStatusReport = New CostingStatusReportDataTable()
        MyBase.Tables.Add(Me.tableCostingStatusReport)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCostingStatusReport() As Boolean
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
        Dim ds As TORSATRA_OMDataSet = New TORSATRA_OMDataSet()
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
    
    Public Delegate Sub CostingStatusReportRowChangeEventHandler(ByVal sender As Object, ByVal e As CostingStatusReportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CostingStatusReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCostNo As Global.System.Data.DataColumn
        
        Private columnCostDt As Global.System.Data.DataColumn
        
        Private columnMerchant As Global.System.Data.DataColumn
        
        Private columnBuyer As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnFabric As Global.System.Data.DataColumn
        
        Private columnGarment As Global.System.Data.DataColumn
        
        Private columnDivision As Global.System.Data.DataColumn
        
        Private columnOrderNo As Global.System.Data.DataColumn
        
        Private columnCostSize As Global.System.Data.DataColumn
        
        Private columnTargetPrice_Buyer As Global.System.Data.DataColumn
        
        Private columnArrivedPrice_Buyer As Global.System.Data.DataColumn
        
        Private columnArrivedPrice_Factory As Global.System.Data.DataColumn
        
        Private columnCurr As Global.System.Data.DataColumn
        
        Private columnWithGSP As Global.System.Data.DataColumn
        
        Private columnApproved As Global.System.Data.DataColumn
        
        Private columnApprovedBy As Global.System.Data.DataColumn
        
        Private columnAppDt As Global.System.Data.DataColumn
        
        Private columnGroup1 As Global.System.Data.DataColumn
        
        Private columnGroup2 As Global.System.Data.DataColumn
        
        Private columnGroup3 As Global.System.Data.DataColumn
        
        Private columnGroup4 As Global.System.Data.DataColumn
        
        Private columnFG1 As Global.System.Data.DataColumn
        
        Private columnFG2 As Global.System.Data.DataColumn
        
        Private columnFG3 As Global.System.Data.DataColumn
        
        Private columnFG4 As Global.System.Data.DataColumn
        
        Private columnBG1 As Global.System.Data.DataColumn
        
        Private columnBG2 As Global.System.Data.DataColumn
        
        Private columnBG3 As Global.System.Data.DataColumn
        
        Private columnBG4 As Global.System.Data.DataColumn
        
        Private columnCNFGroup As Global.System.Data.DataColumn
        
        Private columnTG1 As Global.System.Data.DataColumn
        
        Private columnTG2 As Global.System.Data.DataColumn
        
        Private columnTG3 As Global.System.Data.DataColumn
        
        Private columnTG4 As Global.System.Data.DataColumn
        
        Private columnPG1 As Global.System.Data.DataColumn
        
        Private columnPG2 As Global.System.Data.DataColumn
        
        Private columnPG3 As Global.System.Data.DataColumn
        
        Private columnPG4 As Global.System.Data.DataColumn
        
        Private columnGroup1_FNTotal As Global.System.Data.DataColumn
        
        Private columnGroup2_FNTotal As Global.System.Data.DataColumn
        
        Private columnGroup3_FNTotal As Global.System.Data.DataColumn
        
        Private columnGroup4_FNTotal As Global.System.Data.DataColumn
        
        Private columnImageId As Global.System.Data.DataColumn
        
        Private columnImageData As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CostingStatusReport"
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
        Public ReadOnly Property CostNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MerchantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMerchant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStyle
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
        Public ReadOnly Property DivisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TargetPrice_BuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTargetPrice_Buyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArrivedPrice_BuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArrivedPrice_Buyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArrivedPrice_FactoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArrivedPrice_Factory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WithGSPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithGSP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApprovedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApproved
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApprovedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApprovedBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFG1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFG2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FG3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFG3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FG4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFG4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBG1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBG2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BG3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBG3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BG4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBG4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CNFGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCNFGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTG1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTG2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TG3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTG3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TG4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTG4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PG3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PG4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group1_FNTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup1_FNTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group2_FNTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup2_FNTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group3_FNTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup3_FNTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Group4_FNTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup4_FNTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageData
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CostingStatusReportRow
            Get
                Return CType(Me.Rows(index),CostingStatusReportRow)
            End Get
        End Property
        
        Public Event CostingStatusReportRowChanging As CostingStatusReportRowChangeEventHandler
        
        Public Event CostingStatusReportRowChanged As CostingStatusReportRowChangeEventHandler
        
        Public Event CostingStatusReportRowDeleting As CostingStatusReportRowChangeEventHandler
        
        Public Event CostingStatusReportRowDeleted As CostingStatusReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCostingStatusReportRow(ByVal row As CostingStatusReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCostingStatusReportRow( _
                    ByVal CostNo As Integer,  _
                    ByVal CostDt As String,  _
                    ByVal Merchant As String,  _
                    ByVal Buyer As String,  _
                    ByVal Style As String,  _
                    ByVal Fabric As String,  _
                    ByVal Garment As String,  _
                    ByVal Division As String,  _
                    ByVal OrderNo As String,  _
                    ByVal CostSize As String,  _
                    ByVal TargetPrice_Buyer As Decimal,  _
                    ByVal ArrivedPrice_Buyer As Decimal,  _
                    ByVal ArrivedPrice_Factory As Decimal,  _
                    ByVal Curr As String,  _
                    ByVal WithGSP As String,  _
                    ByVal Approved As String,  _
                    ByVal ApprovedBy As String,  _
                    ByVal AppDt As String,  _
                    ByVal Group1 As String,  _
                    ByVal Group2 As String,  _
                    ByVal Group3 As String,  _
                    ByVal Group4 As String,  _
                    ByVal FG1 As Decimal,  _
                    ByVal FG2 As Decimal,  _
                    ByVal FG3 As Decimal,  _
                    ByVal FG4 As Decimal,  _
                    ByVal BG1 As Decimal,  _
                    ByVal BG2 As Decimal,  _
                    ByVal BG3 As Decimal,  _
                    ByVal BG4 As Decimal,  _
                    ByVal CNFGroup As String,  _
                    ByVal TG1 As Decimal,  _
                    ByVal TG2 As Decimal,  _
                    ByVal TG3 As Decimal,  _
                    ByVal TG4 As Decimal,  _
                    ByVal PG1 As Decimal,  _
                    ByVal PG2 As Decimal,  _
                    ByVal PG3 As Decimal,  _
                    ByVal PG4 As Decimal,  _
                    ByVal Group1_FNTotal As Decimal,  _
                    ByVal Group2_FNTotal As Decimal,  _
                    ByVal Group3_FNTotal As Decimal,  _
                    ByVal Group4_FNTotal As Decimal,  _
                    ByVal ImageId As Integer,  _
                    ByVal ImageData() As Byte) As CostingStatusReportRow
            Dim rowCostingStatusReportRow As CostingStatusReportRow = CType(Me.NewRow,CostingStatusReportRow)
            Dim columnValuesArray() As Object = New Object() {CostNo, CostDt, Merchant, Buyer, Style, Fabric, Garment, Division, OrderNo, CostSize, TargetPrice_Buyer, ArrivedPrice_Buyer, ArrivedPrice_Factory, Curr, WithGSP, Approved, ApprovedBy, AppDt, Group1, Group2, Group3, Group4, FG1, FG2, FG3, FG4, BG1, BG2, BG3, BG4, CNFGroup, TG1, TG2, TG3, TG4, PG1, PG2, PG3, PG4, Group1_FNTotal, Group2_FNTotal, Group3_FNTotal, Group4_FNTotal, ImageId, ImageData}
            rowCostingStatusReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCostingStatusReportRow)
            Return rowCostingStatusReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CostingStatusReportDataTable = CType(MyBase.Clone,CostingStatusReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CostingStatusReportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCostNo = MyBase.Columns("CostNo")
            Me.columnCostDt = MyBase.Columns("CostDt")
            Me.columnMerchant = MyBase.Columns("Merchant")
            Me.columnBuyer = MyBase.Columns("Buyer")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnFabric = MyBase.Columns("Fabric")
            Me.columnGarment = MyBase.Columns("Garment")
            Me.columnDivision = MyBase.Columns("Division")
            Me.columnOrderNo = MyBase.Columns("OrderNo")
            Me.columnCostSize = MyBase.Columns("CostSize")
            Me.columnTargetPrice_Buyer = MyBase.Columns("TargetPrice_Buyer")
            Me.columnArrivedPrice_Buyer = MyBase.Columns("ArrivedPrice_Buyer")
            Me.columnArrivedPrice_Factory = MyBase.Columns("ArrivedPrice_Factory")
            Me.columnCurr = MyBase.Columns("Curr")
            Me.columnWithGSP = MyBase.Columns("WithGSP")
            Me.columnApproved = MyBase.Columns("Approved")
            Me.columnApprovedBy = MyBase.Columns("ApprovedBy")
            Me.columnAppDt = MyBase.Columns("AppDt")
            Me.columnGroup1 = MyBase.Columns("Group1")
            Me.columnGroup2 = MyBase.Columns("Group2")
            Me.columnGroup3 = MyBase.Columns("Group3")
            Me.columnGroup4 = MyBase.Columns("Group4")
            Me.columnFG1 = MyBase.Columns("FG1")
            Me.columnFG2 = MyBase.Columns("FG2")
            Me.columnFG3 = MyBase.Columns("FG3")
            Me.columnFG4 = MyBase.Columns("FG4")
            Me.columnBG1 = MyBase.Columns("BG1")
            Me.columnBG2 = MyBase.Columns("BG2")
            Me.columnBG3 = MyBase.Columns("BG3")
            Me.columnBG4 = MyBase.Columns("BG4")
            Me.columnCNFGroup = MyBase.Columns("CNFGroup")
            Me.columnTG1 = MyBase.Columns("TG1")
            Me.columnTG2 = MyBase.Columns("TG2")
            Me.columnTG3 = MyBase.Columns("TG3")
            Me.columnTG4 = MyBase.Columns("TG4")
            Me.columnPG1 = MyBase.Columns("PG1")
            Me.columnPG2 = MyBase.Columns("PG2")
            Me.columnPG3 = MyBase.Columns("PG3")
            Me.columnPG4 = MyBase.Columns("PG4")
            Me.columnGroup1_FNTotal = MyBase.Columns("Group1_FNTotal")
            Me.columnGroup2_FNTotal = MyBase.Columns("Group2_FNTotal")
            Me.columnGroup3_FNTotal = MyBase.Columns("Group3_FNTotal")
            Me.columnGroup4_FNTotal = MyBase.Columns("Group4_FNTotal")
            Me.columnImageId = MyBase.Columns("ImageId")
            Me.columnImageData = MyBase.Columns("ImageData")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCostNo = New Global.System.Data.DataColumn("CostNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostNo)
            Me.columnCostDt = New Global.System.Data.DataColumn("CostDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostDt)
            Me.columnMerchant = New Global.System.Data.DataColumn("Merchant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerchant)
            Me.columnBuyer = New Global.System.Data.DataColumn("Buyer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer)
            Me.columnStyle = New Global.System.Data.DataColumn("Style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyle)
            Me.columnFabric = New Global.System.Data.DataColumn("Fabric", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabric)
            Me.columnGarment = New Global.System.Data.DataColumn("Garment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGarment)
            Me.columnDivision = New Global.System.Data.DataColumn("Division", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDivision)
            Me.columnOrderNo = New Global.System.Data.DataColumn("OrderNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo)
            Me.columnCostSize = New Global.System.Data.DataColumn("CostSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostSize)
            Me.columnTargetPrice_Buyer = New Global.System.Data.DataColumn("TargetPrice_Buyer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTargetPrice_Buyer)
            Me.columnArrivedPrice_Buyer = New Global.System.Data.DataColumn("ArrivedPrice_Buyer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArrivedPrice_Buyer)
            Me.columnArrivedPrice_Factory = New Global.System.Data.DataColumn("ArrivedPrice_Factory", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArrivedPrice_Factory)
            Me.columnCurr = New Global.System.Data.DataColumn("Curr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurr)
            Me.columnWithGSP = New Global.System.Data.DataColumn("WithGSP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithGSP)
            Me.columnApproved = New Global.System.Data.DataColumn("Approved", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApproved)
            Me.columnApprovedBy = New Global.System.Data.DataColumn("ApprovedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApprovedBy)
            Me.columnAppDt = New Global.System.Data.DataColumn("AppDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppDt)
            Me.columnGroup1 = New Global.System.Data.DataColumn("Group1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup1)
            Me.columnGroup2 = New Global.System.Data.DataColumn("Group2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup2)
            Me.columnGroup3 = New Global.System.Data.DataColumn("Group3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup3)
            Me.columnGroup4 = New Global.System.Data.DataColumn("Group4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup4)
            Me.columnFG1 = New Global.System.Data.DataColumn("FG1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFG1)
            Me.columnFG2 = New Global.System.Data.DataColumn("FG2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFG2)
            Me.columnFG3 = New Global.System.Data.DataColumn("FG3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFG3)
            Me.columnFG4 = New Global.System.Data.DataColumn("FG4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFG4)
            Me.columnBG1 = New Global.System.Data.DataColumn("BG1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBG1)
            Me.columnBG2 = New Global.System.Data.DataColumn("BG2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBG2)
            Me.columnBG3 = New Global.System.Data.DataColumn("BG3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBG3)
            Me.columnBG4 = New Global.System.Data.DataColumn("BG4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBG4)
            Me.columnCNFGroup = New Global.System.Data.DataColumn("CNFGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNFGroup)
            Me.columnTG1 = New Global.System.Data.DataColumn("TG1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTG1)
            Me.columnTG2 = New Global.System.Data.DataColumn("TG2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTG2)
            Me.columnTG3 = New Global.System.Data.DataColumn("TG3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTG3)
            Me.columnTG4 = New Global.System.Data.DataColumn("TG4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTG4)
            Me.columnPG1 = New Global.System.Data.DataColumn("PG1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG1)
            Me.columnPG2 = New Global.System.Data.DataColumn("PG2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG2)
            Me.columnPG3 = New Global.System.Data.DataColumn("PG3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG3)
            Me.columnPG4 = New Global.System.Data.DataColumn("PG4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG4)
            Me.columnGroup1_FNTotal = New Global.System.Data.DataColumn("Group1_FNTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup1_FNTotal)
            Me.columnGroup2_FNTotal = New Global.System.Data.DataColumn("Group2_FNTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup2_FNTotal)
            Me.columnGroup3_FNTotal = New Global.System.Data.DataColumn("Group3_FNTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup3_FNTotal)
            Me.columnGroup4_FNTotal = New Global.System.Data.DataColumn("Group4_FNTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup4_FNTotal)
            Me.columnImageId = New Global.System.Data.DataColumn("ImageId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageId)
            Me.columnImageData = New Global.System.Data.DataColumn("ImageData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageData)
            Me.columnCostDt.ReadOnly = true
            Me.columnCostDt.MaxLength = 10
            Me.columnMerchant.MaxLength = 6
            Me.columnBuyer.MaxLength = 75
            Me.columnStyle.MaxLength = 60
            Me.columnFabric.MaxLength = 50
            Me.columnGarment.MaxLength = 200
            Me.columnDivision.MaxLength = 20
            Me.columnOrderNo.MaxLength = 30
            Me.columnCostSize.MaxLength = 10
            Me.columnCurr.MaxLength = 10
            Me.columnWithGSP.ReadOnly = true
            Me.columnWithGSP.MaxLength = 3
            Me.columnApproved.ReadOnly = true
            Me.columnApproved.MaxLength = 3
            Me.columnApprovedBy.ReadOnly = true
            Me.columnApprovedBy.MaxLength = 50
            Me.columnAppDt.ReadOnly = true
            Me.columnAppDt.MaxLength = 10
            Me.columnGroup1.AllowDBNull = false
            Me.columnGroup1.MaxLength = 50
            Me.columnGroup2.AllowDBNull = false
            Me.columnGroup2.MaxLength = 50
            Me.columnGroup3.AllowDBNull = false
            Me.columnGroup3.MaxLength = 50
            Me.columnGroup4.AllowDBNull = false
            Me.columnGroup4.MaxLength = 50
            Me.columnFG1.AllowDBNull = false
            Me.columnFG2.AllowDBNull = false
            Me.columnFG3.AllowDBNull = false
            Me.columnFG4.AllowDBNull = false
            Me.columnBG1.AllowDBNull = false
            Me.columnBG2.AllowDBNull = false
            Me.columnBG3.AllowDBNull = false
            Me.columnBG4.AllowDBNull = false
            Me.columnCNFGroup.AllowDBNull = false
            Me.columnCNFGroup.MaxLength = 1
            Me.columnTG1.AllowDBNull = false
            Me.columnTG2.AllowDBNull = false
            Me.columnTG3.AllowDBNull = false
            Me.columnTG4.AllowDBNull = false
            Me.columnPG1.AllowDBNull = false
            Me.columnPG2.AllowDBNull = false
            Me.columnPG3.AllowDBNull = false
            Me.columnPG4.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCostingStatusReportRow() As CostingStatusReportRow
            Return CType(Me.NewRow,CostingStatusReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CostingStatusReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CostingStatusReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CostingStatusReportRowChanged(Me, New CostingStatusReportRowChangeEvent(CType(e.Row,CostingStatusReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CostingStatusReportRowChanging(Me, New CostingStatusReportRowChangeEvent(CType(e.Row,CostingStatusReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CostingStatusReportRowDeleted(Me, New CostingStatusReportRowChangeEvent(CType(e.Row,CostingStatusReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CostingStatusReportRowDeleting(Me, New CostingStatusReportRowChangeEvent(CType(e.Row,CostingStatusReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCostingStatusReportRow(ByVal row As CostingStatusReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TORSATRA_OMDataSet = New TORSATRA_OMDataSet()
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
            attribute2.FixedValue = "CostingStatusReportDataTable"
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
    Public Class CostingStatusReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableCostingStatusReport As CostingStatusReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCostingStatusReport = CType(Me.Table,CostingStatusReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.CostNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostNo' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.CostNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostDt() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.CostDtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostDt' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.CostDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Merchant() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.MerchantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Merchant' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.MerchantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.BuyerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buyer' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.StyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Style' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fabric() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.FabricColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fabric' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.FabricColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Garment() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.GarmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Garment' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.GarmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Division() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.DivisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Division' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.DivisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.OrderNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNo' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.OrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.CostSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostSize' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.CostSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TargetPrice_Buyer() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.TargetPrice_BuyerColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TargetPrice_Buyer' in table 'CostingStatusReport' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.TargetPrice_BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArrivedPrice_Buyer() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.ArrivedPrice_BuyerColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArrivedPrice_Buyer' in table 'CostingStatusReport' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.ArrivedPrice_BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArrivedPrice_Factory() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.ArrivedPrice_FactoryColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArrivedPrice_Factory' in table 'CostingStatusReport' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.ArrivedPrice_FactoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Curr() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.CurrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Curr' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.CurrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WithGSP() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.WithGSPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WithGSP' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.WithGSPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Approved() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.ApprovedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Approved' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.ApprovedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApprovedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.ApprovedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApprovedBy' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.ApprovedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppDt() As String
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.AppDtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppDt' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.AppDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group1() As String
            Get
                Return CType(Me(Me.tableCostingStatusReport.Group1Column),String)
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group2() As String
            Get
                Return CType(Me(Me.tableCostingStatusReport.Group2Column),String)
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group3() As String
            Get
                Return CType(Me(Me.tableCostingStatusReport.Group3Column),String)
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group4() As String
            Get
                Return CType(Me(Me.tableCostingStatusReport.Group4Column),String)
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FG1() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.FG1Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.FG1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FG2() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.FG2Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.FG2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FG3() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.FG3Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.FG3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FG4() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.FG4Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.FG4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BG1() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.BG1Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.BG1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BG2() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.BG2Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.BG2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BG3() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.BG3Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.BG3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BG4() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.BG4Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.BG4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNFGroup() As String
            Get
                Return CType(Me(Me.tableCostingStatusReport.CNFGroupColumn),String)
            End Get
            Set
                Me(Me.tableCostingStatusReport.CNFGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TG1() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.TG1Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.TG1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TG2() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.TG2Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.TG2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TG3() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.TG3Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.TG3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TG4() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.TG4Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.TG4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PG1() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.PG1Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.PG1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PG2() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.PG2Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.PG2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PG3() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.PG3Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.PG3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PG4() As Decimal
            Get
                Return CType(Me(Me.tableCostingStatusReport.PG4Column),Decimal)
            End Get
            Set
                Me(Me.tableCostingStatusReport.PG4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group1_FNTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.Group1_FNTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Group1_FNTotal' in table 'CostingStatusReport' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group1_FNTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group2_FNTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.Group2_FNTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Group2_FNTotal' in table 'CostingStatusReport' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group2_FNTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group3_FNTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.Group3_FNTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Group3_FNTotal' in table 'CostingStatusReport' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group3_FNTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group4_FNTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.Group4_FNTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Group4_FNTotal' in table 'CostingStatusReport' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.Group4_FNTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImageId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.ImageIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImageId' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.ImageIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImageData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableCostingStatusReport.ImageDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImageData' in table 'CostingStatusReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCostingStatusReport.ImageDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostNoNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.CostNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostNoNull()
            Me(Me.tableCostingStatusReport.CostNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostDtNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.CostDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostDtNull()
            Me(Me.tableCostingStatusReport.CostDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMerchantNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.MerchantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMerchantNull()
            Me(Me.tableCostingStatusReport.MerchantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.BuyerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerNull()
            Me(Me.tableCostingStatusReport.BuyerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStyleNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.StyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStyleNull()
            Me(Me.tableCostingStatusReport.StyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.FabricColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricNull()
            Me(Me.tableCostingStatusReport.FabricColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGarmentNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.GarmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGarmentNull()
            Me(Me.tableCostingStatusReport.GarmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDivisionNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.DivisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDivisionNull()
            Me(Me.tableCostingStatusReport.DivisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderNoNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.OrderNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderNoNull()
            Me(Me.tableCostingStatusReport.OrderNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostSizeNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.CostSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostSizeNull()
            Me(Me.tableCostingStatusReport.CostSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTargetPrice_BuyerNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.TargetPrice_BuyerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTargetPrice_BuyerNull()
            Me(Me.tableCostingStatusReport.TargetPrice_BuyerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArrivedPrice_BuyerNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.ArrivedPrice_BuyerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArrivedPrice_BuyerNull()
            Me(Me.tableCostingStatusReport.ArrivedPrice_BuyerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArrivedPrice_FactoryNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.ArrivedPrice_FactoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArrivedPrice_FactoryNull()
            Me(Me.tableCostingStatusReport.ArrivedPrice_FactoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.CurrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrNull()
            Me(Me.tableCostingStatusReport.CurrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWithGSPNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.WithGSPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWithGSPNull()
            Me(Me.tableCostingStatusReport.WithGSPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApprovedNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.ApprovedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApprovedNull()
            Me(Me.tableCostingStatusReport.ApprovedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApprovedByNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.ApprovedByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApprovedByNull()
            Me(Me.tableCostingStatusReport.ApprovedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppDtNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.AppDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppDtNull()
            Me(Me.tableCostingStatusReport.AppDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroup1_FNTotalNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.Group1_FNTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroup1_FNTotalNull()
            Me(Me.tableCostingStatusReport.Group1_FNTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroup2_FNTotalNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.Group2_FNTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroup2_FNTotalNull()
            Me(Me.tableCostingStatusReport.Group2_FNTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroup3_FNTotalNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.Group3_FNTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroup3_FNTotalNull()
            Me(Me.tableCostingStatusReport.Group3_FNTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroup4_FNTotalNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.Group4_FNTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroup4_FNTotalNull()
            Me(Me.tableCostingStatusReport.Group4_FNTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageIdNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.ImageIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageIdNull()
            Me(Me.tableCostingStatusReport.ImageIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageDataNull() As Boolean
            Return Me.IsNull(Me.tableCostingStatusReport.ImageDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageDataNull()
            Me(Me.tableCostingStatusReport.ImageDataColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CostingStatusReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CostingStatusReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CostingStatusReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CostingStatusReportRow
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
