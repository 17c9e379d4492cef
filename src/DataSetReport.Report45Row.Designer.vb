Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport45Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTableReport45 As DataTableReport45DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_blz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_blzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_blz' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_blzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_steuernummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_steuernummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_steuernummer' in table 'DataTableReport45' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_steuernummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_ustidnr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_ustidnrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_ustidnr' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_ustidnrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_pauschalierer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_pauschaliererColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_pauschalierer' in table 'DataTableReport45' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_pauschaliererColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_bankname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_banknameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_bankname' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_banknameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_firma() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_firmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_firma' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_firmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_tel' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_fax' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_email' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rs_laenderkuerzel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_laenderkuerzelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_laenderkuerzel' in table 'DataTableReport45' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_laenderkuerzelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property iddienstleister() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.iddienstleisterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'iddienstleister' in table 'DataTableReport45' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.iddienstleisterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_nachname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_nachnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_nachname' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_nachnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_vorname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_vornameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_vorname' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_vornameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_strasse() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_strasseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_strasse' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_strasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_hausnummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_hausnummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_hausnummer' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_hausnummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_plz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_plzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_plz' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_plzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_ort() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_ortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_ort' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_ortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_kontonummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_kontonummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_kontonummer' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_kontonummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_blz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_blzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_blz' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_blzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_steuernummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_steuernummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_steuernummer' in table 'DataTableReport45' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_steuernummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_ustidnr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_ustidnrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_ustidnr' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_ustidnrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_pauschalierer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_pauschaliererColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_pauschalierer' in table 'DataTableReport45' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_pauschaliererColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_bankname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_banknameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_bankname' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_banknameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_firma() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_firmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_firma' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_firmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_laenderkuerzel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_laenderkuerzelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_laenderkuerzel' in table 'DataTableReport45' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_laenderkuerzelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dl_kundennummer_intern() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.dl_kundennummer_internColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dl_kundennummer_intern' in table 'DataTableReport45' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.dl_kundennummer_internColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_jahr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_jahrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_jahr' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_jahrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_monat() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_monatColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_monat' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_monatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_tag() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_tagColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_tag' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_tagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_datumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_datum' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_datumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_umfang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_umfangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_umfang' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_umfangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_fkeinheit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_fkeinheitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_fkeinheit' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_fkeinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_einheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_einheit' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_einheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property avgpos_faktor() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.avgpos_faktorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'avgpos_faktor' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.avgpos_faktorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_preis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_preisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_preis' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_preisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property hasdefaultprice() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.hasdefaultpriceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hasdefaultprice' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.hasdefaultpriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_ust_satz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_ust_satzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_ust_satz' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_ust_satzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_ust_anmerkung() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_ust_anmerkungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_ust_anmerkung' in table 'DataTableReport45' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_ust_anmerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_netto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_nettoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_netto' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_nettoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_mwst() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_mwstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_mwst' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_mwstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_brutto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_bruttoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_brutto' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_bruttoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property prozesstyp() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.prozesstypColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'prozesstyp' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.prozesstypColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property pos_preis_bew() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.pos_preis_bewColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_preis_bew' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.pos_preis_bewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfkbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.fkbgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfkbgaNull()
            Me(Me.tableDataTableReport45.fkbgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.bgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetbgaNull()
            Me(Me.tableDataTableReport45.bgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfkressourceNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.fkressourceColumn)
        End Function
        
    End Class
    
End Class
