Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTableReport24Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmindateNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.mindateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmindateNull()
            Me(Me.tableDataTableReport24.mindateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxdateNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.maxdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxdateNull()
            Me(Me.tableDataTableReport24.maxdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismh_ressourcenumfangNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.mh_ressourcenumfangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmh_ressourcenumfangNull()
            Me(Me.tableDataTableReport24.mh_ressourcenumfangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskmNull() As Boolean
            Return Me.IsNull(Me.tableDataTableReport24.kmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkmNull()
            Me(Me.tableDataTableReport24.kmColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataTable10000Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTable10000 As DataTable10000DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTable10000 = CType(Me.Table,DataTable10000DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkfarm() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.fkfarmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkfarm' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.fkfarmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property farm() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.farmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'farm' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.farmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkberater() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.fkberaterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkberater' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.fkberaterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property berater() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.beraterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'berater' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.beraterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_tel' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_fax' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_email' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_website() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_websiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_website' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_websiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_firma() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_firmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_firma' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_firmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_strasse() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_strasseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_strasse' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_strasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_hausnr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_hausnrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_hausnr' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_hausnrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_plz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_plzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_plz' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_plzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_ort() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_ortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_ort' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_ortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ber_nachricht() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable10000.ber_nachrichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ber_nachricht' in table 'DataTable10000' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable10000.ber_nachrichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkfarmNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.fkfarmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkfarmNull()
            Me(Me.tableDataTable10000.fkfarmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfarmNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.farmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfarmNull()
            Me(Me.tableDataTable10000.farmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfkberaterNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.fkberaterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfkberaterNull()
            Me(Me.tableDataTable10000.fkberaterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsberaterNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.beraterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetberaterNull()
            Me(Me.tableDataTable10000.beraterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_telNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_telNull()
            Me(Me.tableDataTable10000.ber_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_faxNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_faxNull()
            Me(Me.tableDataTable10000.ber_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_emailNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_emailNull()
            Me(Me.tableDataTable10000.ber_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_websiteNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_websiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_websiteNull()
            Me(Me.tableDataTable10000.ber_websiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_firmaNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_firmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_firmaNull()
            Me(Me.tableDataTable10000.ber_firmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_strasseNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_strasseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_strasseNull()
            Me(Me.tableDataTable10000.ber_strasseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_hausnrNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_hausnrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_hausnrNull()
            Me(Me.tableDataTable10000.ber_hausnrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_plzNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_plzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_plzNull()
            Me(Me.tableDataTable10000.ber_plzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_ortNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_ortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_ortNull()
            Me(Me.tableDataTable10000.ber_ortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isber_nachrichtNull() As Boolean
            Return Me.IsNull(Me.tableDataTable10000.ber_nachrichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setber_nachrichtNull()
            Me(Me.tableDataTable10000.ber_nachrichtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DataTableReport33Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTableReport33 As DataTableReport33DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTableReport33 = CType(Me.Table,DataTableReport33DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkbga() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.fkbgaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkbga' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.fkbgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bga() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.bgaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bga' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.bgaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referenzpreis() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.referenzpreisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'referenzpreis' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.referenzpreisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referenztmanteil() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.referenztmanteilColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'referenztmanteil' in table 'DataTableReport33' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.referenztmanteilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fkproduktobjekt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.fkproduktobjektColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fkproduktobjekt' in table 'DataTableReport33' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.fkproduktobjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property produktobjekt() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.produktobjektColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'produktobjekt' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.produktobjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idempfaenger() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.idempfaengerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idempfaenger' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.idempfaengerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_nachname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_nachnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_nachname' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_nachnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_vorname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_vornameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_vorname' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_vornameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_strasse() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_strasseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_strasse' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_strasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_hausnummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_hausnummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_hausnummer' in table 'DataTableReport33' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_hausnummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_plz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_plzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_plz' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_plzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_ort() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_ortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_ort' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_ortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_kundennummer_mr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_kundennummer_mrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_kundennummer_mr' in table 'DataTableReport33' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_kundennummer_mrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_kontonummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_kontonummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_kontonummer' in table 'DataTableReport33' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_kontonummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property em_blz() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.em_blzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'em_blz' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.em_blzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idlieferant() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.idlieferantColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idlieferant' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.idlieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nachname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.nachnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nachname' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.nachnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vorname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTableReport33.vornameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vorname' in table 'DataTableReport33' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTableReport33.vornameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
