Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport24DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataTableReport24Row(ByVal fkbga As Integer, ByVal bga As String, ByVal fkprodukt As Short, ByVal produkt As String, ByVal fkfahrzeug As Short, ByVal fahrzeug As String, ByVal datum As Date, ByVal anzwiegungen As Short, ByVal summasse As Double, ByVal fkeinheit As Short, ByVal einheit As String, ByVal minnutzlast As Double, ByVal avgnutzlast As Double, ByVal maxnutzlast As Double, ByVal minleergewicht As Double, ByVal avgleergewicht As Double, ByVal maxleergewicht As Double, ByVal mingesamtgewicht As Double, ByVal avggesamtgewicht As Double, ByVal maxgesamtgewicht As Double, ByVal literkraftstoff As Double, ByVal mh_tankliste As Double, ByVal euro As Double, ByVal anztmanalysen As Short, ByVal avgtmanteil As Double, ByVal mindate As Date, ByVal maxdate As Date, ByVal mh_ressourcenumfang As Double, ByVal km As Double) As DataTableReport24Row
            Dim rowDataTableReport24Row As DataTableReport24Row = CType(Me.NewRow,DataTableReport24Row)
            Dim columnValuesArray() As Object = New Object() {fkbga, bga, fkprodukt, produkt, fkfahrzeug, fahrzeug, datum, anzwiegungen, summasse, fkeinheit, einheit, minnutzlast, avgnutzlast, maxnutzlast, minleergewicht, avgleergewicht, maxleergewicht, mingesamtgewicht, avggesamtgewicht, maxgesamtgewicht, literkraftstoff, mh_tankliste, euro, anztmanalysen, avgtmanteil, mindate, maxdate, mh_ressourcenumfang, km}
            rowDataTableReport24Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTableReport24Row)
            Return rowDataTableReport24Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTableReport24DataTable = CType(MyBase.Clone,DataTableReport24DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTableReport24DataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfkbga = MyBase.Columns("fkbga")
            Me.columnbga = MyBase.Columns("bga")
            Me.columnfkprodukt = MyBase.Columns("fkprodukt")
            Me.columnprodukt = MyBase.Columns("produkt")
            Me.columnfkfahrzeug = MyBase.Columns("fkfahrzeug")
            Me.columnfahrzeug = MyBase.Columns("fahrzeug")
            Me.columndatum = MyBase.Columns("datum")
            Me.columnanzwiegungen = MyBase.Columns("anzwiegungen")
            Me.columnsummasse = MyBase.Columns("summasse")
            Me.columnfkeinheit = MyBase.Columns("fkeinheit")
            Me.columneinheit = MyBase.Columns("einheit")
            Me.columnminnutzlast = MyBase.Columns("minnutzlast")
            Me.columnavgnutzlast = MyBase.Columns("avgnutzlast")
            Me.columnmaxnutzlast = MyBase.Columns("maxnutzlast")
            Me.columnminleergewicht = MyBase.Columns("minleergewicht")
            Me.columnavgleergewicht = MyBase.Columns("avgleergewicht")
            Me.columnmaxleergewicht = MyBase.Columns("maxleergewicht")
            Me.columnmingesamtgewicht = MyBase.Columns("mingesamtgewicht")
            Me.columnavggesamtgewicht = MyBase.Columns("avggesamtgewicht")
            Me.columnmaxgesamtgewicht = MyBase.Columns("maxgesamtgewicht")
            Me.columnliterkraftstoff = MyBase.Columns("literkraftstoff")
            Me.columnmh_tankliste = MyBase.Columns("mh_tankliste")
            Me.columneuro = MyBase.Columns("euro")
            Me.columnanztmanalysen = MyBase.Columns("anztmanalysen")
            Me.columnavgtmanteil = MyBase.Columns("avgtmanteil")
            Me.columnmindate = MyBase.Columns("mindate")
            Me.columnmaxdate = MyBase.Columns("maxdate")
            Me.columnmh_ressourcenumfang = MyBase.Columns("mh_ressourcenumfang")
            Me.columnkm = MyBase.Columns("km")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfkbga = New Global.System.Data.DataColumn("fkbga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkbga)
            Me.columnbga = New Global.System.Data.DataColumn("bga", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbga)
            Me.columnfkprodukt = New Global.System.Data.DataColumn("fkprodukt", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkprodukt)
            Me.columnprodukt = New Global.System.Data.DataColumn("produkt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprodukt)
            Me.columnfkfahrzeug = New Global.System.Data.DataColumn("fkfahrzeug", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkfahrzeug)
            Me.columnfahrzeug = New Global.System.Data.DataColumn("fahrzeug", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfahrzeug)
            Me.columndatum = New Global.System.Data.DataColumn("datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndatum)
            Me.columnanzwiegungen = New Global.System.Data.DataColumn("anzwiegungen", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanzwiegungen)
            Me.columnsummasse = New Global.System.Data.DataColumn("summasse", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsummasse)
            Me.columnfkeinheit = New Global.System.Data.DataColumn("fkeinheit", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkeinheit)
            Me.columneinheit = New Global.System.Data.DataColumn("einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneinheit)
            Me.columnminnutzlast = New Global.System.Data.DataColumn("minnutzlast", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnminnutzlast)
            Me.columnavgnutzlast = New Global.System.Data.DataColumn("avgnutzlast", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavgnutzlast)
            Me.columnmaxnutzlast = New Global.System.Data.DataColumn("maxnutzlast", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxnutzlast)
            Me.columnminleergewicht = New Global.System.Data.DataColumn("minleergewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnminleergewicht)
            Me.columnavgleergewicht = New Global.System.Data.DataColumn("avgleergewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavgleergewicht)
            Me.columnmaxleergewicht = New Global.System.Data.DataColumn("maxleergewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxleergewicht)
            Me.columnmingesamtgewicht = New Global.System.Data.DataColumn("mingesamtgewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmingesamtgewicht)
            Me.columnavggesamtgewicht = New Global.System.Data.DataColumn("avggesamtgewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavggesamtgewicht)
            Me.columnmaxgesamtgewicht = New Global.System.Data.DataColumn("maxgesamtgewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxgesamtgewicht)
            Me.columnliterkraftstoff = New Global.System.Data.DataColumn("literkraftstoff", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnliterkraftstoff)
            Me.columnmh_tankliste = New Global.System.Data.DataColumn("mh_tankliste", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmh_tankliste)
            Me.columneuro = New Global.System.Data.DataColumn("euro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneuro)
            Me.columnanztmanalysen = New Global.System.Data.DataColumn("anztmanalysen", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanztmanalysen)
            Me.columnavgtmanteil = New Global.System.Data.DataColumn("avgtmanteil", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavgtmanteil)
            Me.columnmindate = New Global.System.Data.DataColumn("mindate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmindate)
            Me.columnmaxdate = New Global.System.Data.DataColumn("maxdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxdate)
            Me.columnmh_ressourcenumfang = New Global.System.Data.DataColumn("mh_ressourcenumfang", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmh_ressourcenumfang)
            Me.columnkm = New Global.System.Data.DataColumn("km", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkm)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataTableReport24Row() As DataTableReport24Row
            Return CType(Me.NewRow,DataTableReport24Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTableReport24Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTableReport24Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTableReport24RowChanged(Me, New DataTableReport24RowChangeEvent(CType(e.Row,DataTableReport24Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTableReport24RowChanging(Me, New DataTableReport24RowChangeEvent(CType(e.Row,DataTableReport24Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTableReport24RowDeleted(Me, New DataTableReport24RowChangeEvent(CType(e.Row,DataTableReport24Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTableReport24RowDeleting(Me, New DataTableReport24RowChangeEvent(CType(e.Row,DataTableReport24Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataTableReport24Row(ByVal row As DataTableReport24Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSetReport = New DataSetReport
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
            attribute2.FixedValue = "DataTableReport24DataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DataTable10000DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfkfarm As Global.System.Data.DataColumn
        
        Private columnfarm As Global.System.Data.DataColumn
        
        Private columnfkberater As Global.System.Data.DataColumn
        
        Private columnberater As Global.System.Data.DataColumn
        
        Private columnber_tel As Global.System.Data.DataColumn
        
        Private columnber_fax As Global.System.Data.DataColumn
        
        Private columnber_email As Global.System.Data.DataColumn
        
        Private columnber_website As Global.System.Data.DataColumn
        
        Private columnber_firma As Global.System.Data.DataColumn
        
        Private columnber_strasse As Global.System.Data.DataColumn
        
        Private columnber_hausnr As Global.System.Data.DataColumn
        
        Private columnber_plz As Global.System.Data.DataColumn
        
        Private columnber_ort As Global.System.Data.DataColumn
        
        Private columnber_nachricht As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTable10000"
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
        Public ReadOnly Property fkfarmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkfarm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property farmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfarm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkberaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkberater
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property beraterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnberater
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_websiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_website
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_firmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_firma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_strasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_strasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_hausnrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_hausnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_plzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_plz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_ortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_ort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ber_nachrichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnber_nachricht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTable10000Row
            Get
                Return CType(Me.Rows(index),DataTable10000Row)
            End Get
        End Property
        
        Public Event DataTable10000RowChanging As DataTable10000RowChangeEventHandler
        
        Public Event DataTable10000RowChanged As DataTable10000RowChangeEventHandler
        
        Public Event DataTable10000RowDeleting As DataTable10000RowChangeEventHandler
        
        Public Event DataTable10000RowDeleted As DataTable10000RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataTable10000Row(ByVal row As DataTable10000Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataTable10000Row(ByVal fkfarm As String, ByVal farm As String, ByVal fkberater As String, ByVal berater As String, ByVal ber_tel As String, ByVal ber_fax As String, ByVal ber_email As String, ByVal ber_website As String, ByVal ber_firma As String, ByVal ber_strasse As String, ByVal ber_hausnr As String, ByVal ber_plz As String, ByVal ber_ort As String, ByVal ber_nachricht As String) As DataTable10000Row
            Dim rowDataTable10000Row As DataTable10000Row = CType(Me.NewRow,DataTable10000Row)
            Dim columnValuesArray() As Object = New Object() {fkfarm, farm, fkberater, berater, ber_tel, ber_fax, ber_email, ber_website, ber_firma, ber_strasse, ber_hausnr, ber_plz, ber_ort, ber_nachricht}
            rowDataTable10000Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTable10000Row)
            Return rowDataTable10000Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTable10000DataTable = CType(MyBase.Clone,DataTable10000DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTable10000DataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfkfarm = MyBase.Columns("fkfarm")
            Me.columnfarm = MyBase.Columns("farm")
            Me.columnfkberater = MyBase.Columns("fkberater")
            Me.columnberater = MyBase.Columns("berater")
            Me.columnber_tel = MyBase.Columns("ber_tel")
            Me.columnber_fax = MyBase.Columns("ber_fax")
            Me.columnber_email = MyBase.Columns("ber_email")
            Me.columnber_website = MyBase.Columns("ber_website")
            Me.columnber_firma = MyBase.Columns("ber_firma")
            Me.columnber_strasse = MyBase.Columns("ber_strasse")
            Me.columnber_hausnr = MyBase.Columns("ber_hausnr")
            Me.columnber_plz = MyBase.Columns("ber_plz")
            Me.columnber_ort = MyBase.Columns("ber_ort")
            Me.columnber_nachricht = MyBase.Columns("ber_nachricht")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfkfarm = New Global.System.Data.DataColumn("fkfarm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkfarm)
            Me.columnfarm = New Global.System.Data.DataColumn("farm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfarm)
            Me.columnfkberater = New Global.System.Data.DataColumn("fkberater", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkberater)
            Me.columnberater = New Global.System.Data.DataColumn("berater", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnberater)
            Me.columnber_tel = New Global.System.Data.DataColumn("ber_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_tel)
            Me.columnber_fax = New Global.System.Data.DataColumn("ber_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_fax)
            Me.columnber_email = New Global.System.Data.DataColumn("ber_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_email)
            Me.columnber_website = New Global.System.Data.DataColumn("ber_website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_website)
            Me.columnber_firma = New Global.System.Data.DataColumn("ber_firma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_firma)
            Me.columnber_strasse = New Global.System.Data.DataColumn("ber_strasse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_strasse)
            Me.columnber_hausnr = New Global.System.Data.DataColumn("ber_hausnr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_hausnr)
            Me.columnber_plz = New Global.System.Data.DataColumn("ber_plz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_plz)
            Me.columnber_ort = New Global.System.Data.DataColumn("ber_ort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_ort)
            Me.columnber_nachricht = New Global.System.Data.DataColumn("ber_nachricht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnber_nachricht)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataTable10000Row() As DataTable10000Row
            Return CType(Me.NewRow,DataTable10000Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTable10000Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTable10000Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTable10000RowChanged(Me, New DataTable10000RowChangeEvent(CType(e.Row,DataTable10000Row), e.Action))
        End Sub
        
    End Class
    
End Class
