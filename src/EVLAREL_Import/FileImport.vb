' Loads a semicolon-separated file into a read-only DataGridView preview, lets the first grid
' row's cells or the user map preview columns to data column keys, checks the mapping and one
' sample row, then copies the grid rows into a DataTable of a DataSet. The shared loader fills the
' grid; the instance methods share five sorted lists: synonyms, required and unique column keys,
' column key to header text, and column key to grid column index. The usual order is to register
' keys and synonyms, load the preview, map columns, check, then import. Every method catches its
' own exceptions, shows them in a message box and returns False or simply ends.
Imports TorveTro.EVLAREL_Data

Namespace EVLAREL_Import
    ''' <summary>
    ''' Each instance serves one target DataTable, named by the key passed to the constructor; all
    ''' mapping state lives in the instance, so a fresh instance starts with no mapping.
    ''' </summary>
    Friend Class FileImport
        ''' <summary>
        ''' Key is a text that may appear in the preview's first row, value is the data column key
        ''' it stands for; the data column keys registered from the table definition are added as
        ''' synonyms of themselves.
        ''' </summary>
        Private xSL_Synonyms As SortedList(Of String, String) = New SortedList(Of String, String)
        ''' <summary>
        ''' Used as sets: only the keys matter, values are always empty. Required keys must be
        ''' mapped before import; unique keys build the duplicate filter during import.
        ''' </summary>
        Private xSL_RequiredColumns As SortedList(Of String, String) = New SortedList(Of String, String)
        Private xSL_UniqueColumns As SortedList(Of String, String) = New SortedList(Of String, String)
        ''' <summary>
        ''' Column key to the header text shown in the preview once that key is mapped to a grid
        ''' column.
        ''' </summary>
        Private xSL_Import_ColumnKeys As SortedList(Of String, String) = New SortedList(Of String, String)
        ''' <summary>
        ''' Column key to grid column index. This is the mapping the import reads; lookups by index
        ''' take the first key in sort order that holds that index.
        ''' </summary>
        Private xSL_Import_ColumnIndex As SortedList(Of String, Integer) = New SortedList(Of String, Integer)
        ''' <summary>
        ''' Name of the DataTable in the DataSet that receives imported rows; set only by the
        ''' constructor.
        ''' </summary>
        Private xImportDataTableKey As String = String.Empty
        Private xImportRowZurodnungKey As String = "ImportZuordnung"

#Region "Sub und Function"

        ''' <summary>
        ''' These properties hand out the lists themselves, not copies, so callers and the mapping
        ''' dialog change the same state the import reads.
        ''' </summary>
        Friend ReadOnly Property GetSynonyms As SortedList(Of String, String)
            Get
                Return xSL_Synonyms
            End Get
        End Property

        Friend ReadOnly Property GetRequiredColumns As SortedList(Of String, String)
            Get
                Return xSL_RequiredColumns
            End Get
        End Property

        Friend ReadOnly Property GetUniqueColumns As SortedList(Of String, String)
            Get
                Return xSL_UniqueColumns
            End Get
        End Property

        Friend ReadOnly Property GetImport_ColumnKeys As SortedList(Of String, String)
            Get
                Return xSL_Import_ColumnKeys
            End Get
        End Property

        Friend ReadOnly Property GetImport_ColumnIndex As SortedList(Of String, Integer)
            Get
                Return xSL_Import_ColumnIndex
            End Get
        End Property

        Friend ReadOnly Property GetImportDataTableKey As String
            Get
                Return xImportDataTableKey
            End Get
        End Property

        ''' <summary>
        ''' Entries are keyed by the synonym, so one synonym resolves to exactly one column key,
        ''' while one column key may have several synonyms.
        ''' </summary>
        Friend Sub AddSynonym(ByVal yColumnName As String, ByVal ySynonym As String)
            Try
                ' An existing entry is kept, so the first key registered for a synonym wins.
                If Not xSL_Synonyms.ContainsKey(ySynonym) Then xSL_Synonyms.Add(ySynonym, yColumnName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Duplicate keys are ignored, so calling this twice for one column is harmless.
        ''' </summary>
        Friend Sub AddRequiredColumn(ByVal yColumnName As String)
            Try
                If Not xSL_RequiredColumns.ContainsKey(yColumnName) Then xSL_RequiredColumns.Add(yColumnName, String.Empty)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        Friend Sub AddUniqueColumn(ByVal yColumnName As String)
            Try
                If Not xSL_UniqueColumns.ContainsKey(yColumnName) Then xSL_UniqueColumns.Add(yColumnName, String.Empty)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Only DVO_Column objects contribute a header text; other value objects are ignored, and a
        ''' key already present keeps its first header text.
        ''' </summary>
        Friend Sub Add_ColumnKey_HeaderText_byDVO(ByVal yColumnName As String, ByVal yDVO As EVLAREL_Data.DataValueObject)
            Try
                If Not xSL_Import_ColumnKeys.ContainsKey(yColumnName) Then
                    If TypeOf (yDVO) Is DVO_Column Then
                        xSL_Import_ColumnKeys.Add(yColumnName, CType(yDVO, DVO_Column).xHeaderText)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Shared because it only touches the grid it is given. Returns True after the chosen file
        ''' has been read, even if it was empty, and False if the dialog is cancelled or reading
        ''' fails; on cancel the grid and yPathAndFileName stay unchanged.
        ''' </summary>
        Friend Shared Function Aktion_LoadFileToDgv_Preview(ByRef yDgv As DataGridView, ByVal ClearOldColumns As Boolean, ByVal ClearOldValues As Boolean, ByRef yPathAndFileName As String) As Boolean
            Dim rRv As Boolean = False

            Try
                'OpenFiledialog
                Dim fD As OpenFileDialog = New OpenFileDialog
                Dim DefaultPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop
                Dim FilePath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "/TalviRio_BJA/Daten"
                Dim Aktualisierung As Boolean = True

                ' A data folder under Program Files is offered first when it exists, otherwise the
                ' desktop.
                If System.IO.Directory.Exists(FilePath) Then DefaultPath = FilePath
                With fD
                    .Title = "Auswahl Import-Datei (*.csv, *.txt)"
                    .ValidateNames = True
                    .ShowReadOnly = False
                    .Multiselect = False
                    .InitialDirectory = DefaultPath
                    .Filter = "CSV-Dateien (*.csv)|*.csv|Text-Dateien (*.txt)|*.txt"
                    .CheckFileExists = True
                    .CheckPathExists = True
                End With

                If fD.ShowDialog = DialogResult.OK Then
                    ' Backslashes become forward slashes in both the returned path and the path
                    ' used for reading, so callers always see '/' separators.
                    yPathAndFileName = fD.FileName.Replace("\", "/")
                Else
                    fD.Dispose()
                    Exit Try
                End If
                Dim xPatFn As String = fD.FileName.Replace("\", "/")
                fD.Dispose()

                ' The grid is made read-only and fixed in shape because later mapping works by
                ' column index and row position.
                With yDgv
                    If ClearOldValues Then .Rows.Clear()
                    If ClearOldColumns Then .Columns.Clear()
                    .SelectionMode = DataGridViewSelectionMode.CellSelect
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .ReadOnly = True
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeRows = False
                End With

                Dim xColumnDevider As String = ";"
                If xColumnDevider.Length = 0 Then
                    MsgBox("Spalten-Trennzeichen der Importdatei unbekannt", MsgBoxStyle.Exclamation, "Hinweis")
                    Exit Try
                End If

                Dim neueSpalten As Boolean = True
                Dim FirstDateSet As Boolean = True
                Dim SpaltenNamen As SortedList(Of String, String) = New SortedList(Of String, String)
                Dim DateSetImportierbarFound As Boolean = False

                Using SR As IO.StreamReader = IO.File.OpenText(xPatFn)

                ' The first line defines the columns and is then also added as a data row, so row
                ' one of the grid holds the file's headers; the synonym matching reads that row,
                ' and the import can skip it.
                While SR.Peek >= 0
                    Dim xZeile As String = SR.ReadLine
                    If neueSpalten Then
                        For Each xColumnHeader As String In xZeile.Split(xColumnDevider)
                            ' Keys are the zero-padded field position, such as "0000", "0001", so
                            ' the sorted list keeps file order for up to ten thousand fields and
                            ' duplicate header names still get distinct keys.
                            SpaltenNamen.Add(SpaltenNamen.Count.ToString.PadLeft(4, "0"), xColumnHeader)
                        Next

                        ' Columns are rebuilt from the header line, so the ClearOldColumns flag
                        ' has no effect once a line has been read.
                        yDgv.Columns.Clear()
                        yDgv.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Sunken

                        For Each xSpaltenName As String In SpaltenNamen.Keys
                            Dim xNewColumn As New DataGridViewTextBoxColumn()
                            With xNewColumn
                                .HeaderText = "n.n."
                                ' Every column starts with the header "n.n." meaning unmapped; the
                                ' file's header text is kept lowercased in DataPropertyName, which
                                ' the type check later uses to name bad columns.
                                .DataPropertyName = SpaltenNamen.Item(xSpaltenName).ToLower
                                .Name = xSpaltenName
                                .MinimumWidth = 40
                                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                                .SortMode = DataGridViewColumnSortMode.NotSortable
                                .ReadOnly = True
                            End With
                            yDgv.Columns.Add(xNewColumn)
                        Next
                        neueSpalten = False
                    End If

                    ' The array is sized to the header field count. A line with fewer fields
                    ' leaves the rest Nothing. Fields beyond the header are left out. A ';'
                    ' inside a quoted value is split like any other.
                    Dim Werte(SpaltenNamen.Count - 1) As Object
                    Dim xIndex As Integer = 0
                    For Each xWert As String In xZeile.Split(xColumnDevider)
                        If xIndex < Werte.Length Then Werte.SetValue(xWert, xIndex)
                        xIndex = xIndex + 1
                    Next
                    ' Each line becomes one row, including empty lines, which give a row whose
                    ' first cell is an empty string.
                    Dim xRowNr As Integer = yDgv.Rows.Add(Werte)
                    DateSetImportierbarFound = True
                End While
                End Using

                ' Reaching here means the whole file was read; parse problems inside the lines do
                ' not make this False.
                rRv = True

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return rRv
        End Function

        ''' <summary>
        ''' Copies grid rows into the DataTable named by the constructor key, using the column index
        ''' mapping; yDTD supplies AutoIncrement flags and confirms mapped keys. Rows matching an
        ''' existing row on all unique columns are counted and skipped. Returns True once the
        ''' summary message is shown, even if nothing was added.
        ''' </summary>
        Friend Function Aktion_Load_DgvPreview_ToDataSet(ByRef yDGV As DataGridView, ByRef yDS_Data As DataSet, ByRef yDTD As DataTableDefinition, ByVal yDoNotImportFirstDataRow As Boolean) As Boolean
            Dim rRV As Boolean = False

            Try
                If yDS_Data Is Nothing Then
                    MsgBox("Fehler beim Einlesen: DataSet für Import nicht geeignet!", MsgBoxStyle.Exclamation, "Hinweis")
                    Exit Try
                End If
                ' The data table must already exist in the DataSet; this method never creates
                ' tables or columns.
                If Not yDS_Data.Tables.Contains(GetImportDataTableKey) Then
                    MsgBox("Fehler beim Einlesen: DataTable für Import nicht gefunden!", MsgBoxStyle.Exclamation, "Hinweis")
                    Exit Try
                End If
                If yDTD Is Nothing Then
                    MsgBox("Fehler beim Einlesen: DataTableDefinition für Import nicht erhalten!", MsgBoxStyle.Exclamation, "Hinweis")
                    Exit Try
                End If

                Dim xReadRowCount As Integer = 0
                Dim xAlreadyExitsRowCount As Integer = 0
                Dim xImportedRowCount As Integer = 0

                ' Rows added here stay in the DataTable in its added state; nothing is written to
                ' a database from this method.
                Dim xDT_Data As DataTable = yDS_Data.Tables.Item(GetImportDataTableKey)
                Dim xMsg As String
                Dim xKeySelectString As String = String.Empty

                If Not yDGV Is Nothing Then
                    Dim xCounter As Integer = 0

                    ' A grid that is Nothing skips the loop and still reports zero rows read.
                    For Each xRow As DataGridViewRow In yDGV.Rows
                        xCounter = xCounter + 1
                        ' Row one is the file's header line when the preview came from the loader,
                        ' which is what the skip flag is for.
                        If xCounter = 1 And yDoNotImportFirstDataRow Then
                            'erste Zeile könnte Spaltenüberschriften enthalten
                            'überspringen wenn Anwender es angegeben hat
                        Else
                            'erste Zeile mit Daten Status auf Übernehmen setzen
                            xReadRowCount = xReadRowCount + 1
                            xKeySelectString = String.Empty

                            'Werte aufbereiten
                            'wohin übernehmen
                            '1. GridView auf Datentabelle wegen Datenbankereignissen
                            '2. GridView auf DataSet weil keine Datenbankereignisse

                            'DataGridView_Import_InMode_Remouvable via ColumnID arbeiten muss
                            Dim DataArray(xDT_Data.Columns.Count - 1) As Object

                            'aus der DTD gefundene Dataspalten durchlaufen
                            'um spätere Import-Kompatibilität zu erzielen
                            For Each xDVO As DataValueObject In yDTD.DataValueObjects.Values
                                ' Each AutoIncrement column gets the highest integer already in
                                ' that column plus one; texts that don't parse as Integer and
                                ' nulls are ignored, so an empty table gives 1. The scan runs per
                                ' grid row over all rows, including ones added earlier in this
                                ' loop, so with an existing maximum of 7 three new rows get 8, 9
                                ' and 10, while a skipped duplicate reuses the next number.
                                If xDVO.AutoIncrement Then
                                    Dim NextIncrementValue As Integer = 0
                                    If xDT_Data.Columns.Contains(xDVO.Key) Then
                                        For Each xDataRow As DataRow In xDT_Data.Rows
                                            If Not xDataRow.IsNull(xDVO.Key) Then
                                                Dim xVal As Integer = 0
                                                If Integer.TryParse(xDataRow.Item(xDVO.Key).ToString, xVal) Then
                                                    If xVal > NextIncrementValue Then NextIncrementValue = xVal
                                                End If
                                            End If
                                        Next
                                    End If
                                    NextIncrementValue = NextIncrementValue + 1
                                    If xDT_Data.Columns.Contains(xDVO.Key) Then
                                        Dim xIndex As Integer = xDT_Data.Columns.IndexOf(xDVO.Key)
                                        DataArray.SetValue(NextIncrementValue, xIndex)
                                    End If
                                End If
                            Next

                            'alle Zellen der Zeile abwandern
                            For Each xCell As DataGridViewCell In xRow.Cells
                                ' Cells are matched by grid column index, so the mapping must have
                                ' been made on this same grid layout.
                                Dim xDVO_index As Integer = xCell.OwningColumn.Index

                                'AZ für die Dataspalte in Variante-Dataspalte suchen
                                If GetImport_ColumnIndex.ContainsValue(xDVO_index) Then

                                    'Schlüssel der Dataspalte erhalten
                                    Dim xImportColumnKey As String = GetImport_ColumnIndex.Keys(GetImport_ColumnIndex.IndexOfValue(xDVO_index))

                                    ' A mapped key whose column is missing from the DataTable is
                                    ' not copied, yet it can still be part of the unique key
                                    ' filter below.
                                    If xDT_Data.Columns.Contains(xImportColumnKey) Then
                                        'Spalten-Zuordnung finden
                                        Dim xDT_Data_index As Integer = xDT_Data.Columns.IndexOf(xImportColumnKey)

                                        'Holen des DataValueObjekt passend zur GridView-Spalte für Korrektur des Datentypes falls benötigt

                                        'Übernahme-Wert prüfen
                                        Dim xDVO As DataValueObject = Nothing
                                        ' A mapped key missing from the definition raises a
                                        ' message for every such cell of every row, and that value
                                        ' is not copied.
                                        If Not yDTD.DataValueObjects.ContainsKey(xImportColumnKey) Then
                                            MsgBox("Das DataValueObjekt mit Schlüssel " & xImportColumnKey & " wurde nicht gefunden.", MsgBoxStyle.Exclamation, "Hinweis")
                                        Else
                                            xDVO = yDTD.DataValueObjects.Item(xImportColumnKey)
                                            'Spalte AutoIncrement nie importieren, dieser Wert soll im IMS generiert werden
                                            If xDVO.AutoIncrement Then
                                            Else
                                                ' The cell value is stored as the grid holds it, a
                                                ' string, and the DataTable converts it to the
                                                ' column's type when the row is added; a failing
                                                ' conversion ends the whole import in the catch
                                                ' block with rows added so far kept.
                                                Dim xTestValue As Object = xCell.Value

                                                'Wert in Arrayposition übernehmen
                                                DataArray.SetValue(xTestValue, xDT_Data_index)
                                            End If
                                        End If
                                    End If

                                    ' Builds a DataTable.Select filter over all unique columns of
                                    ' this row, for example key Name with value O'Neil gives
                                    ' Name='O''Neil'; doubling the quote keeps the literal intact,
                                    ' and a cell without value gives Name=NULL.
                                    Dim xVars As String = "NULL"
                                    If GetUniqueColumns.ContainsKey(xImportColumnKey) Then
                                        If xCell.Value IsNot Nothing Then
                                            xVars = "'" & xCell.Value.ToString.Replace("'", "''") & "'"
                                        End If
                                        If xKeySelectString.Length > 0 Then xKeySelectString = xKeySelectString & " AND "
                                        xKeySelectString = xKeySelectString & xImportColumnKey & "=" & xVars
                                    End If

                                End If
                            Next

                            ' Without any unique column mapped, every row is added, so importing
                            ' the same file twice doubles the data.
                            If xKeySelectString.Length = 0 Then
                                'kein Key angegeben und dann jeden User neu eintragen
                                xImportedRowCount = xImportedRowCount + 1
                                xDT_Data.Rows.Add(DataArray)
                            Else
                                Dim DatensatzWurdeGefunden As Boolean = False
                                ' The filter runs against the table including rows added earlier
                                ' in this import, so duplicates inside the file itself are also
                                ' skipped after their first occurrence.
                                For Each xSelectedRow As DataRow In xDT_Data.Select(xKeySelectString)
                                    DatensatzWurdeGefunden = True
                                    xAlreadyExitsRowCount = xAlreadyExitsRowCount + 1
                                    Exit For
                                Next
                                If Not DatensatzWurdeGefunden Then
                                    xImportedRowCount = xImportedRowCount + 1
                                    xDT_Data.Rows.Add(DataArray)
                                End If
                            End If
                        End If

                    Next
                End If

                ' Rows read counts every row after the optional skip; rows whose filter matched an
                ' existing row are the ones reported as not imported.
                xMsg = "Es wurden insgesamt " & xReadRowCount & " Datensätze gelesen." & vbNewLine
                xMsg = xMsg & "Davon konnten " & xImportedRowCount & " Datensätze importiert werden." & vbNewLine
                xMsg = xMsg & "Davon konnten " & xAlreadyExitsRowCount & " Datensätze nicht importiert werden, weil sie bereits vorhanden sind." & vbNewLine
                MsgBox(xMsg, MsgBoxStyle.Information, "Import agebschlossen")
                rRV = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return rRV
        End Function

        ''' <summary>
        ''' Handles a click on a preview column header: opens the mapping dialog with the current
        ''' lists and header text, then updates the header, the column index mapping and the first
        ''' row's cell colour. OK maps the chosen key, Ignore unmaps, any other result leaves
        ''' everything as it was.
        ''' </summary>
        Friend Sub Aktion_DataGridView_ImportPreview_SpalteZuordnen(ByRef yDGV As DataGridView, ByRef yHeaderCell As DataGridViewHeaderCell)
            Try
                If yDGV IsNot Nothing And yHeaderCell IsNot Nothing Then
                    Dim xHeaderText As String = String.Empty
                    If yHeaderCell.Value IsNot Nothing Then xHeaderText = yHeaderCell.Value.ToString

                    Dim xDVO_Key As String = String.Empty
                    If yHeaderCell.Tag IsNot Nothing Then xDVO_Key = yHeaderCell.Tag.ToString
                    Dim xMapKey As String = String.Empty

                    ' The mapping being replaced is found by reverse lookup of the header text, so
                    ' it only succeeds when the header currently shows a registered header text;
                    ' for "n.n." xMapKey stays empty and the Remove calls below find nothing to
                    ' remove.
                    If GetImport_ColumnKeys.ContainsValue(xHeaderText) Then
                        xMapKey = GetImport_ColumnKeys.Keys(GetImport_ColumnKeys.IndexOfValue(xHeaderText))
                    End If

                    Using fSZ As New EVLAREL_Import_00002(GetImport_ColumnKeys, GetImport_ColumnIndex, xHeaderText)
                    Select Case fSZ.ShowDialog
                        Case Windows.Forms.DialogResult.OK
                            'einen vorhandenen Mapping-Eintrag auf die aktuelle HeaderText-Spalte entfernen
                            GetImport_ColumnIndex.Remove(xMapKey)
                            ' Setting Nothing first makes the following assignments a real value
                            ' change for the header cell.
                            With yHeaderCell
                                .Value = Nothing
                                .Value = "n.n."
                            End With
                            ' The header shows the dialog's selected value, while the mapping
                            ' below uses its selected key.
                            yHeaderCell.Value = fSZ.GetSelectedValue

                            ' Only the first grid row is coloured, marking the column in the row
                            ' that holds the file's headers.
                            For Each xRow As DataGridViewRow In yDGV.Rows
                                xRow.Cells.Item(yHeaderCell.OwningColumn.Index).Style.BackColor = Color.LightGreen
                                Exit For
                            Next

                            'oder neu zuordnen
                            If Not GetImport_ColumnIndex.ContainsKey(fSZ.GetSelectedKey) Then
                                ' A key already mapped to another column keeps that mapping and is
                                ' not added for this column, even though this header now shows it.
                                GetImport_ColumnIndex.Add(fSZ.GetSelectedKey, yHeaderCell.OwningColumn.Index)
                            End If

                            For Each xRow As DataGridViewRow In yDGV.Rows
                                xRow.Cells.Item(yHeaderCell.OwningColumn.Index).Style.BackColor = Color.LightGreen
                                Exit For
                            Next

                        Case Windows.Forms.DialogResult.Cancel
                            Exit Sub
                        Case Windows.Forms.DialogResult.Ignore
                            'einen vorhandenen Mapping-Eintrag auf die aktuelle HeaderText-Spalte entfernen
                            GetImport_ColumnIndex.Remove(xMapKey)
                            With yHeaderCell
                                .Value = Nothing
                                .Value = "n.n."
                            End With

                            ' Unmapping turns the first row's cell white; the header Tag set by
                            ' the synonym matching is left as it was.
                            For Each xRow As DataGridViewRow In yDGV.Rows
                                xRow.Cells.Item(yHeaderCell.OwningColumn.Index).Style.BackColor = Color.White
                                Exit For
                            Next
                        Case Else
                            Exit Sub
                    End Select

                    End Using
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Maps columns automatically by looking only at the first grid row, which holds the file's
        ''' header line: a cell whose text is a registered synonym maps its column to that synonym's
        ''' column key, provided the key has a header text.
        ''' </summary>
        Friend Sub Aktion_SetImportColumns_by_DefaultSynonyms(ByRef yDGV As DataGridView)
            Try
                For Each xRow As DataGridViewRow In yDGV.Rows
                    For Each xCell As DataGridViewCell In xRow.Cells
                        Dim xCellContent As String = String.Empty
                        If xCell.Value IsNot Nothing Then xCellContent = xCell.Value.ToString
                        ' Matching is exact and case-sensitive against the sorted list keys; an
                        ' empty cell looks up an empty string.
                        If GetSynonyms.ContainsKey(xCellContent) Then
                            Dim xDVO_Key As String = GetSynonyms.Item(xCellContent)
                            If GetImport_ColumnKeys.ContainsKey(xDVO_Key) Then
                                Dim xHeaderCell As DataGridViewColumnHeaderCell = xCell.OwningColumn.HeaderCell
                                xHeaderCell.Value = GetImport_ColumnKeys.Item(xDVO_Key)
                                xHeaderCell.Tag = xDVO_Key
                                xCell.Style.BackColor = Color.LightGreen
                                ' A key already mapped keeps its first column, so if two headers
                                ' resolve to the same key only the leftmost is mapped, though both
                                ' headers are relabelled and coloured.
                                If Not GetImport_ColumnIndex.ContainsKey(xDVO_Key) Then GetImport_ColumnIndex.Add(xDVO_Key, xCell.OwningColumn.Index)
                            End If
                        End If
                    Next
                    ' Leaving after the first row keeps data values from being taken as synonyms.
                    Exit For
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Returns True when every required key has a grid column; with no required keys this is
        ''' always True. Missing keys are appended to the ByRef text, which is not cleared first.
        ''' </summary>
        Friend Function Aktion_Check_For_Valid_ImportStatus(ByRef yFehlendeSpaltenZuordnung As String) As Boolean
            Dim rRv As Boolean = False
            Try
                Dim istValid As Boolean = True

                For Each ySp As String In GetRequiredColumns.Keys
                    If Not GetImport_ColumnIndex.ContainsKey(ySp) Then
                        istValid = False
                        ' With Name and Ort missing the text grows to " Name, Ort," and the trim
                        ' below turns it into " Name, Ort".
                        yFehlendeSpaltenZuordnung = yFehlendeSpaltenZuordnung & " " & ySp & ","
                    End If
                Next
                yFehlendeSpaltenZuordnung = yFehlendeSpaltenZuordnung.TrimEnd(",")
                rRv = istValid
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return rRv
        End Function

        ''' <summary>
        ''' Checks one sample row against the GUI data types from the definition: the first grid
        ''' row, or the second when the first is skipped as headers. Names of failing columns, taken
        ''' from DataPropertyName, go into the ByRef text; returns False on any failure and also
        ''' when the grid is Nothing or empty.
        ''' </summary>
        Friend Function Aktion_Check_For_Valid_ImportDataType(ByRef yDGV_Preview As DataGridView, ByRef yDTD As EVLAREL_Data.DataTableDefinition, ByRef ySpaltenZuordnungMitDatentypProblem As String, ByVal yDoNotImportFirstDataRow As Boolean) As Boolean
            Dim rRv As Boolean = False
            ySpaltenZuordnungMitDatentypProblem = String.Empty
            Try
                If Not yDGV_Preview Is Nothing Then
                    If yDGV_Preview.Rows.Count >= 1 Then

                        Dim istValid As Boolean = True
                        Dim xRowIndex As Integer = 0
                        ' Position is 1-based, so the sample is row 2 when the header row is to be
                        ' skipped.
                        Dim xFehlerRowIndex As Integer = 1
                        If yDoNotImportFirstDataRow Then
                            xFehlerRowIndex = 2
                        End If

                        Dim actRow As DataGridViewRow = Nothing
                        For Each fRow As DataGridViewRow In yDGV_Preview.Rows
                            xRowIndex = xRowIndex + 1
                            ' actRow always holds the first grid row, so the orange marks below
                            ' land in that row even when row two was checked.
                            If xRowIndex = 1 Then actRow = fRow
                            ' Only one row is ever checked, later rows may still hold unparsable
                            ' values that the import then meets.
                            If xRowIndex > xFehlerRowIndex Then Exit For
                            If xRowIndex = xFehlerRowIndex Then
                                For Each fCol As DataGridViewColumn In yDGV_Preview.Columns
                                    If GetImport_ColumnIndex.ContainsValue(fCol.Index) Then
                                        Dim CellValueIstFehlerhaft As Boolean = False
                                        Dim DVO_Key As String = GetImport_ColumnIndex.Keys(GetImport_ColumnIndex.IndexOfValue(fCol.Index))
                                        If yDTD.DataValueObjects.ContainsKey(DVO_Key) Then
                                            If Not fRow.Cells.Item(fCol.Index).Value Is Nothing Then
                                                CellValueIstFehlerhaft = False
                                                ' Types are compared by short name, so DateTime,
                                                ' Double and Decimal, Int32 and Int64, and String
                                                ' are recognised; cells without a value are not
                                                ' checked at all.
                                                Select Case yDTD.DataValueObjects.Item(DVO_Key).DataType_GUI.Name
                                                    Case GetType(DateTime).Name
                                                        Dim setDate As DateTime
                                                        If Not DateTime.TryParse(fRow.Cells.Item(fCol.Index).Value.ToString, setDate) Then
                                                            istValid = False
                                                            CellValueIstFehlerhaft = True
                                                            ySpaltenZuordnungMitDatentypProblem = ySpaltenZuordnungMitDatentypProblem & " " & fCol.DataPropertyName & ","
                                                        End If
                                                    Case GetType(Double).Name, GetType(Decimal).Name
                                                        Dim setDouble As Double
                                                        If Not Double.TryParse(fRow.Cells.Item(fCol.Index).Value.ToString, setDouble) Then
                                                            istValid = False
                                                            CellValueIstFehlerhaft = True
                                                            ySpaltenZuordnungMitDatentypProblem = ySpaltenZuordnungMitDatentypProblem & " " & fCol.DataPropertyName & ","
                                                        End If
                                                        ' Besides parsing, more than one dot fails, for
                                                        ' example "1.234.5" splits into three parts; parsing
                                                        ' follows the current culture.
                                                        If fRow.Cells.Item(fCol.Index).Value.ToString.Split(".").Length > 2 Then
                                                            istValid = False
                                                            CellValueIstFehlerhaft = True
                                                            ySpaltenZuordnungMitDatentypProblem = ySpaltenZuordnungMitDatentypProblem & " " & fCol.DataPropertyName & ","
                                                        End If
                                                    Case GetType(Integer).Name, GetType(Long).Name
                                                        Dim setInteger As Long
                                                        If Not Long.TryParse(fRow.Cells.Item(fCol.Index).Value.ToString, setInteger) Then
                                                            istValid = False
                                                            CellValueIstFehlerhaft = True
                                                            ySpaltenZuordnungMitDatentypProblem = ySpaltenZuordnungMitDatentypProblem & " " & fCol.DataPropertyName & ","
                                                        End If
                                                    Case GetType(String).Name
                                                    ' Any other GUI type, such as Boolean, marks the
                                                    ' check invalid without adding a column name to the
                                                    ' text.
                                                    Case Else
                                                        istValid = False
                                                        CellValueIstFehlerhaft = True
                                                End Select

                                                If Not actRow Is Nothing And CellValueIstFehlerhaft Then
                                                    actRow.Cells.Item(fCol.Index).Style.BackColor = Color.Orange
                                                End If

                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        Next
                        rRv = istValid
                        ySpaltenZuordnungMitDatentypProblem = ySpaltenZuordnungMitDatentypProblem.TrimEnd(",")
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return rRv
        End Function

        ''' <summary>
        ''' Registers every DVO_Column of the definition as importable: its key becomes a synonym of
        ''' itself and gets its header text, so a file whose header line uses the data column keys
        ''' maps without user help.
        ''' </summary>
        Friend Sub Aktion_SetDefaultImportColumnKeys_by_DTD(ByRef yDTD As DataTableDefinition)
            Try
                If Not yDTD Is Nothing Then
                    For Each xDVO_Key As String In yDTD.DataValueObjects.Keys
                        Dim xDVO As DataValueObject = yDTD.DataValueObjects.Item(xDVO_Key)
                        If TypeOf (xDVO) Is DVO_Column Then
                            ' AddSynonym keeps earlier entries, so a synonym registered before
                            ' this call for the same text still wins.
                            AddSynonym(xDVO_Key, xDVO_Key)
                            If Not GetImport_ColumnKeys.ContainsKey(xDVO_Key) Then GetImport_ColumnKeys.Add(xDVO_Key, CType(xDVO, DVO_Column).xHeaderText)
                        End If
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub


#End Region


#Region "New"
        ''' <summary>
        ''' The key names the DataTable that Aktion_Load_DgvPreview_ToDataSet fills; it is not
        ''' checked here but at import time.
        ''' </summary>
        Public Sub New(ByVal yDataTableKey As String)
            Try
                xImportDataTableKey = yDataTableKey
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

#End Region

    End Class
End Namespace
