Partial Public Class TorveTro_00027
    ''' <summary>
    ''' Text put into the window title once the form has loaded.
    ''' </summary>
    Private xDialogTitle As String = "Import Lieferanten / Mitarbeiter"
    ''' <summary>
    ''' Name of the table that is imported into, used both to find its definition in
    ''' xDataTableDefinition and to find the target DataTable in xDS_Data.
    ''' </summary>
    Private xDataTableKey As String = "kontakt"
    ''' <summary>
    ''' Reference to the caller's DataSet; imported rows are added straight into its table, so the
    ''' caller sees them without any copy-back.
    ''' </summary>
    Private xDS_Data As DataSet
    Private xColKeys As New SortedList(Of String, String)                                                   'Schlüssel (s. myDataDefinition ) , Headertext (Tabellenkopf)
    Private xColKeys_ImportZuordnung As New SortedList(Of String, Integer)                                  'Schlüssel (s. myDataDefinition ) , Spaltenindex in DGV_Import
    ''' <summary>
    ''' Caller's table definitions keyed by table name; only the entry under xDataTableKey is read,
    ''' to fill xColKeys with the columns that can be mapped.
    ''' </summary>
    Private xDataTableDefinition As SortedList(Of String, myData.myDataTableDefinition)
    ''' <summary>
    ''' Key passed to LoadFileToDgv, which takes it as a parameter but does not read it.
    ''' </summary>
    Private xImportRowZurodnungKey As String = "ImportZuordnung"
    ''' <summary>
    ''' Becomes True only after an import has run, so a caller can tell an import from a plain exit,
    ''' since both close the form with DialogResult.OK.
    ''' </summary>
    Private xDataImported As Boolean = False
    ''' <summary>
    ''' Header text found in the import file mapped to a definition key; filled by LoadSynonyms and
    ''' matched case-sensitively against the first grid row.
    ''' </summary>
    Private xImportColumnSynonyms As New SortedList(Of String, String)
    ''' <summary>
    ''' Definition keys that must all be mapped before the import button is enabled; only the keys
    ''' are used, the values stay empty.
    ''' </summary>
    Private xRequiredColumns As New SortedList(Of String, String)
    ''' <summary>
    ''' Definition keys whose mapped values together form the duplicate check; only the keys are
    ''' used.
    ''' </summary>
    Private xUniqueColumns As New SortedList(Of String, String)


#Region "Definition: public property"
    ''' <summary>
    ''' Read by the caller after the dialog closes to see whether rows were added to the DataSet.
    ''' </summary>
    Friend ReadOnly Property GetDataImported As Boolean
        Get
            Return xDataImported
        End Get
    End Property
    ''' <summary>
    ''' The properties below hand out the live collections, not copies, so changes made through them
    ''' change the form's state.
    ''' </summary>
    Friend ReadOnly Property GetImportColumnSynonyms As SortedList(Of String, String)
        Get
            Return xImportColumnSynonyms
        End Get
    End Property
    Friend ReadOnly Property GetRequiredColumns As SortedList(Of String, String)
        Get
            Return xRequiredColumns
        End Get
    End Property
    Friend ReadOnly Property GetUniqueColumns As SortedList(Of String, String)
        Get
            Return xUniqueColumns
        End Get
    End Property
    Friend ReadOnly Property GetDS_Data As DataSet
        Get
            Return xDS_Data
        End Get
    End Property
    Friend ReadOnly Property GetColKeys As SortedList(Of String, String)
        Get
            Return xColKeys
        End Get
    End Property
    Friend ReadOnly Property GetColKeys_ImportZuordnung As SortedList(Of String, Integer)
        Get
            Return xColKeys_ImportZuordnung
        End Get
    End Property
    Friend ReadOnly Property getDataTableDefinition As SortedList(Of String, myData.myDataTableDefinition)
        Get
            Return xDataTableDefinition
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Closes with DialogResult.OK without importing; xDataImported stays False in that case.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Detaches the click handlers that the Load handler attached.
    ''' </summary>
    Private Sub TorveTro_00027_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler ToolStripButton_ImportStarten.Click, AddressOf Eventhandler_ToolStripButton_ImportStarten_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Order matters here: the file is loaded into the grid first, then the synonym, required and
    ''' unique lists are filled, then xColKeys is built, and only after that can headers be matched
    ''' and the import status checked, because the matching step looks up keys in xColKeys.
    ''' </summary>
    Private Sub TorveTro_00027_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The text box is passed ByRef as a property, so Visual Basic copies the chosen file
            ' path back into it after the call; on cancel or error the function returns False and
            ' Close is called.
            If LoadFileToDgv(Me.DataGridView_Importdatei, True, True, Me.TextBox_ImportDateiname.Text, xImportRowZurodnungKey) = False Then
                Me.Close()
            End If
            LoadSynonyms(GetImportColumnSynonyms)
            LoadRequiredColumns(GetRequiredColumns)
            LoadUniqueColumns(GetUniqueColumns)
            Me.Text = xDialogTitle
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_ImportStarten.Click, AddressOf Eventhandler_ToolStripButton_ImportStarten_Click
            AddHandler DataGridView_Importdatei.ColumnHeaderMouseDoubleClick, AddressOf Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick
            ' Mono raises no ColumnHeaderMouseDoubleClick, so there a double click on a header is
            ' passed on from MouseDoubleClick.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler DataGridView_Importdatei.MouseDoubleClick, AddressOf Eventhandler_DataGridView_Importdatei_MouseDoubleClick
            ' xColKeys is rebuilt from the definition of the "kontakt" table: each DVO_Column adds
            ' its Key with its header text, and other DataValueObject types are skipped. If the
            ' definition or the table key is missing, xColKeys stays empty, so no header can be
            ' matched and the required check fails.
            GetColKeys.Clear()
            Dim xTableKey As String = Me.xDataTableKey
            If Not getDataTableDefinition Is Nothing Then
                If getDataTableDefinition.ContainsKey(xTableKey) = True Then
                    Dim xDtd As myData.myDataTableDefinition = getDataTableDefinition(xTableKey)
                    For Each xDvo As myData.DataValueObject In xDtd.DataValueObjects.Values
                        If TypeOf (xDvo) Is myData.DVO_Column Then
                            GetColKeys.Add(CType(xDvo, myData.DVO_Column).Key, CType(xDvo, myData.DVO_Column).xHeaderText)
                        End If
                    Next
                End If
            End If
            ' Maps file columns to definition keys from the header row, then enables or disables
            ' the import button according to the required keys.
            Set_ImportColumns_by_DefaultSynonyms(DataGridView_Importdatei, GetImportColumnSynonyms)
            Me.Check_For_Valid_ImportStatus(GetColKeys_ImportZuordnung, GetRequiredColumns)
            ' Builds the list of unique keys for the label; SortedList returns keys in sorted
            ' order, so the default keys give " bezeichnung, nachname, vorname" after the last
            ' comma is trimmed.
            Dim xDuplikatcheck As String = String.Empty
            For Each xKey As String In Me.GetUniqueColumns.Keys
                xDuplikatcheck += " " & xKey & ","
            Next
            xDuplikatcheck = xDuplikatcheck.TrimEnd(",")
            Me.Label_DuplikateInformation.Text = String.Empty
            ' With no unique keys the string stays empty and the label stays blank.
            If xDuplikatcheck.Length > 0 Then
                Me.Label_DuplikateInformation.Text = "Duplikate werden nicht importiert, abgeglichen werden folgende Spalten: " & xDuplikatcheck
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the references passed in; the optional third parameter is accepted but not read here.
    ''' </summary>
    Friend Sub New(ByRef ySL_DataDefinition As SortedList(Of String, myData.myDataTableDefinition), ByRef yDS_Data As DataSet, _
                   Optional ByVal LocalBetriebsnummer As String = "unbekannt")
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        xDataTableDefinition = ySL_DataDefinition
        xDS_Data = yDS_Data
    End Sub
    ''' <summary>
    ''' Fills the synonym table from scratch. Each definition key maps to itself, and common header
    ''' spellings map to a key, e.g. "Kurzname" and "Name" map to "bezeichnung" and "Funkschlüssel"
    ''' maps to "autokey". Keys are compared case-sensitively, so "name" and "Name" are separate
    ''' entries. Adding a key twice throws, and the catch then skips every entry after the
    ''' duplicate.
    ''' </summary>
    Private Sub LoadSynonyms(ByRef ySynonyms As SortedList(Of String, String))
        Try
            With ySynonyms
                .Clear()
                .Add("bezeichnung", "bezeichnung")
                .Add("vorauswahl", "vorauswahl")
                .Add("id", "id")
                .Add("autokey", "autokey")
                .Add("flaechelf", "flaechelf")
                .Add("vorname", "vorname")
                .Add("nachname", "nachname")
                .Add("strasse", "strasse")
                .Add("hausnummer", "hausnummer")
                .Add("plz", "plz")
                .Add("ort", "ort")
                .Add("steuernummer", "steuernummer")
                .Add("ist_pauschalierer", "ist_pauschalierer")
                .Add("bankname", "bankname")
                .Add("blz", "blz")
                .Add("kontonummer", "kontonummer")
                .Add("stundensatz", "stundensatz")
                .Add("anmerkung", "anmerkung")

                .Add("Name", "bezeichnung")
                .Add("name", "bezeichnung")
                .Add("Bezeichnung", "bezeichnung")
                .Add("Kurzbezeichnung", "bezeichnung")
                .Add("Kurzname", "bezeichnung")
                .Add("FunkNr", "autokey")
                .Add("AutoKey", "autokey")
                .Add("Funkschlüssel", "autokey")
                .Add("Funk", "autokey")
                .Add("Lieferantennummer", "autokey")

                .Add("Vorname", "vorname")
                .Add("Nachname", "nachname")
                .Add("Strasse", "strasse")
                .Add("Hausnummer", "hausnummer")
                .Add("PLZ", "plz")
                .Add("Ort", "ort")
                .Add("Steuernummer", "steuernummer")
                .Add("Ist_Pauschalierer", "ist_pauschalierer")
                .Add("Bankname", "bankname")
                .Add("BLZ", "blz")
                .Add("Kontonummer", "kontonummer")
                .Add("Stundensatz", "stundensatz")
                .Add("Anmerkung", "anmerkung")
                .Add("notiz", "anmerkung")
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Definition keys that must be mapped before the import can start; the check is done in
    ''' Check_For_Valid_ImportStatus.
    ''' </summary>
    Private Sub LoadRequiredColumns(ByRef yRequiredColumns As SortedList(Of String, String))

        Try
            With yRequiredColumns
                .Clear()
                .Add("bezeichnung", String.Empty)
                .Add("vorname", String.Empty)
                .Add("nachname", String.Empty)
                .Add("autokey", String.Empty)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Definition keys that LoadDgvToDataSet combines into the filter for the duplicate check.
    ''' </summary>
    Private Sub LoadUniqueColumns(ByRef yUniqueColumns As SortedList(Of String, String))

        Try
            With yUniqueColumns
                .Clear()
                .Add("bezeichnung", String.Empty)
                .Add("vorname", String.Empty)
                .Add("nachname", String.Empty)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a semicolon-separated file and writes every line, the header line
    ''' included, into the grid as text rows. The header row stays as grid row 0 on purpose:
    ''' Set_ImportColumns_by_DefaultSynonyms reads only that row, and LoadDgvToDataSet skips it.
    ''' Returns True only when the whole file has been read.
    ''' </summary>
    Private Shared Function LoadFileToDgv(ByRef yDgv As DataGridView, ByVal ClearOldColumns As Boolean, ByVal ClearOldValues As Boolean, _
                                         ByRef yPathAndFileName As String, ByVal yImportRowZurodnungKey As String) As Boolean
        LoadFileToDgv = False
        Try
            Dim xDelimiter As String = ";"
            Dim xFirstText As Boolean = True
            '■Auswahl Importdatei im Dateidialog
            Dim xOpenFileDialog As New OpenFileDialog
            ' The dialog starts on the desktop unless the folder TorveTro/Daten under Program
            ' Files exists.
            Dim xPathAndFileName As String = My.Computer.FileSystem.SpecialDirectories.Desktop
            Dim xAppData As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "/TorveTro/Daten"
            If IO.Directory.Exists(xAppData) = True Then
                xPathAndFileName = xAppData
            End If
            With xOpenFileDialog
                .Title = "Auswahl Lieferanten-Datei (*.csv, *.txt)"
                .ValidateNames = True
                .ShowReadOnly = False
                .Multiselect = False
                .InitialDirectory = xPathAndFileName
                .Filter = "CSV-Dateien (*.csv)|*.csv|Text-Dateien (*.txt)|*.txt"
                .CheckFileExists = True
                .CheckPathExists = True
            End With
            ' On cancel the dialog is disposed and the function leaves with its default result,
            ' False.
            If xOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                yPathAndFileName = xOpenFileDialog.FileName.Replace("\", "/")
            Else
                xOpenFileDialog.Dispose()
                Exit Function
            End If
            Dim xFileNameText As String = xOpenFileDialog.FileName.Replace("\", "/")
            xOpenFileDialog.Dispose()
            '■DGV Vorbereiten
            With yDgv
                ' The grid is made read-only and cell-select only, so the only way to change a
                ' mapping is a double click on a column header.
                If ClearOldValues = True Then
                    .Rows.Clear()
                End If
                If ClearOldColumns = True Then
                    .Columns.Clear()
                End If
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .ReadOnly = True
                .AllowUserToOrderColumns = False     'ermöglicht es den Benutzern, die Spalte zu ziehen, um eine andere Position einzunehmen. 
                .AllowUserToResizeRows = False
            End With
            '■Importdatei in DGV schreiben
            If xDelimiter.Length = 0 Then
                MsgBox("Spalten-Trennzeichen der Importdatei unbekannt", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Function
            End If
            Dim xLoadHeadders As Boolean = True                                                 'Tabellenkopf laden
            Dim xLoadRows As Boolean = True                                                     'Daten laden
            Dim xCols As New SortedList(Of String, String)                                      'Wird in der ersten Zeile der csv mit den Spaltennamen gefüllt
            Dim xRowHasAlreadyBeeAded As Boolean = False                                        'wird bei der ersten Zeile ohne Spalteninhalt (leere Zeile) gesetzt.
            '■jetzt dürfen selbst Leerzeilen mit Leerzeichen (;;;;;;) in die csv-Datei gepackt werden. ■xRowHasAlreadyBeeAded ist somit seit 2007 ohne Wirkung
            Using sr As IO.StreamReader = IO.File.OpenText(xFileNameText)
            While sr.Peek() >= 0
                Dim xCurrentLine As String = sr.ReadLine
                ' Only the first line builds the columns; its fields are split on each semicolon,
                ' and no quoting is interpreted, so a semicolon inside a value starts a new
                ' column.
                If xLoadHeadders = True Then
                    Dim xSSV() As String = xCurrentLine.Split(CChar(xDelimiter))
                    For xIndex As Integer = 0 To xSSV.Length - 1
                        Dim xValue As String = xSSV(xIndex)
                        ' Keys are the field index padded to four digits so that the SortedList
                        ' keeps the file order, e.g. "0010" sorts after "0009", whereas "10" would
                        ' sort before "2"; this holds up to 9999 columns.
                        xCols.Add(xCols.Count.ToString.PadLeft(4, "0"), xValue)
                    Next
                    yDgv.Columns.Clear()
                    For Each xKey As String In xCols.Keys
                        Dim xTextCol As New DataGridViewTextBoxColumn
                        With xTextCol
                            ' Every header starts as "n.n."; the real file header text stays in
                            ' row 0 of the grid and is matched from there.
                            .HeaderText = "n.n."
                            .DataPropertyName = xCols(xKey).ToLower()
                            ' The padded index becomes the column name, and DataPropertyName holds
                            ' the lowercased file header.
                            .Name = xKey
                            .MinimumWidth = 40
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                            .ReadOnly = True
                        End With
                        yDgv.Columns.Add(xTextCol)
                    Next
                    xLoadHeadders = False
                End If
                ' Each line, the first one included, is fitted to the header's column count: extra
                ' fields are dropped and missing ones stay Nothing. With three header columns,
                ' "a;b;c;d" keeps a, b and c, and "a" leaves the last two cells empty.
                Dim xValues(xCols.Count - 1) As Object
                Dim i As Integer = 0
                For Each xValue As String In xCurrentLine.Split(CChar(xDelimiter))
                    If i < xValues.Length Then xValues.SetValue(xValue, i)
                    i += 1
                Next
                Dim xRow As Integer = yDgv.Rows.Add(xValues)
                xRowHasAlreadyBeeAded = True
            End While
            End Using
            LoadFileToDgv = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
    ''' <summary>
    ''' Runs only when the DataSet contains the "kontakt" table; otherwise nothing happens and the
    ''' dialog stays open.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_ImportStarten_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim xTableKey As String = Me.xDataTableKey
            If GetDS_Data.Tables.Contains(xTableKey) = True Then
                Dim xDT As DataTable = GetDS_Data.Tables(xTableKey)
                ' Only this path sets xDataImported before closing with OK.
                LoadDgvToDataSet(DataGridView_Importdatei, xDT, GetColKeys_ImportZuordnung, GetUniqueColumns)
                xDataImported = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Copies every grid row after the header row into yDataTable through the key-to-column-index
    ''' mapping, gives each row a new id, and skips rows whose unique columns match a row already in
    ''' the table. Any exception stops the loop, and rows added before it stay in the table.
    ''' </summary>
    Private Shared Sub LoadDgvToDataSet(ByRef yDGV As DataGridView, ByRef yDataTable As DataTable, _
                                  ByRef yColKeysZuordnung As SortedList(Of String, Integer), ByRef yUniqueColumns As SortedList(Of String, String))
        Try
            Dim xReadRows As Integer = 0
            Dim xImportRowsOK As Integer = 0
            Dim xImportRowsNOK As Integer = 0
            ' The id column name is fixed; when the table has no "id" column, no id is set.
            Dim xAutoIdKey As String = "id"
            Dim xAutoIdValue As Integer = 1
            Dim xDuplikatCheck_WhereClause As String = String.Empty

            '#Neuer Autoid-Wert
            If yDataTable.Columns.Contains(xAutoIdKey) = True Then
                For Each xDataRow As DataRow In yDataTable.Rows
                    If xDataRow.IsNull(xAutoIdKey) = False Then
                        Dim xTempValue As Integer = 0
                        If Integer.TryParse(xDataRow.Item(xAutoIdKey).ToString, xTempValue) = True Then
                            If xTempValue > xAutoIdValue Then
                                xAutoIdValue = xTempValue
                            End If
                        End If
                    End If
                Next
            End If

            If Not yDGV Is Nothing Then
                Dim xIsFirstRow As Boolean = True
                For Each xDgvRow As DataGridViewRow In yDGV.Rows                                                    'Jede Zeile enthält Rohdaten zum Import
                    '■Exemplaskopf der csv-Datei überspringen
                    If xIsFirstRow = True Then
                        xIsFirstRow = False
                    Else
                        xReadRows += 1
                        xDuplikatCheck_WhereClause = String.Empty
                        ' The array is sized to the table's columns, so columns that get no value
                        ' stay Nothing in the new row.
                        Dim xValues(yDataTable.Columns.Count - 1) As Object
                        ' The id is raised before the duplicate check, so a skipped duplicate
                        ' still uses up a number. With existing ids 3 and 7, the first imported
                        ' row gets 8; with an empty table it gets 2.
                        If xAutoIdKey.Length > 0 Then
                            If yDataTable.Columns.Contains(xAutoIdKey) = True Then
                                xAutoIdValue += 1
                                xValues.SetValue(xAutoIdValue, yDataTable.Columns.IndexOf(xAutoIdKey))
                            End If
                        End If
                        For Each xDgvCell As DataGridViewCell In xDgvRow.Cells                                      'Jede Zelle enthält Rohdatenzum Import
                            Dim xDGVColIndex As Integer = xDgvCell.OwningColumn.Index
                            ' The mapping is searched by value (grid column index) to find its
                            ' key; cells in unmapped columns are ignored.
                            If yColKeysZuordnung.ContainsValue(xDGVColIndex) = True Then
                                '■Importdatei-Wert in Werte-Array schreiben
                                Dim xKey As String = yColKeysZuordnung.Keys.Item(yColKeysZuordnung.IndexOfValue(xDGVColIndex))
                                ' A mapped key that is not a column of the table adds no value,
                                ' but it still joins the duplicate filter if it is a unique key.
                                If yDataTable.Columns.Contains(xKey) = True Then
                                    Dim xDataTableColindex As Integer = yDataTable.Columns.IndexOf(xKey)
                                    xValues.SetValue(xDgvCell.Value, xDataTableColindex)
                                End If
                                '■Importdatei-Wert in DuplikateCheck-Where-Klausel moglieren
                                Dim xDuplikatsWert As String = "NULL"
                                If yUniqueColumns.ContainsKey(xKey) = True Then
                                    If Not xDgvCell.Value Is Nothing Then
                                        ' Single quotes are doubled so that the value stays one
                                        ' string literal inside the DataTable.Select expression.
                                        xDuplikatsWert = "'" & xDgvCell.Value.ToString.Replace("'", "''") & "'"
                                    End If
                                    If xDuplikatCheck_WhereClause.Length > 0 Then
                                        xDuplikatCheck_WhereClause = xDuplikatCheck_WhereClause & " AND "
                                    End If
                                    ' Conditions are joined in grid column order, e.g.
                                    ' bezeichnung='Hof' AND vorname='Eva' AND nachname='Berg'.
                                    xDuplikatCheck_WhereClause += xKey & "=" & xDuplikatsWert
                                End If
                            End If
                        Next
                        ' When no unique key is mapped, every row is added without a check.
                        If xDuplikatCheck_WhereClause.Length = 0 Then
                            xImportRowsOK += 1
                            yDataTable.Rows.Add(xValues)
                        Else
                            Dim xDuplikatExists As Boolean = False
                            Dim xDuplikatDataRow() As DataRow
                            ' The search covers the rows already in the table, including rows
                            ' added earlier in this import, so a repeat inside the file is also
                            ' counted as a duplicate.
                            xDuplikatDataRow = yDataTable.Select(xDuplikatCheck_WhereClause)
                            For Each xDuplikatRow As DataRow In xDuplikatDataRow
                                xDuplikatExists = True
                                xImportRowsNOK += 1
                                Exit For
                            Next
                            If xDuplikatExists = False Then
                                xImportRowsOK += 1
                                yDataTable.Rows.Add(xValues)
                            End If
                        End If
                    End If
                Next
            End If
            ' Rows read minus duplicates equals rows imported, unless an exception cut the loop
            ' short.
            Dim xText As String = "Es wurden insgesamt " & xReadRows & " Datensätze gelesen." & ControlChars.CrLf
            xText += "Davon konnten " & xImportRowsOK & " Datensätze importiert werden." & ControlChars.CrLf
            xText += "Davon konnten " & xImportRowsNOK & " Datensätze nicht importiert werden, weil sie bereits vorhanden sind." & ControlChars.CrLf
            MsgBox(xText, MsgBoxStyle.Information, "Import agebschlossen")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Matches each cell of the first grid row, which holds the file headers, against the synonyms;
    ''' a match whose key is in xColKeys relabels the column header with the display text, keeps the
    ''' key in the header's Tag, colours the cell green and records key to column index. Example:
    ''' the header "Kurzname" gives "bezeichnung", and if xColKeys has it, the column shows that
    ''' key's header text.
    ''' </summary>
    Private Sub Set_ImportColumns_by_DefaultSynonyms(ByRef yDGV As DataGridView, ByRef ySynonyms As SortedList(Of String, String))
        Try
            For Each xDgvRow As DataGridViewRow In yDGV.Rows
                For Each xDGVCell As DataGridViewCell In xDgvRow.Cells
                    Dim xText As String = String.Empty
                    If Not xDGVCell.Value Is Nothing Then
                        xText = xDGVCell.Value.ToString
                    End If
                    '■Importdateiheader durchlaufen und versuchen Spalten vordefiniert zu belegen
                    If ySynonyms.ContainsKey(xText) = True Then
                        Dim xSynonymKey As String = ySynonyms(xText)
                        If GetColKeys.ContainsKey(xSynonymKey) = True Then
                            ' ■Header anpassen
                            With xDGVCell.OwningColumn.HeaderCell
                                .Value = GetColKeys(xSynonymKey)
                                .Tag = xSynonymKey
                            End With
                            xDGVCell.Style.BackColor = Drawing.Color.LightGreen
                            ' If two file columns match the same key, both get relabeled, but the
                            ' mapping keeps the leftmost one.
                            If GetColKeys_ImportZuordnung.ContainsKey(xSynonymKey) = False Then                      ' nur von erster Zeile
                                GetColKeys_ImportZuordnung.Add(xSynonymKey, xDGVCell.OwningColumn.Index)
                            End If
                        End If
                    End If
                Next
                ' Leaves after the first row, so data rows are never matched.
                Exit For                'zweite und folgende Zeilen ignorieren
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Allows the import only when every required key is in the mapping, enables or disables the
    ''' import button to match, and shows the missing keys. Example: if only autokey is unmapped,
    ''' the button is disabled and the label ends in " autokey".
    ''' </summary>
    Private Function Check_For_Valid_ImportStatus(ByRef yColKeys_ImportZuordnung As SortedList(Of String, Integer), _
                                                  ByRef yRequiredColumns As SortedList(Of String, String)) As Boolean
        Check_For_Valid_ImportStatus = False
        Try
            '■notwendige Daten gelesen?
            Dim xMessage As String = String.Empty
            Dim xImportAllowed As Boolean = True
            For Each xRequCol As String In yRequiredColumns.Keys
                If yColKeys_ImportZuordnung.ContainsKey(xRequCol) = False Then
                    xImportAllowed = False
                    xMessage += " " & xRequCol & ","
                End If
            Next
            xMessage = xMessage.TrimEnd(",")
            Check_For_Valid_ImportStatus = xImportAllowed
            Me.ToolStripButton_ImportStarten.Enabled = xImportAllowed
            If xImportAllowed = True Then
                With Me.Button_Spaltenzuordnung
                    .Text = "Spaltenzuordnung O.K."
                    .BackColor = Drawing.Color.LightGreen
                    .ForeColor = Drawing.Color.Black
                End With
                Me.Label_fehlendeSpaltenzuordnung.Text = String.Empty
            Else
                With Me.Button_Spaltenzuordnung
                    .Text = "Spaltenzuordnung lückenhaft!"
                    .BackColor = Drawing.Color.Red
                    .ForeColor = Drawing.Color.White
                End With
                Me.Label_fehlendeSpaltenzuordnung.Text = " Noch nicht zugeordnete Spalten: " & xMessage
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
    ''' <summary>
    ''' Passes a double click that lands on a column header on as a header double click, with row
    ''' index -1 as the grid uses for headers.
    ''' </summary>
    Private Sub Eventhandler_DataGridView_Importdatei_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim xHit As DataGridView.HitTestInfo = DataGridView_Importdatei.HitTest(e.X, e.Y)
        If xHit.Type = DataGridViewHitTestType.ColumnHeader Then
            Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick(sender, New DataGridViewCellMouseEventArgs(xHit.ColumnIndex, -1, e.X, e.Y, e))
        End If
    End Sub
    ''' <summary>
    ''' Opens the mapping dialog for the clicked column. The old key is found by matching the
    ''' current header text against xColKeys values; for "n.n." none matches, xOldKey stays empty,
    ''' and Remove just returns False. The status check at the end runs on every path that does not
    ''' return early.
    ''' </summary>
    Private Sub Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Try
            If TypeOf (sender) Is DataGridView Then
                Dim xDgv As DataGridView = CType(sender, DataGridView)
                Dim xCurrentHeader As DataGridViewHeaderCell = xDgv.Columns(e.ColumnIndex).HeaderCell
                Dim xCurrentText As String = String.Empty
                If xCurrentHeader.Value Is Nothing = False Then
                    xCurrentText = xCurrentHeader.Value.ToString
                End If
                Dim xCurrentDefinitionKey As String = String.Empty
                If xCurrentHeader.Tag Is Nothing = False Then
                    xCurrentDefinitionKey = xCurrentHeader.Tag.ToString
                End If
                Dim xOldKey As String = String.Empty
                If GetColKeys.ContainsValue(xCurrentText) = True Then               'In welcher Koordinate stehen die bisherigen Werte
                    xOldKey = GetColKeys.Keys(GetColKeys.IndexOfValue(xCurrentText))
                End If
                Dim xTorveTro24 As New TorveTro_00024(GetColKeys, GetColKeys_ImportZuordnung, xCurrentText)
                Select Case xTorveTro24.ShowDialog
                    Case Is = Windows.Forms.DialogResult.OK
                        ' OK replaces the column's old mapping with the key chosen in the dialog
                        ' and marks the column's first row green; the new mapping is added only if
                        ' that key is not already mapped to another column.
                        GetColKeys_ImportZuordnung.Remove(xOldKey)
                        With xCurrentHeader
                            .Value = Nothing
                            .Value = "n.n."
                        End With
                        xCurrentHeader.Value = xTorveTro24.GetSelectedValue
                        For Each xDgvRow As DataGridViewRow In xDgv.Rows
                            xDgvRow.Cells(xCurrentHeader.OwningColumn.Index).Style.BackColor = Drawing.Color.LightGreen
                            Exit For
                        Next
                        ' ■für später: Laden der DGV-Zuordnung in das Dataset
                        If GetColKeys_ImportZuordnung.ContainsKey(xTorveTro24.GetSelectedKey) = False Then
                            GetColKeys_ImportZuordnung.Add(xTorveTro24.GetSelectedKey, xCurrentHeader.OwningColumn.Index)
                        End If
                        For Each xDgvRow As DataGridViewRow In xDgv.Rows
                            xDgvRow.Cells(xCurrentHeader.OwningColumn.Index).Style.BackColor = Drawing.Color.LightGreen
                            Exit For
                        Next
                    ' Ignore removes the column's mapping, resets its header to "n.n." and turns
                    ' its first row cell white again.
                    Case Is = Windows.Forms.DialogResult.Ignore
                        GetColKeys_ImportZuordnung.Remove(xOldKey)
                        With xCurrentHeader
                            .Value = Nothing
                            .Value = "n.n."
                        End With
                        For Each xDgvRow As DataGridViewRow In xDgv.Rows
                            xDgvRow.Cells(xCurrentHeader.OwningColumn.Index).Style.BackColor = Drawing.Color.White
                            Exit For
                        Next
                    ' Cancel and any other result leave the mapping unchanged and return before
                    ' the status check.
                    Case Is = Windows.Forms.DialogResult.Cancel
                        xTorveTro24.Dispose()
                        Exit Sub
                    Case Else
                        xTorveTro24.Dispose()
                        Exit Sub
                End Select
                xTorveTro24.Dispose()
            End If
            Check_For_Valid_ImportStatus(GetColKeys_ImportZuordnung, GetRequiredColumns)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

End Class
