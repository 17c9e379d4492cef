' Lets the user pick a semicolon-separated file and shows it in DataGridView_Importdatei. It maps
' the file's columns to the column keys of one table definition, then appends the mapped rows to
' the matching DataTable of the DataSet given to the constructor. Load reads the file, fills the
' key list from the definition, and pre-maps every column whose header text is a known synonym. It
' enables the import button only while every required key is mapped. Double-clicking a column
' header lets the user change that column's mapping, after which the same check runs again. Import
' skips grid row 0, which holds the file's header line, and drops rows whose unique-column values
' already exist in the table.
Imports TorveTro.myData
Public Class TorveTro_00028
	''' <summary>
	''' Protected, so a derived form can set its own title and target table; xDataTableKey selects
	''' both the table definition entry and the DataSet table.
	''' </summary>
	Protected xDialogTitle As String = "Import Maschinen"
	Protected xDataTableKey As String = "maschine"
	Private xDS_Data As DataSet
	''' <summary>
	''' Column key to header text, taken from the table definition. Mapped grid headers show this
	''' text, and the header double-click finds a column's key from it in reverse.
	''' </summary>
	Private xColKeys As New SortedList(Of String, String)
	''' <summary>
	''' Column key to the grid column index of the file column mapped to it. Import finds a cell's
	''' key by searching these values, not the keys.
	''' </summary>
	Private xColKeys_ImportZuordnung As New SortedList(Of String, Integer)
	Private xDataTableDefinition As SortedList(Of String, myDataTableDefinition)
	Private xImportRowZurodnungKey As String = "ImportZuordnung"
	''' <summary>
	''' Set only after rows were appended. Exit also closes with DialogResult.OK, so a caller tells
	''' an import apart only by this flag.
	''' </summary>
	Private xDataImported As Boolean = False
	''' <summary>
	''' Header text found in the file to column key. Lookups use the exact header text, so each
	''' spelling is its own entry.
	''' </summary>
	Private xImportColumnSynonyms As New SortedList(Of String, String)
	''' <summary>
	''' Only the keys are read; the import button stays disabled while any of them has no mapping.
	''' </summary>
	Private xRequiredColumns As New SortedList(Of String, String)
	''' <summary>
	''' Keys whose file values, taken together, mark a row as already present at import.
	''' </summary>
	Private xUniqueColumns As New SortedList(Of String, String)

	Friend ReadOnly Property GetDataImported() As Boolean
		Get
			Return xDataImported
		End Get
	End Property

	Friend ReadOnly Property GetImportColumnSynonyms() As SortedList(Of String, String)
		Get
			Return xImportColumnSynonyms
		End Get
	End Property

	Friend ReadOnly Property GetRequiredColumns() As SortedList(Of String, String)
		Get
			Return xRequiredColumns
		End Get
	End Property

	Friend ReadOnly Property GetUniqueColumns() As SortedList(Of String, String)
		Get
			Return xUniqueColumns
		End Get
	End Property

	Friend ReadOnly Property GetDS_Data() As DataSet
		Get
			Return xDS_Data
		End Get
	End Property

	''' <summary>
	''' Hands out the list instance itself, so Load, the mapping dialog and import all read and
	''' change one shared state.
	''' </summary>
	Friend ReadOnly Property GetColKeys() As SortedList(Of String, String)
		Get
			Return xColKeys
		End Get
	End Property

	Friend ReadOnly Property GetColKeys_ImportZuordnung() As SortedList(Of String, Integer)
		Get
			Return xColKeys_ImportZuordnung
		End Get
	End Property

	Friend ReadOnly Property getDataTableDefinition() As SortedList(Of String, myDataTableDefinition)
		Get
			Return xDataTableDefinition
		End Get
	End Property

	''' <summary>
	''' Closes with OK whether or not an import ran; see xDataImported.
	''' </summary>
	Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Exit.Click
		Try
			Me.DialogResult = DialogResult.OK
			Me.Close()
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' Detaches the toolbar handlers attached in Load; the grid handlers are not removed here.
	''' </summary>
	Private Sub TorveTro_00028_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
		Try
			RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
			RemoveHandler ToolStripButton_ImportStarten.Click, AddressOf Eventhandler_ToolStripButton_ImportStarten_Click
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	Private Sub TorveTro_00028_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
		Try
			' Shows the file dialog before anything else. Because VB copies a property passed
			' ByRef back after the call, the chosen path ends up in the text box.
			If LoadFileToDgv(DataGridView_Importdatei, True, True, TextBox_ImportDateiname.Text, xImportRowZurodnungKey) = False Then
				Me.Close()
			End If

			' Overridable, so a derived form can supply its own vocabulary; all three lists must
			' be filled before the pre-mapping and the validity check below use them.
			LoadSynonyms(GetImportColumnSynonyms)
			'erlaubte Schlüsselwörter für Spaltenzuordnung laden
			LoadRequiredColumns(GetRequiredColumns)
			'erforderliche Schlüsselwörter für Spaltenzuordnung laden
			LoadUniqueColumns(GetUniqueColumns)
			'Duplikate werden über folgende Spalten erkannt (die Werte in diesen Spalten müssen eindeutig sein)
			Me.Text = xDialogTitle

			' Attached here rather than through Handles; the toolbar ones are detached again in
			' the Disposed handler.
			AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
			AddHandler ToolStripButton_ImportStarten.Click, AddressOf Eventhandler_ToolStripButton_ImportStarten_Click
			AddHandler DataGridView_Importdatei.ColumnHeaderMouseDoubleClick, AddressOf Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick
			' Mono raises no ColumnHeaderMouseDoubleClick, so there a double click on a header is
			' passed on from MouseDoubleClick.
			If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler DataGridView_Importdatei.MouseDoubleClick, AddressOf Eventhandler_DataGridView_Importdatei_MouseDoubleClick

			' Must be filled before Set_ImportColumns_by_DefaultSynonyms, which only maps synonyms
			' whose target key is in this list. Only DVO_Column entries count. With no definitions
			' or no entry for xDataTableKey, the list stays empty and nothing gets pre-mapped.
			GetColKeys.Clear()
			Dim myKey As String = xDataTableKey
			Dim myDataTableDefinition As myDataTableDefinition
			If Me.getDataTableDefinition IsNot Nothing Then
				If Me.getDataTableDefinition.ContainsKey(myKey) = True Then
					myDataTableDefinition = Me.getDataTableDefinition.Item(myKey)
					For Each myDataValueObject As DataValueObject In myDataTableDefinition.DataValueObjects.Values
						If TypeOf (myDataValueObject) Is DVO_Column Then
							GetColKeys.Add(CType(myDataValueObject, DVO_Column).Key, CType(myDataValueObject, DVO_Column).xHeaderText)
						End If
					Next
				End If
			End If

			Set_ImportColumns_by_DefaultSynonyms(DataGridView_Importdatei, GetImportColumnSynonyms)
			Check_For_Valid_ImportStatus(GetColKeys_ImportZuordnung, GetRequiredColumns)
			' Builds the label text in key order, e.g. keys bezeichnung and nummer give "
			' bezeichnung, nummer" once the trailing comma is trimmed; with no unique keys the
			' label stays empty.
			Dim mySelection As String = String.Empty
			For Each element As String In Me.GetUniqueColumns.Keys
				mySelection = mySelection & " " & element & ","
			Next
			mySelection = mySelection.TrimEnd(",")
			Label_DuplikateInformation.Text = String.Empty
			If mySelection.Length > 0 Then
				Label_DuplikateInformation.Text = "Duplikate werden nicht importiert, abgeglichen werden folgende Spalten: " & mySelection
			End If
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' Keeps references to the caller's definition list and DataSet, so import writes straight into
	''' the caller's DataSet.
	''' </summary>
	Friend Sub New(ByRef ySL_DataDefinition As SortedList(Of String, myData.myDataTableDefinition), ByRef yDS_Data As DataSet, Optional LocalBetriebsnummer As String = "unbekannt")

		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
		xDataTableDefinition = ySL_DataDefinition
		xDS_Data = yDS_Data
	End Sub

	''' <summary>
	''' The first block maps each key to itself, so a file already using the internal names maps
	''' directly; the second adds other spellings, e.g. a header "FunkNr" maps to "autokey". Add
	''' throws on a repeated header text, which the Catch reports.
	''' </summary>
	Protected Overridable Sub LoadSynonyms(ByRef ySynonyms As SortedList(Of String, String))
		Try
			With ySynonyms
				.Clear()
				.Add("bezeichnung", "bezeichnung")
				.Add("vorauswahl", "vorauswahl")
				.Add("id", "id")
				.Add("autokey", "autokey")
				.Add("leistung_kw", "leistung_kw")
				.Add("nutzvolumen_cbm", "nutzvolumen_cbm")
				.Add("leergewicht_t", "leergewicht_t")
				.Add("stundensatz", "stundensatz")
				.Add("anmerkung", "anmerkung")

				.Add("Name", "bezeichnung")
				.Add("Bezeichnung", "bezeichnung")
				.Add("Kurzname", "bezeichnung")
				.Add("AutoKey", "autokey")
				.Add("FunkNummer", "autokey")
				.Add("FunkNr", "autokey")
				.Add("Anmerkung", "anmerkung")
				.Add("notiz", "anmerkung")
			End With
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' With only "bezeichnung" required, the import button enables as soon as some file column is
	''' mapped to it.
	''' </summary>
	Protected Overridable Sub LoadRequiredColumns(ByRef yRequiredColumns As SortedList(Of String, String))
		Try
			With yRequiredColumns
				.Clear()
				.Add("bezeichnung", String.Empty)
			End With
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' With only "bezeichnung" here, a file row whose bezeichnung value already exists in the table
	''' is skipped.
	''' </summary>
	Protected Overridable Sub LoadUniqueColumns(ByRef yUniqueColumns As SortedList(Of String, String))
		Try
			With yUniqueColumns
				.Clear()
				.Add("bezeichnung", String.Empty)
			End With
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' Returns True once the file was read through, False on cancel or any exception. The header
	''' line both defines the columns and becomes grid row 0, which is why callers treat row 0 as
	''' the header row.
	''' </summary>
	Private Shared Function LoadFileToDgv(ByRef yDgv As DataGridView, ByVal ClearOldColumns As Boolean, ByVal ClearOldValues As Boolean, ByRef yPathAndFileName As String, ByVal yImportRowZurodnungKey As String) As Boolean
		Dim LocalErgebnis As Boolean = False

		Try

			Dim SpaltenTrennzeichen As String = ";"
			Dim LocalAutosizeColumn As Boolean = True

			Dim myOpenfiledialog As New Windows.Forms.OpenFileDialog
			' Starts in TorveTro/Daten under Program Files if that folder exists, otherwise on the
			' desktop.
			Dim LocalPathDefault As String = My.Computer.FileSystem.SpecialDirectories.Desktop
			Dim LocalPathMyDocuments As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "/TorveTro/Daten"
			If System.IO.Directory.Exists(LocalPathMyDocuments) = True Then
				LocalPathDefault = LocalPathMyDocuments
			End If
			With myOpenfiledialog
				.Title = "Auswahl Wiege-Datei (*.csv, *.txt)"
				.ValidateNames = True
				.ShowReadOnly = False
				.Multiselect = False
				.InitialDirectory = LocalPathDefault
				.Filter = "CSV-Dateien (*.csv)|*.csv|Text-Dateien (*.txt)|*.txt"
				.CheckFileExists = True
				.CheckPathExists = True
			End With

			If myOpenfiledialog.ShowDialog = Windows.Forms.DialogResult.OK Then
				' The chosen path goes back to the caller through the ByRef parameter, with
				' forward slashes.
				yPathAndFileName = myOpenfiledialog.FileName.Replace("\", "/")
			Else
				myOpenfiledialog.Dispose()
				Exit Try
			End If
			Dim LocalPathAndFileName As String = myOpenfiledialog.FileName.Replace("\", "/")
			myOpenfiledialog.Dispose()

			With yDgv
				If ClearOldValues Then
					.Rows.Clear()
				End If
				If ClearOldColumns Then
					.Columns.Clear()
				End If
				.SelectionMode = DataGridViewSelectionMode.CellSelect
				.AllowUserToAddRows = False
				.AllowUserToDeleteRows = False
				.ReadOnly = True
				.AllowUserToOrderColumns = False
				.AllowUserToResizeRows = False
			End With

			If SpaltenTrennzeichen.Length = 0 Then
				'Spaltentrennzeichen muss angegeben werden
				MsgBox("Spalten-Trennzeichen der Importdatei unbekannt",MsgBoxStyle.Exclamation, "Hinweis")
				Exit Try
			End If

			' HeaderDone starts True and means the header is still pending. The first line builds
			' the columns and then, like every later line, is also added as a row.
			Dim HeaderDone As Boolean = True
			Dim FirstLine As Boolean = True
			' Keys are zero-padded counters ("0000", "0001", ...), so the sorted list keeps file
			' order for up to 10000 columns. Each key also becomes the grid column Name.
			Dim NewColumnOrder As New SortedList(Of String, String)
			Dim LoadDataToGrid As Boolean = False
			Using pStreamReader As System.IO.StreamReader = System.IO.File.OpenText(LocalPathAndFileName)
			Dim line As String
			' Peek returns -1 at end of stream; an empty file leaves the grid without columns and
			' still returns True.
			While (pStreamReader.Peek() >= 0)
				line = pStreamReader.ReadLine()
				If HeaderDone Then
					' Splits on every semicolon; quotes get no special treatment, so a quoted
					' value containing a semicolon becomes two fields.
					Dim myData() As String = line.Split(CChar(SpaltenTrennzeichen))
					For Each colValue As String In myData
						'--- Column Alias
						NewColumnOrder.Add(NewColumnOrder.Count.ToString.PadLeft(4, CChar("0")), colValue)
					Next

					yDgv.Columns.Clear()
					For Each pFeldName As String In NewColumnOrder.Keys
						Dim Spalte As New DataGridViewTextBoxColumn
						With Spalte
							' Every column starts unmapped as "n.n."; mapping later replaces this
							' text with the definition's header text.
							.HeaderText = "n.n."
							.DataPropertyName = NewColumnOrder(pFeldName).ToLower
							.Name = pFeldName
							.MinimumWidth = 40
							.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
							.SortMode = DataGridViewColumnSortMode.NotSortable
							.ReadOnly = True
						End With
						yDgv.Columns.Add(Spalte)

					Next
					HeaderDone = False
				End If

				' The row array is sized by the header field count. Fields beyond it are left out.
				' Missing trailing fields stay Nothing.
				Dim row(0 To (NewColumnOrder.Count - 1)) As Object

				Dim i As Integer = 0
				Dim myFields() As String = line.Split(CChar(SpaltenTrennzeichen))
				For Each myValue In myFields
					If i < row.Length Then row.SetValue(myValue, i)
					i = i + 1
				Next
				Dim LocalZeilennummer As Integer = yDgv.Rows.Add(row)
				LoadDataToGrid = True

			End While

			End Using
			LocalErgebnis = True

		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try

		Return LocalErgebnis
	End Function

	''' <summary>
	''' If the DataSet has no table named xDataTableKey, nothing happens and the dialog stays open.
	''' </summary>
	Private Sub Eventhandler_ToolStripButton_ImportStarten_Click(ByVal sender As Object, ByVal e As EventArgs)
		Try
			'Übergabewerte für Import in anderes Formular
			Dim LocalKey As String = xDataTableKey
			If Me.GetDS_Data.Tables.Contains(LocalKey) = True Then
				Dim myDataTable As DataTable = Me.GetDS_Data.Tables(LocalKey)
				LoadDgvToDataSet(DataGridView_Importdatei, myDataTable, GetColKeys_ImportZuordnung, GetUniqueColumns)
				xDataImported = True
				Me.DialogResult = DialogResult.OK
				Me.Close()
			End If
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub
	''' <summary>
	''' Shared, so it sees only its arguments: the grid, the target table, the mapping and the
	''' unique keys.
	''' </summary>
	Private Shared Sub LoadDgvToDataSet(ByRef yDGV As DataGridView, ByRef yDataTable As DataTable, ByRef yColKeysZuordnung As SortedList(Of String, Integer), ByRef yUniqueColumns As SortedList(Of String, String))
		'weiterer Import eines Datensatzes nur, wenn noch kein Datensatz vorhanden, der alle eindeutigen Spalten gleich hat
		Try
			Dim LocalColumn As String
			Dim LocalRow As DataRow
			Dim LocalId As Integer
			Dim LocalSearchString As String
			Dim LocalMessage As String
			Dim LocalSatzzaehler As Integer
			Dim LocalSatzzaehlerZugeordnet As Integer
			Dim LocalSatzzaehlerNichtZugeordnet As Integer

			LocalSatzzaehler = 0
			LocalSatzzaehlerNichtZugeordnet = 0
			LocalSatzzaehlerZugeordnet = 0
			LocalSearchString = String.Empty
			' The new id starts from the highest integer id already in the table, with 1 as the
			' floor. Ids 3 and 7 give 7, so new rows get 8, 9, and so on. Null and non-numeric ids
			' are ignored, and an empty table gives 2 to the first new row.
			LocalColumn = "id"
			LocalId = 1
			If yDataTable.Columns.Contains(LocalColumn) Then
				For Each LocalRow In yDataTable.Rows
					If LocalRow.IsNull(LocalColumn) = False Then
						Dim LocalIntCheckvalue As Integer = 0
						If Integer.TryParse(LocalRow(LocalColumn).ToString, LocalIntCheckvalue) = True Then
							If LocalIntCheckvalue > LocalId Then
								LocalId = LocalIntCheckvalue
							End If
						End If
					End If
				Next
			End If
			If yDGV Is Nothing = False Then
				Dim myIsFirstRow As Boolean = True
				Dim Row As DataGridViewRow
				For Each Row In yDGV.Rows
					If myIsFirstRow Then
						myIsFirstRow = False
						'Spaltenüberschrift überspringen
					Else
						'Spaltenüberschrift wurde übersprungen
						LocalSatzzaehler = LocalSatzzaehler + 1
						LocalSearchString = String.Empty
						' Table columns with no mapped file column stay Nothing in the new row.
						Dim myNewRowData(0 To (yDataTable.Columns.Count - 1)) As Object
						' The generated id is written before the cells, so a file column mapped to
						' "id" overwrites it. The counter advances for every data row, including
						' rows later skipped as duplicates.
						If LocalColumn.Length > 0 Then
							If yDataTable.Columns.Contains(LocalColumn) Then
								LocalId = LocalId + 1
								myNewRowData.SetValue(LocalId, yDataTable.Columns.IndexOf(LocalColumn))
							End If
						End If
						Dim LocalColumnIndex As Integer
						For Each myDataGridViewCell As DataGridViewCell In Row.Cells
							'Zelle für Zelle prüfen, ob eine Zuordnung für die Spalte Definiert ist
							LocalColumnIndex = myDataGridViewCell.OwningColumn.Index
							' A cell counts only if its column index is a value in the mapping;
							' its key is the one holding that value.
							If yColKeysZuordnung.ContainsValue(LocalColumnIndex) Then
								Dim LocalKey As String = yColKeysZuordnung.Keys(yColKeysZuordnung.IndexOfValue(LocalColumnIndex))
								If yDataTable.Columns.Contains(LocalKey) Then
									Dim LocalDataColumnNumber As Integer = yDataTable.Columns.IndexOf(LocalKey)
									myNewRowData.SetValue(myDataGridViewCell.Value, LocalDataColumnNumber)
								End If
								'Feldwert als Suchkriterium verwenden
								Dim myValue As String = "NULL"
								' Each unique key adds one Select condition. A cell Bagger 'A'
								' gives bezeichnung='Bagger ''A''', because quotes are doubled for
								' the filter syntax, and a Nothing cell gives bezeichnung=NULL.
								If yUniqueColumns.ContainsKey(LocalKey) Then
									If myDataGridViewCell.Value IsNot Nothing Then
										myValue = "'" & myDataGridViewCell.Value.ToString.Replace("'", "''") & "'"
									End If
									If LocalSearchString.Length > 0 Then
										LocalSearchString = LocalSearchString & " AND "
									End If
									LocalSearchString = LocalSearchString & LocalKey & "=" & myValue
								End If
							End If

						Next
						' Without any mapped unique column there is no filter, and every row is
						' added.
						If LocalSearchString.Length = 0 Then
							LocalSatzzaehlerZugeordnet = LocalSatzzaehlerZugeordnet + 1
							yDataTable.Rows.Add(myNewRowData)
						Else
							Dim LocalIsUnique As Boolean = False
							' Rows added earlier in this loop are already in the table, so a value
							' repeated within the file is also skipped. LocalIsUnique becomes True
							' when a match was found.
							Dim myRows() As DataRow = yDataTable.Select(LocalSearchString)
							For Each myRow As DataRow In myRows
								LocalIsUnique = True
								LocalSatzzaehlerNichtZugeordnet = LocalSatzzaehlerNichtZugeordnet + 1
								Exit For
							Next
							If LocalIsUnique = False Then
								'Da noch keine Daten mit identischen Merkmalen gefunden, kann übertragen werden
								LocalSatzzaehlerZugeordnet = LocalSatzzaehlerZugeordnet + 1
								yDataTable.Rows.Add(myNewRowData)
							End If
						End If
					End If
				Next
			End If

			'Ergebnis
			'Es wurden insgesamt LocalSatzzaehler Datensätze gelesen.
			'Davon konnten LocalSatzzaehlerZugeordnet Datensätze importiert werden.
			'Davon konnten LocalSatzzaehlerNichtZugeordnet Datensätze nicht importiert werden, weil sie bereits vorhanden sind.

			LocalMessage = "Es wurden insgesamt " & LocalSatzzaehler & " Datensätze gelesen." & vbCrLf
			LocalMessage = LocalMessage & "Davon konnten " & LocalSatzzaehlerZugeordnet & " Datensätze importiert werden." & vbCrLf
			LocalMessage = LocalMessage & "Davon konnten " & LocalSatzzaehlerNichtZugeordnet & " Datensätze nicht importiert werden, weil sie bereits vorhanden sind." & vbCrLf

			MsgBox(LocalMessage,MsgBoxStyle.Information, "Import agebschlossen")
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' Only grid row 0, the file's header line, is inspected. A cell whose text is a synonym for a
	''' key in GetColKeys changes its column header to that key's header text and stores the key in
	''' the header Tag. The cell turns light green, and the key is mapped to that column unless an
	''' earlier column already took it. Unmatched columns keep "n.n.".
	''' </summary>
	Private Sub Set_ImportColumns_by_DefaultSynonyms(ByRef yDGV As DataGridView, ByRef ySynonyms As SortedList(Of String, String))
		'Vorbewerten der Importspalten mit sinnvollen Synonymen
		Try
			For Each myDataGridViewRow As DataGridViewRow In yDGV.Rows
				For Each myDataGridViewCell As DataGridViewCell In myDataGridViewRow.Cells
					Dim LocalImportText As String = String.Empty
					If myDataGridViewCell.Value IsNot Nothing Then
						LocalImportText = myDataGridViewCell.Value.ToString
					End If
					If ySynonyms.ContainsKey(LocalImportText) Then
						Dim LocalKey As String = ySynonyms(LocalImportText)
						If GetColKeys.ContainsKey(LocalKey) Then
							With myDataGridViewCell.OwningColumn.HeaderCell
								.Value = GetColKeys.Item(LocalKey)
								.Tag = LocalKey
							End With
							myDataGridViewCell.Style.BackColor = Color.LightGreen
							If GetColKeys_ImportZuordnung.ContainsKey(LocalKey) = False Then
								GetColKeys_ImportZuordnung.Add(LocalKey, myDataGridViewCell.OwningColumn.Index)
							End If
						End If
					End If
				Next
				'nur die erste Zeile (Titelzeile der Importdatei) auswerten
				Exit For
			Next
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	''' <summary>
	''' Returns True only when every required key has a mapping, and also sets the import button,
	''' the status button and the label. With no required keys it returns True, and after an
	''' exception it returns False. Missing keys are listed, e.g. as " bezeichnung" once the
	''' trailing comma is trimmed.
	''' </summary>
	Private Function Check_For_Valid_ImportStatus(ByRef yColKeys_ImportZuordnung As SortedList(Of String, Integer), ByRef yRequiredColumns As SortedList(Of String, String)) As Boolean
		Dim LocalErgebnis As Boolean = False
		Try
			Dim LocalFehlendeSpalten As String = String.Empty
			Dim LocalAllOK As Boolean = True
			For Each LocalElement As String In yRequiredColumns.Keys
				If yColKeys_ImportZuordnung.ContainsKey(LocalElement) = False Then
					LocalAllOK = False
					LocalFehlendeSpalten = LocalFehlendeSpalten & " " & LocalElement & ","
				End If
			Next
			LocalFehlendeSpalten = LocalFehlendeSpalten.TrimEnd(CChar(","))
			LocalErgebnis = LocalAllOK
			ToolStripButton_ImportStarten.Enabled = LocalAllOK
			'Hinweistext bei fehlender/lückenhafter Zuordnung der Spalten
			If LocalAllOK Then
				With Button_Spaltenzuordnung
					.Text = "Spaltenzuordnung O.K."
					.BackColor = Color.LightGreen
					.ForeColor = Color.Black
				End With
				Label_fehlendeSpaltenzuordnung.Text = String.Empty
			Else
				With Button_Spaltenzuordnung
					.Text = "Spaltenzuordnung lückenhaft!"
					.BackColor = Color.Red
					.ForeColor = Color.White
				End With
				Label_fehlendeSpaltenzuordnung.Text = " Noch nicht zugeordnete Spalten: " & LocalFehlendeSpalten
			End If
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
		Return LocalErgebnis
	End Function

	''' <summary>
	''' Raises a header double click again with row index -1, the index header cells use.
	''' </summary>
	Private Sub Eventhandler_DataGridView_Importdatei_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
		Dim myHit As DataGridView.HitTestInfo = DataGridView_Importdatei.HitTest(e.X, e.Y)
		If myHit.Type = DataGridViewHitTestType.ColumnHeader Then
			Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick(sender, New DataGridViewCellMouseEventArgs(myHit.ColumnIndex, -1, e.X, e.Y, e))
		End If
	End Sub

	''' <summary>
	''' The column's current key is found from its header text through GetColKeys. An "n.n." header
	''' finds no key, and SortedList.Remove with a missing key changes nothing.
	''' </summary>
	Private Sub Eventhandler_DataGridView_Importdatei_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
		Try

			If TypeOf (sender) Is DataGridView Then
				Dim myDataGridView As DataGridView = CType(sender, DataGridView)
				Dim myColHeader As DataGridViewHeaderCell = myDataGridView.Columns(e.ColumnIndex).HeaderCell
				Dim LocalCaption As String = String.Empty
				If myColHeader.Value Is Nothing = False Then
					LocalCaption = myColHeader.Value.ToString
				End If
				Dim LocalMapping As String = String.Empty
				If myColHeader.Tag Is Nothing = False Then
					LocalMapping = myColHeader.Tag.ToString
				End If
				Dim LocalKey As String = String.Empty
				If GetColKeys.ContainsValue(LocalCaption) Then
					LocalKey = GetColKeys.Keys(GetColKeys.IndexOfValue(LocalCaption))
				End If
				' TorveTro_00024 gets the same key and mapping lists. OK replaces this column's
				' mapping with the chosen key, and Ignore clears it. Cancel and any other result
				' leave the Try without checking the import status again.
				Dim myForm As New TorveTro_00024(GetColKeys, GetColKeys_ImportZuordnung, LocalCaption)
				Select Case myForm.ShowDialog
					Case Windows.Forms.DialogResult.OK
						'Spaltenzuordnung löschen
						Me.GetColKeys_ImportZuordnung.Remove(LocalKey)
						'Überschrift rücksetzen
						With myColHeader
							.Value = Nothing
							.Value = "n.n."
						End With
						myColHeader.Value = myForm.GetSelectedValue
						'Spalte einfärben, damit neu zugeordnete Werte gleich einheitlich für gute Spaltenzuordnung sprechen
						For Each Row As DataGridViewRow In myDataGridView.Rows
							Row.Cells(myColHeader.OwningColumn.Index).Style.BackColor = Color.LightGreen
							Exit For
						Next
						' If the chosen key is already mapped to another column, that mapping
						' stays, and this column only shows the new caption.
						If GetColKeys_ImportZuordnung.ContainsKey(myForm.GetSelectedKey) = False Then
							GetColKeys_ImportZuordnung.Add(myForm.GetSelectedKey, myColHeader.OwningColumn.Index)
						End If
						For Each Row As DataGridViewRow In myDataGridView.Rows
							Row.Cells(myColHeader.OwningColumn.Index).Style.BackColor = Color.LightGreen
							Exit For
						Next
					Case Windows.Forms.DialogResult.Ignore
						'Spaltenzuordnung löschen
						Me.GetColKeys_ImportZuordnung.Remove(LocalKey)
						'Überschrift rücksetzen
						With myColHeader
							.Value = Nothing
							.Value = "n.n."
						End With
						For Each Row As DataGridViewRow In myDataGridView.Rows
							Row.Cells(myColHeader.OwningColumn.Index).Style.BackColor = Color.White
							Exit For
						Next
					Case Windows.Forms.DialogResult.Cancel
						myForm.Dispose()
						Exit Try
					Case Else
						myForm.Dispose()
						Exit Try
				End Select
				myForm.Dispose()
			End If
			'Validation der Zuordnung
			Check_For_Valid_ImportStatus(GetColKeys_ImportZuordnung, GetRequiredColumns)
		Catch ex As Exception
			MsgBox(ex.Message,MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub
End Class
