Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport36Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetleerzeitstempelNull()
            Me(Me.tableDataTableReport36.leerzeitstempelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbeladengewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.beladengewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbeladengewichtNull()
            Me(Me.tableDataTableReport36.beladengewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsleergewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.leergewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetleergewichtNull()
            Me(Me.tableDataTableReport36.leergewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkeinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkeinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkeinheitNull()
            Me(Me.tableDataTableReport36.fkeinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.einheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteinheitNull()
            Me(Me.tableDataTableReport36.einheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstmgehaltNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.tmgehaltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettmgehaltNull()
            Me(Me.tableDataTableReport36.tmgehaltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsanmerkungNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.anmerkungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetanmerkungNull()
            Me(Me.tableDataTableReport36.anmerkungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkproduktobjektNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkproduktobjektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkproduktobjektNull()
            Me(Me.tableDataTableReport36.fkproduktobjektColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproduktNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.produktColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproduktNull()
            Me(Me.tableDataTableReport36.produktColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkmassnahmeobjektNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkmassnahmeobjektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkmassnahmeobjektNull()
            Me(Me.tableDataTableReport36.fkmassnahmeobjektColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmassnahmeNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.massnahmeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmassnahmeNull()
            Me(Me.tableDataTableReport36.massnahmeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfktransportobjektNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fktransportobjektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfktransportobjektNull()
            Me(Me.tableDataTableReport36.fktransportobjektColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstransportobjektNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.transportobjektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettransportobjektNull()
            Me(Me.tableDataTableReport36.transportobjektColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfklieferantNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fklieferantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfklieferantNull()
            Me(Me.tableDataTableReport36.fklieferantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslieferantNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.lieferantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlieferantNull()
            Me(Me.tableDataTableReport36.lieferantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfkflurstueck_lieferantNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkflurstueck_lieferantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfkflurstueck_lieferantNull()
            Me(Me.tableDataTableReport36.fkflurstueck_lieferantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isflurstueck_lieferantNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.flurstueck_lieferantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setflurstueck_lieferantNull()
            Me(Me.tableDataTableReport36.flurstueck_lieferantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkempfaengerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkempfaengerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkempfaengerNull()
            Me(Me.tableDataTableReport36.fkempfaengerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsempfaengerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.empfaengerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetempfaengerNull()
            Me(Me.tableDataTableReport36.empfaengerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfkflurstueck_empfaengerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkflurstueck_empfaengerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfkflurstueck_empfaengerNull()
            Me(Me.tableDataTableReport36.fkflurstueck_empfaengerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isflurstueck_empfaengerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.flurstueck_empfaengerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setflurstueck_empfaengerNull()
            Me(Me.tableDataTableReport36.flurstueck_empfaengerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isem_pilotbiogasanlageNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.em_pilotbiogasanlageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setem_pilotbiogasanlageNull()
            Me(Me.tableDataTableReport36.em_pilotbiogasanlageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfem_pilotbiogasanlageNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fem_pilotbiogasanlageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfem_pilotbiogasanlageNull()
            Me(Me.tableDataTableReport36.fem_pilotbiogasanlageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islf_pilotbiogasanlageNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.lf_pilotbiogasanlageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlf_pilotbiogasanlageNull()
            Me(Me.tableDataTableReport36.lf_pilotbiogasanlageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isflf_pilotbiogasanlageNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.flf_pilotbiogasanlageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setflf_pilotbiogasanlageNull()
            Me(Me.tableDataTableReport36.flf_pilotbiogasanlageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsflussrichtungNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.flussrichtungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetflussrichtungNull()
            Me(Me.tableDataTableReport36.flussrichtungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmengeNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.mengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmengeNull()
            Me(Me.tableDataTableReport36.mengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismenge_wareneingangNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.menge_wareneingangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmenge_wareneingangNull()
            Me(Me.tableDataTableReport36.menge_wareneingangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismenge_warenausgangNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.menge_warenausgangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmenge_warenausgangNull()
            Me(Me.tableDataTableReport36.menge_warenausgangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismenge_warendurchgangNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.menge_warendurchgangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmenge_warendurchgangNull()
            Me(Me.tableDataTableReport36.menge_warendurchgangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismenge_unbekanntNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.menge_unbekanntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmenge_unbekanntNull()
            Me(Me.tableDataTableReport36.menge_unbekanntColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismenge_innerbetrieblichNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.menge_innerbetrieblichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmenge_innerbetrieblichNull()
            Me(Me.tableDataTableReport36.menge_innerbetrieblichColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DataTableReport45Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTableReport45 = CType(Me.Table,DataTableReport45DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkbga() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.fkbgaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkbga' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.fkbgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bga() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.bgaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bga' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.bgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkressource() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.fkressourceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkressource' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.fkressourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ressource() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.ressourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ressource' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.ressourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property gueltigvon() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.gueltigvonColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gueltigvon' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.gueltigvonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property gueltigbis() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.gueltigbisColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gueltigbis' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.gueltigbisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkprodukt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.fkproduktColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkprodukt' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.fkproduktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property produkt() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.produktColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'produkt' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.produktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkmassnahme() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.fkmassnahmeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkmassnahme' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.fkmassnahmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property massnahme() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.massnahmeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'massnahme' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.massnahmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkprozesstyp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.fkprozesstypColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkprozesstyp' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.fkprozesstypColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkkostenstelle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.fkkostenstelleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkkostenstelle' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.fkkostenstelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kostenstelle() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.kostenstelleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kostenstelle' in table 'DataTableReport45' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.kostenstelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referenzpreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.referenzpreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'referenzpreis' in table 'DataTableReport45' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.referenzpreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referenzfaktor() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.referenzfaktorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'referenzfaktor' in table 'DataTableReport45' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.referenzfaktorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idrechnungssteller() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.idrechnungsstellerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idrechnungssteller' in table 'DataTableReport45' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.idrechnungsstellerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_nachname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_nachnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_nachname' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_nachnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_vorname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_vornameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_vorname' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_vornameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_strasse() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_strasseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_strasse' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_strasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_hausnummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_hausnummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_hausnummer' in table 'DataTableReport45' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_hausnummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_plz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_plzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_plz' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_plzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_ort() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_ortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_ort' in table 'DataTableReport45' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_ortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rs_kontonummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport45.rs_kontonummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rs_kontonummer' in table 'DataTableReport45' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport45.rs_kontonummerColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
