Namespace EVLAREL_SQL
''' <summary> 
''' Neuer Datentyp für die SQL-Parameter 
''' </summary> 
''' <remarks></remarks> 
Public Class SqlDataTypes
    Public Shared postgreSQL_Text As String = "text"
    Public Shared postgreSQL_Text_withoutMarks As String = "textwithoutmarks"
    Public Shared postgreSQL_DateTime As String = "date"
    Public Shared postgreSQL_Integer As String = "integer"
    Public Shared postgreSQL_Numeric As String = "numeric"
End Class

''' <summary>
''' Class for SqlParamColl
''' </summary>
''' <remarks></remarks>
Public Class SqlParameter

#Region "ClassVariables"

    Private xSqlIdentifier As String
    Private xValueString As String

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Erlaubter Konstruktor
    ''' </summary>
    ''' <param name="mySqlIdentifier"></param>
    ''' <param name="myValueString"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal mySqlIdentifier As String, ByVal myValueString As String)
        xSqlIdentifier = mySqlIdentifier
        xValueString = myValueString
    End Sub

    ''' <summary>
    ''' Verbotener Konstruktor
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()

    End Sub

#End Region

#Region "ClassPropertys"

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

#End Region

End Class

''' <summary> 
''' Parametersammlung - i.B. zur Übergabe eines Pg-Parameter-Array 
''' Die in <see cref="TorveTro.EVLAREL_SQL.SqlParameter"/> gespeicherten Eigenschaften
''' werden für eine SQL-Abfrage an die Datenbank weitergeleitet.
''' </summary> 
''' <remarks></remarks> 
Public Class SqlParamColl
    Inherits SortedList(Of String, SqlParameter)

    ''' <summary> 
    ''' Standardkonstruktor 
    ''' </summary> 
    ''' <remarks></remarks> 
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary> 
    ''' Einen Parameter hinzufügen 
    ''' </summary> 
    ''' <param name="myKey">Der Key des Sql-Wertes</param> 
    ''' <param name="myValue">Der Wert, der angefügt werden soll</param> 
    ''' <param name="myBRITELOR_SqlDataType">Der Datentyp für das Statement - Aufzählung als möglicher Übergabewert existiert</param> 
    ''' <param name="OverwriteIfNecessary">Falls der Key schon im Statement vorhanden ist, soll der alte entfernt werden? (Vorgabewert: False)</param> 
    ''' <returns>True bei Erfolg, false bei Misserfolg</returns> 
    ''' <remarks></remarks> 
    Friend Function AddpgSqlParam(ByVal myKey As String, _
                           ByVal myValue As Object, _
                           ByVal myBRITELOR_SqlDataType As String, _
                           Optional ByVal OverwriteIfNecessary As Boolean = False) As Boolean
        Dim KeyAdded As Boolean = False
        Dim SqlValue As Object

        Try
            'Die Parameter werden später in das Statement eingefügt. Für das 1. Anlegen eine Konstante,
            'die wie ein Null-Wert aussieht. (Um später nicht zusätzlich auf Empty zu fragen.)
            SqlValue = "NULL"

            'Den Wert auswerten und formatieren 
            If Not myValue Is Nothing Then
                ' Falls der Wert ein leerer String ist, keine Konvertierung, sondern auch SqlNull 
                If myValue.ToString.Length = 0 Then
                    SqlValue = "NULL"
                Else
                    SqlValue = "'" & myValue.ToString.Replace("'", "''") & "'"


                    Select Case myBRITELOR_SqlDataType
                        'Zunächst für Text überprüfen
                        Case SqlDataTypes.postgreSQL_Text
                            'mit SingleQuote (')umschliessen.
                            '- und Stringbegrenzer duplizieren
                            SqlValue = "'" & myValue.ToString.Replace("'", "''") & "'"

                        Case SqlDataTypes.postgreSQL_Text_withoutMarks
                            'ohne SingleQote (')umschliessen.
                            SqlValue = myValue.ToString

                        Case SqlDataTypes.postgreSQL_Numeric
                            Dim typeName As String = myValue.GetType.Name
                            If typeName = GetType(Double).Name OrElse _
                                                                        typeName = GetType(Single).Name Then
                                Dim nummerWert As Double = CDbl(myValue)
                                SqlValue = nummerWert.ToString.Replace(",", ".")
                            Else
                                'alle anderen Typen per TryParse als Double überprüfen
                                Dim nummerWert As Double
                                If Double.TryParse(myValue.ToString, nummerWert) Then
                                    SqlValue = nummerWert.ToString.Replace(",", ".")
                                Else
                                    MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". " & _
                                            "Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                                End If
                            End If

                        Case SqlDataTypes.postgreSQL_Integer
                            Dim typeName As String = myValue.GetType.Name
                            If typeName = GetType(Int64).Name OrElse _
                                typeName = GetType(Int32).Name OrElse _
                                typeName = GetType(Int16).Name OrElse _
                                typeName = GetType(Integer).Name OrElse _
                                typeName = GetType(Long).Name Then
                                Dim IntValue As Long = CLng(myValue)
                                SqlValue = IntValue.ToString
                            Else
                                'anderer Typ -> per tryAnalyse ermitteln
                                Dim Result As Long
                                If Long.TryParse(myValue.ToString, Result) Then
                                    SqlValue = Result.ToString
                                Else
                                    MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". " & _
                                            "Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                                End If
                            End If

                        Case SqlDataTypes.postgreSQL_DateTime
                            'Datumswerte
                            'Falls es ein Datumswert ist
                            'kein spezielles Format -> Bei PostgreSQL-Datumswerten kann man einfach ein ISO-Format 
                            'YYYY.MM.DD HH:MM:SS verwenden und braucht nicht das Format der einzelnen Tabelle abfragen!
                            Dim typeName As String = myValue.GetType.Name
                            If typeName = GetType(Date).Name OrElse _
                                typeName = GetType(DateTime).Name Then
                                Dim dateValue As Date = CDate(myValue)
                                SqlValue = "'" & Format(dateValue, "yyyy.MM.dd HH:mm:ss") & "'"
                            Else
                                'string behandeln
                                Dim dateValue As Date
                                If Date.TryParse(myValue.ToString, dateValue) Then
                                    SqlValue = "'" & Format(dateValue, "yyyy.MM.dd HH:mm:ss") & "'"
                                Else
                                    MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". " & _
                                            "Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                                End If
                            End If

                        Case Else
                            'Datentyp unbekannt
                            MsgBox("Unbekannten Datentyp für die Formatierung in ein PgSQL-Wert erhalten: " & myBRITELOR_SqlDataType & ". " & _
                                    "Dies kann Fehler verursachen!", MsgBoxStyle.Information, "Hinweis")
                    End Select
                End If
            End If

            If ContainsKey(myKey) Then
                'Der Key ist schon enthalten 
                If OverwriteIfNecessary Then
                    'overwrite 
                    Remove(myKey)
                Else 'Falls nicht Überschreiben, dann kann sich aber auch Errechnung 
                    '"NULL"-Wert nicht eintragen - es wird aber auch Null nicht erneut eingetragen, da der Wert des 
                    'Keys schon da sein muss (s.u.) 
                    MsgBox("Ein SqlParameter konnte nicht angefügt werden, da er keine Rechte zum Überschreiben hatte! Möglicherweise reagiert das Programm nicht richtig!", MsgBoxStyle.Information, "Hinweis")
                End If
            End If

            If Not ContainsKey(myKey) Then
                Add(myKey, New SqlParameter(myKey, CStr(SqlValue)))
                KeyAdded = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return KeyAdded
    End Function

End Class
End Namespace
