' Converts strings to and from Date, Integer, Double and Boolean values, and declares a list-item
' value object that forwards its settings to DataValueObject. Each Parser function is Shared and
' keeps no state: most take the input ByVal, hand the converted value back through a ByRef
' argument and return a Boolean success flag. Dates and times use two string layouts: the DGVCell
' writers produce dd.MM.yyyy and HH:mm:ss, and the others produce the compact yyyyMMdd and HHmmss.
' The readers slice the same character positions the writers produce. Most failures are reported
' to the user through German message boxes instead of being thrown to the caller.
Namespace myData
''' <summary>
''' List-item column description that adds no members of its own and exists only through its
''' constructor.
''' </summary>
Friend Class DVO_ListItem
    Inherits DataValueObject

    Public Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Int32, ByVal myDatatype_Source As Type, ByVal myDatatype_GUI As Type, ByVal myNotNull As Boolean, Optional ByVal myAutoIncrement As Boolean = False, Optional ByVal mySaveInSingleFarmFile As Boolean = True)
        ' Forwards every argument unchanged except the second base parameter, which is fixed to an
        ' empty string, so callers of this type cannot set it.
        MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, mySaveInSingleFarmFile)

    End Sub
End Class
Friend Class Parser
    ' ---------------------------------------------------------------------------
    '   DATA TYPE CONVERSION
    ' ---------------------------------------------------------------------------
    Friend Shared Function String_To_Date_DGVCell(ByVal myStr As String, ByRef myDate As Date) As Boolean                        ' DD.MM.YYYY hh:mm:ss
        ' Accepts any text that Date.TryParse understands under the current culture. On success it
        ' returns True with myDate set; otherwise it shows a warning and returns False.
        Dim result As Boolean = True                                                                                            ' DD.MM.YYYY hh:mm:ss
        Try
            ' An empty string counts as an error here, unlike String_To_Integer and
            ' String_To_Double, which turn empty input into zero. A Nothing string fails at Length
            ' and lands in the Catch, which also returns False.
            If myStr.Length > 0 Then
                If Date.TryParse(myStr, myDate) = False Then
                    MsgBox("Fehler beim Umwandeln." + vbNewLine + "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                    result = False
                    Exit Function
                End If
            Else
                MsgBox("Fehler beim Umwandeln des Datentyps." + vbNewLine + "Ursache: Keinen Wert erhalten.", MsgBoxStyle.Exclamation, "Achtung")
                result = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            result = False
        End Try
        Return result
    End Function                                                                                            ' DD.MM.YYYY hh:mm:ss
    ''' <summary>
    ''' Builds a time from fixed character positions, expecting hh:mm:ss with separators at indices
    ''' 2 and 5. Minutes and seconds that are not present default to 00.
    ''' </summary>
    Friend Shared Function String_To_Time_DGVCell(ByVal myStr As String, ByRef myDate As Date) As Boolean                        ' hh:mm:ss
        Dim result As Boolean = True
        Try
            ' Strings shorter than two characters return False without any message.
            If myStr.Length >= 2 Then
                ' INPUT----
                Dim hh As String = "00"
                Dim mm As String = "00"
                Dim ss As String = "00"
                ' PROCESSING-
                If myStr.Length >= 2 Then
                    If Not myStr.Substring(0, 2) Is Nothing Then
                        hh = myStr.Substring(0, 2)
                    End If
                End If
                ' Length 5 covers hh:mm, so 14:30 yields mm 30 and leaves ss at 00.
                If myStr.Length >= 5 Then
                    If Not myStr.Substring(3, 2) Is Nothing Then
                        mm = myStr.Substring(3, 2)
                    End If
                End If
                If myStr.Length >= 8 Then
                    If Not myStr.Substring(6, 2) Is Nothing Then
                        ss = myStr.Substring(6, 2)
                    End If
                End If
                ' FINALLY COMPILE DATE----------------------------------------- hh:mm:ss
                Dim timeStr As String = Format(Now, "dd.MM.yyyy") + " " + hh + ":" + mm + ":" + ss
                If Date.TryParse(timeStr, myDate) = False Then
                    result = False
                    Exit Function
                End If

            Else
                result = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Reads either a dotted dd.MM.yyyy string, as Date_To_String_DGVCell writes it, or an undotted
    ''' yyyyMMdd string, as Date_To_String writes it. Both are reassembled year first as yyyy.MM.dd
    ''' before parsing.
    ''' </summary>
    Friend Shared Function String_To_Date(ByVal myStr As String, ByRef myDate As Date) As Boolean                               ' YYYY.MM.DD
        Dim result As Boolean = True                                                                                            ' YYYY.MM.DD
        Try
            If myStr.Length > 0 Then
                If myStr.Contains(".") = True Then
                    ' INPUT----
                    Dim yyyy As String = Date.MinValue.Year.ToString
                    Dim mm As String = Date.MinValue.Month.ToString
                    Dim dd As String = Date.MinValue.Day.ToString
                    ' PROCESSING-
                    If myStr.Length >= 2 Then
                        ' Dotted input is sliced by position: day at 0 and 1, month at 3 and 4,
                        ' and year at 6 through 9, which are the positions of dd.MM.yyyy.
                        If Not myStr.Substring(6, 4) Is Nothing Then
                            yyyy = myStr.Substring(6, 4)
                        End If
                    End If
                    If myStr.Length >= 6 Then
                        If Not myStr.Substring(3, 2) Is Nothing Then
                            mm = myStr.Substring(3, 2)
                        End If
                    End If
                    If myStr.Length >= 8 Then
                        If Not myStr.Substring(0, 2) Is Nothing Then
                            dd = myStr.Substring(0, 2)
                        End If
                    End If
                    ' FINALLY COMPILE DATE----------------------------------------- YYYY.MM.DD
                    Dim dateStr As String = yyyy + "." + mm + "." + dd
                    ' A combination that forms no valid date, such as month 13, makes TryParse
                    ' fail and shows a warning.
                    If Date.TryParse(dateStr, myDate) = False Then
                        MsgBox("Fehler beim Umwandeln." + vbNewLine + "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                        result = False
                        Exit Function
                    End If
                Else
                    ' INPUT -----------------------------------------------------
                    Dim yyyy As String = Date.MinValue.Year.ToString
                    Dim mm As String = Date.MinValue.Month.ToString
                    Dim dd As String = Date.MinValue.Day.ToString
                    ' PROCESSING ------------------------------------------------
                    If myStr.Length >= 4 Then
                        If Not myStr.Substring(0, 4) Is Nothing Then
                            yyyy = myStr.Substring(0, 4)
                        End If
                    End If
                    If myStr.Length >= 6 Then
                        If Not myStr.Substring(4, 2) Is Nothing Then
                            mm = myStr.Substring(4, 2)
                        End If
                    End If
                    If myStr.Length >= 8 Then
                        If Not myStr.Substring(6, 2) Is Nothing Then
                            dd = myStr.Substring(6, 2)
                        End If
                    End If
                    ' FINALLY COMPILE DATE---------------------------------------- YYYY.MM.DD
                    Dim dateStr As String = yyyy + "." + mm + "." + dd
                    If Date.TryParse(dateStr, myDate) = False Then
                        MsgBox("Fehler beim Umwandeln." + vbNewLine + "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                        result = False
                        Exit Function
                    End If
                End If
            Else
                MsgBox("Fehler beim Umwandeln des Datentyps." + vbNewLine + "Ursache: Keinen Wert erhalten.", MsgBoxStyle.Exclamation, "Achtung")
                result = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            result = False
        End Try
        Return result
    End Function                                                                                            ' YYYY.MM.DD
    ''' <summary>
    ''' Uses the same fixed-position slicing as String_To_Time_DGVCell, with an extra first step
    ''' that expands the compact HHmmss form.
    ''' </summary>
    Friend Shared Function String_To_Time(ByVal myStr As String, ByRef myDate As Date) As Boolean                               ' hh:mm:ss
        Dim result As Boolean = True
        Try
            ' The stored form HHmmss, as Time_To_String writes it, is read like hh:mm:ss.
            If myStr.Length = 6 AndAlso Not myStr.Contains(":") Then myStr = myStr.Substring(0, 2) & ":" & myStr.Substring(2, 2) & ":" & myStr.Substring(4, 2)
            ' Example: 143005 has already been expanded to 14:30:05, which the slices below split
            ' into hh 14, mm 30 and ss 05.
            If myStr.Length >= 2 Then
                ' INPUT----
                Dim hh As String = "00"
                Dim mm As String = "00"
                Dim ss As String = "00"
                ' PROCESSING-
                If myStr.Length >= 2 Then
                    If Not myStr.Substring(0, 2) Is Nothing Then
                        hh = myStr.Substring(0, 2)
                    End If
                End If
                If myStr.Length >= 5 Then
                    If Not myStr.Substring(3, 2) Is Nothing Then
                        mm = myStr.Substring(3, 2)
                    End If
                End If
                If myStr.Length >= 8 Then
                    If Not myStr.Substring(6, 2) Is Nothing Then
                        ss = myStr.Substring(6, 2)
                    End If
                End If
                ' FINALLY COMPILE DATE----------------------------------------- hh:mm:ss
                Dim timeStr As String = Format(Now, "dd.MM.yyyy") + " " + hh + ":" + mm + ":" + ss
                If Date.TryParse(timeStr, myDate) = False Then
                    result = False
                    Exit Function
                End If

            Else
                ' Under two characters there is nothing to read, so False is returned silently.
                result = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' ---------------------------------------------------------------------------
    '   DATA TYPE CONVERSION
    ' ---------------------------------------------------------------------------
    ' Date --> String
    Friend Shared Function Date_To_String_DGVCell(ByVal myDate As Date, ByRef myStr As String) As Boolean
        ' Writes the day-first layout whose positions the dotted branch of String_To_Date slices
        ' back apart. The flag is True in every path.
        Dim result As Boolean = True
        Try
            myStr = Format(myDate, "dd.MM.yyyy")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' Time --> String
    Friend Shared Function Time_To_String_DGVCell(ByVal myDate As Date, ByRef myStr As String) As Boolean
        ' Produces the colon-separated layout that the two time readers slice at indices 0, 3 and
        ' 6. The 24-hour HH pattern writes afternoon hours as 13 to 23.
        Dim result As Boolean = True
        Try
            myStr = Format(myDate, "HH:mm:ss")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Overload that returns the text directly for callers that need no success flag. It uses the
    ''' same HH:mm:ss layout and returns an empty string if formatting fails.
    ''' </summary>
    Friend Shared Function Time_To_String_DGVCell(ByVal myDate As Date) As String
        Dim result As String = String.Empty
        Try
            result = Format(myDate, "HH:mm:ss")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' Date --> String
    Friend Shared Function Date_To_String(ByVal myDate As Date, ByRef myStr As String) As Boolean
        ' Writes the compact eight-digit yyyyMMdd form that the undotted branch of String_To_Date
        ' reads.
        Dim result As Boolean = True
        Try
            myStr = Format(myDate, "yyyyMMdd")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' Time --> String
    Friend Shared Function Time_To_String(ByVal myDate As Date, ByRef myStr As String) As Boolean
        ' Writes the compact six-digit HHmmss form that String_To_Time expands back to hh:mm:ss;
        ' for 14:30:05 it writes 143005.
        Dim result As Boolean = True
        Try
            myStr = Format(myDate, "HHmmss")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Returns the same HHmmss text as the ByRef overload; on failure the empty string is returned.
    ''' </summary>
    Friend Shared Function Time_To_String(ByVal myDate As Date) As String
        Dim result As String = String.Empty
        Try
            result = Format(myDate, "HHmmss")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function

    ' String --> Integer 
    Friend Shared Function String_To_Integer(ByVal myStr As String, ByRef myInt As Integer) As Boolean
        ' Empty input is accepted as zero and returns True. Text that Int32.TryParse rejects,
        ' including numbers outside the Int32 range, shows a warning and returns False.
        Dim result As Boolean = True
        Try
            If (myStr.Length > 0) Then
                If Int32.TryParse(myStr, myInt) = False Then
                    MsgBox("Fehler beim Umwandeln." + vbNewLine + "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                    result = False
                    Exit Function
                End If
            Else
                myInt = 0
                result = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            result = False
        End Try
        Return result
    End Function
    ' Integer -->> String
    Friend Shared Function Integer_To_String(ByVal myInt As Integer, ByRef myStr As String) As Boolean
        ' ToString formats with the current culture, and the flag is True in every path.
        Dim result As Boolean = True
        Try

            myStr = myInt.ToString


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' String --> Double
    Friend Shared Function String_To_Double(ByVal myStr As String, ByRef myDbl As Double) As Boolean
        ' Parses with Double.TryParse under the current culture, so the expected decimal separator
        ' is that culture's. Empty input becomes 0.0 and returns True.
        Dim result As Boolean = True
        Try
            If myStr.Length > 0 Then
                If Double.TryParse(myStr, myDbl) = False Then
                    MsgBox("Fehler beim Umwandeln." + vbNewLine + "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                    result = False
                    Exit Function
                End If

            Else
                result = True
                myDbl = 0.0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' Double --> String
    Friend Shared Function Double_To_String(ByVal myDbl As Double, ByRef myStr As String) As Boolean
        ' ToString writes the current culture's decimal separator, which String_To_Double reads
        ' back when it runs under the same culture.
        Dim result As Boolean = True
        Try
            myStr = myDbl.ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' String --> Boolean
    Friend Shared Function String_To_Bool(ByVal myStr As String, ByRef myBool As Boolean) As Boolean
        ' The flag starts False so that only a recognised token sets it to True. Unrecognised text
        ' leaves myBool untouched and returns False after a warning.
        Dim result As Boolean = False
        Try
            If myStr.Length > 0 Then
                ' The accepted tokens are -1 and 0, as Bool_To_String writes them, plus the listed
                ' spellings of true and false.
                Select Case myStr
                    Case "-1"
                        myBool = True
                        result = True
                    Case "0"
                        myBool = False
                        result = True

                    Case "true"
                        myBool = True
                        result = True
                    Case "True"
                        myBool = True
                        result = True
                    Case "TRUE"
                        myBool = True
                        result = True

                    Case "false"
                        myBool = False
                        result = True
                    Case "False"
                        myBool = False
                        result = True
                    Case "FALSE"
                        myBool = False
                        result = True

                    ' Boolean.TrueString and Boolean.FalseString are True and False, so these
                    ' cases match the same text as the cases above, and Select Case takes the
                    ' first case that matches.
                    Case Boolean.TrueString
                        myBool = True
                        result = True
                    Case Boolean.FalseString
                        myBool = False
                        result = True

                    Case Else
                        MsgBox("Fehler beim Umwandeln." + vbNewLine + "Ursache: Ausgangs-Format unbekannt.", MsgBoxStyle.Exclamation, "Achtung")
                        Exit Function
                End Select
            Else
                ' Empty input cannot be read as either value, so it is reported and returns False.
                MsgBox("Fehler beim Umwandeln des Datentyps." + vbNewLine + "Ursache: Keinen Wert erhalten.", MsgBoxStyle.Exclamation, "Achtung")
                result = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    ' Bool --> String
    Friend Shared Function Bool_To_String(ByVal myBool As Boolean, ByRef myStr As String) As Boolean
        ' Delegates to the single-argument overload and reports success only when that overload
        ' produced text.
        Dim result As Boolean = False
        Try
            myStr = Bool_To_String(myBool)
            If myStr.Length > 0 Then
                result = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function
    Friend Shared Function Bool_To_String(ByVal myBool As Boolean) As String
        ' True_Val supplies a constant Case label for True. The result is -1 for True and 0 for
        ' False, which are the integer values Visual Basic uses for Boolean and the tokens
        ' String_To_Bool accepts, so values round-trip.
        Const True_Val As Boolean = True
        Dim result As String = String.Empty
        Try
            Select Case myBool
                Case False
                    result = "0"
                Case True_Val
                    result = "-1"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return result
    End Function

End Class
End Namespace
