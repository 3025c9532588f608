'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("FabReceiptPrintDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class FabReceiptPrintDS
    Inherits Global.System.Data.DataSet
    
    Private tableFabricReceiptPrint As FabricReceiptPrintDataTable
    
    Private tableFabricReceiptHeader As FabricReceiptHeaderDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("FabricReceiptPrint")) Is Nothing) Then
                MyBase.Tables.Add(New FabricReceiptPrintDataTable(ds.Tables("FabricReceiptPrint")))
            End If
            If (Not (ds.Tables("FabricReceiptHeader")) Is Nothing) Then
                MyBase.Tables.Add(New FabricReceiptHeaderDataTable(ds.Tables("FabricReceiptHeader")))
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
    Public ReadOnly Property FabricReceiptPrint() As FabricReceiptPrintDataTable
        Get
            Return Me.tableFabricReceiptPrint
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FabricReceiptHeader() As FabricReceiptHeaderDataTable
        Get
            Return Me.tableFabricReceiptHeader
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
        Dim cln As FabReceiptPrintDS = CType(MyBase.Clone,FabReceiptPrintDS)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("FabricReceiptPrint")) Is Nothing) Then
                MyBase.Tables.Add(New FabricReceiptPrintDataTable(ds.Tables("FabricReceiptPrint")))
            End If
            If (Not (ds.Tables("FabricReceiptHeader")) Is Nothing) Then
                MyBase.Tables.Add(New FabricReceiptHeaderDataTable(ds.Tables("FabricReceiptHeader")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tableFabricReceiptPrint = CType(MyBase.Tables("FabricReceiptPrint"),FabricReceiptPrintDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFabricReceiptPrint) Is Nothing) Then
                Me.tableFabricReceiptPrint.InitVars
            End If
        End If
        Me.tableFabricReceiptHeader = CType(MyBase.Tables("FabricReceiptHeader"),FabricReceiptHeaderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFabricReceiptHeader) Is Nothing) Then
                Me.tableFabricReceiptHeader.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "FabReceiptPrintDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/FabReceiptPrintDS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableFabricReceiptPrint = New FabricReceiptPrintDataTable
        MyBase.Tables.Add(Me.tableFabricReceiptPrint)
        Me.tableFabricReceiptHeader = New FabricReceiptHeaderDataTable
        MyBase.Tables.Add(Me.tableFabricReceiptHeader)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFabricReceiptPrint() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFabricReceiptHeader() As Boolean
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
        Dim ds As FabReceiptPrintDS = New FabReceiptPrintDS
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    Public Delegate Sub FabricReceiptPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As FabricReceiptPrintRowChangeEvent)
    
    Public Delegate Sub FabricReceiptHeaderRowChangeEventHandler(ByVal sender As Object, ByVal e As FabricReceiptHeaderRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FabricReceiptPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnChallanRef As Global.System.Data.DataColumn
        
        Private columnGatePass As Global.System.Data.DataColumn
        
        Private columnGrn_no As Global.System.Data.DataColumn
        
        Private columnAccName As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnReceiveddate As Global.System.Data.DataColumn
        
        Private columnGrn_date As Global.System.Data.DataColumn
        
        Private columnBuyerGrp As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnIpo_No As Global.System.Data.DataColumn
        
        Private columnOrderref As Global.System.Data.DataColumn
        
        Private columnModelRef As Global.System.Data.DataColumn
        
        Private columnHOD As Global.System.Data.DataColumn
        
        Private columnFabricType As Global.System.Data.DataColumn
        
        Private columnGSM As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        Private columnColor As Global.System.Data.DataColumn
        
        Private columnNoofRoll As Global.System.Data.DataColumn
        
        Private columnQty_Received As Global.System.Data.DataColumn
        
        Private columnRate As Global.System.Data.DataColumn
        
        Private columnStore_No As Global.System.Data.DataColumn
        
        Private columnBuyer As Global.System.Data.DataColumn
        
        Private columnBuyerGroupName As Global.System.Data.DataColumn
        
        Private columnDivision As Global.System.Data.DataColumn
        
        Private columnFabComp As Global.System.Data.DataColumn
        
        Private columnUOMDesc As Global.System.Data.DataColumn
        
        Private columnSeason As Global.System.Data.DataColumn
        
        Private columnSampleType As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnSwatImage As Global.System.Data.DataColumn
        
        Private columnImgChk As Global.System.Data.DataColumn
        
        Private columnFabricQuality As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FabricReceiptPrint"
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
        Public ReadOnly Property ChallanRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GatePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGatePass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grn_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrn_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiveddateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiveddate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grn_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrn_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuyerGrpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerGrp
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
        Public ReadOnly Property HODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricType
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
        Public ReadOnly Property NoofRollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoofRoll
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Qty_ReceivedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty_Received
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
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
        Public ReadOnly Property BuyerGroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuyerGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DivisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivision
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
        Public ReadOnly Property SeasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SampleTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSampleType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SwatImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSwatImage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImgChkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImgChk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricQualityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricQuality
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As FabricReceiptPrintRow
            Get
                Return CType(Me.Rows(index),FabricReceiptPrintRow)
            End Get
        End Property
        
        Public Event FabricReceiptPrintRowChanging As FabricReceiptPrintRowChangeEventHandler
        
        Public Event FabricReceiptPrintRowChanged As FabricReceiptPrintRowChangeEventHandler
        
        Public Event FabricReceiptPrintRowDeleting As FabricReceiptPrintRowChangeEventHandler
        
        Public Event FabricReceiptPrintRowDeleted As FabricReceiptPrintRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFabricReceiptPrintRow(ByVal row As FabricReceiptPrintRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFabricReceiptPrintRow( _
                    ByVal ChallanRef As String,  _
                    ByVal GatePass As String,  _
                    ByVal Grn_no As String,  _
                    ByVal AccName As String,  _
                    ByVal Company As String,  _
                    ByVal Receiveddate As String,  _
                    ByVal Grn_date As String,  _
                    ByVal BuyerGrp As String,  _
                    ByVal Style As String,  _
                    ByVal Ipo_No As String,  _
                    ByVal Orderref As String,  _
                    ByVal ModelRef As String,  _
                    ByVal HOD As String,  _
                    ByVal FabricType As String,  _
                    ByVal GSM As String,  _
                    ByVal Width As String,  _
                    ByVal Color As String,  _
                    ByVal NoofRoll As String,  _
                    ByVal Qty_Received As String,  _
                    ByVal Rate As String,  _
                    ByVal Store_No As String,  _
                    ByVal Buyer As String,  _
                    ByVal BuyerGroupName As String,  _
                    ByVal Division As String,  _
                    ByVal FabComp As String,  _
                    ByVal UOMDesc As String,  _
                    ByVal Season As String,  _
                    ByVal SampleType As String,  _
                    ByVal Remarks As String,  _
                    ByVal SwatImage As String,  _
                    ByVal ImgChk As String,  _
                    ByVal FabricQuality As String) As FabricReceiptPrintRow
            Dim rowFabricReceiptPrintRow As FabricReceiptPrintRow = CType(Me.NewRow,FabricReceiptPrintRow)
            Dim columnValuesArray() As Object = New Object() {ChallanRef, GatePass, Grn_no, AccName, Company, Receiveddate, Grn_date, BuyerGrp, Style, Ipo_No, Orderref, ModelRef, HOD, FabricType, GSM, Width, Color, NoofRoll, Qty_Received, Rate, Store_No, Buyer, BuyerGroupName, Division, FabComp, UOMDesc, Season, SampleType, Remarks, SwatImage, ImgChk, FabricQuality}
            rowFabricReceiptPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFabricReceiptPrintRow)
            Return rowFabricReceiptPrintRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FabricReceiptPrintDataTable = CType(MyBase.Clone,FabricReceiptPrintDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FabricReceiptPrintDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnChallanRef = MyBase.Columns("ChallanRef")
            Me.columnGatePass = MyBase.Columns("GatePass")
            Me.columnGrn_no = MyBase.Columns("Grn_no")
            Me.columnAccName = MyBase.Columns("AccName")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnReceiveddate = MyBase.Columns("Receiveddate")
            Me.columnGrn_date = MyBase.Columns("Grn_date")
            Me.columnBuyerGrp = MyBase.Columns("BuyerGrp")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnIpo_No = MyBase.Columns("Ipo_No")
            Me.columnOrderref = MyBase.Columns("Orderref")
            Me.columnModelRef = MyBase.Columns("ModelRef")
            Me.columnHOD = MyBase.Columns("HOD")
            Me.columnFabricType = MyBase.Columns("FabricType")
            Me.columnGSM = MyBase.Columns("GSM")
            Me.columnWidth = MyBase.Columns("Width")
            Me.columnColor = MyBase.Columns("Color")
            Me.columnNoofRoll = MyBase.Columns("NoofRoll")
            Me.columnQty_Received = MyBase.Columns("Qty_Received")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnStore_No = MyBase.Columns("Store_No")
            Me.columnBuyer = MyBase.Columns("Buyer")
            Me.columnBuyerGroupName = MyBase.Columns("BuyerGroupName")
            Me.columnDivision = MyBase.Columns("Division")
            Me.columnFabComp = MyBase.Columns("FabComp")
            Me.columnUOMDesc = MyBase.Columns("UOMDesc")
            Me.columnSeason = MyBase.Columns("Season")
            Me.columnSampleType = MyBase.Columns("SampleType")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnSwatImage = MyBase.Columns("SwatImage")
            Me.columnImgChk = MyBase.Columns("ImgChk")
            Me.columnFabricQuality = MyBase.Columns("FabricQuality")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnChallanRef = New Global.System.Data.DataColumn("ChallanRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanRef)
            Me.columnGatePass = New Global.System.Data.DataColumn("GatePass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGatePass)
            Me.columnGrn_no = New Global.System.Data.DataColumn("Grn_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrn_no)
            Me.columnAccName = New Global.System.Data.DataColumn("AccName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccName)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnReceiveddate = New Global.System.Data.DataColumn("Receiveddate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiveddate)
            Me.columnGrn_date = New Global.System.Data.DataColumn("Grn_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrn_date)
            Me.columnBuyerGrp = New Global.System.Data.DataColumn("BuyerGrp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerGrp)
            Me.columnStyle = New Global.System.Data.DataColumn("Style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyle)
            Me.columnIpo_No = New Global.System.Data.DataColumn("Ipo_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIpo_No)
            Me.columnOrderref = New Global.System.Data.DataColumn("Orderref", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderref)
            Me.columnModelRef = New Global.System.Data.DataColumn("ModelRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelRef)
            Me.columnHOD = New Global.System.Data.DataColumn("HOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOD)
            Me.columnFabricType = New Global.System.Data.DataColumn("FabricType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabricType)
            Me.columnGSM = New Global.System.Data.DataColumn("GSM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSM)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnColor = New Global.System.Data.DataColumn("Color", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor)
            Me.columnNoofRoll = New Global.System.Data.DataColumn("NoofRoll", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoofRoll)
            Me.columnQty_Received = New Global.System.Data.DataColumn("Qty_Received", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty_Received)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnStore_No = New Global.System.Data.DataColumn("Store_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStore_No)
            Me.columnBuyer = New Global.System.Data.DataColumn("Buyer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyer)
            Me.columnBuyerGroupName = New Global.System.Data.DataColumn("BuyerGroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuyerGroupName)
            Me.columnDivision = New Global.System.Data.DataColumn("Division", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDivision)
            Me.columnFabComp = New Global.System.Data.DataColumn("FabComp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabComp)
            Me.columnUOMDesc = New Global.System.Data.DataColumn("UOMDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOMDesc)
            Me.columnSeason = New Global.System.Data.DataColumn("Season", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeason)
            Me.columnSampleType = New Global.System.Data.DataColumn("SampleType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSampleType)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnSwatImage = New Global.System.Data.DataColumn("SwatImage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSwatImage)
            Me.columnImgChk = New Global.System.Data.DataColumn("ImgChk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImgChk)
            Me.columnFabricQuality = New Global.System.Data.DataColumn("FabricQuality", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabricQuality)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFabricReceiptPrintRow() As FabricReceiptPrintRow
            Return CType(Me.NewRow,FabricReceiptPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FabricReceiptPrintRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FabricReceiptPrintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FabricReceiptPrintRowChanged(Me, New FabricReceiptPrintRowChangeEvent(CType(e.Row,FabricReceiptPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FabricReceiptPrintRowChanging(Me, New FabricReceiptPrintRowChangeEvent(CType(e.Row,FabricReceiptPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FabricReceiptPrintRowDeleted(Me, New FabricReceiptPrintRowChangeEvent(CType(e.Row,FabricReceiptPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FabricReceiptPrintRowDeleting(Me, New FabricReceiptPrintRowChangeEvent(CType(e.Row,FabricReceiptPrintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFabricReceiptPrintRow(ByVal row As FabricReceiptPrintRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As FabReceiptPrintDS = New FabReceiptPrintDS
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
            attribute2.FixedValue = "FabricReceiptPrintDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FabricReceiptHeaderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnChallanRef As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnGatePass As Global.System.Data.DataColumn
        
        Private columnChallanDate As Global.System.Data.DataColumn
        
        Private columnGrn_no As Global.System.Data.DataColumn
        
        Private columnGRNDate As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnCmAdd1 As Global.System.Data.DataColumn
        
        Private columncmAdd2 As Global.System.Data.DataColumn
        
        Private columncmAdd3 As Global.System.Data.DataColumn
        
        Private columncmPincode As Global.System.Data.DataColumn
        
        Private columncmWebsite As Global.System.Data.DataColumn
        
        Private columncmTel As Global.System.Data.DataColumn
        
        Private columnAccName As Global.System.Data.DataColumn
        
        Private columnSAdd1 As Global.System.Data.DataColumn
        
        Private columnSAdd2 As Global.System.Data.DataColumn
        
        Private columnSAdd3 As Global.System.Data.DataColumn
        
        Private columnSArea As Global.System.Data.DataColumn
        
        Private columnSCity As Global.System.Data.DataColumn
        
        Private columnSState As Global.System.Data.DataColumn
        
        Private columnSCountry As Global.System.Data.DataColumn
        
        Private columnSpinCode As Global.System.Data.DataColumn
        
        Private columnSTel As Global.System.Data.DataColumn
        
        Private columnSwebSite As Global.System.Data.DataColumn
        
        Private columnSAreaCode As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columncmArea As Global.System.Data.DataColumn
        
        Private columncmCity As Global.System.Data.DataColumn
        
        Private columncmState As Global.System.Data.DataColumn
        
        Private columncmCountry As Global.System.Data.DataColumn
        
        Private columncmMailId As Global.System.Data.DataColumn
        
        Private columnSMailId As Global.System.Data.DataColumn
        
        Private columnColumn7 As Global.System.Data.DataColumn
        
        Private columnColumn8 As Global.System.Data.DataColumn
        
        Private columnColumn9 As Global.System.Data.DataColumn
        
        Private columnColumn1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FabricReceiptHeader"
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
        Public ReadOnly Property ChallanRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GatePassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGatePass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChallanDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grn_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrn_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRNDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRNDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CmAdd1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCmAdd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmAdd2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncmAdd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmAdd3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncmAdd3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmPincodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmPincode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmWebsite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmTelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmTel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAdd1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAdd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAdd2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAdd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAdd3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAdd3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SCountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SpinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SwebSiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSwebSite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAreaCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAreaCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmCountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cmMailIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmMailId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SMailIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSMailId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Column7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Column8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Column9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Column1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumn1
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As FabricReceiptHeaderRow
            Get
                Return CType(Me.Rows(index),FabricReceiptHeaderRow)
            End Get
        End Property
        
        Public Event FabricReceiptHeaderRowChanging As FabricReceiptHeaderRowChangeEventHandler
        
        Public Event FabricReceiptHeaderRowChanged As FabricReceiptHeaderRowChangeEventHandler
        
        Public Event FabricReceiptHeaderRowDeleting As FabricReceiptHeaderRowChangeEventHandler
        
        Public Event FabricReceiptHeaderRowDeleted As FabricReceiptHeaderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFabricReceiptHeaderRow(ByVal row As FabricReceiptHeaderRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFabricReceiptHeaderRow( _
                    ByVal ChallanRef As String,  _
                    ByVal Remarks As String,  _
                    ByVal GatePass As String,  _
                    ByVal ChallanDate As String,  _
                    ByVal Grn_no As String,  _
                    ByVal GRNDate As String,  _
                    ByVal Company As String,  _
                    ByVal CmAdd1 As String,  _
                    ByVal cmAdd2 As String,  _
                    ByVal cmAdd3 As String,  _
                    ByVal cmPincode As String,  _
                    ByVal cmWebsite As String,  _
                    ByVal cmTel As String,  _
                    ByVal AccName As String,  _
                    ByVal SAdd1 As String,  _
                    ByVal SAdd2 As String,  _
                    ByVal SAdd3 As String,  _
                    ByVal SArea As String,  _
                    ByVal SCity As String,  _
                    ByVal SState As String,  _
                    ByVal SCountry As String,  _
                    ByVal SpinCode As String,  _
                    ByVal STel As String,  _
                    ByVal SwebSite As String,  _
                    ByVal SAreaCode As String,  _
                    ByVal UserName As String,  _
                    ByVal cmArea As String,  _
                    ByVal cmCity As String,  _
                    ByVal cmState As String,  _
                    ByVal cmCountry As String,  _
                    ByVal cmMailId As String,  _
                    ByVal SMailId As String,  _
                    ByVal Column7 As String,  _
                    ByVal Column8 As String,  _
                    ByVal Column9 As String,  _
                    ByVal Column1 As String) As FabricReceiptHeaderRow
            Dim rowFabricReceiptHeaderRow As FabricReceiptHeaderRow = CType(Me.NewRow,FabricReceiptHeaderRow)
            Dim columnValuesArray() As Object = New Object() {ChallanRef, Remarks, GatePass, ChallanDate, Grn_no, GRNDate, Company, CmAdd1, cmAdd2, cmAdd3, cmPincode, cmWebsite, cmTel, AccName, SAdd1, SAdd2, SAdd3, SArea, SCity, SState, SCountry, SpinCode, STel, SwebSite, SAreaCode, UserName, cmArea, cmCity, cmState, cmCountry, cmMailId, SMailId, Column7, Column8, Column9, Column1}
            rowFabricReceiptHeaderRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFabricReceiptHeaderRow)
            Return rowFabricReceiptHeaderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FabricReceiptHeaderDataTable = CType(MyBase.Clone,FabricReceiptHeaderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FabricReceiptHeaderDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnChallanRef = MyBase.Columns("ChallanRef")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnGatePass = MyBase.Columns("GatePass")
            Me.columnChallanDate = MyBase.Columns("ChallanDate")
            Me.columnGrn_no = MyBase.Columns("Grn_no")
            Me.columnGRNDate = MyBase.Columns("GRNDate")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnCmAdd1 = MyBase.Columns("CmAdd1")
            Me.columncmAdd2 = MyBase.Columns("cmAdd2")
            Me.columncmAdd3 = MyBase.Columns("cmAdd3")
            Me.columncmPincode = MyBase.Columns("cmPincode")
            Me.columncmWebsite = MyBase.Columns("cmWebsite")
            Me.columncmTel = MyBase.Columns("cmTel")
            Me.columnAccName = MyBase.Columns("AccName")
            Me.columnSAdd1 = MyBase.Columns("SAdd1")
            Me.columnSAdd2 = MyBase.Columns("SAdd2")
            Me.columnSAdd3 = MyBase.Columns("SAdd3")
            Me.columnSArea = MyBase.Columns("SArea")
            Me.columnSCity = MyBase.Columns("SCity")
            Me.columnSState = MyBase.Columns("SState")
            Me.columnSCountry = MyBase.Columns("SCountry")
            Me.columnSpinCode = MyBase.Columns("SpinCode")
            Me.columnSTel = MyBase.Columns("STel")
            Me.columnSwebSite = MyBase.Columns("SwebSite")
            Me.columnSAreaCode = MyBase.Columns("SAreaCode")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columncmArea = MyBase.Columns("cmArea")
            Me.columncmCity = MyBase.Columns("cmCity")
            Me.columncmState = MyBase.Columns("cmState")
            Me.columncmCountry = MyBase.Columns("cmCountry")
            Me.columncmMailId = MyBase.Columns("cmMailId")
            Me.columnSMailId = MyBase.Columns("SMailId")
            Me.columnColumn7 = MyBase.Columns("Column7")
            Me.columnColumn8 = MyBase.Columns("Column8")
            Me.columnColumn9 = MyBase.Columns("Column9")
            Me.columnColumn1 = MyBase.Columns("Column1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnChallanRef = New Global.System.Data.DataColumn("ChallanRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanRef)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnGatePass = New Global.System.Data.DataColumn("GatePass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGatePass)
            Me.columnChallanDate = New Global.System.Data.DataColumn("ChallanDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanDate)
            Me.columnGrn_no = New Global.System.Data.DataColumn("Grn_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrn_no)
            Me.columnGRNDate = New Global.System.Data.DataColumn("GRNDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRNDate)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnCmAdd1 = New Global.System.Data.DataColumn("CmAdd1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCmAdd1)
            Me.columncmAdd2 = New Global.System.Data.DataColumn("cmAdd2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmAdd2)
            Me.columncmAdd3 = New Global.System.Data.DataColumn("cmAdd3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmAdd3)
            Me.columncmPincode = New Global.System.Data.DataColumn("cmPincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmPincode)
            Me.columncmWebsite = New Global.System.Data.DataColumn("cmWebsite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmWebsite)
            Me.columncmTel = New Global.System.Data.DataColumn("cmTel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmTel)
            Me.columnAccName = New Global.System.Data.DataColumn("AccName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccName)
            Me.columnSAdd1 = New Global.System.Data.DataColumn("SAdd1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAdd1)
            Me.columnSAdd2 = New Global.System.Data.DataColumn("SAdd2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAdd2)
            Me.columnSAdd3 = New Global.System.Data.DataColumn("SAdd3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAdd3)
            Me.columnSArea = New Global.System.Data.DataColumn("SArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSArea)
            Me.columnSCity = New Global.System.Data.DataColumn("SCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCity)
            Me.columnSState = New Global.System.Data.DataColumn("SState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSState)
            Me.columnSCountry = New Global.System.Data.DataColumn("SCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCountry)
            Me.columnSpinCode = New Global.System.Data.DataColumn("SpinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpinCode)
            Me.columnSTel = New Global.System.Data.DataColumn("STel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTel)
            Me.columnSwebSite = New Global.System.Data.DataColumn("SwebSite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSwebSite)
            Me.columnSAreaCode = New Global.System.Data.DataColumn("SAreaCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAreaCode)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columncmArea = New Global.System.Data.DataColumn("cmArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmArea)
            Me.columncmCity = New Global.System.Data.DataColumn("cmCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmCity)
            Me.columncmState = New Global.System.Data.DataColumn("cmState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmState)
            Me.columncmCountry = New Global.System.Data.DataColumn("cmCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmCountry)
            Me.columncmMailId = New Global.System.Data.DataColumn("cmMailId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncmMailId)
            Me.columnSMailId = New Global.System.Data.DataColumn("SMailId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMailId)
            Me.columnColumn7 = New Global.System.Data.DataColumn("Column7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn7)
            Me.columnColumn8 = New Global.System.Data.DataColumn("Column8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn8)
            Me.columnColumn9 = New Global.System.Data.DataColumn("Column9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn9)
            Me.columnColumn1 = New Global.System.Data.DataColumn("Column1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumn1)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFabricReceiptHeaderRow() As FabricReceiptHeaderRow
            Return CType(Me.NewRow,FabricReceiptHeaderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FabricReceiptHeaderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FabricReceiptHeaderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FabricReceiptHeaderRowChanged(Me, New FabricReceiptHeaderRowChangeEvent(CType(e.Row,FabricReceiptHeaderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FabricReceiptHeaderRowChanging(Me, New FabricReceiptHeaderRowChangeEvent(CType(e.Row,FabricReceiptHeaderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FabricReceiptHeaderRowDeleted(Me, New FabricReceiptHeaderRowChangeEvent(CType(e.Row,FabricReceiptHeaderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FabricReceiptHeaderRowDeleting(Me, New FabricReceiptHeaderRowChangeEvent(CType(e.Row,FabricReceiptHeaderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFabricReceiptHeaderRow(ByVal row As FabricReceiptHeaderRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As FabReceiptPrintDS = New FabReceiptPrintDS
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
            attribute2.FixedValue = "FabricReceiptHeaderDataTable"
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
    Partial Public Class FabricReceiptPrintRow
        Inherits Global.System.Data.DataRow
        
        Private tableFabricReceiptPrint As FabricReceiptPrintDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFabricReceiptPrint = CType(Me.Table,FabricReceiptPrintDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChallanRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.ChallanRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChallanRef' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.ChallanRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GatePass() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.GatePassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GatePass' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.GatePassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grn_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.Grn_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grn_no' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.Grn_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccName() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.AccNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccName' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.AccNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.CompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Receiveddate() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.ReceiveddateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Receiveddate' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.ReceiveddateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grn_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.Grn_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grn_date' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.Grn_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerGrp() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.BuyerGrpColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerGrp' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.BuyerGrpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.StyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Style' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ipo_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.Ipo_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ipo_No' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.Ipo_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orderref() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.OrderrefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orderref' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.OrderrefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModelRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.ModelRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModelRef' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.ModelRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.HODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOD' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.HODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricType() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.FabricTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricType' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.FabricTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GSM() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.GSMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSM' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.GSMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Width() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.WidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Width' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.WidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.ColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.ColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoofRoll() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.NoofRollColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NoofRoll' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.NoofRollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty_Received() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.Qty_ReceivedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty_Received' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.Qty_ReceivedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.RateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rate' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Store_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.Store_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Store_No' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.Store_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buyer() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.BuyerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buyer' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.BuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyerGroupName() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.BuyerGroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuyerGroupName' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.BuyerGroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Division() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.DivisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Division' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.DivisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabComp() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.FabCompColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabComp' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.FabCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOMDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.UOMDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOMDesc' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.UOMDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Season() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.SeasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Season' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.SeasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SampleType() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.SampleTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SampleType' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.SampleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SwatImage() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.SwatImageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SwatImage' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.SwatImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImgChk() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.ImgChkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImgChk' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.ImgChkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricQuality() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptPrint.FabricQualityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricQuality' in table 'FabricReceiptPrint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptPrint.FabricQualityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChallanRefNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.ChallanRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChallanRefNull()
            Me(Me.tableFabricReceiptPrint.ChallanRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGatePassNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.GatePassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGatePassNull()
            Me(Me.tableFabricReceiptPrint.GatePassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrn_noNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.Grn_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrn_noNull()
            Me(Me.tableFabricReceiptPrint.Grn_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccNameNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.AccNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccNameNull()
            Me(Me.tableFabricReceiptPrint.AccNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableFabricReceiptPrint.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiveddateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.ReceiveddateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiveddateNull()
            Me(Me.tableFabricReceiptPrint.ReceiveddateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrn_dateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.Grn_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrn_dateNull()
            Me(Me.tableFabricReceiptPrint.Grn_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerGrpNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.BuyerGrpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerGrpNull()
            Me(Me.tableFabricReceiptPrint.BuyerGrpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStyleNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.StyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStyleNull()
            Me(Me.tableFabricReceiptPrint.StyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIpo_NoNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.Ipo_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIpo_NoNull()
            Me(Me.tableFabricReceiptPrint.Ipo_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderrefNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.OrderrefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderrefNull()
            Me(Me.tableFabricReceiptPrint.OrderrefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModelRefNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.ModelRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModelRefNull()
            Me(Me.tableFabricReceiptPrint.ModelRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHODNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.HODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHODNull()
            Me(Me.tableFabricReceiptPrint.HODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricTypeNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.FabricTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricTypeNull()
            Me(Me.tableFabricReceiptPrint.FabricTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGSMNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.GSMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGSMNull()
            Me(Me.tableFabricReceiptPrint.GSMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.WidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWidthNull()
            Me(Me.tableFabricReceiptPrint.WidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColorNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.ColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColorNull()
            Me(Me.tableFabricReceiptPrint.ColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoofRollNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.NoofRollColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoofRollNull()
            Me(Me.tableFabricReceiptPrint.NoofRollColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQty_ReceivedNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.Qty_ReceivedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQty_ReceivedNull()
            Me(Me.tableFabricReceiptPrint.Qty_ReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.RateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRateNull()
            Me(Me.tableFabricReceiptPrint.RateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStore_NoNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.Store_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStore_NoNull()
            Me(Me.tableFabricReceiptPrint.Store_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.BuyerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerNull()
            Me(Me.tableFabricReceiptPrint.BuyerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuyerGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.BuyerGroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuyerGroupNameNull()
            Me(Me.tableFabricReceiptPrint.BuyerGroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDivisionNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.DivisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDivisionNull()
            Me(Me.tableFabricReceiptPrint.DivisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabCompNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.FabCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabCompNull()
            Me(Me.tableFabricReceiptPrint.FabCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUOMDescNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.UOMDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUOMDescNull()
            Me(Me.tableFabricReceiptPrint.UOMDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeasonNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.SeasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeasonNull()
            Me(Me.tableFabricReceiptPrint.SeasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSampleTypeNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.SampleTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSampleTypeNull()
            Me(Me.tableFabricReceiptPrint.SampleTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableFabricReceiptPrint.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSwatImageNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.SwatImageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSwatImageNull()
            Me(Me.tableFabricReceiptPrint.SwatImageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImgChkNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.ImgChkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImgChkNull()
            Me(Me.tableFabricReceiptPrint.ImgChkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricQualityNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptPrint.FabricQualityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricQualityNull()
            Me(Me.tableFabricReceiptPrint.FabricQualityColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FabricReceiptHeaderRow
        Inherits Global.System.Data.DataRow
        
        Private tableFabricReceiptHeader As FabricReceiptHeaderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFabricReceiptHeader = CType(Me.Table,FabricReceiptHeaderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChallanRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.ChallanRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChallanRef' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.ChallanRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GatePass() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.GatePassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GatePass' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.GatePassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChallanDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.ChallanDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChallanDate' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.ChallanDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grn_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.Grn_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grn_no' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.Grn_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRNDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.GRNDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GRNDate' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.GRNDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.CompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CmAdd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.CmAdd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CmAdd1' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.CmAdd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmAdd2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmAdd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmAdd2' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmAdd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmAdd3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmAdd3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmAdd3' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmAdd3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmPincode() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmPincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmPincode' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmPincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmWebsite() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmWebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmWebsite' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmWebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmTel() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmTelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmTel' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmTelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccName() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.AccNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccName' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.AccNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAdd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SAdd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAdd1' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SAdd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAdd2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SAdd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAdd2' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SAdd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAdd3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SAdd3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAdd3' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SAdd3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SArea' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SCity' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SState() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SState' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCountry() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SCountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SCountry' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SCountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SpinCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SpinCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpinCode' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SpinCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STel() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.STelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STel' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.STelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SwebSite() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SwebSiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SwebSite' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SwebSiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAreaCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SAreaCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAreaCode' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SAreaCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmArea' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmCity' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmState() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmState' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmCountry() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmCountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmCountry' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmCountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cmMailId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.cmMailIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmMailId' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.cmMailIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SMailId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.SMailIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SMailId' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.SMailIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Column7() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.Column7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column7' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.Column7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Column8() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.Column8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column8' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.Column8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Column9() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.Column9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column9' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.Column9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Column1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFabricReceiptHeader.Column1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column1' in table 'FabricReceiptHeader' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFabricReceiptHeader.Column1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChallanRefNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.ChallanRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChallanRefNull()
            Me(Me.tableFabricReceiptHeader.ChallanRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableFabricReceiptHeader.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGatePassNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.GatePassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGatePassNull()
            Me(Me.tableFabricReceiptHeader.GatePassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChallanDateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.ChallanDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChallanDateNull()
            Me(Me.tableFabricReceiptHeader.ChallanDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrn_noNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.Grn_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrn_noNull()
            Me(Me.tableFabricReceiptHeader.Grn_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGRNDateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.GRNDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGRNDateNull()
            Me(Me.tableFabricReceiptHeader.GRNDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableFabricReceiptHeader.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCmAdd1Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.CmAdd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCmAdd1Null()
            Me(Me.tableFabricReceiptHeader.CmAdd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmAdd2Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmAdd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmAdd2Null()
            Me(Me.tableFabricReceiptHeader.cmAdd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmAdd3Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmAdd3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmAdd3Null()
            Me(Me.tableFabricReceiptHeader.cmAdd3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmPincodeNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmPincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmPincodeNull()
            Me(Me.tableFabricReceiptHeader.cmPincodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmWebsiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmWebsiteNull()
            Me(Me.tableFabricReceiptHeader.cmWebsiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmTelNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmTelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmTelNull()
            Me(Me.tableFabricReceiptHeader.cmTelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccNameNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.AccNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccNameNull()
            Me(Me.tableFabricReceiptHeader.AccNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAdd1Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SAdd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAdd1Null()
            Me(Me.tableFabricReceiptHeader.SAdd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAdd2Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SAdd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAdd2Null()
            Me(Me.tableFabricReceiptHeader.SAdd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAdd3Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SAdd3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAdd3Null()
            Me(Me.tableFabricReceiptHeader.SAdd3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAreaNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAreaNull()
            Me(Me.tableFabricReceiptHeader.SAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSCityNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSCityNull()
            Me(Me.tableFabricReceiptHeader.SCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSStateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSStateNull()
            Me(Me.tableFabricReceiptHeader.SStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSCountryNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SCountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSCountryNull()
            Me(Me.tableFabricReceiptHeader.SCountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSpinCodeNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SpinCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSpinCodeNull()
            Me(Me.tableFabricReceiptHeader.SpinCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTelNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.STelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTelNull()
            Me(Me.tableFabricReceiptHeader.STelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSwebSiteNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SwebSiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSwebSiteNull()
            Me(Me.tableFabricReceiptHeader.SwebSiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAreaCodeNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SAreaCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAreaCodeNull()
            Me(Me.tableFabricReceiptHeader.SAreaCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.UserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserNameNull()
            Me(Me.tableFabricReceiptHeader.UserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmAreaNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmAreaNull()
            Me(Me.tableFabricReceiptHeader.cmAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmCityNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmCityNull()
            Me(Me.tableFabricReceiptHeader.cmCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmStateNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmStateNull()
            Me(Me.tableFabricReceiptHeader.cmStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmCountryNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmCountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmCountryNull()
            Me(Me.tableFabricReceiptHeader.cmCountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscmMailIdNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.cmMailIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcmMailIdNull()
            Me(Me.tableFabricReceiptHeader.cmMailIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSMailIdNull() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.SMailIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSMailIdNull()
            Me(Me.tableFabricReceiptHeader.SMailIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColumn7Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.Column7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColumn7Null()
            Me(Me.tableFabricReceiptHeader.Column7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColumn8Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.Column8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColumn8Null()
            Me(Me.tableFabricReceiptHeader.Column8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColumn9Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.Column9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColumn9Null()
            Me(Me.tableFabricReceiptHeader.Column9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColumn1Null() As Boolean
            Return Me.IsNull(Me.tableFabricReceiptHeader.Column1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColumn1Null()
            Me(Me.tableFabricReceiptHeader.Column1Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FabricReceiptPrintRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FabricReceiptPrintRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FabricReceiptPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FabricReceiptPrintRow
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
    Public Class FabricReceiptHeaderRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FabricReceiptHeaderRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FabricReceiptHeaderRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FabricReceiptHeaderRow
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
