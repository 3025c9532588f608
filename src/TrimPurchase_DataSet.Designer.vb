'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TrimPurchase_DataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class TrimPurchase_DataSet
    Inherits Global.System.Data.DataSet
    
    Private tableTrimPurchaseOrder_Company As TrimPurchaseOrder_CompanyDataTable
    
    Private tableTrimPurchaseOrder_DeliveryAddress As TrimPurchaseOrder_DeliveryAddressDataTable
    
    Private tableTrimPurchaseOrder_Details As TrimPurchaseOrder_DetailsDataTable
    
    Private tableTrimPurchaseOrder_Style As TrimPurchaseOrder_StyleDataTable
    
    Private tableTrimPurchaseOrder_Terms As TrimPurchaseOrder_TermsDataTable
    
    Private tableTrimPurchaseOrder_Vendor As TrimPurchaseOrder_VendorDataTable
    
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
            If (Not (ds.Tables("TrimPurchaseOrder_Company")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_CompanyDataTable(ds.Tables("TrimPurchaseOrder_Company")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_DeliveryAddress")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_DeliveryAddressDataTable(ds.Tables("TrimPurchaseOrder_DeliveryAddress")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Details")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_DetailsDataTable(ds.Tables("TrimPurchaseOrder_Details")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Style")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_StyleDataTable(ds.Tables("TrimPurchaseOrder_Style")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Terms")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_TermsDataTable(ds.Tables("TrimPurchaseOrder_Terms")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Vendor")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_VendorDataTable(ds.Tables("TrimPurchaseOrder_Vendor")))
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
    Public ReadOnly Property TrimPurchaseOrder_Company() As TrimPurchaseOrder_CompanyDataTable
        Get
            Return Me.tableTrimPurchaseOrder_Company
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TrimPurchaseOrder_DeliveryAddress() As TrimPurchaseOrder_DeliveryAddressDataTable
        Get
            Return Me.tableTrimPurchaseOrder_DeliveryAddress
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TrimPurchaseOrder_Details() As TrimPurchaseOrder_DetailsDataTable
        Get
            Return Me.tableTrimPurchaseOrder_Details
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TrimPurchaseOrder_Style() As TrimPurchaseOrder_StyleDataTable
        Get
            Return Me.tableTrimPurchaseOrder_Style
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TrimPurchaseOrder_Terms() As TrimPurchaseOrder_TermsDataTable
        Get
            Return Me.tableTrimPurchaseOrder_Terms
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TrimPurchaseOrder_Vendor() As TrimPurchaseOrder_VendorDataTable
        Get
            Return Me.tableTrimPurchaseOrder_Vendor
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
        Dim cln As TrimPurchase_DataSet = CType(MyBase.Clone,TrimPurchase_DataSet)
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
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TrimPurchaseOrder_Company")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_CompanyDataTable(ds.Tables("TrimPurchaseOrder_Company")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_DeliveryAddress")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_DeliveryAddressDataTable(ds.Tables("TrimPurchaseOrder_DeliveryAddress")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Details")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_DetailsDataTable(ds.Tables("TrimPurchaseOrder_Details")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Style")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_StyleDataTable(ds.Tables("TrimPurchaseOrder_Style")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Terms")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_TermsDataTable(ds.Tables("TrimPurchaseOrder_Terms")))
            End If
            If (Not (ds.Tables("TrimPurchaseOrder_Vendor")) Is Nothing) Then
                MyBase.Tables.Add(New TrimPurchaseOrder_VendorDataTable(ds.Tables("TrimPurchaseOrder_Vendor")))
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
        Me.tableTrimPurchaseOrder_Company = CType(MyBase.Tables("TrimPurchaseOrder_Company"),TrimPurchaseOrder_CompanyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrimPurchaseOrder_Company) Is Nothing) Then
                Me.tableTrimPurchaseOrder_Company.InitVars
            End If
        End If
        Me.tableTrimPurchaseOrder_DeliveryAddress = CType(MyBase.Tables("TrimPurchaseOrder_DeliveryAddress"),TrimPurchaseOrder_DeliveryAddressDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrimPurchaseOrder_DeliveryAddress) Is Nothing) Then
                Me.tableTrimPurchaseOrder_DeliveryAddress.InitVars
            End If
        End If
        Me.tableTrimPurchaseOrder_Details = CType(MyBase.Tables("TrimPurchaseOrder_Details"),TrimPurchaseOrder_DetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrimPurchaseOrder_Details) Is Nothing) Then
                Me.tableTrimPurchaseOrder_Details.InitVars
            End If
        End If
        Me.tableTrimPurchaseOrder_Style = CType(MyBase.Tables("TrimPurchaseOrder_Style"),TrimPurchaseOrder_StyleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrimPurchaseOrder_Style) Is Nothing) Then
                Me.tableTrimPurchaseOrder_Style.InitVars
            End If
        End If
        Me.tableTrimPurchaseOrder_Terms = CType(MyBase.Tables("TrimPurchaseOrder_Terms"),TrimPurchaseOrder_TermsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrimPurchaseOrder_Terms) Is Nothing) Then
                Me.tableTrimPurchaseOrder_Terms.InitVars
            End If
        End If
        Me.tableTrimPurchaseOrder_Vendor = CType(MyBase.Tables("TrimPurchaseOrder_Vendor"),TrimPurchaseOrder_VendorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrimPurchaseOrder_Vendor) Is Nothing) Then
                Me.tableTrimPurchaseOrder_Vendor.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TrimPurchase_DataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TrimPurchase_DataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTrimPurchaseOrder_Company = New TrimPurchaseOrder_CompanyDataTable()
        MyBase.Tables.Add(Me.tableTrimPurchaseOrder_Company)
        Me.tableTrimPurchaseOrder_DeliveryAddress = New TrimPurchaseOrder_DeliveryAddressDataTable()
        MyBase.Tables.Add(Me.tableTrimPurchaseOrder_DeliveryAddress)
        Me.tableTrimPurchaseOrder_Details = New TrimPurchaseOrder_DetailsDataTable()
        MyBase.Tables.Add(Me.tableTrimPurchaseOrder_Details)
        Me.tableTrimPurchaseOrder_Style = New TrimPurchaseOrder_StyleDataTable()
        MyBase.Tables.Add(Me.tableTrimPurchaseOrder_Style)
        Me.tableTrimPurchaseOrder_Terms = New TrimPurchaseOrder_TermsDataTable()
        MyBase.Tables.Add(Me.tableTrimPurchaseOrder_Terms)
        Me.tableTrimPurchaseOrder_Vendor = New TrimPurchaseOrder_VendorDataTable()
        MyBase.Tables.Add(Me.tableTrimPurchaseOrder_Vendor)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrimPurchaseOrder_Company() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrimPurchaseOrder_DeliveryAddress() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrimPurchaseOrder_Details() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrimPurchaseOrder_Style() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrimPurchaseOrder_Terms() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrimPurchaseOrder_Vendor() As Boolean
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
        Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
    
    Public Delegate Sub TrimPurchaseOrder_CompanyRowChangeEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseOrder_CompanyRowChangeEvent)
    
    Public Delegate Sub TrimPurchaseOrder_DeliveryAddressRowChangeEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseOrder_DeliveryAddressRowChangeEvent)
    
    Public Delegate Sub TrimPurchaseOrder_DetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseOrder_DetailsRowChangeEvent)
    
    Public Delegate Sub TrimPurchaseOrder_StyleRowChangeEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseOrder_StyleRowChangeEvent)
    
    Public Delegate Sub TrimPurchaseOrder_TermsRowChangeEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseOrder_TermsRowChangeEvent)
    
    Public Delegate Sub TrimPurchaseOrder_VendorRowChangeEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseOrder_VendorRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TrimPurchaseOrder_CompanyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnShCode As Global.System.Data.DataColumn
        
        Private columnAddr1 As Global.System.Data.DataColumn
        
        Private columnAddr2 As Global.System.Data.DataColumn
        
        Private columnAddr3 As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnPinCode As Global.System.Data.DataColumn
        
        Private columnTel As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnMailId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TrimPurchaseOrder_Company"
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
        Public ReadOnly Property ShCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShCode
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
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailId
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrimPurchaseOrder_CompanyRow
            Get
                Return CType(Me.Rows(index),TrimPurchaseOrder_CompanyRow)
            End Get
        End Property
        
        Public Event TrimPurchaseOrder_CompanyRowChanging As TrimPurchaseOrder_CompanyRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_CompanyRowChanged As TrimPurchaseOrder_CompanyRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_CompanyRowDeleting As TrimPurchaseOrder_CompanyRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_CompanyRowDeleted As TrimPurchaseOrder_CompanyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTrimPurchaseOrder_CompanyRow(ByVal row As TrimPurchaseOrder_CompanyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTrimPurchaseOrder_CompanyRow(ByVal Company As String, ByVal ShCode As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal Addr3 As String, ByVal Area As String, ByVal City As String, ByVal State As String, ByVal Country As String, ByVal PinCode As String, ByVal Tel As String, ByVal Fax As String, ByVal MailId As String) As TrimPurchaseOrder_CompanyRow
            Dim rowTrimPurchaseOrder_CompanyRow As TrimPurchaseOrder_CompanyRow = CType(Me.NewRow,TrimPurchaseOrder_CompanyRow)
            Dim columnValuesArray() As Object = New Object() {Company, ShCode, Addr1, Addr2, Addr3, Area, City, State, Country, PinCode, Tel, Fax, MailId}
            rowTrimPurchaseOrder_CompanyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrimPurchaseOrder_CompanyRow)
            Return rowTrimPurchaseOrder_CompanyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrimPurchaseOrder_CompanyDataTable = CType(MyBase.Clone,TrimPurchaseOrder_CompanyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrimPurchaseOrder_CompanyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnShCode = MyBase.Columns("ShCode")
            Me.columnAddr1 = MyBase.Columns("Addr1")
            Me.columnAddr2 = MyBase.Columns("Addr2")
            Me.columnAddr3 = MyBase.Columns("Addr3")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnPinCode = MyBase.Columns("PinCode")
            Me.columnTel = MyBase.Columns("Tel")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnMailId = MyBase.Columns("MailId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnShCode = New Global.System.Data.DataColumn("ShCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShCode)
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
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnPinCode = New Global.System.Data.DataColumn("PinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode)
            Me.columnTel = New Global.System.Data.DataColumn("Tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnMailId = New Global.System.Data.DataColumn("MailId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailId)
            Me.columnCompany.AllowDBNull = false
            Me.columnCompany.MaxLength = 75
            Me.columnShCode.AllowDBNull = false
            Me.columnShCode.MaxLength = 10
            Me.columnAddr1.AllowDBNull = false
            Me.columnAddr1.MaxLength = 30
            Me.columnAddr2.AllowDBNull = false
            Me.columnAddr2.MaxLength = 30
            Me.columnAddr3.AllowDBNull = false
            Me.columnAddr3.MaxLength = 30
            Me.columnArea.AllowDBNull = false
            Me.columnArea.MaxLength = 30
            Me.columnCity.AllowDBNull = false
            Me.columnCity.MaxLength = 30
            Me.columnState.AllowDBNull = false
            Me.columnState.MaxLength = 30
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 30
            Me.columnPinCode.AllowDBNull = false
            Me.columnPinCode.MaxLength = 15
            Me.columnTel.AllowDBNull = false
            Me.columnTel.MaxLength = 30
            Me.columnFax.AllowDBNull = false
            Me.columnFax.MaxLength = 30
            Me.columnMailId.AllowDBNull = false
            Me.columnMailId.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTrimPurchaseOrder_CompanyRow() As TrimPurchaseOrder_CompanyRow
            Return CType(Me.NewRow,TrimPurchaseOrder_CompanyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrimPurchaseOrder_CompanyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrimPurchaseOrder_CompanyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrimPurchaseOrder_CompanyRowChangedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_CompanyRowChanged(Me, New TrimPurchaseOrder_CompanyRowChangeEvent(CType(e.Row,TrimPurchaseOrder_CompanyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrimPurchaseOrder_CompanyRowChangingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_CompanyRowChanging(Me, New TrimPurchaseOrder_CompanyRowChangeEvent(CType(e.Row,TrimPurchaseOrder_CompanyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrimPurchaseOrder_CompanyRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_CompanyRowDeleted(Me, New TrimPurchaseOrder_CompanyRowChangeEvent(CType(e.Row,TrimPurchaseOrder_CompanyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrimPurchaseOrder_CompanyRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_CompanyRowDeleting(Me, New TrimPurchaseOrder_CompanyRowChangeEvent(CType(e.Row,TrimPurchaseOrder_CompanyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTrimPurchaseOrder_CompanyRow(ByVal row As TrimPurchaseOrder_CompanyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
            attribute2.FixedValue = "TrimPurchaseOrder_CompanyDataTable"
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
    Public Class TrimPurchaseOrder_DeliveryAddressDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDelivery_Address_Id As Global.System.Data.DataColumn
        
        Private columnTrim_Po_Id As Global.System.Data.DataColumn
        
        Private columnDelivery_Address1 As Global.System.Data.DataColumn
        
        Private columnDelivery_Address2 As Global.System.Data.DataColumn
        
        Private columnDelivery_Address3 As Global.System.Data.DataColumn
        
        Private columnDelivery_Address4 As Global.System.Data.DataColumn
        
        Private columnBill_Address1 As Global.System.Data.DataColumn
        
        Private columnBill_Address2 As Global.System.Data.DataColumn
        
        Private columnBill_Address3 As Global.System.Data.DataColumn
        
        Private columnBill_Address4 As Global.System.Data.DataColumn
        
        Private columnFinFabric_Po_Id As Global.System.Data.DataColumn
        
        Private columnYarn_Po_Id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TrimPurchaseOrder_DeliveryAddress"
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
        Public ReadOnly Property Delivery_Address_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Address_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trim_Po_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrim_Po_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delivery_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Address1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delivery_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Address2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delivery_Address3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Address3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delivery_Address4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelivery_Address4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Address1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Address2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_Address3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Address3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Bill_Address4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBill_Address4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FinFabric_Po_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinFabric_Po_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Yarn_Po_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYarn_Po_Id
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrimPurchaseOrder_DeliveryAddressRow
            Get
                Return CType(Me.Rows(index),TrimPurchaseOrder_DeliveryAddressRow)
            End Get
        End Property
        
        Public Event TrimPurchaseOrder_DeliveryAddressRowChanging As TrimPurchaseOrder_DeliveryAddressRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_DeliveryAddressRowChanged As TrimPurchaseOrder_DeliveryAddressRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_DeliveryAddressRowDeleting As TrimPurchaseOrder_DeliveryAddressRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_DeliveryAddressRowDeleted As TrimPurchaseOrder_DeliveryAddressRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTrimPurchaseOrder_DeliveryAddressRow(ByVal row As TrimPurchaseOrder_DeliveryAddressRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTrimPurchaseOrder_DeliveryAddressRow(ByVal Trim_Po_Id As Long, ByVal Delivery_Address1 As String, ByVal Delivery_Address2 As String, ByVal Delivery_Address3 As String, ByVal Delivery_Address4 As String, ByVal Bill_Address1 As String, ByVal Bill_Address2 As String, ByVal Bill_Address3 As String, ByVal Bill_Address4 As String, ByVal FinFabric_Po_Id As Long, ByVal Yarn_Po_Id As Long) As TrimPurchaseOrder_DeliveryAddressRow
            Dim rowTrimPurchaseOrder_DeliveryAddressRow As TrimPurchaseOrder_DeliveryAddressRow = CType(Me.NewRow,TrimPurchaseOrder_DeliveryAddressRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Trim_Po_Id, Delivery_Address1, Delivery_Address2, Delivery_Address3, Delivery_Address4, Bill_Address1, Bill_Address2, Bill_Address3, Bill_Address4, FinFabric_Po_Id, Yarn_Po_Id}
            rowTrimPurchaseOrder_DeliveryAddressRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrimPurchaseOrder_DeliveryAddressRow)
            Return rowTrimPurchaseOrder_DeliveryAddressRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrimPurchaseOrder_DeliveryAddressDataTable = CType(MyBase.Clone,TrimPurchaseOrder_DeliveryAddressDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrimPurchaseOrder_DeliveryAddressDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDelivery_Address_Id = MyBase.Columns("Delivery_Address_Id")
            Me.columnTrim_Po_Id = MyBase.Columns("Trim_Po_Id")
            Me.columnDelivery_Address1 = MyBase.Columns("Delivery_Address1")
            Me.columnDelivery_Address2 = MyBase.Columns("Delivery_Address2")
            Me.columnDelivery_Address3 = MyBase.Columns("Delivery_Address3")
            Me.columnDelivery_Address4 = MyBase.Columns("Delivery_Address4")
            Me.columnBill_Address1 = MyBase.Columns("Bill_Address1")
            Me.columnBill_Address2 = MyBase.Columns("Bill_Address2")
            Me.columnBill_Address3 = MyBase.Columns("Bill_Address3")
            Me.columnBill_Address4 = MyBase.Columns("Bill_Address4")
            Me.columnFinFabric_Po_Id = MyBase.Columns("FinFabric_Po_Id")
            Me.columnYarn_Po_Id = MyBase.Columns("Yarn_Po_Id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDelivery_Address_Id = New Global.System.Data.DataColumn("Delivery_Address_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Address_Id)
            Me.columnTrim_Po_Id = New Global.System.Data.DataColumn("Trim_Po_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrim_Po_Id)
            Me.columnDelivery_Address1 = New Global.System.Data.DataColumn("Delivery_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Address1)
            Me.columnDelivery_Address2 = New Global.System.Data.DataColumn("Delivery_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Address2)
            Me.columnDelivery_Address3 = New Global.System.Data.DataColumn("Delivery_Address3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Address3)
            Me.columnDelivery_Address4 = New Global.System.Data.DataColumn("Delivery_Address4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelivery_Address4)
            Me.columnBill_Address1 = New Global.System.Data.DataColumn("Bill_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Address1)
            Me.columnBill_Address2 = New Global.System.Data.DataColumn("Bill_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Address2)
            Me.columnBill_Address3 = New Global.System.Data.DataColumn("Bill_Address3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Address3)
            Me.columnBill_Address4 = New Global.System.Data.DataColumn("Bill_Address4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBill_Address4)
            Me.columnFinFabric_Po_Id = New Global.System.Data.DataColumn("FinFabric_Po_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinFabric_Po_Id)
            Me.columnYarn_Po_Id = New Global.System.Data.DataColumn("Yarn_Po_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYarn_Po_Id)
            Me.columnDelivery_Address_Id.AutoIncrement = true
            Me.columnDelivery_Address_Id.AllowDBNull = false
            Me.columnDelivery_Address_Id.ReadOnly = true
            Me.columnTrim_Po_Id.AllowDBNull = false
            Me.columnDelivery_Address1.AllowDBNull = false
            Me.columnDelivery_Address1.MaxLength = 100
            Me.columnDelivery_Address2.AllowDBNull = false
            Me.columnDelivery_Address2.MaxLength = 100
            Me.columnDelivery_Address3.AllowDBNull = false
            Me.columnDelivery_Address3.MaxLength = 100
            Me.columnDelivery_Address4.AllowDBNull = false
            Me.columnDelivery_Address4.MaxLength = 100
            Me.columnBill_Address1.AllowDBNull = false
            Me.columnBill_Address1.MaxLength = 100
            Me.columnBill_Address2.AllowDBNull = false
            Me.columnBill_Address2.MaxLength = 100
            Me.columnBill_Address3.AllowDBNull = false
            Me.columnBill_Address3.MaxLength = 100
            Me.columnBill_Address4.AllowDBNull = false
            Me.columnBill_Address4.MaxLength = 100
            Me.columnFinFabric_Po_Id.AllowDBNull = false
            Me.columnYarn_Po_Id.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTrimPurchaseOrder_DeliveryAddressRow() As TrimPurchaseOrder_DeliveryAddressRow
            Return CType(Me.NewRow,TrimPurchaseOrder_DeliveryAddressRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrimPurchaseOrder_DeliveryAddressRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrimPurchaseOrder_DeliveryAddressRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrimPurchaseOrder_DeliveryAddressRowChangedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DeliveryAddressRowChanged(Me, New TrimPurchaseOrder_DeliveryAddressRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DeliveryAddressRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrimPurchaseOrder_DeliveryAddressRowChangingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DeliveryAddressRowChanging(Me, New TrimPurchaseOrder_DeliveryAddressRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DeliveryAddressRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrimPurchaseOrder_DeliveryAddressRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DeliveryAddressRowDeleted(Me, New TrimPurchaseOrder_DeliveryAddressRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DeliveryAddressRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrimPurchaseOrder_DeliveryAddressRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DeliveryAddressRowDeleting(Me, New TrimPurchaseOrder_DeliveryAddressRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DeliveryAddressRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTrimPurchaseOrder_DeliveryAddressRow(ByVal row As TrimPurchaseOrder_DeliveryAddressRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
            attribute2.FixedValue = "TrimPurchaseOrder_DeliveryAddressDataTable"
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
    Public Class TrimPurchaseOrder_DetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTrim_PoDetail_Id As Global.System.Data.DataColumn
        
        Private columnTrimId As Global.System.Data.DataColumn
        
        Private columnItemDesc As Global.System.Data.DataColumn
        
        Private columnItSize As Global.System.Data.DataColumn
        
        Private columnItColor As Global.System.Data.DataColumn
        
        Private columnItStyle As Global.System.Data.DataColumn
        
        Private columnPoQty As Global.System.Data.DataColumn
        
        Private columnQtyUOM As Global.System.Data.DataColumn
        
        Private columnRate As Global.System.Data.DataColumn
        
        Private columnRateUOM As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TrimPurchaseOrder_Details"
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
        Public ReadOnly Property Trim_PoDetail_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrim_PoDetail_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TrimIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrimId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PoQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPoQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyUOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtyUOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateUOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRateUOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrimPurchaseOrder_DetailsRow
            Get
                Return CType(Me.Rows(index),TrimPurchaseOrder_DetailsRow)
            End Get
        End Property
        
        Public Event TrimPurchaseOrder_DetailsRowChanging As TrimPurchaseOrder_DetailsRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_DetailsRowChanged As TrimPurchaseOrder_DetailsRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_DetailsRowDeleting As TrimPurchaseOrder_DetailsRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_DetailsRowDeleted As TrimPurchaseOrder_DetailsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTrimPurchaseOrder_DetailsRow(ByVal row As TrimPurchaseOrder_DetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTrimPurchaseOrder_DetailsRow(ByVal ItemDesc As String, ByVal ItSize As String, ByVal ItColor As String, ByVal ItStyle As String, ByVal PoQty As Decimal, ByVal QtyUOM As String, ByVal Rate As Decimal, ByVal RateUOM As String, ByVal Amount As Decimal, ByVal Remarks As String) As TrimPurchaseOrder_DetailsRow
            Dim rowTrimPurchaseOrder_DetailsRow As TrimPurchaseOrder_DetailsRow = CType(Me.NewRow,TrimPurchaseOrder_DetailsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, ItemDesc, ItSize, ItColor, ItStyle, PoQty, QtyUOM, Rate, RateUOM, Amount, Remarks}
            rowTrimPurchaseOrder_DetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrimPurchaseOrder_DetailsRow)
            Return rowTrimPurchaseOrder_DetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrimPurchaseOrder_DetailsDataTable = CType(MyBase.Clone,TrimPurchaseOrder_DetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrimPurchaseOrder_DetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTrim_PoDetail_Id = MyBase.Columns("Trim_PoDetail_Id")
            Me.columnTrimId = MyBase.Columns("TrimId")
            Me.columnItemDesc = MyBase.Columns("ItemDesc")
            Me.columnItSize = MyBase.Columns("ItSize")
            Me.columnItColor = MyBase.Columns("ItColor")
            Me.columnItStyle = MyBase.Columns("ItStyle")
            Me.columnPoQty = MyBase.Columns("PoQty")
            Me.columnQtyUOM = MyBase.Columns("QtyUOM")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnRateUOM = MyBase.Columns("RateUOM")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnRemarks = MyBase.Columns("Remarks")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTrim_PoDetail_Id = New Global.System.Data.DataColumn("Trim_PoDetail_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrim_PoDetail_Id)
            Me.columnTrimId = New Global.System.Data.DataColumn("TrimId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrimId)
            Me.columnItemDesc = New Global.System.Data.DataColumn("ItemDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc)
            Me.columnItSize = New Global.System.Data.DataColumn("ItSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItSize)
            Me.columnItColor = New Global.System.Data.DataColumn("ItColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItColor)
            Me.columnItStyle = New Global.System.Data.DataColumn("ItStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItStyle)
            Me.columnPoQty = New Global.System.Data.DataColumn("PoQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPoQty)
            Me.columnQtyUOM = New Global.System.Data.DataColumn("QtyUOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtyUOM)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnRateUOM = New Global.System.Data.DataColumn("RateUOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRateUOM)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnTrim_PoDetail_Id.AutoIncrement = true
            Me.columnTrim_PoDetail_Id.AllowDBNull = false
            Me.columnTrim_PoDetail_Id.ReadOnly = true
            Me.columnTrimId.AutoIncrement = true
            Me.columnTrimId.AllowDBNull = false
            Me.columnTrimId.ReadOnly = true
            Me.columnItemDesc.AllowDBNull = false
            Me.columnItemDesc.MaxLength = 50
            Me.columnItSize.MaxLength = 25
            Me.columnItColor.MaxLength = 25
            Me.columnItStyle.MaxLength = 25
            Me.columnPoQty.ReadOnly = true
            Me.columnQtyUOM.AllowDBNull = false
            Me.columnQtyUOM.MaxLength = 10
            Me.columnRate.AllowDBNull = false
            Me.columnRateUOM.AllowDBNull = false
            Me.columnRateUOM.MaxLength = 10
            Me.columnAmount.ReadOnly = true
            Me.columnRemarks.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTrimPurchaseOrder_DetailsRow() As TrimPurchaseOrder_DetailsRow
            Return CType(Me.NewRow,TrimPurchaseOrder_DetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrimPurchaseOrder_DetailsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrimPurchaseOrder_DetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrimPurchaseOrder_DetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DetailsRowChanged(Me, New TrimPurchaseOrder_DetailsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrimPurchaseOrder_DetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DetailsRowChanging(Me, New TrimPurchaseOrder_DetailsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrimPurchaseOrder_DetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DetailsRowDeleted(Me, New TrimPurchaseOrder_DetailsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrimPurchaseOrder_DetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_DetailsRowDeleting(Me, New TrimPurchaseOrder_DetailsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_DetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTrimPurchaseOrder_DetailsRow(ByVal row As TrimPurchaseOrder_DetailsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
            attribute2.FixedValue = "TrimPurchaseOrder_DetailsDataTable"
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
    Public Class TrimPurchaseOrder_StyleDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnstyle As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TrimPurchaseOrder_Style"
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
        Public ReadOnly Property styleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstyle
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrimPurchaseOrder_StyleRow
            Get
                Return CType(Me.Rows(index),TrimPurchaseOrder_StyleRow)
            End Get
        End Property
        
        Public Event TrimPurchaseOrder_StyleRowChanging As TrimPurchaseOrder_StyleRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_StyleRowChanged As TrimPurchaseOrder_StyleRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_StyleRowDeleting As TrimPurchaseOrder_StyleRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_StyleRowDeleted As TrimPurchaseOrder_StyleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTrimPurchaseOrder_StyleRow(ByVal row As TrimPurchaseOrder_StyleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTrimPurchaseOrder_StyleRow(ByVal style As String) As TrimPurchaseOrder_StyleRow
            Dim rowTrimPurchaseOrder_StyleRow As TrimPurchaseOrder_StyleRow = CType(Me.NewRow,TrimPurchaseOrder_StyleRow)
            Dim columnValuesArray() As Object = New Object() {style}
            rowTrimPurchaseOrder_StyleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrimPurchaseOrder_StyleRow)
            Return rowTrimPurchaseOrder_StyleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrimPurchaseOrder_StyleDataTable = CType(MyBase.Clone,TrimPurchaseOrder_StyleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrimPurchaseOrder_StyleDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnstyle = MyBase.Columns("style")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnstyle = New Global.System.Data.DataColumn("style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstyle)
            Me.columnstyle.AllowDBNull = false
            Me.columnstyle.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTrimPurchaseOrder_StyleRow() As TrimPurchaseOrder_StyleRow
            Return CType(Me.NewRow,TrimPurchaseOrder_StyleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrimPurchaseOrder_StyleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrimPurchaseOrder_StyleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrimPurchaseOrder_StyleRowChangedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_StyleRowChanged(Me, New TrimPurchaseOrder_StyleRowChangeEvent(CType(e.Row,TrimPurchaseOrder_StyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrimPurchaseOrder_StyleRowChangingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_StyleRowChanging(Me, New TrimPurchaseOrder_StyleRowChangeEvent(CType(e.Row,TrimPurchaseOrder_StyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrimPurchaseOrder_StyleRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_StyleRowDeleted(Me, New TrimPurchaseOrder_StyleRowChangeEvent(CType(e.Row,TrimPurchaseOrder_StyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrimPurchaseOrder_StyleRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_StyleRowDeleting(Me, New TrimPurchaseOrder_StyleRowChangeEvent(CType(e.Row,TrimPurchaseOrder_StyleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTrimPurchaseOrder_StyleRow(ByVal row As TrimPurchaseOrder_StyleRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
            attribute2.FixedValue = "TrimPurchaseOrder_StyleDataTable"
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
    Public Class TrimPurchaseOrder_TermsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTerms_Template_Id As Global.System.Data.DataColumn
        
        Private columnTerms_TemplateName As Global.System.Data.DataColumn
        
        Private columnTerms_Particulars As Global.System.Data.DataColumn
        
        Private columnTerms_Detail As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TrimPurchaseOrder_Terms"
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
        Public ReadOnly Property Terms_Template_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms_Template_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Terms_TemplateNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms_TemplateName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Terms_ParticularsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms_Particulars
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Terms_DetailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms_Detail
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrimPurchaseOrder_TermsRow
            Get
                Return CType(Me.Rows(index),TrimPurchaseOrder_TermsRow)
            End Get
        End Property
        
        Public Event TrimPurchaseOrder_TermsRowChanging As TrimPurchaseOrder_TermsRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_TermsRowChanged As TrimPurchaseOrder_TermsRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_TermsRowDeleting As TrimPurchaseOrder_TermsRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_TermsRowDeleted As TrimPurchaseOrder_TermsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTrimPurchaseOrder_TermsRow(ByVal row As TrimPurchaseOrder_TermsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTrimPurchaseOrder_TermsRow(ByVal Terms_Template_Id As Long, ByVal Terms_TemplateName As String, ByVal Terms_Particulars As String, ByVal Terms_Detail As String) As TrimPurchaseOrder_TermsRow
            Dim rowTrimPurchaseOrder_TermsRow As TrimPurchaseOrder_TermsRow = CType(Me.NewRow,TrimPurchaseOrder_TermsRow)
            Dim columnValuesArray() As Object = New Object() {Terms_Template_Id, Terms_TemplateName, Terms_Particulars, Terms_Detail}
            rowTrimPurchaseOrder_TermsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrimPurchaseOrder_TermsRow)
            Return rowTrimPurchaseOrder_TermsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrimPurchaseOrder_TermsDataTable = CType(MyBase.Clone,TrimPurchaseOrder_TermsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrimPurchaseOrder_TermsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTerms_Template_Id = MyBase.Columns("Terms_Template_Id")
            Me.columnTerms_TemplateName = MyBase.Columns("Terms_TemplateName")
            Me.columnTerms_Particulars = MyBase.Columns("Terms_Particulars")
            Me.columnTerms_Detail = MyBase.Columns("Terms_Detail")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTerms_Template_Id = New Global.System.Data.DataColumn("Terms_Template_Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerms_Template_Id)
            Me.columnTerms_TemplateName = New Global.System.Data.DataColumn("Terms_TemplateName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerms_TemplateName)
            Me.columnTerms_Particulars = New Global.System.Data.DataColumn("Terms_Particulars", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerms_Particulars)
            Me.columnTerms_Detail = New Global.System.Data.DataColumn("Terms_Detail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerms_Detail)
            Me.columnTerms_Template_Id.AllowDBNull = false
            Me.columnTerms_TemplateName.AllowDBNull = false
            Me.columnTerms_TemplateName.MaxLength = 50
            Me.columnTerms_Particulars.AllowDBNull = false
            Me.columnTerms_Particulars.MaxLength = 100
            Me.columnTerms_Detail.AllowDBNull = false
            Me.columnTerms_Detail.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTrimPurchaseOrder_TermsRow() As TrimPurchaseOrder_TermsRow
            Return CType(Me.NewRow,TrimPurchaseOrder_TermsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrimPurchaseOrder_TermsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrimPurchaseOrder_TermsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrimPurchaseOrder_TermsRowChangedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_TermsRowChanged(Me, New TrimPurchaseOrder_TermsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_TermsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrimPurchaseOrder_TermsRowChangingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_TermsRowChanging(Me, New TrimPurchaseOrder_TermsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_TermsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrimPurchaseOrder_TermsRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_TermsRowDeleted(Me, New TrimPurchaseOrder_TermsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_TermsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrimPurchaseOrder_TermsRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_TermsRowDeleting(Me, New TrimPurchaseOrder_TermsRowChangeEvent(CType(e.Row,TrimPurchaseOrder_TermsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTrimPurchaseOrder_TermsRow(ByVal row As TrimPurchaseOrder_TermsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
            attribute2.FixedValue = "TrimPurchaseOrder_TermsDataTable"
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
    Public Class TrimPurchaseOrder_VendorDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSupplier As Global.System.Data.DataColumn
        
        Private columnShCode As Global.System.Data.DataColumn
        
        Private columnAddr1 As Global.System.Data.DataColumn
        
        Private columnAddr2 As Global.System.Data.DataColumn
        
        Private columnAddr3 As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnPinCode As Global.System.Data.DataColumn
        
        Private columnTel As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnMailId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TrimPurchaseOrder_Vendor"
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
        Public ReadOnly Property SupplierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShCode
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
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailId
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrimPurchaseOrder_VendorRow
            Get
                Return CType(Me.Rows(index),TrimPurchaseOrder_VendorRow)
            End Get
        End Property
        
        Public Event TrimPurchaseOrder_VendorRowChanging As TrimPurchaseOrder_VendorRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_VendorRowChanged As TrimPurchaseOrder_VendorRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_VendorRowDeleting As TrimPurchaseOrder_VendorRowChangeEventHandler
        
        Public Event TrimPurchaseOrder_VendorRowDeleted As TrimPurchaseOrder_VendorRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTrimPurchaseOrder_VendorRow(ByVal row As TrimPurchaseOrder_VendorRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTrimPurchaseOrder_VendorRow(ByVal Supplier As String, ByVal ShCode As String, ByVal Addr1 As String, ByVal Addr2 As String, ByVal Addr3 As String, ByVal Area As String, ByVal City As String, ByVal State As String, ByVal Country As String, ByVal PinCode As String, ByVal Tel As String, ByVal Fax As String, ByVal MailId As String) As TrimPurchaseOrder_VendorRow
            Dim rowTrimPurchaseOrder_VendorRow As TrimPurchaseOrder_VendorRow = CType(Me.NewRow,TrimPurchaseOrder_VendorRow)
            Dim columnValuesArray() As Object = New Object() {Supplier, ShCode, Addr1, Addr2, Addr3, Area, City, State, Country, PinCode, Tel, Fax, MailId}
            rowTrimPurchaseOrder_VendorRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrimPurchaseOrder_VendorRow)
            Return rowTrimPurchaseOrder_VendorRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrimPurchaseOrder_VendorDataTable = CType(MyBase.Clone,TrimPurchaseOrder_VendorDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrimPurchaseOrder_VendorDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSupplier = MyBase.Columns("Supplier")
            Me.columnShCode = MyBase.Columns("ShCode")
            Me.columnAddr1 = MyBase.Columns("Addr1")
            Me.columnAddr2 = MyBase.Columns("Addr2")
            Me.columnAddr3 = MyBase.Columns("Addr3")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnPinCode = MyBase.Columns("PinCode")
            Me.columnTel = MyBase.Columns("Tel")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnMailId = MyBase.Columns("MailId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSupplier = New Global.System.Data.DataColumn("Supplier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplier)
            Me.columnShCode = New Global.System.Data.DataColumn("ShCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShCode)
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
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnPinCode = New Global.System.Data.DataColumn("PinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode)
            Me.columnTel = New Global.System.Data.DataColumn("Tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnMailId = New Global.System.Data.DataColumn("MailId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailId)
            Me.columnSupplier.AllowDBNull = false
            Me.columnSupplier.MaxLength = 75
            Me.columnShCode.AllowDBNull = false
            Me.columnShCode.MaxLength = 10
            Me.columnAddr1.AllowDBNull = false
            Me.columnAddr1.MaxLength = 30
            Me.columnAddr2.AllowDBNull = false
            Me.columnAddr2.MaxLength = 30
            Me.columnAddr3.AllowDBNull = false
            Me.columnAddr3.MaxLength = 30
            Me.columnArea.AllowDBNull = false
            Me.columnArea.MaxLength = 30
            Me.columnCity.AllowDBNull = false
            Me.columnCity.MaxLength = 30
            Me.columnState.AllowDBNull = false
            Me.columnState.MaxLength = 30
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 30
            Me.columnPinCode.AllowDBNull = false
            Me.columnPinCode.MaxLength = 15
            Me.columnTel.AllowDBNull = false
            Me.columnTel.MaxLength = 30
            Me.columnFax.AllowDBNull = false
            Me.columnFax.MaxLength = 30
            Me.columnMailId.AllowDBNull = false
            Me.columnMailId.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTrimPurchaseOrder_VendorRow() As TrimPurchaseOrder_VendorRow
            Return CType(Me.NewRow,TrimPurchaseOrder_VendorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrimPurchaseOrder_VendorRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrimPurchaseOrder_VendorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrimPurchaseOrder_VendorRowChangedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_VendorRowChanged(Me, New TrimPurchaseOrder_VendorRowChangeEvent(CType(e.Row,TrimPurchaseOrder_VendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrimPurchaseOrder_VendorRowChangingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_VendorRowChanging(Me, New TrimPurchaseOrder_VendorRowChangeEvent(CType(e.Row,TrimPurchaseOrder_VendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrimPurchaseOrder_VendorRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_VendorRowDeleted(Me, New TrimPurchaseOrder_VendorRowChangeEvent(CType(e.Row,TrimPurchaseOrder_VendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrimPurchaseOrder_VendorRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrimPurchaseOrder_VendorRowDeleting(Me, New TrimPurchaseOrder_VendorRowChangeEvent(CType(e.Row,TrimPurchaseOrder_VendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTrimPurchaseOrder_VendorRow(ByVal row As TrimPurchaseOrder_VendorRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TrimPurchase_DataSet = New TrimPurchase_DataSet()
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
            attribute2.FixedValue = "TrimPurchaseOrder_VendorDataTable"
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
    Public Class TrimPurchaseOrder_CompanyRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrimPurchaseOrder_Company As TrimPurchaseOrder_CompanyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrimPurchaseOrder_Company = CType(Me.Table,TrimPurchaseOrder_CompanyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.CompanyColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShCode() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.ShCodeColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.ShCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr1() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.Addr1Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.Addr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr2() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.Addr2Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.Addr2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr3() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.Addr3Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.Addr3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.AreaColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.CityColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property State() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.StateColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.CountryColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PinCode() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.PinCodeColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.PinCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.TelColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.FaxColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailId() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Company.MailIdColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Company.MailIdColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TrimPurchaseOrder_DeliveryAddressRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrimPurchaseOrder_DeliveryAddress As TrimPurchaseOrder_DeliveryAddressDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrimPurchaseOrder_DeliveryAddress = CType(Me.Table,TrimPurchaseOrder_DeliveryAddressDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Address_Id() As Long
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address_IdColumn),Long)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trim_Po_Id() As Long
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Trim_Po_IdColumn),Long)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Trim_Po_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Address1() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address1Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Address2() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address2Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Address3() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address3Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delivery_Address4() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address4Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Delivery_Address4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Address1() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address1Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Address2() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address2Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Address3() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address3Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bill_Address4() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address4Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Bill_Address4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FinFabric_Po_Id() As Long
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.FinFabric_Po_IdColumn),Long)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.FinFabric_Po_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Yarn_Po_Id() As Long
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Yarn_Po_IdColumn),Long)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_DeliveryAddress.Yarn_Po_IdColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TrimPurchaseOrder_DetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrimPurchaseOrder_Details As TrimPurchaseOrder_DetailsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrimPurchaseOrder_Details = CType(Me.Table,TrimPurchaseOrder_DetailsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trim_PoDetail_Id() As Long
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Details.Trim_PoDetail_IdColumn),Long)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.Trim_PoDetail_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TrimId() As Integer
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Details.TrimIdColumn),Integer)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.TrimIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDesc() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Details.ItemDescColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.ItemDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrimPurchaseOrder_Details.ItSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItSize' in table 'TrimPurchaseOrder_Details' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.ItSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrimPurchaseOrder_Details.ItColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItColor' in table 'TrimPurchaseOrder_Details' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.ItColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrimPurchaseOrder_Details.ItStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItStyle' in table 'TrimPurchaseOrder_Details' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.ItStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PoQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTrimPurchaseOrder_Details.PoQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PoQty' in table 'TrimPurchaseOrder_Details' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.PoQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyUOM() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Details.QtyUOMColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.QtyUOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As Decimal
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Details.RateColumn),Decimal)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RateUOM() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Details.RateUOMColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.RateUOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTrimPurchaseOrder_Details.AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'TrimPurchaseOrder_Details' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrimPurchaseOrder_Details.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'TrimPurchaseOrder_Details' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Details.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItSizeNull() As Boolean
            Return Me.IsNull(Me.tableTrimPurchaseOrder_Details.ItSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItSizeNull()
            Me(Me.tableTrimPurchaseOrder_Details.ItSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItColorNull() As Boolean
            Return Me.IsNull(Me.tableTrimPurchaseOrder_Details.ItColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItColorNull()
            Me(Me.tableTrimPurchaseOrder_Details.ItColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItStyleNull() As Boolean
            Return Me.IsNull(Me.tableTrimPurchaseOrder_Details.ItStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItStyleNull()
            Me(Me.tableTrimPurchaseOrder_Details.ItStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPoQtyNull() As Boolean
            Return Me.IsNull(Me.tableTrimPurchaseOrder_Details.PoQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPoQtyNull()
            Me(Me.tableTrimPurchaseOrder_Details.PoQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableTrimPurchaseOrder_Details.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tableTrimPurchaseOrder_Details.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableTrimPurchaseOrder_Details.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableTrimPurchaseOrder_Details.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TrimPurchaseOrder_StyleRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrimPurchaseOrder_Style As TrimPurchaseOrder_StyleDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrimPurchaseOrder_Style = CType(Me.Table,TrimPurchaseOrder_StyleDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property style() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Style.styleColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Style.styleColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TrimPurchaseOrder_TermsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrimPurchaseOrder_Terms As TrimPurchaseOrder_TermsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrimPurchaseOrder_Terms = CType(Me.Table,TrimPurchaseOrder_TermsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Terms_Template_Id() As Long
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Terms.Terms_Template_IdColumn),Long)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Terms.Terms_Template_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Terms_TemplateName() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Terms.Terms_TemplateNameColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Terms.Terms_TemplateNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Terms_Particulars() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Terms.Terms_ParticularsColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Terms.Terms_ParticularsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Terms_Detail() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Terms.Terms_DetailColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Terms.Terms_DetailColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TrimPurchaseOrder_VendorRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrimPurchaseOrder_Vendor As TrimPurchaseOrder_VendorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrimPurchaseOrder_Vendor = CType(Me.Table,TrimPurchaseOrder_VendorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Supplier() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.SupplierColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.SupplierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShCode() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.ShCodeColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.ShCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr1() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.Addr1Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.Addr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr2() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.Addr2Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.Addr2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Addr3() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.Addr3Column),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.Addr3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.AreaColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.CityColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property State() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.StateColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.CountryColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PinCode() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.PinCodeColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.PinCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.TelColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.FaxColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailId() As String
            Get
                Return CType(Me(Me.tableTrimPurchaseOrder_Vendor.MailIdColumn),String)
            End Get
            Set
                Me(Me.tableTrimPurchaseOrder_Vendor.MailIdColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TrimPurchaseOrder_CompanyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TrimPurchaseOrder_CompanyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TrimPurchaseOrder_CompanyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TrimPurchaseOrder_CompanyRow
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
    Public Class TrimPurchaseOrder_DeliveryAddressRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TrimPurchaseOrder_DeliveryAddressRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TrimPurchaseOrder_DeliveryAddressRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TrimPurchaseOrder_DeliveryAddressRow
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
    Public Class TrimPurchaseOrder_DetailsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TrimPurchaseOrder_DetailsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TrimPurchaseOrder_DetailsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TrimPurchaseOrder_DetailsRow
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
    Public Class TrimPurchaseOrder_StyleRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TrimPurchaseOrder_StyleRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TrimPurchaseOrder_StyleRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TrimPurchaseOrder_StyleRow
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
    Public Class TrimPurchaseOrder_TermsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TrimPurchaseOrder_TermsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TrimPurchaseOrder_TermsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TrimPurchaseOrder_TermsRow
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
    Public Class TrimPurchaseOrder_VendorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TrimPurchaseOrder_VendorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TrimPurchaseOrder_VendorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TrimPurchaseOrder_VendorRow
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
