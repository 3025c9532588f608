Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("GDNReportDs"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class GDNReportDs
    Inherits Global.System.Data.DataSet
    
    Private tableuspFabricGDNREport As uspFabricGDNREportDataTable
    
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
            If (Not (ds.Tables("uspFabricGDNREport")) Is Nothing) Then
                MyBase.Tables.Add(New uspFabricGDNREportDataTable(ds.Tables("uspFabricGDNREport")))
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
    Public ReadOnly Property uspFabricGDNREport As uspFabricGDNREportDataTable
        Get
            Return Me.tableuspFabricGDNREport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations As Global.System.Data.DataRelationCollection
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
        Dim cln As GDNReportDs = CType(MyBase.Clone,GDNReportDs)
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
            If (Not (ds.Tables("uspFabricGDNREport")) Is Nothing) Then
                MyBase.Tables.Add(New uspFabricGDNREportDataTable(ds.Tables("uspFabricGDNREport")))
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
        Me.tableuspFabricGDNREport = CType(MyBase.Tables("uspFabricGDNREport"),uspFabricGDNREportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuspFabricGDNREport) Is Nothing) Then
                Me.tableuspFabricGDNREport.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "GDNReportDs"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/GDNReportDs.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuspFabricGDNREport = New uspFabricGDNREportDataTable()
        MyBase.Tables.Add(Me.tableuspFabricGDNREport)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspFabricGDNREport() As Boolean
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
        Dim ds As GDNReportDs = New GDNReportDs()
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
    
    Public Delegate Sub uspFabricGDNREportRowChangeEventHandler(ByVal sender As Object, ByVal e As uspFabricGDNREportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class uspFabricGDNREportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnGdn_no As Global.System.Data.DataColumn
        
        Private columnGdn_date As Global.System.Data.DataColumn
        
        Private columnFabRecDtlid As Global.System.Data.DataColumn
        
        Private columnFabRecid As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnIssue_Qty As Global.System.Data.DataColumn
        
        Private columnChallan_Ref As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnIpo_No As Global.System.Data.DataColumn
        
        Private columnOrderid As Global.System.Data.DataColumn
        
        Private columnOrderref As Global.System.Data.DataColumn
        
        Private columnModelRef As Global.System.Data.DataColumn
        
        Private columnGSM As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        Private columnColor As Global.System.Data.DataColumn
        
        Private columnQty_Received As Global.System.Data.DataColumn
        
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
        
        Private columnFabComp As Global.System.Data.DataColumn
        
        Private columnUOMDesc As Global.System.Data.DataColumn
        
        Private columnReceiveddate As Global.System.Data.DataColumn
        
        Private columnIssue_To_Style As Global.System.Data.DataColumn
        
        Private columnIssue_To_Ipo As Global.System.Data.DataColumn
        
        Private columnIssue_to As Global.System.Data.DataColumn
        
        Private columnFabricTypeNew As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspFabricGDNREport"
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
        Public ReadOnly Property Gdn_noColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGdn_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Gdn_dateColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGdn_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabRecDtlidColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFabRecDtlid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabRecidColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFabRecid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Issue_QtyColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnIssue_Qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Challan_RefColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnChallan_Ref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StyleColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ipo_NoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnIpo_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderidColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderrefColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModelRefColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnModelRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GSMColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGSM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WidthColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColorColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Qty_ReceivedColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnQty_Received
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Store_NoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnStore_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerGroupColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DivisionColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnDivision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HODColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnHOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeasonColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnSeason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccNameColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAccName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SampleTypeColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnSampleType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricTypeColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabCompColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFabComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOMDescColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnUOMDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiveddateColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiveddate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Issue_To_StyleColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnIssue_To_Style
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Issue_To_IpoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnIssue_To_Ipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Issue_toColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnIssue_to
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricTypeNewColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricTypeNew
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspFabricGDNREportRow
            Get
                Return CType(Me.Rows(index),uspFabricGDNREportRow)
            End Get
        End Property
        
        Public Event uspFabricGDNREportRowChanging As uspFabricGDNREportRowChangeEventHandler
        
        Public Event uspFabricGDNREportRowChanged As uspFabricGDNREportRowChangeEventHandler
        
        Public Event uspFabricGDNREportRowDeleting As uspFabricGDNREportRowChangeEventHandler
        
        Public Event uspFabricGDNREportRowDeleted As uspFabricGDNREportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspFabricGDNREportRow(ByVal row As uspFabricGDNREportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspFabricGDNREportRow( _
                    ByVal Gdn_no As String,  _
                    ByVal Gdn_date As String,  _
                    ByVal FabRecDtlid As String,  _
                    ByVal FabRecid As String,  _
                    ByVal Remarks As String,  _
                    ByVal Issue_Qty As String,  _
                    ByVal Challan_Ref As String,  _
                    ByVal Style As String,  _
                    ByVal Ipo_No As String,  _
                    ByVal Orderid As String,  _
                    ByVal Orderref As String,  _
                    ByVal ModelRef As String,  _
                    ByVal GSM As String,  _
                    ByVal Width As String,  _
                    ByVal Color As String,  _
                    ByVal Qty_Received As String,  _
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
                    ByVal FabComp As String,  _
                    ByVal UOMDesc As String,  _
                    ByVal Receiveddate As String,  _
                    ByVal Issue_To_Style As String,  _
                    ByVal Issue_To_Ipo As String,  _
                    ByVal Issue_to As String,  _
                    ByVal FabricTypeNew As String) As uspFabricGDNREportRow
            Dim rowuspFabricGDNREportRow As uspFabricGDNREportRow = CType(Me.NewRow,uspFabricGDNREportRow)
            Dim columnValuesArray() As Object = New Object() {Gdn_no, Gdn_date, FabRecDtlid, FabRecid, Remarks, Issue_Qty, Challan_Ref, Style, Ipo_No, Orderid, Orderref, ModelRef, GSM, Width, Color, Qty_Received, Store_No, Buyer, BuyerGroup, Division, HOD, Season, AccName, UserName, SampleType, FabricType, FabComp, UOMDesc, Receiveddate, Issue_To_Style, Issue_To_Ipo, Issue_to, FabricTypeNew}
            rowuspFabricGDNREportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuspFabricGDNREportRow)
            Return rowuspFabricGDNREportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uspFabricGDNREportDataTable = CType(MyBase.Clone,uspFabricGDNREportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uspFabricGDNREportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGdn_no = MyBase.Columns("Gdn_no")
            Me.columnGdn_date = MyBase.Columns("Gdn_date")
            Me.columnFabRecDtlid = MyBase.Columns("FabRecDtlid")
            Me.columnFabRecid = MyBase.Columns("FabRecid")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnIssue_Qty = MyBase.Columns("Issue_Qty")
            Me.columnChallan_Ref = MyBase.Columns("Challan_Ref")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnIpo_No = MyBase.Columns("Ipo_No")
            Me.columnOrderid = MyBase.Columns("Orderid")
            Me.columnOrderref = MyBase.Columns("Orderref")
            Me.columnModelRef = MyBase.Columns("ModelRef")
            Me.columnGSM = MyBase.Columns("GSM")
            Me.columnWidth = MyBase.Columns("Width")
            Me.columnColor = MyBase.Columns("Color")
            Me.columnQty_Received = MyBase.Columns("Qty_Received")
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
            Me.columnFabComp = MyBase.Columns("FabComp")
            Me.columnUOMDesc = MyBase.Columns("UOMDesc")
            Me.columnReceiveddate = MyBase.Columns("Receiveddate")
            Me.columnIssue_To_Style = MyBase.Columns("Issue_To_Style")
            Me.columnIssue_To_Ipo = MyBase.Columns("Issue_To_Ipo")
            Me.columnIssue_to = MyBase.Columns("Issue_to")
            Me.columnFabricTypeNew = MyBase.Columns("FabricTypeNew")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGdn_no = New Global.System.Data.DataColumn("Gdn_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGdn_no)
            Me.columnGdn_date = New Global.System.Data.DataColumn("Gdn_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGdn_date)
            Me.columnFabRecDtlid = New Global.System.Data.DataColumn("FabRecDtlid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabRecDtlid)
            Me.columnFabRecid = New Global.System.Data.DataColumn("FabRecid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabRecid)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnIssue_Qty = New Global.System.Data.DataColumn("Issue_Qty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssue_Qty)
            Me.columnChallan_Ref = New Global.System.Data.DataColumn("Challan_Ref", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallan_Ref)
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
            Me.columnGSM = New Global.System.Data.DataColumn("GSM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSM)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnColor = New Global.System.Data.DataColumn("Color", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor)
            Me.columnQty_Received = New Global.System.Data.DataColumn("Qty_Received", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty_Received)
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
            Me.columnFabComp = New Global.System.Data.DataColumn("FabComp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabComp)
            Me.columnUOMDesc = New Global.System.Data.DataColumn("UOMDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOMDesc)
            Me.columnReceiveddate = New Global.System.Data.DataColumn("Receiveddate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiveddate)
            Me.columnIssue_To_Style = New Global.System.Data.DataColumn("Issue_To_Style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssue_To_Style)
            Me.columnIssue_To_Ipo = New Global.System.Data.DataColumn("Issue_To_Ipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssue_To_Ipo)
            Me.columnIssue_to = New Global.System.Data.DataColumn("Issue_to", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssue_to)
            Me.columnFabricTypeNew = New Global.System.Data.DataColumn("FabricTypeNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabricTypeNew)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspFabricGDNREportRow() As uspFabricGDNREportRow
            Return CType(Me.NewRow,uspFabricGDNREportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspFabricGDNREportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspFabricGDNREportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent uspFabricGDNREportRowChanged(Me, New uspFabricGDNREportRowChangeEvent(CType(e.Row,uspFabricGDNREportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent uspFabricGDNREportRowChanging(Me, New uspFabricGDNREportRowChangeEvent(CType(e.Row,uspFabricGDNREportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent uspFabricGDNREportRowDeleted(Me, New uspFabricGDNREportRowChangeEvent(CType(e.Row,uspFabricGDNREportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent uspFabricGDNREportRowDeleting(Me, New uspFabricGDNREportRowChangeEvent(CType(e.Row,uspFabricGDNREportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspFabricGDNREportRow(ByVal row As uspFabricGDNREportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As GDNReportDs = New GDNReportDs()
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
            attribute2.FixedValue = "uspFabricGDNREportDataTable"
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
    Public Class uspFabricGDNREportRow
        Inherits Global.System.Data.DataRow
        
        Private tableuspFabricGDNREport As uspFabricGDNREportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuspFabricGDNREport = CType(Me.Table,uspFabricGDNREportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gdn_no As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Gdn_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gdn_no' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Gdn_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gdn_date As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Gdn_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gdn_date' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Gdn_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabRecDtlid As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.FabRecDtlidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabRecDtlid' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.FabRecDtlidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabRecid As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.FabRecidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabRecid' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.FabRecidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issue_Qty As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Issue_QtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Issue_Qty' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Issue_QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Challan_Ref As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Challan_RefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Challan_Ref' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Challan_RefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.StyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Style' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ipo_No As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Ipo_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ipo_No' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Ipo_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orderid As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.OrderidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orderid' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.OrderidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orderref As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.OrderrefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orderref' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.OrderrefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModelRef As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.ModelRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModelRef' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.ModelRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GSM As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.GSMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSM' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.GSMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Width As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.WidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Width' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.WidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.ColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.ColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty_Received As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Qty_ReceivedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty_Received' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Qty_ReceivedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Store_No As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Store_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Store_No' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Store_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.BuyerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buyer' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerGroup As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.BuyerGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerGroup' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.BuyerGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Division As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.DivisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Division' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.DivisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOD As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.HODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOD' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.HODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Season As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.SeasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Season' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.SeasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccName As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.AccNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccName' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.AccNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SampleType As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.SampleTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SampleType' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.SampleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricType As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.FabricTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricType' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.FabricTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabComp As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.FabCompColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabComp' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.FabCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOMDesc As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.UOMDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOMDesc' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.UOMDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Receiveddate As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.ReceiveddateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Receiveddate' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.ReceiveddateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issue_To_Style As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Issue_To_StyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Issue_To_Style' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Issue_To_StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issue_To_Ipo As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Issue_To_IpoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Issue_To_Ipo' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Issue_To_IpoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issue_to As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.Issue_toColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Issue_to' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.Issue_toColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricTypeNew As String
            Get
                Try 
                    Return CType(Me(Me.tableuspFabricGDNREport.FabricTypeNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricTypeNew' in table 'uspFabricGDNREport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspFabricGDNREport.FabricTypeNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGdn_noNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Gdn_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGdn_noNull()
            Me(Me.tableuspFabricGDNREport.Gdn_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGdn_dateNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Gdn_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGdn_dateNull()
            Me(Me.tableuspFabricGDNREport.Gdn_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabRecDtlidNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.FabRecDtlidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabRecDtlidNull()
            Me(Me.tableuspFabricGDNREport.FabRecDtlidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabRecidNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.FabRecidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabRecidNull()
            Me(Me.tableuspFabricGDNREport.FabRecidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableuspFabricGDNREport.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssue_QtyNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Issue_QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssue_QtyNull()
            Me(Me.tableuspFabricGDNREport.Issue_QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChallan_RefNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Challan_RefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChallan_RefNull()
            Me(Me.tableuspFabricGDNREport.Challan_RefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStyleNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.StyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStyleNull()
            Me(Me.tableuspFabricGDNREport.StyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIpo_NoNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Ipo_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIpo_NoNull()
            Me(Me.tableuspFabricGDNREport.Ipo_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderidNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.OrderidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderidNull()
            Me(Me.tableuspFabricGDNREport.OrderidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderrefNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.OrderrefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderrefNull()
            Me(Me.tableuspFabricGDNREport.OrderrefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModelRefNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.ModelRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModelRefNull()
            Me(Me.tableuspFabricGDNREport.ModelRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGSMNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.GSMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGSMNull()
            Me(Me.tableuspFabricGDNREport.GSMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.WidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWidthNull()
            Me(Me.tableuspFabricGDNREport.WidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColorNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.ColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColorNull()
            Me(Me.tableuspFabricGDNREport.ColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQty_ReceivedNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Qty_ReceivedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQty_ReceivedNull()
            Me(Me.tableuspFabricGDNREport.Qty_ReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStore_NoNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Store_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStore_NoNull()
            Me(Me.tableuspFabricGDNREport.Store_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.BuyerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerNull()
            Me(Me.tableuspFabricGDNREport.BuyerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerGroupNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.BuyerGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerGroupNull()
            Me(Me.tableuspFabricGDNREport.BuyerGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDivisionNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.DivisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDivisionNull()
            Me(Me.tableuspFabricGDNREport.DivisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHODNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.HODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHODNull()
            Me(Me.tableuspFabricGDNREport.HODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeasonNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.SeasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeasonNull()
            Me(Me.tableuspFabricGDNREport.SeasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccNameNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.AccNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccNameNull()
            Me(Me.tableuspFabricGDNREport.AccNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.UserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserNameNull()
            Me(Me.tableuspFabricGDNREport.UserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSampleTypeNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.SampleTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSampleTypeNull()
            Me(Me.tableuspFabricGDNREport.SampleTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricTypeNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.FabricTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricTypeNull()
            Me(Me.tableuspFabricGDNREport.FabricTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabCompNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.FabCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabCompNull()
            Me(Me.tableuspFabricGDNREport.FabCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUOMDescNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.UOMDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUOMDescNull()
            Me(Me.tableuspFabricGDNREport.UOMDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiveddateNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.ReceiveddateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiveddateNull()
            Me(Me.tableuspFabricGDNREport.ReceiveddateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssue_To_StyleNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Issue_To_StyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssue_To_StyleNull()
            Me(Me.tableuspFabricGDNREport.Issue_To_StyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssue_To_IpoNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Issue_To_IpoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssue_To_IpoNull()
            Me(Me.tableuspFabricGDNREport.Issue_To_IpoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssue_toNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.Issue_toColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssue_toNull()
            Me(Me.tableuspFabricGDNREport.Issue_toColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricTypeNewNull() As Boolean
            Return Me.IsNull(Me.tableuspFabricGDNREport.FabricTypeNewColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricTypeNewNull()
            Me(Me.tableuspFabricGDNREport.FabricTypeNewColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspFabricGDNREportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspFabricGDNREportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspFabricGDNREportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As uspFabricGDNREportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
