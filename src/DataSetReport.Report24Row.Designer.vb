Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport24Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkbga() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.fkbgaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkbga' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.fkbgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bga() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.bgaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bga' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.bgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkprodukt() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.fkproduktColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkprodukt' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.fkproduktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property produkt() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.produktColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'produkt' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.produktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkfahrzeug() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.fkfahrzeugColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkfahrzeug' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.fkfahrzeugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fahrzeug() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.fahrzeugColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fahrzeug' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.fahrzeugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.datumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'datum' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.datumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anzwiegungen() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.anzwiegungenColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anzwiegungen' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.anzwiegungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property summasse() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.summasseColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'summasse' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.summasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkeinheit() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.fkeinheitColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkeinheit' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.fkeinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.einheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'einheit' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.einheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property minnutzlast() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.minnutzlastColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'minnutzlast' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.minnutzlastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property avgnutzlast() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.avgnutzlastColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'avgnutzlast' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.avgnutzlastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxnutzlast() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.maxnutzlastColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxnutzlast' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.maxnutzlastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property minleergewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.minleergewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'minleergewicht' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.minleergewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property avgleergewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.avgleergewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'avgleergewicht' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.avgleergewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxleergewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.maxleergewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxleergewicht' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.maxleergewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mingesamtgewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.mingesamtgewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mingesamtgewicht' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.mingesamtgewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property avggesamtgewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.avggesamtgewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'avggesamtgewicht' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.avggesamtgewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxgesamtgewicht() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.maxgesamtgewichtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxgesamtgewicht' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.maxgesamtgewichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property literkraftstoff() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.literkraftstoffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'literkraftstoff' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.literkraftstoffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mh_tankliste() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.mh_tanklisteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mh_tankliste' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.mh_tanklisteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property euro() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.euroColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'euro' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.euroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anztmanalysen() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.anztmanalysenColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anztmanalysen' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.anztmanalysenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property avgtmanteil() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.avgtmanteilColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'avgtmanteil' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.avgtmanteilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mindate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.mindateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mindate' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.mindateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.maxdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxdate' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.maxdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mh_ressourcenumfang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.mh_ressourcenumfangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mh_ressourcenumfang' in table 'DataTableReport24' is " & _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.mh_ressourcenumfangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property km() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport24.kmColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'km' in table 'DataTableReport24' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport24.kmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.fkbgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkbgaNull()
            Me(Me.tableDataTableReport24.fkbgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbgaNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.bgaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbgaNull()
            Me(Me.tableDataTableReport24.bgaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkproduktNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.fkproduktColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkproduktNull()
            Me(Me.tableDataTableReport24.fkproduktColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproduktNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.produktColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproduktNull()
            Me(Me.tableDataTableReport24.produktColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkfahrzeugNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.fkfahrzeugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkfahrzeugNull()
            Me(Me.tableDataTableReport24.fkfahrzeugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfahrzeugNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.fahrzeugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfahrzeugNull()
            Me(Me.tableDataTableReport24.fahrzeugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdatumNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.datumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdatumNull()
            Me(Me.tableDataTableReport24.datumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsanzwiegungenNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.anzwiegungenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetanzwiegungenNull()
            Me(Me.tableDataTableReport24.anzwiegungenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssummasseNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.summasseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsummasseNull()
            Me(Me.tableDataTableReport24.summasseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkeinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.fkeinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkeinheitNull()
            Me(Me.tableDataTableReport24.fkeinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseinheitNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.einheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteinheitNull()
            Me(Me.tableDataTableReport24.einheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsminnutzlastNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.minnutzlastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetminnutzlastNull()
            Me(Me.tableDataTableReport24.minnutzlastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsavgnutzlastNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.avgnutzlastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetavgnutzlastNull()
            Me(Me.tableDataTableReport24.avgnutzlastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxnutzlastNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.maxnutzlastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxnutzlastNull()
            Me(Me.tableDataTableReport24.maxnutzlastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsminleergewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.minleergewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetminleergewichtNull()
            Me(Me.tableDataTableReport24.minleergewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsavgleergewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.avgleergewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetavgleergewichtNull()
            Me(Me.tableDataTableReport24.avgleergewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxleergewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.maxleergewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxleergewichtNull()
            Me(Me.tableDataTableReport24.maxleergewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmingesamtgewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.mingesamtgewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmingesamtgewichtNull()
            Me(Me.tableDataTableReport24.mingesamtgewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsavggesamtgewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.avggesamtgewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetavggesamtgewichtNull()
            Me(Me.tableDataTableReport24.avggesamtgewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxgesamtgewichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.maxgesamtgewichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxgesamtgewichtNull()
            Me(Me.tableDataTableReport24.maxgesamtgewichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsliterkraftstoffNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.literkraftstoffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetliterkraftstoffNull()
            Me(Me.tableDataTableReport24.literkraftstoffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismh_tanklisteNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.mh_tanklisteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmh_tanklisteNull()
            Me(Me.tableDataTableReport24.mh_tanklisteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseuroNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.euroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteuroNull()
            Me(Me.tableDataTableReport24.euroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsanztmanalysenNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.anztmanalysenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetanztmanalysenNull()
            Me(Me.tableDataTableReport24.anztmanalysenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsavgtmanteilNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.avgtmanteilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetavgtmanteilNull()
            Me(Me.tableDataTableReport24.avgtmanteilColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
