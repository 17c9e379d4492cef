Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DataTableReport36Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTableReport36 As DataTableReport36DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTableReport36 = CType(Me.Table,DataTableReport36DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkbga() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkbgaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkbga' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkbgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bga() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.bgaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bga' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.bgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jahr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.jahrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jahr' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.jahrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property monat() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.monatColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'monat' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.monatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property beladennummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.beladennummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'beladennummer' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.beladennummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkgueltigkeit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkgueltigkeitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkgueltigkeit' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkgueltigkeitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property beladenzeitstempel() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.beladenzeitstempelColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'beladenzeitstempel' in table 'DataTableReport36' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.beladenzeitstempelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property leerzeitstempel() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.leerzeitstempelColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'leerzeitstempel' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.leerzeitstempelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property beladengewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.beladengewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'beladengewicht' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.beladengewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property leergewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.leergewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'leergewicht' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.leergewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkeinheit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkeinheitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkeinheit' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkeinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.einheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'einheit' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.einheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tmgehalt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.tmgehaltColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tmgehalt' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.tmgehaltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anmerkung() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.anmerkungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anmerkung' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.anmerkungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkproduktobjekt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkproduktobjektColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkproduktobjekt' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkproduktobjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property produkt() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.produktColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'produkt' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.produktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkmassnahmeobjekt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkmassnahmeobjektColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkmassnahmeobjekt' in table 'DataTableReport36' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkmassnahmeobjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property massnahme() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.massnahmeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'massnahme' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.massnahmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fktransportobjekt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fktransportobjektColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fktransportobjekt' in table 'DataTableReport36' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fktransportobjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property transportobjekt() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.transportobjektColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transportobjekt' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.transportobjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fklieferant() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fklieferantColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fklieferant' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fklieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lieferant() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.lieferantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lieferant' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.lieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkflurstueck_lieferant() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkflurstueck_lieferantColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkflurstueck_lieferant' in table 'DataTableReport36' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkflurstueck_lieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flurstueck_lieferant() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.flurstueck_lieferantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flurstueck_lieferant' in table 'DataTableReport36' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.flurstueck_lieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkempfaenger() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkempfaengerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkempfaenger' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkempfaengerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property empfaenger() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.empfaengerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'empfaenger' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.empfaengerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkflurstueck_empfaenger() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fkflurstueck_empfaengerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkflurstueck_empfaenger' in table 'DataTableReport36' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fkflurstueck_empfaengerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flurstueck_empfaenger() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.flurstueck_empfaengerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flurstueck_empfaenger' in table 'DataTableReport36' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.flurstueck_empfaengerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_pilotbiogasanlage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.em_pilotbiogasanlageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_pilotbiogasanlage' in table 'DataTableReport36' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.em_pilotbiogasanlageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fem_pilotbiogasanlage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.fem_pilotbiogasanlageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fem_pilotbiogasanlage' in table 'DataTableReport36' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.fem_pilotbiogasanlageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lf_pilotbiogasanlage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.lf_pilotbiogasanlageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lf_pilotbiogasanlage' in table 'DataTableReport36' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.lf_pilotbiogasanlageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flf_pilotbiogasanlage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.flf_pilotbiogasanlageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flf_pilotbiogasanlage' in table 'DataTableReport36' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.flf_pilotbiogasanlageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flussrichtung() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.flussrichtungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flussrichtung' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.flussrichtungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property menge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.mengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'menge' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.mengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property menge_wareneingang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.menge_wareneingangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'menge_wareneingang' in table 'DataTableReport36' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.menge_wareneingangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property menge_warenausgang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.menge_warenausgangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'menge_warenausgang' in table 'DataTableReport36' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.menge_warenausgangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property menge_warendurchgang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.menge_warendurchgangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'menge_warendurchgang' in table 'DataTableReport36' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.menge_warendurchgangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property menge_unbekannt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.menge_unbekanntColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'menge_unbekannt' in table 'DataTableReport36' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.menge_unbekanntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property menge_innerbetrieblich() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport36.menge_innerbetrieblichColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'menge_innerbetrieblich' in table 'DataTableReport36' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport36.menge_innerbetrieblichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkbgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkbgaNull()
            Me(Me.tableDataTableReport36.fkbgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.bgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbgaNull()
            Me(Me.tableDataTableReport36.bgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsjahrNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.jahrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetjahrNull()
            Me(Me.tableDataTableReport36.jahrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmonatNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.monatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmonatNull()
            Me(Me.tableDataTableReport36.monatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbeladennummerNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.beladennummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbeladennummerNull()
            Me(Me.tableDataTableReport36.beladennummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkgueltigkeitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.fkgueltigkeitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkgueltigkeitNull()
            Me(Me.tableDataTableReport36.fkgueltigkeitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbeladenzeitstempelNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.beladenzeitstempelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbeladenzeitstempelNull()
            Me(Me.tableDataTableReport36.beladenzeitstempelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsleerzeitstempelNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport36.leerzeitstempelColumn)
        End Function
        
    End Class
    
End Class
