'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("BudgetVsActual_DS"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class BudgetVsActual_DS
    Inherits System.Data.DataSet
    
    Private tablespSelectGlobalBudgets As spSelectGlobalBudgetsDataTable
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("spSelectGlobalBudgets")) Is Nothing) Then
                MyBase.Tables.Add(New spSelectGlobalBudgetsDataTable(ds.Tables("spSelectGlobalBudgets")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spSelectGlobalBudgets() As spSelectGlobalBudgetsDataTable
        Get
            Return Me.tablespSelectGlobalBudgets
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As BudgetVsActual_DS = CType(MyBase.Clone,BudgetVsActual_DS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("spSelectGlobalBudgets")) Is Nothing) Then
                MyBase.Tables.Add(New spSelectGlobalBudgetsDataTable(ds.Tables("spSelectGlobalBudgets")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablespSelectGlobalBudgets = CType(MyBase.Tables("spSelectGlobalBudgets"),spSelectGlobalBudgetsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespSelectGlobalBudgets) Is Nothing) Then
                Me.tablespSelectGlobalBudgets.InitVars
            End If
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "BudgetVsActual_DS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/BudgetVsActual_DS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablespSelectGlobalBudgets = New spSelectGlobalBudgetsDataTable()
        MyBase.Tables.Add(Me.tablespSelectGlobalBudgets)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespSelectGlobalBudgets() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As BudgetVsActual_DS = New BudgetVsActual_DS()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try 
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    
    Public Delegate Sub spSelectGlobalBudgetsRowChangeEventHandler(ByVal sender As Object, ByVal e As spSelectGlobalBudgetsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class spSelectGlobalBudgetsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnYear As System.Data.DataColumn
        
        Private columnCompanyId As System.Data.DataColumn
        
        Private columnCompany As System.Data.DataColumn
        
        Private columnBuyerId As System.Data.DataColumn
        
        Private columnUserId As System.Data.DataColumn
        
        Private columnMerchandiserName As System.Data.DataColumn
        
        Private columnCountryId As System.Data.DataColumn
        
        Private columnSalesCountry As System.Data.DataColumn
        
        Private columnJanBudgetOrder As System.Data.DataColumn
        
        Private columnFebBudgetOrder As System.Data.DataColumn
        
        Private columnMarBudgetOrder As System.Data.DataColumn
        
        Private columnAprBudgetOrder As System.Data.DataColumn
        
        Private columnMayBudgetOrder As System.Data.DataColumn
        
        Private columnJunBudgetOrder As System.Data.DataColumn
        
        Private columnJulBudgetOrder As System.Data.DataColumn
        
        Private columnAugBudgetOrder As System.Data.DataColumn
        
        Private columnSepBudgetOrder As System.Data.DataColumn
        
        Private columnOctBudgetOrder As System.Data.DataColumn
        
        Private columnNovBudgetOrder As System.Data.DataColumn
        
        Private columnDecBudgetOrder As System.Data.DataColumn
        
        Private columnTotalBudgetOrder As System.Data.DataColumn
        
        Private columnJanActualOrder As System.Data.DataColumn
        
        Private columnFebActualOrder As System.Data.DataColumn
        
        Private columnMarActualOrder As System.Data.DataColumn
        
        Private columnAprActualOrder As System.Data.DataColumn
        
        Private columnMayActualOrder As System.Data.DataColumn
        
        Private columnJunActualOrder As System.Data.DataColumn
        
        Private columnJulActualOrder As System.Data.DataColumn
        
        Private columnAugActualOrder As System.Data.DataColumn
        
        Private columnSepActualOrder As System.Data.DataColumn
        
        Private columnOctActualOrder As System.Data.DataColumn
        
        Private columnNovActualOrder As System.Data.DataColumn
        
        Private columnDecActualOrder As System.Data.DataColumn
        
        Private columnTotalActualOrder As System.Data.DataColumn
        
        Private columnJanActualShipped As System.Data.DataColumn
        
        Private columnFebActualShipped As System.Data.DataColumn
        
        Private columnMarActualShipped As System.Data.DataColumn
        
        Private columnAprActualShipped As System.Data.DataColumn
        
        Private columnMayActualShipped As System.Data.DataColumn
        
        Private columnJunActualShipped As System.Data.DataColumn
        
        Private columnJulActualShipped As System.Data.DataColumn
        
        Private columnAugActualShipped As System.Data.DataColumn
        
        Private columnSepActualShipped As System.Data.DataColumn
        
        Private columnOctActualShipped As System.Data.DataColumn
        
        Private columnNovActualShipped As System.Data.DataColumn
        
        Private columnDecActualShipped As System.Data.DataColumn
        
        Private columnTotalActualShipped As System.Data.DataColumn
        
        Private columnMerchandiserId As System.Data.DataColumn
        
        Private columnBuyer As System.Data.DataColumn
        
        Private columnOBY As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "spSelectGlobalBudgets"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YearColumn() As System.Data.DataColumn
            Get
                Return Me.columnYear
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyIdColumn() As System.Data.DataColumn
            Get
                Return Me.columnCompanyId
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerIdColumn() As System.Data.DataColumn
            Get
                Return Me.columnBuyerId
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserIdColumn() As System.Data.DataColumn
            Get
                Return Me.columnUserId
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MerchandiserNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnMerchandiserName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryIdColumn() As System.Data.DataColumn
            Get
                Return Me.columnCountryId
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesCountryColumn() As System.Data.DataColumn
            Get
                Return Me.columnSalesCountry
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JanBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnJanBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FebBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnFebBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MarBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnMarBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AprBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnAprBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MayBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnMayBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JunBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnJunBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JulBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnJulBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AugBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnAugBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SepBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnSepBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OctBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnOctBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NovBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnNovBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnDecBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalBudgetOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnTotalBudgetOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JanActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnJanActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FebActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnFebActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MarActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnMarActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AprActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnAprActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MayActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnMayActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JunActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnJunActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JulActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnJulActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AugActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnAugActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SepActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnSepActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OctActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnOctActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NovActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnNovActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnDecActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalActualOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnTotalActualOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JanActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnJanActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FebActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnFebActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MarActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnMarActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AprActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnAprActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MayActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnMayActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JunActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnJunActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JulActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnJulActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AugActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnAugActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SepActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnSepActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OctActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnOctActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NovActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnNovActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnDecActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalActualShippedColumn() As System.Data.DataColumn
            Get
                Return Me.columnTotalActualShipped
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MerchandiserIdColumn() As System.Data.DataColumn
            Get
                Return Me.columnMerchandiserId
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerColumn() As System.Data.DataColumn
            Get
                Return Me.columnBuyer
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OBYColumn() As System.Data.DataColumn
            Get
                Return Me.columnOBY
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As spSelectGlobalBudgetsRow
            Get
                Return CType(Me.Rows(index),spSelectGlobalBudgetsRow)
            End Get
        End Property
        
        Public Event spSelectGlobalBudgetsRowChanging As spSelectGlobalBudgetsRowChangeEventHandler
        
        Public Event spSelectGlobalBudgetsRowChanged As spSelectGlobalBudgetsRowChangeEventHandler
        
        Public Event spSelectGlobalBudgetsRowDeleting As spSelectGlobalBudgetsRowChangeEventHandler
        
        Public Event spSelectGlobalBudgetsRowDeleted As spSelectGlobalBudgetsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddspSelectGlobalBudgetsRow(ByVal row As spSelectGlobalBudgetsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddspSelectGlobalBudgetsRow( _
                    ByVal Year As String,  _
                    ByVal CompanyId As String,  _
                    ByVal Company As String,  _
                    ByVal BuyerId As String,  _
                    ByVal UserId As String,  _
                    ByVal MerchandiserName As String,  _
                    ByVal CountryId As String,  _
                    ByVal SalesCountry As String,  _
                    ByVal JanBudgetOrder As String,  _
                    ByVal FebBudgetOrder As String,  _
                    ByVal MarBudgetOrder As String,  _
                    ByVal AprBudgetOrder As String,  _
                    ByVal MayBudgetOrder As String,  _
                    ByVal JunBudgetOrder As String,  _
                    ByVal JulBudgetOrder As String,  _
                    ByVal AugBudgetOrder As String,  _
                    ByVal SepBudgetOrder As String,  _
                    ByVal OctBudgetOrder As String,  _
                    ByVal NovBudgetOrder As String,  _
                    ByVal DecBudgetOrder As String,  _
                    ByVal TotalBudgetOrder As String,  _
                    ByVal JanActualOrder As String,  _
                    ByVal FebActualOrder As String,  _
                    ByVal MarActualOrder As String,  _
                    ByVal AprActualOrder As String,  _
                    ByVal MayActualOrder As String,  _
                    ByVal JunActualOrder As String,  _
                    ByVal JulActualOrder As String,  _
                    ByVal AugActualOrder As String,  _
                    ByVal SepActualOrder As String,  _
                    ByVal OctActualOrder As String,  _
                    ByVal NovActualOrder As String,  _
                    ByVal DecActualOrder As String,  _
                    ByVal TotalActualOrder As String,  _
                    ByVal JanActualShipped As String,  _
                    ByVal FebActualShipped As String,  _
                    ByVal MarActualShipped As String,  _
                    ByVal AprActualShipped As String,  _
                    ByVal MayActualShipped As String,  _
                    ByVal JunActualShipped As String,  _
                    ByVal JulActualShipped As String,  _
                    ByVal AugActualShipped As String,  _
                    ByVal SepActualShipped As String,  _
                    ByVal OctActualShipped As String,  _
                    ByVal NovActualShipped As String,  _
                    ByVal DecActualShipped As String,  _
                    ByVal TotalActualShipped As String,  _
                    ByVal MerchandiserId As String,  _
                    ByVal Buyer As String,  _
                    ByVal OBY As String) As spSelectGlobalBudgetsRow
            Dim rowspSelectGlobalBudgetsRow As spSelectGlobalBudgetsRow = CType(Me.NewRow,spSelectGlobalBudgetsRow)
            Dim columnValuesArray() As Object = New Object() {Year, CompanyId, Company, BuyerId, UserId, MerchandiserName, CountryId, SalesCountry, JanBudgetOrder, FebBudgetOrder, MarBudgetOrder, AprBudgetOrder, MayBudgetOrder, JunBudgetOrder, JulBudgetOrder, AugBudgetOrder, SepBudgetOrder, OctBudgetOrder, NovBudgetOrder, DecBudgetOrder, TotalBudgetOrder, JanActualOrder, FebActualOrder, MarActualOrder, AprActualOrder, MayActualOrder, JunActualOrder, JulActualOrder, AugActualOrder, SepActualOrder, OctActualOrder, NovActualOrder, DecActualOrder, TotalActualOrder, JanActualShipped, FebActualShipped, MarActualShipped, AprActualShipped, MayActualShipped, JunActualShipped, JulActualShipped, AugActualShipped, SepActualShipped, OctActualShipped, NovActualShipped, DecActualShipped, TotalActualShipped, MerchandiserId, Buyer, OBY}
            rowspSelectGlobalBudgetsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowspSelectGlobalBudgetsRow)
            Return rowspSelectGlobalBudgetsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overrides Function Clone() As System.Data.DataTable
            Dim cln As spSelectGlobalBudgetsDataTable = CType(MyBase.Clone,spSelectGlobalBudgetsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New spSelectGlobalBudgetsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnYear = MyBase.Columns("Year")
            Me.columnCompanyId = MyBase.Columns("CompanyId")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnBuyerId = MyBase.Columns("BuyerId")
            Me.columnUserId = MyBase.Columns("UserId")
            Me.columnMerchandiserName = MyBase.Columns("MerchandiserName")
            Me.columnCountryId = MyBase.Columns("CountryId")
            Me.columnSalesCountry = MyBase.Columns("SalesCountry")
            Me.columnJanBudgetOrder = MyBase.Columns("JanBudgetOrder")
            Me.columnFebBudgetOrder = MyBase.Columns("FebBudgetOrder")
            Me.columnMarBudgetOrder = MyBase.Columns("MarBudgetOrder")
            Me.columnAprBudgetOrder = MyBase.Columns("AprBudgetOrder")
            Me.columnMayBudgetOrder = MyBase.Columns("MayBudgetOrder")
            Me.columnJunBudgetOrder = MyBase.Columns("JunBudgetOrder")
            Me.columnJulBudgetOrder = MyBase.Columns("JulBudgetOrder")
            Me.columnAugBudgetOrder = MyBase.Columns("AugBudgetOrder")
            Me.columnSepBudgetOrder = MyBase.Columns("SepBudgetOrder")
            Me.columnOctBudgetOrder = MyBase.Columns("OctBudgetOrder")
            Me.columnNovBudgetOrder = MyBase.Columns("NovBudgetOrder")
            Me.columnDecBudgetOrder = MyBase.Columns("DecBudgetOrder")
            Me.columnTotalBudgetOrder = MyBase.Columns("TotalBudgetOrder")
            Me.columnJanActualOrder = MyBase.Columns("JanActualOrder")
            Me.columnFebActualOrder = MyBase.Columns("FebActualOrder")
            Me.columnMarActualOrder = MyBase.Columns("MarActualOrder")
            Me.columnAprActualOrder = MyBase.Columns("AprActualOrder")
            Me.columnMayActualOrder = MyBase.Columns("MayActualOrder")
            Me.columnJunActualOrder = MyBase.Columns("JunActualOrder")
            Me.columnJulActualOrder = MyBase.Columns("JulActualOrder")
            Me.columnAugActualOrder = MyBase.Columns("AugActualOrder")
            Me.columnSepActualOrder = MyBase.Columns("SepActualOrder")
            Me.columnOctActualOrder = MyBase.Columns("OctActualOrder")
            Me.columnNovActualOrder = MyBase.Columns("NovActualOrder")
            Me.columnDecActualOrder = MyBase.Columns("DecActualOrder")
            Me.columnTotalActualOrder = MyBase.Columns("TotalActualOrder")
            Me.columnJanActualShipped = MyBase.Columns("JanActualShipped")
            Me.columnFebActualShipped = MyBase.Columns("FebActualShipped")
            Me.columnMarActualShipped = MyBase.Columns("MarActualShipped")
            Me.columnAprActualShipped = MyBase.Columns("AprActualShipped")
            Me.columnMayActualShipped = MyBase.Columns("MayActualShipped")
            Me.columnJunActualShipped = MyBase.Columns("JunActualShipped")
            Me.columnJulActualShipped = MyBase.Columns("JulActualShipped")
            Me.columnAugActualShipped = MyBase.Columns("AugActualShipped")
            Me.columnSepActualShipped = MyBase.Columns("SepActualShipped")
            Me.columnOctActualShipped = MyBase.Columns("OctActualShipped")
            Me.columnNovActualShipped = MyBase.Columns("NovActualShipped")
            Me.columnDecActualShipped = MyBase.Columns("DecActualShipped")
            Me.columnTotalActualShipped = MyBase.Columns("TotalActualShipped")
            Me.columnMerchandiserId = MyBase.Columns("MerchandiserId")
            Me.columnBuyer = MyBase.Columns("Buyer")
            Me.columnOBY = MyBase.Columns("OBY")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnYear = New System.Data.DataColumn("Year", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear)
            Me.columnCompanyId = New System.Data.DataColumn("CompanyId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyId)
            Me.columnCompany = New System.Data.DataColumn("Company", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnBuyerId = New System.Data.DataColumn("BuyerId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerId)
            Me.columnUserId = New System.Data.DataColumn("UserId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserId)
            Me.columnMerchandiserName = New System.Data.DataColumn("MerchandiserName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerchandiserName)
            Me.columnCountryId = New System.Data.DataColumn("CountryId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountryId)
            Me.columnSalesCountry = New System.Data.DataColumn("SalesCountry", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesCountry)
            Me.columnJanBudgetOrder = New System.Data.DataColumn("JanBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanBudgetOrder)
            Me.columnFebBudgetOrder = New System.Data.DataColumn("FebBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebBudgetOrder)
            Me.columnMarBudgetOrder = New System.Data.DataColumn("MarBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarBudgetOrder)
            Me.columnAprBudgetOrder = New System.Data.DataColumn("AprBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprBudgetOrder)
            Me.columnMayBudgetOrder = New System.Data.DataColumn("MayBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayBudgetOrder)
            Me.columnJunBudgetOrder = New System.Data.DataColumn("JunBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunBudgetOrder)
            Me.columnJulBudgetOrder = New System.Data.DataColumn("JulBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulBudgetOrder)
            Me.columnAugBudgetOrder = New System.Data.DataColumn("AugBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugBudgetOrder)
            Me.columnSepBudgetOrder = New System.Data.DataColumn("SepBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepBudgetOrder)
            Me.columnOctBudgetOrder = New System.Data.DataColumn("OctBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctBudgetOrder)
            Me.columnNovBudgetOrder = New System.Data.DataColumn("NovBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovBudgetOrder)
            Me.columnDecBudgetOrder = New System.Data.DataColumn("DecBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecBudgetOrder)
            Me.columnTotalBudgetOrder = New System.Data.DataColumn("TotalBudgetOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalBudgetOrder)
            Me.columnJanActualOrder = New System.Data.DataColumn("JanActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanActualOrder)
            Me.columnFebActualOrder = New System.Data.DataColumn("FebActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebActualOrder)
            Me.columnMarActualOrder = New System.Data.DataColumn("MarActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarActualOrder)
            Me.columnAprActualOrder = New System.Data.DataColumn("AprActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprActualOrder)
            Me.columnMayActualOrder = New System.Data.DataColumn("MayActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayActualOrder)
            Me.columnJunActualOrder = New System.Data.DataColumn("JunActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunActualOrder)
            Me.columnJulActualOrder = New System.Data.DataColumn("JulActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulActualOrder)
            Me.columnAugActualOrder = New System.Data.DataColumn("AugActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugActualOrder)
            Me.columnSepActualOrder = New System.Data.DataColumn("SepActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepActualOrder)
            Me.columnOctActualOrder = New System.Data.DataColumn("OctActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctActualOrder)
            Me.columnNovActualOrder = New System.Data.DataColumn("NovActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovActualOrder)
            Me.columnDecActualOrder = New System.Data.DataColumn("DecActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecActualOrder)
            Me.columnTotalActualOrder = New System.Data.DataColumn("TotalActualOrder", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalActualOrder)
            Me.columnJanActualShipped = New System.Data.DataColumn("JanActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanActualShipped)
            Me.columnFebActualShipped = New System.Data.DataColumn("FebActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebActualShipped)
            Me.columnMarActualShipped = New System.Data.DataColumn("MarActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarActualShipped)
            Me.columnAprActualShipped = New System.Data.DataColumn("AprActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprActualShipped)
            Me.columnMayActualShipped = New System.Data.DataColumn("MayActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayActualShipped)
            Me.columnJunActualShipped = New System.Data.DataColumn("JunActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunActualShipped)
            Me.columnJulActualShipped = New System.Data.DataColumn("JulActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulActualShipped)
            Me.columnAugActualShipped = New System.Data.DataColumn("AugActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugActualShipped)
            Me.columnSepActualShipped = New System.Data.DataColumn("SepActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepActualShipped)
            Me.columnOctActualShipped = New System.Data.DataColumn("OctActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctActualShipped)
            Me.columnNovActualShipped = New System.Data.DataColumn("NovActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovActualShipped)
            Me.columnDecActualShipped = New System.Data.DataColumn("DecActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecActualShipped)
            Me.columnTotalActualShipped = New System.Data.DataColumn("TotalActualShipped", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalActualShipped)
            Me.columnMerchandiserId = New System.Data.DataColumn("MerchandiserId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerchandiserId)
            Me.columnBuyer = New System.Data.DataColumn("Buyer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer)
            Me.columnOBY = New System.Data.DataColumn("OBY", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBY)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewspSelectGlobalBudgetsRow() As spSelectGlobalBudgetsRow
            Return CType(Me.NewRow,spSelectGlobalBudgetsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New spSelectGlobalBudgetsRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(spSelectGlobalBudgetsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.spSelectGlobalBudgetsRowChangedEvent) Is Nothing) Then
                RaiseEvent spSelectGlobalBudgetsRowChanged(Me, New spSelectGlobalBudgetsRowChangeEvent(CType(e.Row,spSelectGlobalBudgetsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.spSelectGlobalBudgetsRowChangingEvent) Is Nothing) Then
                RaiseEvent spSelectGlobalBudgetsRowChanging(Me, New spSelectGlobalBudgetsRowChangeEvent(CType(e.Row,spSelectGlobalBudgetsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.spSelectGlobalBudgetsRowDeletedEvent) Is Nothing) Then
                RaiseEvent spSelectGlobalBudgetsRowDeleted(Me, New spSelectGlobalBudgetsRowChangeEvent(CType(e.Row,spSelectGlobalBudgetsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.spSelectGlobalBudgetsRowDeletingEvent) Is Nothing) Then
                RaiseEvent spSelectGlobalBudgetsRowDeleting(Me, New spSelectGlobalBudgetsRowChangeEvent(CType(e.Row,spSelectGlobalBudgetsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovespSelectGlobalBudgetsRow(ByVal row As spSelectGlobalBudgetsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BudgetVsActual_DS = New BudgetVsActual_DS()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "spSelectGlobalBudgetsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spSelectGlobalBudgetsRow
        Inherits System.Data.DataRow
        
        Private tablespSelectGlobalBudgets As spSelectGlobalBudgetsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablespSelectGlobalBudgets = CType(Me.Table,spSelectGlobalBudgetsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.YearColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Year' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.YearColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyId() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.CompanyIdColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'CompanyId' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.CompanyIdColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.CompanyColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Company' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.CompanyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerId() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.BuyerIdColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'BuyerId' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.BuyerIdColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserId() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.UserIdColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UserId' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.UserIdColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MerchandiserName() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MerchandiserNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MerchandiserName' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MerchandiserNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountryId() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.CountryIdColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'CountryId' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.CountryIdColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesCountry() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.SalesCountryColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'SalesCountry' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.SalesCountryColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JanBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JanBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JanBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JanBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FebBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.FebBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FebBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.FebBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MarBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MarBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MarBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AprBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.AprBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'AprBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.AprBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MayBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MayBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MayBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MayBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JunBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JunBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JunBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JunBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JulBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JulBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JulBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JulBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AugBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.AugBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'AugBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.AugBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SepBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.SepBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'SepBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.SepBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OctBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.OctBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'OctBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.OctBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NovBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.NovBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'NovBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.NovBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.DecBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'DecBudgetOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.DecBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalBudgetOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.TotalBudgetOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TotalBudgetOrder' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.TotalBudgetOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JanActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JanActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JanActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JanActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FebActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.FebActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FebActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.FebActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MarActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MarActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MarActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AprActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.AprActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'AprActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.AprActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MayActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MayActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MayActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MayActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JunActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JunActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JunActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JunActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JulActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JulActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JulActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JulActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AugActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.AugActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'AugActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.AugActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SepActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.SepActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'SepActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.SepActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OctActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.OctActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'OctActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.OctActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NovActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.NovActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'NovActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.NovActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.DecActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'DecActualOrder' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.DecActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalActualOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.TotalActualOrderColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TotalActualOrder' in table 'spSelectGlobalBudgets' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.TotalActualOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JanActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JanActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JanActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JanActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FebActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.FebActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FebActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.FebActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MarActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MarActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MarActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AprActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.AprActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'AprActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.AprActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MayActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MayActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MayActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MayActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JunActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JunActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JunActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JunActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JulActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.JulActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'JulActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.JulActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AugActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.AugActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'AugActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.AugActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SepActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.SepActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'SepActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.SepActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OctActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.OctActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'OctActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.OctActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NovActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.NovActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'NovActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.NovActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.DecActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'DecActualShipped' in table 'spSelectGlobalBudgets' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.DecActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalActualShipped() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.TotalActualShippedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TotalActualShipped' in table 'spSelectGlobalBudgets' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.TotalActualShippedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MerchandiserId() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.MerchandiserIdColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MerchandiserId' in table 'spSelectGlobalBudgets' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.MerchandiserIdColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.BuyerColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Buyer' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.BuyerColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBY() As String
            Get
                Try 
                    Return CType(Me(Me.tablespSelectGlobalBudgets.OBYColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'OBY' in table 'spSelectGlobalBudgets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespSelectGlobalBudgets.OBYColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.YearColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearNull()
            Me(Me.tablespSelectGlobalBudgets.YearColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyIdNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.CompanyIdColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyIdNull()
            Me(Me.tablespSelectGlobalBudgets.CompanyIdColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.CompanyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tablespSelectGlobalBudgets.CompanyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerIdNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.BuyerIdColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerIdNull()
            Me(Me.tablespSelectGlobalBudgets.BuyerIdColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserIdNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.UserIdColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserIdNull()
            Me(Me.tablespSelectGlobalBudgets.UserIdColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMerchandiserNameNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MerchandiserNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMerchandiserNameNull()
            Me(Me.tablespSelectGlobalBudgets.MerchandiserNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountryIdNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.CountryIdColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountryIdNull()
            Me(Me.tablespSelectGlobalBudgets.CountryIdColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesCountryNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.SalesCountryColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesCountryNull()
            Me(Me.tablespSelectGlobalBudgets.SalesCountryColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJanBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JanBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJanBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.JanBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFebBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.FebBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFebBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.FebBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MarBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.MarBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAprBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.AprBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAprBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.AprBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMayBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MayBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMayBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.MayBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJunBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JunBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJunBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.JunBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJulBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JulBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJulBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.JulBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAugBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.AugBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAugBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.AugBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSepBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.SepBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSepBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.SepBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOctBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.OctBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOctBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.OctBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNovBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.NovBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNovBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.NovBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDecBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.DecBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDecBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.DecBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalBudgetOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.TotalBudgetOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalBudgetOrderNull()
            Me(Me.tablespSelectGlobalBudgets.TotalBudgetOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJanActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JanActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJanActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.JanActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFebActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.FebActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFebActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.FebActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MarActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.MarActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAprActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.AprActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAprActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.AprActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMayActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MayActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMayActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.MayActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJunActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JunActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJunActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.JunActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJulActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JulActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJulActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.JulActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAugActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.AugActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAugActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.AugActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSepActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.SepActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSepActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.SepActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOctActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.OctActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOctActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.OctActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNovActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.NovActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNovActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.NovActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDecActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.DecActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDecActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.DecActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalActualOrderNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.TotalActualOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalActualOrderNull()
            Me(Me.tablespSelectGlobalBudgets.TotalActualOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJanActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JanActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJanActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.JanActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFebActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.FebActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFebActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.FebActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MarActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.MarActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAprActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.AprActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAprActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.AprActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMayActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MayActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMayActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.MayActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJunActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JunActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJunActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.JunActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJulActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.JulActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJulActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.JulActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAugActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.AugActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAugActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.AugActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSepActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.SepActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSepActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.SepActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOctActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.OctActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOctActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.OctActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNovActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.NovActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNovActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.NovActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDecActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.DecActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDecActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.DecActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalActualShippedNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.TotalActualShippedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalActualShippedNull()
            Me(Me.tablespSelectGlobalBudgets.TotalActualShippedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMerchandiserIdNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.MerchandiserIdColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMerchandiserIdNull()
            Me(Me.tablespSelectGlobalBudgets.MerchandiserIdColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.BuyerColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerNull()
            Me(Me.tablespSelectGlobalBudgets.BuyerColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBYNull() As Boolean
            Return Me.IsNull(Me.tablespSelectGlobalBudgets.OBYColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBYNull()
            Me(Me.tablespSelectGlobalBudgets.OBYColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spSelectGlobalBudgetsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As spSelectGlobalBudgetsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As spSelectGlobalBudgetsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As spSelectGlobalBudgetsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
