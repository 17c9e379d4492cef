Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport45DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_bruttoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_brutto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property prozesstypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprozesstyp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pos_preis_bewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpos_preis_bew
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTableReport45Row
            Get
                Return CType(Me.Rows(index),DataTableReport45Row)
            End Get
        End Property
        
        Public Event DataTableReport45RowChanging As DataTableReport45RowChangeEventHandler
        
        Public Event DataTableReport45RowChanged As DataTableReport45RowChangeEventHandler
        
        Public Event DataTableReport45RowDeleting As DataTableReport45RowChangeEventHandler
        
        Public Event DataTableReport45RowDeleted As DataTableReport45RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataTableReport45Row(ByVal row As DataTableReport45Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataTableReport45Row( _
                    ByVal fkbga As Integer,  _
                    ByVal bga As String,  _
                    ByVal fkressource As Integer,  _
                    ByVal ressource As String,  _
                    ByVal gueltigvon As Date,  _
                    ByVal gueltigbis As Date,  _
                    ByVal fkprodukt As Integer,  _
                    ByVal produkt As String,  _
                    ByVal fkmassnahme As Integer,  _
                    ByVal massnahme As String,  _
                    ByVal fkprozesstyp As Integer,  _
                    ByVal fkkostenstelle As Integer,  _
                    ByVal kostenstelle As String,  _
                    ByVal referenzpreis As Double,  _
                    ByVal referenzfaktor As Double,  _
                    ByVal idrechnungssteller As Integer,  _
                    ByVal rs_nachname As String,  _
                    ByVal rs_vorname As String,  _
                    ByVal rs_strasse As String,  _
                    ByVal rs_hausnummer As String,  _
                    ByVal rs_plz As String,  _
                    ByVal rs_ort As String,  _
                    ByVal rs_kontonummer As String,  _
                    ByVal rs_blz As String,  _
                    ByVal rs_steuernummer As String,  _
                    ByVal rs_ustidnr As String,  _
                    ByVal rs_pauschalierer As String,  _
                    ByVal rs_bankname As String,  _
                    ByVal rs_firma As String,  _
                    ByVal rs_tel As String,  _
                    ByVal rs_fax As String,  _
                    ByVal rs_email As String,  _
                    ByVal rs_laenderkuerzel As String,  _
                    ByVal iddienstleister As Integer,  _
                    ByVal dl_nachname As String,  _
                    ByVal dl_vorname As String,  _
                    ByVal dl_strasse As String,  _
                    ByVal dl_hausnummer As String,  _
                    ByVal dl_plz As String,  _
                    ByVal dl_ort As String,  _
                    ByVal dl_kontonummer As String,  _
                    ByVal dl_blz As String,  _
                    ByVal dl_steuernummer As String,  _
                    ByVal dl_ustidnr As String,  _
                    ByVal dl_pauschalierer As String,  _
                    ByVal dl_bankname As String,  _
                    ByVal dl_firma As String,  _
                    ByVal dl_laenderkuerzel As String,  _
                    ByVal dl_kundennummer_intern As String,  _
                    ByVal pos_jahr As Integer,  _
                    ByVal pos_monat As Integer,  _
                    ByVal pos_tag As Integer,  _
                    ByVal pos_datum As Date,  _
                    ByVal pos_umfang As Double,  _
                    ByVal pos_fkeinheit As Integer,  _
                    ByVal pos_einheit As String,  _
                    ByVal avgpos_faktor As Double,  _
                    ByVal pos_preis As Double,  _
                    ByVal hasdefaultprice As String,  _
                    ByVal pos_ust_satz As Double,  _
                    ByVal pos_ust_anmerkung As String,  _
                    ByVal pos_netto As Double,  _
                    ByVal pos_mwst As Double,  _
                    ByVal pos_brutto As Double,  _
                    ByVal prozesstyp As String,  _
                    ByVal pos_preis_bew As Double) As DataTableReport45Row
            Dim rowDataTableReport45Row As DataTableReport45Row = CType(Me.NewRow,DataTableReport45Row)
            Dim columnValuesArray() As Object = New Object() {fkbga, bga, fkressource, ressource, gueltigvon, gueltigbis, fkprodukt, produkt, fkmassnahme, massnahme, fkprozesstyp, fkkostenstelle, kostenstelle, referenzpreis, referenzfaktor, idrechnungssteller, rs_nachname, rs_vorname, rs_strasse, rs_hausnummer, rs_plz, rs_ort, rs_kontonummer, rs_blz, rs_steuernummer, rs_ustidnr, rs_pauschalierer, rs_bankname, rs_firma, rs_tel, rs_fax, rs_email, rs_laenderkuerzel, iddienstleister, dl_nachname, dl_vorname, dl_strasse, dl_hausnummer, dl_plz, dl_ort, dl_kontonummer, dl_blz, dl_steuernummer, dl_ustidnr, dl_pauschalierer, dl_bankname, dl_firma, dl_laenderkuerzel, dl_kundennummer_intern, pos_jahr, pos_monat, pos_tag, pos_datum, pos_umfang, pos_fkeinheit, pos_einheit, avgpos_faktor, pos_preis, hasdefaultprice, pos_ust_satz, pos_ust_anmerkung, pos_netto, pos_mwst, pos_brutto, prozesstyp, pos_preis_bew}
            rowDataTableReport45Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTableReport45Row)
            Return rowDataTableReport45Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTableReport45DataTable = CType(MyBase.Clone,DataTableReport45DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTableReport45DataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfkbga = MyBase.Columns("fkbga")
            Me.columnbga = MyBase.Columns("bga")
            Me.columnfkressource = MyBase.Columns("fkressource")
            Me.columnressource = MyBase.Columns("ressource")
            Me.columngueltigvon = MyBase.Columns("gueltigvon")
            Me.columngueltigbis = MyBase.Columns("gueltigbis")
            Me.columnfkprodukt = MyBase.Columns("fkprodukt")
            Me.columnprodukt = MyBase.Columns("produkt")
            Me.columnfkmassnahme = MyBase.Columns("fkmassnahme")
            Me.columnmassnahme = MyBase.Columns("massnahme")
            Me.columnfkprozesstyp = MyBase.Columns("fkprozesstyp")
            Me.columnfkkostenstelle = MyBase.Columns("fkkostenstelle")
            Me.columnkostenstelle = MyBase.Columns("kostenstelle")
            Me.columnreferenzpreis = MyBase.Columns("referenzpreis")
            Me.columnreferenzfaktor = MyBase.Columns("referenzfaktor")
            Me.columnidrechnungssteller = MyBase.Columns("idrechnungssteller")
            Me.columnrs_nachname = MyBase.Columns("rs_nachname")
            Me.columnrs_vorname = MyBase.Columns("rs_vorname")
            Me.columnrs_strasse = MyBase.Columns("rs_strasse")
            Me.columnrs_hausnummer = MyBase.Columns("rs_hausnummer")
            Me.columnrs_plz = MyBase.Columns("rs_plz")
            Me.columnrs_ort = MyBase.Columns("rs_ort")
            Me.columnrs_kontonummer = MyBase.Columns("rs_kontonummer")
            Me.columnrs_blz = MyBase.Columns("rs_blz")
            Me.columnrs_steuernummer = MyBase.Columns("rs_steuernummer")
            Me.columnrs_ustidnr = MyBase.Columns("rs_ustidnr")
            Me.columnrs_pauschalierer = MyBase.Columns("rs_pauschalierer")
            Me.columnrs_bankname = MyBase.Columns("rs_bankname")
            Me.columnrs_firma = MyBase.Columns("rs_firma")
            Me.columnrs_tel = MyBase.Columns("rs_tel")
            Me.columnrs_fax = MyBase.Columns("rs_fax")
            Me.columnrs_email = MyBase.Columns("rs_email")
            Me.columnrs_laenderkuerzel = MyBase.Columns("rs_laenderkuerzel")
            Me.columniddienstleister = MyBase.Columns("iddienstleister")
            Me.columndl_nachname = MyBase.Columns("dl_nachname")
            Me.columndl_vorname = MyBase.Columns("dl_vorname")
            Me.columndl_strasse = MyBase.Columns("dl_strasse")
            Me.columndl_hausnummer = MyBase.Columns("dl_hausnummer")
            Me.columndl_plz = MyBase.Columns("dl_plz")
            Me.columndl_ort = MyBase.Columns("dl_ort")
            Me.columndl_kontonummer = MyBase.Columns("dl_kontonummer")
            Me.columndl_blz = MyBase.Columns("dl_blz")
            Me.columndl_steuernummer = MyBase.Columns("dl_steuernummer")
            Me.columndl_ustidnr = MyBase.Columns("dl_ustidnr")
            Me.columndl_pauschalierer = MyBase.Columns("dl_pauschalierer")
            Me.columndl_bankname = MyBase.Columns("dl_bankname")
            Me.columndl_firma = MyBase.Columns("dl_firma")
            Me.columndl_laenderkuerzel = MyBase.Columns("dl_laenderkuerzel")
            Me.columndl_kundennummer_intern = MyBase.Columns("dl_kundennummer_intern")
            Me.columnpos_jahr = MyBase.Columns("pos_jahr")
            Me.columnpos_monat = MyBase.Columns("pos_monat")
            Me.columnpos_tag = MyBase.Columns("pos_tag")
            Me.columnpos_datum = MyBase.Columns("pos_datum")
            Me.columnpos_umfang = MyBase.Columns("pos_umfang")
            Me.columnpos_fkeinheit = MyBase.Columns("pos_fkeinheit")
            Me.columnpos_einheit = MyBase.Columns("pos_einheit")
            Me.columnavgpos_faktor = MyBase.Columns("avgpos_faktor")
            Me.columnpos_preis = MyBase.Columns("pos_preis")
            Me.columnhasdefaultprice = MyBase.Columns("hasdefaultprice")
            Me.columnpos_ust_satz = MyBase.Columns("pos_ust_satz")
            Me.columnpos_ust_anmerkung = MyBase.Columns("pos_ust_anmerkung")
            Me.columnpos_netto = MyBase.Columns("pos_netto")
            Me.columnpos_mwst = MyBase.Columns("pos_mwst")
            Me.columnpos_brutto = MyBase.Columns("pos_brutto")
            Me.columnprozesstyp = MyBase.Columns("prozesstyp")
            Me.columnpos_preis_bew = MyBase.Columns("pos_preis_bew")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfkbga = New Global.System.Data.DataColumn("fkbga", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkbga)
            Me.columnbga = New Global.System.Data.DataColumn("bga", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbga)
            Me.columnfkressource = New Global.System.Data.DataColumn("fkressource", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkressource)
            Me.columnressource = New Global.System.Data.DataColumn("ressource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnressource)
            Me.columngueltigvon = New Global.System.Data.DataColumn("gueltigvon", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngueltigvon)
            Me.columngueltigbis = New Global.System.Data.DataColumn("gueltigbis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngueltigbis)
            Me.columnfkprodukt = New Global.System.Data.DataColumn("fkprodukt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkprodukt)
            Me.columnprodukt = New Global.System.Data.DataColumn("produkt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprodukt)
            Me.columnfkmassnahme = New Global.System.Data.DataColumn("fkmassnahme", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkmassnahme)
            Me.columnmassnahme = New Global.System.Data.DataColumn("massnahme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmassnahme)
            Me.columnfkprozesstyp = New Global.System.Data.DataColumn("fkprozesstyp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkprozesstyp)
            Me.columnfkkostenstelle = New Global.System.Data.DataColumn("fkkostenstelle", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfkkostenstelle)
            Me.columnkostenstelle = New Global.System.Data.DataColumn("kostenstelle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkostenstelle)
            Me.columnreferenzpreis = New Global.System.Data.DataColumn("referenzpreis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreferenzpreis)
            Me.columnreferenzfaktor = New Global.System.Data.DataColumn("referenzfaktor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreferenzfaktor)
            Me.columnidrechnungssteller = New Global.System.Data.DataColumn("idrechnungssteller", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidrechnungssteller)
            Me.columnrs_nachname = New Global.System.Data.DataColumn("rs_nachname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_nachname)
            Me.columnrs_vorname = New Global.System.Data.DataColumn("rs_vorname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_vorname)
            Me.columnrs_strasse = New Global.System.Data.DataColumn("rs_strasse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_strasse)
            Me.columnrs_hausnummer = New Global.System.Data.DataColumn("rs_hausnummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_hausnummer)
            Me.columnrs_plz = New Global.System.Data.DataColumn("rs_plz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_plz)
            Me.columnrs_ort = New Global.System.Data.DataColumn("rs_ort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_ort)
            Me.columnrs_kontonummer = New Global.System.Data.DataColumn("rs_kontonummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_kontonummer)
            Me.columnrs_blz = New Global.System.Data.DataColumn("rs_blz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_blz)
            Me.columnrs_steuernummer = New Global.System.Data.DataColumn("rs_steuernummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_steuernummer)
            Me.columnrs_ustidnr = New Global.System.Data.DataColumn("rs_ustidnr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_ustidnr)
            Me.columnrs_pauschalierer = New Global.System.Data.DataColumn("rs_pauschalierer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_pauschalierer)
            Me.columnrs_bankname = New Global.System.Data.DataColumn("rs_bankname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_bankname)
            Me.columnrs_firma = New Global.System.Data.DataColumn("rs_firma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_firma)
            Me.columnrs_tel = New Global.System.Data.DataColumn("rs_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_tel)
            Me.columnrs_fax = New Global.System.Data.DataColumn("rs_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_fax)
            Me.columnrs_email = New Global.System.Data.DataColumn("rs_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_email)
            Me.columnrs_laenderkuerzel = New Global.System.Data.DataColumn("rs_laenderkuerzel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrs_laenderkuerzel)
            Me.columniddienstleister = New Global.System.Data.DataColumn("iddienstleister", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columniddienstleister)
            Me.columndl_nachname = New Global.System.Data.DataColumn("dl_nachname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_nachname)
            Me.columndl_vorname = New Global.System.Data.DataColumn("dl_vorname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_vorname)
            Me.columndl_strasse = New Global.System.Data.DataColumn("dl_strasse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_strasse)
            Me.columndl_hausnummer = New Global.System.Data.DataColumn("dl_hausnummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_hausnummer)
            Me.columndl_plz = New Global.System.Data.DataColumn("dl_plz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_plz)
            Me.columndl_ort = New Global.System.Data.DataColumn("dl_ort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_ort)
            Me.columndl_kontonummer = New Global.System.Data.DataColumn("dl_kontonummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_kontonummer)
            Me.columndl_blz = New Global.System.Data.DataColumn("dl_blz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_blz)
            Me.columndl_steuernummer = New Global.System.Data.DataColumn("dl_steuernummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_steuernummer)
            Me.columndl_ustidnr = New Global.System.Data.DataColumn("dl_ustidnr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_ustidnr)
            Me.columndl_pauschalierer = New Global.System.Data.DataColumn("dl_pauschalierer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_pauschalierer)
            Me.columndl_bankname = New Global.System.Data.DataColumn("dl_bankname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_bankname)
            Me.columndl_firma = New Global.System.Data.DataColumn("dl_firma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_firma)
            Me.columndl_laenderkuerzel = New Global.System.Data.DataColumn("dl_laenderkuerzel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_laenderkuerzel)
            Me.columndl_kundennummer_intern = New Global.System.Data.DataColumn("dl_kundennummer_intern", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndl_kundennummer_intern)
            Me.columnpos_jahr = New Global.System.Data.DataColumn("pos_jahr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_jahr)
            Me.columnpos_monat = New Global.System.Data.DataColumn("pos_monat", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_monat)
            Me.columnpos_tag = New Global.System.Data.DataColumn("pos_tag", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_tag)
            Me.columnpos_datum = New Global.System.Data.DataColumn("pos_datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_datum)
            Me.columnpos_umfang = New Global.System.Data.DataColumn("pos_umfang", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_umfang)
            Me.columnpos_fkeinheit = New Global.System.Data.DataColumn("pos_fkeinheit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_fkeinheit)
            Me.columnpos_einheit = New Global.System.Data.DataColumn("pos_einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_einheit)
            Me.columnavgpos_faktor = New Global.System.Data.DataColumn("avgpos_faktor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavgpos_faktor)
            Me.columnpos_preis = New Global.System.Data.DataColumn("pos_preis", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_preis)
            Me.columnhasdefaultprice = New Global.System.Data.DataColumn("hasdefaultprice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasdefaultprice)
            Me.columnpos_ust_satz = New Global.System.Data.DataColumn("pos_ust_satz", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_ust_satz)
            Me.columnpos_ust_anmerkung = New Global.System.Data.DataColumn("pos_ust_anmerkung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_ust_anmerkung)
            Me.columnpos_netto = New Global.System.Data.DataColumn("pos_netto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_netto)
            Me.columnpos_mwst = New Global.System.Data.DataColumn("pos_mwst", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_mwst)
            Me.columnpos_brutto = New Global.System.Data.DataColumn("pos_brutto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_brutto)
            Me.columnprozesstyp = New Global.System.Data.DataColumn("prozesstyp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprozesstyp)
            Me.columnpos_preis_bew = New Global.System.Data.DataColumn("pos_preis_bew", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpos_preis_bew)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataTableReport45Row() As DataTableReport45Row
            Return CType(Me.NewRow,DataTableReport45Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTableReport45Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTableReport45Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DataTableReport45RowChangedEvent) Is Nothing) Then
                RaiseEvent DataTableReport45RowChanged(Me, New DataTableReport45RowChangeEvent(CType(e.Row,DataTableReport45Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DataTableReport45RowChangingEvent) Is Nothing) Then
                RaiseEvent DataTableReport45RowChanging(Me, New DataTableReport45RowChangeEvent(CType(e.Row,DataTableReport45Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DataTableReport45RowDeletedEvent) Is Nothing) Then
                RaiseEvent DataTableReport45RowDeleted(Me, New DataTableReport45RowChangeEvent(CType(e.Row,DataTableReport45Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DataTableReport45RowDeletingEvent) Is Nothing) Then
                RaiseEvent DataTableReport45RowDeleting(Me, New DataTableReport45RowChangeEvent(CType(e.Row,DataTableReport45Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataTableReport45Row(ByVal row As DataTableReport45Row)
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
            attribute2.FixedValue = "DataTableReport45DataTable"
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
    Partial Public Class DataTableReport24Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTableReport24 As DataTableReport24DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTableReport24 = CType(Me.Table,DataTableReport24DataTable)
        End Sub
        
    End Class
    
End Class
