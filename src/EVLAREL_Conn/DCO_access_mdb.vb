Option Explicit On
Option Strict On


Namespace EVLAREL_Conn

    ''' <summary>
    ''' Klasse als parametrisierte Datenverbindung für mdb-Dateien auf Basis von OleDb-Elementen.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Class DCO_access_mdb
        Inherits DCOSqlDB


#Region "Fields Klasse"

        ''' <summary>
        ''' String für den Provider der Verbindungsklasse (Microsoft.Jet.OLEDB.4.0 für mdb-Dateien).
        ''' </summary>
        ''' <remarks></remarks>
        Private xConnStr_Provider As String = "Microsoft.Jet.OLEDB.4.0"

        ''' <summary>
        ''' String für die Datenquelle bzw. den Pfad zu den spezifischen Verbindungsdateien (lokale Datei oder Netzwerkanbindung).
        ''' </summary>
        ''' <remarks></remarks>
        Private xConnStr_datasource As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\TalviRio_BJA\LfLBJA.mdb"

        ''' <summary>
        ''' Connection-Objekt für die Datenbankverbindung zu einer mdb-Datei.
        ''' </summary>
        ''' <remarks></remarks>
        Private WithEvents xOleDbConn As OleDb.OleDbConnection

        ''' <summary>
        ''' DataAdapter für die Verbindung zur mdb-Datei.
        ''' </summary>
        ''' <remarks></remarks>
        Private xOleDbDataAdapter As OleDb.OleDbDataAdapter

        ''' <summary>
        ''' Command-Objekt zur Verwendung von Sql-Statements gegenüber mdb-Dateien
        ''' </summary>
        ''' <remarks></remarks>
        Private xOleDbCommand As OleDb.OleDbCommand

        ''' <summary>
        ''' Klassenweite DataTable zur globalen Verwendung innerhalb der Verbindungsklasse. Da die Klasse bei jeder Datenbankverbindung geöffnet wird und somit
        ''' auch für mehrere gleichzeitige Datenbankverbindungen genutzt wird, stellt diese DataTable Klassen-lokal zur Verfügung.
        ''' </summary>
        ''' <remarks></remarks>
        Private xDataTable As DataTable

        ''' <summary>
        ''' Deutsche Bezeichnung der Verbindungsklasse.
        ''' </summary>
        ''' <remarks></remarks>
        Friend Shared xName_de As String = "MDB"

#End Region

#Region "Properties Klasse"

        ''' <summary>
        ''' Bereitstellung des Provider-Status. Die Verbindungsklasse 'DCO_acces_mdb' hat den Provider 'Microsoft.Jet.OLEDB.4.0' als Konstante fest hinterlegt.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend ReadOnly Property Provider() As String
            Get
                ' The provider field is set only by its initializer in this class, so
                ' ConnectionString always combines this value with the data source given to the
                ' constructor.
                Return xConnStr_Provider
            End Get
        End Property

        ''' <summary>
        ''' Bereitstellung der Datenquelle i.S.v. MDB-Datei mit relativem bzw. absolutem Pfad.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend ReadOnly Property DataSource() As String
            Get
                ' The constructor replaces the initializer's default path with its Datenquelle
                ' argument before the connection is created, so this returns the path the
                ' connection was built from.
                Return xConnStr_datasource
            End Get
        End Property

        ''' <summary>
        ''' Connect, DisConnect, DeleteValues and the structural methods reach the connection
        ''' through this property, while the save, fill and execute methods use the field directly;
        ''' both refer to the same OleDbConnection created in the constructor.
        ''' </summary>
        Private ReadOnly Property EVLAREL_Conn() As OleDb.OleDbConnection
            Get
                Return xOleDbConn
            End Get
        End Property

        ''' <summary>
        ''' Bereitstellung der Information, ob eine Verbindung zur Datenbank aktuell besteht oder nicht.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Overrides ReadOnly Property GetConnectionState As Integer
            Get
                ' A missing connection object reports 0, the same number a closed connection gives
                ' (ConnectionState.Closed), so callers cannot tell "never created" from "closed".
                If xOleDbConn Is Nothing Then
                    Return 0
                Else
                    ' ResetState makes the connection update its State property before it is read,
                    ' so the value follows the provider's current state; the enum is then cast,
                    ' e.g. Open gives 1 and Closed gives 0.
                    xOleDbConn.ResetState()
                    Return CInt(xOleDbConn.State)
                End If
            End Get
        End Property

#End Region

#Region "Lokale Functions/Subs Klasse"

        ''' <summary>
        ''' Erzeugt eine geeignete ConnectionString-Verbindungsbefehl für eine MDB-Verbindung.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ConnectionString() As String
            ' Starts empty so that a failure while concatenating returns an empty string instead
            ' of a partial one; the message box is then the only other sign of the failure.
            Dim xReturn As String = String.Empty

            Try
                ' With a data source of D:\daten\test.mdb the result is
                ' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=D:\daten\test.mdb;"; the path is
                ' inserted as given, without quotes.
                xReturn = "Provider=" & xConnStr_Provider & ";" & _
                          "Data Source=" & xConnStr_datasource & ";"

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Finally
            End Try

            Return xReturn
        End Function

        ''' <summary>
        ''' Liefert einen Wert als Sql-Literal. Textwerte werden in Hochkommata gesetzt und enthaltene Hochkommata verdoppelt; numerische Werte bleiben unverändert.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Shared Function SqlLiteral(ByVal yValue As String, ByVal yIsText As Boolean) As String
            ' Numbers are recognised with the invariant culture and NumberStyles.Float, which
            ' allows surrounding white space, a sign, one dot as decimal point and an exponent but
            ' no thousands separator: "2015", "-3.5" and "1e3" pass, while "1,5" does not.
            Dim xNumber As Decimal
            If Not yIsText AndAlso yValue IsNot Nothing AndAlso
                Decimal.TryParse(yValue, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, xNumber) Then
                ' Only when the caller marks the column as not text and the value parses is it
                ' returned unquoted and unchanged, e.g. ("2015", False) gives 2015.
                Return yValue
            End If
            ' Every other case is quoted: text columns always, and non-text values that fail the
            ' number test, so ("1,5", False) gives '1,5' and ("A'B", True) gives 'A''B', the
            ' doubled quote keeping the literal closed.
            Return "'" & Replace(yValue, "'", "''") & "'"
        End Function

#End Region

#Region "Sub/Functions Klasse"

        ''' <summary>
        ''' Befehl zum Herstellen einer Verbindung zum Backend.
        ''' </summary>
        ''' <remarks></remarks>
        Friend Overrides Sub Connect()

            Try
                ' The constructor already opens the connection, so this call is meant for
                ' reopening after DisConnect; opening a connection that is already open raises an
                ' exception that ends in the message box below.
                EVLAREL_Conn.Open()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Befehl zum Kappen der Verbindung zum Backend.
        ''' </summary>
        ''' <remarks></remarks>
        Friend Overrides Sub DisConnect()

            Try
                ' Closing an OleDbConnection that is already closed does nothing, so calling
                ' DisConnect twice raises nothing; the connection object stays in place and can be
                ' reopened with Connect.
                EVLAREL_Conn.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Veraltete Prozedur, die in diesem Kontext nicht genutzt werden kann.
        ''' </summary>
        ''' <param name="myDS_Data"></param>
        ''' <remarks></remarks>
        Friend Overrides Sub LoadFarm(ByRef myDS_Data As Data.DataSet)
            Try
                ' This overload only informs the user; the DataSet passed in is left unchanged,
                ' and callers need one of the overloads that take the farm key and the year.
                MsgBox("Diese Funktion kann in diesem Kontext nicht genutzt werden!")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Lädt einen Farm-Datensatz in das Data-Set, der zum Auswertungszeitpunkt geöffnet werden sollte bzw. im Fokus ist. filtert nach 'myfkfarm' und'mybezugsjahr' (32 bit - Kontext).
        ''' </summary>
        ''' <remarks></remarks>
        Friend Overloads Sub LoadFarm(ByRef myDS_Data As Data.DataSet, ByVal myfkfarm As String, ByVal mybezugsjahr As String, ByRef ySL_DTD As SortedList(Of String, EVLAREL_Data.DataTableDefinition))

            Try
                ' Definitions are visited in the sorted key order of the list; since the helper
                ' catches its own errors, a failing table shows a message and the loop continues
                ' with the next one.
                For Each xDTD As EVLAREL_Data.DataTableDefinition In ySL_DTD.Values
                    LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, mybezugsjahr, xDTD)
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Lädt einen Farm-Datensatz in das Data-Set, der zum Auswertungszeitpunkt geöffnet werden sollte bzw. im Fokus ist. filtert nach 'myfkfarm' und'mybezugsjahr' (64 bit - Kontext).
        ''' </summary>
        ''' <remarks></remarks>
        Friend Overloads Sub LoadFarm(ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, ByVal myfkfarm As String, ByVal mybezugsjahr As String)

            Try
                ' Same loop as the 32-bit overload, but both the definitions and the target
                ' DataSet come from the module object, so the rows land in that object's DataSet.
                For Each xDTD As EVLAREL_Data.DataTableDefinition In yEVLAREL_ModuleObject.GetDataTableDefinition.Values
                    LoadFarm_SingleDataTableKey(yEVLAREL_ModuleObject.GetDataSet, myfkfarm, mybezugsjahr, xDTD)
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Lädt einen Farm-Datensatz in das Data-Set, der zum Auswertungszeitpunkt geöffnet werden sollte bzw. im Fokus ist. filtert nach 'myfkfarm' und'mybezugsjahr'. 
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub LoadFarm_SingleDataTableKey(ByRef myDS_Data As Data.DataSet, ByVal myfkfarm As String, ByVal mybezugsjahr As String, ByRef yDataTableDefinition As EVLAREL_Data.DataTableDefinition)
            Try

                ' Tables not flagged for active loading are skipped without any message, as are
                ' tables whose key is missing from the DataSet; only existing tables receive rows,
                ' none are created here.
                If yDataTableDefinition.ActiveDataLoading Then
                    Dim xDataTableKey As String = yDataTableDefinition.Key
                    If myDS_Data.Tables.Contains(xDataTableKey) Then

                        Dim xTargetDataTable As DataTable = myDS_Data.Tables.Item(xDataTableKey)
                        ' Rows are first read into a separate table and then copied, so rows
                        ' already present in the target are kept and the loaded rows are appended
                        ' to them instead of replacing them.
                        Dim xDataTable As DataTable = New DataTable
                        Dim xSql As String

                        ' The parameters are ByVal, so doubling single quotes changes only this
                        ' call's copies; each table gets the caller's original value doubled
                        ' exactly once, e.g. A'B becomes A''B inside the literal.
                        If myfkfarm IsNot Nothing Then myfkfarm = myfkfarm.Replace("'", "''")
                        If mybezugsjahr IsNot Nothing Then mybezugsjahr = mybezugsjahr.Replace("'", "''")

                        If yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.MandantenTabelle Then
                            ' Client tables are keyed by idfarm instead of fkfarm; with farm key
                            ' 17 and table tabA the query is SELECT * FROM tabA WHERE idfarm='17';
                            xSql = "SELECT * FROM " & xDataTableKey & " WHERE idfarm='" & myfkfarm & "';"

                        ElseIf yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.Stammdaten Then
                            If yDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then
                                ' Master-data rows are read with the fixed year 0 whenever the
                                ' table has a bezugsjahr column, regardless of the requested year;
                                ' SaveFarm writes that same 0, so loading and saving meet on the
                                ' same rows.
                                xSql = "SELECT * FROM " & xDataTableKey & " WHERE fkfarm='" & myfkfarm & "' AND bezugsjahr='0';"
                            Else
                                xSql = "SELECT * FROM " & xDataTableKey & " WHERE fkfarm='" & myfkfarm & "';"
                            End If

                        ElseIf yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.Bewegungsdaten Then
                            If yDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then
                                ' Movement data is filtered by the requested year; with farm 17
                                ' and year 2015 the clause is fkfarm='17' AND bezugsjahr='2015',
                                ' both written as quoted literals whatever the column types are.
                                xSql = "SELECT * FROM " & xDataTableKey & " WHERE fkfarm='" & myfkfarm & "' AND bezugsjahr='" & mybezugsjahr.ToString & "';"
                            Else
                                xSql = "SELECT * FROM " & xDataTableKey & " WHERE fkfarm='" & myfkfarm & "';"
                            End If

                        ElseIf yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.Listen Then

                            ' Lists are not tied to a farm: they are filtered only by year when
                            ' they have a bezugsjahr column, otherwise the whole table is read.
                            If yDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then
                                xSql = "SELECT * FROM " & xDataTableKey & " WHERE bezugsjahr='" & mybezugsjahr.ToString & "';"
                            Else
                                xSql = "SELECT * FROM " & xDataTableKey & ";"
                            End If

                        Else
                            ' A definition type outside the four handled ones stops loading for
                            ' this table only; the caller's loop moves on to the next definition.
                            MsgBox("Beim Laden der Information ist ein unbekannter DataTableDefinitionType aufgetaucht: " & yDataTableDefinition.DataTableDefinitionType & ". Der Ladevorgang wurde nicht ausgeführt!",
                                   MsgBoxStyle.Exclamation, "Hinweis")
                            Exit Sub
                        End If

                        ' The schema is imported from the source so the temporary table gets the
                        ' real column types; FillDataTable runs without error messages, so a
                        ' failing query leaves the table empty and nothing is copied.
                        FillDataTable(xDataTable, xSql, True)

                        For Each xDataRowImport As System.Data.DataRow In xDataTable.Rows
                            ' ImportRow copies each row with its values and its row state from the
                            ' fill into the target table, so the loaded rows are not marked as
                            ' newly added.
                            xTargetDataTable.ImportRow(xDataRowImport)

                        Next

                    Else
                        'Tabelle ist im DataSet nicht enthalten. Es erfolgt keine Aktion.
                    End If
                Else
                    'Es werden nur Information aktiv geladen, die nicht als Query nachgeladen werden müssen.
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        Friend Overrides ReadOnly Property Name_de() As String
            Get
                ' The name comes from a Shared field, so every instance reports the same value and
                ' a change to it affects all instances.
                Return xName_de
            End Get
        End Property

        ''' <summary>
        ''' (veraltet) Initialisierung des Speicherdurchlaufs (Wert an 64bit-DB übergeben).
        ''' </summary>
        ''' <param name="myDS_Data"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Overrides Function SaveFarm(ByRef myDS_Data As Data.DataSet) As String
            Dim xMessage As String = String.Empty

            Try
                xMessage = String.Empty
                ' This overload saves nothing; it shows a notice and returns the empty message, so
                ' callers must use the overloads that take the table definitions and the parameter
                ' collection.
                MsgBox("Keine Aktion. Diese Version der Function 'SaveFarm' der Verbindungsklasse 'SCO_access_mdb' kann nicht genutzt werden!", MsgBoxStyle.Exclamation, "Hinweis")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xMessage
        End Function

        ''' <summary>
        ''' Startet den Speicherprozess auf Basis des eingesetzten Data.Sets, des verwendeten DateModells und möglicher Sql-Parameter (64bit-DB) 
        ''' </summary>
        ''' <param name="ySL_DTD"></param>
        ''' <param name="myDS_Data"></param>
        ''' <param name="myDTD_List"></param>
        ''' <param name="ySqlParamColl"></param>
        ''' <param name="yErrorMessage"></param>
        ''' <param name="yCountErrors"></param>
        ''' <param name="OverrideOldEntries"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Overloads Function SaveFarm(ByRef ySL_DTD As SortedList(Of String, EVLAREL_Data.DataTableDefinition), _
                                 ByRef myDS_Data As Data.DataSet,
                                 ByRef myDTD_List As SortedList(Of String, EVLAREL_Data.DataTableDefinition),
                                 ByRef ySqlParamColl As EVLAREL_SQL.SqlParamColl,
                                 ByRef yErrorMessage As String, ByRef yCountErrors As Integer, Optional ByVal OverrideOldEntries As Boolean = True) As Integer
            Try
                ' Only definitions flagged for active saving are passed on; each table runs in its
                ' own transaction inside the per-table overload, so a failure rolls back that
                ' table only and tables saved earlier stay saved.
                For Each xDTD_Value As EVLAREL_Data.DataTableDefinition In ySL_DTD.Values
                    If xDTD_Value.ActiveDataSaving Then
                        SaveFarm(xDTD_Value, myDS_Data, ySqlParamColl, yErrorMessage, yCountErrors, OverrideOldEntries)
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            ' The error count is ByRef and never reset here, so the result is the caller's start
            ' value plus the errors of all tables; the per-table messages accumulate in
            ' yErrorMessage the same way.
            Return yCountErrors
        End Function


        ''' <summary>
        ''' Ausführung des Speicherprozesses für die übergebene DataTable (64bit-DB).
        ''' </summary>
        ''' <param name="yDataTableDefinition"></param>
        ''' <param name="myDS_Data"></param>
        ''' <param name="mySqlParamColl"></param>
        ''' <param name="yErrorMessage"></param>
        ''' <param name="yAnzahlErrors"></param>
        ''' <param name="OverrideOldEntries"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Overloads Function SaveFarm(ByRef yDataTableDefinition As EVLAREL_Data.DataTableDefinition, ByRef myDS_Data As Data.DataSet, ByRef mySqlParamColl As EVLAREL_SQL.SqlParamColl, ByRef yErrorMessage As String, ByRef yAnzahlErrors As Integer, Optional ByVal OverrideOldEntries As Boolean = True) As Boolean

            Dim xReturn As Boolean = False

            'Begin Transaktion...
            Dim xMessage As String = String.Empty

            Dim xValue_fkfarm As String
            Dim xValue_bezugsjahr As String
            Dim xValue_bezugsjahr_normiert As String
            Dim xValue_idfarm As String
            Dim xSql_DeleteOldEntries As String


            Try

                'Fehlermeldung - keine Datentabelle mit dem übergebenen Key im DataSet vorhanden!
                If Not myDS_Data.Tables.Contains(yDataTableDefinition.Key) Then
                    ' Exit Function leaves without setting the implicit return value, so these
                    ' early exits return False; the incremented yAnzahlErrors is the signal the
                    ' caller sees.
                    yAnzahlErrors += 1
                    Exit Function
                End If

                'Fehlermeldung - keine aktive Verbindung zum Backend vorhanden!
                If EVLAREL_Conn Is Nothing Then
                    ' Only the presence of the connection object is checked, not whether it is
                    ' open; a closed connection shows up later when the first command inside the
                    ' transaction block fails.
                    yAnzahlErrors += 1
                    Exit Function
                End If

                'Listen werden nicht gespeichert.
                If yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.Listen Then
                    ' List tables are never written; asking to save one counts as one error, so
                    ' SaveFarm over all tables adds one error for every list flagged for active
                    ' saving.
                    yAnzahlErrors += 1
                    Exit Function
                End If

                'Speicherung einzelner Tabellen
                Dim xDataTable As DataTable = myDS_Data.Tables(yDataTableDefinition.Key)


                'Festlegung der Sql-Parameter 'fkfarm' und 'bezugsjahr'
                xValue_fkfarm = mySqlParamColl("fkfarm").ValueString
                xValue_bezugsjahr = mySqlParamColl("bezugsjahr").ValueString
                ' Master data is always stored under year 0, the same value LoadFarm filters on,
                ' so its delete clause uses this fixed value instead of the requested year.
                xValue_bezugsjahr_normiert = "0" 'siehe Stammdaten!
                ' idfarm is always quoted as text, while fkfarm below is quoted only when the
                ' definition's fkfarm column has String as source type; with farm 17 and an
                ' Integer fkfarm column this gives idfarm='17' but fkfarm=17.
                xValue_idfarm = SqlLiteral(xValue_fkfarm, True)
                Dim xIsText_fkfarm As Boolean = False
                Dim xIsText_bezugsjahr As Boolean = False
                ' A definition without an fkfarm or bezugsjahr entry leaves its flag False, so
                ' that value goes in unquoted if it parses as a number and quoted otherwise.
                If yDataTableDefinition.DataValueObjects.ContainsKey("fkfarm") Then
                    If yDataTableDefinition.DataValueObjects("fkfarm").DataType_Source.FullName = GetType(String).FullName Then
                        xIsText_fkfarm = True
                    End If
                End If
                If yDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then
                    If yDataTableDefinition.DataValueObjects("bezugsjahr").DataType_Source.FullName = GetType(String).FullName Then
                        xIsText_bezugsjahr = True
                    End If
                End If
                xValue_fkfarm = SqlLiteral(xValue_fkfarm, xIsText_fkfarm)
                xValue_bezugsjahr = SqlLiteral(xValue_bezugsjahr, xIsText_bezugsjahr)
                ' The normalised year follows the type of the bezugsjahr column: 0 for a numeric
                ' column, '0' for a String column.
                xValue_bezugsjahr_normiert = SqlLiteral(xValue_bezugsjahr_normiert, xIsText_bezugsjahr)


                'Festlegung, ob die Sql-Parameter für die Löschanweisung zugefügt werden können!
                xSql_DeleteOldEntries = String.Empty
                ' The delete statement is built only when old entries are to be replaced and both
                ' parameters exist; otherwise it stays empty and the message asks the user to
                ' reload the client.
                If OverrideOldEntries Then

                    If Not mySqlParamColl.ContainsKey("fkfarm") Or Not mySqlParamColl.ContainsKey("bezugsjahr") Then
                        MsgBox("Keine Aktion. Es sind nicht alle Werte für den Speichervorgang bekannt! Bitte laden Sie den Mandanten erneut!",
                                MsgBoxStyle.Information, "Hinweis")
                    Else
                        'Schreiben der SqlSyntax für den Löschbefehl
                        xSql_DeleteOldEntries = "DELETE FROM " & yDataTableDefinition.Key & " WHERE "
                        If yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.MandantenTabelle Then
                            ' Client tables are matched by idfarm, all other tables by fkfarm,
                            ' mirroring the filters LoadFarm uses.
                            xSql_DeleteOldEntries = xSql_DeleteOldEntries & "idfarm=" & xValue_idfarm
                        Else
                            xSql_DeleteOldEntries = xSql_DeleteOldEntries & "fkfarm=" & xValue_fkfarm
                        End If
                        ' The year condition is added only for tables with a bezugsjahr column:
                        ' master data uses the normalised 0, movement data the requested year.
                        ' Example: table tabB, farm 17 as Integer, year 2015 as String gives
                        ' DELETE FROM tabB WHERE fkfarm=17 AND bezugsjahr='2015';
                        If yDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then

                            If yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.Stammdaten Then
                                xSql_DeleteOldEntries = xSql_DeleteOldEntries & " AND "
                                xSql_DeleteOldEntries = xSql_DeleteOldEntries & "bezugsjahr=" & xValue_bezugsjahr_normiert
                            Else
                                xSql_DeleteOldEntries = xSql_DeleteOldEntries & " AND "
                                xSql_DeleteOldEntries = xSql_DeleteOldEntries & "bezugsjahr=" & xValue_bezugsjahr

                            End If

                        End If
                        xSql_DeleteOldEntries = xSql_DeleteOldEntries & ";"
                    End If
                End If


                'Fehlermeldung - DataTable konnte nicht gefunden werden!
                If xDataTable Is Nothing Then
                    yAnzahlErrors += 1
                    Exit Function
                End If

                ' The transaction is controlled through plain SQL commands on the same connection
                ' instead of an OleDbTransaction object, so every command below that uses
                ' xOleDbConn runs between BEGIN and COMMIT or ROLLBACK.
                Dim xOleDbCommand_BEGIN_TRANSACTION As New OleDb.OleDbCommand("BEGIN TRANSACTION", xOleDbConn)
                Dim xOleDbCommand_COMMIT_TRANSACTION As New OleDb.OleDbCommand("COMMIT TRANSACTION", xOleDbConn)
                Dim xOleDbCommand_ROLLBACK_TRANSACTION As New OleDb.OleDbCommand("ROLLBACK TRANSACTION", xOleDbConn)

                ' The command is created even when OverrideOldEntries is False; it runs only
                ' inside the transaction and before any insert, so the new rows are never removed
                ' by their own delete.
                Dim xOleDbCommand_DeleteOldEntries As New OleDb.OleDbCommand(xSql_DeleteOldEntries, xOleDbConn)

                Try
                    '1. Start der Transaktion
                    xOleDbCommand_BEGIN_TRANSACTION.ExecuteNonQuery()

                    '2. Löschen der alten Einträge je DblTabelle
                    If OverrideOldEntries Then
                        ' Deleting first and then inserting every row makes the save a full
                        ' replacement of the farm's rows for this table and year, not an update of
                        ' single rows.
                        xOleDbCommand_DeleteOldEntries.ExecuteNonQuery()
                    End If


                    '3. Schreiben der neuen Einträge Row/DataColumn per Row/DataColumn
                    '-Initialisierung des Commits für das Speichern des Farm-Datensatzes

                    Dim xSqlCommand As String
                    Dim xDataValObj As EVLAREL_Data.DataValueObject
                    Dim xDataColName As String
                    Dim xValueString As String

                    'Durchlaufen der DataTable je Row
                    For Each xDataRow As System.Data.DataRow In xDataTable.Rows

                        'Sortierte Liste der Columns initialisieren (Column/NewColumnName)
                        Dim xSL_inseValCmd As New SortedList(Of String, String)

                        'Durchlaufen der Datacolumns der Row
                        For Each xDataValObj In yDataTableDefinition.DataValueObjects.Values

                            'Festlegung der Order

                            If Not xSL_inseValCmd.ContainsKey((1000 + xDataValObj.DataColumnOrder).ToString) Then
                                xSL_inseValCmd.Add((1000 + xDataValObj.DataColumnOrder).ToString, xDataValObj.Key)
                            Else
                                ' On a clash the column takes the next free number: if two columns
                                ' both have order 5, the one visited first gets "1005" and the
                                ' other "1006", and a column with order 6 visited later moves on
                                ' to "1007".
                                Dim FreeColNr As Boolean = False
                                Dim i As Integer = 1000 + xDataValObj.DataColumnOrder + 1
                                Do While Not FreeColNr
                                    If Not xSL_inseValCmd.ContainsKey(i.ToString) Then
                                        xSL_inseValCmd.Add(i.ToString, xDataValObj.Key)
                                        FreeColNr = True
                                    Else
                                        i += 1
                                    End If
                                Loop
                            End If
                        Next

                        'Bereitstellung String für die Erzeugung der Insert-Anweisung (auf Basis der nummerierten Order von datacolumns)
                        xSqlCommand = "INSERT INTO " & yDataTableDefinition.Key

                        'Bereitstellung der Datacolumns, die bearbeitet werden sollen!
                        xSqlCommand = xSqlCommand & " ("
                        ' The column list here and the value list below walk the same sorted keys,
                        ' so the n-th column name and the n-th value always belong together.
                        For Each xDataClN As String In xSL_inseValCmd.Keys
                            xDataColName = xSL_inseValCmd(xDataClN)
                            xDataValObj = yDataTableDefinition.DataValueObjects.Item(xDataColName)
                            xSqlCommand = xSqlCommand & xDataColName & ","
                        Next

                        'Übermalung des letzten Kommas bei der Deklarierung der Datacolumns und Abschluss des Befehlsblocks
                        xSqlCommand = xSqlCommand.TrimEnd(CChar(","))
                        ' With columns fkfarm, bezugsjahr and wert the statement now reads INSERT
                        ' INTO tabB (fkfarm,bezugsjahr,wert), TrimEnd having removed the trailing
                        ' comma.
                        xSqlCommand = xSqlCommand & ")"

                        'Werteübermittlung an die Datacolumns (Values)
                        xSqlCommand = xSqlCommand & " VALUES ("
                        For Each xDataClN As String In xSL_inseValCmd.Keys
                            xDataColName = xSL_inseValCmd(xDataClN)
                            xDataValObj = yDataTableDefinition.DataValueObjects.Item(xDataColName)

                            '-auf Basis von Festwerten aus der Sql-Param-Collection oder in Abgängigkeit vom Wert in der Datacolumn der Datatable (xDataRow)

                            xValueString = "NULL"

                            ' Columns bound to an SQL parameter take their value from the
                            ' parameter collection and ignore the row; if the collection lacks the
                            ' key, the value stays NULL.
                            If TypeOf xDataValObj Is EVLAREL_Data.DVO_SqlParam Then
                                If mySqlParamColl.ContainsKey(DirectCast(xDataValObj, EVLAREL_Data.DVO_SqlParam).SqlParamKey) Then
                                    ' Master data always gets year 0 here, matching the delete
                                    ' clause and the LoadFarm filter, whatever year the collection
                                    ' holds.
                                    If DirectCast(xDataValObj, EVLAREL_Data.DVO_SqlParam).SqlParamKey = "bezugsjahr" And
                                        yDataTableDefinition.DataTableDefinitionType = EVLAREL_Data.DataTableDefinitionTypes.Stammdaten Then
                                        xValueString = "0"
                                    Else
                                        xValueString = mySqlParamColl(DirectCast(xDataValObj, EVLAREL_Data.DVO_SqlParam).SqlParamKey).ValueString
                                    End If
                                End If
                            Else
                                ' Ordinary columns take the row's value; a column missing from the
                                ' DataTable or holding DBNull is written as NULL. ToString uses
                                ' the current culture, so a Double 2.5 becomes 2,5 on a system
                                ' with German settings.
                                If xDataRow.Table.Columns.Contains(xDataColName) Then
                                    If Not xDataRow.IsNull(xDataColName) Then
                                        xValueString = xDataRow(xDataColName).ToString
                                    End If
                                End If
                            End If


                            ' The literal form follows the declared source type, not the row's
                            ' actual data type: String and Double values are quoted with doubled
                            ' inner quotes, DateTime becomes a #yyyy-MM-dd HH:mm:ss# literal, and
                            ' any other type, e.g. Integer 42, goes in as its text without quotes.
                            Select Case xDataValObj.DataType_Source.FullName
                                Case GetType(String).FullName
                                    If Not xValueString = "NULL" Then xValueString = "'" & Replace(xValueString, "'", "''") & "'"

                                Case GetType(System.Double).FullName
                                    If Not xValueString = "NULL" Then xValueString = "'" & Replace(xValueString, "'", "''") & "'"

                                Case GetType(DateTime).FullName
                                    ' The value text is parsed back with CDate in the current
                                    ' culture and rewritten in invariant form, so 31.12.2015
                                    ' 14:00:00 under German settings becomes #2015-12-31
                                    ' 14:00:00#.
                                    If Not xValueString = "NULL" Then xValueString = "#" & CDate(xValueString).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"

                                Case Else

                            End Select


                            xSqlCommand = xSqlCommand & xValueString & ","
                        Next

                        'Übermalung des letzten Kommas bei der Deklarierung der Datacolumn-Values und Abschluss des Befehlsblocks
                        xSqlCommand = xSqlCommand.TrimEnd(CChar(","))
                        ' A complete row reads like INSERT INTO tabB (fkfarm,bezugsjahr,wert)
                        ' VALUES (17,'2015','2,5'); each row is sent as its own command, and the
                        ' first failing row jumps to the rollback below.
                        xSqlCommand = xSqlCommand & ");"

                        'Erzeugung des ExecuteNonQuery-OleDbCommand objects
                        Dim xOleDbCommand_Insert As New OleDb.OleDbCommand(xSqlCommand, xOleDbConn)

                        'Ausführung des OleDbCommand-Objects
                        xOleDbCommand_Insert.ExecuteNonQuery()

                    Next

                    '4. ggf. Commit der Transaktion
                    xOleDbCommand_COMMIT_TRANSACTION.ExecuteNonQuery()


                Catch ex As Exception
                    ' Any failure in the delete, the inserts or the commit counts one error for
                    ' the whole table, rolls back and appends a line such as "[tabB] message" to
                    ' yErrorMessage; if the rollback itself fails, the outer handler shows a
                    ' message box instead.
                    yAnzahlErrors += 1
                    xOleDbCommand_ROLLBACK_TRANSACTION.ExecuteNonQuery()
                    yErrorMessage &= "[" & yDataTableDefinition.Key & "] " & ex.Message & vbNewLine
                End Try

            Catch ex As Exception
                xReturn = False
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            ' The result is taken from the ByRef total, so it is True only if no error occurred in
            ' this call or in any earlier call that shared the counter.
            If yAnzahlErrors = 0 Then
                xReturn = True
            Else
                xReturn = False
            End If

            Return xReturn
        End Function


        ''' <summary>
        ''' Ausführung des Speicherprozesses für die übergebene DataTable (32bit-DB).
        ''' </summary>
        ''' <param name="myDataTableKey"></param>
        ''' <param name="myDS_Data"></param>
        ''' <param name="myDTD_List"></param>
        ''' <param name="mySqlParamColl"></param>
        ''' <param name="yErrorMessage"></param>
        ''' <param name="yAnzahlErrors"></param>
        ''' <param name="OverrideOldEntries"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Function SaveFarm_old(ByVal myDataTableKey As String, ByRef myDS_Data As Data.DataSet, ByRef myDTD_List As SortedList(Of String, EVLAREL_Data.DataTableDefinition), ByRef mySqlParamColl As EVLAREL_SQL.SqlParamColl, ByRef yErrorMessage As String, ByRef yAnzahlErrors As Integer, Optional ByVal OverrideOldEntries As Boolean = True) As Boolean

            Dim xReturn As Boolean = False

            'Begin Transaktion...
            Dim xMessage As String = String.Empty

            Dim xValue_fkfarm As String
            Dim xValue_bezugsjahr As String
            Dim xSql_DeleteOldEntries As String


            Try

                'Fehlermeldung - keine Datentabelle mit dem übergebenen Key in der Liste aller DataTableDefinitions vorhanden!
                If Not myDTD_List.ContainsKey(myDataTableKey) Then
                    yAnzahlErrors += 1
                    Exit Function
                End If

                'Fehlermeldung - keine Datentabelle mit dem übergebenen Key in den Tabellen des uebergebenen DataSets vorhanden!
                If Not myDS_Data.Tables.Contains(myDataTableKey) Then
                    yAnzahlErrors += 1
                    Exit Function
                End If

                'Fehlermeldung - keine aktive Verbindung zum Backend vorhanden!
                If EVLAREL_Conn Is Nothing Then
                    yAnzahlErrors += 1
                    Exit Function
                End If


                'Speicherung einzelner Tabellen
                Dim xDataTableDefinition As EVLAREL_Data.DataTableDefinition = myDTD_List(myDataTableKey)
                Dim xDataTable As DataTable = myDS_Data.Tables(myDataTableKey)


                'Festlegung, ob die Sql-Parameter für die Löschanweisung zugefügt werden können!
                xSql_DeleteOldEntries = String.Empty
                If OverrideOldEntries Then

                    ' Unlike SaveFarm, the parameter values are read and formatted as literals
                    ' only inside this branch, after both keys were found.
                    If Not mySqlParamColl.ContainsKey("fkfarm") Or Not mySqlParamColl.ContainsKey("bezugsjahr") Then
                        MsgBox("Keine Aktion. Es sind nicht alle Werte für den Speichervorgang bekannt! Bitte laden Sie den Mandanten erneut!",
                                MsgBoxStyle.Information, "Hinweis")
                    Else
                        'Festlegung der Sql-Parameter 'fkfarm' und 'bezugsjahr'
                        xValue_fkfarm = mySqlParamColl("fkfarm").ValueString
                        xValue_bezugsjahr = mySqlParamColl("bezugsjahr").ValueString
                        Dim xValue_idfarm As String = SqlLiteral(xValue_fkfarm, True)
                        Dim xIsText_fkfarm As Boolean = False
                        Dim xIsText_bezugsjahr As Boolean = False
                        If xDataTableDefinition.DataValueObjects.ContainsKey("fkfarm") Then
                            If xDataTableDefinition.DataValueObjects("fkfarm").DataType_Source.FullName = GetType(String).FullName Then
                                xIsText_fkfarm = True
                            End If
                        End If
                        If xDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then
                            If xDataTableDefinition.DataValueObjects("bezugsjahr").DataType_Source.FullName = GetType(String).FullName Then
                                xIsText_bezugsjahr = True
                            End If
                        End If
                        xValue_fkfarm = SqlLiteral(xValue_fkfarm, xIsText_fkfarm)
                        xValue_bezugsjahr = SqlLiteral(xValue_bezugsjahr, xIsText_bezugsjahr)

                        'Schreiben der SqlSyntax für den Löschbefehl
                        xSql_DeleteOldEntries = "DELETE FROM " & myDataTableKey & " WHERE "
                        ' The client table is recognised by its key "mandant", not by its
                        ' definition type.
                        If myDataTableKey = "mandant" Then
                            xSql_DeleteOldEntries = xSql_DeleteOldEntries & "idfarm=" & xValue_idfarm
                        Else
                            xSql_DeleteOldEntries = xSql_DeleteOldEntries & "fkfarm=" & xValue_fkfarm
                        End If
                        ' The year condition always uses the requested year, master data included;
                        ' there is no normalisation to 0 as in SaveFarm, and list tables are not
                        ' excluded either.
                        If xDataTableDefinition.DataValueObjects.ContainsKey("bezugsjahr") Then
                            xSql_DeleteOldEntries = xSql_DeleteOldEntries & " AND "
                            xSql_DeleteOldEntries = xSql_DeleteOldEntries & "bezugsjahr=" & xValue_bezugsjahr
                        End If
                        xSql_DeleteOldEntries = xSql_DeleteOldEntries & ";"
                    End If
                End If


                'Fehlermeldung - DataTable konnte nicht gefunden werden!
                If xDataTable Is Nothing Then
                    yAnzahlErrors += 1
                    Exit Function
                End If

                ' Transaction start, delete, per-row inserts, commit and rollback follow the same
                ' sequence as in SaveFarm.
                Dim xOleDbCommand_BEGIN_TRANSACTION As New OleDb.OleDbCommand("BEGIN TRANSACTION", xOleDbConn)
                Dim xOleDbCommand_COMMIT_TRANSACTION As New OleDb.OleDbCommand("COMMIT TRANSACTION", xOleDbConn)
                Dim xOleDbCommand_ROLLBACK_TRANSACTION As New OleDb.OleDbCommand("ROLLBACK TRANSACTION", xOleDbConn)

                Dim xOleDbCommand_DeleteOldEntries As New OleDb.OleDbCommand(xSql_DeleteOldEntries, xOleDbConn)

                Try
                    '1. Start der Transaktion
                    xOleDbCommand_BEGIN_TRANSACTION.ExecuteNonQuery()

                    '2. Löschen der alten Einträge je DblTabelle
                    If OverrideOldEntries Then
                        xOleDbCommand_DeleteOldEntries.ExecuteNonQuery()
                    End If


                    '3. Schreiben der neuen Einträge Row/DataColumn per Row/DataColumn
                    '-Initialisierung des Commits für das Speichern des Farm-Datensatzes

                    Dim xSqlCommand As String
                    Dim xDataValObj As EVLAREL_Data.DataValueObject
                    Dim xDataColName As String
                    Dim xValueString As String

                    'Durchlaufen der DataTable je Row
                    For Each xDataRow As System.Data.DataRow In xDataTable.Rows

                        'Sortierte Liste der Columns initialisieren (Column/NewColumnName)
                        Dim xSL_inseValCmd As New SortedList(Of String, String)

                        'Durchlaufen der Datacolumns der Row
                        For Each xDataValObj In xDataTableDefinition.DataValueObjects.Values

                            'Festlegung der Order

                            If Not xSL_inseValCmd.ContainsKey((1000 + xDataValObj.DataColumnOrder).ToString) Then
                                ' Column ordering uses the same 1000-offset keys and
                                ' next-free-number rule as SaveFarm.
                                xSL_inseValCmd.Add((1000 + xDataValObj.DataColumnOrder).ToString, xDataValObj.Key)
                            Else
                                Dim FreeColNr As Boolean = False
                                Dim i As Integer = 1000 + xDataValObj.DataColumnOrder + 1
                                Do While Not FreeColNr
                                    If Not xSL_inseValCmd.ContainsKey(i.ToString) Then
                                        xSL_inseValCmd.Add(i.ToString, xDataValObj.Key)
                                        FreeColNr = True
                                    Else
                                        i += 1
                                    End If
                                Loop
                            End If
                        Next

                        'Bereitstellung String für die Erzeugung der Insert-Anweisung (auf Basis der nummerierten Order von datacolumns)
                        xSqlCommand = "INSERT INTO " & myDataTableKey

                        'Bereitstellung der Datacolumns, die bearbeitet werden sollen!
                        xSqlCommand = xSqlCommand & " ("
                        For Each xDataClN As String In xSL_inseValCmd.Keys
                            xDataColName = xSL_inseValCmd(xDataClN)
                            xDataValObj = xDataTableDefinition.DataValueObjects.Item(xDataColName)
                            xSqlCommand = xSqlCommand & xDataColName & ","
                        Next

                        'Übermalung des letzten Kommas bei der Deklarierung der Datacolumns und Abschluss des Befehlsblocks
                        xSqlCommand = xSqlCommand.TrimEnd(CChar(","))
                        xSqlCommand = xSqlCommand & ")"

                        'Werteübermittlung an die Datacolumns (Values)
                        xSqlCommand = xSqlCommand & " VALUES ("
                        For Each xDataClN As String In xSL_inseValCmd.Keys
                            xDataColName = xSL_inseValCmd(xDataClN)
                            xDataValObj = xDataTableDefinition.DataValueObjects.Item(xDataColName)

                            '-auf Basis von Festwerten aus der Sql-Param-Collection oder in Abgängigkeit vom Wert in der Datacolumn der Datatable (xDataRow)

                            xValueString = "NULL"

                            If TypeOf xDataValObj Is EVLAREL_Data.DVO_SqlParam Then
                                If mySqlParamColl.ContainsKey(DirectCast(xDataValObj, EVLAREL_Data.DVO_SqlParam).SqlParamKey) Then
                                    ' Parameter-bound columns take the collection value as it is;
                                    ' a bezugsjahr parameter is not replaced by 0 for master data
                                    ' here.
                                    xValueString = mySqlParamColl(DirectCast(xDataValObj, EVLAREL_Data.DVO_SqlParam).SqlParamKey).ValueString
                                End If
                            Else
                                If xDataRow.Table.Columns.Contains(xDataColName) Then
                                    If Not xDataRow.IsNull(xDataColName) Then
                                        xValueString = xDataRow(xDataColName).ToString
                                    End If
                                End If
                            End If


                            ' Same literal formatting by declared source type as in SaveFarm:
                            ' quoted strings and doubles, #-delimited invariant dates, other types
                            ' as plain text.
                            Select Case xDataValObj.DataType_Source.FullName
                                Case GetType(String).FullName
                                    If Not xValueString = "NULL" Then xValueString = "'" & Replace(xValueString, "'", "''") & "'"

                                Case GetType(System.Double).FullName
                                    If Not xValueString = "NULL" Then xValueString = "'" & Replace(xValueString, "'", "''") & "'"

                                Case GetType(DateTime).FullName
                                    If Not xValueString = "NULL" Then xValueString = "#" & CDate(xValueString).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"

                                Case Else

                            End Select


                            xSqlCommand = xSqlCommand & xValueString & ","
                        Next

                        'Übermalung des letzten Kommas bei der Deklarierung der Datacolumn-Values und Abschluss des Befehlsblocks
                        xSqlCommand = xSqlCommand.TrimEnd(CChar(","))
                        xSqlCommand = xSqlCommand & ");"

                        'Erzeugung des ExecuteNonQuery-OleDbCommand objects
                        Dim xOleDbCommand_Insert As New OleDb.OleDbCommand(xSqlCommand, xOleDbConn)

                        'Ausführung des OleDbCommand-Objects
                        xOleDbCommand_Insert.ExecuteNonQuery()

                    Next

                    '4. ggf. Commit der Transaktion
                    xOleDbCommand_COMMIT_TRANSACTION.ExecuteNonQuery()


                Catch ex As Exception
                    ' One error per failed table, a rollback, and a message line prefixed with the
                    ' table key, as in SaveFarm.
                    yAnzahlErrors += 1
                    xOleDbCommand_ROLLBACK_TRANSACTION.ExecuteNonQuery()
                    yErrorMessage &= "[" & myDataTableKey & "] " & ex.Message & vbNewLine
                End Try

            Catch ex As Exception
                xReturn = False
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            ' As in SaveFarm, the result reflects the shared ByRef counter, including errors from
            ' earlier calls.
            If yAnzahlErrors = 0 Then
                xReturn = True
            Else
                xReturn = False
            End If

            Return xReturn
        End Function


        ''' <summary>
        ''' Deletes the farm's rows from one table directly on the connection, outside any
        ''' transaction; True means the statement ran, not that rows were removed.
        ''' </summary>
        Protected Overrides Function DeleteValues(ByVal myDataTableKey As String, ByRef myDTD As EVLAREL_Data.DataTableDefinition, ByRef mySqlParamColl As EVLAREL_SQL.SqlParamColl) As Boolean
            Dim xReturn As Boolean = False

            Try
                'Festlegung der Sql-Parameter 'fkfarm' und 'bezugsjahr'
                Dim xValue_fkfarm As String
                Dim xValue_bezugsjahr As String
                Dim xSql_DeleteOldEntries As String

                ' Without both parameters nothing is deleted; the notice is shown and the result
                ' stays False.
                If Not mySqlParamColl.ContainsKey("fkfarm") Or Not mySqlParamColl.ContainsKey("bezugsjahr") Then
                    MsgBox("Keine Aktion. Es sind nicht alle Werte für den Speichervorgang bekannt! Bitte laden Sie den Mandanten erneut!",
                                MsgBoxStyle.Information, "Hinweis")
                Else

                    xValue_fkfarm = mySqlParamColl("fkfarm").ValueString
                    xValue_bezugsjahr = mySqlParamColl("bezugsjahr").ValueString
                    Dim xValue_idfarm As String = SqlLiteral(xValue_fkfarm, True)
                    Dim xIsText_fkfarm As Boolean = False
                    Dim xIsText_bezugsjahr As Boolean = False
                    If myDTD.DataValueObjects.ContainsKey("fkfarm") Then
                        If myDTD.DataValueObjects("fkfarm").DataType_Source.FullName = GetType(String).FullName Then
                            xIsText_fkfarm = True
                        End If
                    End If
                    If myDTD.DataValueObjects.ContainsKey("bezugsjahr") Then
                        If myDTD.DataValueObjects("bezugsjahr").DataType_Source.FullName = GetType(String).FullName Then
                            xIsText_bezugsjahr = True
                        End If
                    End If
                    xValue_fkfarm = SqlLiteral(xValue_fkfarm, xIsText_fkfarm)
                    xValue_bezugsjahr = SqlLiteral(xValue_bezugsjahr, xIsText_bezugsjahr)


                    'Schreiben der SqlSyntax für den Löschbefehl
                    xSql_DeleteOldEntries = "DELETE FROM " & myDataTableKey & " WHERE "
                    ' The condition is built as in SaveFarm_old: the "mandant" table by idfarm,
                    ' every other table by fkfarm, plus the requested year when the definition has
                    ' a bezugsjahr column.
                    If myDataTableKey = "mandant" Then
                        xSql_DeleteOldEntries = xSql_DeleteOldEntries & "idfarm=" & xValue_idfarm
                    Else
                        xSql_DeleteOldEntries = xSql_DeleteOldEntries & "fkfarm=" & xValue_fkfarm
                    End If
                    If myDTD.DataValueObjects.ContainsKey("bezugsjahr") Then
                        xSql_DeleteOldEntries = xSql_DeleteOldEntries & " AND "
                        xSql_DeleteOldEntries = xSql_DeleteOldEntries & "bezugsjahr=" & xValue_bezugsjahr
                    End If
                    xSql_DeleteOldEntries = xSql_DeleteOldEntries & ";"

                    ' A missing connection object gives False without a message; only
                    ' OleDbException is caught, so any other exception reaches the caller.
                    If Not EVLAREL_Conn Is Nothing Then
                        Dim xOleDbCommand_DeleteOldEntries As New OleDb.OleDbCommand(xSql_DeleteOldEntries, EVLAREL_Conn)
                        ' The affected-row count is not part of the result: a delete that matches
                        ' zero rows still returns True.
                        Dim xReturnCount As Integer = xOleDbCommand_DeleteOldEntries.ExecuteNonQuery()
                        xReturn = True
                    End If

                End If

            Catch ex As OleDb.OleDbException
                ' Fehlerroutine  
                MsgBox("Tabelle " & myDataTableKey & " - Fehler: " & ex.Message)

            End Try

            Return xReturn
        End Function

#End Region

#Region "New/Dispose Klasse"

        ''' <summary>
        ''' The base constructor receives the data model version date; the field initializers run
        ''' after it, and the default path is then replaced by Datenquelle.
        ''' </summary>
        Public Sub New(ByVal Datenquelle As String, ByVal yVersionDate_DataModel_Application As Date)
            MyBase.New(yVersionDate_DataModel_Application)

            Try
                xConnStr_datasource = Datenquelle

                ' The connection is opened right away, so a new instance is normally connected; if
                ' Open fails, e.g. because the file cannot be reached, the message box appears and
                ' the object keeps a closed connection, which GetConnectionState reports as 0.
                xOleDbConn = New OleDb.OleDbConnection(ConnectionString)
                xOleDbConn.Open()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

#End Region

#Region "Sql-Statements/Strukturelle Veränderungen Klasse"

        ''' <summary>
        ''' Creates a table from its definition only if it does not exist yet; True means CREATE
        ''' TABLE ran, so an existing table, an unknown key or a missing connection all give False.
        ''' </summary>
        Protected Overrides Function CreateDataTable(ByRef mySortedList As SortedList(Of String, EVLAREL_Data.DataTableDefinition), ByVal myDataTableKey As String) As Boolean
            Dim xReturn As Boolean = False

            Try
                If mySortedList.ContainsKey(myDataTableKey) Then

                    'Abgleich, ob die DataTable bereits in der Mdb-Datei vorliegt.
                    Dim xDataTableDefinition As EVLAREL_Data.DataTableDefinition = mySortedList(myDataTableKey)
                    Dim xTableExistent As Boolean = False

                    'Test, ob die Tabelle bereits in der Mdb enthalten ist.
                    Try
                        ' Existence is probed with a query: FillDataTable imports the schema, and
                        ' for a missing table its error is swallowed, leaving the test table with
                        ' zero columns.
                        Dim xSql As String = "SELECT TOP 1 * FROM " & myDataTableKey & ";"

                        If Not EVLAREL_Conn Is Nothing Then
                            Dim xDataTable_test As New DataTable
                            FillDataTable(xDataTable_test, xSql, True)

                            ' An existing table, even without rows, yields its columns from the
                            ' schema import, so the column count, not the row count, decides.
                            If xDataTable_test.Columns.Count > 0 Then
                                xTableExistent = True
                            Else
                                xTableExistent = False
                            End If
                        End If

                    Catch ex As Exception

                    End Try


                    If Not xTableExistent Then
                        'Order-Feld für die Bereitstellung der Orderkey für die Spalten anlegen (DataColumnOrder)
                        Dim xSL_inseValCmd As New SortedList(Of String, String)
                        'Zuordnung der Values in der Reihenfolge ihrer Angabenummer in der Prozedur (DataColumnOrder)
                        For Each xDV As EVLAREL_Data.DataValueObject In xDataTableDefinition.DataValueObjects.Values
                            ' Columns are ordered with the same 1000-offset keys and
                            ' next-free-number rule as the INSERT statements in SaveFarm, so the
                            ' created column order matches the insert order.
                            If Not xSL_inseValCmd.ContainsKey((1000 + xDV.DataColumnOrder).ToString) Then
                                xSL_inseValCmd.Add((1000 + xDV.DataColumnOrder).ToString, xDV.Key)
                            Else

                                Dim FreeColNr As Boolean = False
                                Dim i As Integer = 1000 + xDV.DataColumnOrder + 1
                                Do While Not FreeColNr
                                    If Not xSL_inseValCmd.ContainsKey(i.ToString) Then
                                        xSL_inseValCmd.Add(i.ToString, xDV.Key)
                                        FreeColNr = True
                                    Else
                                        i += 1
                                    End If
                                Loop
                            End If
                        Next

                        Dim xSql As String = "CREATE TABLE " & myDataTableKey
                        xSql &= " ("

                        Dim xDataTypeString As String = String.Empty

                        Dim xDataType As String
                        Dim xDataColName As String
                        Dim xDataValObj As EVLAREL_Data.DataValueObject

                        For Each xDataClN As String In xSL_inseValCmd.Keys
                            xDataColName = xSL_inseValCmd(xDataClN)
                            xDataValObj = xDataTableDefinition.DataValueObjects.Item(xDataColName)

                            xDataType = xDataValObj.DataType_Source.FullName

                            'Emulierung der Funktion für die Datenübergabe - Funktion: 'FillDataTable'
                            If xDataType = GetType(String).FullName Then
                                ' Type mapping: String to varchar(254), DateTime to timestamp,
                                ' Integer and Boolean to integer, Double to double; any other type
                                ' becomes text(254) after a notice. CreateDataColumn maps String
                                ' to text(254) and Double to numeric instead.
                                xDataTypeString = "varchar(254)"
                            ElseIf xDataType = GetType(DateTime).FullName Then
                                xDataTypeString = "timestamp"
                            ElseIf xDataType = GetType(Integer).FullName Then
                                xDataTypeString = "integer"
                            ElseIf xDataType = GetType(Double).FullName Then
                                xDataTypeString = "double"
                            ElseIf xDataType = GetType(Boolean).FullName Then
                                xDataTypeString = "integer"
                            Else
                                MsgBox("Unbekannter Datentyp bei der Definition der Tabelle verwendet:" & vbNewLine & _
                                        " Spalte: " & xDataValObj.Key & vbNewLine & _
                                        "Datentyp: " & xDataValObj.DataType_Source.FullName & vbNewLine & vbNewLine & _
                                        "Es wird daher der Datentyp text verwendet!", MsgBoxStyle.Exclamation, "Hinweis")
                                xDataTypeString = "text(254)"
                            End If

                            '-Kodierung eines Zeilenumbruchs für das Lesen der Syntax.
                            xSql &= vbNewLine & xDataValObj.Key

                            ' An autoincrement column gets the keyword instead of the mapped type;
                            ' NOT NULL can still follow, e.g. "id autoincrement NOT NULL".
                            If xDataValObj.AutoIncrement Then
                                xSql &= " autoincrement"
                            Else
                                xSql &= " " & xDataTypeString
                            End If
                            If xDataValObj.NotNull Then xSql &= " NOT NULL"

                            xSql &= ","
                        Next

                        'Das letzte zuviel hinzugefügte Komma wird entfernt und die Klammer geschlossen
                        xSql = xSql.TrimEnd(CChar(","))
                        ' With columns id (autoincrement) and name (String) on table tabB the text
                        ' is CREATE TABLE tabB ( followed by the lines "id autoincrement," and
                        ' "name varchar(254));" after the last comma is trimmed; the line breaks
                        ' only aid reading.
                        xSql &= ");"

                        'Das Sql-Statement wird ausgeführt 
                        If Not EVLAREL_Conn Is Nothing Then
                            Dim xCommand As New System.Data.OleDb.OleDbCommand(xSql, EVLAREL_Conn)
                            ' ExecuteScalar runs the DDL and its result is ignored; an
                            ' OleDbException skips the assignment below so the method returns
                            ' False, while other exception types reach the caller.
                            Dim obj As Object = xCommand.ExecuteScalar()

                            xReturn = True
                        End If
                    End If
                End If
            Catch ex As OleDb.OleDbException
            End Try

            Return xReturn
        End Function

        ''' <summary>
        ''' Adds one column with ALTER TABLE ... ADD; True means the statement ran without an
        ''' OleDbException, and a missing connection gives False.
        ''' </summary>
        Protected Overrides Function CreateDataColumn(ByVal myDataTableKey As String, ByVal myDataColumnName As String, ByVal myDataType As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean) As Boolean
            Dim xReturn As Boolean = False

            Try

                Dim xSql As String = "ALTER TABLE " & myDataTableKey
                Dim xDataTypeString As String = String.Empty

                Dim xDataType As String

                xDataType = myDataType.FullName

                'Emulierung der Funktion für die Datenübergabe - Funktion: 'FillDataTable'
                If xDataType = GetType(String).FullName Then
                    ' This mapping differs from CreateDataTable for two types: String becomes
                    ' text(254) instead of varchar(254), and Double numeric instead of double.
                    xDataTypeString = "text(254)"
                ElseIf xDataType = GetType(DateTime).FullName Then
                    xDataTypeString = "timestamp"
                ElseIf xDataType = GetType(Integer).FullName Then
                    xDataTypeString = "integer"
                ElseIf xDataType = GetType(Double).FullName Then
                    xDataTypeString = "numeric"
                ElseIf xDataType = GetType(Boolean).FullName Then
                    xDataTypeString = "integer"
                Else
                    MsgBox("Unbekannter Datentyp bei der Definition der Tabelle verwendet:" & vbNewLine & _
                            " Spalte: " & myDataColumnName & vbNewLine & _
                            "Datentyp: " & myDataType.FullName & vbNewLine & vbNewLine & _
                            "Es wird daher der Datentyp text verwendet!", MsgBoxStyle.Exclamation, "Hinweis")
                    xDataTypeString = "text(254)"
                End If


                ' For table tabB, column wert of type Double with NOT NULL, the statement is ALTER
                ' TABLE tabB, a line break, then " ADD wert numeric NOT NULL;".
                xSql &= vbNewLine & " ADD " & myDataColumnName

                If myAutoIncrement Then
                    xSql &= " autoincrement"
                Else
                    xSql &= " " & xDataTypeString
                End If

                If myNotNull Then xSql &= " NOT NULL"
                xSql &= ";"

                'Das Sql-Statement wird ausgeführt 
                If Not EVLAREL_Conn Is Nothing Then
                    Dim xCommand As New System.Data.OleDb.OleDbCommand(xSql, EVLAREL_Conn)
                    Dim obj As Object = xCommand.ExecuteScalar()

                    xReturn = True

                End If
            Catch ex As OleDb.OleDbException
            End Try

            Return xReturn
        End Function

        Protected Overrides Function CreateDataTableConstraint(ByVal myDataTableKey As String, ByRef myDataTableConstraints As System.Collections.Generic.SortedList(Of String, EVLAREL_Data.DataTableConstraint)) As Boolean
            Dim xReturn As Boolean = False

            Try
                ' Only the first constraint with a non-empty column list is created, because the
                ' loop ends after that call; its result is returned, and a collection without such
                ' an entry returns False.
                For Each xDataTableConstraint As EVLAREL_Data.DataTableConstraint In myDataTableConstraints.Values
                    If xDataTableConstraint.DataColumnList.ToString.Length > 0 Then
                        xReturn = CreateDataTableConstraint(myDataTableKey, CStr(xDataTableConstraint.DataColumnList), CBool(xDataTableConstraint.IsPrimaryKey), xDataTableConstraint.IsUnique)
                        Exit For
                    End If
                Next
            Catch ex As OleDb.OleDbException
            End Try

            Return xReturn
        End Function

        Protected Overrides Function CreateDataTableConstraint(ByVal myDataTableKey As String, ByRef myDataColumnList As String, ByVal IsPrimaryKey As Boolean, ByVal IsUnique As Boolean) As Boolean

            Dim xReturn As Boolean = False

            Try
                ' An empty column list does nothing and returns False.
                If myDataColumnList.Length > 0 Then
                    'Sql-Statement und aktuellen Feldinhalt zusammensetzen
                    Dim xSql As String

                    If Not EVLAREL_Conn Is Nothing Then

                        Try
                            'DROP Ausgeführt...
                            xSql = "ALTER TABLE " & myDataTableKey & " DROP CONSTRAINT "
                            ' A constraint with the conventional name PK_<table> or UNIQUE_<table>
                            ' is dropped first so the add below does not collide with it;
                            ' ExecuteNonQuery swallows its own errors and returns 0, so a table
                            ' without that constraint continues normally.
                            If IsPrimaryKey Then
                                xSql &= "PK_" & myDataTableKey
                            ElseIf IsUnique Then
                                xSql &= "UNIQUE_" & myDataTableKey
                            End If
                            ExecuteNonQuery(xSql)

                        Catch ex As Exception

                        End Try


                        xSql = "ALTER TABLE " & myDataTableKey & " ADD "

                        ' The primary key takes precedence when both flags are set; with neither
                        ' flag set no clause is appended, the statement fails with an
                        ' OleDbException and the result stays False.
                        If IsPrimaryKey Then
                            xSql &= " CONSTRAINT PK_" & myDataTableKey & " PRIMARY KEY ("
                            ' The comma-separated list is split and rejoined unchanged, so
                            ' "fkfarm,bezugsjahr" on table tabB gives ALTER TABLE tabB ADD
                            ' CONSTRAINT PK_tabB PRIMARY KEY (fkfarm,bezugsjahr); with any spaces
                            ' around names kept as given.
                            Dim xListOfClN As String() = Split(myDataColumnList, ",")
                            For i = 0 To xListOfClN.Length - 1
                                Dim xDataColName As String = xListOfClN(i)
                                xSql &= xDataColName & ","
                            Next
                            xSql = xSql.TrimEnd(","c)
                            xSql &= ");"

                        ElseIf IsUnique Then
                            xSql &= " CONSTRAINT UNIQUE_" & myDataTableKey & " UNIQUE ("
                            Dim xListOfClN As String() = Split(myDataColumnList, ",")
                            For i = 0 To xListOfClN.Length - 1
                                Dim xDataColName As String = xListOfClN(i)
                                xSql &= xDataColName & ","
                            Next
                            xSql = xSql.TrimEnd(","c)
                            xSql &= ");"
                        End If

                        'Das Sql-Statement wird ausgeführt 
                        Dim xCommand As New System.Data.OleDb.OleDbCommand(xSql, EVLAREL_Conn)
                        Dim obj As Object = xCommand.ExecuteScalar()

                        xReturn = True
                    End If
                End If
            Catch ex As OleDb.OleDbException
            End Try

            Return xReturn
        End Function

        Friend Overrides Sub FillDataTable(ByRef myDataTable As DataTable, ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                ' A new adapter is created per call and kept in the class field, so the field
                ' always holds the one for the most recent query; every fill method of this
                ' instance goes through it.
                xOleDbDataAdapter = New OleDb.OleDbDataAdapter(SqlString, xOleDbConn)
                ' FillSchema adds the source columns, types and key to the table when requested;
                ' the existing rows are then cleared so the table holds only this query's result,
                ' while its columns stay.
                If ImportDataTableSchema Then xOleDbDataAdapter.FillSchema(myDataTable, Data.SchemaType.Source)
                myDataTable.Rows.Clear()

                xOleDbDataAdapter.Fill(myDataTable)

            Catch ex As Exception
                ' Errors are silent unless requested, and a failure can leave the table with zero
                ' columns and no rows; CreateDataTable uses exactly that to detect a missing
                ' table.
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                    MsgBox("DataTable: " & myDataTable.TableName & " - Fehler:" & ex.Message)
                End If
            End Try
        End Sub

        Friend Overrides Sub FillDataTable(ByRef myDataTable As DataTable, ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As EVLAREL_SQL.SqlParamColl, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                ' SqlString is ByVal, so the substitution changes only this call's copy and the
                ' caller's query text keeps its placeholders.
                SqlParameterConverter(SqlString, mySqlParameterCollection)

                FillDataTable(myDataTable, SqlString, ImportDataTableSchema, ShowErrorMessage)
            Catch ex As Exception
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub

        Friend Overrides Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                ' The query text comes from the base class's syntax collection by key; an unknown
                ' key raises inside the try and is reported only when ShowErrorMessage is True.
                FillDataTable(myDataTable, MyBase.SqlSyntaxCollection.Item(SyntaxKey).SyntaxCode, ImportDataTableSchema, ShowErrorMessage)
            Catch ex As Exception
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub

        Friend Overrides Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As EVLAREL_SQL.SqlParamColl, Optional ByVal ShowErrorMessage As Boolean = False)
            Try

                ' Substitution works on a local variable, so the entry in the syntax collection
                ' keeps its placeholders for later calls.
                Dim xSqlCommand As String = MyBase.SqlSyntaxCollection(SyntaxKey).SyntaxCode

                SqlParameterConverter(xSqlCommand, mySqlParameterCollection)

                FillDataTable(myDataTable, xSqlCommand, ImportDataTableSchema, ShowErrorMessage)
            Catch ex As Exception
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub

        Friend Overrides Sub ExecuteNonQuery_withoutReturn(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                Dim xOleDbCommand As New OleDb.OleDbCommand(SqlCode, xOleDbConn)
                ' Errors never propagate: without ShowErrorMessage a failing statement leaves no
                ' trace, so callers that need the outcome use ExecuteNonQuery.
                xOleDbCommand.ExecuteNonQuery()
            Catch ex As Exception
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub

        Friend Overrides Function ExecuteNonQuery(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False) As Long
            Try
                Dim xOleDbCommand As New OleDb.OleDbCommand(SqlCode, xOleDbConn)
                ' Returns the affected-row count reported by the provider; a failure also returns
                ' 0, so 0 cannot tell "no rows" from "error".
                Return xOleDbCommand.ExecuteNonQuery()
            Catch ex As Exception
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
                Return 0
            End Try
        End Function

        Friend Overrides Function ExecuteScalar(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False) As Object
            Try
                Dim xOleDbCommand As New OleDb.OleDbCommand(SqlCode, xOleDbConn)
                ' On failure this returns Nothing, the same value a query with an empty result
                ' gives.
                Return xOleDbCommand.ExecuteScalar
            Catch ex As Exception
                If ShowErrorMessage Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
                Return Nothing
            End Try
        End Function

        Friend Overrides Sub SqlParameterConverter(ByRef SqlSyntaxQuery As String, ByRef mySqlParameterCollection As EVLAREL_SQL.SqlParamColl)
            Try
                For Each xKey As String In mySqlParameterCollection.Keys
                    ' Every occurrence of each parameter's SqlIdentifier is replaced by its value
                    ' with single quotes doubled; no quotes are added, so the template must supply
                    ' them. With identifier #fk# and value A'B, WHERE x='#fk#' becomes WHERE
                    ' x='A''B'.
                    If SqlSyntaxQuery.Contains(mySqlParameterCollection(xKey).SqlIdentifier) Then
                        ' Parameters are applied in the collection's key order; if one identifier
                        ' contains another, whichever is replaced first decides what the other
                        ' finds in the text.
                        SqlSyntaxQuery = SqlSyntaxQuery.Replace(mySqlParameterCollection(xKey).SqlIdentifier, Replace(mySqlParameterCollection(xKey).ValueString, "'", "''"))
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

#End Region

    End Class

End Namespace
