Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport33_2DataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnzahlungsziel1 = New Global.System.Data.DataColumn("zahlungsziel1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzahlungsziel1)
            Me.columnanteil1 = New Global.System.Data.DataColumn("anteil1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanteil1)
            Me.columnzahlungsziel2 = New Global.System.Data.DataColumn("zahlungsziel2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzahlungsziel2)
            Me.columnanteil2 = New Global.System.Data.DataColumn("anteil2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanteil2)
            Me.columnzahlungsziel3 = New Global.System.Data.DataColumn("zahlungsziel3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzahlungsziel3)
            Me.columnanteil3 = New Global.System.Data.DataColumn("anteil3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanteil3)
            Me.columnzahlungsziel4 = New Global.System.Data.DataColumn("zahlungsziel4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzahlungsziel4)
            Me.columnanteil4 = New Global.System.Data.DataColumn("anteil4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanteil4)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataTableReport33_2Row() As DataTableReport33_2Row
            Return CType(Me.NewRow,DataTableReport33_2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTableReport33_2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTableReport33_2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTableReport33_2RowChanged(Me, New DataTableReport33_2RowChangeEvent(CType(e.Row,DataTableReport33_2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTableReport33_2RowChanging(Me, New DataTableReport33_2RowChangeEvent(CType(e.Row,DataTableReport33_2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTableReport33_2RowDeleted(Me, New DataTableReport33_2RowChangeEvent(CType(e.Row,DataTableReport33_2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTableReport33_2RowDeleting(Me, New DataTableReport33_2RowChangeEvent(CType(e.Row,DataTableReport33_2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataTableReport33_2Row(ByVal row As DataTableReport33_2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetReport = New DataSetReport()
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
            attribute2.FixedValue = "DataTableReport33_2DataTable"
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
    Partial Public Class DataTableReport36DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfkbga As Global.System.Data.DataColumn
        
        Private columnbga As Global.System.Data.DataColumn
        
        Private columnjahr As Global.System.Data.DataColumn
        
        Private columnmonat As Global.System.Data.DataColumn
        
        Private columnbeladennummer As Global.System.Data.DataColumn
        
        Private columnfkgueltigkeit As Global.System.Data.DataColumn
        
        Private columnbeladenzeitstempel As Global.System.Data.DataColumn
        
        Private columnleerzeitstempel As Global.System.Data.DataColumn
        
        Private columnbeladengewicht As Global.System.Data.DataColumn
        
        Private columnleergewicht As Global.System.Data.DataColumn
        
        Private columnfkeinheit As Global.System.Data.DataColumn
        
        Private columneinheit As Global.System.Data.DataColumn
        
        Private columntmgehalt As Global.System.Data.DataColumn
        
        Private columnanmerkung As Global.System.Data.DataColumn
        
        Private columnfkproduktobjekt As Global.System.Data.DataColumn
        
        Private columnprodukt As Global.System.Data.DataColumn
        
        Private columnfkmassnahmeobjekt As Global.System.Data.DataColumn
        
        Private columnmassnahme As Global.System.Data.DataColumn
        
        Private columnfktransportobjekt As Global.System.Data.DataColumn
        
        Private columntransportobjekt As Global.System.Data.DataColumn
        
        Private columnfklieferant As Global.System.Data.DataColumn
        
        Private columnlieferant As Global.System.Data.DataColumn
        
        Private columnfkflurstueck_lieferant As Global.System.Data.DataColumn
        
        Private columnflurstueck_lieferant As Global.System.Data.DataColumn
        
        Private columnfkempfaenger As Global.System.Data.DataColumn
        
        Private columnempfaenger As Global.System.Data.DataColumn
        
        Private columnfkflurstueck_empfaenger As Global.System.Data.DataColumn
        
        Private columnflurstueck_empfaenger As Global.System.Data.DataColumn
        
        Private columnem_pilotbiogasanlage As Global.System.Data.DataColumn
        
        Private columnfem_pilotbiogasanlage As Global.System.Data.DataColumn
        
        Private columnlf_pilotbiogasanlage As Global.System.Data.DataColumn
        
        Private columnflf_pilotbiogasanlage As Global.System.Data.DataColumn
        
        Private columnflussrichtung As Global.System.Data.DataColumn
        
        Private columnmenge As Global.System.Data.DataColumn
        
        Private columnmenge_wareneingang As Global.System.Data.DataColumn
        
        Private columnmenge_warenausgang As Global.System.Data.DataColumn
        
        Private columnmenge_warendurchgang As Global.System.Data.DataColumn
        
        Private columnmenge_unbekannt As Global.System.Data.DataColumn
        
        Private columnmenge_innerbetrieblich As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTableReport36"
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
        Public ReadOnly Property jahrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjahr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property monatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property beladennummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbeladennummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkgueltigkeitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkgueltigkeit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property beladenzeitstempelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbeladenzeitstempel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property leerzeitstempelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnleerzeitstempel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property beladengewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbeladengewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property leergewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnleergewicht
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
        Public ReadOnly Property tmgehaltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntmgehalt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anmerkungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnanmerkung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkproduktobjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkproduktobjekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property produktColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprodukt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkmassnahmeobjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkmassnahmeobjekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property massnahmeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmassnahme
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fktransportobjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfktransportobjekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property transportobjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntransportobjekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fklieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfklieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkflurstueck_lieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkflurstueck_lieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flurstueck_lieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflurstueck_lieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkempfaengerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkempfaenger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property empfaengerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempfaenger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkflurstueck_empfaengerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkflurstueck_empfaenger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flurstueck_empfaengerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflurstueck_empfaenger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_pilotbiogasanlageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_pilotbiogasanlage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fem_pilotbiogasanlageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfem_pilotbiogasanlage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_pilotbiogasanlageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_pilotbiogasanlage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flf_pilotbiogasanlageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflf_pilotbiogasanlage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flussrichtungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflussrichtung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property menge_wareneingangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmenge_wareneingang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property menge_warenausgangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmenge_warenausgang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property menge_warendurchgangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmenge_warendurchgang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property menge_unbekanntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmenge_unbekannt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property menge_innerbetrieblichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmenge_innerbetrieblich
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTableReport36Row
            Get
                Return CType(Me.Rows(index),DataTableReport36Row)
            End Get
        End Property
        
        Public Event DataTableReport36RowChanging As DataTableReport36RowChangeEventHandler
        
        Public Event DataTableReport36RowChanged As DataTableReport36RowChangeEventHandler
        
        Public Event DataTableReport36RowDeleting As DataTableReport36RowChangeEventHandler
        
        Public Event DataTableReport36RowDeleted As DataTableReport36RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataTableReport36Row(ByVal row As DataTableReport36Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataTableReport36Row( _
                    ByVal fkbga As Integer,  _
                    ByVal bga As String,  _
                    ByVal jahr As Integer,  _
                    ByVal monat As Integer,  _
                    ByVal beladennummer As String,  _
                    ByVal fkgueltigkeit As Integer,  _
                    ByVal beladenzeitstempel As Date,  _
                    ByVal leerzeitstempel As Date,  _
                    ByVal beladengewicht As Double,  _
                    ByVal leergewicht As Double,  _
                    ByVal fkeinheit As Integer,  _
                    ByVal einheit As String,  _
                    ByVal tmgehalt As Double,  _
                    ByVal anmerkung As String,  _
                    ByVal fkproduktobjekt As Integer,  _
                    ByVal produkt As String,  _
                    ByVal fkmassnahmeobjekt As Integer,  _
                    ByVal massnahme As String,  _
                    ByVal fktransportobjekt As Integer,  _
                    ByVal transportobjekt As String,  _
                    ByVal fklieferant As Integer,  _
                    ByVal lieferant As String,  _
                    ByVal fkflurstueck_lieferant As Integer,  _
                    ByVal flurstueck_lieferant As String,  _
                    ByVal fkempfaenger As Integer,  _
                    ByVal empfaenger As String,  _
                    ByVal fkflurstueck_empfaenger As Integer,  _
                    ByVal flurstueck_empfaenger As String,  _
                    ByVal em_pilotbiogasanlage As Integer,  _
                    ByVal fem_pilotbiogasanlage As Integer,  _
                    ByVal lf_pilotbiogasanlage As Integer,  _
                    ByVal flf_pilotbiogasanlage As Integer,  _
                    ByVal flussrichtung As String,  _
                    ByVal menge As Double,  _
                    ByVal menge_wareneingang As Double,  _
                    ByVal menge_warenausgang As Double,  _
                    ByVal menge_warendurchgang As Double,  _
                    ByVal menge_unbekannt As Double,  _
                    ByVal menge_innerbetrieblich As Double) As DataTableReport36Row
            Dim rowDataTableReport36Row As DataTableReport36Row = CType(Me.NewRow,DataTableReport36Row)
            Dim columnValuesArray() As Object = New Object() {fkbga, bga, jahr, monat, beladennummer, fkgueltigkeit, beladenzeitstempel, leerzeitstempel, beladengewicht, leergewicht, fkeinheit, einheit, tmgehalt, anmerkung, fkproduktobjekt, produkt, fkmassnahmeobjekt, massnahme, fktransportobjekt, transportobjekt, fklieferant, lieferant, fkflurstueck_lieferant, flurstueck_lieferant, fkempfaenger, empfaenger, fkflurstueck_empfaenger, flurstueck_empfaenger, em_pilotbiogasanlage, fem_pilotbiogasanlage, lf_pilotbiogasanlage, flf_pilotbiogasanlage, flussrichtung, menge, menge_wareneingang, menge_warenausgang, menge_warendurchgang, menge_unbekannt, menge_innerbetrieblich}
            rowDataTableReport36Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTableReport36Row)
            Return rowDataTableReport36Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTableReport36DataTable = CType(MyBase.Clone,DataTableReport36DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTableReport36DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfkbga = MyBase.Columns("fkbga")
            Me.columnbga = MyBase.Columns("bga")
            Me.columnjahr = MyBase.Columns("jahr")
            Me.columnmonat = MyBase.Columns("monat")
            Me.columnbeladennummer = MyBase.Columns("beladennummer")
            Me.columnfkgueltigkeit = MyBase.Columns("fkgueltigkeit")
            Me.columnbeladenzeitstempel = MyBase.Columns("beladenzeitstempel")
            Me.columnleerzeitstempel = MyBase.Columns("leerzeitstempel")
            Me.columnbeladengewicht = MyBase.Columns("beladengewicht")
            Me.columnleergewicht = MyBase.Columns("leergewicht")
            Me.columnfkeinheit = MyBase.Columns("fkeinheit")
            Me.columneinheit = MyBase.Columns("einheit")
            Me.columntmgehalt = MyBase.Columns("tmgehalt")
            Me.columnanmerkung = MyBase.Columns("anmerkung")
            Me.columnfkproduktobjekt = MyBase.Columns("fkproduktobjekt")
            Me.columnprodukt = MyBase.Columns("produkt")
            Me.columnfkmassnahmeobjekt = MyBase.Columns("fkmassnahmeobjekt")
            Me.columnmassnahme = MyBase.Columns("massnahme")
            Me.columnfktransportobjekt = MyBase.Columns("fktransportobjekt")
            Me.columntransportobjekt = MyBase.Columns("transportobjekt")
            Me.columnfklieferant = MyBase.Columns("fklieferant")
            Me.columnlieferant = MyBase.Columns("lieferant")
            Me.columnfkflurstueck_lieferant = MyBase.Columns("fkflurstueck_lieferant")
            Me.columnflurstueck_lieferant = MyBase.Columns("flurstueck_lieferant")
            Me.columnfkempfaenger = MyBase.Columns("fkempfaenger")
            Me.columnempfaenger = MyBase.Columns("empfaenger")
            Me.columnfkflurstueck_empfaenger = MyBase.Columns("fkflurstueck_empfaenger")
            Me.columnflurstueck_empfaenger = MyBase.Columns("flurstueck_empfaenger")
            Me.columnem_pilotbiogasanlage = MyBase.Columns("em_pilotbiogasanlage")
            Me.columnfem_pilotbiogasanlage = MyBase.Columns("fem_pilotbiogasanlage")
            Me.columnlf_pilotbiogasanlage = MyBase.Columns("lf_pilotbiogasanlage")
            Me.columnflf_pilotbiogasanlage = MyBase.Columns("flf_pilotbiogasanlage")
            Me.columnflussrichtung = MyBase.Columns("flussrichtung")
            Me.columnmenge = MyBase.Columns("menge")
            Me.columnmenge_wareneingang = MyBase.Columns("menge_wareneingang")
            Me.columnmenge_warenausgang = MyBase.Columns("menge_warenausgang")
            Me.columnmenge_warendurchgang = MyBase.Columns("menge_warendurchgang")
            Me.columnmenge_unbekannt = MyBase.Columns("menge_unbekannt")
            Me.columnmenge_innerbetrieblich = MyBase.Columns("menge_innerbetrieblich")
        End Sub
        
    End Class
    
End Class
