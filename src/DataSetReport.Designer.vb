'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Private tableDataTableReport24 As DataTableReport24DataTable
    
    Private tableDataTable10000 As DataTable10000DataTable
    
    Private tableDataTableReport33 As DataTableReport33DataTable
    
    Private tableDataTableReport33_2 As DataTableReport33_2DataTable
    
    Private tableDataTableReport36 As DataTableReport36DataTable
    
    Private tableDataTableReport45 As DataTableReport45DataTable
    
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
            If (Not (ds.Tables("DataTableReport24")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport24DataTable(ds.Tables("DataTableReport24")))
            End If
            If (Not (ds.Tables("DataTable10000")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable10000DataTable(ds.Tables("DataTable10000")))
            End If
            If (Not (ds.Tables("DataTableReport33")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport33DataTable(ds.Tables("DataTableReport33")))
            End If
            If (Not (ds.Tables("DataTableReport33_2")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport33_2DataTable(ds.Tables("DataTableReport33_2")))
            End If
            If (Not (ds.Tables("DataTableReport36")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport36DataTable(ds.Tables("DataTableReport36")))
            End If
            If (Not (ds.Tables("DataTableReport45")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport45DataTable(ds.Tables("DataTableReport45")))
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
    Public ReadOnly Property DataTableReport24() As DataTableReport24DataTable
        Get
            Return Me.tableDataTableReport24
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable10000() As DataTable10000DataTable
        Get
            Return Me.tableDataTable10000
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTableReport33() As DataTableReport33DataTable
        Get
            Return Me.tableDataTableReport33
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTableReport33_2() As DataTableReport33_2DataTable
        Get
            Return Me.tableDataTableReport33_2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTableReport36() As DataTableReport36DataTable
        Get
            Return Me.tableDataTableReport36
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTableReport45() As DataTableReport45DataTable
        Get
            Return Me.tableDataTableReport45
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
        Dim cln As DataSetReport = CType(MyBase.Clone,DataSetReport)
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
            If (Not (ds.Tables("DataTableReport24")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport24DataTable(ds.Tables("DataTableReport24")))
            End If
            If (Not (ds.Tables("DataTable10000")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable10000DataTable(ds.Tables("DataTable10000")))
            End If
            If (Not (ds.Tables("DataTableReport33")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport33DataTable(ds.Tables("DataTableReport33")))
            End If
            If (Not (ds.Tables("DataTableReport33_2")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport33_2DataTable(ds.Tables("DataTableReport33_2")))
            End If
            If (Not (ds.Tables("DataTableReport36")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport36DataTable(ds.Tables("DataTableReport36")))
            End If
            If (Not (ds.Tables("DataTableReport45")) Is Nothing) Then
                MyBase.Tables.Add(New DataTableReport45DataTable(ds.Tables("DataTableReport45")))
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
        Me.tableDataTableReport24 = CType(MyBase.Tables("DataTableReport24"),DataTableReport24DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTableReport24) Is Nothing) Then
                Me.tableDataTableReport24.InitVars
            End If
        End If
        Me.tableDataTable10000 = CType(MyBase.Tables("DataTable10000"),DataTable10000DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable10000) Is Nothing) Then
                Me.tableDataTable10000.InitVars
            End If
        End If
        Me.tableDataTableReport33 = CType(MyBase.Tables("DataTableReport33"),DataTableReport33DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTableReport33) Is Nothing) Then
                Me.tableDataTableReport33.InitVars
            End If
        End If
        Me.tableDataTableReport33_2 = CType(MyBase.Tables("DataTableReport33_2"),DataTableReport33_2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTableReport33_2) Is Nothing) Then
                Me.tableDataTableReport33_2.InitVars
            End If
        End If
        Me.tableDataTableReport36 = CType(MyBase.Tables("DataTableReport36"),DataTableReport36DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTableReport36) Is Nothing) Then
                Me.tableDataTableReport36.InitVars
            End If
        End If
        Me.tableDataTableReport45 = CType(MyBase.Tables("DataTableReport45"),DataTableReport45DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTableReport45) Is Nothing) Then
                Me.tableDataTableReport45.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetReport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetReport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDataTableReport24 = New DataTableReport24DataTable()
        MyBase.Tables.Add(Me.tableDataTableReport24)
        Me.tableDataTable10000 = New DataTable10000DataTable()
        MyBase.Tables.Add(Me.tableDataTable10000)
        Me.tableDataTableReport33 = New DataTableReport33DataTable()
        MyBase.Tables.Add(Me.tableDataTableReport33)
        Me.tableDataTableReport33_2 = New DataTableReport33_2DataTable()
        MyBase.Tables.Add(Me.tableDataTableReport33_2)
        Me.tableDataTableReport36 = New DataTableReport36DataTable()
        MyBase.Tables.Add(Me.tableDataTableReport36)
        Me.tableDataTableReport45 = New DataTableReport45DataTable()
        MyBase.Tables.Add(Me.tableDataTableReport45)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataTableReport24() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataTable10000() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataTableReport33() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataTableReport33_2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataTableReport36() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataTableReport45() As Boolean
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
        Dim ds As DataSetReport = New DataSetReport()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DataTableReport24DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfkbga As Global.System.Data.DataColumn
        
        Private columnbga As Global.System.Data.DataColumn
        
        Private columnfkprodukt As Global.System.Data.DataColumn
        
        Private columnprodukt As Global.System.Data.DataColumn
        
        Private columnfkfahrzeug As Global.System.Data.DataColumn
        
        Private columnfahrzeug As Global.System.Data.DataColumn
        
        Private columndatum As Global.System.Data.DataColumn
        
        Private columnanzwiegungen As Global.System.Data.DataColumn
        
        Private columnsummasse As Global.System.Data.DataColumn
        
        Private columnfkeinheit As Global.System.Data.DataColumn
        
        Private columneinheit As Global.System.Data.DataColumn
        
        Private columnminnutzlast As Global.System.Data.DataColumn
        
        Private columnavgnutzlast As Global.System.Data.DataColumn
        
        Private columnmaxnutzlast As Global.System.Data.DataColumn
        
        Private columnminleergewicht As Global.System.Data.DataColumn
        
        Private columnavgleergewicht As Global.System.Data.DataColumn
        
        Private columnmaxleergewicht As Global.System.Data.DataColumn
        
        Private columnmingesamtgewicht As Global.System.Data.DataColumn
        
        Private columnavggesamtgewicht As Global.System.Data.DataColumn
        
        Private columnmaxgesamtgewicht As Global.System.Data.DataColumn
        
        Private columnliterkraftstoff As Global.System.Data.DataColumn
        
        Private columnmh_tankliste As Global.System.Data.DataColumn
        
        Private columneuro As Global.System.Data.DataColumn
        
        Private columnanztmanalysen As Global.System.Data.DataColumn
        
        Private columnavgtmanteil As Global.System.Data.DataColumn
        
        Private columnmindate As Global.System.Data.DataColumn
        
        Private columnmaxdate As Global.System.Data.DataColumn
        
        Private columnmh_ressourcenumfang As Global.System.Data.DataColumn
        
        Private columnkm As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTableReport24"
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
        Public ReadOnly Property fkbgaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkbga
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property bgaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbga
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkproduktColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkprodukt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property produktColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprodukt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkfahrzeugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkfahrzeug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fahrzeugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfahrzeug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property datumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anzwiegungenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnanzwiegungen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property summasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsummasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkeinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkeinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property einheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property minnutzlastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnminnutzlast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property avgnutzlastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavgnutzlast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property maxnutzlastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaxnutzlast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property minleergewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnminleergewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property avgleergewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavgleergewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property maxleergewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaxleergewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mingesamtgewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmingesamtgewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property avggesamtgewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavggesamtgewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property maxgesamtgewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaxgesamtgewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property literkraftstoffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnliterkraftstoff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mh_tanklisteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmh_tankliste
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property euroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneuro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anztmanalysenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnanztmanalysen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property avgtmanteilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavgtmanteil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mindateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmindate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property maxdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaxdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mh_ressourcenumfangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmh_ressourcenumfang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkm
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTableReport24Row
            Get
                Return CType(Me.Rows(index),DataTableReport24Row)
            End Get
        End Property
        
        Public Event DataTableReport24RowChanging As DataTableReport24RowChangeEventHandler
        
        Public Event DataTableReport24RowChanged As DataTableReport24RowChangeEventHandler
        
        Public Event DataTableReport24RowDeleting As DataTableReport24RowChangeEventHandler
        
        Public Event DataTableReport24RowDeleted As DataTableReport24RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataTableReport24Row(ByVal row As DataTableReport24Row)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
