' Defines a one-time data-model update step. A subclass describes the step through its key, its
' info texts and a version window, and performs it in DoUpdateAction. TryUpdateAction is the entry
' point: it skips non-SQL sources and runs the step only when the database's model date lies
' inside the window. Before running the step it shows the user an information box built from the
' info texts, and it appends outcome lines to the caller's yResultMessage.
Namespace EVLAREL_Conn
Friend MustInherit Class DataModelUpdateAction

    Friend MustOverride ReadOnly Property GetKey As String
    Friend MustOverride ReadOnly Property GetInfoDialogTitle As String
    Friend MustOverride ReadOnly Property GetInfoZiel As String
    Friend MustOverride ReadOnly Property GetInfoGrund As String
    Friend MustOverride ReadOnly Property GetInfoVorgehen As String

    ''' <summary>
    ''' The window is inclusive at both ends: a database dated exactly on either bound still gets
    ''' the action.
    ''' </summary>
    Friend MustOverride ReadOnly Property GetRequiredVersionDataModel As Date
    Friend MustOverride ReadOnly Property GetMaxVersionDataModel As Date

    ''' <summary>
    ''' Returns False when the action is not needed (a non-SQL source or a date outside the window)
    ''' and also when it fails, so the return value alone does not tell these apart. yResultMessage
    ''' only grows, and each added line starts with vbCrLf.
    ''' </summary>
    Friend Function TryUpdateAction(ByRef yResultMessage As String, ByRef yDCO As DCO, ByVal yVersionDate_DataModel_DataBase As Date) As Boolean
        TryUpdateAction = False

        Try

            Dim myMsg As String

            If yDCO.GetIsSQLDataBase = False Then
                yResultMessage = yResultMessage & vbCrLf & "Die Datenquelle ist keine SQL-Datenbank. Die Update-Aktion musste daher nicht durchgeführt werden."
                Exit Try
            End If

            ' And does not short-circuit, so both comparisons are evaluated. The trailing = True
            ' only compares the second test with True.
            If Me.GetRequiredVersionDataModel <= yVersionDate_DataModel_DataBase And Me.GetMaxVersionDataModel >= yVersionDate_DataModel_DataBase = True Then

                myMsg = "Die Aktualisierung des Datenmodells erfordert eine Aktion (" & Me.GetInfoDialogTitle & "), welche den Datenbestand verändert:"
                myMsg = myMsg & vbCrLf & vbCrLf & "Betrifft folgende Datenmodell-Versionen:  Von '" & Format(Me.GetRequiredVersionDataModel, "dd.MM.yyyy") & "' bis '" & Format(Me.GetMaxVersionDataModel, "dd.MM.yyyy") & "'"

                myMsg = myMsg & vbCrLf & vbCrLf & "Grund: " & Me.GetInfoGrund
                myMsg = myMsg & vbCrLf & vbCrLf & "Ziel: " & Me.GetInfoZiel
                myMsg = myMsg & vbCrLf & vbCrLf & "Vorgehen: " & Me.GetInfoVorgehen
                myMsg = myMsg & vbCrLf

                ' Information style shows only an OK button, so the user is informed but cannot
                ' stop the action.
                MsgBox(myMsg, MsgBoxStyle.Information, "Update-Aktion " & Me.GetInfoDialogTitle)

                'Aktion ausführen
                TryUpdateAction = Me.DoUpdateAction(yResultMessage, yDCO)

            End If

        Catch ex As Exception
            ' Any exception from the checks, the message box or DoUpdateAction is shown to the
            ' user, and the function returns False.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Function

    Protected MustOverride Function DoUpdateAction(ByRef yResultMessage As String, ByRef yDCO As DCO) As Boolean

End Class
End Namespace
