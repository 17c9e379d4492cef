Partial Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub DataTableReport33_2RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTableReport33_2RowChangeEvent)
    
    Public Delegate Sub DataTableReport36RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTableReport36RowChangeEvent)
    
    Public Delegate Sub DataTableReport45RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTableReport45RowChangeEvent)
    
    Public Delegate Sub DataTable10000RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTable10000RowChangeEvent)
    
    Public Delegate Sub DataTableReport24RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTableReport24RowChangeEvent)
    
    Public Delegate Sub DataTableReport33RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTableReport33RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DataTableReport33_2RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataTableReport33_2Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataTableReport33_2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataTableReport33_2Row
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DataTableReport36RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataTableReport36Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataTableReport36Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataTableReport36Row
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DataTableReport45RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataTableReport45Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataTableReport45Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataTableReport45Row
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
