' Reads one key-figure value from a sorted list of report values by key. It falls back to a
' caller-supplied default and reports problems through a ByRef error text instead of throwing.
Namespace EVLAREL_KeyFigure
Class Funktionen

    ''' <summary>
    ''' gibt einen Kennzahl wert einer Kennzahl zurück mit Prüfung und Fehlermeldung
    ''' </summary>
    Friend Shared Function GetKeyFigureValue_bySortedList(ByVal yKey As String,
                                               ByRef ySL_Report_keyfigures As SortedList(Of String, Object),
                                               ByVal yDefaultNullValue As Double,
                                               ByRef myError As String) As Object
        ' The default is returned unless the key is non-empty, present and not Double.MinValue;
        ' myError is cleared so it describes only this call.
        GetKeyFigureValue_bySortedList = yDefaultNullValue
        myError = String.Empty
        Try
            ' A Nothing key throws on .Length and is caught below, which yields the default with
            ' myError still empty.
            If yKey.Length > 0 Then
                If ySL_Report_keyfigures.ContainsKey(yKey) Then
                    If Not ySL_Report_keyfigures(yKey) = System.Double.MinValue Then
                        GetKeyFigureValue_bySortedList = ySL_Report_keyfigures(yKey)
                    Else
                        myError &= "Wert der Kennzahl unbekannt (" & yKey & ")." & vbNewLine
                    End If
                Else
                    myError &= "Wert der Kennzahl unbekannt (" & yKey & ")." & vbNewLine
                End If
            Else
                myError &= "Unbekannte Kennzahl (" & yKey & ")." & vbNewLine
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Function

End Class
End Namespace
