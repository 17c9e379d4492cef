Imports System.IO

Namespace EVLAREL_Data
''' <summary>
''' Shared helpers for moving data between grids, DataTables, form controls and files. Every method
''' catches all exceptions itself. Most show ex.Message in a MsgBox, while the two version-file
''' functions swallow them and return False, so callers cannot use exceptions to detect failure.
''' </summary>
Friend Class functions

    ' Set by Action_DT_ExportToFile when writing the file did not succeed.
    Private Shared ExportFailed As Boolean = False

#Region "Datagrid Exportieren"
    ''' <summary>
    ''' Action: Überträgt die Daten aus einer DGV in eine neue DT bevor sie exportiert werden läßt
    ''' </summary>
    ''' <param name="yDGV">Name des DataGridViews</param>
    ''' <param name="ypath">Pfad der Export-Datei oder String.Empty()</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Action_DGV_ExportToFile(ByRef yDGV As DataGridView, ByRef ypath As String, ByVal seperator As Char, ByVal ShowSuccessMessage As Boolean)

        Try
            'Sender: DataGridView
            If yDGV Is Nothing Then Exit Sub

            'Erstellen einer temporären Datentabelle
            Dim TempDT As New DataTable()

            'Erstellen Sie die Spalten
            For Each spalteDGV As DataGridViewColumn In yDGV.Columns
                'Die Spalten nicht ansehen, die nicht visible, aber automatisch binden
                If spalteDGV.Visible Then
                    ' Columns are named by DataPropertyName, which becomes the CSV header.
                    ' Columns.Add throws on a duplicate name, so two visible columns with the same
                    ' non-empty DataPropertyName end the export with the catch message and no
                    ' file. Column order follows the grid's Columns collection, not the display
                    ' order.
                    TempDT.Columns.Add(spalteDGV.DataPropertyName, GetType(String))
                End If
            Next

            Dim neueZeile() As Object
            'Erstellen Sie sie die Zeilen
            For Each zeileDGV As DataGridViewRow In yDGV.Rows
                ' A fresh array per row. Slots that no visible cell fills stay Nothing and end up
                ' as DBNull.
                ReDim neueZeile(TempDT.Columns.Count - 1)
                For Each zellenDGV As DataGridViewCell In zeileDGV.Cells
                    If zellenDGV.OwningColumn.Visible Then
                        Dim columnIndex As Integer = -1
                        If TempDT.Columns.Contains(zellenDGV.OwningColumn.DataPropertyName) Then columnIndex = TempDT.Columns.Item(zellenDGV.OwningColumn.DataPropertyName).Ordinal

                        If columnIndex > -1 Then
                            ' The value goes in at the column's ordinal, so the order of cells
                            ' within the row does not matter.
                            neueZeile.SetValue(zellenDGV.Value, columnIndex)
                        End If
                    End If
                Next
                TempDT.Rows.Add(neueZeile)
            Next

            'Datei-Name und Speicherort
            If ypath.Length = 0 Then
                ' A non-empty ypath skips the dialog and writes there directly. ypath must not be
                ' Nothing, since Length on Nothing throws and only the catch message follows.
                ' CheckFileExists is False so a new file name can be typed.
                Dim Datei As New OpenFileDialog
                Dim FolderPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop
                Dim AlternateFolderPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop
                If Directory.Exists(AlternateFolderPath) Then FolderPath = AlternateFolderPath

                With Datei
                    .Title = "Speicherort der Export-Datei (*.csv)"
                    .ValidateNames = True
                    .ShowReadOnly = False
                    .Multiselect = False
                    .InitialDirectory = FolderPath
                    .Filter = "CSV-Datei (*.csv)|*.csv"
                    .CheckFileExists = False
                    .CheckPathExists = True
                End With

                'Datei-Dialog starten
                Dim DialogOK As DialogResult = Datei.ShowDialog()

                'FileName wird bei Bedarf auf Icons gelegt
                If DialogOK = DialogResult.OK Then
                    ' Because ypath is ByRef, the caller gets the chosen file name back, with
                    ' every backslash turned into a forward slash. The Windows file APIs accept
                    ' either separator.
                    ypath = Datei.FileName.Replace("\", "/")
                Else
                    ' Cancelling ends the export silently, with no file and no message.
                    Exit Sub
                End If
                Datei.Dispose()
            End If

            'Export ausführen
            Action_DT_ExportToFile(ypath, TempDT, seperator)

            ''Endmeldung
            If ShowSuccessMessage And Not ExportFailed Then
                ' Action_DT_ExportToFile catches its own errors and sets ExportFailed, so this
                ' message appears only after a successful write.
                MsgBox("Export abgeschlossen!" & vbCrLf & vbCrLf & "Sie finden die Exportdatei unter folgendem Pfad: " & ypath, MsgBoxStyle.Information, "Export abgeschlossen")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Action: Exportiert die DT als CSV
    ''' </summary>
    ''' <param name="path">Die Exportdatei</param>
    ''' <param name="datatable">Die Daten</param>
    ''' <param name="seperator">Der Seperator für die Spalten</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Action_DT_ExportToFile(ByVal path As String, ByVal datatable As DataTable, ByVal seperator As Char)

        ExportFailed = False
        Try

            ' False overwrites an existing file. Encoding.Default is the system ANSI code page, so
            ' umlauts are written in that code page without a byte order mark, not as UTF-8.
            Dim mytext As StreamWriter = New StreamWriter(path, False, System.Text.Encoding.Default)
            Using (mytext)
                Dim ColumnCount As Integer = datatable.Columns.Count
                For i As Integer = 0 To ColumnCount - 1
                    ' DataColumn.ToString gives the column name for a column without an
                    ' expression. Names are written unquoted, like the values.
                    mytext.Write(datatable.Columns(i))
                    If i < ColumnCount - 1 Then mytext.Write(seperator)
                Next
                'Neue Zeile
                mytext.Write(mytext.NewLine)

                For Each zeile As DataRow In datatable.Rows
                    For i As Integer = 0 To ColumnCount - 1
                        ' Values are written unquoted and unescaped, so a value containing the
                        ' separator, a quote or a line break changes the column layout of its
                        ' line. DBNull cells come out as empty text.
                        mytext.Write(zeile(i).ToString)
                        If i < ColumnCount - 1 Then mytext.Write(seperator)
                    Next
                    'Neue Zeile
                    mytext.Write(mytext.NewLine)
                Next

            End Using

        Catch ex As Exception
            ExportFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub
#End Region

#Region "Bei-/Mitfahrdaten und Mandantennr."
    ''' <summary>
    ''' Action: Erstellt eine XML-Datei mit dem angegebenen Versionsstring.
    ''' </summary>
    ''' <param name="yFolderFileName">Pfad und Datei</param>
    ''' <param name="yVersionString">Der Versionsstring</param>
    ''' <param name="yDataSetName">Der DataSet-Name</param>
    ''' <param name="yDataTableName">Der DataTableName-Name</param>
    ''' <param name="yDataColumnName">Welche Spalte für die Versionierung genutzt wird</param>
    ''' <param name="yErrorMessage">Muss als Referenz übergeben werden</param>
    ''' <returns>Liefert einen Boolean zurück.</returns>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Function Action_WriteVersionXMLFile(ByVal yFolderFileName As String, ByVal yVersionString As String, ByVal yDataSetName As String, ByVal yDataTableName As String, ByVal yDataColumnName As String, ByRef yErrorMessage As String) As Boolean
        Dim yFeedback As Boolean = False
        ' The old file is deleted before anything is written, so a failure after this point leaves
        ' no version file at all and returns False. This function never sets yErrorMessage.
        Try

            'Löschen der Datei, wenn vorhanden
            If My.Computer.FileSystem.FileExists(yFolderFileName) Then My.Computer.FileSystem.DeleteFile(yFolderFileName)

            'DataSet
            Dim Version_DS As New DataSet(yDataSetName)

            'DataTable
            Version_DS.Tables.Add(yDataTableName)

            'DataColumn
            Version_DS.Tables(yDataTableName).Columns.Add(yDataColumnName)

            'DataRow
            Dim Version_DR() As Object
            ' The table has only the one column, so the array has one slot.
            ReDim Version_DR(Version_DS.Tables(yDataTableName).Columns.Count - 1)
            With Version_DR
                .SetValue(yVersionString, Version_DS.Tables(yDataTableName).Columns(yDataColumnName).Ordinal)
            End With
            Version_DS.Tables(yDataTableName).Rows.Add(Version_DR)

            'Schreiben der XML-Datei
            Version_DS.WriteXml(yFolderFileName)


            ' WriteXml writes without a schema. The result only says whether a file exists
            ' afterwards. Reading it back relies on ReadXml inferring the table and column from
            ' the element names.
            If My.Computer.FileSystem.FileExists(yFolderFileName) Then
                yFeedback = True
            Else
                yFeedback = False
            End If

        Catch ex As Exception
        End Try

        Return yFeedback

    End Function

    ''' <summary>
    ''' Action: Prüft, ob die Datei vorhanden ist - Liest den VersionString aus und liefert einen boolean.
    ''' </summary>
    ''' <param name="yFolderFileName">Pfad und DateiName</param>
    ''' <param name="yVersionString">Der Versionsstring</param>
    ''' <param name="yDataTableName">Der DataTableName-Name</param>
    ''' <param name="yDataColumnName">Welche Spalte für die Versionierung genutzt wird</param>
    ''' <param name="yErrorMessage">Muss als Referenz übergeben werden</param>
    ''' <returns>Liefert einen Boolean zurück.</returns>
    ''' <remarks>Protectin:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Function Action_ReadVersionXMLFile(ByVal yFolderFileName As String, ByRef yVersionString As String, ByVal yDataTableName As String, ByVal yDataColumnName As String, ByRef yErrorMessage As String) As Boolean
        Dim yFeedback As Boolean = False
        ' Cleared first, so every path that returns False also leaves an empty version string.
        yVersionString = String.Empty

        Try

            'Wenn Datei vorhanden ist
            If My.Computer.FileSystem.FileExists(yFolderFileName) Then

                'DataSet
                Dim DS As New DataSet

                'Lesen der XML-Datei
                DS.ReadXml(yFolderFileName)
                ' A missing file and read errors return False without touching yErrorMessage. Only
                ' the layout checks set it.
                If Not DS.Tables.Contains(yDataTableName) Then
                    yErrorMessage = "Version nicht lesbar"
                Else

                    Dim DT As DataTable = DS.Tables(yDataTableName)
                    ' And evaluates both sides. The message is set only when the column is missing
                    ' and rows exist. A missing column in an empty table falls through to the
                    ' loop, which finds no row, so the function returns False with yErrorMessage
                    ' unchanged. A present column with no rows ends the same way.
                    If Not DT.Columns.Contains(yDataColumnName) And DT.Rows.Count > 0 Then
                        yErrorMessage = "Version nicht lesbar"
                    Else
                        'Es wird nur die erste Zeile ausgewertet, eine Zeile reicht vollkommen aus
                        For Each row As DataRow In DT.Rows
                            ' Because of Exit For, a null value in the first row ends the search,
                            ' and no later row is tried.
                            If row.IsNull(yDataColumnName) Then
                                yErrorMessage = "Version nicht lesbar"
                            Else
                                yVersionString = row.Item(yDataColumnName).ToString
                                yFeedback = True
                            End If
                            Exit For
                        Next
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
        Return yFeedback

    End Function

    ''' <summary>
    ''' Prüfen, ob die eingegebene Mandantennummer zulässig ist und dem der User angehört
    ''' </summary>
    ''' <param name="myMandantNr">Die Mandantennummer</param>
    ''' <param name="myMandantenEinschraenkung">Bereichsfestlegung des Mandanten</param>
    ''' <param name="ShowErrorMessage">Soll eine MsgBox angezeigt werden?</param>
    ''' <returns>Liefert einen Boolean zurück.</returns>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Function Check_MandantenNr(ByVal myMandantNr As String, ByVal myMandantenEinschraenkung As String, Optional ByVal ShowErrorMessage As Boolean = True) As Boolean

        ' yFeedback starts True and is only lowered by the checks. Both checks run, so one invalid
        ' number can show both message boxes in turn.
        Dim yFeedback As Boolean = True

        ' The exact value "DE-000000000000" is accepted without either check, whatever
        ' myMandantenEinschraenkung holds.
        Try

            'Prüfung der Mandantennummer vornehmen
            If myMandantNr = "DE-000000000000" Then
                yFeedback = True
            Else

                'Prüfen, ob der eingegebene Mandant dem Kunden des Users gehört
                If Not myMandantNr.StartsWith(myMandantenEinschraenkung) Then
                    ' An empty myMandantenEinschraenkung matches every number, since every string
                    ' starts with the empty string.
                    If ShowErrorMessage Then MsgBox("Sie haben keine Berechtigung, den gewählten Mandanten zu bearbeiten! Vorgang abgebrochen.", MsgBoxStyle.Exclamation, "Achtung")
                    yFeedback = False
                End If

                'Prüfen, ob Standardformat eingehalten wird
                If myMandantNr.Length <> EVLAREL_Basics.myMandant.myConst_MandantenSchluessel_Pflichtstellenzahl Or Not myMandantNr.StartsWith(EVLAREL_Basics.myMandant.myConst_MandantenSchluessel_Pflichtbeginn) Then
                    ' The number must be exactly 15 characters and start with "DE-", so twelve
                    ' characters follow the prefix, and they are not checked for digits.
                    ' "DE-12345" fails.
                    If ShowErrorMessage Then MsgBox("Die Nummer des gewählten Mandanten entspricht nicht dem vorausgesetzten Format! Vorgang abgebrochen.", MsgBoxStyle.Exclamation, "Achtung")
                    yFeedback = False
                End If
            End If

        Catch ex As Exception
            If ShowErrorMessage Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return yFeedback

    End Function

    ''' <summary>
    ''' Überprüft Text auf Validität, bevor dieser in einem DataTable verarbeitet wird
    ''' </summary>
    ''' <param name="myText">Der zu prüfende Text</param>
    ''' <param name="myDataType_FullName">Erwartetes Format</param>
    ''' <param name="myAnswer">Notwendige Referenz</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Function ValidateText_by_DataType(ByRef myText As String, ByVal myDataType_FullName As String, ByRef myAnswer As String) As Boolean

        'Initialisieren des Feedbacks
        Dim myFeedback As Boolean = False

        Try
            'Anhand der Typen prüfen, ob es sich um einen akzeptablen Typ handelt
            Select Case myDataType_FullName
                ' Text for String columns is always accepted, including empty text.
                Case GetType(String).FullName
                    myFeedback = True
                ' Only the Int32 range passes, from -2147483648 to 2147483647. A decimal such as
                ' "3,5" fails.
                Case GetType(Integer).FullName
                    Dim xInt As Integer = 0
                    If Integer.TryParse(myText, xInt) = False Then
                        myAnswer = "Bitte geben Sie eine gültige Ganzzahl ein!"
                        myFeedback = False
                        Exit Function
                    End If
                    myFeedback = True
                ' DateTime.TryParse uses the current culture, so day and month order follows the
                ' machine's regional settings.
                Case GetType(DateTime).FullName
                    Dim xDate As DateTime
                    If Not DateTime.TryParse(myText, xDate) Then
                        myAnswer = "Bitte geben Sie ein gültiges Datum ein!"
                        myFeedback = False
                        Exit Function
                    End If

                    myFeedback = True
                ' UInt16 marks a time-of-day value here, not a number, and the text goes through
                ' Parser.String_To_Time. The grid fill and grid read methods in this class use the
                ' same UInt16 mapping for times.
                Case GetType(UInt16).FullName
                    Dim xTime As Date
                    If Parser.String_To_Time(myText, xTime) = False Then
                        myAnswer = "Bitte geben Sie eine gültige Uhrzeit ein!"
                        myFeedback = False
                        Exit Function
                    End If

                    myFeedback = True
                ' Double.TryParse uses the current culture. On a German system "3,5" parses as
                ' 3.5, while "3.5" is read with a thousands separator as 35.
                Case GetType(Double).FullName
                    Dim xDouble As Double = 0.0
                    If Double.TryParse(myText, xDouble) = False Then
                        myAnswer = "Bitte geben Sie eine gültige Kommazahl ein!"
                        myFeedback = False
                        Exit Function
                    End If
                    myFeedback = True
                ' An unknown type name returns False with a message, so no input of that type can
                ' pass. myAnswer is written only on failure. After True it still holds whatever
                ' the caller passed in.
                Case Else
                    'Unbekannter Datentyp, keine Prüfung. Kann schwerwiegende Folgen haben
                    myAnswer = "Unbekannter Datentyp-GUI: " & myDataType_FullName & ". Keine Validierung möglich!"
                    myFeedback = False
            End Select

        Catch ex As Exception
            ' On an exception the message appears and False is returned. myText is ByRef but never
            ' changed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return myFeedback

    End Function
#End Region

#Region "Dynamic-Generator"
#Region "DataTable"
    ''' <summary>
    ''' Prüft, ob im Definitiongsverzeichnis ein Eintrag für die entsprechende DT vorhanden ist.
    ''' Erstellt die für die DataTable spezifischen Spalten. Die anderen Spalten bleiben unberührt.
    ''' </summary>
    ''' <param name="myDataDefinition">Das Definitonsverzeichnis</param>
    ''' <param name="myDTName">Der Name der Datatable im Definitionsverzeichnis</param>
    ''' <param name="myDT">Die Datatable, in der die Spalten erstellt werden sollen</param>
    ''' <param name="myClearOldColumns">Löscht alle bisher ggf. vorhandenen Spalten</param>
    ''' <param name="myClearOldData">Löscht alle bisher vorhandenen Daten-Zeilen</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Add_DataColumns(ByRef myDataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDTName As String,
                                       ByRef myDT As DataTable,
                                       Optional ByVal myClearOldColumns As Boolean = True,
                                       Optional ByVal myClearOldData As Boolean = True)

        Try
            ' A Nothing table is ignored silently.
            If Not myDT Is Nothing Then

                'Löschen aller Daten
                If myClearOldData Then myDT.Clear()

                'Löschen aller bisher vorhandenen Spalten
                If myClearOldColumns Then myDT.Columns.Clear()

                'Prüfen, ob der gefragt DT-Name überhaupt vorhanden ist
                If myDataDefinition.ContainsKey(myDTName) Then

                    'Erstellen der Spalten
                    For Each DVORef As String In myDataDefinition(myDTName).DataValueObjects.Keys
                        ' An existing column of the same name is kept with its current type, even
                        ' if the definition names another type. Columns are added in the ascending
                        ' key order of the SortedList.
                        If Not myDT.Columns.Contains(DVORef) Then
                            ' An empty expression makes a plain data column rather than a computed
                            ' one.
                            myDT.Columns.Add(DVORef, myDataDefinition(myDTName).DataValueObjects.Item(DVORef).DataType_Source, String.Empty)
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Prüft, ob im Definititionsverzeichnis ein Eintrag für die entsprechende DT vorhanden ist.
    ''' Prüft, ob die Ziel-DT bereits vorhanden ist. Erstellt bedarfsweise die Ziel-DT.
    ''' </summary>
    ''' <param name="myDataDefinition">Das Definitonsverzeichnis</param>
    ''' <param name="myDTName">Der Name der Datatable im Definitionsverzeichnis</param>
    ''' <param name="myDataSet">Die Datatable, in der die Spalten erstellt werden sollen</param>
    ''' <param name="myClearOldTable">Löscht alle vorhandenen Zeilen der angegebenen Datatable</param>
    ''' <param name="myClearOldColumns">Löscht alle bisher ggf. vorhandenen Spalten der angegebenen Datatable</param>
    ''' <param name="myClearOldData">Lösch alle bisher vohandenen Datenzeilen der angegebenen Datatable</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Add_DataTable(ByRef myDataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDTName As String, ByRef myDataSet As DataSet, Optional ByVal myClearOldTable As Boolean = True, Optional ByVal myClearOldColumns As Boolean = False, Optional ByVal myClearOldData As Boolean = True)
        Dim myDataTable As DataTable

        Try

            'Erstellen der Datentabelle
            If myDataSet.Tables.Contains(myDTName) Then
                ' Callers holding the removed DataTable object keep a table that no longer belongs
                ' to myDataSet.
                If myClearOldTable Then
                    myDataSet.Tables.Remove(myDTName)
                    myDataTable = New DataTable(myDTName)
                Else
                    myDataTable = myDataSet.Tables(myDTName)
                End If
            Else
                myDataTable = New DataTable(myDTName)
            End If

            'Einbinden der neuen Spalten
            Add_DataColumns(myDataDefinition, myDTName, myDataTable, myClearOldColumns, myClearOldData)

            'Spalten haben immer einen Namen, deshalb kann man das einfuegen VOR dem Mapping.
            If Not myDataSet.Tables.Contains(myDTName) Then
                ' The table gets its columns before it joins the set, and it is added only when it
                ' was created here. A reused table stays in place.
                myDataSet.Tables.Add(myDataTable)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Prüft, ob die Ziel-DT bereits vorhanden ist. Erstellt bedarfsweise die Ziel-DT.
    ''' </summary>
    ''' <param name="yEVLAREL_ModuleObject">Das Module-Objekt</param>
    ''' <param name="myDTName">Der Name der Datatable im Definitionsverzeichnis</param>
    ''' <param name="myClearOldTable">Löscht alle vorhandenen Zeilen der angegebenen Datatable</param>
    ''' <param name="myClearOldColumns">Löscht alle bisher ggf. vorhandenen Spalten der angegebenen Datatable</param>
    ''' <param name="myClearOldData">Lösch alle bisher vohandenen Datenzeilen der angegebenen Datatable</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Add_DataTable(ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, ByVal myDTName As String, Optional ByVal myClearOldTable As Boolean = True, Optional ByVal myClearOldColumns As Boolean = False, Optional ByVal myClearOldData As Boolean = True)
        Dim myDataTable As DataTable

        Try

            'Erstellen der Datentabelle
            If yEVLAREL_ModuleObject.GetDataSet.Tables.Contains(myDTName) Then
                ' Same steps as the DataSet overload above, with the DataSet and the definition
                ' taken from yEVLAREL_ModuleObject.
                If myClearOldTable Then
                    yEVLAREL_ModuleObject.GetDataSet.Tables.Remove(myDTName)
                    myDataTable = New DataTable(myDTName)
                Else
                    myDataTable = yEVLAREL_ModuleObject.GetDataSet.Tables(myDTName)
                End If
            Else
                myDataTable = New DataTable(myDTName)
            End If

            'Einbinden der neuen Spalten
            Add_DataColumns(yEVLAREL_ModuleObject.GetDataTableDefinition, myDTName, myDataTable, myClearOldColumns, myClearOldData)

            'Spalten haben immer einen Namen, deshalb kann man das einfuegen VOR dem Mapping.
            If Not yEVLAREL_ModuleObject.GetDataSet.Tables.Contains(myDTName) Then
                yEVLAREL_ModuleObject.GetDataSet.Tables.Add(myDataTable)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub
#End Region

#Region "DataValueObject"
    ''' <summary>
    ''' Setzen eines Keys in einem DVO
    ''' </summary>
    ''' <param name="yDVO">Passed DVO</param>
    ''' <param name="yKey">Der Key für das DVO</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub SetDVOKey(ByRef yDVO As DataValueObject, ByVal yKey As String)
        Try
            If yDVO IsNot Nothing Then
                yDVO.SetKey = yKey
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Action: Setzt aus dem Verzeichnis-Key den DVO-Key
    ''' </summary>
    ''' <param name="mySortedList">SortedList(Of String, DataValueObject)</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub SetDVOKey_BySortedList_DVO(ByRef mySortedList As SortedList(Of String, DataValueObject))
        ' Makes each DVO's Key equal to its key in the list. Load_DGV_Schema and
        ' Fill_DataSet_by_GUI name columns by Key, while Add_DataColumns uses the list key, so the
        ' two must match.
        Try
            For Each SL_Key As String In mySortedList.Keys
                Dim yDVO As DataValueObject = mySortedList(SL_Key)
                SetDVOKey(yDVO, SL_Key)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Action: Setzt aus dem Verzeichnis-Key den Tabellen-Key und diesen aus den DVO-Key
    ''' </summary>
    ''' <param name="mySortedList">SortedList(Of String, DataValueObject)</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub SetDVOKey_BySortedList_DataTables(ByRef mySortedList As SortedList(Of String, DataTableDefinition))
        Try
            For Each SL_Key As String In mySortedList.Keys
                ' Nothing definitions are skipped. A Nothing DVO inside a definition reaches
                ' SetDVOKey, which ignores it.
                If mySortedList(SL_Key) IsNot Nothing Then
                    SetDVOKey_BySortedList_DVO(mySortedList(SL_Key).DataValueObjects)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Action: Leert die Text-Boxen des übergebenen Tabellen-Eintrags
    ''' </summary>
    ''' <param name="ySL_DTD">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="yDataTableName">SortedList(Of String, DataValueObject)</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub ClearTextBoxes_BySortedList_DVO(ByRef ySL_DTD As SortedList(Of String, DataTableDefinition), yDataTableName As String)
        Try
            If ySL_DTD.ContainsKey(yDataTableName) Then
                Dim yDVO As SortedList(Of String, DataValueObject) = ySL_DTD(yDataTableName).DataValueObjects
                For Each SL_Key As String In yDVO.Keys
                    If yDVO(SL_Key) IsNot Nothing Then
                        If TypeOf yDVO(SL_Key) Is DVO_Control Then
                            Dim xDVOControl As DVO_Control = CType(yDVO(SL_Key), DVO_Control)
                            ' Only TextBox controls are cleared. Check boxes, date pickers and
                            ' other controls keep their values.
                            If TypeOf xDVOControl.Control Is TextBox Then
                                CType(xDVOControl.Control, TextBox).Clear()
                            End If
                            xDVOControl = Nothing
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Action: Leert die Text-Boxen der übergebenen Tabellen-Einträgen
    ''' </summary>
    ''' <param name="ySL_DTD">SortedList(Of String, DataTableDefinition)</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub ClearTextBoxes_BySortedList_DataTables(ByRef ySL_DTD As SortedList(Of String, DataTableDefinition))
        Try
            For Each SL_Key As String In ySL_DTD.Keys
                If ySL_DTD(SL_Key) IsNot Nothing Then
                    ClearTextBoxes_BySortedList_DVO(ySL_DTD, SL_Key)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "Laden"
    ''' <summary>
    ''' Action: Lädt eine Liste aus einer Datei und sorgt für die Integrität zwischen Datei und Listen-Definition. Laden erfolgt über File.
    ''' Dataset passiert anpassen der Spalten aus dem Dateischema, in der Listendefinition hinterlegt sind.
    ''' </summary>
    ''' <param name="xDataDefinition">Die Listendefinition für das entsprechende EVLAREL-Modul</param>
    ''' <param name="myTargetList">Die entsprechende Zieldatei, z.B. myList</param>
    ''' <param name="myListPathAndFileName">Pfad und Datei der Listendatei</param>
    ''' <param name="myDSName">Der Name des Datasets</param>
    ''' <param name="myDTName">Der Name des Datatables</param>
    ''' <param name="ClearOldColumns">Der DT wird bei true von allen Spalten befreit</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Load_DataTable_byFile(ByRef xDataDefinition As SortedList(Of String, DataTableDefinition), ByRef myTargetList As DataTable, ByVal myListPathAndFileName As String, ByVal myDSName As String, ByVal myDTName As String, ByVal ClearOldColumns As Boolean, FileEncryption As String, yXmlReadMode As Data.XmlReadMode)
        Dim mySourceDS As DataSet

        Try

            If My.Computer.FileSystem.FileExists(myListPathAndFileName) Then

                'myDS initialisieren
                mySourceDS = New DataSet(myDSName)
                ' The temporary DataSet gets the table and its columns from the definition before
                ' reading. With XmlReadMode.IgnoreSchema, ReadXml reads only into that existing
                ' schema and discards elements that match no table or column, so the file cannot
                ' add columns the definition does not know. The encrypted branches receive
                ' yXmlReadMode instead of the fixed IgnoreSchema.
                Add_DataTable(xDataDefinition, myDTName, mySourceDS, True, True, True)

                'Einlesen der Liste in ein temporäres DataSet
                'Anpassung myList nach Aussen verlagert. Der Aufruf von einer UserControl-EVLAREL_Module-Klasse-Element von daims/dnms/dndm funktioniert nicht.
                'Deshalb müssen die weiteren Schritte von den einzelnen EVLAREL-Modulen selbst gemacht werden.

                Select Case FileEncryption
                    ' The case labels are compared exactly, so callers must pass these strings
                    ' character for character. Anything else reaches the Case Else message.
                    Case "FileEncoding_No"
                        mySourceDS.ReadXml(myListPathAndFileName, XmlReadMode.IgnoreSchema)
                    Case "FileEndocing_AES"
                        EVLAREL_Security.Encryption.Decrypt_AES_XMLFile(myListPathAndFileName, mySourceDS, yXmlReadMode, False)
                    Case "FileEncoding_DES"
                        EVLAREL_Security.Encryption.Decrypt_DES_XMLFile(myListPathAndFileName, mySourceDS, yXmlReadMode, False)
                    ' No Exit Sub follows, so an unknown value still runs the two steps below with
                    ' the empty temporary table. myTargetList then loses its rows and stays empty.
                    Case Else
                        MsgBox("Keine Aktion! Sie haben ein unbekanntes FileEncoding ausgewählt: " & FileEncryption, MsgBoxStyle.Exclamation, "Hinweis")
                End Select

                'DataTable vorbereiten (befülllen usw.), Spalten einrichten, DataKlasse-Klassenspalte einrichten
                Add_DataColumns(xDataDefinition, myDTName, myTargetList, False, True)

                ' Add_DataColumns keeps myTargetList's own columns, adds any missing definition
                ' columns and clears its rows before the copy.
                Fill_DataTable_by_DataTable(myTargetList, mySourceDS, myDTName)

            Else
                ' A missing file leaves myTargetList untouched, rows and columns alike.
                MsgBox("Listendatei '" & myDTName & "' nicht gefunden. Die Liste konnte nicht geladen werden und wurde nicht geladen. Dies kann zu schwerwiegenden Problemen führen.", MsgBoxStyle.Information, "Hinweis")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub
#End Region

#Region "Fill-DataTable"
#Region "Neue Zeile füllen/erstellen"
    ''' <summary>
    ''' Action: Füllen einer existierenden, übergebenen DT mit einer neuen Zeile
    ''' </summary>
    ''' <param name="myTargetDataTable">Die zu füllende DT</param>
    ''' <param name="mySL_Values">Die Werte (als Matrix) in der Reihenfolge der DT-Spalten</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_DataTable_by_IndividualList_OneRow(ByRef myTargetDataTable As DataTable, ByRef mySL_Values As SortedList(Of String, Object))
        Try

            ' One slot per table column in ordinal order. Keys of mySL_Values that name no column
            ' are ignored.
            Dim myNewDataRow(myTargetDataTable.Columns.Count - 1) As Object
            For Each DC As DataColumn In myTargetDataTable.Columns
                If Not myTargetDataTable.Columns.Contains(DC.ColumnName) Then
                    MsgBox("Unbekannte Spalte beim Abspeichern gefunden! Spalte '" & DC.ColumnName & "' in Tabelle '" & myTargetDataTable.TableName, MsgBoxStyle.Exclamation, "Hinweis")
                Else
                    'Index der Spalte ermitteln
                    Dim columnIndex As Integer = myTargetDataTable.Columns.IndexOf(DC.ColumnName)

                    'Spalte nicht enthalten? Nicht enthaltene Spalte befüllen
                    If Not mySL_Values.ContainsKey(DC.ColumnName) Then
                        ' Columns without a value get String.Empty, not DBNull. Rows.Add converts
                        ' each value to its column's type, so an empty string in an Integer column
                        ' throws, and the catch ends the method without adding the row.
                        myNewDataRow.SetValue(String.Empty, columnIndex)
                    Else
                        myNewDataRow.SetValue(mySL_Values(DC.ColumnName), columnIndex)
                    End If
                End If
            Next

            'Neue Zeile hinzufügen
            myTargetDataTable.Rows.Add(myNewDataRow)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "DataTable-to-DataTable"
    ''' <summary>
    ''' Action: Filling Klassenliste -> Gruppierte Liste
    ''' </summary>
    ''' <param name="myTargetDataTable">Klassenliste</param>
    ''' <param name="myDataDS">Zu füllende Gruppliste</param>
    ''' <param name="myDataTableKey">Name der Tabelle, optional</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_DataTable_by_DataTable(ByRef myTargetDataTable As DataTable, ByRef myDataDS As DataSet, ByVal myDataTableKey As String)
        Try
            If myDataDS.Tables.Contains(myDataTableKey) Then
                'Tabellen-Refs
                Dim myTargetDataSourceDT As DataTable = myDataDS.Tables(myDataTableKey)
                ' The target's rows are cleared only when the source table exists. Otherwise
                ' myTargetDataTable keeps its rows. Columns match by name. Extra source columns
                ' are dropped, and target columns missing from the source get their default value.
                myTargetDataTable.Rows.Clear()

                'Datatable durchgehen. ColumnUnsichtbare werden dadurch auch gefasst
                For Each rowsourceDT As DataRow In myTargetDataSourceDT.Rows()
                    Dim myNewDataRow(myTargetDataTable.Columns.Count - 1) As Object
                    For Each columnSourceDT As DataColumn In myTargetDataSourceDT.Columns()
                        If myTargetDataTable.Columns.Contains(columnSourceDT.ColumnName) Then
                            Dim columnIndex As Integer = myTargetDataTable.Columns.IndexOf(columnSourceDT.ColumnName)
                            ' Values are copied as text and converted to the target column's type
                            ' on Rows.Add. A text that does not convert throws and ends the copy,
                            ' leaving the rows added so far.
                            If Not rowsourceDT.IsNull(columnSourceDT.ColumnName) Then myNewDataRow.SetValue(rowsourceDT.Item(columnSourceDT.ColumnName).ToString, columnIndex)
                        End If
                    Next

                    myTargetDataTable.Rows.Add(myNewDataRow)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "Ganze Datatables"
    ''' <summary>
    ''' Action: Füllt die GUI mit Daten auf.
    ''' </summary>
    ''' <param name="mySL_DataDefinition">Die DataTableDefinition</param>
    ''' <param name="myDataDS">Die Datenquelle</param>
    ''' <param name="myDataTableKey">Die Tabellen-Referenz</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_GUI_by_DataSet(ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByRef myDataDS As DataSet, ByVal myDataTableKey As String)
        Try
            If mySL_DataDefinition.ContainsKey(myDataTableKey) And myDataDS.Tables.Contains(myDataTableKey) Then
                Dim myDTD As DataTableDefinition = mySL_DataDefinition(myDataTableKey)
                Dim myDT As DataTable = myDataDS.Tables(myDataTableKey)
                'Checkvariable
                Dim mySingleRow As Boolean = True

                'Füllen eines DGV per Sub
                If myDTD.SrcIsDGV Then
                    mySingleRow = False
                    If myDTD.DGV IsNot Nothing Then
                        ' Grid definitions are filled without a filter. A grid definition whose
                        ' DGV is Nothing fills nothing.
                        Fill_GUI_by_DataTable_DGV(myDTD.DGV, myDT, mySL_DataDefinition, myDataTableKey)
                    End If
                Else
                    'Keine DGV - ggf. Steuerlemente aktualisieren
                    mySingleRow = True

                    'Wird nur beim ersten Durchlauf genutzt
                    For Each DT_Row As DataRow In myDT.Rows
                        For Each DT_Column As DataColumn In myDT.Columns
                            If myDTD.DataValueObjects.ContainsKey(DT_Column.ColumnName) Then
                                Dim myDataValueObject As DataValueObject = myDTD.DataValueObjects(DT_Column.ColumnName)
                                Dim myVal As String = String.Empty
                                If Not DT_Row.IsNull(DT_Column.ColumnName) Then myVal = DT_Row.Item(DT_Column.ColumnName).ToString
                                ' Null and empty values are skipped, so the control keeps whatever
                                ' it showed before. An empty field does not clear a TextBox.
                                If myVal.Length > 0 Then
                                    If TypeOf myDataValueObject Is DVO_Control Then
                                        'Steuerelement einsetzen
                                        Dim myControl As Control = CType(myDataValueObject, DVO_Control).Control

                                        ' TextBox and Label get the text unchanged.
                                        If TypeOf myControl Is TextBox Then
                                            CType(myControl, TextBox).Text = myVal
                                        ElseIf TypeOf myControl Is DateTimePicker Then
                                            Dim myDate As DateTime
                                            ' A value that does not parse leaves the picker
                                            ' unchanged. The same holds for the check box and
                                            ' radio button below.
                                            If Parser.String_To_Date(myVal, myDate) Then CType(myControl, DateTimePicker).Value = myDate
                                        ElseIf TypeOf myControl Is CheckBox Then
                                            Dim myBool As Boolean = False
                                            If Parser.String_To_Bool(myVal, myBool) Then CType(myControl, CheckBox).Checked = myBool
                                        ElseIf TypeOf myControl Is RadioButton Then
                                            Dim myBool As Boolean = False
                                            If Parser.String_To_Bool(myVal, myBool) Then CType(myControl, RadioButton).Checked = myBool
                                        ElseIf TypeOf myControl Is Label Then
                                            CType(myControl, Label).Text = myVal
                                        Else
                                            MsgBox("Unbekannter Steuerelementtyp: " & myControl.GetType().FullName, MsgBoxStyle.Exclamation, "Hinweis")
                                        End If
                                    ElseIf TypeOf myDataValueObject Is DVO_SingleValue Then
                                        Dim myData As Object
                                        myData = CType(myDataValueObject, DVO_SingleValue).ValueObject
                                        MsgBox(myData.GetType().FullName)
                                    ElseIf TypeOf myDataValueObject Is DVO_ToolStripButton Then
                                        Dim myTSB As DVO_ToolStripButton = CType(myDataValueObject, DVO_ToolStripButton)
                                        Select Case myTSB.DataType_GUI.FullName
                                            Case GetType(Boolean).FullName
                                                Dim yBool As Boolean = False
                                                If Parser.String_To_Bool(myVal, yBool) Then
                                                    ' A True value clicks the button first, so its Click
                                                    ' handlers run as if the user had pressed it.
                                                    ' Checked is then forced to True whatever the click
                                                    ' did, since a CheckOnClick button that was already
                                                    ' checked would otherwise end unchecked. A False
                                                    ' value only unchecks, without a click.
                                                    If yBool Then myTSB.Control.PerformClick()
                                                    myTSB.Control.Checked = yBool
                                                End If
                                            Case Else
                                                MsgBox("Für ToolStripButton wurde nur für den Target-Datentyp 'boolean' eine Aktion definiert. Hier handelt es sich aber um folgenden Datentyp: " & vbCrLf & myTSB.DataType_GUI.FullName, MsgBoxStyle.Exclamation, "Hinweis")
                                        End Select
                                    End If
                                End If
                            End If
                        Next
                        ' mySingleRow is always True on this branch, so only the first row is
                        ' applied, and an empty table changes no control.
                        If mySingleRow Then Exit For
                    Next
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Action: Füllt ein DGV aus.
    ''' </summary>
    ''' <param name="myDGV">Die Ziel-DGV</param>
    ''' <param name="myDT">Die Quell-DT</param>
    ''' <param name="mySL_DataDefinition">Pflicht-SL</param>
    ''' <param name="myDataTableKey">Pflicht-Key</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_GUI_by_DataTable_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String)
        Try
            ' Empty filter strings mean every row of myDT.
            Fill_GUI_by_DataTable_DGV(myDGV, myDT, mySL_DataDefinition, myDataTableKey, String.Empty, String.Empty)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Action: Füllt ein DGV aus
    ''' </summary>
    ''' <param name="myDGV">Die Ziel-DGV</param>
    ''' <param name="myDT">Die Quell-DT</param>
    ''' <param name="mySL_DataDefinition">Pflicht-SL</param>
    ''' <param name="myDataTableKey">Pflicht-Key</param>
    ''' <param name="localFilterColumn">Spalte, die beim Filtern verwendet werden soll</param>
    ''' <param name="localFilterCriteria">Criteria, die beim Filtern verwendet werden soll</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_GUI_by_DataTable_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String, ByVal localFilterColumn As String, ByVal localFilterCriteria As String)
        Try
            If mySL_DataDefinition.ContainsKey(myDataTableKey) Then
                Dim myDTD As DataTableDefinition = mySL_DataDefinition(myDataTableKey)
                'Checkvariable
                Dim mySingleRow As Boolean = True

                'Hinzugefügt: Option für selektives einfügen
                Dim myFilteredSL As New SortedList(Of String, DataRow)

                If localFilterColumn.Length > 0 And localFilterCriteria.Length > 0 Then
                    ' The filter is built as localFilterColumn & "=" & localFilterCriteria in
                    ' DataTable.Select syntax. "id" and "5" give "id=5", while text criteria need
                    ' their own quotes, such as "'abc'".
                    Dim myFilteredDR As DataRow() = myDT.Select(localFilterColumn & "=" & localFilterCriteria)
                    For indexRow As Integer = 0 To myFilteredDR.Length - 1
                        Dim myRow As DataRow = myFilteredDR(indexRow)
                        ' Keys are the insertion count padded to five digits ("00000", "00001",
                        ' ...), so the SortedList gives rows back in the order they were found.
                        ' The padding keeps that order only for the first 100000 rows, because
                        ' "100000" sorts before "10001".
                        myFilteredSL.Add(myFilteredSL.Count.ToString.PadLeft(5, CChar("0")), myRow)
                    Next
                Else
                    For Each myRow As DataRow In myDT.Rows()
                        myFilteredSL.Add(myFilteredSL.Count.ToString.PadLeft(5, CChar("0")), myRow)
                    Next
                End If
                If Not myFilteredSL Is Nothing Then

                    For Each SL_Key As String In myFilteredSL.Keys
                        ' Each grid row gets one slot per grid column. Grid columns are found by
                        ' myDGV.Name & "_" & column name, as Load_DGV_Schema names them. Slots
                        ' without a match stay empty.
                        Dim myDR As DataRow = myFilteredSL(SL_Key)

                        'Datenzeile vorbereiten
                        Dim myNewDataRow(myDGV.Columns.Count - 1) As Object

                        'Datenbank-Spalte durchfahren
                        For Each myDC As DataColumn In myDT.Columns
                            'Hier wird geprüft, ob Name der DL-Spalte in der UserSL_DataDefinitionDef vorhanden ist
                            Dim myDVOKey As String = myDGV.Name & "_" & myDC.ColumnName
                            If myDTD.DataValueObjects.ContainsKey(myDC.ColumnName) And myDGV.Columns.Contains(myDVOKey) Then

                                'Ermitteln der Spalten-Nummer
                                Dim columnIndex As Integer = myDGV.Columns.IndexOf(myDGV.Columns(myDVOKey))

                                'Wert der Zeile einlesen
                                Dim yStr As String = String.Empty
                                If Not myDR.IsNull(myDC.ColumnName) Then yStr = myDR.Item(myDC.ColumnName).ToString

                                'Umwandeln der Daten in der entsprechenden DT
                                Dim myDVO As DataValueObject = myDTD.DataValueObjects(myDC.ColumnName)
                                If TypeOf myDVO Is DVO_Column Then
                                    'Steuerelement einsetzen
                                    Select Case CType(myDVO, DVO_Column).DataType_GUI.Name
                                        Case GetType(String).Name
                                            If TypeOf myDVO Is DVO_Column Then
                                                If CType(myDVO, DVO_Column).xDgvColumnType = "dgvcol_checkbox" Then
                                                    ' An empty value in a check box column becomes "0",
                                                    ' the FalseValue that Load_DGV_Schema sets for check
                                                    ' box columns.
                                                    If yStr.Length = 0 Then yStr = "0"
                                                End If
                                            End If
                                            myNewDataRow.SetValue(yStr, columnIndex)
                                        ' A value that does not parse as Boolean leaves the cell
                                        ' empty. The same holds for the Integer and Double cases.
                                        Case GetType(Boolean).Name
                                            Dim yBool As Boolean = False
                                            If Parser.String_To_Bool(yStr, yBool) Then
                                                myNewDataRow.SetValue(yBool, columnIndex)
                                            End If
                                        Case GetType(DateTime).Name
                                            If yStr.Length > 0 Then
                                                Dim yTime As DateTime
                                                If Parser.String_To_Date(yStr, yTime) Then
                                                    Dim zTime As String = String.Empty
                                                    ' The date is parsed from the table's text and
                                                    ' rewritten in the grid's display format.
                                                    ' Fill_DataTable_by_GUI_DGV reverses this with the
                                                    ' _DGVCell parser. An unparsable date leaves the
                                                    ' cell empty.
                                                    Parser.Date_To_String_DGVCell(yTime, zTime)
                                                    myNewDataRow.SetValue(zTime, columnIndex)
                                                End If
                                            Else
                                                myNewDataRow.SetValue(String.Empty, columnIndex)
                                            End If
                                        ' UInt16 marks a time of day and is handled like the date
                                        ' case.
                                        Case GetType(UInt16).Name
                                            If yStr.Length > 0 Then
                                                Dim yTime As DateTime
                                                If Parser.String_To_Time(yStr, yTime) Then
                                                    Dim zTime As String = String.Empty
                                                    Parser.Time_To_String_DGVCell(yTime, zTime)
                                                    myNewDataRow.SetValue(zTime, columnIndex)
                                                End If
                                            Else
                                                myNewDataRow.SetValue(String.Empty, columnIndex)
                                            End If
                                        Case GetType(Integer).Name
                                            Dim yInt As Integer
                                            If Parser.String_To_Integer(yStr, yInt) Then
                                                myNewDataRow.SetValue(yInt, columnIndex)
                                            End If
                                        Case GetType(Double).Name
                                            Dim yDouble As Double
                                            If Parser.String_To_Double(yStr, yDouble) Then
                                                myNewDataRow.SetValue(yDouble, columnIndex)
                                            End If
                                        Case Else
                                            MsgBox("Unbekannter Datentyp beim automatischen Füllen des DGV aufgetreten: " & CType(myDVO, DVO_Column).DataType_GUI.Name, MsgBoxStyle.Exclamation, "Hinweis")
                                    End Select
                                End If
                            End If
                        Next
                        ' Rows are appended without clearing the grid first, so calling this twice
                        ' shows every row twice. Rows.Add with values works only on a grid without
                        ' a DataSource. On a bound grid it throws, and the catch ends the fill.
                        ' Cells whose text failed to parse stay empty.
                        myDGV.Rows.Add(myNewDataRow)
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#End Region

#Region "Fill-GUI-by-DataTable"
    ''' <summary>
    ''' Action: Übermittel Daten aus dem Controls aus einer oder mehrerer SortedList(Of String, DataTableDefinition) - Berücksichtigt Funktionen oder Defaultwerte.
    ''' </summary>
    ''' <param name="mySortedList_DataTables">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="myDataDS">DataSet</param>
    ''' <param name="myDataTableKey">Der Tabellen-Key (Verzeichnis-Key)</param>
    ''' <param name="mySqlParamColl">Optionaler SqlParameter-Collection</param>
    ''' <remarks>Inkl. kombinierte Spalten. Aus Kompatibilitätsschränken wird immer die einzige Zeile angesetzt und nie auf Muliline erweitert.</remarks>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:available for Controls (checkboxes)</remarks>
    Friend Shared Sub Fill_DataSet_by_GUI(ByRef mySortedList_DataTables As SortedList(Of String, DataTableDefinition), ByRef myDataDS As DataSet, ByVal myDataTableKey As String, ByRef mySqlParamColl As EVLAREL_SQL.SqlParamColl)

        Try

            'Datentabelle deklarieren und erstellen
            Add_DataTable(mySortedList_DataTables, myDataTableKey, myDataDS, True, False, True)
            ' Add_DataTable ran with myClearOldTable True, so any table of this name was replaced
            ' by a new DataTable object. References to the old table held elsewhere no longer
            ' belong to myDataDS. The table is created even without a definition, so the early
            ' exit below leaves an empty table without columns in the DataSet.
            Dim myDataTable As DataTable = myDataDS.Tables(myDataTableKey)

            'Wenn die DataTableDefinition versagt, abbrechen
            If Not mySortedList_DataTables.ContainsKey(myDataTableKey) Then Exit Sub

            With mySortedList_DataTables(myDataTableKey)

                'Übertragung der Daten aus einer DGV in eine DT
                If .SrcIsDGV Then
                    'Wenn die DataGridView versagt, abbrechen
                    If .DGV Is Nothing Then Exit Sub
                    'Aufruf, um Daten in die Tabelle einzufügen.
                    Fill_DataTable_by_GUI_DGV(.DGV, myDataTable, mySortedList_DataTables, myDataTableKey)

                Else
                    'Durchführung der normalen Abfrage anhand der definierten Pflichtangaben der Datendefinition

                    'Einlesen, berechnen und einfügen der Werte.
                    Dim myDataColumnCount As Integer = myDataTable.Columns.Count
                    ' Control-based definitions always produce exactly one row, holding the
                    ' current state of the controls.
                    Dim myNewDataRow(myDataColumnCount - 1) As Object

                    'Einlesen des DVO
                    For Each myDVO As DataValueObject In .DataValueObjects.Values

                        If TypeOf myDVO Is DVO_SqlParam Then

                            Dim xDVH_Dvosql As DVO_SqlParam = CType(myDVO, DVO_SqlParam)
                            Dim myDVOSqlKey As String = xDVH_Dvosql.Key
                            Dim mySqlSourceType As Type = xDVH_Dvosql.DataType_Source
                            ' A parameter is copied only when mySqlParamColl holds its SqlParamKey
                            ' and the table has the column. When the definition has DVO_SqlParam
                            ' entries, mySqlParamColl must not be Nothing. Otherwise ContainsKey
                            ' throws, and the catch ends the method before the row is added.
                            Dim mySqlValue As String
                            'Prüfung, ob Schlüssel DVOSql vorhanden ist und die Coll. Spalte enthalten ist aus der Tabelle
                            'Wenn ja, diese bein SqlCOll updaten
                            If mySqlParamColl.ContainsKey(xDVH_Dvosql.SqlParamKey) And myDataTable.Columns.Contains(myDVOSqlKey) Then

                                'Einrichten des Indexes
                                Dim columnIndex As Integer = myDataTable.Columns.IndexOf(myDVOSqlKey)

                                'Setzt einen Wert ein.
                                mySqlValue = mySqlParamColl(xDVH_Dvosql.SqlParamKey).ValueString
                                myNewDataRow.SetValue(mySqlValue, columnIndex)
                            End If

                        ElseIf TypeOf myDVO Is DVO_Control Then

                            'Bereitstellen Werte DVO_DC (Control)
                            Dim xDVH_CTO As DVO_Control = CType(myDVO, DVO_Control)
                            Dim myDVOControlKey As String = xDVH_CTO.Key
                            Dim myDVOControlDataSourceType As Type = xDVH_CTO.DataType_Source

                            'Einsetzen der Control-Daten
                            'Prüfung, ob Schlüssel CTO vorhanden ist und die Coll. Spalte enthalten ist aus der Tabelle
                            If myDataTable.Columns.Contains(myDVOControlKey) Then

                                'Einrichten des Indexes der Column
                                Dim columnIndex As Integer = myDataTable.Columns.IndexOf(myDVOControlKey)

                                If TypeOf xDVH_CTO.Control Is TextBox Then
                                    myNewDataRow.SetValue(CType(xDVH_CTO.Control, TextBox).Text, columnIndex)

                                ElseIf TypeOf xDVH_CTO.Control Is CheckBox Then
                                    Dim myString As String = "0"
                                    'Wenn Checked = True gleich "-1", andernfalls "0" (falsch) setzen
                                    Parser.Bool_To_String(CType(xDVH_CTO.Control, CheckBox).Checked, myString)
                                    myNewDataRow.SetValue(myString, columnIndex)

                                ElseIf TypeOf xDVH_CTO.Control Is DateTimePicker Then
                                    ' The date is stored as eight digits for year, month and day,
                                    ' and the time part is dropped.
                                    myNewDataRow.SetValue(Format(CType(xDVH_CTO.Control, DateTimePicker).Value, "yyyyMMdd"), columnIndex)

                                ElseIf TypeOf xDVH_CTO.Control Is RadioButton Then
                                    Dim myString As String = "0"
                                    'Wenn Checked = True gleich "-1", andernfalls "0" (falsch) setzen
                                    Parser.Bool_To_String(CType(xDVH_CTO.Control, RadioButton).Checked, myString)
                                    myNewDataRow.SetValue(myString, columnIndex)

                                Else
                                    MsgBox("Unbekannter Steuerelementtyp im CTO registriert: " & xDVH_CTO.Control.GetType.FullName & vbCrLf & "Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                                End If
                            End If

                        ElseIf TypeOf myDVO Is DVO_SingleValue Then

                            'Bereitstellen Werte aus SingleValue
                            Dim xDVH_SV As DVO_SingleValue = CType(myDVO, DVO_SingleValue)
                            Dim myDVOKey_SV As String = xDVH_SV.Key
                            Dim myDVODataSourceType As Type = xDVH_SV.DataType_Source

                            'Einsetzen der der Werte aus SingleValue
                            'Prüfung, ob Verzeichnis-Key SingleValue vorhanden ist und die Coll. Spalte enthalten ist aus der Tabelle
                            If myDataTable.Columns.Contains(myDVOKey_SV) Then

                                'Einrichten des Indexes der Column
                                Dim columnIndex As Integer = myDataTable.Columns.IndexOf(myDVOKey_SV)
                                ' ValueObject must not be Nothing. ToString on Nothing throws, and
                                ' the catch ends the method without adding the row.
                                myNewDataRow.SetValue(xDVH_SV.ValueObject.ToString, columnIndex)

                            End If

                        ElseIf TypeOf myDVO Is DVO_ToolStripButton Then

                            Dim xDVH_TSB As DVO_ToolStripButton = CType(myDVO, DVO_ToolStripButton)
                            Dim myDVOKey_TSB As String = xDVH_TSB.Key
                            Dim myDVODataTypeTarget_TSB As Type = xDVH_TSB.DataType_GUI

                            'Einlesen
                            Dim myString As String = "0"
                            ' A checked button is stored as "-1" and an unchecked one as "0". For
                            ' a non-Boolean GUI type the message appears, and "0" is still
                            ' written.
                            Select Case xDVH_TSB.DataType_GUI.FullName
                                Case GetType(Boolean).FullName
                                    'Wenn Checked = True gleich "-1", andernfalls "0" (falsch) setzen
                                    If xDVH_TSB.Control.Checked Then myString = "-1"
                                Case Else
                                    MsgBox("Beim gewählten ToolStripButton kann nur der Target-Datentyp Boolean verarbeitet werden! Aktueller Target-Datentyp: " & vbCrLf & xDVH_TSB.DataType_GUI.FullName, MsgBoxStyle.Exclamation, "Hinweis")
                            End Select

                            'Einsetzen der Booleanwerte
                            'Prüfung, ob Verzeichnis-Key TSB vorhanden ist und die Coll. Spalte enthalten ist aus der Tabelle
                            If myDataTable.Columns.Contains(myDVOKey_TSB) Then

                                'Einrichten des Indexes der Column
                                Dim columnIndex As Integer = myDataTable.Columns.IndexOf(myDVOKey_TSB)
                                myNewDataRow.SetValue(myString, columnIndex)

                            End If

                        ElseIf TypeOf myDVO Is DVO_ListItem Then

                            Dim xDVH_OLI As DVO_ListItem = CType(myDVO, DVO_ListItem)
                            Dim myDVOKey_OLI As String = xDVH_OLI.Key
                            Dim myDVODataSoureType_OLI As Type = xDVH_OLI.DataType_Source

                        End If
                    Next

                    'Neue Zeile einfügen
                    myDataTable.Rows.Add(myNewDataRow)

                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Action: Fügt einen oder mehrere Zeilen einer DataTable hinzu. Wird automatisch bestimmt, ob eine oder mehrer Zeilen hinzugefügt werden.
    ''' </summary>
    ''' <param name="myDGV">Die aktelle DGV</param>
    ''' <param name="myDT">Die aktuelle DT</param>
    ''' <param name="mySortedList_DataTables">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="myDataTableKey">String</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_DataTable_by_GUI_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySortedList_DataTables As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String)
        Try
            ' With these defaults only visible rows are taken. The empty filter deletes nothing,
            ' so the grid rows are added next to those already in myDT.
            Fill_DataTable_by_GUI_DGV(myDGV, myDT, mySortedList_DataTables, myDataTableKey, String.Empty, String.Empty, True, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Action: Fügt einen oder mehrere Zeilen einer DataTable hinzu. Wird automatisch bestimmt, ob eine oder mehrer Zeilen hinzugefügt werden.
    ''' </summary>
    ''' <param name="myDGV">Die aktelle DGV</param>
    ''' <param name="myDT">Die aktuelle DT</param>
    ''' <param name="mySortedList_DataTables">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="myDataTableKey">String</param>
    ''' <param name="localFilterColumn">Spalte, die beim Filtern verwendet werden soll</param>
    ''' <param name="localFilterCriteria">Criteria, die beim Filtern verwendet werden soll</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Fill_DataTable_by_GUI_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySortedList_DataTables As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String, ByVal localFilterColumn As String, ByVal localFilterCriteria As String, Optional ByVal OnlyVisibleDGVRows As Boolean = True, Optional ByVal OverriteOldDTRowsbyFilterCriteria As Boolean = True)
        Try

            'Spalten-Umfang ermittlung
            Dim myDataColumnCount As Integer = myDT.Columns.Count
            ' One array serves every grid row. Rows.Add copies its values into a new DataRow. The
            ' checks below do not depend on the row, so every grid row writes the same slots and
            ' no value from an earlier row carries into a later one.
            Dim myDataRow(myDataColumnCount - 1) As Object

            'Bisherige Zeilen löschen, weil alte Zeilen dem Update-Mechanismus nicht erfüllen
            If OverriteOldDTRowsbyFilterCriteria And localFilterColumn.Length > 0 And localFilterCriteria.Length > 0 Then

                ' The filter is built as localFilterColumn & "=" & localFilterCriteria in
                ' DataTable.Select syntax, so text criteria need their own quotes. Delete removes
                ' rows added since the last AcceptChanges at once, but only marks other rows as
                ' Deleted. Those marked rows stay in the table until AcceptChanges or an update,
                ' so an update can still send the deletion.
                Dim myFilteredDT As DataRow() = myDT.Select(localFilterColumn & "=" & localFilterCriteria)
                If Not myFilteredDT Is Nothing Then
                    For Each myDR As DataRow In myFilteredDT
                        myDR.Delete()
                    Next
                End If
            End If

            'Wenn die DataTableDefinition versagt, abbrechen
            If Not mySortedList_DataTables.ContainsKey(myDataTableKey) Then Exit Sub

            ' The definition check runs after the deletion, so filtered rows are deleted even when
            ' myDataTableKey has no definition.
            With mySortedList_DataTables(myDataTableKey)
                For Each dgvRow As DataGridViewRow In myDGV.Rows

                    ' Rows hidden by DGV_RemoveRow_Selected are left out when OnlyVisibleDGVRows
                    ' is True. This is how a removal in the grid reaches the table.
                    Dim AddLine As Boolean = True

                    'Prüfung, ob nur sichtbare Zeilen genommen werden sollen
                    If OnlyVisibleDGVRows And dgvRow.Visible = False Then AddLine = False

                    'Wenn die Zeile bleiben kann
                    If AddLine Then

                        'Einlesen des DVO
                        For Each myDVO As DataValueObject In .DataValueObjects.Values

                            If TypeOf myDVO Is DVO_Column Then

                                Dim xDVH_Dvosql As DVO_Column = CType(myDVO, DVO_Column)
                                Dim myDVOColumnKey As String = xDVH_Dvosql.Key
                                Dim myDVODataSourceType As Type = xDVH_Dvosql.DataType_Source

                                'Prüfung, ob Schlüssel DVO-Column vorhanden ist und die Coll. Spalte enthalten ist aus der Tabelle
                                If myDT.Columns.Contains(myDVOColumnKey) And myDGV.Columns.Contains(myDGV.Name & "_" & myDVOColumnKey) Then

                                    'Einrichten des Indexes
                                    Dim columnIndex As Integer = myDT.Columns.IndexOf(myDVOColumnKey)

                                    ' A cell with no value or with empty text stores Nothing,
                                    ' which becomes DBNull in the new row.
                                    Dim myVal As Object = Nothing

                                    'Einlesen des Wertes für die aktuelle Zeile. Der Wert kann per ComboBox eingelesen werden oder per TextBox
                                    If Not dgvRow.Cells(myDGV.Name & "_" & myDVOColumnKey).Value Is Nothing Then

                                        Dim yStr As String = dgvRow.Cells(myDGV.Name & "_" & myDVOColumnKey).Value.ToString
                                        If yStr.Length > 0 Then
                                            Select Case myDVO.DataType_GUI.FullName
                                                Case GetType(Boolean).FullName
                                                    Parser.String_To_Bool(yStr, myVal)
                                                Case GetType(Double).FullName
                                                    Parser.String_To_Double(yStr, myVal)
                                                ' Long values go through the integer parser, and
                                                ' Single values go through the double parser.
                                                Case GetType(Integer).FullName, GetType(Long).FullName
                                                    Parser.String_To_Integer(yStr, myVal)
                                                Case GetType(Single).FullName
                                                    Parser.String_To_Double(yStr, myVal)
                                                Case GetType(String).FullName
                                                    myVal = yStr
                                                Case GetType(DateTime).FullName
                                                    Dim yDateNowReturn As String = String.Empty
                                                    Dim yDate As DateTime
                                                    ' The cell holds the grid's display format. It is
                                                    ' parsed with the _DGVCell parser and stored in the
                                                    ' table's format, the reverse of
                                                    ' Fill_GUI_by_DataTable_DGV.
                                                    If Parser.String_To_Date_DGVCell(yStr, yDate) Then Parser.Date_To_String(yDate, myVal)
                                                Case GetType(UInt16).FullName
                                                    Dim yTimeNowReturn As String = String.Empty
                                                    Dim yTime As DateTime
                                                    ' UInt16 marks a time of day and follows the same
                                                    ' round trip as the date case.
                                                    If Parser.String_To_Time_DGVCell(yStr, yTime) Then Parser.Time_To_String(yTime, myVal)
                                                Case Else
                                                    MsgBox("GUI-Datentyp '" & myDVO.DataType_GUI.FullName & "' nicht erkann! Diese kann schwerwiegende Folgen haben!", MsgBoxStyle.Exclamation, "Hinweis")
                                            End Select
                                        End If
                                    End If
                                    myDataRow.SetValue(myVal, columnIndex)

                                End If

                            ElseIf TypeOf myDVO Is DVO_Control Then

                                'Bereitstellen Werte DVO_Control
                                Dim myCTO As DVO_Control = CType(myDVO, DVO_Control)
                                Dim myDVOControlKey As String = myCTO.Key
                                Dim myDVOControlDataSourceType As Type = myCTO.DataType_Source

                                'Einsetzen der Control-Daten
                                If myDT.Columns.Contains(myDVOControlKey) Then

                                    'Einrichten des Indexes der Column
                                    Dim columnIndex As Integer = myDT.Columns.IndexOf(myDVOControlKey)

                                    If TypeOf myCTO.Control Is TextBox Then
                                        myDataRow.SetValue(CType(myCTO.Control, TextBox).Text, columnIndex)
                                    ElseIf TypeOf myCTO.Control Is CheckBox Then
                                        ' A check box is stored as Boolean.ToString, that is
                                        ' "True" or "False". RadioButton has no case here and
                                        ' reaches the message below.
                                        myDataRow.SetValue((CType(myCTO.Control, CheckBox).Checked).ToString, columnIndex)
                                    ElseIf TypeOf myCTO.Control Is DateTimePicker Then
                                        myDataRow.SetValue(Format(CType(myCTO.Control, DateTimePicker).Value, "yyyyMMdd"), columnIndex)
                                    Else
                                        MsgBox("Unbekannter Steuerelementtyp im CTO registriert: " & myCTO.Control.GetType.FullName & vbCrLf & "Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                                    End If
                                End If

                            End If
                        Next

                        'Neue Zeile einfügen
                        myDT.Rows.Add(myDataRow)

                    End If
                Next
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#End Region

#Region "DataGridView"
    ''' <summary>
    ''' Action: Fügt eine neue Zeile in einem ungebundenen DGV hinzu
    ''' </summary>
    ''' <param name="mySL_DataDefinition">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="myDataTableKey">String</param>
    ''' <remarks>Im Standard-Datagrid sind keine Adds möglich. Nur eine Zeile wird zugelassen und geht immer nach oben.
    ''' Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub DGV_New_Row(ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String)

        Try

            'Wenn die DataTableDefinition versagt, abbrechen
            If Not mySL_DataDefinition.ContainsKey(myDataTableKey) Then Exit Sub
            ' Only grid-based definitions that have a grid get a row. All others return without a
            ' message.
            With mySL_DataDefinition(myDataTableKey)

                'Übertragung der Daten aus einer DGV in eine DT
                If Not .SrcIsDGV Then Exit Sub
                'Wenn die DataGridView versagt, abbrechen
                If .DGV Is Nothing Then Exit Sub

                'Aufruf, um Daten in die Tabelle einzufügen.
                DGV_New_Row(mySL_DataDefinition, myDataTableKey, .DGV)
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Action: Fügt eine neue Zeile in einem ungebundenen DGV hinzu
    ''' </summary>
    ''' <param name="mySL_DataDefinition">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="myDataTableKey">String</param>
    ''' <param name="myDGV">Zieltabelle</param>
    ''' <remarks>Im Standard-Datagrid sind keine Adds möglich. Nur eine Zeile wird zugelassen und geht immer nach oben.
    ''' Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub DGV_New_Row(ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String, ByRef myDGV As DataGridView)
        Try
            DGV_New_Row(mySL_DataDefinition, myDataTableKey, myDGV, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Action: Fügt eine neue Zeile in einem ungebundenen DGV hinzu
    ''' </summary>
    ''' <param name="mySL_DataDefinition">SortedList(Of String, DataTableDefinition)</param>
    ''' <param name="myDataTableKey">String</param>
    ''' <param name="myDGV">Zieltabelle</param>
    ''' <param name="IndividualValues">Bestimmte Werte, die gleich eingefügt werden sollen</param>
    ''' <remarks>Im Standard-Datagrid sind keine Adds möglich. Nur eine Zeile wird zugelassen und geht immer nach oben.
    ''' Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub DGV_New_Row(ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String, ByRef myDGV As DataGridView, ByRef IndividualValues As SortedList(Of String, Object))
        Try
            ' A key without a definition throws here, and the catch message follows before any row
            ' is added.
            Dim myDTD As DataTableDefinition = mySL_DataDefinition(myDataTableKey)

            'Neue Zeile einfügen
            Dim myNewRow As DataGridViewRow = CType(myDGV.RowTemplate.Clone, DataGridViewRow)
            ' The row is cloned from RowTemplate so it takes the template's style, and Rows.Add
            ' puts it after the existing rows. Rows.Add throws on a grid that has a DataSource.
            Dim myNewIndex As Integer = myDGV.Rows.Add(myNewRow)

            'Zelle auswerten. DGV -> DT.
            For Each DGVCell As DataGridViewCell In myDGV.Rows.Item(myNewIndex).Cells

                Dim myDataPropertyName As String = DGVCell.OwningColumn.DataPropertyName
                Dim myDGVKey As String = DGVCell.OwningColumn.Name
                ' Each cell's value is chosen in this order, with the later source winning: the
                ' DVO_Column default, then an autoincrement number, then a matching entry in
                ' IndividualValues. Cells with none of these are set to Nothing.
                Dim myValue As Object = Nothing

                ' The lookup uses DataPropertyName, which Load_DGV_Schema sets to the bare DVO
                ' Key, not the prefixed column Name.
                If myDTD.DataValueObjects.ContainsKey(myDataPropertyName) Then
                    Dim myDVO As DataValueObject = myDTD.DataValueObjects.Item(myDataPropertyName)

                    'Prüfung, wenn vorhandenem Default-Wert vorhanden ist
                    If TypeOf myDVO Is DVO_Column Then
                        myValue = CType(myDVO, DVO_Column).xDefaultValue
                    End If

                    'Für die neue Zeile, die Autoincrement ist, eine neue Nummer suchen.
                    If myDTD.DataValueObjects.Item(myDataPropertyName).AutoIncrement And myDTD.DataValueObjects.Item(myDataPropertyName).DataType_GUI.FullName = GetType(Integer).FullName Then
                        Dim AC As Integer = 0
                        For Each DGVRow As DataGridViewRow In myDGV.Rows
                            Dim wert As Object = DGVRow.Cells.Item(myDGVKey).Value
                            If Not wert Is Nothing Then
                                Dim msr As Integer = -1
                                If Integer.TryParse(wert.ToString(), msr) Then
                                    If msr > AC Then AC = msr
                                End If
                            End If
                        Next
                        myValue = AC + 1
                    End If
                End If

                'Wenn eine Liste mit einzufügende Wert nicht leer ist
                If Not IndividualValues Is Nothing Then
                    'Prüfen, ob der definierte Wert in der Liste der manuell festgelegten Einfügewerte enthalten ist
                    If IndividualValues.ContainsKey(myDataPropertyName) Then myValue = IndividualValues(myDataPropertyName)
                End If

                'Zelle überschreiben
                DGVCell.Value = myValue
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "Formatierung Datentabellen"
    ''' <summary>
    ''' Setzt ein Listen-Filter an einer CB auf DGV- oder DT-Basis.
    ''' </summary>
    ''' <param name="myDGV">Die Tabelle</param>
    ''' <param name="myDGVColName">Der Name der Zellenspalte in der Tabelle mit der CB</param>
    ''' <param name="myFilterColName">Der Name der Filterspalte in der DT der CB</param>
    ''' <param name="myFilterCriteria">Der erwartete Wert der Filter-Spalte in der DT der CB</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Set_DGVFilter_CB(ByRef myDGV As DataGridView, ByVal myDGVColName As String, ByVal myFilterColName As String, ByVal myFilterCriteria As String)
        Try
            'Suche nach Spalte
            Dim myColumn As DataGridViewColumn = myDGV.Columns(myDGV.Name & "_" & myDGVColName)

            'Wenn eine Spalte gefunden wurde
            If Not myColumn Is Nothing Then
                'Spalte soll vom Typ ComboBox sein
                If TypeOf (myColumn) Is DataGridViewComboBoxColumn Then

                    'Spalte wird als CB behandelt
                    Dim myCBColumn As DataGridViewComboBoxColumn = CType(myColumn, DataGridViewComboBoxColumn)
                    'Prüfung, ob Datenquelle vorhanden ist
                    If Not myCBColumn.DataSource Is Nothing Then

                        'Erstellung einer DV oder Einbindung einer DV als Quelle
                        Dim myDVFilter As DataView
                        ' The filter is built as myFilterColName & "=" & myFilterCriteria in
                        ' DataView.RowFilter syntax, so the criteria must already be a valid
                        ' literal. "5" gives "col=5", while text needs its own quotes, such as
                        ' "'abc'".
                        If TypeOf myCBColumn.DataSource Is DataTable Then
                            ' A bare DataTable source is replaced by its DefaultView. That view
                            ' belongs to the table, so the RowFilter below also applies to every
                            ' other grid, column or control bound to the same table's DefaultView.
                            ' That includes the combo columns built by Load_DGV_Schema. The filter
                            ' covers the whole column, not the drop-down of a single row.
                            myDVFilter = CType(myCBColumn.DataSource, DataTable).DefaultView
                            myCBColumn.DataSource = myDVFilter
                        ElseIf TypeOf myCBColumn.DataSource Is DataView Then
                            myDVFilter = CType(myCBColumn.DataSource, DataView)
                        Else
                            Exit Sub
                        End If

                        'Package der DV vorbereiten
                        With myDVFilter
                            'Setzen des Filters
                            .RowFilter = myFilterColName & "=" & myFilterCriteria
                        End With
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Setzt die Sichtbarkeit eines ungebundenen DGVs aus
    ''' </summary>
    ''' <param name="myDGV">Die Tabelle</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub DGV_RemoveRow_Selected(ByRef myDGV As DataGridView)
        Try

            'Sortierte Liste mit Indexreferenzen vorbereiten. Ungewollte Dopplungen vermeiden
            Dim myIndexSL As New SortedList(Of String, Integer)
            For Each DGVCell As DataGridViewCell In myDGV.SelectedCells()
                ' ContainsValue drops duplicates, since several selected cells can share a row.
                ' The padded key only has to be unique here, because the hiding order does not
                ' matter.
                If Not myIndexSL.ContainsValue(DGVCell.RowIndex) Then myIndexSL.Add(myIndexSL.Count.ToString.PadLeft(3, CChar("0")), DGVCell.RowIndex)
            Next

            'Zeilen "durchfahren"
            For Each myIndex As Integer In myIndexSL.Values()
                ' Rows are hidden, not removed, so their values stay in the grid. They still count
                ' for numbering in DGV_New_Row. Fill_DataTable_by_GUI_DGV leaves them out when
                ' OnlyVisibleDGVRows is True.
                myDGV.Rows(myIndex).Visible = False
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "Schemata"
    ''' <summary>
    ''' Wrapper für die Schemavergabe
    ''' </summary>
    ''' <param name="mySL_DataDefinition">Die DataTable-Definition</param>
    ''' <param name="myDataTableKey">Der Steuerungs-Key</param>
    ''' <param name="myDS_List">DataSet mit der Listen (Keine lokalen Listen)</param>
    ''' <param name="myDS_Data">DataSet mit weiteren Datensätze (z.B. gruppierte Listen, S&S zuordnung usw.)</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Load_DGV_Schema(ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String, ByRef myDS_List As DataSet, ByRef myDS_Data As DataSet)
        Try

            'Wenn die DataTableDefinition versagt, abbrechen
            If Not mySL_DataDefinition.ContainsKey(myDataTableKey) Then Exit Sub
            With mySL_DataDefinition(myDataTableKey)

                'Wenn Soll-Programm kein DGV ist
                If Not .SrcIsDGV Then Exit Sub
                ' .DGV is passed on unchecked. A Nothing grid ends in the catch message of the
                ' overload below.
                Load_DGV_Schema(mySL_DataDefinition, myDataTableKey, myDS_List, myDS_Data, .DGV)
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Bindet Spalten aus DTD ind ein übergebenes DGV ein
    ''' </summary>
    ''' <remarks>
    ''' Nagen beweglich/sortierbar werden deaktiviert.
    ''' Ebenso werden der Zeilen-Editor und der Zeilen-löscher unterbunden.
    ''' Das Datagrid kann mehrere Zeilen aufnehmen, jedoch nur eine markieren
    ''' </remarks>
    ''' <param name="myDGV">Das Data-Grid View, das zu bestücken ist</param>
    ''' <param name="myDS_List">DataSet mit der Listen (Keine lokalen Listen)</param>
    ''' <param name="myDS_data">DataSet mit weiteren Datensätze (z.B. gruppierte Listen, S&S zuordnung usw.)</param>
    ''' <remarks>Protection:FRIEND; Status:tested; Änderungen:keine</remarks>
    Friend Shared Sub Load_DGV_Schema(ByRef mySL_DataDefinition As SortedList(Of String, DataTableDefinition), ByVal myDataTableKey As String, ByRef myDS_List As DataSet, ByRef myDS_data As DataSet, ByRef myDGV As DataGridView)
        Try
            ' myDataTableKey must exist in the definition. Otherwise this lookup throws before the
            ' grid is touched.
            Dim myDTD As DataTableDefinition = mySL_DataDefinition(myDataTableKey)

            'DataGridView bearbeiten
            With myDGV
                'Vorhandene Spalten entfernen
                If .Columns.Count > 0 Then .Columns.Clear()

                ' Clearing the columns first makes a repeated call rebuild the grid instead of
                ' adding a second set. Without the new-row placeholder, row loops and the CSV
                ' export see only real rows.
                .AllowUserToAddRows = False             'Die DGV wird nur über die DT gefüllt
                .AllowUserToDeleteRows = False          'Das Löschen der Datenzeile geschehe über einen Button
                .AllowUserToOrderColumns = False
                .AllowUserToResizeRows = True
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .MultiSelect = False
                .ColumnHeadersVisible = True
                .RowHeadersVisible = False
            End With

            'Spaltenausrichtung abfragen
            Dim SL_DVO As New SortedList(Of String, String)

            'SL füllen:
            For Each myDVO As DataValueObject In myDTD.DataValueObjects.Values
                ' Only DVO_Column entries become grid columns. Other DVO kinds in the same
                ' definition are skipped here.
                If TypeOf myDVO Is DVO_Column Then
                    Dim yKey As String = CType(myDVO, DVO_Column).Key

                    'Mechanismus der Vermeidung von mehrfach gleichen Sortierungsnummern
                    Dim iDisplayIndex As Integer = CType(myDVO, DVO_Column).xDisplayIndex * 100
                    ' The sort key is xDisplayIndex * 100, and a key already taken is raised by
                    ' one until a free one is found. Two columns with xDisplayIndex 2 get 200 and
                    ' 201, and one with 3 gets 300, so ties keep the order in which
                    ' DataValueObjects yields them. More than 100 columns sharing one index would
                    ' run into the next index's range. The key is padded to seven digits so that
                    ' text order equals numeric order.
                    Dim checkRun As Boolean = False

                    Do While checkRun = False
                        If SL_DVO.ContainsKey(iDisplayIndex.ToString.PadLeft(7, CChar("0"))) Then
                            checkRun = False
                        Else
                            checkRun = True
                        End If

                        If Not checkRun Then iDisplayIndex = iDisplayIndex + 1
                    Loop

                    'Einfügen des Map
                    SL_DVO.Add(iDisplayIndex.ToString.PadLeft(7, CChar("0")), yKey)

                End If
            Next

            'Sortierte Liste abarbeiten. Spalte pro Spalte einfügen
            For Each DTDKey As String In SL_DVO.Keys
                ' Columns are added in ascending order of these keys. The grid's DisplayIndex is
                ' not set separately.
                Dim myDVOKey As String = SL_DVO.Item(DTDKey)
                ' The lookup uses the DVO's Key, so Key must equal its key in DataValueObjects.
                ' SetDVOKey_BySortedList_DataTables makes them equal.
                Dim myDVO As DVO_Column = CType(myDTD.DataValueObjects(myDVOKey), DVO_Column)

                'ein Control-TAG-Objekt initiieren
                Dim myCTO As Object = New ControlTagObjekt(myDVO.DataType_GUI.FullName, myDVO.HelpingKey, myDVO.OwningTableKey, myDVO.Key)

                'DataGridViewColumn bestimmen
                Select Case myDVO.xDgvColumnType
                    Case "dgvcol_textbox"
                        Dim myNewDGVColumn As New DataGridViewTextBoxColumn()
                        With myNewDGVColumn
                            ' The Name myDGV.Name & "_" & Key is what the fill and read methods
                            ' look up. DataPropertyName holds the bare Key, which DGV_New_Row and
                            ' the CSV header use.
                            .Name = myDGV.Name & "_" & myDVO.Key
                            .HeaderText = myDVO.xHeaderText
                            .DataPropertyName = myDVO.Key
                            .Width = myDVO.xWidth
                            .Visible = myDVO.xVisible
                            .ReadOnly = myDVO.xReadOnly
                            .SortMode = myDVO.xSortMode
                            .AutoSizeMode = myDVO.xAutoSizeMode
                            .Tag = myCTO
                        End With
                        myDGV.Columns.Add(myNewDGVColumn)
                    Case "dgvcol_combobox"
                        Dim myNewDGVColumn As New DataGridViewComboBoxColumn()
                        With myNewDGVColumn
                            .Name = myDGV.Name & "_" & myDVO.Key
                            .HeaderText = myDVO.xHeaderText
                            .DataPropertyName = myDVO.Key
                            .Width = myDVO.xWidth
                            .Visible = myDVO.xVisible
                            .ReadOnly = myDVO.xReadOnly
                            .SortMode = myDVO.xSortMode
                            .AutoSizeMode = myDVO.xAutoSizeMode
                            .AutoComplete = myDVO.xAutoComplete
                            .ValueMember = myDVO.xValueMember
                            .DisplayMember = myDVO.xDisplayMember
                            .MaxDropDownItems = myDVO.xMaxDropDownItems

                            'Noch lokale Datentabellen als Auswahl anbieten.
                            If myDVO.xDataSource_DT_Name.Length > 0 Then
                                'Prüfung des DT-Namens auf lokale Liste (--> Liste aus statistischen Daten)
                                'Wenn nicht, dann eine aus dem daims/dndm/dnms-Programm
                                If myDS_List.Tables.Contains(myDVO.xDataSource_DT_Name) Then

                                    'Auffüllen der Combobox-Quelle
                                    Dim myDT As DataTable = myDS_List.Tables(myDVO.xDataSource_DT_Name)
                                    ' DefaultView is shared by everything using this table, so
                                    ' this sort and any filter from Set_DGVFilter_CB apply to
                                    ' every combo column bound to the same list. Whenever
                                    ' "vorauswahl" exists, the sort also needs a "bezeichnung"
                                    ' column. Without it, setting Sort throws and the catch ends
                                    ' the build, so the remaining columns are never added.
                                    Dim myDV As DataView = myDT.DefaultView
                                    If myDT.Columns.Contains("vorauswahl") Then myDV.Sort = "vorauswahl DESC,bezeichnung ASC"
                                    .DataSource = myDV

                                ElseIf myDS_data.Tables.Contains(myDVO.xDataSource_DT_Name) Then

                                    'Auffüllen der Combobox-Quelle
                                    Dim myDT As DataTable = myDS_data.Tables(myDVO.xDataSource_DT_Name)
                                    ' Reached only when myDS_List lacks the table, so a name
                                    ' present in both DataSets binds to myDS_List.
                                    Dim myDV As DataView = myDT.DefaultView
                                    If myDT.Columns.Contains("vorauswahl") Then myDV.Sort = "vorauswahl DESC,bezeichnung ASC"
                                    .DataSource = myDV
                                Else
                                    MsgBox("Das Programm hat eine unbekannte Auswahlliste angefordert: " & myDVO.xDataSource_DT_Name & vbCrLf & "Dies kann zu Problemen führen.", MsgBoxStyle.Exclamation, "Hinweis")
                                End If
                            Else
                                ' An empty xDataSource_DT_Name also shows this message. The column
                                ' is still added, without a data source.
                                MsgBox("Das Programm hat eine unbekannte Auswahlliste angefordert: " & myDVO.xDataSource_DT_Name & vbCrLf & "Dies kann zu Problemen führen.", MsgBoxStyle.Exclamation, "Hinweis")
                            End If
                            .Tag = myCTO
                        End With
                        myDGV.Columns.Add(myNewDGVColumn)
                    Case "dgvcol_checkbox"
                        Dim myNewDGVColumn As New DataGridViewCheckBoxColumn
                        With myNewDGVColumn
                            .Name = myDGV.Name & "_" & myDVO.Key
                            .HeaderText = myDVO.xHeaderText
                            .DataPropertyName = myDVO.Key
                            .Width = myDVO.xWidth
                            .Visible = myDVO.xVisible
                            .ReadOnly = myDVO.xReadOnly
                            .SortMode = myDVO.xSortMode
                            .AutoSizeMode = myDVO.xAutoSizeMode
                            ' "-1" and "0" are the same strings the ToolStripButton branch of
                            ' Fill_DataSet_by_GUI writes, and "0" is what
                            ' Fill_GUI_by_DataTable_DGV puts into empty check box cells.
                            .TrueValue = "-1"
                            .FalseValue = "0"
                            .ThreeState = False
                            .Tag = myCTO
                        End With
                        myDGV.Columns.Add(myNewDGVColumn)
                    Case Else
                        ' An unknown column type leaves the key without a grid column. The fill
                        ' and read methods check for the column and skip such keys.
                        MsgBox("Unbekannter DGV-Spalten-Typ bei folgenden Key: " & myDataTableKey & vbCrLf & "DGV-Spalte " & myDVOKey & " konnte nicht erstellt werden!", MsgBoxStyle.Exclamation, "Hinweis")
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
End Class
End Namespace
