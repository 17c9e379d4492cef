' Converts between strings and Date, Integer, Double and Boolean values in both directions: it
' parses entered or stored text into typed values and formats typed values back into text. Each
' parser returns a success flag and hands the value back through a ByRef argument. Most failures
' are shown to the user in a message box instead of being thrown to the caller. Dates and times
' use two string layouts: display forms for grid cells ("dd.MM.yyyy", "HH:mm:ss") and compact
' digit forms marked as SQL ("yyyyMMdd", "HHmmss"). The boolean pair uses "-1" and "0", so
' formatted values parse back to the same value.
Namespace EVLAREL_Data
''' <summary>
''' The class has no fields and every function is Shared, so callers use it directly, as in
''' Parser.String_To_Date(text, value).
''' </summary>
Friend Class Parser

#Region " DataGridView Cell"

    ''' <summary>
    ''' wandelt einen String in ein Date-Value um
    ''' </summary>
    Friend Shared Function String_To_Date_DGVCell(ByVal myStr As String, ByRef myDate As Date) As Boolean
        Dim myBool As Boolean = True
        ' Reading Length on a Nothing string throws. The Catch below turns that into a message box
        ' and a False result.
        Try
            'Prüfen
            If myStr.Length > 0 Then
                ' Date.TryParse reads the text with the current culture's date rules, so no fixed
                ' layout is enforced here. On failure it sets myDate to Date.MinValue.
                If Date.TryParse(myStr, myDate) = False Then
                    MsgBox("Fehler beim Umwandeln." & vbCrLf & "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                    Return False
                Else
                    'OK
                    Return True
                End If
            Else
                ' Empty text is rejected with its own message, unlike String_To_Integer and
                ' String_To_Double, which turn empty text into 0.
                MsgBox("Fehler beim Umwandeln des Datentyps." & vbCrLf & "Ursache: Keinen Wert erhalten.", MsgBoxStyle.Exclamation, "Achtung")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End Try

        Return myBool
    End Function

    ''' <summary>
    ''' wandelt einen String in ein Date-Value um
    ''' </summary>
    Friend Shared Function String_To_Time_DGVCell(ByVal myStr As String, ByRef myDate As Date) As Boolean
        Dim myBool As Boolean = True
        Try
            'Prüfen
            If myStr.Length >= 2 Then
                ' Each missing part defaults to "00", so a string holding only hours still gives a
                ' whole time.
                Dim Time_Hours As String = ""
                Dim Time_Minutes As String = ""
                Dim Time_Seconds As String = ""
                Time_Hours = "00"
                Time_Minutes = "00"
                Time_Seconds = "00"
                ' The text is read by fixed positions: hours at 0–1, minutes at 3–4 and seconds at
                ' 6–7, so the characters at indices 2 and 5 are skipped. For example "14:30" gives
                ' 14, 30, 00, while "1430" is too short for minutes and gives 14, 00, 00.
                If myStr.Length >= 2 Then
                    If myStr.Substring(0, 2) IsNot Nothing Then
                        Time_Hours = myStr.Substring(0, 2)
                    End If
                End If
                If myStr.Length >= 5 Then
                    If myStr.Substring(3, 2) IsNot Nothing Then
                        Time_Minutes = myStr.Substring(3, 2)
                    End If
                End If
                If myStr.Length >= 8 Then
                    If myStr.Substring(6, 2) IsNot Nothing Then
                        Time_Seconds = myStr.Substring(6, 2)
                    End If
                End If
                'checken
                If Date.TryParse(Format(Now(), "dd.MM.yyyy") & " " & Time_Hours & ":" & Time_Minutes & ":" & Time_Seconds, myDate) = False Then
                    ' Today's date is put in front, so the result is a full Date on the current
                    ' day: "14:30:00" becomes today at 14:30:00. An out-of-range part such as hour
                    ' "25" makes TryParse fail, and False comes back without a message.
                    Return False
                Else
                    'OK
                End If

            Else
                ' Input shorter than two characters, including empty text, returns False without a
                ' message.
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myBool
    End Function

#End Region

#Region " Date und Time "

    ''' <summary>
    ''' wandelt einen String in ein Date-Value um
    ''' </summary>
    Friend Shared Function String_To_Date(ByVal myStr As String, ByRef myDate As Date) As Boolean
        Dim myBool As Boolean = True
        Try
            'Prüfen
            If myStr.Length > 0 Then
                'checken
                Dim myyyyy As String
                Dim mm As String
                Dim dd As String
                ' A dot selects the display layout written by Date_To_String_DGVCell. Any other
                ' text is read as the compact yyyyMMdd layout written by Date_To_String.
                If myStr.Contains(".") Then
                    'deutsch: dd.MM.yyyy
                    myyyyy = Date.MinValue.Year.ToString
                    ' Defaults come from Date.MinValue (year 1, month 1, day 1), so each absent
                    ' part becomes 1. For example "24.12" is rebuilt as "1.12.24".
                    mm = Date.MinValue.Month.ToString
                    dd = Date.MinValue.Day.ToString
                    ' Each part is taken from between the dots, if present. For example,
                    ' "24.12.2023" gives year "2023", month "12" and day "24".
                    Dim myParts As String() = myStr.Split("."c)
                    If myParts.Length >= 3 AndAlso myParts(2).Length > 0 Then
                        myyyyy = myParts(2)
                        ' Anything past four characters in the year part is cut off, so "2023
                        ' 10:00" keeps "2023".
                        If myyyyy.Length > 4 Then
                            myyyyy = myyyyy.Substring(0, 4)
                        End If
                        ' A one- or two-digit year is widened with the current calendar's
                        ' two-digit-year rule. A non-numeric short part makes CInt throw, which
                        ' ends in the Catch with a message and False.
                        If myyyyy.Length <= 2 Then
                            myyyyy = System.Globalization.CultureInfo.CurrentCulture.Calendar.ToFourDigitYear(CInt(myyyyy)).ToString
                        End If
                    End If
                    If myParts.Length >= 2 AndAlso myParts(1).Length > 0 Then
                        mm = myParts(1)
                    End If
                    ' Split always gives at least one element, so part 0 needs no length check. A
                    ' leading dot leaves it empty, and the day stays 1.
                    If myParts(0).Length > 0 Then
                        dd = myParts(0)
                    End If

                    ' The parts are joined again year first with dots, as in "2023.12.24", and
                    ' Date.TryParse reads that under the current culture.
                    If Date.TryParse(myyyyy & "." & mm & "." & dd, myDate) = False Then
                        MsgBox("Fehler beim Umwandeln." & vbCrLf & "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                        Return False
                    Else
                        'OK
                    End If

                Else
                    'deutsch: yyyyMMdd
                    myyyyy = Date.MinValue.Year.ToString
                    mm = Date.MinValue.Month.ToString
                    dd = Date.MinValue.Day.ToString
                    ' Positions are fixed: year at 0–3, month at 4–5, day at 6–7. "20231224" gives
                    ' "2023.12.24", while "202312" keeps day 1 and gives "2023.12.1". Characters
                    ' after position 7 are ignored.
                    If myStr.Length >= 4 Then
                        If myStr.Substring(0, 4) IsNot Nothing Then
                            myyyyy = myStr.Substring(0, 4)
                        End If
                    End If
                    If myStr.Length >= 6 Then
                        If myStr.Substring(4, 2) IsNot Nothing Then
                            mm = myStr.Substring(4, 2)
                        End If
                    End If
                    If myStr.Length >= 8 Then
                        If myStr.Substring(6, 2) IsNot Nothing Then
                            dd = myStr.Substring(6, 2)
                        End If
                    End If
                    If Date.TryParse(myyyyy & "." & mm & "." & dd, myDate) = False Then
                        MsgBox("Fehler beim Umwandeln." & vbCrLf & "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                        Return False
                    Else
                        'oK
                    End If

                End If
            Else
                ' Empty text is rejected here as well, with the same message as
                ' String_To_Date_DGVCell.
                MsgBox("Fehler beim Umwandeln des Datentyps." & vbCrLf & "Ursache: Keinen Wert erhalten.", MsgBoxStyle.Exclamation, "Achtung")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End Try

        Return myBool
    End Function

    ''' <summary>
    ''' wandelt einen String in ein Date-Value um
    ''' </summary>
    Friend Shared Function String_To_Time(ByVal myStr As String, ByRef myDate As Date) As Boolean
        Dim myBool As Boolean = True
        Try
            'Prüfen
            If myStr.Length >= 2 Then
                Dim Time_Hours As String = ""
                Dim Time_Minutes As String = ""
                Dim Time_Seconds As String = ""
                Time_Hours = "00"
                Time_Minutes = "00"
                Time_Seconds = "00"
                ' This uses the same fixed-position layout as String_To_Time_DGVCell. Those
                ' positions match the "HH:mm:ss" text written by Time_To_String_DGVCell.
                If myStr.Length >= 2 Then
                    If myStr.Substring(0, 2) IsNot Nothing Then
                        Time_Hours = myStr.Substring(0, 2)
                    End If
                End If
                If myStr.Length >= 5 Then
                    If myStr.Substring(3, 2) IsNot Nothing Then
                        Time_Minutes = myStr.Substring(3, 2)
                    End If
                End If
                If myStr.Length >= 8 Then
                    If myStr.Substring(6, 2) IsNot Nothing Then
                        Time_Seconds = myStr.Substring(6, 2)
                    End If
                End If
                'checken
                If Date.TryParse(Format(Now(), "dd.MM.yyyy") & " " & Time_Hours & ":" & Time_Minutes & ":" & Time_Seconds, myDate) = False Then
                    Return False
                Else
                    'OK
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myBool
    End Function

#Region " DataGridView Cell"

    ''' <summary>
    ''' wandelt ein Date in einen String um
    ''' </summary>
    ''' <remarks>Dispay Format</remarks>
    Friend Shared Function Date_To_String_DGVCell(ByVal myDate As Date, ByRef myStr As String) As Boolean
        Dim myBool As Boolean = True
        ' The dd.MM.yyyy form written here is the one the dotted branch of String_To_Date splits
        ' back into day, month and year.
        Try
            'Prüfen
            myStr = Format(myDate, "dd.MM.yyyy")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myBool
    End Function

    ''' <summary>
    ''' wandelt ein Date in einen String um
    ''' </summary>
    ''' <remarks>Dispay Format</remarks>
    Friend Shared Function Time_To_String_DGVCell(ByVal myDate As Date, ByRef myStr As String) As Boolean
        Dim myBool As Boolean = True
        ' HH is the 24-hour clock, so 2:30 pm becomes "14:30:00", which matches the positions
        ' String_To_Time reads.
        Try
            'Prüfen
            myStr = Format(myDate, "HH:mm:ss")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myBool
    End Function

    ''' <summary>
    ''' wandelt ein Date in einen String um
    ''' </summary>
    ''' <remarks>Dispay Format</remarks>
    Friend Shared Function Time_To_String_DGVCell(ByVal myDate As Date) As String
        ' This overload returns the text directly. If formatting fails, the empty string comes
        ' back.
        Dim myStr As String = String.Empty
        Try
            'Prüfen
            myStr = Format(myDate, "HH:mm:ss")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return myStr
        End Try
        Return myStr
    End Function

#End Region

    ''' <summary>
    ''' wandelt ein Date in einen String um
    ''' </summary>
    ''' <remarks>SQL Format</remarks>
    Friend Shared Function Date_To_String(ByVal myDate As Date, ByRef myStr As String) As Boolean
        Dim myBool As Boolean = True
        ' The compact yyyyMMdd form, such as "20231224", is what the branch of String_To_Date
        ' without dots takes apart.
        Try
            'Prüfen
            myStr = Format(myDate, "yyyyMMdd")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myBool
    End Function

    ''' <summary>
    ''' wandelt ein Date in einen String um
    ''' </summary>
    ''' <remarks>SQL Format</remarks>
    Friend Shared Function Time_To_String(ByVal myDate As Date, ByRef myStr As String) As Boolean
        Dim myBool As Boolean = True
        ' The result is six digits with no separators, so 14:30:05 becomes "143005".
        Try
            'Prüfen
            myStr = Format(myDate, "HHmmss")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myBool
    End Function

    ''' <summary>
    ''' wandelt ein Date in einen String um
    ''' </summary>
    ''' <remarks>SQL Format</remarks>
    Friend Shared Function Time_To_String(ByVal myDate As Date) As String
        ' This works like the ByRef overload above but returns the text, or the empty string if
        ' formatting fails.
        Dim myStr As String = String.Empty
        Try
            'Prüfen
            myStr = Format(myDate, "HHmmss")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return myStr
        End Try
        Return myStr
    End Function

#End Region

#Region " Integer "

    Friend Shared Function String_To_Integer(ByVal myStr As String, ByRef myInt As Integer) As Boolean
        Dim myBool As Boolean = True
        Try
            ' Empty text counts as zero and succeeds, so a blank cell becomes 0 instead of an
            ' error.
            If myStr.Length > 0 Then
                'Try to parse the string. 
                If Integer.TryParse(myStr, myInt) = False Then
                    ' Integer.TryParse uses the current culture and sets myInt to 0 when it fails,
                    ' for example on "12.5" or on a value outside Integer range such as
                    ' "3000000000".
                    MsgBox("Fehler beim Umwandeln." & vbCrLf & "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                    Return False
                Else
                    'ok
                End If
            Else
                myInt = 0
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End Try

        Return myBool
    End Function

    Friend Shared Function Integer_To_String(ByVal myInt As Integer, ByRef myStr As String) As Boolean
        Dim myBool As Boolean = True
        Try
            ' Default formatting adds no group separators, so String_To_Integer can read the text
            ' back.
            myStr = myInt.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myBool
    End Function

#End Region

#Region " Double "

    Friend Shared Function String_To_Double(ByVal myStr As String, ByRef myDbl As Double) As Boolean
        Dim myBool As Boolean = True
        Try
            ' As with integers, empty text gives 0 and a True result.
            If myStr.Length > 0 Then
                'Try to parse the string. 
                If Double.TryParse(myStr, myDbl) = False Then
                    ' Double.TryParse follows the current culture's decimal and group separators,
                    ' so text such as "1.5" or "1,5" may be read differently depending on the
                    ' machine's settings.
                    MsgBox("Fehler beim Umwandeln." & vbCrLf & "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                    Return False
                Else
                    'ok
                End If
            Else
                myBool = True
                myDbl = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myBool
    End Function

    Friend Shared Function Double_To_String(ByVal myDbl As Double, ByRef myStr As String) As Boolean
        Dim myBool As Boolean = True
        Try
            ' Formatting uses the current culture, the same one String_To_Double parses with, so
            ' the decimal separator written here is the one it expects on the same machine.
            myStr = myDbl.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myBool
    End Function

    Friend Shared Function Double_To_String(ByVal myDbl As Double) As String
        Dim myStr As String = String.Empty
        Try
            myStr = myDbl.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return myStr
        End Try

        Return myStr
    End Function

#End Region

#Region " Bool "

    Friend Shared Function String_To_Bool(ByVal myStr As String, ByRef myBool As Boolean) As Boolean
        Dim myresult As Boolean = False
        Try
            'prüfen
            If myStr.Length > 0 Then
                'bool-String
                Select Case myStr

                    Case "-1"
                        myBool = True
                        myresult = True
                    Case "0"
                        myBool = False
                        myresult = True

                    Case "true"
                        myBool = True
                        myresult = True
                    Case "True"
                        myBool = True
                        myresult = True
                    Case "TRUE"
                        myBool = True
                        myresult = True
                    Case "false"
                        myBool = False
                        myresult = True
                    Case "False"
                        myBool = False
                        myresult = True
                    Case "FALSE"
                        myBool = False
                        myresult = True

                    Case Boolean.TrueString
                        myBool = True
                        myresult = True
                    Case Boolean.FalseString
                        myBool = False
                        myresult = True
                    Case Else
                        ' Any other text, such as "1" or "yes", shows a message. Exit Function
                        ' then returns the function's default value False and leaves myBool
                        ' unchanged.
                        MsgBox("Fehler beim Umwandeln." & vbCrLf & "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                        Exit Function

                End Select
            Else
                ' Empty text is rejected with a message and False, and myBool keeps whatever value
                ' the caller passed in.
                MsgBox("Fehler beim Umwandeln des Datentyps." & vbCrLf & "Ursache: Keinen Wert erhalten.", MsgBoxStyle.Exclamation, "Achtung")
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myresult
    End Function

    Friend Shared Function Bool_To_String(ByVal myBool As Boolean, ByRef myStr As String) As Boolean
        Dim myresult As Boolean = False
        Try
            'Konvertieren
            myStr = Bool_To_String(myBool)
            If myStr.Length > 0 Then
                myresult = True
            Else
                'false
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myresult
    End Function

    Friend Shared Function Bool_To_String(ByVal myBool As Boolean) As String
        Dim myStr As String = String.Empty
        Try
            'bool-String
            Select Case myBool
                Case False
                    myStr = "0"
                Case True
                    myStr = "-1"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

        Return myStr
    End Function


#End Region

End Class
End Namespace
