Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport45Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkressourceNull()
            Me(Me.tableDataTableReport45.fkressourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsressourceNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.ressourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetressourceNull()
            Me(Me.tableDataTableReport45.ressourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgueltigvonNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.gueltigvonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgueltigvonNull()
            Me(Me.tableDataTableReport45.gueltigvonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgueltigbisNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.gueltigbisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgueltigbisNull()
            Me(Me.tableDataTableReport45.gueltigbisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkproduktNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.fkproduktColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkproduktNull()
            Me(Me.tableDataTableReport45.fkproduktColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproduktNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.produktColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproduktNull()
            Me(Me.tableDataTableReport45.produktColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkmassnahmeNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.fkmassnahmeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkmassnahmeNull()
            Me(Me.tableDataTableReport45.fkmassnahmeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmassnahmeNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.massnahmeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmassnahmeNull()
            Me(Me.tableDataTableReport45.massnahmeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkprozesstypNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.fkprozesstypColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkprozesstypNull()
            Me(Me.tableDataTableReport45.fkprozesstypColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkkostenstelleNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.fkkostenstelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkkostenstelleNull()
            Me(Me.tableDataTableReport45.fkkostenstelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskostenstelleNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.kostenstelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkostenstelleNull()
            Me(Me.tableDataTableReport45.kostenstelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenzpreisNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.referenzpreisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenzpreisNull()
            Me(Me.tableDataTableReport45.referenzpreisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenzfaktorNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.referenzfaktorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenzfaktorNull()
            Me(Me.tableDataTableReport45.referenzfaktorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidrechnungsstellerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.idrechnungsstellerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidrechnungsstellerNull()
            Me(Me.tableDataTableReport45.idrechnungsstellerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_nachnameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_nachnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_nachnameNull()
            Me(Me.tableDataTableReport45.rs_nachnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_vornameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_vornameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_vornameNull()
            Me(Me.tableDataTableReport45.rs_vornameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_strasseNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_strasseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_strasseNull()
            Me(Me.tableDataTableReport45.rs_strasseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_hausnummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_hausnummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_hausnummerNull()
            Me(Me.tableDataTableReport45.rs_hausnummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_plzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_plzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_plzNull()
            Me(Me.tableDataTableReport45.rs_plzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_ortNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_ortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_ortNull()
            Me(Me.tableDataTableReport45.rs_ortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_kontonummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_kontonummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_kontonummerNull()
            Me(Me.tableDataTableReport45.rs_kontonummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_blzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_blzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_blzNull()
            Me(Me.tableDataTableReport45.rs_blzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_steuernummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_steuernummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_steuernummerNull()
            Me(Me.tableDataTableReport45.rs_steuernummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_ustidnrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_ustidnrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_ustidnrNull()
            Me(Me.tableDataTableReport45.rs_ustidnrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_pauschaliererNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_pauschaliererColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_pauschaliererNull()
            Me(Me.tableDataTableReport45.rs_pauschaliererColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_banknameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_banknameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_banknameNull()
            Me(Me.tableDataTableReport45.rs_banknameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_firmaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_firmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_firmaNull()
            Me(Me.tableDataTableReport45.rs_firmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_telNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_telNull()
            Me(Me.tableDataTableReport45.rs_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_faxNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_faxNull()
            Me(Me.tableDataTableReport45.rs_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_emailNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_emailNull()
            Me(Me.tableDataTableReport45.rs_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrs_laenderkuerzelNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.rs_laenderkuerzelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrs_laenderkuerzelNull()
            Me(Me.tableDataTableReport45.rs_laenderkuerzelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsiddienstleisterNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.iddienstleisterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetiddienstleisterNull()
            Me(Me.tableDataTableReport45.iddienstleisterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_nachnameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_nachnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_nachnameNull()
            Me(Me.tableDataTableReport45.dl_nachnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_vornameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_vornameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_vornameNull()
            Me(Me.tableDataTableReport45.dl_vornameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_strasseNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_strasseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_strasseNull()
            Me(Me.tableDataTableReport45.dl_strasseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_hausnummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_hausnummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_hausnummerNull()
            Me(Me.tableDataTableReport45.dl_hausnummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_plzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_plzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_plzNull()
            Me(Me.tableDataTableReport45.dl_plzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_ortNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_ortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_ortNull()
            Me(Me.tableDataTableReport45.dl_ortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_kontonummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_kontonummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_kontonummerNull()
            Me(Me.tableDataTableReport45.dl_kontonummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_blzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_blzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_blzNull()
            Me(Me.tableDataTableReport45.dl_blzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_steuernummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_steuernummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_steuernummerNull()
            Me(Me.tableDataTableReport45.dl_steuernummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_ustidnrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_ustidnrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_ustidnrNull()
            Me(Me.tableDataTableReport45.dl_ustidnrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_pauschaliererNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_pauschaliererColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_pauschaliererNull()
            Me(Me.tableDataTableReport45.dl_pauschaliererColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_banknameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_banknameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_banknameNull()
            Me(Me.tableDataTableReport45.dl_banknameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_firmaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_firmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_firmaNull()
            Me(Me.tableDataTableReport45.dl_firmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_laenderkuerzelNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_laenderkuerzelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_laenderkuerzelNull()
            Me(Me.tableDataTableReport45.dl_laenderkuerzelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdl_kundennummer_internNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.dl_kundennummer_internColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdl_kundennummer_internNull()
            Me(Me.tableDataTableReport45.dl_kundennummer_internColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_jahrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_jahrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_jahrNull()
            Me(Me.tableDataTableReport45.pos_jahrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_monatNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_monatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_monatNull()
            Me(Me.tableDataTableReport45.pos_monatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_tagNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_tagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_tagNull()
            Me(Me.tableDataTableReport45.pos_tagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_datumNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_datumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_datumNull()
            Me(Me.tableDataTableReport45.pos_datumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_umfangNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_umfangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_umfangNull()
            Me(Me.tableDataTableReport45.pos_umfangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_fkeinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_fkeinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_fkeinheitNull()
            Me(Me.tableDataTableReport45.pos_fkeinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_einheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_einheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_einheitNull()
            Me(Me.tableDataTableReport45.pos_einheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isavgpos_faktorNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.avgpos_faktorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setavgpos_faktorNull()
            Me(Me.tableDataTableReport45.avgpos_faktorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_preisNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_preisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_preisNull()
            Me(Me.tableDataTableReport45.pos_preisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshasdefaultpriceNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.hasdefaultpriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethasdefaultpriceNull()
            Me(Me.tableDataTableReport45.hasdefaultpriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_ust_satzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_ust_satzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_ust_satzNull()
            Me(Me.tableDataTableReport45.pos_ust_satzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_ust_anmerkungNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_ust_anmerkungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_ust_anmerkungNull()
            Me(Me.tableDataTableReport45.pos_ust_anmerkungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_nettoNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_nettoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_nettoNull()
            Me(Me.tableDataTableReport45.pos_nettoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_mwstNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_mwstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_mwstNull()
            Me(Me.tableDataTableReport45.pos_mwstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_bruttoNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_bruttoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_bruttoNull()
            Me(Me.tableDataTableReport45.pos_bruttoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprozesstypNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.prozesstypColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprozesstypNull()
            Me(Me.tableDataTableReport45.prozesstypColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_preis_bewNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport45.pos_preis_bewColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_preis_bewNull()
            Me(Me.tableDataTableReport45.pos_preis_bewColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataTableReport24RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataTableReport24Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataTableReport24Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataTableReport24Row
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataTable10000RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataTable10000Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataTable10000Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataTable10000Row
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataTableReport33RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataTableReport33Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataTableReport33Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataTableReport33Row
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
