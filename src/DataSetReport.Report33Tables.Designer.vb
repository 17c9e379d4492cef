Option Strict Off
Option Explicit On


Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport33DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfkbga = MyBase.Columns("fkbga")
            Me.columnbga = MyBase.Columns("bga")
            Me.columnreferenzpreis = MyBase.Columns("referenzpreis")
            Me.columnreferenztmanteil = MyBase.Columns("referenztmanteil")
            Me.columnfkproduktobjekt = MyBase.Columns("fkproduktobjekt")
            Me.columnproduktobjekt = MyBase.Columns("produktobjekt")
            Me.columnidempfaenger = MyBase.Columns("idempfaenger")
            Me.columnem_nachname = MyBase.Columns("em_nachname")
            Me.columnem_vorname = MyBase.Columns("em_vorname")
            Me.columnem_strasse = MyBase.Columns("em_strasse")
            Me.columnem_hausnummer = MyBase.Columns("em_hausnummer")
            Me.columnem_plz = MyBase.Columns("em_plz")
            Me.columnem_ort = MyBase.Columns("em_ort")
            Me.columnem_kundennummer_mr = MyBase.Columns("em_kundennummer_mr")
            Me.columnem_kontonummer = MyBase.Columns("em_kontonummer")
            Me.columnem_blz = MyBase.Columns("em_blz")
            Me.columnidlieferant = MyBase.Columns("idlieferant")
            Me.columnnachname = MyBase.Columns("nachname")
            Me.columnvorname = MyBase.Columns("vorname")
            Me.columnstrasse = MyBase.Columns("strasse")
            Me.columnhausnummer = MyBase.Columns("hausnummer")
            Me.columnplz = MyBase.Columns("plz")
            Me.columnort = MyBase.Columns("ort")
            Me.columnkundennummer_mr = MyBase.Columns("kundennummer_mr")
            Me.columnkontonummer = MyBase.Columns("kontonummer")
            Me.columnblz = MyBase.Columns("blz")
            Me.columnfkflurstueck_lieferant = MyBase.Columns("fkflurstueck_lieferant")
            Me.columnlf_flurstueck = MyBase.Columns("lf_flurstueck")
            Me.columnlf_fid = MyBase.Columns("lf_fid")
            Me.columnlf_flaechelf = MyBase.Columns("lf_flaechelf")
            Me.columnpfkeinheit = MyBase.Columns("pfkeinheit")
            Me.columneinheitflaeche = MyBase.Columns("einheitflaeche")
            Me.columnsumfm = MyBase.Columns("sumfm")
            Me.columnfkeinheit = MyBase.Columns("fkeinheit")
            Me.columneinheit = MyBase.Columns("einheit")
            Me.columnavgtmanteil = MyBase.Columns("avgtmanteil")
            Me.columnpos_preis = MyBase.Columns("pos_preis")
            Me.columnpos_netto = MyBase.Columns("pos_netto")
            Me.columnem_steuernummer = MyBase.Columns("em_steuernummer")
            Me.columnem_ustidnr = MyBase.Columns("em_ustidnr")
            Me.columnlf_steuernummer = MyBase.Columns("lf_steuernummer")
            Me.columnlf_ustidnr = MyBase.Columns("lf_ustidnr")
            Me.columnlf_pauschalierer = MyBase.Columns("lf_pauschalierer")
            Me.columnlf_kundennummer_intern = MyBase.Columns("lf_kundennummer_intern")
            Me.columnpos_brutto = MyBase.Columns("pos_brutto")
            Me.columnpos_mwst = MyBase.Columns("pos_mwst")
            Me.columnmwstsatz = MyBase.Columns("mwstsatz")
            Me.columnem_bankname = MyBase.Columns("em_bankname")
            Me.columnlf_bankname = MyBase.Columns("lf_bankname")
            Me.columnem_firma = MyBase.Columns("em_firma")
            Me.columnem_tel = MyBase.Columns("em_tel")
            Me.columnem_fax = MyBase.Columns("em_fax")
            Me.columnem_email = MyBase.Columns("em_email")
            Me.columnem_laenderkuerzel = MyBase.Columns("em_laenderkuerzel")
            Me.columnlf_firma = MyBase.Columns("lf_firma")
            Me.columnlf_laenderkuerzel = MyBase.Columns("lf_laenderkuerzel")
            Me.columnhasdefaultprice = MyBase.Columns("hasdefaultprice")
            Me.columnust_anmerkung = MyBase.Columns("ust_anmerkung")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfkbga = New Global.System.Data.DataColumn("fkbga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkbga)
            Me.columnbga = New Global.System.Data.DataColumn("bga", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbga)
            Me.columnreferenzpreis = New Global.System.Data.DataColumn("referenzpreis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreferenzpreis)
            Me.columnreferenztmanteil = New Global.System.Data.DataColumn("referenztmanteil", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreferenztmanteil)
            Me.columnfkproduktobjekt = New Global.System.Data.DataColumn("fkproduktobjekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkproduktobjekt)
            Me.columnproduktobjekt = New Global.System.Data.DataColumn("produktobjekt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproduktobjekt)
            Me.columnidempfaenger = New Global.System.Data.DataColumn("idempfaenger", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidempfaenger)
            Me.columnem_nachname = New Global.System.Data.DataColumn("em_nachname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_nachname)
            Me.columnem_vorname = New Global.System.Data.DataColumn("em_vorname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_vorname)
            Me.columnem_strasse = New Global.System.Data.DataColumn("em_strasse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_strasse)
            Me.columnem_hausnummer = New Global.System.Data.DataColumn("em_hausnummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_hausnummer)
            Me.columnem_plz = New Global.System.Data.DataColumn("em_plz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_plz)
            Me.columnem_ort = New Global.System.Data.DataColumn("em_ort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_ort)
            Me.columnem_kundennummer_mr = New Global.System.Data.DataColumn("em_kundennummer_mr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_kundennummer_mr)
            Me.columnem_kontonummer = New Global.System.Data.DataColumn("em_kontonummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_kontonummer)
            Me.columnem_blz = New Global.System.Data.DataColumn("em_blz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_blz)
            Me.columnidlieferant = New Global.System.Data.DataColumn("idlieferant", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidlieferant)
            Me.columnnachname = New Global.System.Data.DataColumn("nachname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnachname)
            Me.columnvorname = New Global.System.Data.DataColumn("vorname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvorname)
            Me.columnstrasse = New Global.System.Data.DataColumn("strasse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrasse)
            Me.columnhausnummer = New Global.System.Data.DataColumn("hausnummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhausnummer)
            Me.columnplz = New Global.System.Data.DataColumn("plz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplz)
            Me.columnort = New Global.System.Data.DataColumn("ort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnort)
            Me.columnkundennummer_mr = New Global.System.Data.DataColumn("kundennummer_mr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkundennummer_mr)
            Me.columnkontonummer = New Global.System.Data.DataColumn("kontonummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkontonummer)
            Me.columnblz = New Global.System.Data.DataColumn("blz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblz)
            Me.columnfkflurstueck_lieferant = New Global.System.Data.DataColumn("fkflurstueck_lieferant", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkflurstueck_lieferant)
            Me.columnlf_flurstueck = New Global.System.Data.DataColumn("lf_flurstueck", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_flurstueck)
            Me.columnlf_fid = New Global.System.Data.DataColumn("lf_fid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_fid)
            Me.columnlf_flaechelf = New Global.System.Data.DataColumn("lf_flaechelf", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_flaechelf)
            Me.columnpfkeinheit = New Global.System.Data.DataColumn("pfkeinheit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpfkeinheit)
            Me.columneinheitflaeche = New Global.System.Data.DataColumn("einheitflaeche", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneinheitflaeche)
            Me.columnsumfm = New Global.System.Data.DataColumn("sumfm", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsumfm)
            Me.columnfkeinheit = New Global.System.Data.DataColumn("fkeinheit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkeinheit)
            Me.columneinheit = New Global.System.Data.DataColumn("einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneinheit)
            Me.columnavgtmanteil = New Global.System.Data.DataColumn("avgtmanteil", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavgtmanteil)
            Me.columnpos_preis = New Global.System.Data.DataColumn("pos_preis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_preis)
            Me.columnpos_netto = New Global.System.Data.DataColumn("pos_netto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_netto)
            Me.columnem_steuernummer = New Global.System.Data.DataColumn("em_steuernummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_steuernummer)
            Me.columnem_ustidnr = New Global.System.Data.DataColumn("em_ustidnr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_ustidnr)
            Me.columnlf_steuernummer = New Global.System.Data.DataColumn("lf_steuernummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_steuernummer)
            Me.columnlf_ustidnr = New Global.System.Data.DataColumn("lf_ustidnr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_ustidnr)
            Me.columnlf_pauschalierer = New Global.System.Data.DataColumn("lf_pauschalierer", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_pauschalierer)
            Me.columnlf_kundennummer_intern = New Global.System.Data.DataColumn("lf_kundennummer_intern", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_kundennummer_intern)
            Me.columnpos_brutto = New Global.System.Data.DataColumn("pos_brutto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_brutto)
            Me.columnpos_mwst = New Global.System.Data.DataColumn("pos_mwst", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_mwst)
            Me.columnmwstsatz = New Global.System.Data.DataColumn("mwstsatz", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmwstsatz)
            Me.columnem_bankname = New Global.System.Data.DataColumn("em_bankname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_bankname)
            Me.columnlf_bankname = New Global.System.Data.DataColumn("lf_bankname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_bankname)
            Me.columnem_firma = New Global.System.Data.DataColumn("em_firma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_firma)
            Me.columnem_tel = New Global.System.Data.DataColumn("em_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_tel)
            Me.columnem_fax = New Global.System.Data.DataColumn("em_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_fax)
            Me.columnem_email = New Global.System.Data.DataColumn("em_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_email)
            Me.columnem_laenderkuerzel = New Global.System.Data.DataColumn("em_laenderkuerzel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnem_laenderkuerzel)
            Me.columnlf_firma = New Global.System.Data.DataColumn("lf_firma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_firma)
            Me.columnlf_laenderkuerzel = New Global.System.Data.DataColumn("lf_laenderkuerzel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlf_laenderkuerzel)
            Me.columnhasdefaultprice = New Global.System.Data.DataColumn("hasdefaultprice", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasdefaultprice)
            Me.columnust_anmerkung = New Global.System.Data.DataColumn("ust_anmerkung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnust_anmerkung)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataTableReport33Row() As DataTableReport33Row
            Return CType(Me.NewRow,DataTableReport33Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTableReport33Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTableReport33Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTableReport33RowChanged(Me, New DataTableReport33RowChangeEvent(CType(e.Row,DataTableReport33Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTableReport33RowChanging(Me, New DataTableReport33RowChangeEvent(CType(e.Row,DataTableReport33Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTableReport33RowDeleted(Me, New DataTableReport33RowChangeEvent(CType(e.Row,DataTableReport33Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTableReport33RowDeleting(Me, New DataTableReport33RowChangeEvent(CType(e.Row,DataTableReport33Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataTableReport33Row(ByVal row As DataTableReport33Row)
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
            attribute2.FixedValue = "DataTableReport33DataTable"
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
    Partial Public Class DataTableReport33_2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnzahlungsziel1 As Global.System.Data.DataColumn
        
        Private columnanteil1 As Global.System.Data.DataColumn
        
        Private columnzahlungsziel2 As Global.System.Data.DataColumn
        
        Private columnanteil2 As Global.System.Data.DataColumn
        
        Private columnzahlungsziel3 As Global.System.Data.DataColumn
        
        Private columnanteil3 As Global.System.Data.DataColumn
        
        Private columnzahlungsziel4 As Global.System.Data.DataColumn
        
        Private columnanteil4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTableReport33_2"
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
        Public ReadOnly Property zahlungsziel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnzahlungsziel1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anteil1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnanteil1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zahlungsziel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnzahlungsziel2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anteil2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnanteil2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zahlungsziel3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnzahlungsziel3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anteil3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnanteil3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zahlungsziel4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnzahlungsziel4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anteil4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnanteil4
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTableReport33_2Row
            Get
                Return CType(Me.Rows(index),DataTableReport33_2Row)
            End Get
        End Property
        
        Public Event DataTableReport33_2RowChanging As DataTableReport33_2RowChangeEventHandler
        
        Public Event DataTableReport33_2RowChanged As DataTableReport33_2RowChangeEventHandler
        
        Public Event DataTableReport33_2RowDeleting As DataTableReport33_2RowChangeEventHandler
        
        Public Event DataTableReport33_2RowDeleted As DataTableReport33_2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataTableReport33_2Row(ByVal row As DataTableReport33_2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataTableReport33_2Row(ByVal zahlungsziel1 As Date, ByVal anteil1 As Double, ByVal zahlungsziel2 As Date, ByVal anteil2 As Double, ByVal zahlungsziel3 As Date, ByVal anteil3 As Double, ByVal zahlungsziel4 As Date, ByVal anteil4 As Double) As DataTableReport33_2Row
            Dim rowDataTableReport33_2Row As DataTableReport33_2Row = CType(Me.NewRow,DataTableReport33_2Row)
            Dim columnValuesArray() As Object = New Object() {zahlungsziel1, anteil1, zahlungsziel2, anteil2, zahlungsziel3, anteil3, zahlungsziel4, anteil4}
            rowDataTableReport33_2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTableReport33_2Row)
            Return rowDataTableReport33_2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTableReport33_2DataTable = CType(MyBase.Clone,DataTableReport33_2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTableReport33_2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnzahlungsziel1 = MyBase.Columns("zahlungsziel1")
            Me.columnanteil1 = MyBase.Columns("anteil1")
            Me.columnzahlungsziel2 = MyBase.Columns("zahlungsziel2")
            Me.columnanteil2 = MyBase.Columns("anteil2")
            Me.columnzahlungsziel3 = MyBase.Columns("zahlungsziel3")
            Me.columnanteil3 = MyBase.Columns("anteil3")
            Me.columnzahlungsziel4 = MyBase.Columns("zahlungsziel4")
            Me.columnanteil4 = MyBase.Columns("anteil4")
        End Sub
        
    End Class
    
End Class
