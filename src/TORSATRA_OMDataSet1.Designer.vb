Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TORSATRA_OMDataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class TORSATRA_OMDataSet1
    Inherits Global.System.Data.DataSet
    
    Private tableSampleStatusRdlcReport As SampleStatusRdlcReportDataTable
    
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
            If (Not (ds.Tables("SampleStatusRdlcReport")) Is Nothing) Then
                MyBase.Tables.Add(New SampleStatusRdlcReportDataTable(ds.Tables("SampleStatusRdlcReport")))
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
    Public ReadOnly Property SampleStatusRdlcReport() As SampleStatusRdlcReportDataTable
        Get
            Return Me.tableSampleStatusRdlcReport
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
        Dim cln As TORSATRA_OMDataSet1 = CType(MyBase.Clone,TORSATRA_OMDataSet1)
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
            If (Not (ds.Tables("SampleStatusRdlcReport")) Is Nothing) Then
                MyBase.Tables.Add(New SampleStatusRdlcReportDataTable(ds.Tables("SampleStatusRdlcReport")))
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
        Me.tableSampleStatusRdlcReport = CType(MyBase.Tables("SampleStatusRdlcReport"),SampleStatusRdlcReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSampleStatusRdlcReport) Is Nothing) Then
                Me.tableSampleStatusRdlcReport.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TORSATRA_OMDataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TORSATRA_OMDataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSampleStatusRdlcReport = New SampleStatusRdlcReportDataTable()
        MyBase.Tables.Add(Me.tableSampleStatusRdlcReport)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSampleStatusRdlcReport() As Boolean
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
        Dim ds As TORSATRA_OMDataSet1 = New TORSATRA_OMDataSet1()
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
    
    Public Delegate Sub SampleStatusRdlcReportRowChangeEventHandler(ByVal sender As Object, ByVal e As SampleStatusRdlcReportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SampleStatusRdlcReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSAMPNO As Global.System.Data.DataColumn
        
        Private columnBUYER As Global.System.Data.DataColumn
        
        Private columnPROGRAMREF As Global.System.Data.DataColumn
        
        Private columnSTYLE As Global.System.Data.DataColumn
        
        Private columnCADRCDDATE As Global.System.Data.DataColumn
        
        Private columnORIGINALSAMPLERECEIPTDATE As Global.System.Data.DataColumn
        
        Private columnFABRICDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnFABRICORIGIN As Global.System.Data.DataColumn
        
        Private columnFACTORY As Global.System.Data.DataColumn
        
        Private columnFABRICRCDTARGETDATE As Global.System.Data.DataColumn
        
        Private columnFABRICRCDDATE As Global.System.Data.DataColumn
        
        Private columnSAMPLESENDINGDATE As Global.System.Data.DataColumn
        
        Private columnWASHDESC As Global.System.Data.DataColumn
        
        Private columnSTYLEDESC As Global.System.Data.DataColumn
        
        Private columnEMBROIDERYDESC As Global.System.Data.DataColumn
        
        Private columnCOLOR As Global.System.Data.DataColumn
        
        Private columnSAMPLESIZE As Global.System.Data.DataColumn
        
        Private columnTOTPCS As Global.System.Data.DataColumn
        
        Private columnSPECCHART As Global.System.Data.DataColumn
        
        Private columnPATTERN As Global.System.Data.DataColumn
        
        Private columnREMARKS As Global.System.Data.DataColumn
        
        Private columnSamplePict As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SampleStatusRdlcReport"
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
        Public ReadOnly Property SAMPNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAMPNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BUYERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUYER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PROGRAMREFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROGRAMREF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STYLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTYLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADRCDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADRCDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ORIGINALSAMPLERECEIPTDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnORIGINALSAMPLERECEIPTDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FABRICDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFABRICDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FABRICORIGINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFABRICORIGIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FACTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFACTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FABRICRCDTARGETDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFABRICRCDTARGETDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FABRICRCDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFABRICRCDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAMPLESENDINGDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAMPLESENDINGDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WASHDESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWASHDESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STYLEDESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTYLEDESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EMBROIDERYDESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMBROIDERYDESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAMPLESIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAMPLESIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTPCSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTPCS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SPECCHARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPECCHART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PATTERNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPATTERN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property REMARKSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREMARKS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SamplePictColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSamplePict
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SampleStatusRdlcReportRow
            Get
                Return CType(Me.Rows(index),SampleStatusRdlcReportRow)
            End Get
        End Property
        
        Public Event SampleStatusRdlcReportRowChanging As SampleStatusRdlcReportRowChangeEventHandler
        
        Public Event SampleStatusRdlcReportRowChanged As SampleStatusRdlcReportRowChangeEventHandler
        
        Public Event SampleStatusRdlcReportRowDeleting As SampleStatusRdlcReportRowChangeEventHandler
        
        Public Event SampleStatusRdlcReportRowDeleted As SampleStatusRdlcReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSampleStatusRdlcReportRow(ByVal row As SampleStatusRdlcReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSampleStatusRdlcReportRow(ByVal BUYER As String, ByVal PROGRAMREF As String, ByVal STYLE As String, ByVal CADRCDDATE As String, ByVal ORIGINALSAMPLERECEIPTDATE As String, ByVal FABRICDESCRIPTION As String, ByVal FABRICORIGIN As String, ByVal FACTORY As String, ByVal FABRICRCDTARGETDATE As String, ByVal FABRICRCDDATE As String, ByVal SAMPLESENDINGDATE As String, ByVal WASHDESC As String, ByVal STYLEDESC As String, ByVal EMBROIDERYDESC As String, ByVal COLOR As String, ByVal SAMPLESIZE As String, ByVal TOTPCS As Integer, ByVal SPECCHART As String, ByVal PATTERN As String, ByVal REMARKS As String, ByVal SamplePict As SByte) As SampleStatusRdlcReportRow
            Dim rowSampleStatusRdlcReportRow As SampleStatusRdlcReportRow = CType(Me.NewRow,SampleStatusRdlcReportRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, BUYER, PROGRAMREF, STYLE, CADRCDDATE, ORIGINALSAMPLERECEIPTDATE, FABRICDESCRIPTION, FABRICORIGIN, FACTORY, FABRICRCDTARGETDATE, FABRICRCDDATE, SAMPLESENDINGDATE, WASHDESC, STYLEDESC, EMBROIDERYDESC, COLOR, SAMPLESIZE, TOTPCS, SPECCHART, PATTERN, REMARKS, SamplePict}
            rowSampleStatusRdlcReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSampleStatusRdlcReportRow)
            Return rowSampleStatusRdlcReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SampleStatusRdlcReportDataTable = CType(MyBase.Clone,SampleStatusRdlcReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SampleStatusRdlcReportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSAMPNO = MyBase.Columns("SAMPNO")
            Me.columnBUYER = MyBase.Columns("BUYER")
            Me.columnPROGRAMREF = MyBase.Columns("PROGRAMREF")
            Me.columnSTYLE = MyBase.Columns("STYLE")
            Me.columnCADRCDDATE = MyBase.Columns("CADRCDDATE")
            Me.columnORIGINALSAMPLERECEIPTDATE = MyBase.Columns("ORIGINALSAMPLERECEIPTDATE")
            Me.columnFABRICDESCRIPTION = MyBase.Columns("FABRICDESCRIPTION")
            Me.columnFABRICORIGIN = MyBase.Columns("FABRICORIGIN")
            Me.columnFACTORY = MyBase.Columns("FACTORY")
            Me.columnFABRICRCDTARGETDATE = MyBase.Columns("FABRICRCDTARGETDATE")
            Me.columnFABRICRCDDATE = MyBase.Columns("FABRICRCDDATE")
            Me.columnSAMPLESENDINGDATE = MyBase.Columns("SAMPLESENDINGDATE")
            Me.columnWASHDESC = MyBase.Columns("WASHDESC")
            Me.columnSTYLEDESC = MyBase.Columns("STYLEDESC")
            Me.columnEMBROIDERYDESC = MyBase.Columns("EMBROIDERYDESC")
            Me.columnCOLOR = MyBase.Columns("COLOR")
            Me.columnSAMPLESIZE = MyBase.Columns("SAMPLESIZE")
            Me.columnTOTPCS = MyBase.Columns("TOTPCS")
            Me.columnSPECCHART = MyBase.Columns("SPECCHART")
            Me.columnPATTERN = MyBase.Columns("PATTERN")
            Me.columnREMARKS = MyBase.Columns("REMARKS")
            Me.columnSamplePict = MyBase.Columns("SamplePict")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSAMPNO = New Global.System.Data.DataColumn("SAMPNO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAMPNO)
            Me.columnBUYER = New Global.System.Data.DataColumn("BUYER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUYER)
            Me.columnPROGRAMREF = New Global.System.Data.DataColumn("PROGRAMREF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROGRAMREF)
            Me.columnSTYLE = New Global.System.Data.DataColumn("STYLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTYLE)
            Me.columnCADRCDDATE = New Global.System.Data.DataColumn("CADRCDDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADRCDDATE)
            Me.columnORIGINALSAMPLERECEIPTDATE = New Global.System.Data.DataColumn("ORIGINALSAMPLERECEIPTDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnORIGINALSAMPLERECEIPTDATE)
            Me.columnFABRICDESCRIPTION = New Global.System.Data.DataColumn("FABRICDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFABRICDESCRIPTION)
            Me.columnFABRICORIGIN = New Global.System.Data.DataColumn("FABRICORIGIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFABRICORIGIN)
            Me.columnFACTORY = New Global.System.Data.DataColumn("FACTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFACTORY)
            Me.columnFABRICRCDTARGETDATE = New Global.System.Data.DataColumn("FABRICRCDTARGETDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFABRICRCDTARGETDATE)
            Me.columnFABRICRCDDATE = New Global.System.Data.DataColumn("FABRICRCDDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFABRICRCDDATE)
            Me.columnSAMPLESENDINGDATE = New Global.System.Data.DataColumn("SAMPLESENDINGDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAMPLESENDINGDATE)
            Me.columnWASHDESC = New Global.System.Data.DataColumn("WASHDESC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWASHDESC)
            Me.columnSTYLEDESC = New Global.System.Data.DataColumn("STYLEDESC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTYLEDESC)
            Me.columnEMBROIDERYDESC = New Global.System.Data.DataColumn("EMBROIDERYDESC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMBROIDERYDESC)
            Me.columnCOLOR = New Global.System.Data.DataColumn("COLOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR)
            Me.columnSAMPLESIZE = New Global.System.Data.DataColumn("SAMPLESIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAMPLESIZE)
            Me.columnTOTPCS = New Global.System.Data.DataColumn("TOTPCS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTPCS)
            Me.columnSPECCHART = New Global.System.Data.DataColumn("SPECCHART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPECCHART)
            Me.columnPATTERN = New Global.System.Data.DataColumn("PATTERN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPATTERN)
            Me.columnREMARKS = New Global.System.Data.DataColumn("REMARKS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREMARKS)
            Me.columnSamplePict = New Global.System.Data.DataColumn("SamplePict", GetType(SByte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSamplePict)
            Me.columnSAMPNO.AutoIncrement = true
            Me.columnSAMPNO.AllowDBNull = false
            Me.columnSAMPNO.ReadOnly = true
            Me.columnBUYER.AllowDBNull = false
            Me.columnBUYER.MaxLength = 10
            Me.columnPROGRAMREF.AllowDBNull = false
            Me.columnPROGRAMREF.MaxLength = 50
            Me.columnSTYLE.AllowDBNull = false
            Me.columnSTYLE.MaxLength = 35
            Me.columnCADRCDDATE.ReadOnly = true
            Me.columnCADRCDDATE.MaxLength = 10
            Me.columnORIGINALSAMPLERECEIPTDATE.AllowDBNull = false
            Me.columnORIGINALSAMPLERECEIPTDATE.MaxLength = 10
            Me.columnFABRICDESCRIPTION.AllowDBNull = false
            Me.columnFABRICDESCRIPTION.MaxLength = 50
            Me.columnFABRICORIGIN.AllowDBNull = false
            Me.columnFABRICORIGIN.MaxLength = 20
            Me.columnFACTORY.AllowDBNull = false
            Me.columnFACTORY.MaxLength = 10
            Me.columnFABRICRCDTARGETDATE.AllowDBNull = false
            Me.columnFABRICRCDTARGETDATE.MaxLength = 10
            Me.columnFABRICRCDDATE.AllowDBNull = false
            Me.columnFABRICRCDDATE.MaxLength = 10
            Me.columnSAMPLESENDINGDATE.AllowDBNull = false
            Me.columnSAMPLESENDINGDATE.MaxLength = 20
            Me.columnWASHDESC.AllowDBNull = false
            Me.columnWASHDESC.MaxLength = 40
            Me.columnSTYLEDESC.MaxLength = 200
            Me.columnEMBROIDERYDESC.AllowDBNull = false
            Me.columnEMBROIDERYDESC.MaxLength = 20
            Me.columnCOLOR.AllowDBNull = false
            Me.columnCOLOR.MaxLength = 25
            Me.columnSAMPLESIZE.AllowDBNull = false
            Me.columnSAMPLESIZE.MaxLength = 10
            Me.columnTOTPCS.AllowDBNull = false
            Me.columnSPECCHART.AllowDBNull = false
            Me.columnSPECCHART.MaxLength = 1
            Me.columnPATTERN.AllowDBNull = false
            Me.columnPATTERN.MaxLength = 50
            Me.columnREMARKS.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSampleStatusRdlcReportRow() As SampleStatusRdlcReportRow
            Return CType(Me.NewRow,SampleStatusRdlcReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SampleStatusRdlcReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SampleStatusRdlcReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SampleStatusRdlcReportRowChanged(Me, New SampleStatusRdlcReportRowChangeEvent(CType(e.Row,SampleStatusRdlcReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SampleStatusRdlcReportRowChanging(Me, New SampleStatusRdlcReportRowChangeEvent(CType(e.Row,SampleStatusRdlcReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SampleStatusRdlcReportRowDeleted(Me, New SampleStatusRdlcReportRowChangeEvent(CType(e.Row,SampleStatusRdlcReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SampleStatusRdlcReportRowDeleting(Me, New SampleStatusRdlcReportRowChangeEvent(CType(e.Row,SampleStatusRdlcReportRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSampleStatusRdlcReportRow(ByVal row As SampleStatusRdlcReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TORSATRA_OMDataSet1 = New TORSATRA_OMDataSet1()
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
            attribute2.FixedValue = "SampleStatusRdlcReportDataTable"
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
        
        Private Sub SampleStatusRdlcReportDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.SamplePictColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SampleStatusRdlcReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableSampleStatusRdlcReport As SampleStatusRdlcReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSampleStatusRdlcReport = CType(Me.Table,SampleStatusRdlcReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAMPNO() As Integer
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.SAMPNOColumn),Integer)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.SAMPNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUYER() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.BUYERColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.BUYERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PROGRAMREF() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.PROGRAMREFColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.PROGRAMREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STYLE() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.STYLEColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.STYLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADRCDDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSampleStatusRdlcReport.CADRCDDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADRCDDATE' in table 'SampleStatusRdlcReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.CADRCDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ORIGINALSAMPLERECEIPTDATE() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.ORIGINALSAMPLERECEIPTDATEColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.ORIGINALSAMPLERECEIPTDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FABRICDESCRIPTION() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.FABRICDESCRIPTIONColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.FABRICDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FABRICORIGIN() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.FABRICORIGINColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.FABRICORIGINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FACTORY() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.FACTORYColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.FACTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FABRICRCDTARGETDATE() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.FABRICRCDTARGETDATEColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.FABRICRCDTARGETDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FABRICRCDDATE() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.FABRICRCDDATEColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.FABRICRCDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAMPLESENDINGDATE() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.SAMPLESENDINGDATEColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.SAMPLESENDINGDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WASHDESC() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.WASHDESCColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.WASHDESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STYLEDESC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSampleStatusRdlcReport.STYLEDESCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STYLEDESC' in table 'SampleStatusRdlcReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.STYLEDESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EMBROIDERYDESC() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.EMBROIDERYDESCColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.EMBROIDERYDESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COLOR() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.COLORColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAMPLESIZE() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.SAMPLESIZEColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.SAMPLESIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTPCS() As Integer
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.TOTPCSColumn),Integer)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.TOTPCSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SPECCHART() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.SPECCHARTColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.SPECCHARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PATTERN() As String
            Get
                Return CType(Me(Me.tableSampleStatusRdlcReport.PATTERNColumn),String)
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.PATTERNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REMARKS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSampleStatusRdlcReport.REMARKSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REMARKS' in table 'SampleStatusRdlcReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.REMARKSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SamplePict() As SByte
            Get
                Try 
                    Return CType(Me(Me.tableSampleStatusRdlcReport.SamplePictColumn),SByte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SamplePict' in table 'SampleStatusRdlcReport' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSampleStatusRdlcReport.SamplePictColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADRCDDATENull() As Boolean
            Return Me.IsNull(Me.tableSampleStatusRdlcReport.CADRCDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADRCDDATENull()
            Me(Me.tableSampleStatusRdlcReport.CADRCDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTYLEDESCNull() As Boolean
            Return Me.IsNull(Me.tableSampleStatusRdlcReport.STYLEDESCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTYLEDESCNull()
            Me(Me.tableSampleStatusRdlcReport.STYLEDESCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREMARKSNull() As Boolean
            Return Me.IsNull(Me.tableSampleStatusRdlcReport.REMARKSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREMARKSNull()
            Me(Me.tableSampleStatusRdlcReport.REMARKSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSamplePictNull() As Boolean
            Return Me.IsNull(Me.tableSampleStatusRdlcReport.SamplePictColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSamplePictNull()
            Me(Me.tableSampleStatusRdlcReport.SamplePictColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SampleStatusRdlcReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SampleStatusRdlcReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SampleStatusRdlcReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SampleStatusRdlcReportRow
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
