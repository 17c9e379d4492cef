Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport33Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property strasse() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.strasseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strasse' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.strasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hausnummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.hausnummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hausnummer' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.hausnummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property plz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.plzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'plz' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.plzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ort() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.ortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ort' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.ortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kundennummer_mr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.kundennummer_mrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kundennummer_mr' in table 'DataTableReport33' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.kundennummer_mrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kontonummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.kontonummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kontonummer' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.kontonummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property blz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.blzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blz' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.blzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkflurstueck_lieferant() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.fkflurstueck_lieferantColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkflurstueck_lieferant' in table 'DataTableReport33' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.fkflurstueck_lieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_flurstueck() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_flurstueckColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_flurstueck' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_flurstueckColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_fid() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_fidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_fid' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_fidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_flaechelf() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_flaechelfColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_flaechelf' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_flaechelfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pfkeinheit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.pfkeinheitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pfkeinheit' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.pfkeinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property einheitflaeche() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.einheitflaecheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'einheitflaeche' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.einheitflaecheColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sumfm() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.sumfmColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sumfm' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.sumfmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkeinheit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.fkeinheitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkeinheit' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.fkeinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.einheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'einheit' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.einheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property avgtmanteil() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.avgtmanteilColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'avgtmanteil' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.avgtmanteilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pos_preis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.pos_preisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_preis' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.pos_preisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pos_netto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.pos_nettoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_netto' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.pos_nettoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_steuernummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_steuernummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_steuernummer' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_steuernummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_ustidnr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_ustidnrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_ustidnr' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_ustidnrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_steuernummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_steuernummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_steuernummer' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_steuernummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_ustidnr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_ustidnrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_ustidnr' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_ustidnrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_pauschalierer() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_pauschaliererColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_pauschalierer' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_pauschaliererColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_kundennummer_intern() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_kundennummer_internColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_kundennummer_intern' in table 'DataTableReport33' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_kundennummer_internColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pos_brutto() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.pos_bruttoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_brutto' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.pos_bruttoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pos_mwst() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.pos_mwstColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pos_mwst' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.pos_mwstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mwstsatz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.mwstsatzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mwstsatz' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.mwstsatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_bankname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_banknameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_bankname' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_banknameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_bankname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_banknameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_bankname' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_banknameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_firma() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_firmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_firma' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_firmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_tel' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_fax' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_email' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_laenderkuerzel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_laenderkuerzelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_laenderkuerzel' in table 'DataTableReport33' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_laenderkuerzelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_firma() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_firmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_firma' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_firmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_laenderkuerzel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.lf_laenderkuerzelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_laenderkuerzel' in table 'DataTableReport33' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.lf_laenderkuerzelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasdefaultprice() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.hasdefaultpriceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hasdefaultprice' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.hasdefaultpriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ust_anmerkung() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.ust_anmerkungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ust_anmerkung' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.ust_anmerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.fkbgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkbgaNull()
            Me(Me.tableDataTableReport33.fkbgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.bgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbgaNull()
            Me(Me.tableDataTableReport33.bgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenzpreisNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.referenzpreisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenzpreisNull()
            Me(Me.tableDataTableReport33.referenzpreisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenztmanteilNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.referenztmanteilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenztmanteilNull()
            Me(Me.tableDataTableReport33.referenztmanteilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkproduktobjektNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.fkproduktobjektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkproduktobjektNull()
            Me(Me.tableDataTableReport33.fkproduktobjektColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproduktobjektNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.produktobjektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproduktobjektNull()
            Me(Me.tableDataTableReport33.produktobjektColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidempfaengerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.idempfaengerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidempfaengerNull()
            Me(Me.tableDataTableReport33.idempfaengerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_nachnameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_nachnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_nachnameNull()
            Me(Me.tableDataTableReport33.em_nachnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_vornameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_vornameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_vornameNull()
            Me(Me.tableDataTableReport33.em_vornameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_strasseNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_strasseColumn)
        End Function
        
    End Class
    
End Class
