' Migrates each farm's inventory as a one-time data-model update. The entries from each farm's
' most recent reference year are copied into a year-independent set marked with bezugsjahr '0'.
' The class supplies the key, dialog title, info texts and version window that
' DataModelUpdateAction.TryUpdateAction shows and checks. Its DoUpdateAction runs a single INSERT
' ... SELECT on the inventar table. Only a DCO_access_mdb connection executes the query; any other
' connection type shows a message and yields False.
Namespace EVLAREL_Conn
Friend Class DataModelUpdateActionInventarZuStammdaten
    Inherits DataModelUpdateAction

    Private Shared vKey As String = "InventarJahresdatenZuStammdatenMigrieren"
    Private Shared vDialogTitle As String = "Inventar-Jahresdaten werden zu jahresunabhängigen Stammdaten"
    ''' <summary>
    ''' Built from year, month and day, so the current culture does not affect it.
    ''' </summary>
    Private Shared vRequiredVersionDataModel As Date = New Date(2011, 7, 1)
    ''' <summary>
    ''' Upper end of the inclusive window checked in TryUpdateAction. It is built from year, month
    ''' and day like the lower bound.
    ''' </summary>
    Private Shared vMaxVersionDataModel As Date = New Date(2011, 8, 2)

    Friend Overrides ReadOnly Property GetKey As String
        Get
            Return vKey
        End Get
    End Property

    Friend Overrides ReadOnly Property GetRequiredVersionDataModel As Date
        Get
            Return vRequiredVersionDataModel
        End Get
    End Property

    Friend Overrides ReadOnly Property GetMaxVersionDataModel As Date
        Get
            Return vMaxVersionDataModel
        End Get
    End Property

    Friend Overrides ReadOnly Property GetInfoDialogTitle As String
        Get
            Return vDialogTitle
        End Get
    End Property

    Friend Overrides ReadOnly Property GetInfoZiel As String
        Get
            Dim myInfo As String

            myInfo = "Jeder Mandant erhält ein jahresunabhängiges Inventarverzeichnis."

            Return myInfo
        End Get
    End Property

    Friend Overrides ReadOnly Property GetInfoGrund As String
        Get
            Dim myInfo As String

            myInfo = "Jahresbezogene Inventarverzeichnisse verursachen deutlichen Pflegeaufwand und können in sich inkonsistent werden. Vor allem bei vertikalen Betriebsvergleichen kann dies zu erheblichen Fehlern führen."

            Return myInfo
        End Get
    End Property

    Friend Overrides ReadOnly Property GetInfoVorgehen As String
        Get
            Dim myInfo As String

            myInfo = "(1) Das jeweils aktuellste Inventarverzeichnis eines Mandanten wird zum jahresunabhängigen Inventarverzeichnis."
            myInfo = myInfo & vbCrLf & "(2) Zukünftig kann nur noch mit dem neuen - jahresunabhängigen - Inventarverzeichnis gearbeitet werden."
            myInfo = myInfo & vbCrLf & "(3) Die jahresübergreifende Konsistens der Daten ist damit gesichert."
            myInfo = myInfo & vbCrLf & "(4) Bereits eingegebene Daten werden nicht gelöscht, sondern sind lediglich nicht mehr sicht- und nutzbar. (Hinweis: Die alte Datenbank wurde vor dem Update gesichert)."
            myInfo = myInfo & vbCrLf & "(5) Für Details siehe: www.produktinfo.example"

            Return myInfo
        End Get
    End Property


    ''' <summary>
    ''' Builds the statement and runs it through the Access connection. Success is reported in
    ''' yResultMessage only when the result code is 0 or greater.
    ''' </summary>
    Protected Overrides Function DoUpdateAction(ByRef yResultMessage As String, ByRef yDCO As DCO) As Boolean
        DoUpdateAction = False

        Try

            Dim mySql As String
            Dim myResult As Long

            ' The INSERT column list and the SELECT list must stay in the same order, because
            ' values are matched by position. Only bezugsjahr is replaced; every other column is
            ' copied from the source row.
            mySql = "INSERT INTO inventar ("
            mySql = mySql & " fkfarm"
            mySql = mySql & " , bezugsjahr"
            mySql = mySql & " , nummer"
            mySql = mySql & " , bezeichnung"
            mySql = mySql & " , anschaffungskosten"
            mySql = mySql & " , datum"
            mySql = mySql & " , fkafasatz"
            mySql = mySql & " , afa_jahre"
            mySql = mySql & " , fkbgabereich"
            mySql = mySql & " , fkkostenart"
            mySql = mySql & " , anmerkung)"

            mySql = mySql & " SELECT "
            mySql = mySql & " inv.fkfarm"
            mySql = mySql & " , '0' as bezugsjahr"
            mySql = mySql & " , inv.nummer"
            mySql = mySql & " , inv.bezeichnung"
            mySql = mySql & " , inv.anschaffungskosten"
            mySql = mySql & " , inv.datum"
            mySql = mySql & " , inv.fkafasatz"
            mySql = mySql & " , inv.afa_jahre"
            mySql = mySql & " , inv.fkbgabereich"
            mySql = mySql & " , inv.fkkostenart"
            mySql = mySql & " , inv.anmerkung"

            ' The subquery finds each farm's highest bezugsjahr, and the join returns every
            ' inventar row of that farm and year. Example: a farm with three rows for year 5 and
            ' two rows for year 7 gets two new rows, copies of the year-7 rows with bezugsjahr 0.
            ' Its year-5 and year-7 rows stay unchanged.
            mySql = mySql & " FROM (SELECT fkfarm,  max(bezugsjahr) as maxbezugsjahr FROM inventar GROUP BY fkfarm) as sq "
            mySql = mySql & " LEFT JOIN inventar as inv"
            mySql = mySql & " ON  (inv.fkfarm=sq.fkfarm AND inv.bezugsjahr=sq.maxbezugsjahr)"
            ' The ORDER BY only fixes the order in which the new rows are inserted.
            mySql = mySql & " ORDER BY inv.fkfarm, inv.bezugsjahr;"

            Try
                myResult = 0

                ' Only DCO_access_mdb is dispatched here. The cast gives access to that class's
                ' ExecuteNonQuery.
                If TypeOf yDCO Is DCO_access_mdb Then
                    myResult = CType(yDCO, DCO_access_mdb).ExecuteNonQuery(mySql, False)

                Else
                    MsgBox("Unbekannter DataConnectionTyp (" & yDCO.Name_de & ") angefordert bei DataModelUpdateAktion: " & Me.GetInfoDialogTitle)
                    ' The value -1 marks the unsupported connection, so the check below reports
                    ' failure without adding to yResultMessage.
                    myResult = -1

                End If


                ' Any non-negative result counts as success, including 0. The value itself is
                ' quoted in the message.
                If myResult >= 0 Then
                    yResultMessage = yResultMessage & vbCrLf & "Die Aktualisierung des Datenmodells (DataConnectionTyp " & yDCO.Name_de & ") erforderte folgende Aktion (" & Me.GetInfoDialogTitle & "): Diese wurde erfolgreich durchgeführt (Ergebniscode der SQL-Abfrage: " & myResult & ")"
                    DoUpdateAction = True
                Else

                    DoUpdateAction = False
                End If

            Catch ex As Exception
                ' Failures here show the message and return False.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                DoUpdateAction = False
            End Try

        Catch ex As Exception
            ' Catches failures outside the inner Try, such as while building the string.
            ' DoUpdateAction then keeps its initial False.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Function

End Class
End Namespace
