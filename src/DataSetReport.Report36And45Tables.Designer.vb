Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport36DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfkbga = New Global.System.Data.DataColumn("fkbga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkbga)
            Me.columnbga = New Global.System.Data.DataColumn("bga", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbga)
            Me.columnjahr = New Global.System.Data.DataColumn("jahr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjahr)
            Me.columnmonat = New Global.System.Data.DataColumn("monat", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonat)
            Me.columnbeladennummer = New Global.System.Data.DataColumn("beladennummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbeladennummer)
            Me.columnfkgueltigkeit = New Global.System.Data.DataColumn("fkgueltigkeit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkgueltigkeit)
            Me.columnbeladenzeitstempel = New Global.System.Data.DataColumn("beladenzeitstempel", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbeladenzeitstempel)
            Me.columnleerzeitstempel = New Global.System.Data.DataColumn("leerzeitstempel", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnleerzeitstempel)
            Me.columnbeladengewicht = New Global.System.Data.DataColumn("beladengewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbeladengewicht)
            Me.columnleergewicht = New Global.System.Data.DataColumn("leergewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnleergewicht)
            Me.columnfkeinheit = New Global.System.Data.DataColumn("fkeinheit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkeinheit)
            Me.columneinheit = New Global.System.Data.DataColumn("einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneinheit)
            Me.columntmgehalt = New Global.System.Data.DataColumn("tmgehalt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntmgehalt)
            Me.columnanmerkung = New Global.System.Data.DataColumn("anmerkung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanmerkung)
            Me.columnfkproduktobjekt = New Global.System.Data.DataColumn("fkproduktobjekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkproduktobjekt)
            Me.columnprodukt = New Global.System.Data.DataColumn("produkt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprodukt)
            Me.columnfkmassnahmeobjekt = New Global.System.Data.DataColumn("fkmassnahmeobjekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkmassnahmeobjekt)
            Me.columnmassnahme = New Global.System.Data.DataColumn("massnahme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmassnahme)
            Me.columnfktransportobjekt = New Global.System.Data.DataColumn("fktransportobjekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfktransportobjekt)
            Me.columntransportobjekt = New Global.System.Data.DataColumn("transportobjekt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntransportobjekt)
            Me.columnfklieferant = New Global.System.Data.DataColumn("fklieferant", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfklieferant)
            Me.columnlieferant = New Global.System.Data.DataColumn("lieferant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlieferant)
            Me.columnfkflurstueck_lieferant = New Global.System.Data.DataColumn("fkflurstueck_lieferant", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkflurstueck_lieferant)
            Me.columnflurstueck_lieferant = New Global.System.Data.DataColumn("flurstueck_lieferant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflurstueck_lieferant)
            Me.columnfkempfaenger = New Global.System.Data.DataColumn("fkempfaenger", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkempfaenger)
            Me.columnempfaenger = New Global.System.Data.DataColumn("empfaenger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempfaenger)
            Me.columnfkflurstueck_empfaenger = New Global.System.Data.DataColumn("fkflurstueck_empfaenger", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkflurstueck_empfaenger)
            Me.columnflurstueck_empfaenger = New Global.System.Data.DataColumn("flurstueck_empfaenger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflurstueck_empfaenger)
            Me.columnem_pilotbiogasanlage = New Global.System.Data.DataColumn("em_pilotbiogasanlage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_pilotbiogasanlage)
            Me.columnfem_pilotbiogasanlage = New Global.System.Data.DataColumn("fem_pilotbiogasanlage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfem_pilotbiogasanlage)
            Me.columnlf_pilotbiogasanlage = New Global.System.Data.DataColumn("lf_pilotbiogasanlage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_pilotbiogasanlage)
            Me.columnflf_pilotbiogasanlage = New Global.System.Data.DataColumn("flf_pilotbiogasanlage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflf_pilotbiogasanlage)
            Me.columnflussrichtung = New Global.System.Data.DataColumn("flussrichtung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflussrichtung)
            Me.columnmenge = New Global.System.Data.DataColumn("menge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmenge)
            Me.columnmenge_wareneingang = New Global.System.Data.DataColumn("menge_wareneingang", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmenge_wareneingang)
            Me.columnmenge_warenausgang = New Global.System.Data.DataColumn("menge_warenausgang", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmenge_warenausgang)
            Me.columnmenge_warendurchgang = New Global.System.Data.DataColumn("menge_warendurchgang", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmenge_warendurchgang)
            Me.columnmenge_unbekannt = New Global.System.Data.DataColumn("menge_unbekannt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmenge_unbekannt)
            Me.columnmenge_innerbetrieblich = New Global.System.Data.DataColumn("menge_innerbetrieblich", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmenge_innerbetrieblich)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataTableReport36Row() As DataTableReport36Row
            Return CType(Me.NewRow,DataTableReport36Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTableReport36Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTableReport36Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTableReport36RowChanged(Me, New DataTableReport36RowChangeEvent(CType(e.Row,DataTableReport36Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTableReport36RowChanging(Me, New DataTableReport36RowChangeEvent(CType(e.Row,DataTableReport36Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTableReport36RowDeleted(Me, New DataTableReport36RowChangeEvent(CType(e.Row,DataTableReport36Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTableReport36RowDeleting(Me, New DataTableReport36RowChangeEvent(CType(e.Row,DataTableReport36Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataTableReport36Row(ByVal row As DataTableReport36Row)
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
            attribute2.FixedValue = "DataTableReport36DataTable"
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
    Partial Public Class DataTableReport45DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfkbga As Global.System.Data.DataColumn
        
        Private columnbga As Global.System.Data.DataColumn
        
        Private columnfkressource As Global.System.Data.DataColumn
        
        Private columnressource As Global.System.Data.DataColumn
        
        Private columngueltigvon As Global.System.Data.DataColumn
        
        Private columngueltigbis As Global.System.Data.DataColumn
        
        Private columnfkprodukt As Global.System.Data.DataColumn
        
        Private columnprodukt As Global.System.Data.DataColumn
        
        Private columnfkmassnahme As Global.System.Data.DataColumn
        
        Private columnmassnahme As Global.System.Data.DataColumn
        
        Private columnfkprozesstyp As Global.System.Data.DataColumn
        
        Private columnfkkostenstelle As Global.System.Data.DataColumn
        
        Private columnkostenstelle As Global.System.Data.DataColumn
        
        Private columnreferenzpreis As Global.System.Data.DataColumn
        
        Private columnreferenzfaktor As Global.System.Data.DataColumn
        
        Private columnidrechnungssteller As Global.System.Data.DataColumn
        
        Private columnrs_nachname As Global.System.Data.DataColumn
        
        Private columnrs_vorname As Global.System.Data.DataColumn
        
        Private columnrs_strasse As Global.System.Data.DataColumn
        
        Private columnrs_hausnummer As Global.System.Data.DataColumn
        
        Private columnrs_plz As Global.System.Data.DataColumn
        
        Private columnrs_ort As Global.System.Data.DataColumn
        
        Private columnrs_kontonummer As Global.System.Data.DataColumn
        
        Private columnrs_blz As Global.System.Data.DataColumn
        
        Private columnrs_steuernummer As Global.System.Data.DataColumn
        
        Private columnrs_ustidnr As Global.System.Data.DataColumn
        
        Private columnrs_pauschalierer As Global.System.Data.DataColumn
        
        Private columnrs_bankname As Global.System.Data.DataColumn
        
        Private columnrs_firma As Global.System.Data.DataColumn
        
        Private columnrs_tel As Global.System.Data.DataColumn
        
        Private columnrs_fax As Global.System.Data.DataColumn
        
        Private columnrs_email As Global.System.Data.DataColumn
        
        Private columnrs_laenderkuerzel As Global.System.Data.DataColumn
        
        Private columniddienstleister As Global.System.Data.DataColumn
        
        Private columndl_nachname As Global.System.Data.DataColumn
        
        Private columndl_vorname As Global.System.Data.DataColumn
        
        Private columndl_strasse As Global.System.Data.DataColumn
        
        Private columndl_hausnummer As Global.System.Data.DataColumn
        
        Private columndl_plz As Global.System.Data.DataColumn
        
        Private columndl_ort As Global.System.Data.DataColumn
        
        Private columndl_kontonummer As Global.System.Data.DataColumn
        
        Private columndl_blz As Global.System.Data.DataColumn
        
        Private columndl_steuernummer As Global.System.Data.DataColumn
        
        Private columndl_ustidnr As Global.System.Data.DataColumn
        
        Private columndl_pauschalierer As Global.System.Data.DataColumn
        
        Private columndl_bankname As Global.System.Data.DataColumn
        
        Private columndl_firma As Global.System.Data.DataColumn
        
        Private columndl_laenderkuerzel As Global.System.Data.DataColumn
        
        Private columndl_kundennummer_intern As Global.System.Data.DataColumn
        
        Private columnpos_jahr As Global.System.Data.DataColumn
        
        Private columnpos_monat As Global.System.Data.DataColumn
        
        Private columnpos_tag As Global.System.Data.DataColumn
        
        Private columnpos_datum As Global.System.Data.DataColumn
        
        Private columnpos_umfang As Global.System.Data.DataColumn
        
        Private columnpos_fkeinheit As Global.System.Data.DataColumn
        
        Private columnpos_einheit As Global.System.Data.DataColumn
        
        Private columnavgpos_faktor As Global.System.Data.DataColumn
        
        Private columnpos_preis As Global.System.Data.DataColumn
        
        Private columnhasdefaultprice As Global.System.Data.DataColumn
        
        Private columnpos_ust_satz As Global.System.Data.DataColumn
        
        Private columnpos_ust_anmerkung As Global.System.Data.DataColumn
        
        Private columnpos_netto As Global.System.Data.DataColumn
        
        Private columnpos_mwst As Global.System.Data.DataColumn
        
        Private columnpos_brutto As Global.System.Data.DataColumn
        
        Private columnprozesstyp As Global.System.Data.DataColumn
        
        Private columnpos_preis_bew As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTableReport45"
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
        Public ReadOnly Property fkressourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkressource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ressourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnressource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property gueltigvonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngueltigvon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property gueltigbisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngueltigbis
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
        Public ReadOnly Property fkmassnahmeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkmassnahme
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property massnahmeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmassnahme
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkprozesstypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkprozesstyp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkkostenstelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkkostenstelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kostenstelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkostenstelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property referenzpreisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferenzpreis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property referenzfaktorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferenzfaktor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idrechnungsstellerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidrechnungssteller
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_nachnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_nachname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_vornameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_vorname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_strasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_strasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_hausnummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_hausnummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_plzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_plz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_ortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_ort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_kontonummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_kontonummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_blzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_blz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_steuernummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_steuernummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_ustidnrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_ustidnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_pauschaliererColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_pauschalierer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_banknameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_bankname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_firmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_firma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rs_laenderkuerzelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrs_laenderkuerzel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property iddienstleisterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columniddienstleister
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_nachnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_nachname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_vornameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_vorname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_strasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_strasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_hausnummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_hausnummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_plzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_plz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_ortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_ort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_kontonummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_kontonummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_blzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_blz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_steuernummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_steuernummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_ustidnrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_ustidnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_pauschaliererColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_pauschalierer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_banknameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_bankname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_firmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_firma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_laenderkuerzelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_laenderkuerzel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dl_kundennummer_internColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndl_kundennummer_intern
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_jahrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_jahr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_monatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_monat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_tagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_tag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_datumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_datum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_umfangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_umfang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_fkeinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_fkeinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_einheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_einheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property avgpos_faktorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavgpos_faktor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_preisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_preis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasdefaultpriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasdefaultprice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_ust_satzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_ust_satz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_ust_anmerkungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_ust_anmerkung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_nettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_netto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_mwstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_mwst
            End Get
        End Property
        
    End Class
    
End Class
