''' <summary>
''' Shows a chosen import file in a preview grid and lets the user map its columns to a target
''' table. The mapped rows are then copied into a DataSet that the caller supplies. The constructor
''' keeps the FileImport object, the table definition and the DataSet. Load fills the grid, applies
''' the default column mapping, attaches the handlers and runs the first status check. Each
''' double-click on a column header changes the mapping and repeats that check, which enables the
''' import button and colours the traffic-light buttons. The import button copies the data, stores
''' the result in a flag the caller reads, and closes the dialog with DialogResult.OK.
''' </summary>
Public Class EVLAREL_Import_00001

    Private xDataTableDefinition As EVLAREL_Data.DataTableDefinition
    Private xDS_Data As DataSet
    Private xFileImportObject As EVLAREL_Import.FileImport
    ''' <summary>
    ''' Stays False unless the import button ran. The Exit button also closes with DialogResult.OK,
    ''' so the caller can tell an import from an exit only through this flag.
    ''' </summary>
    Private xDataImported As Boolean = False

    Friend ReadOnly Property GetDataImported() As Boolean
        Get
            GetDataImported = xDataImported
        End Get
    End Property

    Friend ReadOnly Property GetDataTableDefinition() As EVLAREL_Data.DataTableDefinition
        Get
            GetDataTableDefinition = xDataTableDefinition
        End Get
    End Property

    Friend ReadOnly Property GetDS_Data() As DataSet
        Get
            ' Returns the DataSet object passed to the constructor, so rows added by the import
            ' are visible to the caller through its own reference.
            GetDS_Data = xDS_Data
        End Get
    End Property

    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        '
        Try
            '
            ' Buttonklick ist ein OK in der EVLAREL_Stammdaten
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
            '
        Catch ex As Exception
            ' Errors are shown in a message box and not passed on, so the dialog stays open when
            ' Close fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub EVLAREL_Import_00001_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            '
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            ' Detaches the Click handlers that Load attached. RemoveHandler on a delegate that was
            ' never added does nothing, so this is harmless when Load ended early.
            RemoveHandler ToolStripButton_ImportStarten.Click, AddressOf Eventhandler_ToolStripButton_ImportStarten_Click
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub EVLAREL_Import_00001_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '
        ' Datei einlesen
        '
        Dim sImportDateiName As String = vbNullString
        '
        Try
            '
            If xFileImportObject Is Nothing Then
                ' Without a FileImport object nothing can be previewed, so the form closes before
                ' any handler is attached.
                Close()
                Exit Sub
            End If
            '
            sImportDateiName = String.Empty
            ' Fills the preview grid from a file the user picks and returns its name through the
            ' ByRef argument. False means the selection was cancelled.
            If EVLAREL_Import.FileImport.Aktion_LoadFileToDgv_Preview(DataGridView_Importdatei, True, True, sImportDateiName) = False Then
                'keine Datei zum Import ausgewählt (Abbruch)
                Close()
            Else
                Me.ToolStripStatusLabel_ImportDateiName.Text = sImportDateiName
            End If
            '
            xFileImportObject.Aktion_SetImportColumns_by_DefaultSynonyms(DataGridView_Importdatei)
            '
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_ImportStarten.Click, AddressOf Eventhandler_ToolStripButton_ImportStarten_Click
            ' A header double-click is the only way the user changes the mapping after Load, and
            ' its handler repeats the status check.
            AddHandler DataGridView_Importdatei.ColumnHeaderMouseDoubleClick, AddressOf Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick
            '
            Dim strMyConstraints As String = String.Empty
            For Each colname As String In xFileImportObject.GetUniqueColumns.Keys
                ' Builds a comma-separated list of the unique-column keys. For keys "A" and "B"
                ' the loop gives " A, B," and TrimEnd turns it into " A, B".
                strMyConstraints = strMyConstraints & " " & colname & ","
            Next
            strMyConstraints = strMyConstraints.TrimEnd(","c)

            'wegen Ampellogik so eingesetzt
            Label_Importhinweis_Dupli.Text = String.Empty
            Label_ImportHinweis_Duplikate.Text = String.Empty
            Button_HinweisAmpel_Duplikate.BackColor = System.Drawing.Color.LightGray
            
            ' The duplicate hint appears only when at least one unique column exists. Otherwise
            ' both labels stay empty and the light stays gray.
            If strMyConstraints.Length > 0 Then
                Label_Importhinweis_Dupli.Text = "O.K. - Duplikate werden nicht importiert."
                Label_ImportHinweis_Duplikate.Text = "(Folgende Spalten müssen eindeutig sein: " & strMyConstraints & ")"
            End If
            ' Runs the check once here so the import button and the lights match the default
            ' mapping before the user does anything.
            Aktion_Check_For_Valid_ImportStatus_SetGUI()
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Friend Sub New(ByRef yFileImportObject As EVLAREL_Import.FileImport, ByRef ySL_DataDefinition As EVLAREL_Data.DataTableDefinition, ByRef yDS_Data As System.Data.DataSet, Optional ByVal LocalBetriebsnummer As String = "unbekannt")

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Try
            '
            xDataTableDefinition = ySL_DataDefinition
            xDS_Data = yDS_Data
            ' Keeps references to the caller's objects. The ByRef parameters are only read, never
            ' reassigned.
            xFileImportObject = yFileImportObject
            '
            If xFileImportObject Is Nothing Then
                Me.Close()
            Else
                xFileImportObject.Aktion_SetImportColumns_by_DefaultSynonyms(DataGridView_Importdatei)
                ' The window title shows the key of the import table so the user sees which target
                ' is being filled.
                Text = "Datei-Import:  [" & xFileImportObject.GetImportDataTableKey & "]"
                '
                xFileImportObject.GetImport_ColumnIndex.Clear() 'einzig sinnvolle Nutzung, Nothings sind nicht gültig
            End If
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Runs two separate checks and shows both on the traffic light. The first tests whether the
    ''' data in each mapped column fits the table definition's types. The second tests whether every
    ''' required column is mapped. The Boolean result is never set to True, and callers ignore it.
    ''' </summary>
    Private Function Aktion_Check_For_Valid_ImportStatus_SetGUI() As Boolean
        Aktion_Check_For_Valid_ImportStatus_SetGUI = False
        '
        '########################################################################################################################################
        ' Initialiserung und Benamung:
        '
        ' Rückgabewerte, bei Eintritt in diese Routine:
        '   bColumns- Zuordnung = FALSCH
        '   sMissingColumns     = ""
        '   sNotValidColumns    = ""
        '
        Dim sNotValidColumns As String
        Dim bColumnsMatching As Boolean
        '
        ' ------------------------------------------------------------------------
        Dim InfoText As System.String
        Dim sMissingColumns As String
        '
        Dim bValidImportStatus As Boolean
        '########################################################################################################################################
        '
        Try
            '
            '---------------------------------------------------------------------------
            'Spaltenzuordnung checken
            '
            sNotValidColumns = String.Empty
            ' The last argument is the inverse of the "do not import first row" box, so the type
            ' check follows the current state of that box.
            bColumnsMatching = xFileImportObject.Aktion_Check_For_Valid_ImportDataType(DataGridView_Importdatei, GetDataTableDefinition, sNotValidColumns, Not CheckBox_Details_DoNotImportFirstDataRow.Checked)
            
            '---------------------------------------------------------------------------
            ' Importdaten checken und ClassVar SpaltenzuordnungErfolg der Klasse EVLAREL_Import.FileImport festlegen (False oder True)
            '
            sMissingColumns = String.Empty
            bValidImportStatus = xFileImportObject.Aktion_Check_For_Valid_ImportStatus(sMissingColumns)
            ' Only completeness controls the import button, so a type mismatch (orange) still
            ' leaves it enabled.
            ToolStripButton_ImportStarten.Enabled = bValidImportStatus

            '---------------------------------------------------------------------------
            ' Ampel leeren bzw. auf grau schalten
            Button_HinweisAmpel_Spaltenzuordnung.BackColor = System.Drawing.Color.LightGray
            ' All lights and labels are reset first, so only the colours for the current state
            ' remain.
            Button_Ampel_rot.BackColor = System.Drawing.Color.LightGray
            Button_Ampel_orange.BackColor = System.Drawing.Color.LightGray
            Button_Ampel_gruen.BackColor = System.Drawing.Color.LightGray
            Label_Importhinweis_Zuordnung.Text = String.Empty
            Label_ImportHinweis_SpaltenZuordnung.Text = String.Empty
            '
            If bValidImportStatus = True And bColumnsMatching = True Then
                'Pflichtspalten=O.K und Spalten sind vom richtigen Typ- OK-Fall
                InfoText = "O.K. - Die aktuelle Spaltenzuordnung ermöglicht den Datenimport."
                Label_Importhinweis_Zuordnung.Text = InfoText
                Label_ImportHinweis_SpaltenZuordnung.Text = String.Empty
                '
                Label_Importhinweis_Zuordnung.ForeColor = System.Drawing.Color.Black
                Label_ImportHinweis_SpaltenZuordnung.ForeColor = System.Drawing.Color.Gray
                '
                Button_Ampel_gruen.BackColor = System.Drawing.Color.Lime
            Else
                ' Orange case: the mapping is complete, but some columns hold values of the wrong
                ' type. sNotValidColumns names them.
                If bColumnsMatching = False Then
                    InfoText = "Fehler! - Die Spaltenzuordnung ist eventuell falsch."
                    Label_Importhinweis_Zuordnung.Text = InfoText
                    Label_ImportHinweis_SpaltenZuordnung.Text = "[Event. falsch zugeordnet: " & sNotValidColumns & "]"
                    '
                    Label_Importhinweis_Zuordnung.ForeColor = System.Drawing.Color.Orange
                    Label_ImportHinweis_SpaltenZuordnung.ForeColor = System.Drawing.Color.Orange
                    Button_Ampel_orange.BackColor = System.Drawing.Color.Orange
                    Button_HinweisAmpel_Spaltenzuordnung.BackColor = System.Drawing.Color.Orange
                End If
                ' When both checks fail, the red text is placed in front of the orange text
                ' already in the labels. For missing "X" and invalid "Y" the detail reads
                ' "[Spalten noch zuzuordnen: X] [Event. falsch zugeordnet: Y]". The summary button
                ' ends red because red is set after orange.
                If bValidImportStatus = False Then
                    InfoText = "Fehler! - Die Spaltenzuordnung ist lückenhaft. " & Label_Importhinweis_Zuordnung.Text
                    Label_Importhinweis_Zuordnung.Text = InfoText
                    Label_ImportHinweis_SpaltenZuordnung.Text = "[Spalten noch zuzuordnen: " & sMissingColumns & "] " & Label_ImportHinweis_SpaltenZuordnung.Text
                    '
                    Label_Importhinweis_Zuordnung.ForeColor = System.Drawing.Color.Red
                    Label_ImportHinweis_SpaltenZuordnung.ForeColor = System.Drawing.Color.Red
                    Button_Ampel_rot.BackColor = System.Drawing.Color.Red
                    Button_HinweisAmpel_Spaltenzuordnung.BackColor = System.Drawing.Color.Red
                End If
            End If
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Copies the previewed rows into the DataSet using the current mapping. The checkbox state
    ''' controls whether the first data row is copied. The returned result goes into xDataImported,
    ''' and the dialog closes with OK whatever that result is. An exception leaves the form open and
    ''' shows the message.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_ImportStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '
        Try
            '
            'Daten aus dem Importdatei-Vorschau-DGV in das DataSet übertragen
            xDataImported = xFileImportObject.Aktion_Load_DgvPreview_ToDataSet(DataGridView_Importdatei, GetDS_Data, GetDataTableDefinition, CheckBox_Details_DoNotImportFirstDataRow.Checked)
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
            '
        Catch ex As Exception
            ' Fehler beim Datei-Import
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        '
        Try
            If TypeOf sender Is DataGridView Then
                Dim myDataGridView As DataGridView = CType(sender, DataGridView)
                ' The header cell of the clicked column is passed to the FileImport object, which
                ' reassigns that column. The status check afterwards runs even when the sender is
                ' not a grid.
                Dim mydatagridviewHeaderCell As DataGridViewHeaderCell = myDataGridView.Columns(e.ColumnIndex).HeaderCell
                '
                xFileImportObject.Aktion_DataGridView_ImportPreview_SpalteZuordnen(myDataGridView, mydatagridviewHeaderCell)
            End If
            ' Spaltenzuordnung checken und ClassVar SpaltenzuordnungErfolg der Klasse EVLAREL_Import.FileImport festlegen (False oder True)
            Aktion_Check_For_Valid_ImportStatus_SetGUI()
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
End Class
