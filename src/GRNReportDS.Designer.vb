'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("GRNReportDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class GRNReportDS
    Inherits Global.System.Data.DataSet
    
    Private tableuspFabricGRNREport As uspFabricGRNREportDataTable
    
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
            If (Not (ds.Tables("uspFabricGRNREport")) Is Nothing) Then
                MyBase.Tables.Add(New uspFabricGRNREportDataTable(ds.Tables("uspFabricGRNREport")))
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
    Public ReadOnly Property uspFabricGRNREport() As uspFabricGRNREportDataTable
        Get
            Return Me.tableuspFabricGRNREport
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
        Dim cln As GRNReportDS = CType(MyBase.Clone,GRNReportDS)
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
            If (Not (ds.Tables("uspFabricGRNREport")) Is Nothing) Then
                MyBase.Tables.Add(New uspFabricGRNREportDataTable(ds.Tables("uspFabricGRNREport")))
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
        Me.tableuspFabricGRNREport = CType(MyBase.Tables("uspFabricGRNREport"),uspFabricGRNREportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuspFabricGRNREport) Is Nothing) Then
                Me.tableuspFabricGRNREport.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "GRNReportDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/GRNReportDS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuspFabricGRNREport = New uspFabricGRNREportDataTable()
        MyBase.Tables.Add(Me.tableuspFabricGRNREport)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspFabricGRNREport() As Boolean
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
        Dim ds As GRNReportDS = New GRNReportDS()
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
    
    Public Delegate Sub uspFabricGRNREportRowChangeEventHandler(ByVal sender As Object, ByVal e As uspFabricGRNREportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class uspFabricGRNREportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnReceiveddate As Global.System.Data.DataColumn
        
        Private columnQty_Received As Global.System.Data.DataColumn
        
        Private columnChallanRef As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnIpo_No As Global.System.Data.DataColumn
        
        Private columnOrderid As Global.System.Data.DataColumn
        
        Private columnOrderref As Global.System.Data.DataColumn
        
        Private columnModelRef As Global.System.Data.DataColumn
        
        Private columnfabTypeId As Global.System.Data.DataColumn
        
        Private columnFabComId As Global.System.Data.DataColumn
        
        Private columnGSM As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        Private columnColor As Global.System.Data.DataColumn
        
        Private columnQty_Received1 As Global.System.Data.DataColumn
        
        Private columnuomid As Global.System.Data.DataColumn
        
        Private columnStore_No As Global.System.Data.DataColumn
        
        Private columnBuyer As Global.System.Data.DataColumn
        
        Private columnBuyerGroup As Global.System.Data.DataColumn
        
        Private columnDivision As Global.System.Data.DataColumn
        
        Private columnHOD As Global.System.Data.DataColumn
        
        Private columnSeason As Global.System.Data.DataColumn
        
        Private columnAccName As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnSampleType As Global.System.Data.DataColumn
        
        Private columnFabricType As Global.System.Data.DataColumn
        
        Private columnBuyerId As Global.System.Data.DataColumn
        
        Private columnSupplierId As Global.System.Data.DataColumn
        
        Private columnFabComp As Global.System.Data.DataColumn
        
        Private columnUOMDesc As Global.System.Data.DataColumn
        
        Private columnReceiveddate1 As Global.System.Data.DataColumn
        
        Private columnupdateIssQty As Global.System.Data.DataColumn
        
        Private columnFabRecDtlid As Global.System.Data.DataColumn
        
        Private columnSno As Global.System.Data.DataColumn
        
        Private columnFabricTypeNew As Global.System.Data.DataColumn
        
        Private columnGrn_no As Global.System.Data.DataColumn
        
        Private columnGrn_Date As Global.System.Data.DataColumn
        
        Private columnGatePass As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspFabricGRNREport"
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
        Public ReadOnly Property ReceiveddateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiveddate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Qty_ReceivedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty_Received
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChallanRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ipo_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIpo_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderrefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModelRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fabTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfabTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabComIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabComId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GSMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Qty_Received1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty_Received1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property uomidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuomid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Store_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStore_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DivisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SampleTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSampleType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SupplierIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplierId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOMDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOMDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Receiveddate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiveddate1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property updateIssQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnupdateIssQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabRecDtlidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabRecDtlid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricTypeNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricTypeNew
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grn_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrn_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grn_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrn_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GatePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGatePass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspFabricGRNREportRow
            Get
                Return CType(Me.Rows(index),uspFabricGRNREportRow)
            End Get
        End Property
        
        Public Event uspFabricGRNREportRowChanging As uspFabricGRNREportRowChangeEventHandler
        
        Public Event uspFabricGRNREportRowChanged As uspFabricGRNREportRowChangeEventHandler
        
        Public Event uspFabricGRNREportRowDeleting As uspFabricGRNREportRowChangeEventHandler
        
        Public Event uspFabricGRNREportRowDeleted As uspFabricGRNREportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspFabricGRNREportRow(ByVal row As uspFabricGRNREportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspFabricGRNREportRow( _
                    ByVal Receiveddate As String,  _
                    ByVal Qty_Received As String,  _
                    ByVal ChallanRef As String,  _
                    ByVal Style As String,  _
                    ByVal Ipo_No As String,  _
                    ByVal Orderid As String,  _
                    ByVal Orderref As String,  _
                    ByVal ModelRef As String,  _
                    ByVal fabTypeId As String,  _
                    ByVal FabComId As String,  _
                    ByVal GSM As String,  _
                    ByVal Width As String,  _
                    ByVal Color As String,  _
                    ByVal Qty_Received1 As String,  _
                    ByVal uomid As String,  _
                    ByVal Store_No As String,  _
                    ByVal Buyer As String,  _
                    ByVal BuyerGroup As String,  _
                    ByVal Division As String,  _
                    ByVal HOD As String,  _
                    ByVal Season As String,  _
                    ByVal AccName As String,  _
                    ByVal UserName As String,  _
                    ByVal SampleType As String,  _
                    ByVal FabricType As String,  _
                    ByVal BuyerId As String,  _
                    ByVal SupplierId As String,  _
                    ByVal FabComp As String,  _
                    ByVal UOMDesc As String,  _
                    ByVal Receiveddate1 As String,  _
                    ByVal updateIssQty As String,  _
                    ByVal FabRecDtlid As String,  _
                    ByVal Sno As String,  _
                    ByVal FabricTypeNew As String,  _
                    ByVal Grn_no As String,  _
                    ByVal Grn_Date As String,  _
                    ByVal GatePass As String,  _
                    ByVal Remarks As String) As uspFabricGRNREportRow
            Dim rowuspFabricGRNREportRow As uspFabricGRNREportRow = CType(Me.NewRow,uspFabricGRNREportRow)
            Dim columnValuesArray() As Object = New Object() {Receiveddate, Qty_Received, ChallanRef, Style, Ipo_No, Orderid, Orderref, ModelRef, fabTypeId, FabComId, GSM, Width, Color, Qty_Received1, uomid, Store_No, Buyer, BuyerGroup, Division, HOD, Season, AccName, UserName, SampleType, FabricType, BuyerId, SupplierId, FabComp, UOMDesc, Receiveddate1, updateIssQty, FabRecDtlid, Sno, FabricTypeNew, Grn_no, Grn_Date, GatePass, Remarks}
            rowuspFabricGRNREportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuspFabricGRNREportRow)
            Return rowuspFabricGRNREportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uspFabricGRNREportDataTable = CType(MyBase.Clone,uspFabricGRNREportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uspFabricGRNREportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnReceiveddate = MyBase.Columns("Receiveddate")
            Me.columnQty_Received = MyBase.Columns("Qty_Received")
            Me.columnChallanRef = MyBase.Columns("ChallanRef")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnIpo_No = MyBase.Columns("Ipo_No")
            Me.columnOrderid = MyBase.Columns("Orderid")
            Me.columnOrderref = MyBase.Columns("Orderref")
            Me.columnModelRef = MyBase.Columns("ModelRef")
            Me.columnfabTypeId = MyBase.Columns("fabTypeId")
            Me.columnFabComId = MyBase.Columns("FabComId")
            Me.columnGSM = MyBase.Columns("GSM")
            Me.columnWidth = MyBase.Columns("Width")
            Me.columnColor = MyBase.Columns("Color")
            Me.columnQty_Received1 = MyBase.Columns("Qty_Received1")
            Me.columnuomid = MyBase.Columns("uomid")
            Me.columnStore_No = MyBase.Columns("Store_No")
            Me.columnBuyer = MyBase.Columns("Buyer")
            Me.columnBuyerGroup = MyBase.Columns("BuyerGroup")
            Me.columnDivision = MyBase.Columns("Division")
            Me.columnHOD = MyBase.Columns("HOD")
            Me.columnSeason = MyBase.Columns("Season")
            Me.columnAccName = MyBase.Columns("AccName")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnSampleType = MyBase.Columns("SampleType")
            Me.columnFabricType = MyBase.Columns("FabricType")
            Me.columnBuyerId = MyBase.Columns("BuyerId")
            Me.columnSupplierId = MyBase.Columns("SupplierId")
            Me.columnFabComp = MyBase.Columns("FabComp")
            Me.columnUOMDesc = MyBase.Columns("UOMDesc")
            Me.columnReceiveddate1 = MyBase.Columns("Receiveddate1")
            Me.columnupdateIssQty = MyBase.Columns("updateIssQty")
            Me.columnFabRecDtlid = MyBase.Columns("FabRecDtlid")
            Me.columnSno = MyBase.Columns("Sno")
            Me.columnFabricTypeNew = MyBase.Columns("FabricTypeNew")
            Me.columnGrn_no = MyBase.Columns("Grn_no")
            Me.columnGrn_Date = MyBase.Columns("Grn_Date")
            Me.columnGatePass = MyBase.Columns("GatePass")
            Me.columnRemarks = MyBase.Columns("Remarks")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnReceiveddate = New Global.System.Data.DataColumn("Receiveddate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiveddate)
            Me.columnQty_Received = New Global.System.Data.DataColumn("Qty_Received", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty_Received)
            Me.columnChallanRef = New Global.System.Data.DataColumn("ChallanRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanRef)
            Me.columnStyle = New Global.System.Data.DataColumn("Style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyle)
            Me.columnIpo_No = New Global.System.Data.DataColumn("Ipo_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIpo_No)
            Me.columnOrderid = New Global.System.Data.DataColumn("Orderid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderid)
            Me.columnOrderref = New Global.System.Data.DataColumn("Orderref", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderref)
            Me.columnModelRef = New Global.System.Data.DataColumn("ModelRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelRef)
            Me.columnfabTypeId = New Global.System.Data.DataColumn("fabTypeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfabTypeId)
            Me.columnFabComId = New Global.System.Data.DataColumn("FabComId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabComId)
            Me.columnGSM = New Global.System.Data.DataColumn("GSM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSM)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnColor = New Global.System.Data.DataColumn("Color", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor)
            Me.columnQty_Received1 = New Global.System.Data.DataColumn("Qty_Received1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty_Received1)
            Me.columnuomid = New Global.System.Data.DataColumn("uomid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuomid)
            Me.columnStore_No = New Global.System.Data.DataColumn("Store_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStore_No)
            Me.columnBuyer = New Global.System.Data.DataColumn("Buyer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer)
            Me.columnBuyerGroup = New Global.System.Data.DataColumn("BuyerGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerGroup)
            Me.columnDivision = New Global.System.Data.DataColumn("Division", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDivision)
            Me.columnHOD = New Global.System.Data.DataColumn("HOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOD)
            Me.columnSeason = New Global.System.Data.DataColumn("Season", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeason)
            Me.columnAccName = New Global.System.Data.DataColumn("AccName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccName)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnSampleType = New Global.System.Data.DataColumn("SampleType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSampleType)
            Me.columnFabricType = New Global.System.Data.DataColumn("FabricType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabricType)
            Me.columnBuyerId = New Global.System.Data.DataColumn("BuyerId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerId)
            Me.columnSupplierId = New Global.System.Data.DataColumn("SupplierId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplierId)
            Me.columnFabComp = New Global.System.Data.DataColumn("FabComp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabComp)
            Me.columnUOMDesc = New Global.System.Data.DataColumn("UOMDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOMDesc)
            Me.columnReceiveddate1 = New Global.System.Data.DataColumn("Receiveddate1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiveddate1)
            Me.columnupdateIssQty = New Global.System.Data.DataColumn("updateIssQty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnupdateIssQty)
            Me.columnFabRecDtlid = New Global.System.Data.DataColumn("FabRecDtlid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabRecDtlid)
            Me.columnSno = New Global.System.Data.DataColumn("Sno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSno)
            Me.columnFabricTypeNew = New Global.System.Data.DataColumn("FabricTypeNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabricTypeNew)
            Me.columnGrn_no = New Global.System.Data.DataColumn("Grn_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrn_no)
            Me.columnGrn_Date = New Global.System.Data.DataColumn("Grn_Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrn_Date)
            Me.columnGatePass = New Global.System.Data.DataColumn("GatePass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGatePass)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnReceiveddate.ReadOnly = true
            Me.columnReceiveddate.MaxLength = 1
            Me.columnQty_Received.ReadOnly = true
            Me.columnQty_Received.MaxLength = 1
            Me.columnChallanRef.ReadOnly = true
            Me.columnChallanRef.MaxLength = 1
            Me.columnStyle.ReadOnly = true
            Me.columnStyle.MaxLength = 1
            Me.columnIpo_No.ReadOnly = true
            Me.columnIpo_No.MaxLength = 1
            Me.columnOrderid.ReadOnly = true
            Me.columnOrderid.MaxLength = 1
            Me.columnOrderref.ReadOnly = true
            Me.columnOrderref.MaxLength = 1
            Me.columnModelRef.ReadOnly = true
            Me.columnModelRef.MaxLength = 1
            Me.columnfabTypeId.ReadOnly = true
            Me.columnfabTypeId.MaxLength = 1
            Me.columnFabComId.ReadOnly = true
            Me.columnFabComId.MaxLength = 1
            Me.columnGSM.ReadOnly = true
            Me.columnGSM.MaxLength = 1
            Me.columnWidth.ReadOnly = true
            Me.columnWidth.MaxLength = 1
            Me.columnColor.ReadOnly = true
            Me.columnColor.MaxLength = 1
            Me.columnQty_Received1.ReadOnly = true
            Me.columnQty_Received1.MaxLength = 1
            Me.columnuomid.ReadOnly = true
            Me.columnuomid.MaxLength = 1
            Me.columnStore_No.ReadOnly = true
            Me.columnStore_No.MaxLength = 1
            Me.columnBuyer.ReadOnly = true
            Me.columnBuyer.MaxLength = 1
            Me.columnBuyerGroup.ReadOnly = true
            Me.columnBuyerGroup.MaxLength = 1
            Me.columnDivision.ReadOnly = true
            Me.columnDivision.MaxLength = 1
            Me.columnHOD.ReadOnly = true
            Me.columnHOD.MaxLength = 1
            Me.columnSeason.ReadOnly = true
            Me.columnSeason.MaxLength = 1
            Me.columnAccName.ReadOnly = true
            Me.columnAccName.MaxLength = 1
            Me.columnUserName.ReadOnly = true
            Me.columnUserName.MaxLength = 1
            Me.columnSampleType.ReadOnly = true
            Me.columnSampleType.MaxLength = 1
            Me.columnFabricType.ReadOnly = true
            Me.columnFabricType.MaxLength = 1
            Me.columnBuyerId.ReadOnly = true
            Me.columnBuyerId.MaxLength = 1
            Me.columnSupplierId.ReadOnly = true
            Me.columnSupplierId.MaxLength = 1
            Me.columnFabComp.ReadOnly = true
            Me.columnFabComp.MaxLength = 1
            Me.columnUOMDesc.ReadOnly = true
            Me.columnUOMDesc.MaxLength = 1
            Me.columnReceiveddate1.ReadOnly = true
            Me.columnReceiveddate1.MaxLength = 1
            Me.columnupdateIssQty.ReadOnly = true
            Me.columnupdateIssQty.MaxLength = 1
            Me.columnFabRecDtlid.ReadOnly = true
            Me.columnFabRecDtlid.MaxLength = 1
            Me.columnSno.ReadOnly = true
            Me.columnSno.MaxLength = 1
            Me.columnFabricTypeNew.ReadOnly = true
            Me.columnFabricTypeNew.MaxLength = 1
            Me.columnGrn_no.ReadOnly = true
            Me.columnGrn_no.MaxLength = 1
            Me.columnGrn_Date.ReadOnly = true
            Me.columnGrn_Date.MaxLength = 1
            Me.columnGatePass.ReadOnly = true
            Me.columnGatePass.MaxLength = 1
            Me.columnRemarks.ReadOnly = true
            Me.columnRemarks.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspFabricGRNREportRow() As uspFabricGRNREportRow
            Return CType(Me.NewRow,uspFabricGRNREportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspFabricGRNREportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspFabricGRNREportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uspFabricGRNREportRowChangedEvent) Is Nothing) Then
                RaiseEvent uspFabricGRNREportRowChanged(Me, New uspFabricGRNREportRowChangeEvent(CType(e.Row,uspFabricGRNREportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uspFabricGRNREportRowChangingEvent) Is Nothing) Then
                RaiseEvent uspFabricGRNREportRowChanging(Me, New uspFabricGRNREportRowChangeEvent(CType(e.Row,uspFabricGRNREportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uspFabricGRNREportRowDeletedEvent) Is Nothing) Then
                RaiseEvent uspFabricGRNREportRowDeleted(Me, New uspFabricGRNREportRowChangeEvent(CType(e.Row,uspFabricGRNREportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uspFabricGRNREportRowDeletingEvent) Is Nothing) Then
                RaiseEvent uspFabricGRNREportRowDeleting(Me, New uspFabricGRNREportRowChangeEvent(CType(e.Row,uspFabricGRNREportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspFabricGRNREportRow(ByVal row As uspFabricGRNREportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As GRNReportDS = New GRNReportDS()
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
            attribute2.FixedValue = "uspFabricGRNREportDataTable"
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
    Public Class uspFabricGRNREportRow
        Inherits Global.System.Data.DataRow
        
        Private tableuspFabricGRNREport As uspFabricGRNREportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuspFabricGRNREport = CType(Me.Table,uspFabricGRNREportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Receiveddate() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.ReceiveddateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Receiveddate' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.ReceiveddateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty_Received() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Qty_ReceivedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty_Received' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Qty_ReceivedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChallanRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.ChallanRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChallanRef' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.ChallanRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.StyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Style' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ipo_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Ipo_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ipo_No' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Ipo_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orderid() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.OrderidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orderid' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.OrderidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orderref() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.OrderrefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orderref' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.OrderrefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModelRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.ModelRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModelRef' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.ModelRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fabTypeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.fabTypeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fabTypeId' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.fabTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabComId() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.FabComIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabComId' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.FabComIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GSM() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.GSMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSM' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.GSMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Width() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.WidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Width' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.WidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.ColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.ColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty_Received1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Qty_Received1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty_Received1' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Qty_Received1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property uomid() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.uomidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'uomid' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.uomidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Store_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Store_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Store_No' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Store_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.BuyerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buyer' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.BuyerGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerGroup' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.BuyerGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Division() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.DivisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Division' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.DivisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.HODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOD' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.HODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Season() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.SeasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Season' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.SeasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccName() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.AccNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccName' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.AccNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SampleType() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.SampleTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SampleType' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.SampleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricType() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.FabricTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricType' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.FabricTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerId() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.BuyerIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerId' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.BuyerIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SupplierId() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.SupplierIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SupplierId' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.SupplierIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabComp() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.FabCompColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabComp' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.FabCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOMDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.UOMDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOMDesc' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.UOMDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Receiveddate1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Receiveddate1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Receiveddate1' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Receiveddate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property updateIssQty() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.updateIssQtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updateIssQty' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.updateIssQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabRecDtlid() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.FabRecDtlidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabRecDtlid' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.FabRecDtlidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sno() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.SnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sno' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.SnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricTypeNew() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.FabricTypeNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricTypeNew' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.FabricTypeNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grn_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Grn_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grn_no' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Grn_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grn_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.Grn_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grn_Date' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.Grn_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GatePass() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.GatePassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GatePass' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.GatePassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGRNREport.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'uspFabricGRNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGRNREport.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiveddateNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.ReceiveddateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiveddateNull()
            Me(Me.tableuspFabricGRNREport.ReceiveddateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQty_ReceivedNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Qty_ReceivedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQty_ReceivedNull()
            Me(Me.tableuspFabricGRNREport.Qty_ReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChallanRefNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.ChallanRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChallanRefNull()
            Me(Me.tableuspFabricGRNREport.ChallanRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStyleNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.StyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStyleNull()
            Me(Me.tableuspFabricGRNREport.StyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIpo_NoNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Ipo_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIpo_NoNull()
            Me(Me.tableuspFabricGRNREport.Ipo_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderidNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.OrderidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderidNull()
            Me(Me.tableuspFabricGRNREport.OrderidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderrefNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.OrderrefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderrefNull()
            Me(Me.tableuspFabricGRNREport.OrderrefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModelRefNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.ModelRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModelRefNull()
            Me(Me.tableuspFabricGRNREport.ModelRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfabTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.fabTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfabTypeIdNull()
            Me(Me.tableuspFabricGRNREport.fabTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabComIdNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.FabComIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabComIdNull()
            Me(Me.tableuspFabricGRNREport.FabComIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGSMNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.GSMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGSMNull()
            Me(Me.tableuspFabricGRNREport.GSMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.WidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWidthNull()
            Me(Me.tableuspFabricGRNREport.WidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColorNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.ColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColorNull()
            Me(Me.tableuspFabricGRNREport.ColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQty_Received1Null() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Qty_Received1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQty_Received1Null()
            Me(Me.tableuspFabricGRNREport.Qty_Received1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsuomidNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.uomidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetuomidNull()
            Me(Me.tableuspFabricGRNREport.uomidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStore_NoNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Store_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStore_NoNull()
            Me(Me.tableuspFabricGRNREport.Store_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.BuyerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerNull()
            Me(Me.tableuspFabricGRNREport.BuyerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerGroupNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.BuyerGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerGroupNull()
            Me(Me.tableuspFabricGRNREport.BuyerGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDivisionNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.DivisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDivisionNull()
            Me(Me.tableuspFabricGRNREport.DivisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHODNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.HODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHODNull()
            Me(Me.tableuspFabricGRNREport.HODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeasonNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.SeasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeasonNull()
            Me(Me.tableuspFabricGRNREport.SeasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccNameNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.AccNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccNameNull()
            Me(Me.tableuspFabricGRNREport.AccNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.UserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserNameNull()
            Me(Me.tableuspFabricGRNREport.UserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSampleTypeNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.SampleTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSampleTypeNull()
            Me(Me.tableuspFabricGRNREport.SampleTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricTypeNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.FabricTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricTypeNull()
            Me(Me.tableuspFabricGRNREport.FabricTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerIdNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.BuyerIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerIdNull()
            Me(Me.tableuspFabricGRNREport.BuyerIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupplierIdNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.SupplierIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupplierIdNull()
            Me(Me.tableuspFabricGRNREport.SupplierIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabCompNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.FabCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabCompNull()
            Me(Me.tableuspFabricGRNREport.FabCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUOMDescNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.UOMDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUOMDescNull()
            Me(Me.tableuspFabricGRNREport.UOMDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiveddate1Null() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Receiveddate1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiveddate1Null()
            Me(Me.tableuspFabricGRNREport.Receiveddate1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsupdateIssQtyNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.updateIssQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetupdateIssQtyNull()
            Me(Me.tableuspFabricGRNREport.updateIssQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabRecDtlidNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.FabRecDtlidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabRecDtlidNull()
            Me(Me.tableuspFabricGRNREport.FabRecDtlidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSnoNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.SnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSnoNull()
            Me(Me.tableuspFabricGRNREport.SnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricTypeNewNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.FabricTypeNewColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricTypeNewNull()
            Me(Me.tableuspFabricGRNREport.FabricTypeNewColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrn_noNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Grn_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrn_noNull()
            Me(Me.tableuspFabricGRNREport.Grn_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrn_DateNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.Grn_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrn_DateNull()
            Me(Me.tableuspFabricGRNREport.Grn_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGatePassNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.GatePassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGatePassNull()
            Me(Me.tableuspFabricGRNREport.GatePassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGRNREport.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableuspFabricGRNREport.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspFabricGRNREportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspFabricGRNREportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspFabricGRNREportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspFabricGRNREportRow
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
