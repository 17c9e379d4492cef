Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTable10000DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DataTable10000RowChangingEvent) Is Nothing) Then
                RaiseEvent DataTable10000RowChanging(Me, New DataTable10000RowChangeEvent(CType(e.Row,DataTable10000Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DataTable10000RowDeletedEvent) Is Nothing) Then
                RaiseEvent DataTable10000RowDeleted(Me, New DataTable10000RowChangeEvent(CType(e.Row,DataTable10000Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DataTable10000RowDeletingEvent) Is Nothing) Then
                RaiseEvent DataTable10000RowDeleting(Me, New DataTable10000RowChangeEvent(CType(e.Row,DataTable10000Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataTable10000Row(ByVal row As DataTable10000Row)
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
            attribute2.FixedValue = "DataTable10000DataTable"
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
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DataTableReport33DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfkbga As Global.System.Data.DataColumn
        
        Private columnbga As Global.System.Data.DataColumn
        
        Private columnreferenzpreis As Global.System.Data.DataColumn
        
        Private columnreferenztmanteil As Global.System.Data.DataColumn
        
        Private columnfkproduktobjekt As Global.System.Data.DataColumn
        
        Private columnproduktobjekt As Global.System.Data.DataColumn
        
        Private columnidempfaenger As Global.System.Data.DataColumn
        
        Private columnem_nachname As Global.System.Data.DataColumn
        
        Private columnem_vorname As Global.System.Data.DataColumn
        
        Private columnem_strasse As Global.System.Data.DataColumn
        
        Private columnem_hausnummer As Global.System.Data.DataColumn
        
        Private columnem_plz As Global.System.Data.DataColumn
        
        Private columnem_ort As Global.System.Data.DataColumn
        
        Private columnem_kundennummer_mr As Global.System.Data.DataColumn
        
        Private columnem_kontonummer As Global.System.Data.DataColumn
        
        Private columnem_blz As Global.System.Data.DataColumn
        
        Private columnidlieferant As Global.System.Data.DataColumn
        
        Private columnnachname As Global.System.Data.DataColumn
        
        Private columnvorname As Global.System.Data.DataColumn
        
        Private columnstrasse As Global.System.Data.DataColumn
        
        Private columnhausnummer As Global.System.Data.DataColumn
        
        Private columnplz As Global.System.Data.DataColumn
        
        Private columnort As Global.System.Data.DataColumn
        
        Private columnkundennummer_mr As Global.System.Data.DataColumn
        
        Private columnkontonummer As Global.System.Data.DataColumn
        
        Private columnblz As Global.System.Data.DataColumn
        
        Private columnfkflurstueck_lieferant As Global.System.Data.DataColumn
        
        Private columnlf_flurstueck As Global.System.Data.DataColumn
        
        Private columnlf_fid As Global.System.Data.DataColumn
        
        Private columnlf_flaechelf As Global.System.Data.DataColumn
        
        Private columnpfkeinheit As Global.System.Data.DataColumn
        
        Private columneinheitflaeche As Global.System.Data.DataColumn
        
        Private columnsumfm As Global.System.Data.DataColumn
        
        Private columnfkeinheit As Global.System.Data.DataColumn
        
        Private columneinheit As Global.System.Data.DataColumn
        
        Private columnavgtmanteil As Global.System.Data.DataColumn
        
        Private columnpos_preis As Global.System.Data.DataColumn
        
        Private columnpos_netto As Global.System.Data.DataColumn
        
        Private columnem_steuernummer As Global.System.Data.DataColumn
        
        Private columnem_ustidnr As Global.System.Data.DataColumn
        
        Private columnlf_steuernummer As Global.System.Data.DataColumn
        
        Private columnlf_ustidnr As Global.System.Data.DataColumn
        
        Private columnlf_pauschalierer As Global.System.Data.DataColumn
        
        Private columnlf_kundennummer_intern As Global.System.Data.DataColumn
        
        Private columnpos_brutto As Global.System.Data.DataColumn
        
        Private columnpos_mwst As Global.System.Data.DataColumn
        
        Private columnmwstsatz As Global.System.Data.DataColumn
        
        Private columnem_bankname As Global.System.Data.DataColumn
        
        Private columnlf_bankname As Global.System.Data.DataColumn
        
        Private columnem_firma As Global.System.Data.DataColumn
        
        Private columnem_tel As Global.System.Data.DataColumn
        
        Private columnem_fax As Global.System.Data.DataColumn
        
        Private columnem_email As Global.System.Data.DataColumn
        
        Private columnem_laenderkuerzel As Global.System.Data.DataColumn
        
        Private columnlf_firma As Global.System.Data.DataColumn
        
        Private columnlf_laenderkuerzel As Global.System.Data.DataColumn
        
        Private columnhasdefaultprice As Global.System.Data.DataColumn
        
        Private columnust_anmerkung As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTableReport33"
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
        Public ReadOnly Property referenzpreisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferenzpreis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property referenztmanteilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferenztmanteil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkproduktobjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkproduktobjekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property produktobjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproduktobjekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idempfaengerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidempfaenger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_nachnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_nachname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_vornameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_vorname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_strasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_strasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_hausnummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_hausnummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_plzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_plz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_ortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_ort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_kundennummer_mrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_kundennummer_mr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_kontonummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_kontonummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_blzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_blz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idlieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidlieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nachnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnachname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vornameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvorname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property strasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hausnummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhausnummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property plzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kundennummer_mrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkundennummer_mr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kontonummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkontonummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property blzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fkflurstueck_lieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfkflurstueck_lieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_flurstueckColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_flurstueck
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_fidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_fid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_flaechelfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_flaechelf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pfkeinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpfkeinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property einheitflaecheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneinheitflaeche
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sumfmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsumfm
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
        Public ReadOnly Property avgtmanteilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavgtmanteil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_preisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_preis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_nettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_netto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_steuernummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_steuernummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_ustidnrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_ustidnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_steuernummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_steuernummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_ustidnrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_ustidnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_pauschaliererColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_pauschalierer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_kundennummer_internColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_kundennummer_intern
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_bruttoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_brutto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_mwstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_mwst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mwstsatzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmwstsatz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_banknameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_bankname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_banknameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_bankname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_firmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_firma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property em_laenderkuerzelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnem_laenderkuerzel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_firmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_firma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lf_laenderkuerzelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlf_laenderkuerzel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasdefaultpriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasdefaultprice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ust_anmerkungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnust_anmerkung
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTableReport33Row
            Get
                Return CType(Me.Rows(index),DataTableReport33Row)
            End Get
        End Property
        
        Public Event DataTableReport33RowChanging As DataTableReport33RowChangeEventHandler
        
        Public Event DataTableReport33RowChanged As DataTableReport33RowChangeEventHandler
        
        Public Event DataTableReport33RowDeleting As DataTableReport33RowChangeEventHandler
        
        Public Event DataTableReport33RowDeleted As DataTableReport33RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataTableReport33Row(ByVal row As DataTableReport33Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataTableReport33Row( _
                    ByVal fkbga As Integer,  _
                    ByVal bga As String,  _
                    ByVal referenzpreis As Double,  _
                    ByVal referenztmanteil As Double,  _
                    ByVal fkproduktobjekt As Integer,  _
                    ByVal produktobjekt As String,  _
                    ByVal idempfaenger As Integer,  _
                    ByVal em_nachname As String,  _
                    ByVal em_vorname As String,  _
                    ByVal em_strasse As String,  _
                    ByVal em_hausnummer As String,  _
                    ByVal em_plz As String,  _
                    ByVal em_ort As String,  _
                    ByVal em_kundennummer_mr As String,  _
                    ByVal em_kontonummer As String,  _
                    ByVal em_blz As String,  _
                    ByVal idlieferant As Integer,  _
                    ByVal nachname As String,  _
                    ByVal vorname As String,  _
                    ByVal strasse As String,  _
                    ByVal hausnummer As String,  _
                    ByVal plz As String,  _
                    ByVal ort As String,  _
                    ByVal kundennummer_mr As String,  _
                    ByVal kontonummer As String,  _
                    ByVal blz As String,  _
                    ByVal fkflurstueck_lieferant As Integer,  _
                    ByVal lf_flurstueck As String,  _
                    ByVal lf_fid As String,  _
                    ByVal lf_flaechelf As Double,  _
                    ByVal pfkeinheit As Integer,  _
                    ByVal einheitflaeche As String,  _
                    ByVal sumfm As Double,  _
                    ByVal fkeinheit As Integer,  _
                    ByVal einheit As String,  _
                    ByVal avgtmanteil As Double,  _
                    ByVal pos_preis As Double,  _
                    ByVal pos_netto As Double,  _
                    ByVal em_steuernummer As String,  _
                    ByVal em_ustidnr As String,  _
                    ByVal lf_steuernummer As String,  _
                    ByVal lf_ustidnr As String,  _
                    ByVal lf_pauschalierer As Integer,  _
                    ByVal lf_kundennummer_intern As String,  _
                    ByVal pos_brutto As Double,  _
                    ByVal pos_mwst As Double,  _
                    ByVal mwstsatz As Double,  _
                    ByVal em_bankname As String,  _
                    ByVal lf_bankname As String,  _
                    ByVal em_firma As String,  _
                    ByVal em_tel As String,  _
                    ByVal em_fax As String,  _
                    ByVal em_email As String,  _
                    ByVal em_laenderkuerzel As String,  _
                    ByVal lf_firma As String,  _
                    ByVal lf_laenderkuerzel As String,  _
                    ByVal hasdefaultprice As Integer,  _
                    ByVal ust_anmerkung As String) As DataTableReport33Row
            Dim rowDataTableReport33Row As DataTableReport33Row = CType(Me.NewRow,DataTableReport33Row)
            Dim columnValuesArray() As Object = New Object() {fkbga, bga, referenzpreis, referenztmanteil, fkproduktobjekt, produktobjekt, idempfaenger, em_nachname, em_vorname, em_strasse, em_hausnummer, em_plz, em_ort, em_kundennummer_mr, em_kontonummer, em_blz, idlieferant, nachname, vorname, strasse, hausnummer, plz, ort, kundennummer_mr, kontonummer, blz, fkflurstueck_lieferant, lf_flurstueck, lf_fid, lf_flaechelf, pfkeinheit, einheitflaeche, sumfm, fkeinheit, einheit, avgtmanteil, pos_preis, pos_netto, em_steuernummer, em_ustidnr, lf_steuernummer, lf_ustidnr, lf_pauschalierer, lf_kundennummer_intern, pos_brutto, pos_mwst, mwstsatz, em_bankname, lf_bankname, em_firma, em_tel, em_fax, em_email, em_laenderkuerzel, lf_firma, lf_laenderkuerzel, hasdefaultprice, ust_anmerkung}
            rowDataTableReport33Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTableReport33Row)
            Return rowDataTableReport33Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTableReport33DataTable = CType(MyBase.Clone,DataTableReport33DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTableReport33DataTable()
        End Function
        
    End Class
    
End Class
