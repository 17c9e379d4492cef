' Supplies the pgSQL variant of the DCOSqlDB data connection. It passes the application's
' data-model version date to the base class and overrides the base members for connecting, loading
' and saving farms, running SQL, filling DataTables and creating tables, columns and constraints.
' Callers can identify this connection through Name_de, which returns the shared xName_de.
' GetConnectionState returns 0 whatever has been called before it.
Namespace EVLAREL_Conn
Friend Class DCO_pgSQL
    Inherits DCOSqlDB

    ''' <summary>
    ''' This field is Shared, so the name can be read without an instance. Name_de returns this same
    ''' field, so reassigning it renames every instance at once.
    ''' </summary>
    Friend Shared xName_de As String = "pgSQL"
    ''' <summary>
    ''' The date is handed unchanged to DCOSqlDB, and this class keeps no copy of it.
    ''' </summary>
    Public Sub New(ByVal yVersionDate_DataModel_Application As Date)
        MyBase.New(yVersionDate_DataModel_Application)

    End Sub

    Friend Overrides Sub Connect()

    End Sub

    Friend Overrides Sub DisConnect()

    End Sub

    Friend Overrides Sub LoadFarm(ByRef myDS_Data As System.Data.DataSet)

    End Sub

    Friend Overrides ReadOnly Property Name_de As String
        Get
            Return xName_de
        End Get
    End Property


    ''' <summary>
    ''' The result is a string. With the body shown, every path, including the Catch, leaves it as
    ''' String.Empty.
    ''' </summary>
    Friend Overrides Function SaveFarm(ByRef myDS_Data As System.Data.DataSet) As String
        SaveFarm = String.Empty

        Try

            SaveFarm = String.Empty

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' A function in this class that reaches End Function without assigning a result returns its
    ''' type's default: 0 for Long and False for Boolean.
    ''' </summary>
    Friend Overrides Function ExecuteNonQuery(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False) As Long

    End Function

    Friend Overrides Sub ExecuteNonQuery_withoutReturn(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False)

    End Sub

    ''' <summary>
    ''' Returns Nothing for every query text, so callers must accept a Nothing result.
    ''' </summary>
    Friend Overrides Function ExecuteScalar(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False) As Object
        Return Nothing
    End Function


    Friend Overrides Sub FillDataTable(ByRef myDataTable As System.Data.DataTable, ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, Optional ByVal ShowErrorMessage As Boolean = False)

    End Sub

    Friend Overrides Sub FillDataTable(ByRef myDataTable As System.Data.DataTable, ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As EVLAREL_SQL.SqlParamColl, Optional ByVal ShowErrorMessage As Boolean = False)

    End Sub

    Friend Overrides Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As System.Data.DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, Optional ByVal ShowErrorMessage As Boolean = False)

    End Sub

    Friend Overrides Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As System.Data.DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As EVLAREL_SQL.SqlParamColl, Optional ByVal ShowErrorMessage As Boolean = False)

    End Sub

    Friend Overrides Sub SqlParameterConverter(ByRef SqlSyntaxQuery As String, ByRef mySqlParameterCollection As EVLAREL_SQL.SqlParamColl)

    End Sub

    Protected Overrides Function CreateDataColumn(ByVal myDataTableKey As String, ByVal myDataColumnName As String, ByVal myDataType As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean) As Boolean

    End Function

    Protected Overrides Function CreateDataTableConstraint(ByVal myDataTableKey As String, ByRef myDataColumnList As String, ByVal IsPrimaryKey As Boolean, ByVal IsUnique As Boolean) As Boolean

    End Function

    Protected Overrides Function CreateDataTableConstraint(ByVal myDataTableKey As String, ByRef myDataTableConstraints As System.Collections.Generic.SortedList(Of String, EVLAREL_Data.DataTableConstraint)) As Boolean


    End Function

    Protected Overrides Function CreateDataTable(ByRef mySortedList As SortedList(Of String, EVLAREL_Data.DataTableDefinition), ByVal myDataTableKey As String) As Boolean


    End Function

    Protected Overrides Function DeleteValues(ByVal myDataTableKey As String, ByRef myDTD As EVLAREL_Data.DataTableDefinition, ByRef mySqlParamColl As EVLAREL_SQL.SqlParamColl) As Boolean


    End Function

    ''' <summary>
    ''' Returns the constant 0, independent of any Connect or DisConnect call.
    ''' </summary>
    Friend Overrides ReadOnly Property GetConnectionState As Integer
        Get
            Return 0
        End Get
    End Property
End Class
End Namespace
