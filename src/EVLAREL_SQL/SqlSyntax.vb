Namespace EVLAREL_SQL
''' <summary>
''' Class for SqlSyntax
''' </summary>
''' <remarks></remarks>
Friend Class SqlSyntax

#Region "ClassVariables"

    ''' <summary>
    ''' Fields are set only by the public constructor and exposed through read-only properties, so
    ''' an instance never changes after it is built.
    ''' </summary>
    Private xSyntaxId As String
    Private xSyntaxName As String
    Private xSyntaxCode As String

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The private parameterless constructor stops callers from creating an instance without its
    ''' three values.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' Arguments are stored as given with no checks, so Nothing or empty strings pass through
    ''' unchanged.
    ''' </summary>
    Public Sub New(ByVal SyntaxId As String, _
                    ByVal SyntaxName As String, _
                    ByVal SyntaxCode As String)
        xSyntaxId = SyntaxId
        xSyntaxName = SyntaxName
        xSyntaxCode = SyntaxCode
    End Sub

#End Region

#Region "ClassPropertys"

    Public ReadOnly Property SyntaxId As String
        Get
            Return xSyntaxId
        End Get
    End Property

    Public ReadOnly Property SyntaxName As String
        Get
            Return xSyntaxName
        End Get
    End Property

    Public ReadOnly Property SyntaxCode As String
        Get
            Return xSyntaxCode
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Collection of known SQL-Syntax-Codes
''' </summary>
''' <remarks></remarks>
Friend Class SqlSyntaxCollection
    Inherits SortedList(Of String, SqlSyntax)

    ''' <summary>
    ''' Entries stay sorted by their String key, and adding a key that is already present throws an
    ''' ArgumentException.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
End Namespace
