' Describes one primary-key or unique constraint of a data table: a key, the column list as one
' string, and two flags. Every value is set in the constructor and exposed read-only, so an
' instance does not change after creation.
Namespace EVLAREL_Data
Friend Class DataTableConstraint
    Private xKey As String = String.Empty
    Friend ReadOnly Property Key As String
        Get
            Return xKey
        End Get
    End Property

    ''' <summary>
    ''' The columns are kept as one string in whatever form the caller supplies. Nothing here splits
    ''' or checks it.
    ''' </summary>
    Private xDataColumnList As String = String.Empty
    Friend ReadOnly Property DataColumnList
        Get
            Return xDataColumnList
        End Get
    End Property

    Private xIsPrimaryKey As Boolean = False
    Friend ReadOnly Property IsPrimaryKey
        Get
            Return xIsPrimaryKey
        End Get
    End Property

    Private xIsUnique As Boolean = False
    Friend ReadOnly Property IsUnique As Boolean
        Get
            Return xIsUnique
        End Get
    End Property

    Public Sub New(ByVal myKey As String, ByVal myDataColumnList As String, ByVal myIsPrimaryKey As Boolean, ByVal myIsUnique As Boolean)
        xKey = myKey
        xDataColumnList = myDataColumnList
        xIsPrimaryKey = myIsPrimaryKey
        xIsUnique = myIsUnique
    End Sub
End Class
End Namespace
