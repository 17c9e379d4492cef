Namespace TalviRio_SQL


    ''' <summary>
    ''' Selector strings that AddpgSqlParam matches in its Select Case. They are Shared fields, not
    ''' constants, so changing one at run time changes which value selects that branch.
    ''' </summary>
    Public Class SqlDataTypes
        ''' <summary>
        ''' Normalerweise zu behandelnder Textwert
        ''' </summary>
        Public Shared postgreSQL_Text As String = "text"

        ''' <summary>
        ''' Ein Textwert, der ohne Anführungszeichen bzw, ohne Quotierung abgelegt wird.
        ''' </summary>
        Public Shared postgreSQL_Text_withoutMarks As String = "textwithoutmarks"

        Public Shared postgreSQL_DateTime As String = "date"
        Public Shared postgreSQL_Integer As String = "integer"
        Public Shared postgreSQL_Numeric As String = "numeric"
    End Class

    ''' <summary>
    ''' Pairs a key with an already formatted SQL literal. AddpgSqlParam passes its collection key
    ''' as the identifier, so the two stay equal there. Both values are fixed after construction.
    ''' </summary>
    Public Class SqlParameter
        Private xSqlIdentifier As String
        Private xValueString As String

        Private Sub New()

        End Sub

        ''' <param name="myValueString"><para>Es muss bereits die formatierte Zeichenkette übergeben worden sein, d.h. Textwerte müssen bereits quotiert und Datumswerte in DB-Formate zerlegt inklusive eigenen Anführungszeichen übergeben worden sein.</para> </param>
        Public Sub New(ByVal mySqlIdentifier As String, ByVal myValueString As String)
            ' Stored unchanged, with no quoting or escaping, so callers outside AddpgSqlParam must
            ' pass a finished literal such as NULL, 42 or quoted text.
            xSqlIdentifier = mySqlIdentifier
            xValueString = myValueString
        End Sub

        Public ReadOnly Property SqlIdentifier As String
            Get
                Return xSqlIdentifier
            End Get
        End Property

        Public ReadOnly Property ValueString As String
            Get
                Return xValueString
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Keeps parameters sorted by key with SortedList's default string comparer, and each key
    ''' appears only once.
    ''' </summary>
    Public Class SqlParamColl
        Inherits SortedList(Of String, SqlParameter)

#Region "Constructor"
        Public Sub New()
            MyBase.New()
        End Sub
#End Region

#Region "Function(s)"
        ''' <summary>
        ''' Fügt der SqlParamColl eines Fachschale einen entsprechenden SqlParameter hinzu. 
        ''' </summary>
        ''' <param name="myBRITELOR_SqlDataType"><para>Als Datentyp sind die Werte der Standard-SqlDataTypes House bzw. Klassenkonstanten von SqlDataTypes zu verwenden:</para>
        ''' <para>SqlDataTypes.postgreSQL_Text => ' wird angefügt, da der Inhalt als Zeichenkette behandelt werden soll.</para>
        ''' <para>SqlDataTypes.postgreSQL_Text_withoutMarks => ' wird NICHT angefügt, da der Inhalt direkt als Text-Wert/Kolonne behandelt werden soll.</para>
        ''' <para>SqlDataTypes.postgreSQL_DateTime =>  Es kann irgendein Objekt übergeben werden, der Inhalt wird vor Erstellung der Sql-Query in eine postgresqlDateCommand formatiert. </para>
        ''' <para>SqlDataTypes.postgreSQL_Numeric => Der Inhalt wird vor Erstellung der Sql-Query in eine postgresql-Zahl formatiert (1.000,00 -> 1000.00). </para></param>
        Friend Function AddpgSqlParam(myKey As String, myValue As Object, myBRITELOR_SqlDataType As String, Optional OverwriteIfNecessary As Boolean = False) As Boolean
            AddpgSqlParam = False
            Try

                ' Nothing becomes the unquoted literal NULL, whatever the data type selector is.
                Dim myValueStr As Object = "NULL"
                If (Not (myValue Is Nothing)) Then
                    ' An empty ToString also becomes NULL rather than an empty quoted string. Text
                    ' made only of spaces is not empty and gets quoted.
                    If myValue.ToString.Length = 0 Then
                        myValueStr = "NULL"
                    Else
                        ' Fallback value: the text in single quotes with each quote doubled, so
                        ' O'Neil becomes 'O''Neil'. It stays the result whenever a branch below
                        ' only shows a message.
                        myValueStr = "'" & myValue.ToString().Replace("'", "''") & "'"
                        Select Case myBRITELOR_SqlDataType
                            Case SqlDataTypes.postgreSQL_Text
                                myValueStr = "'" & myValue.ToString().Replace("'", "''") & "'"

                            Case SqlDataTypes.postgreSQL_Text_withoutMarks
                                ' Inserted verbatim with no escaping, so the caller must supply
                                ' text that is valid at its place in the SQL.
                                myValueStr = myValue.ToString()

                            Case SqlDataTypes.postgreSQL_Numeric
                                Dim checkType As String
                                Dim tmpNm1 As Double

                                ' Types are matched by name only, so Decimal or Integer values
                                ' take the string parsing path below.
                                checkType = myValue.GetType.Name
                                If checkType = GetType(Double).Name OrElse checkType = GetType(Single).Name Then
                                    ' The number is printed with the current culture and any comma
                                    ' is replaced by a period, so 1234.5 printed as 1234,5 under a
                                    ' German culture ends up as 1234.5.
                                    tmpNm1 = CDbl(myValue)
                                    'hier ist die Verwendung von ToString("0.00") nicht zulässig, da dass nur für die Ausgabe in Formularen verwendet werden kann. 
                                    myValueStr = tmpNm1.ToString.Replace(",", ".")
                                ElseIf Double.TryParse(myValue.ToString, tmpNm1) Then
                                    ' Parsing uses the current culture, so under a German culture
                                    ' "1.000,00" yields 1000 and the text 1000.
                                    myValueStr = tmpNm1.ToString.Replace(",", ".")
                                Else
                                    MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                                End If

                            Case SqlDataTypes.postgreSQL_Integer
                                Dim checkType As String
                                Dim tmpNm1 As Int64

                                checkType = myValue.GetType.Name
                                ' Int16, Int32 and Int64 values are widened to Long and printed
                                ' without quotes.
                                If checkType = GetType(Int64).Name OrElse checkType = GetType(Int32).Name OrElse checkType = GetType(Int16).Name OrElse checkType = GetType(Int32).Name OrElse checkType = GetType(Int64).Name Then
                                    tmpNm1 = CLng(myValue)
                                    myValueStr = tmpNm1.ToString
                                ElseIf Long.TryParse(myValue.ToString, tmpNm1) Then
                                    ' Strings must hold a whole number. "17" gives 17, while
                                    ' "12.5" fails to parse and keeps the quoted fallback after
                                    ' the message.
                                    myValueStr = tmpNm1.ToString
                                Else
                                    MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                                End If

                            Case SqlDataTypes.postgreSQL_DateTime
                                Dim checkType As String
                                Dim tmpDate As Date

                                checkType = myValue.GetType.Name
                                ' In VB, Date and DateTime are the same type, so a DateTime value
                                ' matches here. Any other value is parsed from its ToString with
                                ' the current culture.
                                If checkType = GetType(Date).Name OrElse checkType = GetType(DateTime).Name Then
                                    tmpDate = CDate(myValue)
                                    myValueStr = "'" & Format(tmpDate, "yyyy.MM.dd HH:mm:ss") & "'"
                                ElseIf Date.TryParse(myValue.ToString, tmpDate) Then
                                    myValueStr = "'" & Format(tmpDate, "yyyy.MM.dd HH:mm:ss") & "'"
                                Else
                                    MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                                End If

                            Case Else
                                ' An unknown selector only triggers a warning. The quoted, escaped
                                ' fallback is still added.
                                MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                        End Select
                    End If
                End If

                ' If the key exists and OverwriteIfNecessary is set, the old entry is replaced.
                ' Otherwise the user is told, the old entry stays and the function returns False.
                If Me.ContainsKey(myKey) Then
                    If OverwriteIfNecessary Then
                        Me.Remove(myKey)
                    Else
                        MsgBox("Ein SqlParameter konnte nicht angefügt werden, da er keine Rechte zum Überschreiben hatte! Möglicherweise reagiert das Programm nicht richtig!", MsgBoxStyle.Information, "Hinweis")
                    End If
                End If

                If Not Me.ContainsKey(myKey) Then
                    Me.Add(myKey, New SqlParameter(myKey, CStr(myValueStr)))
                    AddpgSqlParam = True
                End If
            Catch ex As Exception
                ' Exceptions, such as one raised for a Nothing key, are shown rather than
                ' rethrown. AddpgSqlParam was set to False at the start and stays False here.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Immutable triple of identifier, name and SQL text, set once through the public constructor.
    ''' </summary>
    Friend Class SqlSyntax

        Private xSyntaxId As String
        Private xSyntaxName As String
        Private xSyntaxCode As String


        Private Sub New()

        End Sub

        Public Sub New(ByVal SyntaxId As String, ByVal SyntaxName As String, ByVal SyntaxCode As String)
            xSyntaxId = SyntaxId
            xSyntaxName = SyntaxName
            xSyntaxCode = SyntaxCode
        End Sub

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

    End Class

    ''' <summary>
    ''' Key-unique, sorted store of SqlSyntax entries that adds nothing beyond SortedList.
    ''' </summary>
    Friend Class SqlSyntaxCollection
        Inherits SortedList(Of String, SqlSyntax)

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

End Namespace
