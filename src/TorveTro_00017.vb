' Edits one adviser record in the list_berater table, using an Access connection handed in by the
' caller. The constructor stores the adviser id and the connection before the form loads. Load
' wires the two toolbar buttons and fills the text boxes through LoadBerater, and Disposed removes
' the same handlers. Saving replaces the stored row with the box contents: it deletes the row and
' inserts a new one under the same id, building each value through myCoalesce. The exit button
' closes the form with DialogResult.Cancel, while saving leaves the form open.
Partial Class TorveTro_00017
    ''' <summary>
    ''' The connection serves both the read in LoadBerater and the delete-and-insert on save; only
    ''' the constructor sets it.
    ''' </summary>
    Private xMdbConn As myConn.DCO_access_mdb
    Private xSqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl
    ''' <summary>
    ''' This id is the key into list_berater; with the empty-string default, LoadBerater skips the
    ''' query when no id arrives.
    ''' </summary>
    Private xDialogBeraterNummer As String = String.Empty

    Friend ReadOnly Property myMdbConn() As myConn.DCO_access_mdb
        Get
            Return xMdbConn
        End Get
    End Property
    Friend ReadOnly Property mySqlParamColl() As TorveTro.TalviRio_SQL.SqlParamColl
        Get
            Return xSqlParamColl
        End Get
    End Property
    Friend Property DialogBeraterNummer() As String
        Get
            Return xDialogBeraterNummer
        End Get
        Set(ByVal value As String)
            xDialogBeraterNummer = value
        End Set
    End Property

    ''' <summary>
    ''' frees utilized resources (instances, variables, memory allocations ...)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TorveTro_00017_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try

            ' Each handler removed here matches an AddHandler in Load, so the pair stays balanced
            ' over the form's life.
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click

            RemoveHandler Me.ToolStripButton_Mandantendaten_uebernehmen.Click, AddressOf Me.Eventhandler_ToolStripButton_Beraterdaten_Uebernehmen_MDB_Click

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

    Private Sub TorveTro_00017_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            AddHandler Me.ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click

            AddHandler Me.ToolStripButton_Mandantendaten_uebernehmen.Click, AddressOf Me.Eventhandler_ToolStripButton_Beraterdaten_Uebernehmen_MDB_Click

            ' Loading runs after the handlers are attached. A failing load disables the save
            ' button, so the boxes cannot overwrite the stored record.
            Me.LoadBerater(DialogBeraterNummer)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only the exit button sets a DialogResult; the save handler sets none and does not close
        ' the form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Friend Sub New(ByRef myBeraterNummer As String, ByRef MdbConn As myConn.DCO_access_mdb, ByRef SqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl)
        ' This call is required by the designer.
        Me.InitializeComponent()
        ' The id must be set before Load fires, because Load passes it to LoadBerater and the save
        ' handler uses it as the key; the status label below shows the same value.
        Me.DialogBeraterNummer = myBeraterNummer
        Me.xMdbConn = MdbConn
        Me.xSqlParamColl = SqlParamColl

        Me.ToolStripStatusLabel_Benutzername.Text = String.Empty
        Me.ToolStripStatusLabel_Berater.Text = Me.DialogBeraterNummer
    End Sub

    Private Sub LoadBerater(ByVal myBeraterID As String)
        Dim SQL_String As String


        Try
            ' An empty id skips the query entirely, so the boxes keep their designer contents and
            ' the save button keeps its current Enabled state.
            If (myBeraterID.Length > 0) Then
                ' Single quotes in the id are doubled before it is spliced into the literal, so
                ' the id A'1 becomes 'A''1'.
                SQL_String = "SELECT * FROM list_berater WHERE id='" + Replace(myBeraterID, "'", "''") + "';"
                Dim BeraterDS As DataTable = New DataTable()
                Me.myMdbConn.FillDataTable(BeraterDS, SQL_String, False, False)
                ' A failed query leaves the table without columns.
                Me.ToolStripButton_Mandantendaten_uebernehmen.Enabled = (BeraterDS.Columns.Count > 0)
                ' The boxes are cleared before reading, so a missing row, a missing column or a
                ' NULL value leaves that box empty rather than holding older text.
                Me.TextBox_Name.Clear()
                Me.TextBox_Firma.Clear()
                Me.TextBox_Telefon.Clear()
                Me.TextBox_Telefax.Clear()
                Me.TextBox_Email.Clear()
                Me.TextBox_Website.Clear()
                Me.TextBox_Strasse.Clear()
                Me.TextBox_Hausnummer.Clear()
                Me.TextBox_PLZ.Clear()
                Me.TextBox_Ort.Clear()
                Me.TextBox_Nachricht.Clear()

                Dim mySpaltenname As String
                ' With zero rows all boxes stay cleared while the save button can still be
                ' enabled, so a save then inserts a fresh row for this id.
                For Each R As System.Data.DataRow In BeraterDS.Rows

                    ' Bezeichnung
                    mySpaltenname = "bezeichnung"
                    ' Each column is looked up by name and skipped if the table lacks it, so a
                    ' schema without website still loads the other fields.
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Name.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Firma
                    mySpaltenname = "firma"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Firma.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Telefon
                    mySpaltenname = "tel"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Telefon.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Telefax
                    mySpaltenname = "fax"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Telefax.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Email
                    mySpaltenname = "email"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Email.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Internet
                    mySpaltenname = "website"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Website.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Strasse
                    mySpaltenname = "strasse"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Strasse.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Hausnummer
                    mySpaltenname = "hausnummer"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Hausnummer.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' PLZ
                    mySpaltenname = "plz"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_PLZ.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Ort
                    mySpaltenname = "ort"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Ort.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' nachricht
                    mySpaltenname = "nachricht"
                    If (BeraterDS.Columns.Contains(mySpaltenname)) Then
                        If Not (R.IsNull(mySpaltenname)) Then
                            Me.TextBox_Nachricht.Text = R(mySpaltenname).ToString()
                        End If
                    End If

                    ' Only the first row is read; if several rows share the id, the later ones are
                    ' ignored.
                    Exit For

                Next
            End If
        Catch ex As Exception
            Me.ToolStripButton_Mandantendaten_uebernehmen.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Beraterdaten_Uebernehmen_MDB_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SQL_String As String
        Try
            ' The old row is removed first so the insert below can reuse the same id. Both run in
            ' one transaction, which is committed only when the insert wrote its row.
            Me.myMdbConn.ExecuteNonQuery("BEGIN TRANSACTION", False)
            ' The id is escaped the same way as in LoadBerater, so this delete and the insert
            ' below target the same key that was loaded.
            SQL_String = "DELETE FROM list_berater WHERE id='" + Replace(DialogBeraterNummer, "'", "''") + "';"
            Me.myMdbConn.ExecuteNonQuery(SQL_String, False)

            SQL_String = "INSERT INTO list_berater"
            SQL_String += " (id, bezeichnung, firma, tel, fax, email, website, strasse, hausnummer, plz, ort, nachricht)"
            SQL_String += " VALUES ("
            ' Each value passes through myCoalesce: non-empty text becomes a quoted literal and
            ' empty text becomes the SQL keyword NULL, so an empty fax box stores NULL rather than
            ' ''.
            SQL_String += myCoalesce(Me.DialogBeraterNummer, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Name.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Firma.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Telefon.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Telefax.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Email.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Website.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Strasse.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Hausnummer.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_PLZ.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Ort.Text, "NULL")
            SQL_String += "," + myCoalesce(Me.TextBox_Nachricht.Text, "NULL")
            SQL_String += ");"
            ' The commit depends on the affected-row count returned for the insert; any count
            ' other than 1 rolls back, which also undoes the delete above.
            If Me.myMdbConn.ExecuteNonQuery(SQL_String, False) = 1 Then
                Me.myMdbConn.ExecuteNonQuery("COMMIT TRANSACTION", False)
            Else
                Me.myMdbConn.ExecuteNonQuery("ROLLBACK TRANSACTION", False)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    Private Function myCoalesce(ByVal myValue As Object, ByVal myAlternativeValue As String) As String
        ' The result starts as the fallback, so Nothing, an empty string or an exception during
        ' conversion all return the alternative unchanged.
        myCoalesce = myAlternativeValue
        Try
            If Not (myValue Is Nothing) Then
                If (myValue.ToString.Length > 0) Then
                    ' Quotes are doubled and the text is wrapped in quotes, so O'Neil yields
                    ' 'O''Neil'; text made only of spaces counts as non-empty and is stored as
                    ' given.
                    myCoalesce = "'" + myValue.ToString.Replace("'", "''") + "'"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
        Return myCoalesce
    End Function
End Class
