' Loads and saves the details and group settings of a Mandant on this form, keyed by its idfarm
' number. Selecting an entry in ListView_Mandanten stores its number in DialogMandantenNummer and
' fills the address boxes, the year list and the ten group check boxes. The toolbar save handlers
' later write those controls back using the same DialogMandantenNummer, so a selection must come
' before any save. Group names are stored per xold_UserName rather than per Mandant. All SQL is
' built as text, with single quotes doubled by mySqlString or myCoalesce.
Imports System.Data
Imports TorveTro.myData

Partial Public Class TorveTro_00007
    Inherits System.Windows.Forms.Form

#Region "Mandanten"
    ''' <summary>
    ''' Runs for every selection change, including deselection; when SelectedItems is empty the loop
    ''' does nothing and all boxes keep the previous Mandant's values. With several items selected,
    ''' each one is loaded in turn, so the last item decides DialogMandantenNummer and what the
    ''' controls show.
    ''' </summary>
    Private Sub Eventhandler_ListView_Mandanten_ItemSelectionChanged(sender As Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)
        Try
            Dim my_Id As String = String.Empty
            For Each xListViewItem As ListViewItem In ListView_Mandanten.SelectedItems
                ' DialogMandantenNummer is the key that the later UPDATE and the DELETE/INSERT of
                ' group membership use in their WHERE clause and VALUES.
                DialogMandantenNummer = xListViewItem.Text      ' immer VIP-Mandanten-Id-Nummer über Listview
                Load_Bezugsjahr_by_Mandant(ListView_Bezugsjahr, xListViewItem.Text)
                Load_Mandantendetails(xListViewItem.Text)
                Load_MandantHatGruppe(xListViewItem.Text)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the general address and contact boxes from table mandant for one idfarm. If no row
    ''' matches, every box stays cleared and DialogMassnahmenId keeps its earlier value.
    ''' </summary>
    Private Sub Load_Mandantendetails(xFarmId As String)
        Try
            Dim mySql As String = "SELECT * FROM mandant WHERE idfarm='" & mySqlString(xFarmId) & "';"
            Dim myDataTable As New DataTable
            myMdbConn.FillDataTable(myDataTable, mySql, False, False)

            ' The boxes are cleared first so that nothing from the previously selected Mandant
            ' survives. A NULL column leaves its box empty instead of holding stale text.
            TextBox_Allgemein_BGA_Firma.Clear()
            TextBox_Allgemein_BGA_Strasse_Hausnummer.Clear()
            TextBox_Allgemein_BGA_PLZ.Clear()
            TextBox_Allgemein_BGA_Ort.Clear()
            TextBox_Allgemein_BGA_Telefon.Clear()
            TextBox_Allgemein_BGA_Fax.Clear()

            TextBox_Allgemein_Kontakt_Firma.Clear()
            TextBox_Allgemein_Kontakt_Vorname.Clear()
            TextBox_Allgemein_Kontakt_Nachname.Clear()
            TextBox_Allgemein_Kontakt_Strasse_Hausnr.Clear()
            TextBox_Allgemein_Kontakt_PLZ.Clear()
            TextBox_Allgemein_Kontakt_Ort.Clear()
            TextBox_Allgemein_Kontakt_Tel.Clear()
            TextBox_Allgemein_Kontakt_Fax.Clear()
            TextBox_Allgemein_Kontakt_Mobil.Clear()

            ' Each field is copied only when its column exists and is not NULL. If several rows
            ' match, a later row overwrites earlier values field by field, but a NULL in the later
            ' row keeps the earlier value.
            For Each myDataRow As DataRow In myDataTable.Rows
                Dim myKey As String = String.Empty
                Dim myValue As Integer

                myKey = "id_bel"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then
                        ' DialogMassnahmenId is replaced only when the id_bel text parses as an
                        ' integer; otherwise the previous value stays.
                        If Parser.String_To_Integer(myDataRow.Item(myKey).ToString, myValue) Then DialogMassnahmenId = myValue
                    End If
                End If

                myKey = "bga_firma"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_BGA_Firma.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "bga_strasse_hausnummer"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_BGA_Strasse_Hausnummer.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "bga_plz"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_BGA_PLZ.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "bga_ort"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_BGA_Ort.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "bga_telefon"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_BGA_Telefon.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "bga_fax"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_BGA_Fax.Text = myDataRow.Item(myKey).ToString
                End If


                myKey = "kontakt_firma"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Firma.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_vorname"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Vorname.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_nachname"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Nachname.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_strasse_hausnummer"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Strasse_Hausnr.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_plz"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_PLZ.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_ort"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Ort.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_tel"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Tel.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_fax"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Fax.Text = myDataRow.Item(myKey).ToString
                End If
                myKey = "kontakt_mobil"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then TextBox_Allgemein_Kontakt_Mobil.Text = myDataRow.Item(myKey).ToString
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the ten group check boxes from table gruppenzugehoerigkeit for one fkfarm. The save
    ''' handler keeps at most one such row per fkfarm by deleting before inserting.
    ''' </summary>
    Private Sub Load_MandantHatGruppe(xFarmId As String)
        Try
            Dim mySql As String = "SELECT * FROM gruppenzugehoerigkeit WHERE fkfarm='" & mySqlString(xFarmId) & "';"
            Dim myDataTable As New DataTable
            myMdbConn.FillDataTable(myDataTable, mySql, False, False)

            ' The reset is needed because the loop below can only set boxes to checked. With no
            ' row, all ten stay unchecked.
            CheckBox_Gruppe01.Checked = False
            CheckBox_Gruppe02.Checked = False
            CheckBox_Gruppe03.Checked = False
            CheckBox_Gruppe04.Checked = False
            CheckBox_Gruppe05.Checked = False
            CheckBox_Gruppe06.Checked = False
            CheckBox_Gruppe07.Checked = False
            CheckBox_Gruppe08.Checked = False
            CheckBox_Gruppe09.Checked = False
            CheckBox_Gruppe10.Checked = False

            For Each myDataRow As DataRow In myDataTable.Rows
                Dim myKey As String

                myKey = "gruppe01"
                If myDataTable.Columns.Contains(myKey) Then
                    ' Only the exact text "-1" counts as membership; any other value, and NULL,
                    ' leaves the box unchecked. Across several rows, a group is checked if any row
                    ' holds "-1".
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe01.Checked = True
                End If

                myKey = "gruppe02"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe02.Checked = True
                End If

                myKey = "gruppe03"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe03.Checked = True
                End If

                myKey = "gruppe04"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe04.Checked = True
                End If

                myKey = "gruppe05"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe05.Checked = True
                End If

                myKey = "gruppe06"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe06.Checked = True
                End If

                myKey = "gruppe07"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe07.Checked = True
                End If

                myKey = "gruppe08"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe08.Checked = True
                End If

                myKey = "gruppe09"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe09.Checked = True
                End If

                myKey = "gruppe10"
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then If (myDataRow.Item(myKey).ToString = "-1") Then CheckBox_Gruppe10.Checked = True
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the ten group name boxes from table gruppendetails, keyed by xBeraterKey. That is the
    ''' same id the names save handler writes with xold_UserName.
    ''' </summary>
    Private Sub Load_GruppenDetails(xBeraterKey As String)
        Try
            Dim mySql As String = "SELECT * FROM gruppendetails WHERE id='" & mySqlString(xBeraterKey) & "';"
            Dim myDataTable As New DataTable
            myMdbConn.FillDataTable(myDataTable, mySql, False, False)

            TextBox_GruppenName01.Clear()
            TextBox_GruppenName02.Clear()
            TextBox_GruppenName03.Clear()
            TextBox_GruppenName04.Clear()
            TextBox_GruppenName05.Clear()
            TextBox_GruppenName06.Clear()
            TextBox_GruppenName07.Clear()
            TextBox_GruppenName08.Clear()
            TextBox_GruppenName09.Clear()
            TextBox_GruppenName10.Clear()

            For Each myDataRow As DataRow In myDataTable.Rows
                Dim myKey As String
                Dim myTextBox As TextBox

                myKey = "gruppe01"
                myTextBox = TextBox_GruppenName01
                If myDataTable.Columns.Contains(myKey) Then
                    ' A NULL column leaves the box empty. An empty string stored by the save
                    ' handler also gives an empty box, which the fallback below then replaces for
                    ' groups 1 and 2.
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe02"
                myTextBox = TextBox_GruppenName02
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe03"
                myTextBox = TextBox_GruppenName03
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe04"
                myTextBox = TextBox_GruppenName04
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe05"
                myTextBox = TextBox_GruppenName05
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe06"
                myTextBox = TextBox_GruppenName06
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe07"
                myTextBox = TextBox_GruppenName07
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe08"
                myTextBox = TextBox_GruppenName08
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe09"
                myTextBox = TextBox_GruppenName09
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                myKey = "gruppe10"
                myTextBox = TextBox_GruppenName10
                If myDataTable.Columns.Contains(myKey) Then
                    If Not (myDataRow.IsNull(myKey)) Then myTextBox.Text = myDataRow.Item(myKey).ToString
                End If

                ' The fallback names for groups 1 and 2 are set inside the loop, so they appear
                ' only when at least one row was found. With no row, all ten boxes stay empty.
                If (TextBox_GruppenName01.Text.Length = 0) Then TextBox_GruppenName01.Text = "Bundesvergleich"
                If (TextBox_GruppenName02.Text.Length = 0) Then TextBox_GruppenName02.Text = "Ländervergleich"
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Takes the selected entry of ListView_Bezugsjahr into DialogMassnahmenId. The text must be
    ''' exactly four characters long and parse as an integer, so "2010" gives 2010, while "12345" or
    ''' "20a0" leave the value unchanged. With several entries selected, the last valid one wins.
    ''' </summary>
    Private Sub Eventhandler_ListView_MassnahmeId_ItemSelectionChanged(sender As Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)
        Try
            Dim my_Key As Integer = 0
            For Each xListViewItem As ListViewItem In ListView_Bezugsjahr.SelectedItems
                Dim test As Integer = 0
                ' And evaluates both operands; this is harmless here because TryParse does not
                ' throw and leaves test at 0 on failure.
                If ((xListViewItem.Text.Length = 4) And (Integer.TryParse(xListViewItem.Text, test))) Then DialogMassnahmenId = test
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the Massnahme id and all address and contact boxes to the mandant row whose idfarm is
    ''' DialogMandantenNummer. If TextBox_Paket_MassnahmeId is not a whole number, Integer.Parse
    ''' throws before the assignment, and no UPDATE is sent.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Mandantendaten_Uebernehmen_MDB_Click(sender As Object, e As System.EventArgs)
        Try
            DialogMassnahmenId = Integer.Parse(TextBox_Paket_MassnahmeId.Text)
            Dim mySql As String = "UPDATE mandant SET "

            ' id_bel is written as a quoted literal, for example '2010'. This matches the loader,
            ' which reads the column back through ToString.
            mySql &= "id_bel='" & DialogMassnahmenId & "'"
            ' myCoalesce turns an empty box into an unquoted NULL, so clearing a box erases the
            ' column. Any other text becomes a quoted literal with its single quotes doubled.
            mySql &= " , bga_firma=" & myCoalesce(TextBox_Allgemein_BGA_Firma.Text, "NULL")
            mySql &= " , bga_strasse_hausnummer=" & myCoalesce(TextBox_Allgemein_BGA_Strasse_Hausnummer.Text, "NULL")
            mySql &= " , bga_plz=" & myCoalesce(TextBox_Allgemein_BGA_PLZ.Text, "NULL")
            mySql &= " , bga_ort=" & myCoalesce(TextBox_Allgemein_BGA_Ort.Text, "NULL")
            mySql &= " , bga_telefon=" & myCoalesce(TextBox_Allgemein_BGA_Telefon.Text, "NULL")
            mySql &= " , bga_fax=" & myCoalesce(TextBox_Allgemein_BGA_Fax.Text, "NULL")

            mySql &= " , kontakt_firma=" & myCoalesce(TextBox_Allgemein_Kontakt_Firma.Text, "NULL")
            mySql &= " , kontakt_vorname=" & myCoalesce(TextBox_Allgemein_Kontakt_Vorname.Text, "NULL")
            mySql &= " , kontakt_nachname=" & myCoalesce(TextBox_Allgemein_Kontakt_Nachname.Text, "NULL")
            mySql &= " , kontakt_strasse_hausnummer=" & myCoalesce(TextBox_Allgemein_Kontakt_Strasse_Hausnr.Text, "NULL")
            mySql &= " , kontakt_plz=" & myCoalesce(TextBox_Allgemein_Kontakt_PLZ.Text, "NULL")
            mySql &= " , kontakt_ort=" & myCoalesce(TextBox_Allgemein_Kontakt_Ort.Text, "NULL")
            mySql &= " , kontakt_tel=" & myCoalesce(TextBox_Allgemein_Kontakt_Tel.Text, "NULL")
            mySql &= " , kontakt_fax=" & myCoalesce(TextBox_Allgemein_Kontakt_Fax.Text, "NULL")
            mySql &= " , kontakt_mobil=" & myCoalesce(TextBox_Allgemein_Kontakt_Mobil.Text, "NULL")

            ' DialogMandantenNummer comes from the last Mandant selection. If no Mandant was
            ' selected since the form opened, it holds whatever value it had before.
            mySql &= " WHERE idfarm='" & mySqlString(DialogMandantenNummer) & "';"

            myMdbConn.ExecuteNonQuery(mySql, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the membership row of the current Mandant: the DELETE removes any existing row for
    ''' this fkfarm, then a single INSERT writes all ten check box states. Because of this order
    ''' there is at most one row per fkfarm, which Load_MandantHatGruppe relies on. Each state is
    ''' written as the quoted text that Parser.Bool_To_String returns.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_GruppenZuordnung_Speichern_Click(sender As Object, e As System.EventArgs)
        Try
            Dim mySql As String = "DELETE FROM gruppenzugehoerigkeit"
            mySql &= " WHERE fkfarm='" & mySqlString(DialogMandantenNummer) & "';"
            myMdbConn.ExecuteNonQuery(mySql, False)

            mySql = "INSERT INTO gruppenzugehoerigkeit"
            mySql &= " (fkfarm, gruppe01, gruppe02, gruppe03, gruppe04, gruppe05, gruppe06, gruppe07, gruppe08, gruppe09, gruppe10)"
            mySql &= " VALUES ("
            mySql &= "'" & mySqlString(DialogMandantenNummer) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe01.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe02.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe03.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe04.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe05.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe06.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe07.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe08.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe09.Checked) & "'"
            mySql &= " ,'" & Parser.Bool_To_String(CheckBox_Gruppe10.Checked) & "'"
            mySql &= " );"
            myMdbConn.ExecuteNonQuery(mySql, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the ten group names stored under xold_UserName using the same delete-then-insert
    ''' pattern as the membership save. Names are escaped by doubling single quotes, and an empty
    ''' box is stored as '' rather than NULL. After a reload, empty names for groups 1 and 2
    ''' therefore show their fallback names again.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_GruppenNamen_Speichern_Click(sender As Object, e As System.EventArgs)
        Try
            Dim mySql As String = "DELETE FROM gruppendetails"
            mySql &= " WHERE id='" & mySqlString(xold_UserName) & "';"
            myMdbConn.ExecuteNonQuery(mySql, False)

            mySql = "INSERT INTO gruppendetails"
            mySql &= " (id, gruppe01, gruppe02, gruppe03, gruppe04, gruppe05, gruppe06, gruppe07, gruppe08, gruppe09, gruppe10)"
            mySql &= " VALUES ("
            mySql &= "'" & mySqlString(xold_UserName) & "'"
            mySql &= " ,'" & TextBox_GruppenName01.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName02.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName03.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName04.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName05.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName06.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName07.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName08.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName09.Text.Replace("'", "''") & "'"
            mySql &= " ,'" & TextBox_GruppenName10.Text.Replace("'", "''") & "'"
            mySql &= " );"
            myMdbConn.ExecuteNonQuery(mySql, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Escapes a value for use inside a quoted SQL literal by doubling single quotes, so Hof's
    ''' becomes Hof''s. Nothing becomes an empty string, which makes a WHERE clause match an empty
    ''' key. The caller adds the surrounding quotes.
    ''' </summary>
    Private Function mySqlString(myValue As Object) As String
        If myValue Is Nothing Then Return String.Empty
        Return myValue.ToString.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the value as a complete quoted literal, for example Am Weg 1 becomes 'Am Weg 1',
    ''' when it is not Nothing and its text is not empty. Otherwise it returns myAlternativeValue
    ''' exactly as given and unquoted, so passing "NULL" yields the SQL keyword.
    ''' </summary>
    Private Function myCoalesce(myValue As Object, myAlternativeValue As String) As String
        Dim myRet As String = myAlternativeValue
        Try
            If Not (myValue Is Nothing) Then If (myValue.ToString.Length > 0) Then myRet = "'" & myValue.ToString.Replace("'", "''") & "'"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myRet
    End Function

    ''' <summary>
    ''' Cancel starts as True, so any path that does not reach the range check rejects the input and
    ''' keeps the focus in the box. A year is accepted only when it is an integer strictly between
    ''' 1900 and the current year plus ten. For example, 1900 is rejected, 1901 passes, and the
    ''' current year plus ten is rejected.
    ''' </summary>
    Private Sub Eventhandler_TextBox_Paket_Wirtschaftsjahr_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True
        Try
            If (TypeOf sender Is TextBox) Then
                Dim test As Integer = 0
                If (Integer.TryParse(DirectCast(sender, TextBox).Text, test)) Then
                    If ((test > 1900) And (test < Now.AddYears(10).Year)) Then
                        e.Cancel = False
                        ' The background colour is reset on success so that an earlier rejection
                        ' colour does not stay after a valid entry.
                        DirectCast(sender, TextBox).BackColor = Konstanten.Colors.Validation_TB_Background_Cancel_False
                    End If
                End If
            End If
            If (e.Cancel) Then
                MsgBox("Bitte geben Sie eine gültige Jahreszahl (z.B. 2010) ein!", MsgBoxStyle.Exclamation, "Hinweis")
                DirectCast(sender, TextBox).BackColor = Konstanten.Colors.Validation_TB_Background_Cancel_True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Requires the text to begin with xold_MandantenEinschraenkung. For example, with the prefix
    ''' AB, ABC is kept, but XAB is replaced by AB itself. Cancel is never set to True, so the focus
    ''' always moves on, and a rejected entry is reset rather than held for correction.
    ''' </summary>
    Private Sub Eventhandler_TextBox_Paket_Mandanteneinschränkung_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        e.Cancel = False
        Try
            If (Not (TextBox_Paket_Mandanteneinschränkung.Text.StartsWith(xold_MandantenEinschraenkung))) Then
                MsgBox("Sie dürfen dem neuen Mandanten nur Berechtigung unterhalb Ihrer Berechtigung vergeben. " & vbNewLine & _
                       "Der Inhalt dieses Eingabefeldes muss daher mit folgendem Text beginnen: " & xold_MandantenEinschraenkung & vbNewLine & _
                       "Bitte wiederholen Sie die Eingabe! Der Text wird automatisch zurückgesetzt", MsgBoxStyle.Exclamation, "Hinweis")
                TextBox_Paket_Mandanteneinschränkung.Text = xold_MandantenEinschraenkung
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

End Class
