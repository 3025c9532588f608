'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("OrderSheetDs"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class OrderSheetDs
    Inherits Global.System.Data.DataSet
    
    Private tableOrderSheetPrint_Format1 As OrderSheetPrint_Format1DataTable
    
    Private tableOrderSheetPrint_PackingIns As OrderSheetPrint_PackingInsDataTable
    
    Private tableOrderSheetPrint_ProductionProcess As OrderSheetPrint_ProductionProcessDataTable
    
    Private tableOrderSheetPrint_SpecialIns As OrderSheetPrint_SpecialInsDataTable
    
    Private tableOrderSheetPrint_TermsAndCond As OrderSheetPrint_TermsAndCondDataTable
    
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
            If (Not (ds.Tables("OrderSheetPrint_Format1")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_Format1DataTable(ds.Tables("OrderSheetPrint_Format1")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_PackingIns")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_PackingInsDataTable(ds.Tables("OrderSheetPrint_PackingIns")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_ProductionProcess")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_ProductionProcessDataTable(ds.Tables("OrderSheetPrint_ProductionProcess")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_SpecialIns")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_SpecialInsDataTable(ds.Tables("OrderSheetPrint_SpecialIns")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_TermsAndCond")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_TermsAndCondDataTable(ds.Tables("OrderSheetPrint_TermsAndCond")))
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
    Public ReadOnly Property OrderSheetPrint_Format1() As OrderSheetPrint_Format1DataTable
        Get
            Return Me.tableOrderSheetPrint_Format1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrderSheetPrint_PackingIns() As OrderSheetPrint_PackingInsDataTable
        Get
            Return Me.tableOrderSheetPrint_PackingIns
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrderSheetPrint_ProductionProcess() As OrderSheetPrint_ProductionProcessDataTable
        Get
            Return Me.tableOrderSheetPrint_ProductionProcess
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrderSheetPrint_SpecialIns() As OrderSheetPrint_SpecialInsDataTable
        Get
            Return Me.tableOrderSheetPrint_SpecialIns
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrderSheetPrint_TermsAndCond() As OrderSheetPrint_TermsAndCondDataTable
        Get
            Return Me.tableOrderSheetPrint_TermsAndCond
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
        Dim cln As OrderSheetDs = CType(MyBase.Clone,OrderSheetDs)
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
            If (Not (ds.Tables("OrderSheetPrint_Format1")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_Format1DataTable(ds.Tables("OrderSheetPrint_Format1")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_PackingIns")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_PackingInsDataTable(ds.Tables("OrderSheetPrint_PackingIns")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_ProductionProcess")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_ProductionProcessDataTable(ds.Tables("OrderSheetPrint_ProductionProcess")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_SpecialIns")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_SpecialInsDataTable(ds.Tables("OrderSheetPrint_SpecialIns")))
            End If
            If (Not (ds.Tables("OrderSheetPrint_TermsAndCond")) Is Nothing) Then
                MyBase.Tables.Add(New OrderSheetPrint_TermsAndCondDataTable(ds.Tables("OrderSheetPrint_TermsAndCond")))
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
        Me.tableOrderSheetPrint_Format1 = CType(MyBase.Tables("OrderSheetPrint_Format1"),OrderSheetPrint_Format1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrderSheetPrint_Format1) Is Nothing) Then
                Me.tableOrderSheetPrint_Format1.InitVars
            End If
        End If
        Me.tableOrderSheetPrint_PackingIns = CType(MyBase.Tables("OrderSheetPrint_PackingIns"),OrderSheetPrint_PackingInsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrderSheetPrint_PackingIns) Is Nothing) Then
                Me.tableOrderSheetPrint_PackingIns.InitVars
            End If
        End If
        Me.tableOrderSheetPrint_ProductionProcess = CType(MyBase.Tables("OrderSheetPrint_ProductionProcess"),OrderSheetPrint_ProductionProcessDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrderSheetPrint_ProductionProcess) Is Nothing) Then
                Me.tableOrderSheetPrint_ProductionProcess.InitVars
            End If
        End If
        Me.tableOrderSheetPrint_SpecialIns = CType(MyBase.Tables("OrderSheetPrint_SpecialIns"),OrderSheetPrint_SpecialInsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrderSheetPrint_SpecialIns) Is Nothing) Then
                Me.tableOrderSheetPrint_SpecialIns.InitVars
            End If
        End If
        Me.tableOrderSheetPrint_TermsAndCond = CType(MyBase.Tables("OrderSheetPrint_TermsAndCond"),OrderSheetPrint_TermsAndCondDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrderSheetPrint_TermsAndCond) Is Nothing) Then
                Me.tableOrderSheetPrint_TermsAndCond.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "OrderSheetDs"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/OrderSheetDs.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableOrderSheetPrint_Format1 = New OrderSheetPrint_Format1DataTable()
        MyBase.Tables.Add(Me.tableOrderSheetPrint_Format1)
        Me.tableOrderSheetPrint_PackingIns = New OrderSheetPrint_PackingInsDataTable()
        MyBase.Tables.Add(Me.tableOrderSheetPrint_PackingIns)
        Me.tableOrderSheetPrint_ProductionProcess = New OrderSheetPrint_ProductionProcessDataTable()
        MyBase.Tables.Add(Me.tableOrderSheetPrint_ProductionProcess)
        Me.tableOrderSheetPrint_SpecialIns = New OrderSheetPrint_SpecialInsDataTable()
        MyBase.Tables.Add(Me.tableOrderSheetPrint_SpecialIns)
        Me.tableOrderSheetPrint_TermsAndCond = New OrderSheetPrint_TermsAndCondDataTable()
        MyBase.Tables.Add(Me.tableOrderSheetPrint_TermsAndCond)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOrderSheetPrint_Format1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOrderSheetPrint_PackingIns() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOrderSheetPrint_ProductionProcess() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOrderSheetPrint_SpecialIns() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOrderSheetPrint_TermsAndCond() As Boolean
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
        Dim ds As OrderSheetDs = New OrderSheetDs()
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
    
    Public Delegate Sub OrderSheetPrint_Format1RowChangeEventHandler(ByVal sender As Object, ByVal e As OrderSheetPrint_Format1RowChangeEvent)
    
    Public Delegate Sub OrderSheetPrint_PackingInsRowChangeEventHandler(ByVal sender As Object, ByVal e As OrderSheetPrint_PackingInsRowChangeEvent)
    
    Public Delegate Sub OrderSheetPrint_ProductionProcessRowChangeEventHandler(ByVal sender As Object, ByVal e As OrderSheetPrint_ProductionProcessRowChangeEvent)
    
    Public Delegate Sub OrderSheetPrint_SpecialInsRowChangeEventHandler(ByVal sender As Object, ByVal e As OrderSheetPrint_SpecialInsRowChangeEvent)
    
    Public Delegate Sub OrderSheetPrint_TermsAndCondRowChangeEventHandler(ByVal sender As Object, ByVal e As OrderSheetPrint_TermsAndCondRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class OrderSheetPrint_Format1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnIpono As Global.System.Data.DataColumn
        
        Private columnOrderId As Global.System.Data.DataColumn
        
        Private columnBShCode As Global.System.Data.DataColumn
        
        Private columnBuyer As Global.System.Data.DataColumn
        
        Private columnSupplierCode As Global.System.Data.DataColumn
        
        Private columnPono As Global.System.Data.DataColumn
        
        Private columnF_ImageId As Global.System.Data.DataColumn
        
        Private columnFactory As Global.System.Data.DataColumn
        
        Private columnAddr1 As Global.System.Data.DataColumn
        
        Private columnAddr2 As Global.System.Data.DataColumn
        
        Private columnAddr3 As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnstate As Global.System.Data.DataColumn
        
        Private columnModelNo As Global.System.Data.DataColumn
        
        Private columnArticle As Global.System.Data.DataColumn
        
        Private columnStyleNo As Global.System.Data.DataColumn
        
        Private columnGarment As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnDest As Global.System.Data.DataColumn
        
        Private columnFabric As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnShipDt As Global.System.Data.DataColumn
        
        Private columnFactory_Price As Global.System.Data.DataColumn
        
        Private columnJwpno As Global.System.Data.DataColumn
        
        Private columnOurRefNo As Global.System.Data.DataColumn
        
        Private columnJwpDate As Global.System.Data.DataColumn
        
        Private columnColorCode As Global.System.Data.DataColumn
        
        Private columnColorDesc As Global.System.Data.DataColumn
        
        Private columnCSlno As Global.System.Data.DataColumn
        
        Private columnColorId As Global.System.Data.DataColumn
        
        Private columnSize1 As Global.System.Data.DataColumn
        
        Private columnSize2 As Global.System.Data.DataColumn
        
        Private columnSize3 As Global.System.Data.DataColumn
        
        Private columnSize4 As Global.System.Data.DataColumn
        
        Private columnSize5 As Global.System.Data.DataColumn
        
        Private columnSize6 As Global.System.Data.DataColumn
        
        Private columnSize7 As Global.System.Data.DataColumn
        
        Private columnSize8 As Global.System.Data.DataColumn
        
        Private columnSize9 As Global.System.Data.DataColumn
        
        Private columnSize10 As Global.System.Data.DataColumn
        
        Private columnSize11 As Global.System.Data.DataColumn
        
        Private columnSize12 As Global.System.Data.DataColumn
        
        Private columnSize13 As Global.System.Data.DataColumn
        
        Private columnSize14 As Global.System.Data.DataColumn
        
        Private columnSize15 As Global.System.Data.DataColumn
        
        Private columnRatio1 As Global.System.Data.DataColumn
        
        Private columnRatio2 As Global.System.Data.DataColumn
        
        Private columnRatio3 As Global.System.Data.DataColumn
        
        Private columnRatio4 As Global.System.Data.DataColumn
        
        Private columnRatio5 As Global.System.Data.DataColumn
        
        Private columnRatio6 As Global.System.Data.DataColumn
        
        Private columnRatio7 As Global.System.Data.DataColumn
        
        Private columnRatio8 As Global.System.Data.DataColumn
        
        Private columnRatio9 As Global.System.Data.DataColumn
        
        Private columnRatio10 As Global.System.Data.DataColumn
        
        Private columnRatio11 As Global.System.Data.DataColumn
        
        Private columnRatio12 As Global.System.Data.DataColumn
        
        Private columnRatio13 As Global.System.Data.DataColumn
        
        Private columnRatio14 As Global.System.Data.DataColumn
        
        Private columnRatio15 As Global.System.Data.DataColumn
        
        Private columnSizeQty As Global.System.Data.DataColumn
        
        Private columnRatioQty As Global.System.Data.DataColumn
        
        Private columnAssortType As Global.System.Data.DataColumn
        
        Private columnSeason As Global.System.Data.DataColumn
        
        Private columnCurr As Global.System.Data.DataColumn
        
        Private columnShipMode As Global.System.Data.DataColumn
        
        Private columnTerms As Global.System.Data.DataColumn
        
        Private columnOrderid1 As Global.System.Data.DataColumn
        
        Private columnRatioQty_Packs As Global.System.Data.DataColumn
        
        Private columnBuyer_Price As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderSheetPrint_Format1"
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
        Public ReadOnly Property IponoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIpono
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BShCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBShCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SupplierCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplierCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPono
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property F_ImageIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_ImageId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstate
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
        Public ReadOnly Property StyleNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStyleNo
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
        Public ReadOnly Property FabricColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabric
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShipDtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Factory_PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactory_Price
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JwpnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJwpno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OurRefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOurRefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JwpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJwpDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColorCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColorDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSlnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSlno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColorIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Size15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ratio15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatio15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SizeQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSizeQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RatioQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatioQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AssortTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssortType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShipModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Orderid1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderid1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RatioQty_PacksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatioQty_Packs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Buyer_PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyer_Price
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OrderSheetPrint_Format1Row
            Get
                Return CType(Me.Rows(index),OrderSheetPrint_Format1Row)
            End Get
        End Property
        
        Public Event OrderSheetPrint_Format1RowChanging As OrderSheetPrint_Format1RowChangeEventHandler
        
        Public Event OrderSheetPrint_Format1RowChanged As OrderSheetPrint_Format1RowChangeEventHandler
        
        Public Event OrderSheetPrint_Format1RowDeleting As OrderSheetPrint_Format1RowChangeEventHandler
        
        Public Event OrderSheetPrint_Format1RowDeleted As OrderSheetPrint_Format1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOrderSheetPrint_Format1Row(ByVal row As OrderSheetPrint_Format1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOrderSheetPrint_Format1Row( _
                    ByVal Ipono As Integer,  _
                    ByVal BShCode As String,  _
                    ByVal Buyer As String,  _
                    ByVal SupplierCode As String,  _
                    ByVal Pono As String,  _
                    ByVal F_ImageId As Integer,  _
                    ByVal Factory As String,  _
                    ByVal Addr1 As String,  _
                    ByVal Addr2 As String,  _
                    ByVal Addr3 As String,  _
                    ByVal Area As String,  _
                    ByVal City As String,  _
                    ByVal state As String,  _
                    ByVal ModelNo As String,  _
                    ByVal Article As String,  _
                    ByVal StyleNo As String,  _
                    ByVal Garment As String,  _
                    ByVal Country As String,  _
                    ByVal Dest As String,  _
                    ByVal Fabric As String,  _
                    ByVal Qty As Integer,  _
                    ByVal ShipDt As String,  _
                    ByVal Factory_Price As Decimal,  _
                    ByVal Jwpno As String,  _
                    ByVal OurRefNo As String,  _
                    ByVal JwpDate As String,  _
                    ByVal ColorCode As String,  _
                    ByVal ColorDesc As String,  _
                    ByVal CSlno As Integer,  _
                    ByVal ColorId As Integer,  _
                    ByVal Size1 As Integer,  _
                    ByVal Size2 As Integer,  _
                    ByVal Size3 As Integer,  _
                    ByVal Size4 As Integer,  _
                    ByVal Size5 As Integer,  _
                    ByVal Size6 As Integer,  _
                    ByVal Size7 As Integer,  _
                    ByVal Size8 As Integer,  _
                    ByVal Size9 As Integer,  _
                    ByVal Size10 As Integer,  _
                    ByVal Size11 As Integer,  _
                    ByVal Size12 As Integer,  _
                    ByVal Size13 As Integer,  _
                    ByVal Size14 As Integer,  _
                    ByVal Size15 As Integer,  _
                    ByVal Ratio1 As Integer,  _
                    ByVal Ratio2 As Integer,  _
                    ByVal Ratio3 As Integer,  _
                    ByVal Ratio4 As Integer,  _
                    ByVal Ratio5 As Integer,  _
                    ByVal Ratio6 As Integer,  _
                    ByVal Ratio7 As Integer,  _
                    ByVal Ratio8 As Integer,  _
                    ByVal Ratio9 As Integer,  _
                    ByVal Ratio10 As Integer,  _
                    ByVal Ratio11 As Integer,  _
                    ByVal Ratio12 As Integer,  _
                    ByVal Ratio13 As Integer,  _
                    ByVal Ratio14 As Integer,  _
                    ByVal Ratio15 As Integer,  _
                    ByVal SizeQty As Integer,  _
                    ByVal RatioQty As Integer,  _
                    ByVal AssortType As String,  _
                    ByVal Season As String,  _
                    ByVal Curr As String,  _
                    ByVal ShipMode As String,  _
                    ByVal Terms As String,  _
                    ByVal Orderid1 As Integer,  _
                    ByVal RatioQty_Packs As Integer,  _
                    ByVal Buyer_Price As Decimal) As OrderSheetPrint_Format1Row
            Dim rowOrderSheetPrint_Format1Row As OrderSheetPrint_Format1Row = CType(Me.NewRow,OrderSheetPrint_Format1Row)
            Dim columnValuesArray() As Object = New Object() {Ipono, Nothing, BShCode, Buyer, SupplierCode, Pono, F_ImageId, Factory, Addr1, Addr2, Addr3, Area, City, state, ModelNo, Article, StyleNo, Garment, Country, Dest, Fabric, Qty, ShipDt, Factory_Price, Jwpno, OurRefNo, JwpDate, ColorCode, ColorDesc, CSlno, ColorId, Size1, Size2, Size3, Size4, Size5, Size6, Size7, Size8, Size9, Size10, Size11, Size12, Size13, Size14, Size15, Ratio1, Ratio2, Ratio3, Ratio4, Ratio5, Ratio6, Ratio7, Ratio8, Ratio9, Ratio10, Ratio11, Ratio12, Ratio13, Ratio14, Ratio15, SizeQty, RatioQty, AssortType, Season, Curr, ShipMode, Terms, Orderid1, RatioQty_Packs, Buyer_Price}
            rowOrderSheetPrint_Format1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowOrderSheetPrint_Format1Row)
            Return rowOrderSheetPrint_Format1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OrderSheetPrint_Format1DataTable = CType(MyBase.Clone,OrderSheetPrint_Format1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OrderSheetPrint_Format1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIpono = MyBase.Columns("Ipono")
            Me.columnOrderId = MyBase.Columns("OrderId")
            Me.columnBShCode = MyBase.Columns("BShCode")
            Me.columnBuyer = MyBase.Columns("Buyer")
            Me.columnSupplierCode = MyBase.Columns("SupplierCode")
            Me.columnPono = MyBase.Columns("Pono")
            Me.columnF_ImageId = MyBase.Columns("F_ImageId")
            Me.columnFactory = MyBase.Columns("Factory")
            Me.columnAddr1 = MyBase.Columns("Addr1")
            Me.columnAddr2 = MyBase.Columns("Addr2")
            Me.columnAddr3 = MyBase.Columns("Addr3")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnCity = MyBase.Columns("City")
            Me.columnstate = MyBase.Columns("state")
            Me.columnModelNo = MyBase.Columns("ModelNo")
            Me.columnArticle = MyBase.Columns("Article")
            Me.columnStyleNo = MyBase.Columns("StyleNo")
            Me.columnGarment = MyBase.Columns("Garment")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnDest = MyBase.Columns("Dest")
            Me.columnFabric = MyBase.Columns("Fabric")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnShipDt = MyBase.Columns("ShipDt")
            Me.columnFactory_Price = MyBase.Columns("Factory_Price")
            Me.columnJwpno = MyBase.Columns("Jwpno")
            Me.columnOurRefNo = MyBase.Columns("OurRefNo")
            Me.columnJwpDate = MyBase.Columns("JwpDate")
            Me.columnColorCode = MyBase.Columns("ColorCode")
            Me.columnColorDesc = MyBase.Columns("ColorDesc")
            Me.columnCSlno = MyBase.Columns("CSlno")
            Me.columnColorId = MyBase.Columns("ColorId")
            Me.columnSize1 = MyBase.Columns("Size1")
            Me.columnSize2 = MyBase.Columns("Size2")
            Me.columnSize3 = MyBase.Columns("Size3")
            Me.columnSize4 = MyBase.Columns("Size4")
            Me.columnSize5 = MyBase.Columns("Size5")
            Me.columnSize6 = MyBase.Columns("Size6")
            Me.columnSize7 = MyBase.Columns("Size7")
            Me.columnSize8 = MyBase.Columns("Size8")
            Me.columnSize9 = MyBase.Columns("Size9")
            Me.columnSize10 = MyBase.Columns("Size10")
            Me.columnSize11 = MyBase.Columns("Size11")
            Me.columnSize12 = MyBase.Columns("Size12")
            Me.columnSize13 = MyBase.Columns("Size13")
            Me.columnSize14 = MyBase.Columns("Size14")
            Me.columnSize15 = MyBase.Columns("Size15")
            Me.columnRatio1 = MyBase.Columns("Ratio1")
            Me.columnRatio2 = MyBase.Columns("Ratio2")
            Me.columnRatio3 = MyBase.Columns("Ratio3")
            Me.columnRatio4 = MyBase.Columns("Ratio4")
            Me.columnRatio5 = MyBase.Columns("Ratio5")
            Me.columnRatio6 = MyBase.Columns("Ratio6")
            Me.columnRatio7 = MyBase.Columns("Ratio7")
            Me.columnRatio8 = MyBase.Columns("Ratio8")
            Me.columnRatio9 = MyBase.Columns("Ratio9")
            Me.columnRatio10 = MyBase.Columns("Ratio10")
            Me.columnRatio11 = MyBase.Columns("Ratio11")
            Me.columnRatio12 = MyBase.Columns("Ratio12")
            Me.columnRatio13 = MyBase.Columns("Ratio13")
            Me.columnRatio14 = MyBase.Columns("Ratio14")
            Me.columnRatio15 = MyBase.Columns("Ratio15")
            Me.columnSizeQty = MyBase.Columns("SizeQty")
            Me.columnRatioQty = MyBase.Columns("RatioQty")
            Me.columnAssortType = MyBase.Columns("AssortType")
            Me.columnSeason = MyBase.Columns("Season")
            Me.columnCurr = MyBase.Columns("Curr")
            Me.columnShipMode = MyBase.Columns("ShipMode")
            Me.columnTerms = MyBase.Columns("Terms")
            Me.columnOrderid1 = MyBase.Columns("Orderid1")
            Me.columnRatioQty_Packs = MyBase.Columns("RatioQty_Packs")
            Me.columnBuyer_Price = MyBase.Columns("Buyer_Price")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIpono = New Global.System.Data.DataColumn("Ipono", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIpono)
            Me.columnOrderId = New Global.System.Data.DataColumn("OrderId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderId)
            Me.columnBShCode = New Global.System.Data.DataColumn("BShCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBShCode)
            Me.columnBuyer = New Global.System.Data.DataColumn("Buyer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer)
            Me.columnSupplierCode = New Global.System.Data.DataColumn("SupplierCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplierCode)
            Me.columnPono = New Global.System.Data.DataColumn("Pono", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPono)
            Me.columnF_ImageId = New Global.System.Data.DataColumn("F_ImageId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ImageId)
            Me.columnFactory = New Global.System.Data.DataColumn("Factory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactory)
            Me.columnAddr1 = New Global.System.Data.DataColumn("Addr1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr1)
            Me.columnAddr2 = New Global.System.Data.DataColumn("Addr2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr2)
            Me.columnAddr3 = New Global.System.Data.DataColumn("Addr3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr3)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnstate = New Global.System.Data.DataColumn("state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstate)
            Me.columnModelNo = New Global.System.Data.DataColumn("ModelNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelNo)
            Me.columnArticle = New Global.System.Data.DataColumn("Article", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArticle)
            Me.columnStyleNo = New Global.System.Data.DataColumn("StyleNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyleNo)
            Me.columnGarment = New Global.System.Data.DataColumn("Garment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGarment)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnDest = New Global.System.Data.DataColumn("Dest", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDest)
            Me.columnFabric = New Global.System.Data.DataColumn("Fabric", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabric)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnShipDt = New Global.System.Data.DataColumn("ShipDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipDt)
            Me.columnFactory_Price = New Global.System.Data.DataColumn("Factory_Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactory_Price)
            Me.columnJwpno = New Global.System.Data.DataColumn("Jwpno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJwpno)
            Me.columnOurRefNo = New Global.System.Data.DataColumn("OurRefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOurRefNo)
            Me.columnJwpDate = New Global.System.Data.DataColumn("JwpDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJwpDate)
            Me.columnColorCode = New Global.System.Data.DataColumn("ColorCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorCode)
            Me.columnColorDesc = New Global.System.Data.DataColumn("ColorDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorDesc)
            Me.columnCSlno = New Global.System.Data.DataColumn("CSlno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSlno)
            Me.columnColorId = New Global.System.Data.DataColumn("ColorId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorId)
            Me.columnSize1 = New Global.System.Data.DataColumn("Size1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize1)
            Me.columnSize2 = New Global.System.Data.DataColumn("Size2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize2)
            Me.columnSize3 = New Global.System.Data.DataColumn("Size3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize3)
            Me.columnSize4 = New Global.System.Data.DataColumn("Size4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize4)
            Me.columnSize5 = New Global.System.Data.DataColumn("Size5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize5)
            Me.columnSize6 = New Global.System.Data.DataColumn("Size6", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize6)
            Me.columnSize7 = New Global.System.Data.DataColumn("Size7", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize7)
            Me.columnSize8 = New Global.System.Data.DataColumn("Size8", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize8)
            Me.columnSize9 = New Global.System.Data.DataColumn("Size9", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize9)
            Me.columnSize10 = New Global.System.Data.DataColumn("Size10", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize10)
            Me.columnSize11 = New Global.System.Data.DataColumn("Size11", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize11)
            Me.columnSize12 = New Global.System.Data.DataColumn("Size12", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize12)
            Me.columnSize13 = New Global.System.Data.DataColumn("Size13", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize13)
            Me.columnSize14 = New Global.System.Data.DataColumn("Size14", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize14)
            Me.columnSize15 = New Global.System.Data.DataColumn("Size15", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize15)
            Me.columnRatio1 = New Global.System.Data.DataColumn("Ratio1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio1)
            Me.columnRatio2 = New Global.System.Data.DataColumn("Ratio2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio2)
            Me.columnRatio3 = New Global.System.Data.DataColumn("Ratio3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio3)
            Me.columnRatio4 = New Global.System.Data.DataColumn("Ratio4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio4)
            Me.columnRatio5 = New Global.System.Data.DataColumn("Ratio5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio5)
            Me.columnRatio6 = New Global.System.Data.DataColumn("Ratio6", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio6)
            Me.columnRatio7 = New Global.System.Data.DataColumn("Ratio7", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio7)
            Me.columnRatio8 = New Global.System.Data.DataColumn("Ratio8", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio8)
            Me.columnRatio9 = New Global.System.Data.DataColumn("Ratio9", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio9)
            Me.columnRatio10 = New Global.System.Data.DataColumn("Ratio10", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio10)
            Me.columnRatio11 = New Global.System.Data.DataColumn("Ratio11", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio11)
            Me.columnRatio12 = New Global.System.Data.DataColumn("Ratio12", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio12)
            Me.columnRatio13 = New Global.System.Data.DataColumn("Ratio13", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio13)
            Me.columnRatio14 = New Global.System.Data.DataColumn("Ratio14", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio14)
            Me.columnRatio15 = New Global.System.Data.DataColumn("Ratio15", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatio15)
            Me.columnSizeQty = New Global.System.Data.DataColumn("SizeQty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSizeQty)
            Me.columnRatioQty = New Global.System.Data.DataColumn("RatioQty", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatioQty)
            Me.columnAssortType = New Global.System.Data.DataColumn("AssortType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssortType)
            Me.columnSeason = New Global.System.Data.DataColumn("Season", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeason)
            Me.columnCurr = New Global.System.Data.DataColumn("Curr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurr)
            Me.columnShipMode = New Global.System.Data.DataColumn("ShipMode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipMode)
            Me.columnTerms = New Global.System.Data.DataColumn("Terms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerms)
            Me.columnOrderid1 = New Global.System.Data.DataColumn("Orderid1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderid1)
            Me.columnRatioQty_Packs = New Global.System.Data.DataColumn("RatioQty_Packs", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatioQty_Packs)
            Me.columnBuyer_Price = New Global.System.Data.DataColumn("Buyer_Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer_Price)
            Me.columnIpono.AllowDBNull = false
            Me.columnOrderId.AutoIncrement = true
            Me.columnOrderId.AllowDBNull = false
            Me.columnOrderId.ReadOnly = true
            Me.columnBShCode.AllowDBNull = false
            Me.columnBShCode.MaxLength = 10
            Me.columnBuyer.AllowDBNull = false
            Me.columnBuyer.MaxLength = 75
            Me.columnSupplierCode.ReadOnly = true
            Me.columnPono.AllowDBNull = false
            Me.columnPono.MaxLength = 20
            Me.columnF_ImageId.AllowDBNull = false
            Me.columnFactory.ReadOnly = true
            Me.columnAddr1.ReadOnly = true
            Me.columnAddr2.ReadOnly = true
            Me.columnAddr3.ReadOnly = true
            Me.columnArea.ReadOnly = true
            Me.columnCity.ReadOnly = true
            Me.columnstate.ReadOnly = true
            Me.columnModelNo.AllowDBNull = false
            Me.columnModelNo.MaxLength = 30
            Me.columnArticle.AllowDBNull = false
            Me.columnArticle.MaxLength = 30
            Me.columnStyleNo.AllowDBNull = false
            Me.columnStyleNo.MaxLength = 30
            Me.columnGarment.MaxLength = 200
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 50
            Me.columnDest.AllowDBNull = false
            Me.columnDest.MaxLength = 15
            Me.columnFabric.MaxLength = 200
            Me.columnQty.AllowDBNull = false
            Me.columnShipDt.ReadOnly = true
            Me.columnShipDt.MaxLength = 10
            Me.columnFactory_Price.ReadOnly = true
            Me.columnJwpno.ReadOnly = true
            Me.columnOurRefNo.ReadOnly = true
            Me.columnJwpDate.ReadOnly = true
            Me.columnJwpDate.MaxLength = 11
            Me.columnColorCode.AllowDBNull = false
            Me.columnColorCode.MaxLength = 10
            Me.columnColorDesc.AllowDBNull = false
            Me.columnColorDesc.MaxLength = 30
            Me.columnColorId.AllowDBNull = false
            Me.columnSize1.AllowDBNull = false
            Me.columnSize2.AllowDBNull = false
            Me.columnSize3.AllowDBNull = false
            Me.columnSize4.AllowDBNull = false
            Me.columnSize5.AllowDBNull = false
            Me.columnSize6.AllowDBNull = false
            Me.columnSize7.AllowDBNull = false
            Me.columnSize8.AllowDBNull = false
            Me.columnSize9.AllowDBNull = false
            Me.columnSize10.AllowDBNull = false
            Me.columnSize11.AllowDBNull = false
            Me.columnSize12.AllowDBNull = false
            Me.columnSize13.AllowDBNull = false
            Me.columnSize14.AllowDBNull = false
            Me.columnSize15.AllowDBNull = false
            Me.columnRatio1.AllowDBNull = false
            Me.columnRatio2.AllowDBNull = false
            Me.columnRatio3.AllowDBNull = false
            Me.columnRatio4.AllowDBNull = false
            Me.columnRatio5.AllowDBNull = false
            Me.columnRatio6.AllowDBNull = false
            Me.columnRatio7.AllowDBNull = false
            Me.columnRatio8.AllowDBNull = false
            Me.columnRatio9.AllowDBNull = false
            Me.columnRatio10.AllowDBNull = false
            Me.columnRatio11.AllowDBNull = false
            Me.columnRatio12.AllowDBNull = false
            Me.columnRatio13.AllowDBNull = false
            Me.columnRatio14.AllowDBNull = false
            Me.columnRatio15.AllowDBNull = false
            Me.columnSizeQty.AllowDBNull = false
            Me.columnRatioQty.AllowDBNull = false
            Me.columnAssortType.ReadOnly = true
            Me.columnAssortType.MaxLength = 5
            Me.columnSeason.AllowDBNull = false
            Me.columnSeason.MaxLength = 20
            Me.columnCurr.AllowDBNull = false
            Me.columnCurr.MaxLength = 12
            Me.columnShipMode.AllowDBNull = false
            Me.columnShipMode.MaxLength = 12
            Me.columnTerms.ReadOnly = true
            Me.columnTerms.MaxLength = 25
            Me.columnOrderid1.AllowDBNull = false
            Me.columnRatioQty_Packs.ReadOnly = true
            Me.columnBuyer_Price.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOrderSheetPrint_Format1Row() As OrderSheetPrint_Format1Row
            Return CType(Me.NewRow,OrderSheetPrint_Format1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderSheetPrint_Format1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OrderSheetPrint_Format1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OrderSheetPrint_Format1RowChanged(Me, New OrderSheetPrint_Format1RowChangeEvent(CType(e.Row,OrderSheetPrint_Format1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OrderSheetPrint_Format1RowChanging(Me, New OrderSheetPrint_Format1RowChangeEvent(CType(e.Row,OrderSheetPrint_Format1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OrderSheetPrint_Format1RowDeleted(Me, New OrderSheetPrint_Format1RowChangeEvent(CType(e.Row,OrderSheetPrint_Format1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OrderSheetPrint_Format1RowDeleting(Me, New OrderSheetPrint_Format1RowChangeEvent(CType(e.Row,OrderSheetPrint_Format1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOrderSheetPrint_Format1Row(ByVal row As OrderSheetPrint_Format1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OrderSheetDs = New OrderSheetDs()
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
            attribute2.FixedValue = "OrderSheetPrint_Format1DataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class OrderSheetPrint_PackingInsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnIns As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderSheetPrint_PackingIns"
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
        Public ReadOnly Property InsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIns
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OrderSheetPrint_PackingInsRow
            Get
                Return CType(Me.Rows(index),OrderSheetPrint_PackingInsRow)
            End Get
        End Property
        
        Public Event OrderSheetPrint_PackingInsRowChanging As OrderSheetPrint_PackingInsRowChangeEventHandler
        
        Public Event OrderSheetPrint_PackingInsRowChanged As OrderSheetPrint_PackingInsRowChangeEventHandler
        
        Public Event OrderSheetPrint_PackingInsRowDeleting As OrderSheetPrint_PackingInsRowChangeEventHandler
        
        Public Event OrderSheetPrint_PackingInsRowDeleted As OrderSheetPrint_PackingInsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOrderSheetPrint_PackingInsRow(ByVal row As OrderSheetPrint_PackingInsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOrderSheetPrint_PackingInsRow(ByVal Ins As String) As OrderSheetPrint_PackingInsRow
            Dim rowOrderSheetPrint_PackingInsRow As OrderSheetPrint_PackingInsRow = CType(Me.NewRow,OrderSheetPrint_PackingInsRow)
            Dim columnValuesArray() As Object = New Object() {Ins}
            rowOrderSheetPrint_PackingInsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOrderSheetPrint_PackingInsRow)
            Return rowOrderSheetPrint_PackingInsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OrderSheetPrint_PackingInsDataTable = CType(MyBase.Clone,OrderSheetPrint_PackingInsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OrderSheetPrint_PackingInsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIns = MyBase.Columns("Ins")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIns = New Global.System.Data.DataColumn("Ins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIns)
            Me.columnIns.AllowDBNull = false
            Me.columnIns.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOrderSheetPrint_PackingInsRow() As OrderSheetPrint_PackingInsRow
            Return CType(Me.NewRow,OrderSheetPrint_PackingInsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderSheetPrint_PackingInsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OrderSheetPrint_PackingInsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OrderSheetPrint_PackingInsRowChanged(Me, New OrderSheetPrint_PackingInsRowChangeEvent(CType(e.Row,OrderSheetPrint_PackingInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OrderSheetPrint_PackingInsRowChanging(Me, New OrderSheetPrint_PackingInsRowChangeEvent(CType(e.Row,OrderSheetPrint_PackingInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OrderSheetPrint_PackingInsRowDeleted(Me, New OrderSheetPrint_PackingInsRowChangeEvent(CType(e.Row,OrderSheetPrint_PackingInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OrderSheetPrint_PackingInsRowDeleting(Me, New OrderSheetPrint_PackingInsRowChangeEvent(CType(e.Row,OrderSheetPrint_PackingInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOrderSheetPrint_PackingInsRow(ByVal row As OrderSheetPrint_PackingInsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OrderSheetDs = New OrderSheetDs()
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
            attribute2.FixedValue = "OrderSheetPrint_PackingInsDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class OrderSheetPrint_ProductionProcessDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnProductionProcess As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderSheetPrint_ProductionProcess"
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
        Public ReadOnly Property ProductionProcessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductionProcess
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OrderSheetPrint_ProductionProcessRow
            Get
                Return CType(Me.Rows(index),OrderSheetPrint_ProductionProcessRow)
            End Get
        End Property
        
        Public Event OrderSheetPrint_ProductionProcessRowChanging As OrderSheetPrint_ProductionProcessRowChangeEventHandler
        
        Public Event OrderSheetPrint_ProductionProcessRowChanged As OrderSheetPrint_ProductionProcessRowChangeEventHandler
        
        Public Event OrderSheetPrint_ProductionProcessRowDeleting As OrderSheetPrint_ProductionProcessRowChangeEventHandler
        
        Public Event OrderSheetPrint_ProductionProcessRowDeleted As OrderSheetPrint_ProductionProcessRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOrderSheetPrint_ProductionProcessRow(ByVal row As OrderSheetPrint_ProductionProcessRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOrderSheetPrint_ProductionProcessRow(ByVal ProductionProcess As String) As OrderSheetPrint_ProductionProcessRow
            Dim rowOrderSheetPrint_ProductionProcessRow As OrderSheetPrint_ProductionProcessRow = CType(Me.NewRow,OrderSheetPrint_ProductionProcessRow)
            Dim columnValuesArray() As Object = New Object() {ProductionProcess}
            rowOrderSheetPrint_ProductionProcessRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOrderSheetPrint_ProductionProcessRow)
            Return rowOrderSheetPrint_ProductionProcessRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OrderSheetPrint_ProductionProcessDataTable = CType(MyBase.Clone,OrderSheetPrint_ProductionProcessDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OrderSheetPrint_ProductionProcessDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProductionProcess = MyBase.Columns("ProductionProcess")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProductionProcess = New Global.System.Data.DataColumn("ProductionProcess", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductionProcess)
            Me.columnProductionProcess.ReadOnly = true
            Me.columnProductionProcess.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOrderSheetPrint_ProductionProcessRow() As OrderSheetPrint_ProductionProcessRow
            Return CType(Me.NewRow,OrderSheetPrint_ProductionProcessRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderSheetPrint_ProductionProcessRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OrderSheetPrint_ProductionProcessRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OrderSheetPrint_ProductionProcessRowChanged(Me, New OrderSheetPrint_ProductionProcessRowChangeEvent(CType(e.Row,OrderSheetPrint_ProductionProcessRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OrderSheetPrint_ProductionProcessRowChanging(Me, New OrderSheetPrint_ProductionProcessRowChangeEvent(CType(e.Row,OrderSheetPrint_ProductionProcessRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OrderSheetPrint_ProductionProcessRowDeleted(Me, New OrderSheetPrint_ProductionProcessRowChangeEvent(CType(e.Row,OrderSheetPrint_ProductionProcessRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OrderSheetPrint_ProductionProcessRowDeleting(Me, New OrderSheetPrint_ProductionProcessRowChangeEvent(CType(e.Row,OrderSheetPrint_ProductionProcessRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOrderSheetPrint_ProductionProcessRow(ByVal row As OrderSheetPrint_ProductionProcessRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OrderSheetDs = New OrderSheetDs()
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
            attribute2.FixedValue = "OrderSheetPrint_ProductionProcessDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class OrderSheetPrint_SpecialInsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnIns As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderSheetPrint_SpecialIns"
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
        Public ReadOnly Property InsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIns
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OrderSheetPrint_SpecialInsRow
            Get
                Return CType(Me.Rows(index),OrderSheetPrint_SpecialInsRow)
            End Get
        End Property
        
        Public Event OrderSheetPrint_SpecialInsRowChanging As OrderSheetPrint_SpecialInsRowChangeEventHandler
        
        Public Event OrderSheetPrint_SpecialInsRowChanged As OrderSheetPrint_SpecialInsRowChangeEventHandler
        
        Public Event OrderSheetPrint_SpecialInsRowDeleting As OrderSheetPrint_SpecialInsRowChangeEventHandler
        
        Public Event OrderSheetPrint_SpecialInsRowDeleted As OrderSheetPrint_SpecialInsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOrderSheetPrint_SpecialInsRow(ByVal row As OrderSheetPrint_SpecialInsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOrderSheetPrint_SpecialInsRow(ByVal Ins As String) As OrderSheetPrint_SpecialInsRow
            Dim rowOrderSheetPrint_SpecialInsRow As OrderSheetPrint_SpecialInsRow = CType(Me.NewRow,OrderSheetPrint_SpecialInsRow)
            Dim columnValuesArray() As Object = New Object() {Ins}
            rowOrderSheetPrint_SpecialInsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOrderSheetPrint_SpecialInsRow)
            Return rowOrderSheetPrint_SpecialInsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OrderSheetPrint_SpecialInsDataTable = CType(MyBase.Clone,OrderSheetPrint_SpecialInsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OrderSheetPrint_SpecialInsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIns = MyBase.Columns("Ins")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIns = New Global.System.Data.DataColumn("Ins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIns)
            Me.columnIns.AllowDBNull = false
            Me.columnIns.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOrderSheetPrint_SpecialInsRow() As OrderSheetPrint_SpecialInsRow
            Return CType(Me.NewRow,OrderSheetPrint_SpecialInsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderSheetPrint_SpecialInsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OrderSheetPrint_SpecialInsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OrderSheetPrint_SpecialInsRowChanged(Me, New OrderSheetPrint_SpecialInsRowChangeEvent(CType(e.Row,OrderSheetPrint_SpecialInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OrderSheetPrint_SpecialInsRowChanging(Me, New OrderSheetPrint_SpecialInsRowChangeEvent(CType(e.Row,OrderSheetPrint_SpecialInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OrderSheetPrint_SpecialInsRowDeleted(Me, New OrderSheetPrint_SpecialInsRowChangeEvent(CType(e.Row,OrderSheetPrint_SpecialInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OrderSheetPrint_SpecialInsRowDeleting(Me, New OrderSheetPrint_SpecialInsRowChangeEvent(CType(e.Row,OrderSheetPrint_SpecialInsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOrderSheetPrint_SpecialInsRow(ByVal row As OrderSheetPrint_SpecialInsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OrderSheetDs = New OrderSheetDs()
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
            attribute2.FixedValue = "OrderSheetPrint_SpecialInsDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class OrderSheetPrint_TermsAndCondDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTermsAndCond As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderSheetPrint_TermsAndCond"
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
        Public ReadOnly Property TermsAndCondColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermsAndCond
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OrderSheetPrint_TermsAndCondRow
            Get
                Return CType(Me.Rows(index),OrderSheetPrint_TermsAndCondRow)
            End Get
        End Property
        
        Public Event OrderSheetPrint_TermsAndCondRowChanging As OrderSheetPrint_TermsAndCondRowChangeEventHandler
        
        Public Event OrderSheetPrint_TermsAndCondRowChanged As OrderSheetPrint_TermsAndCondRowChangeEventHandler
        
        Public Event OrderSheetPrint_TermsAndCondRowDeleting As OrderSheetPrint_TermsAndCondRowChangeEventHandler
        
        Public Event OrderSheetPrint_TermsAndCondRowDeleted As OrderSheetPrint_TermsAndCondRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOrderSheetPrint_TermsAndCondRow(ByVal row As OrderSheetPrint_TermsAndCondRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOrderSheetPrint_TermsAndCondRow(ByVal TermsAndCond As String) As OrderSheetPrint_TermsAndCondRow
            Dim rowOrderSheetPrint_TermsAndCondRow As OrderSheetPrint_TermsAndCondRow = CType(Me.NewRow,OrderSheetPrint_TermsAndCondRow)
            Dim columnValuesArray() As Object = New Object() {TermsAndCond}
            rowOrderSheetPrint_TermsAndCondRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOrderSheetPrint_TermsAndCondRow)
            Return rowOrderSheetPrint_TermsAndCondRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OrderSheetPrint_TermsAndCondDataTable = CType(MyBase.Clone,OrderSheetPrint_TermsAndCondDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OrderSheetPrint_TermsAndCondDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTermsAndCond = MyBase.Columns("TermsAndCond")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTermsAndCond = New Global.System.Data.DataColumn("TermsAndCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermsAndCond)
            Me.columnTermsAndCond.ReadOnly = true
            Me.columnTermsAndCond.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOrderSheetPrint_TermsAndCondRow() As OrderSheetPrint_TermsAndCondRow
            Return CType(Me.NewRow,OrderSheetPrint_TermsAndCondRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderSheetPrint_TermsAndCondRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OrderSheetPrint_TermsAndCondRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OrderSheetPrint_TermsAndCondRowChanged(Me, New OrderSheetPrint_TermsAndCondRowChangeEvent(CType(e.Row,OrderSheetPrint_TermsAndCondRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OrderSheetPrint_TermsAndCondRowChanging(Me, New OrderSheetPrint_TermsAndCondRowChangeEvent(CType(e.Row,OrderSheetPrint_TermsAndCondRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OrderSheetPrint_TermsAndCondRowDeleted(Me, New OrderSheetPrint_TermsAndCondRowChangeEvent(CType(e.Row,OrderSheetPrint_TermsAndCondRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OrderSheetPrint_TermsAndCondRowDeleting(Me, New OrderSheetPrint_TermsAndCondRowChangeEvent(CType(e.Row,OrderSheetPrint_TermsAndCondRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOrderSheetPrint_TermsAndCondRow(ByVal row As OrderSheetPrint_TermsAndCondRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OrderSheetDs = New OrderSheetDs()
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
            attribute2.FixedValue = "OrderSheetPrint_TermsAndCondDataTable"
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
    Public Class OrderSheetPrint_Format1Row
        Inherits Global.System.Data.DataRow
        
        Private tableOrderSheetPrint_Format1 As OrderSheetPrint_Format1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrderSheetPrint_Format1 = CType(Me.Table,OrderSheetPrint_Format1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ipono() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.IponoColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.IponoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderId() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.OrderIdColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.OrderIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BShCode() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.BShCodeColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.BShCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.BuyerColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SupplierCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.SupplierCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SupplierCode' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.SupplierCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pono() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.PonoColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.PonoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property F_ImageId() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.F_ImageIdColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.F_ImageIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Factory() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.FactoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Factory' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.FactoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.Addr1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr1' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Addr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.Addr2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr2' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Addr2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.Addr3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Addr3' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Addr3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.AreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Area' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property state() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'state' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModelNo() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.ModelNoColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ModelNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Article() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.ArticleColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleNo() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.StyleNoColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.StyleNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Garment() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.GarmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Garment' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.GarmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.CountryColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dest() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.DestColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.DestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fabric() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.FabricColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fabric' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.FabricColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.QtyColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipDt() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.ShipDtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipDt' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ShipDtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Factory_Price() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.Factory_PriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Factory_Price' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Factory_PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jwpno() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.JwpnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jwpno' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.JwpnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OurRefNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.OurRefNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OurRefNo' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.OurRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JwpDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.JwpDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JwpDate' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.JwpDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColorCode() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.ColorCodeColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ColorCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColorDesc() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.ColorDescColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ColorDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSlno() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.CSlnoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSlno' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.CSlnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColorId() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.ColorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ColorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size1() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size1Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size2() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size2Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size3() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size3Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size4() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size4Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size5() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size5Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size6() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size6Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size7() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size7Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size8() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size8Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size9() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size9Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size10() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size10Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size11() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size11Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size12() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size12Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size13() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size13Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size14() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size14Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Size15() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Size15Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Size15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio1() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio1Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio2() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio2Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio3() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio3Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio4() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio4Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio5() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio5Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio6() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio6Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio7() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio7Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio8() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio8Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio9() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio9Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio10() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio10Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio11() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio11Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio12() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio12Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio13() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio13Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio14() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio14Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ratio15() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Ratio15Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Ratio15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SizeQty() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.SizeQtyColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.SizeQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RatioQty() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.RatioQtyColumn),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.RatioQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AssortType() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.AssortTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssortType' in table 'OrderSheetPrint_Format1' is DBNull"& _ 
                            "."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.AssortTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Season() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.SeasonColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.SeasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Curr() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.CurrColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.CurrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShipMode() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.ShipModeColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.ShipModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Terms() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.TermsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Terms' in table 'OrderSheetPrint_Format1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.TermsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orderid1() As Integer
            Get
                Return CType(Me(Me.tableOrderSheetPrint_Format1.Orderid1Column),Integer)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Orderid1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RatioQty_Packs() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.RatioQty_PacksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RatioQty_Packs' in table 'OrderSheetPrint_Format1' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.RatioQty_PacksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer_Price() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_Format1.Buyer_PriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buyer_Price' in table 'OrderSheetPrint_Format1' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_Format1.Buyer_PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupplierCodeNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.SupplierCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupplierCodeNull()
            Me(Me.tableOrderSheetPrint_Format1.SupplierCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactoryNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.FactoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactoryNull()
            Me(Me.tableOrderSheetPrint_Format1.FactoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddr1Null() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.Addr1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddr1Null()
            Me(Me.tableOrderSheetPrint_Format1.Addr1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddr2Null() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.Addr2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddr2Null()
            Me(Me.tableOrderSheetPrint_Format1.Addr2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddr3Null() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.Addr3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddr3Null()
            Me(Me.tableOrderSheetPrint_Format1.Addr3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.AreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAreaNull()
            Me(Me.tableOrderSheetPrint_Format1.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityNull()
            Me(Me.tableOrderSheetPrint_Format1.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstateNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstateNull()
            Me(Me.tableOrderSheetPrint_Format1.stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGarmentNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.GarmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGarmentNull()
            Me(Me.tableOrderSheetPrint_Format1.GarmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.FabricColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricNull()
            Me(Me.tableOrderSheetPrint_Format1.FabricColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShipDtNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.ShipDtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShipDtNull()
            Me(Me.tableOrderSheetPrint_Format1.ShipDtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactory_PriceNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.Factory_PriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactory_PriceNull()
            Me(Me.tableOrderSheetPrint_Format1.Factory_PriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJwpnoNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.JwpnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJwpnoNull()
            Me(Me.tableOrderSheetPrint_Format1.JwpnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOurRefNoNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.OurRefNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOurRefNoNull()
            Me(Me.tableOrderSheetPrint_Format1.OurRefNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJwpDateNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.JwpDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJwpDateNull()
            Me(Me.tableOrderSheetPrint_Format1.JwpDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSlnoNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.CSlnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSlnoNull()
            Me(Me.tableOrderSheetPrint_Format1.CSlnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAssortTypeNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.AssortTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAssortTypeNull()
            Me(Me.tableOrderSheetPrint_Format1.AssortTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermsNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.TermsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermsNull()
            Me(Me.tableOrderSheetPrint_Format1.TermsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRatioQty_PacksNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.RatioQty_PacksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRatioQty_PacksNull()
            Me(Me.tableOrderSheetPrint_Format1.RatioQty_PacksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyer_PriceNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_Format1.Buyer_PriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyer_PriceNull()
            Me(Me.tableOrderSheetPrint_Format1.Buyer_PriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_PackingInsRow
        Inherits Global.System.Data.DataRow
        
        Private tableOrderSheetPrint_PackingIns As OrderSheetPrint_PackingInsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrderSheetPrint_PackingIns = CType(Me.Table,OrderSheetPrint_PackingInsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ins() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_PackingIns.InsColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_PackingIns.InsColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_ProductionProcessRow
        Inherits Global.System.Data.DataRow
        
        Private tableOrderSheetPrint_ProductionProcess As OrderSheetPrint_ProductionProcessDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrderSheetPrint_ProductionProcess = CType(Me.Table,OrderSheetPrint_ProductionProcessDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductionProcess() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_ProductionProcess.ProductionProcessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductionProcess' in table 'OrderSheetPrint_ProductionP"& _ 
                            "rocess' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_ProductionProcess.ProductionProcessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductionProcessNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_ProductionProcess.ProductionProcessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductionProcessNull()
            Me(Me.tableOrderSheetPrint_ProductionProcess.ProductionProcessColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_SpecialInsRow
        Inherits Global.System.Data.DataRow
        
        Private tableOrderSheetPrint_SpecialIns As OrderSheetPrint_SpecialInsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrderSheetPrint_SpecialIns = CType(Me.Table,OrderSheetPrint_SpecialInsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ins() As String
            Get
                Return CType(Me(Me.tableOrderSheetPrint_SpecialIns.InsColumn),String)
            End Get
            Set
                Me(Me.tableOrderSheetPrint_SpecialIns.InsColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_TermsAndCondRow
        Inherits Global.System.Data.DataRow
        
        Private tableOrderSheetPrint_TermsAndCond As OrderSheetPrint_TermsAndCondDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrderSheetPrint_TermsAndCond = CType(Me.Table,OrderSheetPrint_TermsAndCondDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermsAndCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableOrderSheetPrint_TermsAndCond.TermsAndCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermsAndCond' in table 'OrderSheetPrint_TermsAndCond' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOrderSheetPrint_TermsAndCond.TermsAndCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermsAndCondNull() As Boolean
            Return Me.IsNull(Me.tableOrderSheetPrint_TermsAndCond.TermsAndCondColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermsAndCondNull()
            Me(Me.tableOrderSheetPrint_TermsAndCond.TermsAndCondColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_Format1RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OrderSheetPrint_Format1Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OrderSheetPrint_Format1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OrderSheetPrint_Format1Row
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_PackingInsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OrderSheetPrint_PackingInsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OrderSheetPrint_PackingInsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OrderSheetPrint_PackingInsRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_ProductionProcessRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OrderSheetPrint_ProductionProcessRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OrderSheetPrint_ProductionProcessRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OrderSheetPrint_ProductionProcessRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_SpecialInsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OrderSheetPrint_SpecialInsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OrderSheetPrint_SpecialInsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OrderSheetPrint_SpecialInsRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OrderSheetPrint_TermsAndCondRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OrderSheetPrint_TermsAndCondRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OrderSheetPrint_TermsAndCondRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OrderSheetPrint_TermsAndCondRow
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
