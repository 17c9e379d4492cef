' Computes, to the day, the share of a year over which an inventory item is depreciated, from its
' acquisition date and the end date of the assessment period. The constructor names the target
' column tmp_afa_jahresanteil and the single source column datum. The row calculation checks that
' the target column exists, lets Calculator compute the share from the row and the end date text,
' and writes the rounded value back into the row. Calculator reports unreadable input by appending
' to yErrorMessage and returning 0.
Imports TorveTro.EVLAREL_Conn

Namespace EVLAREL_KeyFigure

    Friend Class keyfigure_measured_DataRowFunction_Afa_Jahresteilabschreibung
        Inherits keyfigure_measured_DataRowFunction


        'Kennzahlen-Properties'
        '#########################################################################

        '09.04.09 - Bezeichnung der Datenbanktabelle/Abfrage, aus/in der berechnet wird
        Const xKey As String = "DataRowFuntion: 'Afa-Jahresteilabschreibung' in Tabelle 'Inventar'"
        '09.04.09 - interne Bezeichnung der zu berechnenden Kennzahl; dient als eindeutiger Identifier der Berechn.
        Const xName As String = "keyfigure_measured_DataRowFunction_Afa_Jahresteilabschreibung"

        '09.04.09 - alle relev. Infos inkl. Über Berechnungsmodalitäten...
        Const xInfo As String = "Tagesgenaue Berechnung der Jahresteilabschreibung anhand " & _
                                   "Inventarisierungsdatum und Abrechnungszeitraum-Enddatum"

        'Konstruktor'
        '##########################################################################################
        Public Sub New()
            ' Key, name and info come from the constants above, so every instance describes the
            ' same function.
            MyBase.New(xKey, xName, xInfo)

            '16.10.10 - 'tmp...' Bezeichnung wegen Übernahme AKF
            xRequiredTargetColumn = "tmp_afa_jahresanteil"

            'Benötigte Quellspalten
            With Me.GetRequiredSourceColumns
                .Clear()
                ' Must match xSourceColumn in Calculator, which reads datum directly instead of
                ' using this list.
                .Add("0001", "datum")
            End With


        End Sub

        'Berechnungsfunktion ...
        '##########################################################################################

        'NOT SUPPORTED HERE!
        Protected Overrides Function TryCalculateValue_DataConn(ByRef yDataConn As DCO_access_mdb, ByVal yBewertungsEndDatum As String, ByRef yErrorMessage As String) As Object
            ' Returns Nothing; this function does not calculate at SQL level.
            Dim xResult As Object = Nothing

            Try

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

            End Try

            Return xResult

        End Function

        Protected Overrides Function TryCalculateValue_DataRow(ByRef yDataRow As DataRow, ByVal yBewertungsEndDatum As String, ByRef yErrorMessage As String) As Object
            Dim xResult As Object = Nothing

            Try
                ' A missing target column gives Nothing with no error message, and Calculator is
                ' not called.
                If yDataRow.Table.Columns.Contains(Me.GetRequiredTargetColumn) Then
                    ' Calculator returns 0 on any input problem, so 0 is also written to the row
                    ' in those cases.
                    Dim xNewValue As Double = Calculator(yDataRow, yBewertungsEndDatum, yErrorMessage)
                    yDataRow(Me.GetRequiredTargetColumn) = xNewValue

                    xResult = yDataRow(Me.GetRequiredTargetColumn)
                Else
                    xResult = Nothing

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xResult

        End Function


        'Interne Hilfsfunktionen...
        '##########################################################################################

        Private Function Calculator(ByRef yDataRow As DataRow, _
                                    ByVal yBewertungsDatum As String, _
                                    ByRef yErrorMessage As String) As Double

            Dim xResult As Double = 0

            Try
                '------------------------------------------
                'Deklarationsteil'
                '------------------------------------------
                'Variablen'
                Dim xNullValueFound As Boolean = False
                Dim xSourceColumn As String = "datum"

                Dim xAnschaffungsdatum_jjjjmmtt_txt As String = String.Empty

                Dim xAnschaffungsdatum_txt As String
                Dim xBewertungsEnddatum_txt As String

                Dim xAnschaffungsdatum As DateTime
                Dim xBewertungsEnddatum As DateTime

                Dim xTageImBewertungsjahr As Integer

                Dim xTageAfa As TimeSpan

                Dim xAfaJahresanteil As Double

                '------------------------------------------
                'Ausführungsteil
                '------------------------------------------
                'Quellspalte prüfen
                If Not yDataRow.Table.Columns.Contains(xSourceColumn) Then
                    yErrorMessage &= String.Concat(vbNewLine, _
                                                   "Fehler: DataRowFunction - " & _
                                                   "Spaltenbezeichnung '" & xSourceColumn & "' nicht gefunden.")
                    ' For a missing column, the error text starts on a new line and the share is
                    ' 0.
                    Return xResult
                End If

                'Quellwert1 prüfen...
                If yDataRow.IsNull(xSourceColumn) Then
                    xNullValueFound = True
                Else
                    xNullValueFound = False
                    xAnschaffungsdatum_jjjjmmtt_txt = yDataRow(xSourceColumn).ToString
                End If

                'Abbrechen, wenn ein Quellwert NULL...
                If xNullValueFound Then
                    ' A NULL acquisition date counts as a full year, so the share is 1.
                    xResult = 1
                    Return xResult
                End If

                'Quellwerte OK...
                'Parameter prüfen...
                If (xAnschaffungsdatum_jjjjmmtt_txt.Length >= 8 And _
                    yBewertungsDatum.Length >= 8) Then

                    ' Both texts are read as digits in year, month, day order: "12345678" becomes
                    ' "78.56.1234", and characters after the eighth are ignored.
                    xAnschaffungsdatum_txt = xAnschaffungsdatum_jjjjmmtt_txt.Substring(6, 2) & "." & _
                                                             xAnschaffungsdatum_jjjjmmtt_txt.Substring(4, 2) & "." & _
                                                                 xAnschaffungsdatum_jjjjmmtt_txt.Substring(0, 4)

                    xBewertungsEnddatum_txt = yBewertungsDatum.Substring(6, 2) & "." & _
                                              yBewertungsDatum.Substring(4, 2) & "." & _
                                              yBewertungsDatum.Substring(0, 4)

                    'Konvertierungsfunktionen testen...
                    ' TryParseExact reads the dd.MM.yyyy text independent of the current culture.

                    'Anschaffungsdatum prüfen...
                    If Not DateTime.TryParseExact(xAnschaffungsdatum_txt, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, xAnschaffungsdatum) Then
                        ' Day and month are range-checked by the parse, so "78.56.1234" fails here
                        ' and the result is 0.
                        yErrorMessage &= "DataRowFuntion: 'Afa-Jahresteilabschreibung' in Tabelle 'Inventar': " & _
                                         "Ausgangswert Anschaffungsdatum nicht lesbar!"
                        Return xResult
                    End If

                    'Bewertungsdatum prüfen...
                    If Not DateTime.TryParseExact(xBewertungsEnddatum_txt, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, xBewertungsEnddatum) Then
                        yErrorMessage &= "DataRowFuntion: 'Afa-Jahresteilabschreibung' in Tabelle 'Inventar': " & _
                                         "Ausgangswert Bewertungsdatum nicht lesbar!"
                        Return xResult
                    End If

                Else
                    ' If either text is shorter than eight characters, the calculation ends here
                    ' with 0. A Nothing end date instead throws on Length and ends in the message
                    ' box, also with 0.
                    yErrorMessage &= "DataRowFuntion: 'Afa-Jahresteilabschreibung' in Tabelle 'Inventar': Nicht alle Ausgangswerte erhalten!"
                    Return xResult
                End If

                'Berechnung...
                xTageImBewertungsjahr = 365
                ' The year length comes from the end date's year, not from the acquisition year.
                If DateTime.IsLeapYear(xBewertungsEnddatum.Year) Then
                    xTageImBewertungsjahr = 366
                End If

                xTageAfa = xBewertungsEnddatum - xAnschaffungsdatum

                Dim xAnzahlTageAfa As Integer = xTageAfa.Days
                ' An acquisition after the end date gives 0 days, and one more than a year earlier
                ' is capped at a full year. The share therefore stays between 0 and 1.
                If xAnzahlTageAfa < 0 Then
                    xAnzahlTageAfa = 0
                End If
                If xAnzahlTageAfa > xTageImBewertungsjahr Then
                    xAnzahlTageAfa = xTageImBewertungsjahr
                End If


                xAfaJahresanteil = 0
                If xAnzahlTageAfa > 0 Then
                    ' For 100 days in a 365-day year, 100 / 365 = 0.27397... becomes 0.27 after
                    ' rounding below. In a 366-day year, 366 days give exactly 1.
                    xAfaJahresanteil = xAnzahlTageAfa / xTageImBewertungsjahr
                End If

                ' Math.Round with two digits rounds halfway values to the nearest even digit.
                xResult = Math.Round(xAfaJahresanteil, 2)

            Catch ex As Exception
                ' After an exception the value reached so far is returned, which is 0 unless the
                ' share was already set.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xResult

        End Function


    End Class

End Namespace
