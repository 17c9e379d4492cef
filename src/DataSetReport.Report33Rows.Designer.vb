Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport33Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_strasseNull()
            Me(Me.tableDataTableReport33.em_strasseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_hausnummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_hausnummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_hausnummerNull()
            Me(Me.tableDataTableReport33.em_hausnummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_plzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_plzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_plzNull()
            Me(Me.tableDataTableReport33.em_plzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_ortNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_ortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_ortNull()
            Me(Me.tableDataTableReport33.em_ortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_kundennummer_mrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_kundennummer_mrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_kundennummer_mrNull()
            Me(Me.tableDataTableReport33.em_kundennummer_mrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_kontonummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_kontonummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_kontonummerNull()
            Me(Me.tableDataTableReport33.em_kontonummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_blzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_blzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_blzNull()
            Me(Me.tableDataTableReport33.em_blzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidlieferantNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.idlieferantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidlieferantNull()
            Me(Me.tableDataTableReport33.idlieferantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnachnameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.nachnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnachnameNull()
            Me(Me.tableDataTableReport33.nachnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvornameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.vornameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvornameNull()
            Me(Me.tableDataTableReport33.vornameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstrasseNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.strasseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstrasseNull()
            Me(Me.tableDataTableReport33.strasseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshausnummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.hausnummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethausnummerNull()
            Me(Me.tableDataTableReport33.hausnummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsplzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.plzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetplzNull()
            Me(Me.tableDataTableReport33.plzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsortNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.ortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetortNull()
            Me(Me.tableDataTableReport33.ortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskundennummer_mrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.kundennummer_mrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkundennummer_mrNull()
            Me(Me.tableDataTableReport33.kundennummer_mrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskontonummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.kontonummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkontonummerNull()
            Me(Me.tableDataTableReport33.kontonummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsblzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.blzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetblzNull()
            Me(Me.tableDataTableReport33.blzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfkflurstueck_lieferantNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.fkflurstueck_lieferantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfkflurstueck_lieferantNull()
            Me(Me.tableDataTableReport33.fkflurstueck_lieferantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_flurstueckNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_flurstueckColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_flurstueckNull()
            Me(Me.tableDataTableReport33.lf_flurstueckColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_fidNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_fidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_fidNull()
            Me(Me.tableDataTableReport33.lf_fidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_flaechelfNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_flaechelfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_flaechelfNull()
            Me(Me.tableDataTableReport33.lf_flaechelfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspfkeinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.pfkeinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpfkeinheitNull()
            Me(Me.tableDataTableReport33.pfkeinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseinheitflaecheNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.einheitflaecheColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteinheitflaecheNull()
            Me(Me.tableDataTableReport33.einheitflaecheColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssumfmNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.sumfmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsumfmNull()
            Me(Me.tableDataTableReport33.sumfmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkeinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.fkeinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkeinheitNull()
            Me(Me.tableDataTableReport33.fkeinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.einheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteinheitNull()
            Me(Me.tableDataTableReport33.einheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsavgtmanteilNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.avgtmanteilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetavgtmanteilNull()
            Me(Me.tableDataTableReport33.avgtmanteilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_preisNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.pos_preisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_preisNull()
            Me(Me.tableDataTableReport33.pos_preisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_nettoNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.pos_nettoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_nettoNull()
            Me(Me.tableDataTableReport33.pos_nettoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_steuernummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_steuernummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_steuernummerNull()
            Me(Me.tableDataTableReport33.em_steuernummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_ustidnrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_ustidnrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_ustidnrNull()
            Me(Me.tableDataTableReport33.em_ustidnrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_steuernummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_steuernummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_steuernummerNull()
            Me(Me.tableDataTableReport33.lf_steuernummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_ustidnrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_ustidnrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_ustidnrNull()
            Me(Me.tableDataTableReport33.lf_ustidnrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_pauschaliererNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_pauschaliererColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_pauschaliererNull()
            Me(Me.tableDataTableReport33.lf_pauschaliererColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_kundennummer_internNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_kundennummer_internColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_kundennummer_internNull()
            Me(Me.tableDataTableReport33.lf_kundennummer_internColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_bruttoNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.pos_bruttoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_bruttoNull()
            Me(Me.tableDataTableReport33.pos_bruttoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispos_mwstNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.pos_mwstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpos_mwstNull()
            Me(Me.tableDataTableReport33.pos_mwstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmwstsatzNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.mwstsatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmwstsatzNull()
            Me(Me.tableDataTableReport33.mwstsatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_banknameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_banknameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_banknameNull()
            Me(Me.tableDataTableReport33.em_banknameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_banknameNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_banknameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_banknameNull()
            Me(Me.tableDataTableReport33.lf_banknameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_firmaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_firmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_firmaNull()
            Me(Me.tableDataTableReport33.em_firmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_telNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_telNull()
            Me(Me.tableDataTableReport33.em_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_faxNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_faxNull()
            Me(Me.tableDataTableReport33.em_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_emailNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_emailNull()
            Me(Me.tableDataTableReport33.em_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_laenderkuerzelNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.em_laenderkuerzelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_laenderkuerzelNull()
            Me(Me.tableDataTableReport33.em_laenderkuerzelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_firmaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_firmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_firmaNull()
            Me(Me.tableDataTableReport33.lf_firmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_laenderkuerzelNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.lf_laenderkuerzelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_laenderkuerzelNull()
            Me(Me.tableDataTableReport33.lf_laenderkuerzelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshasdefaultpriceNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.hasdefaultpriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethasdefaultpriceNull()
            Me(Me.tableDataTableReport33.hasdefaultpriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isust_anmerkungNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33.ust_anmerkungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setust_anmerkungNull()
            Me(Me.tableDataTableReport33.ust_anmerkungColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataTableReport33_2Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTableReport33_2 As DataTableReport33_2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTableReport33_2 = CType(Me.Table,DataTableReport33_2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zahlungsziel1 As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.zahlungsziel1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zahlungsziel1' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.zahlungsziel1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anteil1 As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.anteil1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anteil1' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.anteil1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zahlungsziel2 As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.zahlungsziel2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zahlungsziel2' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.zahlungsziel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anteil2 As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.anteil2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anteil2' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.anteil2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zahlungsziel3 As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.zahlungsziel3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zahlungsziel3' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.zahlungsziel3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anteil3 As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.anteil3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anteil3' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.anteil3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zahlungsziel4 As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.zahlungsziel4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zahlungsziel4' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.zahlungsziel4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anteil4 As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33_2.anteil4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anteil4' in table 'DataTableReport33_2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33_2.anteil4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iszahlungsziel1Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.zahlungsziel1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setzahlungsziel1Null()
            Me(Me.tableDataTableReport33_2.zahlungsziel1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isanteil1Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.anteil1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setanteil1Null()
            Me(Me.tableDataTableReport33_2.anteil1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iszahlungsziel2Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.zahlungsziel2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setzahlungsziel2Null()
            Me(Me.tableDataTableReport33_2.zahlungsziel2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isanteil2Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.anteil2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setanteil2Null()
            Me(Me.tableDataTableReport33_2.anteil2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iszahlungsziel3Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.zahlungsziel3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setzahlungsziel3Null()
            Me(Me.tableDataTableReport33_2.zahlungsziel3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isanteil3Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.anteil3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setanteil3Null()
            Me(Me.tableDataTableReport33_2.anteil3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iszahlungsziel4Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.zahlungsziel4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setzahlungsziel4Null()
            Me(Me.tableDataTableReport33_2.zahlungsziel4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isanteil4Null() As Boolean
            Return Me.IsNull(Me.tableDataTableReport33_2.anteil4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setanteil4Null()
            Me(Me.tableDataTableReport33_2.anteil4Column) = Global.System.Convert.DBNull
        End Sub
    End Class

End Class
