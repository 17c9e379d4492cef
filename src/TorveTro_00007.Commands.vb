' Lets the user manage client records ("Mandanten") and their rows in bearbeitungstatus through
' the database connection in myMdbConn, then pick one client and one entry to hand back to the
' caller. The constructor stores the caller's values in fields and presets the right-dependent
' controls. Load then sets visibility from the numeric user right, wires every click handler and
' fills the client list. The add and delete handlers build SQL strings with single quotes doubled
' and keep the ListViews in step with the table rows. Oeffnen writes DialogMandantenNummer and
' DialogMassnahmenId and closes with OK, while Exit closes with Cancel. The restriction prefix in
' old_MandantenEinschraenkung is shared by every check that validates a client number.
Partial Public Class TorveTro_00007
    Inherits System.Windows.Forms.Form

    Friend Sub New(ByRef myMandantenNummer As String, _
                   ByVal myIndividuelleMassnahmenId As Integer, _
                   ByRef MdbConn As myConn.DCO_access_mdb, _
                   ByRef SqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl, _
                   ByVal WorkingPath_data As String, _
                   ByVal old_UserRight As String, _
                   ByVal old_UserName As String, _
                   ByVal oldMandantenEinschraenkung As String, _
                   ByVal old_Startdatum As Date)

        InitializeComponent()

        ' The caller's client number and measure id become the dialog's starting result values;
        ' Eventhandler_Button_Mandant_Oeffnen_Click overwrites them only when a selected entry
        ' passes its checks.
        Me.DialogMandantenNummer = myMandantenNummer
        Me.DialogMassnahmenId = myIndividuelleMassnahmenId

        Me.xMdbConn = MdbConn

        Me.xSqlParamColl = SqlParamColl

        Me.xWorkingPath_data = WorkingPath_data

        ' Both security codes come from the shared TalviRio_keytool type and not from a parameter,
        ' so every instance starts with the same pair.
        Me.xold_Sicherheitscode1 = TalviRio_keytool.Sicherheitscode_Type.Type1_code
        Me.xold_Sicherheitscode2 = TalviRio_keytool.Sicherheitscode_Type.Type2_code
        Me.xold_UserRight = old_UserRight
        Me.xold_UserName = old_UserName

        Me.old_MandantenEinschraenkung = oldMandantenEinschraenkung

        ' The restriction is shown here first; Load replaces this text again for users with right
        ' 10 or higher.
        Me.TextBox_Paket_Mandanteneinschränkung.Text = oldMandantenEinschraenkung


        Me.ToolStripStatusLabel_Benutzername.Text = old_UserName
        Me.ToolStripStatusLabel_Berater.Text = String.Empty

        ' The client-number box starts with the restriction prefix and switches to
        ' xold_MandantenNummer only when that field holds text.
        Me.TextBox_Paket_Mandantennummer.Text = Me.old_MandantenEinschraenkung
        If Me.xold_MandantenNummer.Length > 0 Then
            Me.TextBox_Paket_Mandantennummer.Text = xold_MandantenNummer
        End If
        Me.TextBox_Paket_MassnahmeId.Text = xold_MassnahmeId

        ' The right is compared as a string, so only the exact codes "0", "10" and "20" match; any
        ' other value, such as "5" or "010", matches no case and leaves the radio buttons and
        ' group box in their designer state.
        Select Case Me.xold_UserRight
            ' Client right: only the client radio button can be used and the restriction group
            ' stays hidden.
            Case "0"
                Me.ToolStripStatusLabel_GUIModus.Text = "Mandant [" & Me.old_MandantenEinschraenkung & "]"
                Me.RadioButton_Benutzerrecht_Mandant.Checked = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Checked = False
                Me.RadioButton_Benutzerrecht_Admin.Checked = False

                Me.RadioButton_Benutzerrecht_Mandant.Enabled = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Enabled = False
                Me.RadioButton_Benutzerrecht_Admin.Enabled = False

                Me.GroupBox_Mandanteneinschraenkung.Visible = False
            ' Consultant right: the consultant radio button is enabled as well, but the
            ' restriction group stays hidden.
            Case "10"
                Me.ToolStripStatusLabel_GUIModus.Text = "Berater [" & Me.old_MandantenEinschraenkung & "]"
                Me.RadioButton_Benutzerrecht_Mandant.Checked = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Checked = False
                Me.RadioButton_Benutzerrecht_Admin.Checked = False

                Me.RadioButton_Benutzerrecht_Mandant.Enabled = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Enabled = True
                Me.RadioButton_Benutzerrecht_Admin.Enabled = False

                Me.GroupBox_Mandanteneinschraenkung.Visible = False
            ' Admin right: all three radio buttons are enabled and the restriction group is shown
            ' so the prefix can be seen and edited.
            Case "20"
                Me.ToolStripStatusLabel_GUIModus.Text = "Admin [" & Me.old_MandantenEinschraenkung & "]"
                Me.RadioButton_Benutzerrecht_Mandant.Checked = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Checked = False
                Me.RadioButton_Benutzerrecht_Admin.Checked = False

                Me.RadioButton_Benutzerrecht_Mandant.Enabled = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Enabled = True
                Me.RadioButton_Benutzerrecht_Admin.Enabled = True

                Me.GroupBox_Mandanteneinschraenkung.Visible = True
        End Select

    End Sub

    Private Sub TorveTro_00007_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' These buttons start disabled; nothing in the code shown here enables them again.
            Me.ToolStripButton_Laden_MDB.Enabled = False
            Me.ToolStripButton_MandantEntfernen.Enabled = False
            Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Enabled = False
            Me.ToolStripButton_Mandantendaten_uebernehmen.Enabled = False
            Me.ToolStripButton_Gruppierung_Namen_speichern.Enabled = False
            Me.ToolStripButton_Gruppierung_Speichern.Enabled = False

            Dim myUserRight As Integer = 0
            ' A right that is not numeric counts as 0, so it gets the most restricted layout
            ' below.
            If Integer.TryParse(Me.xold_UserRight, myUserRight) = False Then
                myUserRight = 0
            End If

            ' The package button and panel stay hidden unless one of the right blocks below shows
            ' them.
            Me.ToolStripButton_Mandantenpaket_erstellen.Visible = False
            Me.Panel_ProgrammPaketErstellen.Visible = False

            ' Right 10 or higher enters this block. A right of 20 also runs the next block
            ' afterwards, and its settings override these.
            If myUserRight >= 10 Then
                'Berater 
                Me.ToolStripButton_Mandantenpaket_erstellen.Visible = True
                Me.Panel_ProgrammPaketErstellen.Visible = True
                Me.ToolStripButton_Mandantenpaket_erstellen.Visible = True
                Me.Panel_ProgrammPaketErstellen.Visible = True
                Me.GroupBox_Allgemein.Visible = True
                Me.GroupBox_benutzer.Visible = True
                Me.GroupBox_Einschraenkung.Visible = True
                Me.GroupBox_Verschluesselung.Visible = False
                Me.GroupBox_Datenverbindungen.Visible = False

                Me.RadioButton_Benutzerrecht_Mandant.Checked = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Visible = False
                Me.RadioButton_Benutzerrecht_Admin.Visible = False

                Me.TextBox_Paket_Mandantennummer.Text = Me.xold_MandantenNummer
                Me.TextBox_Paket_MassnahmeId.Text = Me.xold_MassnahmeId.ToString

                ' A non-empty client number is used as the restriction. Otherwise the older
                ' restriction value is used, and the box is read-only so a consultant cannot widen
                ' it.
                If xold_MandantenNummer.Length > 0 Then
                    Me.TextBox_Paket_Mandanteneinschränkung.Text = Me.xold_MandantenNummer
                Else
                    Me.TextBox_Paket_Mandanteneinschränkung.Text = Me.xold_MandantenEinschraenkung
                End If
                Me.TextBox_Paket_Mandanteneinschränkung.ReadOnly = True

                Me.CheckBox_Paket_DataSource_XmlFile.Checked = True
                Me.CheckBox_Paket_DataSource_MDB.Checked = False
                Me.CheckBox_Paket_DataSource_pgSQL.Checked = False
            End If

            ' Admins get the encryption and data-connection groups and all right options, and the
            ' restriction box becomes editable.
            If myUserRight >= 20 Then
                'Szenario 2: Alle Kästchen können angeklickt werden.
                Me.ToolStripButton_Mandantenpaket_erstellen.Visible = True
                Me.Panel_ProgrammPaketErstellen.Visible = True

                Me.ToolStripButton_Mandantenpaket_erstellen.Visible = True
                Me.Panel_ProgrammPaketErstellen.Visible = True
                Me.GroupBox_Allgemein.Visible = True
                Me.GroupBox_benutzer.Visible = True
                Me.GroupBox_Einschraenkung.Visible = True
                Me.GroupBox_Verschluesselung.Visible = True
                Me.GroupBox_Datenverbindungen.Visible = True
                Me.RadioButton_Benutzerrecht_Beraterrechte.Visible = True
                Me.RadioButton_Benutzerrecht_Admin.Visible = True

                Me.TextBox_Paket_Mandantennummer.Text = xold_MandantenNummer
                Me.TextBox_Paket_MassnahmeId.Text = xold_MassnahmeId.ToString
                ' Unlike the consultant branch, there is no fallback here: an admin's restriction
                ' box always shows xold_MandantenNummer.
                Me.TextBox_Paket_Mandanteneinschränkung.Text = xold_MandantenNummer
                Me.TextBox_Paket_Mandanteneinschränkung.ReadOnly = False

                Me.CheckBox_Paket_DataSource_XmlFile.Checked = True
                Me.CheckBox_Paket_DataSource_MDB.Checked = False
                Me.CheckBox_Paket_DataSource_pgSQL.Checked = False
            End If

            ' Handlers are attached in code at load time rather than through Handles clauses, so
            ' each control is wired once per Load.
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            AddHandler ToolStripButton_Mandantenpaket_erstellen.Click, AddressOf Eventhandler_ToolStripButton_Mandantenpaket_Speichern_Click
            AddHandler Button_Mandant_Kalenderjahr.Click, AddressOf Eventhandler_Button_Mandant_Kalenderjahr_Click
            AddHandler Button_Mandant_Betriebsnummer.Click, AddressOf Eventhandler_Button_Mandant_Betriebsnummer_Click


            AddHandler ToolStripButton_MandantAnfuegen.Click, AddressOf Eventhandler_Button_Mandant_Anfuegen_Click
            AddHandler ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Click, AddressOf Eventhandler_Button_Mandant_Massnahme_Anfuegen_Click
            AddHandler ToolStripButton_Laden_MDB.Click, AddressOf Eventhandler_Button_Mandant_Oeffnen_Click
            AddHandler ToolStripButton_MandantEntfernen.Click, AddressOf Eventhandler_ToolStripButton_MandantEntfernen_Click

            AddHandler ToolStripButton_Mandantendaten_uebernehmen.Click, AddressOf Eventhandler_ToolStripButton_Mandantendaten_Uebernehmen_MDB_Click
            AddHandler ToolStripButton_Gruppierung_Speichern.Click, AddressOf Eventhandler_ToolStripButton_GruppenZuordnung_Speichern_Click
            AddHandler ToolStripButton_Gruppierung_Namen_speichern.Click, AddressOf Eventhandler_ToolStripButton_GruppenNamen_Speichern_Click

            ' Validating fires when the restriction box loses focus, so edits there are checked
            ' before focus can move on.
            AddHandler TextBox_Paket_Mandanteneinschränkung.Validating, AddressOf Eventhandler_TextBox_Paket_Mandanteneinschränkung_Validating

            ' The client list is filled before the selection handlers are attached, so filling it
            ' runs no selection handler.
            Call Me.Load_Mandantenliste(ListView_Mandanten)
            Call Me.Load_GruppenDetails(Me.xold_UserName)

            AddHandler Me.ListView_Mandanten.ItemSelectionChanged, AddressOf Me.Eventhandler_ListView_Mandanten_ItemSelectionChanged
            AddHandler Me.ListView_Bezugsjahr.ItemSelectionChanged, AddressOf Eventhandler_ListView_MassnahmeId_ItemSelectionChanged

            ' An empty measure-id box is normalised to "0" so later code always finds a number
            ' there.
            If Me.TextBox_Paket_MassnahmeId.Text.Length = 0 Then Me.TextBox_Paket_MassnahmeId.Text = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub


    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Cancel tells the caller that no client or entry was chosen, even if the Dialog fields
        ' were changed while the form was open.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Eventhandler_ToolStripButton_Mandantenpaket_Speichern_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_Button_Mandant_Kalenderjahr_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Eventhandler_Button_Mandant_Betriebsnummer_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            ' The suggested prefix is the text in the client-number box when it has any, otherwise
            ' the stored restriction.
            Dim myMandantenEinschraenkung As String = Me.old_MandantenEinschraenkung

            If Me.TextBox_Paket_Mandantennummer.Text.Length > 0 Then
                myMandantenEinschraenkung = Me.TextBox_Paket_Mandantennummer.Text
            End If

            ' The prompt counts the missing characters against 15: with a 6-character prefix it
            ' asks for 9 more.
            Dim myMandantenNummer As String = InputBox("Bitte geben Sie den Betriebsschlüssel des neuen Mandanten ein." & vbNewLine & vbNewLine & _
                                            "Bitte ergänzen Sie dazu den Betriebsschlüssel um weitere " & (15 - myMandantenEinschraenkung.Length).ToString & " Stellen: " _
                                            , "Neue Betriebsnummer vergeben", myMandantenEinschraenkung, 250, 250)

            ' Validation uses old_MandantenEinschraenkung rather than the suggested prefix, and
            ' the length must equal TorveTro_data.myConst_MandantenSchluessel_Pflichtstellenzahl.
            ' On success the number is only stored in xnew_MandantenNummer and the box; nothing is
            ' written to the database.
            If myMandantenNummer.StartsWith(Me.old_MandantenEinschraenkung) And myMandantenNummer.Length = TorveTro_data.myConst_MandantenSchluessel_Pflichtstellenzahl Then
                Me.xnew_MandantenNummer = myMandantenNummer
                Me.TextBox_Paket_Mandantennummer.Text = myMandantenNummer
            Else

                MsgBox("Das Format der Betriebsnummer war nicht gültig. Bitte wiederholen Sie den Vorgang.", MsgBoxStyle.Exclamation, "Achtung")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    Private Sub Eventhandler_ToolStripButton_MandantEntfernen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try

            ' Without a Yes answer nothing is deleted and the list stays unchanged.
            If MsgBox("Wollen Sie wirklich den markierten Mandanten entfernen?", MsgBoxStyle.YesNo, "Achtung") = MsgBoxResult.Yes Then
                Dim SelectedIndex As Integer = -1
                ' The list allows a single selection, and Exit For stops after the first selected
                ' item in any case, so each click deletes at most one client.
                For Each LI As ListViewItem In Me.ListView_Mandanten.SelectedItems
                    SelectedIndex = LI.Index
                    ' Single quotes are doubled so the id can sit inside the quoted SQL literals
                    ' below.
                    Dim DeleteMandantenId As String = LI.Text.Replace("'", "''")


                    ' The client row is removed from mandant by idfarm; the six dependent tables
                    ' are cleared by their fkfarm column.
                    Dim SqlStatement_DeleteMandant As String = "DELETE FROM mandant WHERE idfarm='" & DeleteMandantenId & "';"
                    Dim SqlStatement_DeleteBearbeitungstatus As String = "DELETE FROM bearbeitungstatus WHERE fkfarm='" & DeleteMandantenId & "';"
                    Dim SqlStatement_DeleteLagereingang As String = "DELETE FROM lagereingang WHERE fkfarm='" & DeleteMandantenId & "';"
                    Dim SqlStatement_DeleteMaschineneinsatz As String = "DELETE FROM maschineneinsatz WHERE fkfarm='" & DeleteMandantenId & "';"
                    Dim SqlStatement_DeleteMaschine As String = "DELETE FROM maschine WHERE fkfarm='" & DeleteMandantenId & "';"
                    Dim SqlStatement_DeleteProdukt As String = "DELETE FROM produkt WHERE fkfarm='" & DeleteMandantenId & "';"
                    Dim SQLStatement_DeleteKontakt As String = "DELETE FROM kontakt WHERE fkfarm='" & DeleteMandantenId & "';"

                    ' The message reports the total rows deleted across all seven tables. For
                    ' example, 1 client row, 2 status rows and 3 products give 6.
                    Dim RowsAffected As Integer = 0

                    ' The statements run one after another; if one throws, control jumps to the
                    ' Catch with the earlier deletions already executed and the list item kept.
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SqlStatement_DeleteMandant, False)
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SqlStatement_DeleteBearbeitungstatus, False)
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SqlStatement_DeleteLagereingang, False)
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SqlStatement_DeleteMaschineneinsatz, False)
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SqlStatement_DeleteMaschine, False)
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SqlStatement_DeleteProdukt, False)
                    RowsAffected += Me.myMdbConn.ExecuteNonQuery(SQLStatement_DeleteKontakt, False)

                    MsgBox("Der Mandant wurde gelöscht. Es waren davon " & RowsAffected & " betroffen.", MsgBoxStyle.Exclamation, "Hinweis")

                    Exit For
                Next

                ' The item is removed by its remembered index after the loop, so the
                ' selected-items collection is not changed while it is being enumerated.
                If SelectedIndex >= 0 Then
                    Me.ListView_Mandanten.Items.RemoveAt(SelectedIndex)
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    Private Sub Eventhandler_Button_Mandant_Anfuegen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            Dim myMandantenEinschraenkung As String = Me.old_MandantenEinschraenkung

            If Me.TextBox_Paket_Mandantennummer.Text.Length > 0 Then
                myMandantenEinschraenkung = Me.TextBox_Paket_Mandantennummer.Text
            End If

            Dim myMandantenNummer As String = InputBox("Bitte geben Sie den Betriebsschlüssel des neuen Mandanten ein." & vbNewLine & vbNewLine & _
                                            "Bitte ergänzen Sie dazu den Betriebsschlüssel um weitere " & (15 - myMandantenEinschraenkung.Length).ToString & " Stellen: " _
                                            , "Neue Betriebsnummer vergeben", myMandantenEinschraenkung, 250, 250)

            ' The typed number is checked against the stored restriction prefix, not against the
            ' suggested text from the box.
            If TorveTro.myData.functions.Check_MandantenNr(myMandantenNummer, Me.old_MandantenEinschraenkung, False) = True Then

                Me.xnew_MandantenNummer = myMandantenNummer


                ' The new client gets the current year followed by 0101 as bilanzjahrstartdatum,
                ' and its first status row gets the previous year as bezugsjahr.
                Dim SqlStatement_Mandant As String = "INSERT INTO mandant (idfarm, bilanzjahrstartdatum) VALUES ('" & myMandantenNummer.Replace("'", "''") & "','" & Now.Year.ToString & "0101');"
                Dim SqlStatement_Bearbeitungstatus As String = "INSERT INTO bearbeitungstatus (fkfarm, bezugsjahr) VALUES ('" & myMandantenNummer.Replace("'", "''") & "','" & Now.AddYears(-1).Year.ToString & "');"

                Dim myRowsAffected As Long = Me.myMdbConn.ExecuteNonQuery(SqlStatement_Mandant, False)

                ' The list item and the status row are added only if the client insert reports
                ' exactly one row; the status insert's own row count is not checked.
                If myRowsAffected = 1 Then
                    Dim LI As ListViewItem = Me.ListView_Mandanten.Items.Add(myMandantenNummer)
                    Me.myMdbConn.ExecuteNonQuery(SqlStatement_Bearbeitungstatus, False)

                    ' Selecting the new item raises ItemSelectionChanged, which Load wired to
                    ' Eventhandler_ListView_Mandanten_ItemSelectionChanged.
                    LI.Selected = True
                Else
                    MsgBox("Beim Speichern des neuen Mandanten trat ein Fehler auf. Bitte wiederholen Sie den Vorgang!", MsgBoxStyle.Information, "Hinweis")
                End If

            Else

                MsgBox("Das Format der Betriebsnummer war nicht gültig. Bitte wiederholen Sie den Vorgang.", MsgBoxStyle.Exclamation, "Achtung")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    Private Sub Eventhandler_Button_Mandant_Massnahme_Anfuegen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' The next id is the current maximum id_bel for this client plus one. For example, a
            ' maximum of 7 gives 8.
            Dim mySqlStatement As String = "SELECT max(id_bel) as maxid FROM bearbeitungstatus"

            ' This uses xDialogMandantenNummer, not the list selection, so the new row belongs to
            ' whatever client that field names.
            mySqlStatement &= " WHERE fkfarm='" & xDialogMandantenNummer.Replace("'", "''") & "';"

            Dim myDT As New DataTable
            Me.myMdbConn.FillDataTable(myDT, mySqlStatement, False, False)


            Dim myParsingOK As Boolean = False
            Dim myNewAssoKey As Integer = 0

            ' Only the first row is read. If the table has no row, the maximum is NULL or it does
            ' not parse, myNewAssoKey stays 0, and the insert uses id 0.
            For Each row As DataRow In myDT.Rows
                If myDT.Columns.Contains("maxid") Then
                    If Not row.IsNull("maxid") Then
                        If Integer.TryParse(row.Item("maxid"), myNewAssoKey) Then
                            myNewAssoKey += 1
                        End If
                    End If
                End If
                Exit For
            Next

            ' The new row sets only fkfarm and id_bel; bezugsjahr stays unset, so
            ' Load_Bezugsjahr_by_Mandant, which skips NULL bezugsjahr, will not list it.
            Dim myinsertStatement As String = "INSERT INTO bearbeitungstatus (fkfarm, id_bel) VALUES ('" & xDialogMandantenNummer.Replace("'", "''") & "','" & myNewAssoKey & "');"

            Dim myRowsAffected As Long = Me.myMdbConn.ExecuteNonQuery(myinsertStatement, False)


            If myRowsAffected = 1 Then
                Me.xnew_MassnahmeId = myNewAssoKey
                ' The new id is added to the entry list as text and selected, which raises that
                ' list's ItemSelectionChanged handler.
                Dim LI As ListViewItem = Me.ListView_Bezugsjahr.Items.Add(Format(myNewAssoKey, ""))


                LI.Selected = True
            Else
                MsgBox("Beim Speichern der neuen MassnahmeId trat ein Fehler auf. Bitte wiederholen Sie den Vorgang!", MsgBoxStyle.Information, "Hinweis")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_Button_Mandant_Oeffnen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' Both a client and an entry must be selected; otherwise the dialog stays open and
            ' returns nothing.
            If Me.ListView_Mandanten.SelectedItems.Count <= 0 Or Me.ListView_Bezugsjahr.SelectedItems.Count <= 0 Then
                MsgBox("Bitte wählen Sie einen Mandanten und ein Bezugsjahr und versuchen Sie es dann erneut!", MsgBoxStyle.Information, "Hinweis")
                Exit Sub
            End If

            For Each LI As ListViewItem In Me.ListView_Mandanten.SelectedItems
                ' The selected client replaces DialogMandantenNummer only if it passes
                ' Check_MandantenNr against the restriction prefix; otherwise the earlier value is
                ' returned.
                If TorveTro.myData.functions.Check_MandantenNr(LI.Text, Me.old_MandantenEinschraenkung, False) = True Then
                    DialogMandantenNummer = LI.Text
                End If
                Exit For
            Next

            For Each LI As ListViewItem In Me.ListView_Bezugsjahr.SelectedItems
                Dim myMassnahmenId As Integer = 0
                ' Only a text of exactly four characters that parses as an integer is accepted:
                ' "0042" becomes 42, while "42" is skipped and the earlier DialogMassnahmenId
                ' stays.
                If LI.Text.Length = 4 And Integer.TryParse(LI.Text, myMassnahmenId) Then
                    DialogMassnahmenId = myMassnahmenId
                End If

                Exit For
            Next

            ' OK is set even when neither check above accepted the selection, so the caller may
            ' get the values it passed in.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Load_Mandantenliste(ByRef myLV As ListView)
        Try
            ' List view, single selection and a selection that stays visible without focus are set
            ' again on every load, so the delete and open handlers see at most one selected item.
            With myLV
                .View = View.List
                .MultiSelect = False
                .HideSelection = False
                .Items.Clear()
            End With

            Dim mySqlStatement As String = "SELECT idfarm, bilanzjahrstartdatum FROM mandant ORDER BY idfarm;"

            Dim myDT As New DataTable
            Me.myMdbConn.FillDataTable(myDT, mySqlStatement, False, False)

            ' Rows with a NULL idfarm are skipped without being counted; only non-null ids that
            ' fail Check_MandantenNr are counted as invalid.
            Dim myCountUngueltig As Integer = 0

            For Each row As DataRow In myDT.Rows
                If Not row.IsNull("idfarm") Then
                    ' Each id is tested against old_MandantenEinschraenkung, so only clients that
                    ' pass that check appear in the list.
                    If TorveTro.myData.functions.Check_MandantenNr(row.Item("idfarm"), Me.old_MandantenEinschraenkung, False) Then
                        myLV.Items.Add(row.Item("idfarm"))
                    Else
                        myCountUngueltig += 1
                    End If
                End If
            Next

            ' One message reports the total number of rejected ids instead of one message per row.
            If myCountUngueltig > 0 Then
                MsgBox("Es wurden " & myCountUngueltig & " Mandanten nicht geladen! Diese Mandanten hatten kein gültiges Format! Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Information, "Hinweis")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Load_Bezugsjahr_by_Mandant(ByRef myLV As ListView, ByVal myMandantenId As String)
        ' The wait cursor is reset after the Try block, and the Catch handles every exception, so
        ' the cursor is restored on failure too.
        Me.Cursor = Cursors.WaitCursor
        Try
            With myLV
                .View = View.List
                .MultiSelect = False
                .HideSelection = False
                .Items.Clear()
            End With

            ' The client id has its single quotes doubled before it goes into the WHERE literal.
            ' The rows come back ordered by bezugsjahr, so the list is sorted.
            Dim mySqlStatement As String = "SELECT fkfarm, bezugsjahr from bearbeitungstatus WHERE fkfarm='" & Replace(myMandantenId, "'", "''") & "' ORDER BY bezugsjahr;"

            Dim myDT As New DataTable
            Me.myMdbConn.FillDataTable(myDT, mySqlStatement, False, False)

            For Each row As DataRow In myDT.Rows
                ' Rows whose bezugsjahr is NULL are left out, so an entry with only an id_bel does
                ' not appear here.
                If Not row.IsNull("bezugsjahr") Then
                    myLV.Items.Add(row.Item("bezugsjahr"))
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
