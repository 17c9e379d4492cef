' Reads a measured key-figure value for the adapter's entity. Rows come from the module's
' in-memory DataSet table and, if no row has been counted by then, from an SQL query built from
' the merged constraints. Both sources go through TryGetValue_byDataTable, which filters rows by
' the constraints, may run a DataRowFunction per row, and adds either the parameter column or a
' computed formula value into shared ByRef accumulators and a row count. TryGetValue then turns
' those totals into a sum or a mean, chosen by the aggregation key and the key figure's data type.
' Messages from every step go into a keyfigureAdapterDocumentation object, which is created when
' needed and handed back through ByRef, and GetAdapterBeschreibung_ lists the configuration in a
' DataGridView.
Imports TorveTro.EVLAREL_Math.Parser

Namespace EVLAREL_KeyFigure
''' <summary>
''' Set up once per key figure through the constructor, with all settings exposed read-only
''' afterwards. The inherited keyfigureAdapterGetValue reaches the logic through the TryGetValue and
''' GetAdapterBeschreibung_ overrides, and code in the assembly can call TryGetValue_2 directly.
''' </summary>
Friend Class keyfigureAdapterGetValue_MeasuredValue_Template
    Inherits keyfigureAdapterGetValue

    ' >> nur lesen
    Friend Overloads Overrides ReadOnly Property GetAdapterTypeKey() As String
        Get
            Return vAdapterTypeKey
        End Get
    End Property
    ''' <summary>
    ''' Shared field behind GetAdapterTypeKey, so every instance of this adapter reports the same
    ''' type key.
    ''' </summary>
    Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_GetValue_MesauredValue_Template"

    ' >> nur lesen
    Friend ReadOnly Property GetEntityKey() As String
        Get
            Return xEntityKey
        End Get
    End Property
    ''' <summary>
    ''' Name of the table looked up in the module DataSet and placed after FROM in the generated
    ''' SQL. An empty value stops both data paths with an error message.
    ''' </summary>
    Private xEntityKey As String

    ' >> nur lesen
    Friend ReadOnly Property GetParameterKey() As String
        Get
            Return xParameterKey
        End Get
    End Property
    ''' <summary>
    ''' Only shown in the description grid. The value lookup uses the parameter column name instead.
    ''' </summary>
    Private xParameterKey As String

    ' >> nur lesen
    Friend ReadOnly Property GetParameterKeyColumnName() As String
        Get
            Return xParameterKeyColumnName
        End Get
    End Property
    ''' <summary>
    ''' Column whose value is added for each accepted row when no calculation formula is set. If the
    ''' table lacks it, each accepted row logs a warning and adds nothing, but the row is still
    ''' counted.
    ''' </summary>
    Private xParameterKeyColumnName As String

    ' >> nur lesen
    Friend ReadOnly Property GetAggregationWerteVerrechnung() As String
        Get
            Return xAggregationWerteVerrechnung
        End Get
    End Property
    ''' <summary>
    ''' Compared by exact text with kf_werteverrechnung_einfachermittelwert,
    ''' kf_werteverrechnung_summe and kf_werteverrechnung_keine_NimmErstenWert. Any other text makes
    ''' TryGetValue return Nothing.
    ''' </summary>
    Private xAggregationWerteVerrechnung As String

    ' >> nur lesen
    Friend ReadOnly Property GetKeyFigureConstraintList() As keyfigureConstraintList
        Get
            Return xKeyFigureConstraintList
        End Get
    End Property
    ''' <summary>
    ''' Adapter-level constraints. They are merged ahead of the call's own constraints and then
    ''' drive both the SQL WHERE clause and the in-memory row filter. Nothing means only the call's
    ''' constraints apply.
    ''' </summary>
    Private xKeyFigureConstraintList As keyfigureConstraintList

    ' >> nur lesen
    Friend ReadOnly Property GetParameterCalculationFormula() As keyfigure_measured_DataRowCalculationFormula
        Get
            Return xParameterCalculationFormula
        End Get
    End Property
    ''' <summary>
    ''' When set, each accepted row is evaluated through this formula's template instead of reading
    ''' the parameter column.
    ''' </summary>
    Private xParameterCalculationFormula As keyfigure_measured_DataRowCalculationFormula

    ' >> nur lesen
    Friend ReadOnly Property GetDataRowFunction() As keyfigure_measured_DataRowFunction
        Get
            Return xDataRowFunction
        End Get
    End Property
    ''' <summary>
    ''' Optional per-row function. It gets a String target column in the table and is called for
    ''' each accepted row once a reference-year end date is known.
    ''' </summary>
    Private xDataRowFunction As keyfigure_measured_DataRowFunction

    ' >> Konstruktor
    Public Sub New(ByVal yEntityKey As String, _
                   ByVal yParameterKey As String, _
                   ByVal yParameterKeyColumnName As String, _
                   ByVal yAggregationWerteVerrechnung As String, _
                   ByVal yKeyFigureConstraintList As keyfigureConstraintList, _
                   Optional ByRef yParameterCalculationFormula As keyfigure_measured_DataRowCalculationFormula = Nothing, _
                   Optional ByRef yDataRowFunction As keyfigure_measured_DataRowFunction = Nothing)

        ' References are stored as given. The optional formula and row function default to
        ' Nothing, which selects the plain parameter-column read and skips the row function.
        xEntityKey = yEntityKey
        xParameterKey = yParameterKey
        xParameterKeyColumnName = yParameterKeyColumnName
        xParameterCalculationFormula = yParameterCalculationFormula
        xDataRowFunction = yDataRowFunction
        xAggregationWerteVerrechnung = yAggregationWerteVerrechnung
        xKeyFigureConstraintList = yKeyFigureConstraintList
    End Sub

    ''' <summary>
    ''' Assembly-visible entry to the protected TryGetValue. Every argument is passed on unchanged,
    ''' so a documentation object created inside reaches the caller through the ByRef parameter.
    ''' </summary>
    Friend Function TryGetValue_2(ByVal yKeyFigureKey As String, _
                                  ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                  ByRef yCalcDetails As keyfigure_CalculationDetails, _
                                  ByRef yCalcConstraints As keyfigureConstraintList, _
                                  Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) _
                                  As Object

        Return TryGetValue(yKeyFigureKey, yEVLAREL_ModuleObject, yCalcDetails, yCalcConstraints, yAdapterDocumentation)
    End Function
    ''' <summary>
    ''' Returns the aggregated value boxed as Object. It returns Nothing when the key figure or
    ''' calculation details are missing, the aggregation key or data type is unknown, no row was
    ''' counted for mean or sum, or an exception occurs.
    ''' </summary>
    Protected Overrides Function TryGetValue(ByVal yKeyFigureKey As String, _
                                             ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                             ByRef yCalcDetails As keyfigure_CalculationDetails, _
                                             ByRef yCalcConstraints As keyfigureConstraintList, _
                                             Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) _
                                             As Object

        Try
            'Prüfen, ob die Kenngröße in der Datenquelle verfügbar ist?
            Dim vKeyFigureDefinition As keyfigure = yEVLAREL_ModuleObject.GetKeyFigure(yKeyFigureKey, yCalcDetails.GetBewertungsAnsatzKey)
            If vKeyFigureDefinition Is Nothing Then

                ' Exit Try jumps past the Catch to the final Return Nothing.
                If yAdapterDocumentation IsNot Nothing Then yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Kenngrößendefinition nicht gefunden!", DateTime.Now, False, False))
                Exit Try

            End If

            'Rückgabevariablen initialisieren
            Dim vWertMethode As String = String.Empty
            ' When the caller passes no documentation object, the key figure's own one is reused,
            ' or else a new one is created. Because the parameter is ByRef, the caller's variable
            ' receives it.
            If yAdapterDocumentation Is Nothing Then
                If vKeyFigureDefinition.GetAdapterDocumentation IsNot Nothing Then
                    yAdapterDocumentation = vKeyFigureDefinition.GetAdapterDocumentation
                Else
                    yAdapterDocumentation = New keyfigureAdapterDocumentation
                End If
            End If

            'CalcConstraints &  DataSelektionConstraints zusammenfassen
            Dim vResultCalcConstraints As New keyfigureConstraintList
            ' Adapter constraints go in first, then the call's constraints. The merged list feeds
            ' both the SQL text and the row filter.
            With vResultCalcConstraints
                If Me.xKeyFigureConstraintList IsNot Nothing Then .MergeWithOtherConstraint(Me.xKeyFigureConstraintList)
                If yCalcConstraints IsNot Nothing Then .MergeWithOtherConstraint(yCalcConstraints)
            End With

            'Datenabfrage Arbeitsspeicher
            Dim vValue_Double As Double = Nothing
            Dim vValue_Integer As Long = Nothing
            Dim vValue_String As String = String.Empty
            Dim vValue_Count As Integer = Nothing

            ' >> Fallunterscheidung Datenquelle: Kenngrößenlisten (Constraints) oder Schlüsselwert einer Relation auswerten
            If yCalcDetails Is Nothing Then

                yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Berechnungsdetails konnten nicht identifiziert werden!", DateTime.Now, False, False))
                Return Nothing

            Else

                ' >> Fallunterscheidung Herkunft der Kenngröße

                ' >> Arbeitsspeicher-Zugriff
                If yCalcDetails.TryGetDataFromDataSet Then

                    ' The in-memory path needs a DataSet, a non-empty entity key and a table of
                    ' that name in the DataSet. Each failure only logs an error and leaves the
                    ' count at 0, so the SQL path below can still run.
                    If yEVLAREL_ModuleObject.GetDataSet Is Nothing Or GetEntityKey.Length = 0 Then

                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Datenbasis Arbeitsspeicher: DataSet oder Entitätsschlüssel nicht verfügbar!", DateTime.Now, False, False))

                    ElseIf Not yEVLAREL_ModuleObject.GetDataSet.Tables.Contains(GetEntityKey) Then

                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Datenbasis Arbeitsspeicher: Entität im DataSet nicht gefunden!", DateTime.Now, False, False))

                    Else

                        Dim vDT As System.Data.DataTable = yEVLAREL_ModuleObject.GetDataSet.Tables(GetEntityKey)
                        ' Filters the rows of the in-memory entity table and adds their values
                        ' into the accumulators.
                        TryGetValue_byDataTable(yKeyFigureKey, yEVLAREL_ModuleObject, yCalcDetails, vResultCalcConstraints, vDT, vValue_Double, vValue_Integer, vValue_String, vValue_Count, yAdapterDocumentation)

                    End If

                    ' Set whenever this path was requested, even if it only logged an error.
                    vWertMethode = "Ermittlung aus Arbeitsspeicher"

                End If

                ' >> SQL-Datenbank-Zugriff
                If vValue_Count = 0 And yCalcDetails.TryGetDataFromDataConnbySQL Then

                    If yEVLAREL_ModuleObject.GetDataConnection_MDB Is Nothing Or GetEntityKey.Length = 0 Then

                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Datenbasis SQL-Datenbank: Datenbankverbindung, Entitätsschlüssel oder Parameter-Spaltenname nicht verfügbar!", DateTime.Now, False, False))

                    Else

                        ' >> SQL-Abfragebedingung ermitteln
                        Dim vSQL_String As String = String.Empty
                        ' Worked example: entity T with one '=' constraint on ART and keys 1 and 2
                        ' gives 'SELECT *  FROM T WHERE   ART IN (1,2) ;' once the parts below are
                        ' joined and the trailing AND is trimmed.
                        vSQL_String = "SELECT * "
                        vSQL_String = vSQL_String & " FROM " & GetEntityKey
                        ' Keys are the running count padded to five digits (00000, 00001, ...), so
                        ' the SortedList returns the conditions in the order they were added.
                        Dim vSQL_Where As New SortedList(Of String, String)

                        'Where-Konditionen ermitteln..
                        For Each vConstraint As keyfigureConstraint In vResultCalcConstraints.GetConstraints_SL.Values

                            ' Only hot constraints go into the WHERE clause. The IgnoreFarmKey and
                            ' IgnoreZeitraumbezug settings are checked only in the row filter of
                            ' TryGetValue_byDataTable, which runs afterwards on the fetched rows.
                            If vConstraint.Constraint_IsHot Then

                                Dim vConstraintKey_String As String = String.Empty
                                Dim vWhere_String As String = String.Empty

                                ' Each operator builds one condition from all keys of the
                                ' constraint. Keys that cannot be turned into SQL text are left
                                ' out.
                                Select Case vConstraint.ConstraintOperator

                                    Case "="
                                        Dim vKeyString As String = String.Empty
                                        For Each vConstraintKey As Object In vConstraint.ConstraintKeys.Values
                                            ' Each literal is followed by a comma, and TrimEnd
                                            ' then removes the last one, so keys 1 and 2 give
                                            ' '1,2'.
                                            If TryParseConstraintKeyObjectToString(vConstraintKey, vConstraintKey_String, yAdapterDocumentation) Then vKeyString = vKeyString & vConstraintKey_String & ","
                                        Next : vKeyString = vKeyString.TrimEnd(",")

                                        ' With no usable key this constraint adds no condition, so
                                        ' the query returns rows without that restriction.
                                        If vKeyString.Length = 0 Then
                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Die ConstraintListe ist leer, die SQL-Abfrage kann nicht eingegrenzt werden!"))
                                        Else
                                            'X.. FieldColumn IN (1,2,3,4,..)
                                            vWhere_String = vConstraint.ConstraintColumnName & " IN (" & vKeyString & ")"

                                            vSQL_Where.Add(vSQL_Where.Count.ToString.PadLeft(5, "0"c), " " & vWhere_String)
                                        End If

                                    Case "<"
                                        Dim vKeyString As String = String.Empty
                                        For Each vConstraintKey As Object In vConstraint.ConstraintKeys.Values
                                            ' Every key yields ' column < literal AND'. Trimming
                                            ' D, N and A from the end drops the last AND, so keys
                                            ' 5 and 9 on X give '( X < 5 AND X < 9 )' and all keys
                                            ' must hold.
                                            If TryParseConstraintKeyObjectToString(vConstraintKey, vConstraintKey_String, yAdapterDocumentation) Then vKeyString = vKeyString & " " & vConstraint.ConstraintColumnName & " < " & vConstraintKey_String & " AND"
                                        Next : vKeyString = vKeyString.TrimEnd("D").TrimEnd("N").TrimEnd("A")

                                        If vKeyString.Length = 0 Then
                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Der Constraint vom Typ " & vConstraint.ConstraintTypeName & ") soll angewandt, dass einschränkende Kriterium aber nicht identifiziert werden!"))
                                        Else
                                            'X.. (FieldColumn  < 1 AND FieldColumn < 4 AND ..)
                                            vWhere_String = "(" & vKeyString & ")"

                                            vSQL_Where.Add(vSQL_Where.Count.ToString.PadLeft(5, "0"c), " " & vWhere_String)
                                        End If

                                    Case ">"
                                        Dim vKeyString As String = String.Empty
                                        For Each vConstraintKey As Object In vConstraint.ConstraintKeys.Values
                                            ' Built the same way as '<', with every key joined by
                                            ' AND.
                                            If TryParseConstraintKeyObjectToString(vConstraintKey, vConstraintKey_String, yAdapterDocumentation) Then vKeyString = vKeyString & " " & vConstraint.ConstraintColumnName & " > " & vConstraintKey_String & " AND"
                                        Next : vKeyString = vKeyString.TrimEnd("D").TrimEnd("N").TrimEnd("A")

                                        If vKeyString.Length = 0 Then
                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Der Constraint vom Typ " & vConstraint.ConstraintTypeName & ") soll angewandt, dass einschränkende Kriterium aber nicht identifiziert werden!"))
                                        Else
                                            'X.. (FieldColumn  > 1 AND FieldColumn > 4 AND ..)
                                            vWhere_String = "(" & vKeyString & ")"

                                            vSQL_Where.Add(vSQL_Where.Count.ToString.PadLeft(5, "0"c), " " & vWhere_String)
                                        End If

                                    Case "<>"
                                        Dim vKeyString As String = String.Empty
                                        For Each vConstraintKey As Object In vConstraint.ConstraintKeys.Values
                                            ' Each key is excluded in turn, so keys 1 and 4 on X
                                            ' give '( X <> 1 AND X <> 4 )'.
                                            If TryParseConstraintKeyObjectToString(vConstraintKey, vConstraintKey_String, yAdapterDocumentation) Then vKeyString = vKeyString & " " & vConstraint.ConstraintColumnName & " <> " & vConstraintKey_String & " AND"
                                        Next : vKeyString = vKeyString.TrimEnd("D").TrimEnd("N").TrimEnd("A")

                                        If vKeyString.Length = 0 Then
                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Der Constraint vom Typ " & vConstraint.ConstraintTypeName & ") soll angewandt, dass einschränkende Kriterium aber nicht identifiziert werden!"))
                                        Else
                                            'X.. (FieldColumn  <> 1 AND FieldColumn <> 4  AND ..)
                                            vWhere_String = "(" & vKeyString & ")"

                                            vSQL_Where.Add(vSQL_Where.Count.ToString.PadLeft(5, "0"c), " " & vWhere_String)
                                        End If

                                    Case "NOT"
                                        Dim vKeyString As String = String.Empty
                                        For Each vConstraintKey As Object In vConstraint.ConstraintKeys.Values
                                            ' NOT produces exactly the same condition as '<>'.
                                            If TryParseConstraintKeyObjectToString(vConstraintKey, vConstraintKey_String, yAdapterDocumentation) Then vKeyString = vKeyString & " " & vConstraint.ConstraintColumnName & " <> " & vConstraintKey_String & " AND"
                                        Next : vKeyString = vKeyString.TrimEnd("D").TrimEnd("N").TrimEnd("A")

                                        If vKeyString.Length = 0 Then
                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Der Constraint vom Typ " & vConstraint.ConstraintTypeName & ") soll angewandt, dass einschränkende Kriterium aber nicht identifiziert werden!"))
                                        Else
                                            'X.. (FieldColumn  <> 1 AND FieldColumn <> 4 AND ..)
                                            vWhere_String = "(" & vKeyString & ")"

                                            vSQL_Where.Add(vSQL_Where.Count.ToString.PadLeft(5, "0"c), " " & vWhere_String)
                                        End If

                                    Case Else
                                        ' An unknown operator only logs a warning and adds no
                                        ' condition.
                                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Der Constraint vom Typ '" & vConstraint.ConstraintTypeName & "' soll angewandt, der Constraint-Operator '" & vConstraint.ConstraintOperator & "' konnte aber nicht verarbeitet werden!"))

                                End Select

                            End If

                        Next

                        'Where-Konditionen zusammensetzen..
                        If vSQL_Where.Count > 0 Then vSQL_String = vSQL_String & " WHERE "
                        ' Each stored condition already starts with a space. Joining with ' AND'
                        ' and trimming the last AND leaves the statement ending in a space before
                        ' the semicolon.
                        For Each vWhereKondition As String In vSQL_Where.Values
                            vSQL_String = vSQL_String & " " & vWhereKondition & " AND"
                        Next
                        If vSQL_Where.Count > 0 Then vSQL_String = vSQL_String.TrimEnd("D").TrimEnd("N").TrimEnd("A")
                        vSQL_String = vSQL_String & ";"

                        'Lesender SQL-Zugriff
                        yAdapterDocumentation.Add_Message(New keyfigureMessage_SQL_Zugriff("[" & yKeyFigureKey & "] " & vSQL_String))

                        Dim vDT As New System.Data.DataTable
                        ' Rows are fetched only when the connection object reports an SQL
                        ' database. Otherwise vDT stays an empty table and the pass below adds
                        ' nothing.
                        If yEVLAREL_ModuleObject.GetDataConnectionObject.GetIsSQLDataBase Then
                            CType(yEVLAREL_ModuleObject.GetDataConnectionObject, EVLAREL_Conn.DCOSqlDB).FillDataTable(vDT, vSQL_String, True, True)
                        Else
                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Datenbasis SQL-Datenbank: Keine Datenbank-Verbindung gefunden!"))
                        End If

                        'Prüfen, ob die Spaltenbeschriftungen die Datenselektionen unterstützen
                        Dim vDataSelectionConstraintColumnsAvailable As Boolean = False
                        Dim vCalcConstraintColumnsAvailable As Boolean = False

                        'Rekursive Methode, die gesamte Tabelle auswerten, da bisher keine Direktzugriffsmethode vorhanden ist
                        TryGetValue_byDataTable(yKeyFigureKey, yEVLAREL_ModuleObject, yCalcDetails, vResultCalcConstraints, vDT, vValue_Double, vValue_Integer, vValue_String, vValue_Count, yAdapterDocumentation)
                        ' When both paths ran, the description joins them, e.g. 'Ermittlung aus
                        ' Arbeitsspeicher - UND - Ermittlung durch SQL-Zugriff (name)'.
                        If vWertMethode.Length > 0 Then vWertMethode = vWertMethode & " - UND - "
                        vWertMethode = vWertMethode & "Ermittlung durch SQL-Zugriff" & " (" & yEVLAREL_ModuleObject.GetDataConnectionObject.Name_de & ")"

                    End If

                End If

            End If

            'Wert in gewünschten Datentyp konvertieren
            Dim vValue_DataTypeSpecific As Object = Nothing
            ' The mean divides the total by the number of accepted rows. Rows with an empty or
            ' unparsable parameter value still count, so values 4, empty and 8 give 12 / 3 = 4. An
            ' Int32 key figure gives a Double mean, e.g. 7 / 2 = 3.5.
            If Me.GetAggregationWerteVerrechnung = "kf_werteverrechnung_einfachermittelwert" And vValue_Count > 0 Then

                'Wert als Mittelwert berechnen
                Select Case vKeyFigureDefinition.GetDataTypeName()
                    Case GetType(Double).FullName : vValue_DataTypeSpecific = vValue_Double / vValue_Count
                    Case GetType(Int32).FullName : vValue_DataTypeSpecific = CDbl(vValue_Integer) / CDbl(vValue_Count)
                    ' A String key figure with mean aggregation shows a modal message box and
                    ' returns Nothing.
                    Case GetType(String).FullName : MsgBox("Sie wollen als Werteverrechnung 'Mittelwert' und haben als Datentyp 'String' angegeben. Diese Kombination ist nicht auswertbar! Die gewünschte Zahl kann nicht generiert werden.", MsgBoxStyle.Information, "Hinweis") : vValue_DataTypeSpecific = Nothing
                    Case Else : yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("Rückgabewert: Datentyp unbekannt..")) : vValue_DataTypeSpecific = Nothing
                End Select

            ElseIf Me.GetAggregationWerteVerrechnung = "kf_werteverrechnung_summe" And vValue_Count > 0 Then

                'Wert als Summe zurückgeben
                Select Case vKeyFigureDefinition.GetDataTypeName()
                    Case GetType(Double).FullName : vValue_DataTypeSpecific = vValue_Double
                    ' The Int32 case returns the Long accumulator, so the boxed result is a Long.
                    Case GetType(Int32).FullName : vValue_DataTypeSpecific = vValue_Integer
                    Case GetType(String).FullName : vValue_DataTypeSpecific = vValue_String
                    Case Else : yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("Rückgabewert: Datentyp unbekannt..")) : vValue_DataTypeSpecific = Nothing
                End Select

            ElseIf Me.GetAggregationWerteVerrechnung = "kf_werteverrechnung_keine_NimmErstenWert" Then

                'Wert als Summe zurückgeben
                MsgBox("Die Funktion 'gib den ersten gültigen Wert zurück' wird noch nicht unterstützt! Es wird die Summe zurückgegeben..", MsgBoxStyle.Information, "Hinweis")
                ' This branch shows a message box on every call and then returns the same values
                ' as the sum branch. It has no count check, so with no accepted rows it returns 0
                ' or an empty string.
                Select Case vKeyFigureDefinition.GetDataTypeName()
                    Case GetType(Double).FullName : vValue_DataTypeSpecific = vValue_Double
                    Case GetType(Int32).FullName : vValue_DataTypeSpecific = vValue_Integer
                    Case GetType(String).FullName : vValue_DataTypeSpecific = vValue_String
                    Case Else : yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("Rückgabewert: Datentyp unbekannt..")) : vValue_DataTypeSpecific = Nothing
                End Select

            Else
                ' An unknown aggregation key, or a zero count with mean or sum, leaves the result
                ' as Nothing.
                vValue_DataTypeSpecific = Nothing
            End If

            ' A Nothing result is logged as '-'.
            Dim wValueString As String = "-"
            If Not vValue_DataTypeSpecific Is Nothing Then wValueString = vValue_DataTypeSpecific.ToString()
            yAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] Wertabfrage - " & vWertMethode & ".. ..Ergebnis: " & wValueString))

            Return vValue_DataTypeSpecific

        Catch ex As Exception
            ' Errors can be logged only once a documentation object exists. The method then falls
            ' through to Return Nothing.
            If yAdapterDocumentation IsNot Nothing Then yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Fehlermeldung vom System: " & ex.Message))
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Turns a constraint key into an SQL literal. Numbers use ToString with the current culture,
    ''' except Double and Single, which use the invariant culture.
    ''' Strings are quoted with single quotes doubled, so O'Brien gives 'O''Brien'. Dates become
    ''' 'dd.MM.yyyy HH:mm:ss'. A Nothing key returns False and leaves yConstraintKey_String
    ''' unchanged, so callers use the text only when True comes back.
    ''' </summary>
    Private Function TryParseConstraintKeyObjectToString(ByRef yConstraintKey As Object, _
                                                  ByRef yConstraintKey_String As String, _
                                                  ByRef yAdapterDocumentation As keyfigureAdapterDocumentation) As Boolean

        Dim vParseCorrect As Boolean = False

        Try
            If yConstraintKey IsNot Nothing Then

                'yConstraintKey_String bekommt beim Aufruf eine '-Kennung mit auf den Weg -->Sequel-Abfrage-Parameter in Hochkommata
                Select Case yConstraintKey.GetType.FullName

                    ' The type is matched by its full name, so only these exact runtime types are
                    ' accepted. Decimal, Byte or a boxed enum fall through to Case Else.
                    Case GetType(Int32).FullName     'Int32
                        yConstraintKey_String = yConstraintKey.ToString : vParseCorrect = True
                    Case GetType(Int16).FullName    'Int16
                        yConstraintKey_String = yConstraintKey.ToString : vParseCorrect = True
                    Case GetType(Integer).FullName   'Integer
                        yConstraintKey_String = yConstraintKey.ToString : vParseCorrect = True
                    Case GetType(Int64).FullName   'Int64
                        yConstraintKey_String = yConstraintKey.ToString : vParseCorrect = True

                    Case GetType(Double).FullName     'Double
                        ' The invariant culture keeps the decimal point, so 2.5 becomes '2.5' even
                        ' where the current culture would write '2,5'.
                        yConstraintKey_String = CDbl(yConstraintKey).ToString(System.Globalization.CultureInfo.InvariantCulture) : vParseCorrect = True
                    Case GetType(Single).FullName    'Single
                        yConstraintKey_String = CSng(yConstraintKey).ToString(System.Globalization.CultureInfo.InvariantCulture) : vParseCorrect = True
                    Case GetType(System.DateTime).FullName   'DateTime
                        yConstraintKey_String = "'" & Format(yConstraintKey, "dd.MM.yyyy HH:mm:ss") & "'" : vParseCorrect = True
                    Case GetType(System.DateTime).FullName   'DateTime
                        yConstraintKey_String = "'" & Format(yConstraintKey, "dd.MM.yyyy HH:mm:ss") & "'" : vParseCorrect = True
                    Case GetType(String).FullName   'String
                        yConstraintKey_String = "'" & yConstraintKey.ToString.Replace("'", "''") & "'" : vParseCorrect = True

                    Case Else
                        ' An unsupported type shows a modal message box for each such key and
                        ' clears the output text.
                        MsgBox("Unbekannter Datentyp (" & yConstraintKey.GetType.FullName & ") bei Constraint-Auswertung angefordert!", MsgBoxStyle.Exclamation, "Hinweis")
                        yConstraintKey_String = String.Empty
                        vParseCorrect = False

                End Select

            End If
        Catch ex As Exception
            ' Exceptions are logged without the key-figure key, and the method returns whatever
            ' vParseCorrect holds at that point.
            If Not yAdapterDocumentation Is Nothing Then yAdapterDocumentation.Add_Message(New keyfigureMessage_Error(" Abbruch.. ..Fehlermeldung vom System: " & ex.Message))
        End Try

        Return vParseCorrect
    End Function
    ''' <summary>
    ''' Adds the values of the accepted rows of yDT into the ByRef accumulators and increments
    ''' yVal_count once per accepted row. The returned Object is always Nothing, so callers use only
    ''' the ByRef results.
    ''' </summary>
    Private Function TryGetValue_byDataTable(ByVal yKeyFigureKey As String, _
                                             ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                             ByRef yCalcDetails As keyfigure_CalculationDetails, _
                                             ByRef yCalcConstraints As keyfigureConstraintList, _
                                             ByRef yDT As System.Data.DataTable, _
                                             ByRef yVal_Dbl As Double, _
                                             ByRef yVal_Int As Long, _
                                             ByRef yVal_Str As String, _
                                             ByRef yVal_count As Integer, _
                                             Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object

        ' A missing documentation object is created here. Being ByRef, it replaces the caller's
        ' Nothing.
        If yAdapterDocumentation Is Nothing Then yAdapterDocumentation = New keyfigureAdapterDocumentation

        Dim vReturn_DataTypeSpecific As Object = Nothing

        Dim vZielDateTime As DateTime = Nothing
        Dim vZielDateTimeSearchDone As Boolean = False

        Try

            Dim vDS_memory As System.Data.DataSet = yEVLAREL_ModuleObject.GetDataSet  'Quelldaten im Arbeitsspeicher
            Dim vDS_db As System.Data.DataSet = yEVLAREL_ModuleObject.GetDataSet   'Quelldaten in Datenbank

            ' Both read the module's DataSet. Without one, list references cannot be resolved,
            ' but the rows of yDT, including rows just filled by SQL, are still processed.

            Dim vKeyFigureDefinition As keyfigure = yEVLAREL_ModuleObject.GetKeyFigure(yKeyFigureKey, "")
            ' The definition is looked up with an empty second key, not with the valuation key
            ' from the calculation details. If none is found, the jump to ExitSub leaves the
            ' accumulators untouched.
            If vKeyFigureDefinition Is Nothing Then GoTo ExitSub

            'CalcConstraints &  DataSelektionConstraints zusammenfassen
            Dim vResultCalcConstraints As New keyfigureConstraintList
            ' Merged in the same order as in TryGetValue: adapter constraints first, then the
            ' passed list.
            With vResultCalcConstraints
                If Not Me.xKeyFigureConstraintList Is Nothing Then .MergeWithOtherConstraint(Me.xKeyFigureConstraintList)
                If Not yCalcConstraints Is Nothing Then .MergeWithOtherConstraint(yCalcConstraints)
            End With

            If yCalcDetails Is Nothing Then

                yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Verarbeitung im Arbeitsspeicher: Berechnungsdetails nicht erkannt!", DateTime.Now, False, False))
                Return Nothing

            End If

            If yDT Is Nothing Then

                yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Verarbeitung im Arbeitsspeicher: Ausgangstabelle nicht erkannt!", DateTime.Now, False, False))
                Return Nothing

            End If

            'ZielDatum ermitteln..
            vZielDateTimeSearchDone = False
            vZielDateTime = Nothing
            ' The target date comes from Bezugsjahr constraints whose end date differs from the
            ' DateTime default. If several qualify, the last one in list order wins. Without one,
            ' the row function is skipped for every row.
            For Each vConstraint As keyfigureConstraint In vResultCalcConstraints.GetConstraints_SL.Values
                If TypeOf vConstraint Is keyfigureConstraint_Bezugsjahr Then
                    If Not CType(vConstraint, keyfigureConstraint_Bezugsjahr).GetBewertungsZeitraumEnddatum = Nothing Then
                        vZielDateTimeSearchDone = True
                        vZielDateTime = CType(vConstraint, keyfigureConstraint_Bezugsjahr).GetBewertungsZeitraumEnddatum
                    End If
                End If
            Next

            Dim vDataRowFunction_CanBeApplied As Boolean

            ' A missing target column is added as a String column before the loop, so the row
            ' function can write into it.
            If Not GetDataRowFunction Is Nothing Then

                'Prüfen ob die Datentabelle die Zielspalte kennt
                If GetDataRowFunction.GetRequiredTargetColumn.Length > 0 Then
                    'Spalte in Datentabelle zum Schreiben freigeben
                    If Not yDT.Columns.Contains(GetDataRowFunction.GetRequiredTargetColumn) Then yDT.Columns.Add(GetDataRowFunction.GetRequiredTargetColumn, GetType(System.String))
                End If

                vDataRowFunction_CanBeApplied = True
                For Each vSourceColumn As String In GetDataRowFunction.GetRequiredSourceColumns.Values
                    ' Each missing source column logs its own warning.
                    If Not yDT.Columns.Contains(vSourceColumn) Then vDataRowFunction_CanBeApplied = False : yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Abbruch.. ..Verarbeitung im Arbeitsspeicher: Ausgangsspalten für DataRowFunction nicht erkannt!"))
                Next
            End If

            'Tabellenzeilen pro Zeile durchgehen
            Dim vDataRowsCanBeUsed As Boolean

            ' Every row is checked against every merged constraint. A row is accepted only if no
            ' active constraint rejects it.
            For Each vDataRow As System.Data.DataRow In yDT.Rows

                vDataRowsCanBeUsed = True

                'Datenzeile filtern..
                For Each vConstraint As keyfigureConstraint In vResultCalcConstraints.GetConstraints_SL.Values

                    ' A constraint is skipped when it is not hot, or when the calculation details
                    ' ask to ignore farm or reference-year constraints for DataSet data. A skipped
                    ' constraint logs a warning for every row.
                    Dim vConstraintActive As Boolean = True
                    If Not vConstraint.Constraint_IsHot Then vConstraintActive = False
                    If yCalcDetails.IgnoreFarmKeyInDataSet And TypeOf vConstraint Is keyfigureConstraint_Farm Then vConstraintActive = False
                    If yCalcDetails.IgnoreZeitraumbezugInDataSet And TypeOf vConstraint Is keyfigureConstraint_Bezugsjahr Then vConstraintActive = False

                    If Not vConstraintActive Then

                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (Filter): Das Constraint vom Typ '" & vConstraint.ConstraintTypeName & "' wurde aufgrund der Berechnungseinstellungen nicht angewandt!"))

                    ElseIf Not vDataRow.Table.Columns.Contains(vConstraint.ConstraintColumnName) Then

                        ' A constraint whose column is missing from the table is skipped with a
                        ' warning and does not reject the row.
                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (Filter): Das Constraint vom Typ '" & vConstraint.ConstraintTypeName & "' wurde aufgrund nicht angewandt, weil die Ausgangsspalte '" & vConstraint.ConstraintColumnName & "' nicht gefunden wurde!"))

                    ElseIf vDataRow.IsNull(vConstraint.ConstraintColumnName) Then

                        ' A NULL in the constraint column rejects the row.
                        vDataRowsCanBeUsed = False
                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (Filter): Das Constraint vom Typ '" & vConstraint.ConstraintTypeName & "' wurde aufgrund nicht angewandt, die Ausgangsspalte '" & vConstraint.ConstraintColumnName & "' wurde zwar gefunden, der Wert war aber ungültig (NULL)!"))

                    Else

                        Try
                            Select Case vConstraint.ConstraintOperator
                                Case "="
                                    ' '=' accepts the row if the cell value is among the key
                                    ' values. The test uses the key collection's Contains, not
                                    ' VB's = operator.
                                    If Not vConstraint.ConstraintKeys.Values.Contains(vDataRow.Item(vConstraint.ConstraintColumnName)) Then vDataRowsCanBeUsed = False

                                Case "<"
                                    For Each vConstraintKey As String In vConstraint.ConstraintKeys.Values
                                        ' Keys are read as String and compared late-bound with the
                                        ' cell value. Every key must be satisfied, which matches
                                        ' the AND form of the SQL condition.
                                        If Not vDataRow.Item(vConstraint.ConstraintColumnName) < vConstraintKey Then vDataRowsCanBeUsed = False
                                    Next

                                Case ">"
                                    For Each vConstraintKey As String In vConstraint.ConstraintKeys.Values
                                        If Not vDataRow.Item(vConstraint.ConstraintColumnName) > vConstraintKey Then vDataRowsCanBeUsed = False
                                    Next

                                Case "<>"
                                    For Each vConstraintKey As String In vConstraint.ConstraintKeys.Values
                                        ' Any key equal to the cell rejects the row, and NOT
                                        ' behaves the same way.
                                        If vDataRow.Item(vConstraint.ConstraintColumnName) = vConstraintKey Then vDataRowsCanBeUsed = False
                                    Next

                                Case "NOT"
                                    For Each vConstraintKey As String In vConstraint.ConstraintKeys.Values
                                        If vDataRow.Item(vConstraint.ConstraintColumnName) = vConstraintKey Then vDataRowsCanBeUsed = False
                                    Next

                                Case Else
                                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (Filter): Das Constraint vom Typ '" & vConstraint.ConstraintTypeName & "' wurde aufgrund nicht korrekt angewandt, da der Vergleichsoperator (" & vConstraint.ConstraintOperator & ") nicht identifiziert werden konnte!"))
                            End Select

                        Catch ex As Exception
                            ' A comparison that throws rejects the row and logs an error.
                            vDataRowsCanBeUsed = False
                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Verarbeitung im Arbeitsspeicher (Filter):" & ex.Message))
                        End Try
                    End If
                Next

                'Prüfen, ob die betrachtete Zeile ausgewertet werden kann
                If vDataRowsCanBeUsed Then

                    'Allgemein gültige Zählungen errechnen..

                    yVal_count += 1

                    'Eigenständige Formeln anwenden
                    If GetDataRowFunction Is Nothing Then

                    Else
                        If GetDataRowFunction.GetRequiredTargetColumn.Length <= 0 Then

                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Zielspalte nicht erkannt!"))

                        Else
                            ' Without a target date from a Bezugsjahr constraint, the row function
                            ' is not called.
                            If Not vZielDateTimeSearchDone Then
                                'Benötigt Zieldatum
                            Else

                                Dim vDRF_ReturnCode As String = String.Empty
                                ' The target date is passed as an eight-digit year-month-day
                                ' string. A non-empty return code is logged as a warning.
                                Dim vDRF_ZielDateTime As String = Format(vZielDateTime, "yyyyMMdd")
                                GetDataRowFunction.TryCalculateValue(vDataRow, vDRF_ZielDateTime, vDRF_ReturnCode)

                                If vDRF_ReturnCode.Length > 0 Then
                                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Fehler bei Verarbeitung: " & vDRF_ReturnCode))
                                End If

                            End If
                        End If

                    End If

                    'Einhergehende Werteverrechnung anwenden
                    If GetParameterCalculationFormula Is Nothing Then

                        ' Without a formula, the value comes from the parameter column and is read
                        ' according to the key figure's data type.
                        If Not yDT.Columns.Contains(GetParameterKeyColumnName) Then

                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Parameterspalte '" & GetParameterKeyColumnName & "' nicht erkannt!"))

                        Else
                            Dim vValue As Object = vDataRow.Item(GetParameterKeyColumnName)
                            If vValue IsNot Nothing Then
                                ' DBNull gives an empty ToString, so NULL cells add nothing.
                                If vValue.ToString.Length > 0 Then
                                    Select Case vKeyFigureDefinition.GetDataTypeName()
                                        Case GetType(Double).FullName
                                            Dim vNumber As Double = -1
                                            ' Double.TryParse uses the current culture. A value
                                            ' that fails to parse is dropped, while the row stays
                                            ' counted.
                                            If Double.TryParse(vValue.ToString, vNumber) Then yVal_Dbl = yVal_Dbl + vNumber
                                        Case GetType(Int32).FullName
                                            Dim vNumber As Long = -1
                                            ' An Int32 key figure sums into the Long accumulator,
                                            ' so the total can go beyond the Int32 range. Text
                                            ' such as '2.5' fails Int64.TryParse and is dropped.
                                            If Int64.TryParse(vValue.ToString, vNumber) Then yVal_Int = yVal_Int + vNumber
                                        Case GetType(String).FullName
                                            ' Strings are joined without a separator, so 'A' and
                                            ' 'B' give 'AB'.
                                            yVal_Str = yVal_Str + vValue.ToString
                                        Case Else
                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Datentyp der Ziel-Kenngröße unbekannt!"))
                                    End Select
                                End If
                            End If
                        End If

                    Else
                        'Verrechnung anwenden..
                        'Listenreferenz-Werte in Vorlage einsetzen
                        Dim vListenreferenzWerte As New SortedList(Of String, Object)
                        ' Each list reference maps its code to one value. The source row's
                        ' foreign-key cell is looked up in the named list table, and the value
                        ' column of the first match is stored under the code.
                        If GetParameterCalculationFormula.GetLR_UseListReference Then
                            'SchlüsselWerte ermitteln
                            For Each vLRCode As String In GetParameterCalculationFormula.GetLR_ListReferences.Keys

                                Dim vLR As keyfigure_measured_ListReference = GetParameterCalculationFormula.GetLR_ListReferences(vLRCode)
                                If vLR Is Nothing Then

                                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction mit ParameterCalculationFormula): Listenreferenz '" & vLRCode & "' nicht erkannt!"))

                                Else

                                    'Lade Listen-Beziehungs-Tabellen (Kontenplan-Langtext)
                                    Dim vLR_ListTable As System.Data.DataTable = Nothing


                                    'Versuche, Schlüssel-Listen-Tabelle zu finden..
                                    If Not vDS_memory Is Nothing Then If vDS_memory.Tables.Contains(vLR.GetLR_List_Name) Then vLR_ListTable = vDS_db.Tables.Item(vLR.GetLR_List_Name)
                                    If Not vDS_db Is Nothing Then If vLR_ListTable Is Nothing And vDS_db.Tables.Contains(vLR.GetLR_List_Name) Then vLR_ListTable = vDS_db.Tables.Item(vLR.GetLR_List_Name)

                                    If vLR_ListTable Is Nothing Then

                                        yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction mit ParameterCalculationFormula): Listenreferenz-Tabelle '" & vLR.GetLR_List_Name & "' nicht erkannt!"))

                                    Else

                                        'Listenreferenz-Tabelle erkannt, Listen-Spaltenbezeichnungen bekannt?
                                        If Not vLR_ListTable.Columns.Contains(vLR.GetLR_List_KeyColumnName) Or Not vLR_ListTable.Columns.Contains(vLR.GetLR_List_ValueColumnName) Then

                                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction mit ParameterCalculationFormula): Listenreferenz-Tabelle '" & vLR.GetLR_List_Name & "' erkannt, der Liste fehlen jedoch ein oder mehrere Zielspalten!"))

                                        Else
                                            'Listenreferenz-Tabelle von Spalten erkannt
                                            'Prüfen, ob Zielkriterium in Ausgangstabelle vorhanden ist
                                            If Not vDataRow.Table.Columns.Contains(vLR.GetLR_SrcTable_KeyColumnName) Then

                                                yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction mit ParameterCalculationFormula): Bei der Listenreferenz '" & vLRCode & "' fehlt der Ausgangstabelle die Fremdschlüssel-Spalte!"))

                                            Else

                                                'Ausgangstabelle kennt die KeyColumn: Listen-Eintrag finden!
                                                Dim vLR_Key As String = String.Empty
                                                Dim vLR_ReferenceValue As Object = Nothing

                                                ' A NULL foreign key leaves the key empty, so only
                                                ' list rows whose key column equals '' can match.
                                                If Not vDataRow.IsNull(vLR.GetLR_SrcTable_KeyColumnName) Then vLR_Key = vDataRow(vLR.GetLR_SrcTable_KeyColumnName).ToString

                                                ' Quotes in the key are doubled for the Select
                                                ' filter, so key A'1 gives KEY='A''1'. Only the
                                                ' first matching row is used.
                                                For Each vLR_ListRow As System.Data.DataRow In vLR_ListTable.Select(vLR.GetLR_List_KeyColumnName & "='" & vLR_Key.Replace("'", "''") & "'")
                                                    vLR_ReferenceValue = vLR_ListRow.Item(vLR.GetLR_List_ValueColumnName)
                                                    Exit For
                                                Next
                                                If vLR_ReferenceValue Is Nothing Then

                                                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction mit ParameterCalculationFormula): Bei der Listenreferenz '" & vLRCode & "' wurde der gewünschte Wert in Liste nicht gefunden!"))

                                                Else

                                                    ' Only the first value per code is kept.
                                                    If Not vListenreferenzWerte.ContainsKey(vLRCode) Then vListenreferenzWerte.Add(vLRCode, vLR_ReferenceValue)

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next

                        End If

                        'Einsetzen der SpaltenWerte in die ParameterCalculationFormula
                        Dim vRefColumnValues As New SortedList(Of String, Object)

                        ' Required columns that are missing or NULL are skipped with a warning, so
                        ' their placeholders stay in the template and reach the parser unreplaced.
                        For Each vReqColumnCode As String In GetParameterCalculationFormula.GetRequiredColumns().Keys

                            If Not yDT.Columns.Contains(vReqColumnCode) Then

                                yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Spalte " & vReqColumnCode & " nicht gefunden!"))

                            Else
                                If vDataRow.IsNull(vReqColumnCode) Then

                                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Wert der Spalte " & vReqColumnCode & " ist NULL!"))

                                Else
                                    If Not vRefColumnValues.ContainsKey(vReqColumnCode) Then vRefColumnValues.Add(vReqColumnCode, vDataRow.Item(vReqColumnCode))

                                End If
                            End If
                        Next

                        'Kopiervorlage
                        Dim vKopiervorlage As String = GetParameterCalculationFormula.GetFormula

                        'Vorausgegangene Berechnungsergebnisse einsetzen
                        For Each vLR_OutputValueName As String In GetParameterCalculationFormula.GetLR_ListReferences.Keys

                            If Not vListenreferenzWerte.ContainsKey(vLR_OutputValueName) Then

                                yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Vorausgesetzter Wert " & vLR_OutputValueName & " sollte bereits berechnet sein, wurde aber nicht gefunden!"))

                            Else

                                Dim vOutputValue As Object = vListenreferenzWerte(vLR_OutputValueName)
                                If vOutputValue IsNot Nothing Then
                                    ' List-reference placeholders have the form
                                    ' ###lrilb_<code>_ilblr###. Code KTO, for example, replaces
                                    ' ###lrilb_KTO_ilblr### with the looked-up value's ToString.
                                    Dim vLR_Placeholder As String = "###lrilb_" & vLR_OutputValueName & "_ilblr###"
                                    If vKopiervorlage.Contains(vLR_Placeholder) Then vKopiervorlage = vKopiervorlage.Replace(vLR_Placeholder, vOutputValue.ToString)
                                End If

                            End If

                        Next

                        'Quellwerte einsetzen
                        For Each vReqColumnCode As String In GetParameterCalculationFormula.GetRequiredColumns().Keys

                            ' Runs after the list-reference pass, over the same required columns
                            ' collected above.
                            If Not vRefColumnValues.ContainsKey(vReqColumnCode) Then

                                yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Vorausgesetzter Wert " & vReqColumnCode & " sollte bereits berechnet sein, wurde aber nicht gefunden!"))

                            Else

                                Dim vOutputValue As Object = vRefColumnValues(vReqColumnCode)
                                If vOutputValue IsNot Nothing Then
                                    ' Column placeholders have the form
                                    ' "###ixsatra_<column>_ixsatra###", e.g.
                                    ' "###ixsatra_MENGE_ixsatra###". Values are inserted through
                                    ' ToString.
                                    Dim vLR_Placeholder As String = "###ixsatra_" & vReqColumnCode & "_ixsatra###"
                                    If vKopiervorlage.Contains(vLR_Placeholder) Then vKopiervorlage = vKopiervorlage.Replace(vLR_Placeholder, vOutputValue.ToString)
                                End If

                            End If

                        Next

                        'Berechnen
                        Dim vTerm As Term = Term.Split(vKopiervorlage)
                        ' Term.Split parses the filled template. Nothing logs a warning, and the
                        ' row, already counted, adds no value.
                        If vTerm Is Nothing Then

                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Warning("[" & yKeyFigureKey & "] Warnung.. ..Verarbeitung im Arbeitsspeicher (DataRowFunction): Ergebniswert ist NULL!"))

                        Else

                            Dim vValue As Double = Nothing
                            Dim vValueLength As Integer = Nothing

                            ' With a formula the Double accumulator is fed, and for an Int32 key
                            ' figure also the Long accumulator with the rounded value. A String key
                            ' figure that uses a formula therefore keeps its accumulator empty. The result is
                            ' turned into text and parsed back, so it carries only the digits that
                            ' Double.ToString writes.
                            Dim vCalcValue As Double = vTerm.Value()
                            If Double.TryParse(vCalcValue.ToString, vValue) Then
                                yVal_Dbl = yVal_Dbl + vValue
                                ' CLng rounds half to even, so 2.5 adds 2 and 3.5 adds 4 to the
                                ' Long accumulator.
                                If vKeyFigureDefinition.GetDataTypeName() = GetType(Int32).FullName Then yVal_Int = yVal_Int + CLng(vValue)
                            End If

                        End If

                    End If

                End If

            Next

' Target of the jump taken when the key-figure definition is missing.
ExitSub:
        Catch ex As Exception
            ' An exception stops the remaining rows. Totals already added stay in the ByRef
            ' accumulators.
            yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Fehlermeldung vom System: " & ex.Message))
        End Try

        Return vReturn_DataTypeSpecific
    End Function

    ''' <summary>
    ''' Writes the adapter configuration into the grid as rows. These are spacer rows with empty
    ''' text, a heading row flagged True, then entity, columns, aggregation, the formula with its
    ''' list references, the row function with its columns, and each constraint with its keys. Any
    ''' exception is shown in a message box.
    ''' </summary>
    Protected Overrides Sub GetAdapterBeschreibung_(ByRef yDGV As System.Windows.Forms.DataGridView)

        Try
            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)

            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Schnittstelle zur Wertermittlung (Erfasste Kenngröße - Template)", String.Empty, yDGV, True)

            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Entität", Me.GetEntityKey, yDGV, False)
            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Parameter-Spalte", Me.GetParameterKeyColumnName, yDGV, False)
            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Parameter-Schlüssel", Me.GetParameterKey, yDGV, False)
            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Aggregationsregel bei Werteverrechnung", Me.GetAggregationWerteVerrechnung, yDGV, False)

            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)

            ' Nothing shows '-' and skips the details. Otherwise the plain-text formula follows,
            ' with four settings for each list reference.
            If Me.xParameterCalculationFormula Is Nothing Then
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Rechenanweisungen im Datensatz (ParameterCalculationFormula)", "-", yDGV, False)

            Else
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Rechenanweisungen im Datensatz (ParameterCalculationFormula)", "Definition vorhanden!", yDGV, False)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("ParameterCalculationFormula: Formel", Me.xParameterCalculationFormula.GetFormula_PlainText, yDGV, False)
                For Each vLR_Code As String In Me.xParameterCalculationFormula.GetLR_ListReferences.Keys
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("ParameterCalculationFormula: Listenreferenz - Code", vLR_Code, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("ParameterCalculationFormula: Listenreferenz - Listen-Name", Me.xParameterCalculationFormula.GetLR_ListReferences(vLR_Code).GetLR_List_Name, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("ParameterCalculationFormula: Listenreferenz - Listen-Primärschlüssel", Me.xParameterCalculationFormula.GetLR_ListReferences(vLR_Code).GetLR_List_KeyColumnName, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("ParameterCalculationFormula: Listenreferenz - Listen-Wertparameter", Me.xParameterCalculationFormula.GetLR_ListReferences(vLR_Code).GetLR_List_ValueColumnName, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("ParameterCalculationFormula: Listenreferenz - Ausgangstabellen-Parameter", Me.xParameterCalculationFormula.GetLR_ListReferences(vLR_Code).GetLR_SrcTable_KeyColumnName, yDGV, False)
                Next

            End If

            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)

            If Me.xDataRowFunction Is Nothing Then
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Individueller Funktionsaufruf (DataRowFunction)", "-", yDGV, False)

            Else
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Individueller Funktionsaufruf (DataRowFunction)", "Definition vorhanden!", yDGV, False)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("DataRowFunction: Code", Me.xDataRowFunction.GetName, yDGV, False)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("DataRowFunction: Info", Me.xDataRowFunction.Getinfo, yDGV, False)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("DataRowFunction: Vorausgesetzte Zielspalte", Me.xDataRowFunction.GetRequiredTargetColumn, yDGV, False)
                ' The keys of the source-column collection only drive the loop. The shown value is
                ' the column name stored under each key.
                For Each vParameter As String In Me.xDataRowFunction.GetRequiredSourceColumns.Keys
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("DataRowFunction: Vorausgesetzter Parameter", Me.xDataRowFunction.GetRequiredSourceColumns(vParameter), yDGV, False)

                Next

            End If

            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)

            If Me.xKeyFigureConstraintList Is Nothing Then
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Einschränkungen (Constraints)", "-", yDGV, False)

            Else
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Einschränkungen (Constraints)", "Definition vorhanden!", yDGV, False)
                For Each vConstraintCode As String In Me.xKeyFigureConstraintList.GetConstraints_SL.Keys
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Code", vConstraintCode, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Typ", Me.xKeyFigureConstraintList.GetConstraints_SL(vConstraintCode).ConstraintTypeName, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Parameter", Me.xKeyFigureConstraintList.GetConstraints_SL(vConstraintCode).ConstraintColumnName, yDGV, False)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Operator", Me.xKeyFigureConstraintList.GetConstraints_SL(vConstraintCode).ConstraintOperator, yDGV, False)
                    ' Each constraint key is listed by its stored value, not by its collection
                    ' key.
                    For Each vConstraintKey As String In Me.GetKeyFigureConstraintList.GetConstraints_SL(vConstraintCode).ConstraintKeys.Keys
                        keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Schlüssel", Me.GetKeyFigureConstraintList.GetConstraints_SL(vConstraintCode).ConstraintKeys.Item(vConstraintKey), yDGV, False)
                    Next
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

End Class
End Namespace
