' Provides the abstract base for SQL-backed connections. Derived classes supply table, column and
' constraint creation, query filling and command execution, and this class drives data-model
' upgrades on top of them. DataModel_Update reads the stored model version from the systemparam
' table and runs the registered update actions. For each table definition it then either creates
' the table or adds its missing columns, and adds primary-key and other constraints. Finally it
' records the application's model version and runs the update actions again, with the
' update-action list shared by all instances and rebuilt by each constructor call.
Imports TorveTro.EVLAREL_Data
Imports TorveTro.EVLAREL_SQL

Namespace EVLAREL_Conn
    ''' <summary>
    ''' Abstract; the MustOverride members are the provider-specific operations that the upgrade
    ''' logic in this class calls.
    ''' </summary>
    Friend MustInherit Class DCOSqlDB
        Inherits DCO

        ''' <summary>
        ''' Read before each database step here; only the values 1, 4 and 8 let a step run, and any
        ''' other value makes the step return False without touching the database.
        ''' </summary>
        Friend MustOverride ReadOnly Property GetConnectionState() As Integer
        ''' <summary>
        ''' DataModel_Update calls this once per table definition and treats False as the table
        ''' already existing, which switches it to adding missing columns one by one.
        ''' </summary>
        Protected MustOverride Function CreateDataTable(ByRef mySortedList As System.Collections.Generic.SortedList(Of String, DataTableDefinition), _
           ByVal myDataTableKey As String) As Boolean
        ''' <summary>
        ''' Each True result is counted as one newly added column in the update report.
        ''' </summary>
        Protected MustOverride Function CreateDataColumn(ByVal myDataTableKey As String, _
          ByVal myDataColumnName As String, ByVal myDataType As System.Type, _
          ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean) As Boolean
        ''' <summary>
        ''' DataModel_Update reports True as a new constraint and False as constraints already
        ''' present.
        ''' </summary>
        Protected MustOverride Function CreateDataTableConstraint(ByVal myDataTableKey As String, _
            ByRef myDataTableConstraints As System.Collections.Generic.SortedList(Of String, DataTableConstraint)) As Boolean
        ''' <summary>
        ''' Overload used for the primary key: DataModel_Update passes the definition's primary-key
        ''' column list with IsPrimaryKey True and IsUnique False.
        ''' </summary>
        Protected MustOverride Function CreateDataTableConstraint(ByVal myDataTableKey As String, _
            ByRef myDataColumnList As String, ByVal IsPrimaryKey As Boolean, ByVal IsUnique As Boolean) As Boolean
        ''' <summary>
        ''' Used here with ImportDataTableSchema True, so the filled table's columns can be checked
        ''' by name afterwards.
        ''' </summary>
        Friend MustOverride Sub FillDataTable(ByRef myDataTable As System.Data.DataTable, _
            ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, _
            Optional ByVal ShowErrorMessage As Boolean = False)
        Friend MustOverride Sub FillDataTable(ByRef myDataTable As System.Data.DataTable, _
            ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As SqlParamColl, _
            Optional ByVal ShowErrorMessage As Boolean = False)
        Friend MustOverride Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As System.Data.DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, _
            Optional ByVal ShowErrorMessage As Boolean = False)
        Friend MustOverride Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As System.Data.DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As SqlParamColl, _
            Optional ByVal ShowErrorMessage As Boolean = False)
        Friend MustOverride Sub ExecuteNonQuery_withoutReturn(ByVal SqlCode As String, _
            Optional ByVal ShowErrorMessage As Boolean = False)
        ''' <summary>
        ''' DataModel_Update_SetVersion treats a return of exactly 1 as a successful insert of the
        ''' version row.
        ''' </summary>
        Friend MustOverride Function ExecuteNonQuery(ByVal SqlCode As String, _
                                    Optional ByVal ShowErrorMessage As Boolean = False) As Long
        Friend MustOverride Function ExecuteScalar(ByVal SqlCode As String, _
                                    Optional ByVal ShowErrorMessage As Boolean = False) As Object
        Friend MustOverride Sub SqlParameterConverter(ByRef SqlSyntaxQuery As String, _
            ByRef mySqlParameterCollection As SqlParamColl)

        Protected MustOverride Function DeleteValues(ByVal myDataTableKey As String, _
            ByRef myDTD As DataTableDefinition, ByRef mySqlParamColl As SqlParamColl) As Boolean

        ''' <summary>
        ''' Shared by all instances and sorted by key; keys are the insertion count padded to five
        ''' digits, so the first action added gets key 00000 and actions run in registration order.
        ''' </summary>
        Protected Shared vSL_DataModelUpdateActions As New System.Collections.Generic.SortedList(Of String, DataModelUpdateAction)
        ''' <summary>
        ''' Shared flag that makes each SQL-backed connection report itself as a SQL database.
        ''' </summary>
        Private Shared vIsSqlDataBase As Boolean = True

        Friend ReadOnly Property GetDataModelUpdateActions() _
            As System.Collections.Generic.SortedList(Of String, DataModelUpdateAction)
            Get
                Return vSL_DataModelUpdateActions
            End Get
        End Property

        Friend Overrides ReadOnly Property GetIsSQLDataBase() As Boolean
            Get
                Return vIsSqlDataBase
            End Get
        End Property

        Friend ReadOnly Property SqlSyntaxCollection() As EVLAREL_SQL.SqlSyntaxCollection
            Get
                Return xSqlSyntaxCollection
            End Get
        End Property
        Private xSqlSyntaxCollection As New EVLAREL_SQL.SqlSyntaxCollection

        Friend ReadOnly Property GetVersionDate_DataModel_DataBase() As Date
            Get
                Return xVersionDate_DataModel_DataBase
            End Get
        End Property

        ''' <summary>
        ''' Stays Nothing until DataModel_ReadVersion_DataBase parses a stored version or
        ''' DataModel_Update_SetVersion records one; a failed parse resets it to Nothing.
        ''' </summary>
        Private xVersionDate_DataModel_DataBase As Date = Nothing

        Public Sub New(ByVal yVersionDate_DataModel_Application As Date)

            MyBase.New(yVersionDate_DataModel_Application)
            Try
                ' Clearing first keeps the shared list from gaining another entry each time an
                ' instance is created; any exception here is swallowed, so construction does not
                ' fail because of the list.
                With DCOSqlDB.vSL_DataModelUpdateActions
                    .Clear()
                    .Add(.Count.ToString.PadLeft(5, "0"c), _
                         New DataModelUpdateActionInventarZuStammdaten)
                End With
            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' Gives each registered action a chance to run against this connection with the given
        ''' version date. Returns True only if every TryUpdateAction succeeds; later actions still
        ''' run after one fails, and an exception is shown to the user and yields False.
        ''' </summary>
        Private Function DataModel_Update_DoUpdateActions(ByRef yResultMessage As String, _
             ByRef yVersionDate_DataModel_DataBase As Date) As Boolean
            Dim result As Boolean = False
            Try
                Dim xResult As Boolean = True

                For Each xDataModelUpdateAction As DataModelUpdateAction In GetDataModelUpdateActions.Values
                    ' yResultMessage is passed ByRef, so each action can overwrite the message
                    ' left by the previous one.
                    If xDataModelUpdateAction.TryUpdateAction(yResultMessage, Me, yVersionDate_DataModel_DataBase) = False Then
                        xResult = False
                    End If
                Next

                result = xResult

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return result
        End Function


#Region "Datenmodell updaten"
        ''' <summary>
        ''' Loads the newest stored model version into xVersionDate_DataModel_DataBase. The first
        ''' non-null value decides: True if it parses as a date, or False with the field reset if it
        ''' does not. An inactive connection, a missing column or only null values leave the result
        ''' False and the field unchanged.
        ''' </summary>
        Private Function DataModel_ReadVersion_DataBase() As Boolean
            Dim result As Boolean = False
            Try
                If GetConnectionState = 1 Or GetConnectionState = 4 Or GetConnectionState = 8 Then
                    Dim xDataColumnName As String = "datamodel_version"
                    ' SetVersion writes versions as yyyyMMdd text, so descending text order is
                    ' also descending date order and the newest row comes first.
                    Dim strSQLSelect As String = "SELECT * FROM systemparam ORDER BY " & xDataColumnName & " DESC;"
                    Dim xDataTable As New System.Data.DataTable
                    Me.FillDataTable(xDataTable, strSQLSelect, True, False)
                    If xDataTable.Columns.Contains(xDataColumnName) Then
                        For Each xDataRow As System.Data.DataRow In xDataTable.Rows
                            ' Null values are skipped, so a row without a version cannot hide an
                            ' older valid one.
                            If xDataRow.IsNull(xDataColumnName) = False Then
                                If Parser.String_To_Date(xDataRow(xDataColumnName).ToString, xVersionDate_DataModel_DataBase) = False Then
                                    xVersionDate_DataModel_DataBase = Nothing
                                    result = False
                                    Exit Try
                                Else
                                    result = True
                                    'Die erste DatensatzZeile enthält den aktuellsten Wert für das Datenmodell aus der Datenbank, daher exit
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return result
        End Function

        ''' <summary>
        ''' Returns True if any row of the given system table holds exactly yVersionString_Target;
        ''' all rows are scanned, not just the newest. The failure message is set first, so it
        ''' remains when the connection is inactive, the column is missing or no row matches.
        ''' </summary>
        Friend Overrides Function DataModel_Check(ByVal yDataTableKey_SystemTable As String, ByVal yVersionString_Target As String, ByRef yResultMessage As String) As Boolean
            Dim result As Boolean = False
            yResultMessage = "Das geprüfte Datenmodell hat nicht die gewünschte Struktur!"
            Try
                If GetConnectionState = 1 Or GetConnectionState = 4 Or GetConnectionState = 8 Then
                    Dim xDataColumnName As String = "datamodel_version"
                    Dim strSQLSelect As String = "SELECT * FROM " & yDataTableKey_SystemTable & " ORDER BY " & xDataColumnName & " DESC;"
                    Dim xDataTable As New System.Data.DataTable
                    Me.FillDataTable(xDataTable, strSQLSelect, True, False)
                    If xDataTable.Columns.Contains(xDataColumnName) Then
                        For Each xDataRow As System.Data.DataRow In xDataTable.Rows
                            If xDataRow.IsNull(xDataColumnName) = False Then
                                ' This compares the column's text form, so the target must match
                                ' the stored text exactly, including its format.
                                If xDataRow(xDataColumnName).ToString = yVersionString_Target Then
                                    result = True
                                    yResultMessage = "Das geprüfte Datenmodell hat die gewünschte Struktur!"
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return result

        End Function
        ''' <summary>
        ''' Brings the database schema up to the given table definitions and returns the result of
        ''' recording the application's model version; table and column steps only add to the report
        ''' text. When the connection state allows the update, yResultMessage ends as that report
        ''' and replaces messages from actions and SetVersion. Only OleDbException is caught here,
        ''' so other exceptions reach the caller.
        ''' </summary>
        Friend Overrides Function DataModel_Update(ByRef mySortedList As SortedList(Of String, DataTableDefinition), ByRef yResultMessage As String, ByVal yCurrentUser As String) As Boolean
            Dim result As Boolean = False
            Try
                If GetConnectionState = 1 Or GetConnectionState = 4 Or GetConnectionState = 8 Then
                    'update Start
                    Dim xUpdateReport As String = String.Empty
                    ' The application's version is the fallback, replaced by the stored version
                    ' only when one could be read and parsed.
                    Dim xVersionDate_DataModel_Target As Date = GetVersionDate_DataModel_Application
                    If DataModel_ReadVersion_DataBase() Then
                        xVersionDate_DataModel_Target = GetVersionDate_DataModel_DataBase
                    End If
                    'Notwendige Updates von Daten durchführen

                    For Each xDataModelUpdateAction As DataModelUpdateAction In GetDataModelUpdateActions.Values
                        ' Called once for each registered action, and each call runs every action
                        ' again; the Boolean result is not used.
                        DataModel_Update_DoUpdateActions(yResultMessage, xVersionDate_DataModel_Target)
                    Next

                    'Delta neue Struktur updaten

                    For Each xDataTableDefinition As DataTableDefinition In mySortedList.Values
                        'Wenn Tabelle für Datei nicht geöffnet werden kann, wurde sie in der ValuteDB nicht gefunden und neu ergänzt
                        '-> alle Spalten ergänzen
                        If CreateDataTable(mySortedList, xDataTableDefinition.Key) = False Then
                            xUpdateReport &= vbNewLine & _
                                "Tabelle " & xDataTableDefinition.Key & " war bereits vorhanden! Es werden nun die Spalten einzeln aktualisiert!"

                            Try
                                ' One row is enough because only the existing table's column names
                                ' are compared with the definition.
                                Dim strSQLSelect_Companies As String = String.Concat("SELECT TOP 1 * FROM ", xDataTableDefinition.Key & ";")
                                Dim xDataTable_Companies As New System.Data.DataTable
                                Me.FillDataTable(xDataTable_Companies, strSQLSelect_Companies, True, False)
                                Dim xNewColumnCount As Integer = 0
                                For Each xDataValueObject As DataValueObject In xDataTableDefinition.DataValueObjects.Values
                                    ' Only absent columns are created: a definition with five
                                    ' value objects against a table holding three of them makes
                                    ' two CreateDataColumn calls, and the count includes only
                                    ' those returning True.
                                    If xDataTable_Companies.Columns.Contains(xDataValueObject.Key) = False Then
                                        If CreateDataColumn(xDataTableDefinition.Key, xDataValueObject.Key, xDataValueObject.DataType_Source, xDataValueObject.NotNull, xDataValueObject.AutoIncrement) Then
                                            xNewColumnCount = (xNewColumnCount + 1)
                                        End If
                                    End If
                                Next
                                xUpdateReport &= vbNewLine & _
                                    "An Tabelle " & xDataTableDefinition.Key _
                                    & " neue Spalten angefügt: " & xNewColumnCount
                            Catch ex As Exception
                                'no further answerprocess needed, tabelle kann nicht geöffnet werden, da diese nicht in valuta-db vorhanden ist,
                                'wird aber in Folge ergänzt
                            End Try
                            Try

                            Catch ex As Exception

                            End Try
                        Else
                            xUpdateReport &= vbNewLine & _
                                "Tabelle " & xDataTableDefinition.Key _
                                & " war noch nicht vorhanden und wurde neu erstellt!"
                        End If

                        'Primary Key anfügen:
                        If CreateDataTableConstraint(xDataTableDefinition.Key, xDataTableDefinition.PrimaryKeyColumnList, True, False) = True Then
                            xUpdateReport &= vbNewLine & _
                                "An Tabelle " & xDataTableDefinition.Key _
                                & " neuen Primärschlüssel angefügt."
                        Else
                            xUpdateReport &= vbNewLine & _
                            "In Tabelle " & xDataTableDefinition.Key _
                            & " ist der Primärschlüssel bereits vorhanden."
                        End If


                        'Unique Key anfügen:
                        If CreateDataTableConstraint(xDataTableDefinition.Key, xDataTableDefinition.DataTableConstraints) = True Then
                            xUpdateReport &= vbNewLine & _
                                "An Tabelle " & xDataTableDefinition.Key _
                                & " neuen Constraint angefügt."
                        Else
                            xUpdateReport &= vbNewLine & _
                                "In Tabelle " & xDataTableDefinition.Key _
                                & " sind Constraints bereits vorhanden."
                        End If
                    Next

                    ' The version recorded is the application's, not
                    ' xVersionDate_DataModel_Target, and its success becomes the method's return
                    ' value.
                    result = DataModel_Update_SetVersion("systemparam", GetVersionDate_DataModel_Application, yCurrentUser, yResultMessage)

                    ' After the schema changes, the actions get a second pass with the same target
                    ' date that was determined before the update.
                    For Each xDataModelUpdateAction As DataModelUpdateAction In GetDataModelUpdateActions.Values
                        DataModel_Update_DoUpdateActions(yResultMessage, xVersionDate_DataModel_Target)
                    Next

                    yResultMessage = xUpdateReport
                End If
            Catch ex As System.Data.OleDb.OleDbException
                MsgBox(ex.Message)
            End Try
            Return result
        End Function
        ''' <summary>
        ''' Appends a version row rather than updating one, so readers find the newest by sorting.
        ''' The version is written as yyyyMMdd, the update date comes from Parser.Date_To_String for
        ''' today, and each apostrophe in the user name is doubled so it stays inside the SQL
        ''' literal.
        ''' </summary>
        Private Function DataModel_Update_SetVersion(ByVal yDataTableKey_SystemTable As String, _
             ByVal yVersionDate As Date, ByVal yUser As String, ByRef yResultMessage As String) As Boolean
            Dim result As Boolean = False
            Try
                If GetConnectionState = 1 Or GetConnectionState = 4 Or GetConnectionState = 8 Then
                    Dim versiondate_to As String = String.Empty
                    Parser.Date_To_String(Now.Date, versiondate_to)
                    Dim strSqlCommand As String = "INSERT INTO " & yDataTableKey_SystemTable & " (datamodel_version, datamodel_updated_date, datamodel_updated_user)"
                    strSqlCommand &= " VALUES ('" & Format(yVersionDate, "yyyyMMdd") & "','" & versiondate_to & "', '" & Replace(yUser, "'", "''") & "');"
                    Dim xLong As Long = ExecuteNonQuery(strSqlCommand, False)
                    ' Only exactly one affected row counts as success; the cached database version
                    ' is then set directly, without reading it back.
                    If xLong = 1 Then
                        xVersionDate_DataModel_DataBase = yVersionDate
                        result = True
                        yResultMessage = "Folgende neue Datenmodell-Version in Datenbank (Systemtabelle " & yDataTableKey_SystemTable & ") eingetragen: " & Format(yVersionDate, "yyyyMMdd")
                    Else
                        yResultMessage = "Datenmodell-Version konnte nicht in Datenbank eingetragen werden."
                    End If
                End If
            Catch ex As Exception
                yResultMessage = "Datenmodell-Version konnte nicht in Datenbank eingetragen werden."
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return result

        End Function

#End Region

    End Class
End Namespace
