' Moves values between form controls, DataGridViews, DataTables and files, driven by a SortedList
' of myDataTableDefinition entries whose DataValueObjects tie each column key to a control, grid
' column, SQL parameter or plain value. Loading builds a table from the definitions, reads an XML
' list into it and copies the rows as text into a target table; saving goes the other way, from
' controls or grid rows into new DataTable rows. Load_DGV_Schema names grid columns as grid name,
' underscore, key. The grid fill, save and filter methods find columns by that name, while
' DGV_New_Row and the CSV export go by DataPropertyName. Checkbox grid columns take "-1" and "0"
' as their true and false values. Most methods catch their own exceptions and show them in a
' message box rather than throwing.
Namespace myData
    Friend Class functions
        ' Set by Action_DT_ExportToFile when writing the file did not succeed.
        Private Shared ExportFailed As Boolean = False
        ''' <summary>
        ''' Export a DataGridView in a CSV-File
        ''' </summary>
        ''' <param name="yDGV">Reference of DataGridView</param>
        ''' <param name="ypath">Path of CSV-File. If String is Empty, a Filedialog is used to access the path</param>
        ''' <param name="seperator">Define the seperator. Semikolon (;) is default in Deutschland</param>
        ''' <remarks></remarks>
        Friend Shared Sub Action_DGV_ExportToFile(ByRef yDGV As DataGridView, ByRef ypath As String, ByVal seperator As Char, ByVal ShowSuccessMessage As Boolean)
            ' Every step below runs inside one Try. An exception anywhere, for example two visible
            ' columns with the same DataPropertyName, ends the export and is shown as a message
            ' instead of reaching the caller.
            Try
                If yDGV Is Nothing Then Exit Sub
                ' The grid is first copied into a throw-away table of String columns, one per
                ' visible grid column, so the writer only has to walk a DataTable. The file's
                ' header names come from DataPropertyName, not from the header text.
                Dim localDT As New DataTable
                ' Columns are taken in collection order, not display order.
                For Each column As DataGridViewColumn In yDGV.Columns
                    If column.Visible = True Then
                        localDT.Columns.Add(column.DataPropertyName, GetType(String))
                    End If
                Next
                For Each row As DataGridViewRow In yDGV.Rows
                    ' Rows hidden by DGV_RemoveRow_Selected are left out, as saving leaves them out.
                    If row.Visible = False Then Continue For
                    ' The array is sized to the visible columns, and each cell is placed by
                    ' looking its column up by DataPropertyName. The slot therefore matches the
                    ' table ordinal even when hidden columns lie between. Example: A visible, B
                    ' hidden, C visible give ordinals 0 and 1, so C's value lands in slot 1.
                    Dim cells(localDT.Columns.Count - 1) As Object
                    Dim ordinal As Integer
                    For Each cell As DataGridViewCell In row.Cells
                        If cell.OwningColumn.Visible = True Then
                            ' The ordinal is reset for each cell, so a lookup miss never reuses
                            ' the previous cell's ordinal.
                            ordinal = -1
                            If localDT.Columns.Contains(cell.OwningColumn.DataPropertyName) Then ordinal = localDT.Columns(cell.OwningColumn.DataPropertyName).Ordinal
                            If ordinal > -1 Then cells.SetValue(cell.Value, ordinal)
                        End If
                    Next
                    ' Slots that were never set stay Nothing and are stored as DBNull, which the
                    ' writer later prints as an empty field.
                    localDT.Rows.Add(cells)
                Next
                ' If no Path is filed, open a new filedialog and define the path
                If ypath.Length = 0 Then
                    ' With CheckFileExists off, the user can type the name of a file that does not
                    ' exist yet; CheckPathExists still requires an existing folder.
                    Dim ydialog As New OpenFileDialog
                    Dim defaultPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop
                    Dim Path As String = My.Computer.FileSystem.SpecialDirectories.Desktop
                    If System.IO.Directory.Exists(Path) = True Then defaultPath = Path
                    With ydialog
                        .Title = "Speicherort der Export-Datei (*.csv)"
                        .ValidateNames = True
                        .ShowReadOnly = False
                        .Multiselect = False
                        .InitialDirectory = defaultPath
                        .Filter = "CSV-Datei (*.csv)|*.csv"
                        .CheckFileExists = False
                        .CheckPathExists = True
                    End With
                    ' Any result other than OK ends the export silently. No file is written and no
                    ' message is shown.
                    Select Case ydialog.ShowDialog()
                        Case Windows.Forms.DialogResult.OK
                            ' Backslashes become forward slashes. Because ypath is ByRef, the
                            ' chosen path is handed back, so a caller passing the same variable
                            ' again writes to that file without a dialog.
                            ypath = ydialog.FileName.Replace("\", "/")
                        Case Else
                            Exit Sub
                    End Select
                    ydialog.Dispose()
                End If
                ' ExportFailed is reset and possibly set inside this call, so it must be read only
                ' after the call returns, as the next line does.
                Action_DT_ExportToFile(ypath, localDT, seperator)
                ' The success message needs both the caller's flag and a clean write. A failed
                ' write has already shown its own message inside Action_DT_ExportToFile.
                If ShowSuccessMessage = True And Not ExportFailed Then MsgBox("Export abgeschlossen!" & vbNewLine & vbNewLine & "Sie finden die Exportdatei unter folgendem Pfad: " & ypath, MsgBoxStyle.Information, "Export abgeschlossen")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Export a Datatable in a CSV-File
        ''' </summary>
        ''' <param name="path">Destination Path</param>
        ''' <param name="datatable">DataTable</param>
        ''' <param name="seperator">define the seperator. Semikolon (;) is default in Deutschland</param>
        ''' <remarks></remarks>
        Friend Shared Sub Action_DT_ExportToFile(ByVal path As String, ByVal datatable As DataTable, ByVal seperator As Char)
            ' The flag is cleared at the start of every call, so a failure from an earlier export
            ' does not suppress the success message of this one.
            ExportFailed = False
            Try
                ' Append is False, so any existing file is overwritten from its start. The text is
                ' encoded with the platform's Encoding.Default.
                Using writer As New System.IO.StreamWriter(path, False, System.Text.Encoding.Default)
                    'Write the Column Captions
                    Dim cols As Integer = datatable.Columns.Count
                    For i As Integer = 0 To cols - 1
                        ' Writing a DataColumn object prints its column name. For three columns
                        ' and ';' the header line reads a;b;c, with no separator after the last
                        ' name.
                        writer.Write(datatable.Columns(i))
                        If i < (cols - 1) Then writer.Write(seperator)
                    Next
                    writer.Write(writer.NewLine)
                    'Write the DataTable
                    For Each row As DataRow In datatable.Rows
                        For i As Integer = 0 To cols - 1
                            ' Each value goes out through ToString with no quoting. DBNull prints
                            ' as nothing, so a row with an empty middle value reads x;;z.
                            writer.Write(row(i).ToString)
                            If i < (cols - 1) Then writer.Write(seperator)
                        Next
                        ' Every line, the last one included, ends with the writer's NewLine.
                        writer.Write(writer.NewLine)
                    Next
                End Using
            Catch ex As Exception
                ' The flag is Private Shared, so Action_DGV_ExportToFile can read it. A direct
                ' caller of this method learns of a failure only through the message box.
                ExportFailed = True
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Create an xmlFile with one Element, if file already exist, it is replaced.
        ''' </summary>
        ''' <param name="yFolderFileName">String</param>
        ''' <param name="yVersionString">String</param>
        ''' <param name="yDataSetName">String</param>
        ''' <param name="yDataTableName">String</param>
        ''' <param name="yDataColumnName">String</param>
        ''' <returns>Boolean, if file was sucsessfull written</returns>
        ''' <remarks>if File exist</remarks>
        Friend Shared Function Action_WriteVersionXMLFile(ByVal yFolderFileName As String, ByVal yVersionString As String, ByVal yDataSetName As String, ByVal yDataTableName As String, ByVal yDataColumnName As String, ByRef yErrorMessage As String) As Boolean
            ' The result starts False, so an exception anywhere below returns False after the
            ' message box.
            Dim result As Boolean = False
            Try

                ' If file already exist, delete it
                If My.Computer.FileSystem.FileExists(yFolderFileName) = True Then My.Computer.FileSystem.DeleteFile(yFolderFileName)

                ' Create file with state
                Dim myDS As New DataSet(yDataSetName)
                ' The DataSet, table and column names given by the caller become element names in
                ' the XML, so the reader must ask for the same table and column names. Columns.Add
                ' with only a name creates a String column.
                myDS.Tables.Add(yDataTableName)
                myDS.Tables(yDataTableName).Columns.Add(yDataColumnName)
                ' A one-slot array, since the table has exactly one column. The version goes to
                ' that column's ordinal, which is 0.
                Dim values(myDS.Tables(yDataTableName).Columns.Count - 1) As Object
                With values
                    .SetValue(yVersionString, myDS.Tables(yDataTableName).Columns(yDataColumnName).Ordinal)
                End With
                myDS.Tables(yDataTableName).Rows.Add(values)
                ' WriteXml without a mode writes data only, no schema: one element for the
                ' DataSet, one element inside it for the row, and the version as the text of the
                ' column element.
                myDS.WriteXml(yFolderFileName)
                ' Success is judged only by the file being present afterwards; the content is not
                ' read back.
                If My.Computer.FileSystem.FileExists(yFolderFileName) = True Then
                    result = True
                Else
                    result = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return result
        End Function
        ''' <summary>
        ''' Read Value of first datarow in the specified column and store it as variable.
        ''' </summary>
        ''' <param name="yFolderFileName">String</param>
        ''' <param name="yVersionString">String</param>
        ''' <param name="yDataTableName">String</param>
        ''' <param name="yDataColumnName">String</param>
        ''' <param name="yErrorMessage">String</param>
        ''' <returns>Boolean, if Version was read successfully</returns>
        ''' <remarks>Must return False to be seen as Error Message</remarks>
        Friend Shared Function Action_ReadVersionXMLFile(ByVal yFolderFileName As String, ByRef yVersionString As String, ByVal yDataTableName As String, ByVal yDataColumnName As String, ByRef yErrorMessage As String) As Boolean
            Dim result As Boolean = False
            ' The output is cleared first, so on every False result the caller's variable is empty
            ' rather than holding an older version.
            yVersionString = String.Empty
            Try
                ' A missing file returns False and leaves yErrorMessage as the caller passed it.
                If My.Computer.FileSystem.FileExists(yFolderFileName) = True Then
                    Dim myDS As New DataSet
                    ' ReadXml infers tables and columns from the file. The names checked below
                    ' must therefore match those that Action_WriteVersionXMLFile was given.
                    myDS.ReadXml(yFolderFileName)
                    If myDS.Tables.Contains(yDataTableName) = False Then
                        yErrorMessage = "Version nicht lesbar"
                    Else
                        Dim myDT As DataTable = myDS.Tables(yDataTableName)
                        ' A table without the column is rejected here only when it has rows. With
                        ' no rows, the loop below runs zero times and the result stays False with
                        ' no message.
                        If myDT.Columns.Contains(yDataColumnName) = False And myDT.Rows.Count > 0 Then
                            yErrorMessage = "Version nicht lesbar"
                        Else
                            ' Only the first row counts, because Exit For leaves after it whether
                            ' its value was null or not. A null first value gives False even if
                            ' later rows hold a version.
                            For Each zeile As DataRow In myDT.Rows
                                If zeile.IsNull(yDataColumnName) = True Then
                                    yErrorMessage = "Version nicht lesbar"
                                Else
                                    yVersionString = zeile(yDataColumnName).ToString
                                    result = True
                                End If
                                Exit For
                            Next
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return result
        End Function
        ''' <summary>
        ''' Check if the datastreamid actual is allowed to change datastreams from specified Mandant
        ''' </summary>
        ''' <param name="myMandantNr">String: Mandantennummer des Mandantens, dessen Datenstrom bearbeitet werden soll.</param>
        ''' <returns>Boolean, ob Benutzer berechtigt ist, den Datenstrom zu bearbeiten</returns>
        ''' <remarks></remarks>
        Friend Shared Function Check_MandantenNr(ByVal myMandantNr As String, ByVal myMandantenEinschraenkung As String, Optional ByVal ShowErrorMessage As Boolean = True) As Boolean
            ' The result starts True and each failing check sets it False. Both checks always run,
            ' so a number failing both shows two messages when ShowErrorMessage is True.
            Dim isEditable As Boolean = True
            Try
                ' The first check requires the number to begin with the caller's restriction. For
                ' a restriction "12", "12345" passes and "13456" fails.
                If myMandantNr.StartsWith(myMandantenEinschraenkung) = False Then
                    If ShowErrorMessage = True Then MsgBox("Sie haben keine Berechtigung, den gewählten Mandanten zu bearbeiten! Vorgang abgebrochen.", MsgBoxStyle.Exclamation, "Achtung")
                    isEditable = False
                End If
                ' The format check fails if either the length differs from
                ' TorveTro_data.myConst_MandantenSchluessel_Pflichtstellenzahl or the number does
                ' not begin with TorveTro_data.myConst_MandantenSchluessel_Pflichtbeginn.
                If (myMandantNr.Length <> TorveTro_data.myConst_MandantenSchluessel_Pflichtstellenzahl) Or (myMandantNr.StartsWith(TorveTro_data.myConst_MandantenSchluessel_Pflichtbeginn) = False) Then
                    If ShowErrorMessage = True Then MsgBox("Die Nummer des gewählten Mandanten entspricht nicht dem vorausgesetzten Format! Vorgang abgebrochen.", MsgBoxStyle.Exclamation, "Achtung")
                    isEditable = False
                End If
            Catch ex As Exception
                If ShowErrorMessage = True Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return isEditable
        End Function
#Region "DataValueObject"
        ''' <summary>
        ''' Check if a text can be converted to the target datatype
        ''' </summary>
        ''' <param name="myText">Text wich have to check if the convertion is possible</param>
        ''' <param name="myDataType_FullName"></param>
        ''' <param name="myAnswer">Answer of function, which can be shown to end-user</param>
        ''' <returns>Boolean, if can be converted</returns>
        ''' <remarks></remarks>
        Friend Shared Function ValidateText_by_DataType(ByRef myText As String, ByVal myDataType_FullName As String, ByRef myAnswer As String) As Boolean
            ' The result starts False, so both an exception inside the Select and the unknown-type
            ' branch yield False.
            Dim myIsValid As Boolean = False
            Try

                ' The case is chosen by comparing full type names, for example "System.Int32" for
                ' Integer. Callers must pass Type.FullName, not Type.Name.
                Select Case myDataType_FullName

#Region "String"
                    Case GetType(String).FullName
                        ' Any text, an empty one included, is valid for String.
                        myIsValid = True
#End Region
#Region "Integer (ganze Zahl)"
                    Case GetType(Integer).FullName
                        Dim locVal As Integer = 0
                        ' Integer.TryParse uses the current culture and accepts only values in the
                        ' Int32 range, so "3000000000" fails here.
                        If Integer.TryParse(myText, locVal) = False Then
                            myAnswer = "Bitte geben Sie eine gültige Ganzzahl ein!"
                            myIsValid = False
                        Else
                            myIsValid = True
                        End If
#End Region
#Region "DateTime (Datum)"
                    Case GetType(DateTime).FullName
                        Dim locVal As DateTime
                        ' DateTime.TryParse follows the current culture's date formats. myAnswer
                        ' is written only on failure, so a caller reusing the variable should
                        ' clear it first.
                        If DateTime.TryParse(myText, locVal) = False Then
                            myAnswer = "Bitte geben Sie ein gültiges Datum ein!"
                            myIsValid = False
                        Else
                            myIsValid = True
                        End If
#End Region
#Region "Time (Uhrzeit)"
                    ' The UInt16 type name selects the time check, which parses through
                    ' Parser.String_To_Time into a DateTime. The grid fill and save methods below
                    ' use the same UInt16 marker for their time branches.
                    Case GetType(UInt16).FullName
                        Dim locVal As DateTime
                        If Parser.String_To_Time(myText, locVal) = False Then
                            myAnswer = "Bitte geben Sie eine gültige Uhrzeit ein!"
                            myIsValid = False
                        Else
                            myIsValid = True
                        End If
#End Region
#Region "Double (Kommazahl)"
                    Case GetType(Double).FullName
                        Dim locVal As Double = 0.0
                        ' Double.TryParse uses the current culture's decimal separator. Under a
                        ' culture with a comma separator, "1,5" is accepted as one and a half.
                        If Double.TryParse(myText, locVal) = False Then
                            myAnswer = "Bitte geben Sie eine gültige Kommazahl ein!"
                            myIsValid = False
                        Else
                            myIsValid = True
                        End If
#End Region
#Region "End Select"
                    Case Else
                        ' Any type name not listed above fails validation, with a message naming
                        ' that type.
                        myAnswer = "Unbekannter Datentyp-GUI: " & myDataType_FullName & ". Keine Validierung möglich!"
                        myIsValid = False
#End Region
                End Select

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myIsValid
        End Function
        ''' <summary>
        ''' Add DataColumns in a myDataTable, also create column if column doesn't exist. Column Datatype will get automatically from myDataDefinition
        ''' </summary>
        ''' <param name="myDataDefinition">SortedList(of String, myDataTableDefinition) with Datadefinition</param>
        ''' <param name="myDTName">String: myDataTable Name }> If DT not in Datadefinition, no column will be added</param>
        ''' <param name="myDT">DataTable: DataTable to which the column should be added.</param>
        ''' <remarks></remarks>
        Friend Shared Sub Add_DataColumns(ByRef myDataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDTName As String, ByRef myDT As DataTable, Optional ByVal myClearOldColumns As Boolean = True, Optional ByVal myClearOldData As Boolean = True)
            Try
                ' A Nothing table is left alone and nothing is added.
                If Not myDT Is Nothing Then
                    ' Data is cleared before columns. With both flags True the table ends empty
                    ' and gets only the defined columns.
                    If myClearOldData = True Then myDT.Clear()
                    If myClearOldColumns = True Then myDT.Columns.Clear()
                    If myDataDefinition.ContainsKey(myDTName) = True Then
                        For Each key As String In myDataDefinition(myDTName).DataValueObjects.Keys
                            ' Existing columns whose name matches a key are kept as they are, even
                            ' if their type differs. Missing ones are added with DataType_Source
                            ' as their type and an empty expression, so they are plain data
                            ' columns.
                            If myDT.Columns.Contains(key) = False Then myDT.Columns.Add(key, myDataDefinition(myDTName).DataValueObjects(key).DataType_Source, String.Empty)
                        Next
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Add DataTable to myDataSet, if myDT Exist myDT.cleared() or (if its required) myDT.removed() and create a new one. There it is possible to add columnes per default.
        ''' </summary>
        ''' <param name="myDataDefinition">SortedList(Of String, myDataTableDefinition): myDataDefinitions</param>
        ''' <param name="myDTName">String: Name of DataTable wich is needed</param>
        ''' <param name="myDataSet">DataSet: Dataset to which myDT have to get added</param>
        ''' <param name="myClearOldTable">Boolean: if myDT exist and True => myDT gets removed and new DT gets created</param>
        ''' <param name="myClearOldColumns">Boolean: if True => All old Columns gets Removed and new Columns gets added by myDataDefinitions</param>
        ''' <param name="myClearOldData">Boolean: if True => All old Data gets Removed</param>
        ''' <remarks></remarks>
        Friend Shared Sub Add_DataTable(ByRef myDataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDTName As String, ByRef myDataSet As DataSet, Optional ByVal myClearOldTable As Boolean = True, Optional ByVal myClearOldColumns As Boolean = False, Optional ByVal myClearOldData As Boolean = True)
            Dim myDT As DataTable
            Try
                ' There are three outcomes: an existing table is dropped and replaced by a new
                ' empty one, an existing table is reused as is, or a new table is created when the
                ' DataSet has none of that name.
                If myDataSet.Tables.Contains(myDTName) = True Then
                    If myClearOldTable = True Then
                        myDataSet.Tables.Remove(myDTName)
                        myDT = New DataTable(myDTName)
                    Else
                        myDT = myDataSet.Tables(myDTName)
                    End If
                Else
                    myDT = New DataTable(myDTName)
                End If
                ' Columns are applied before the table is added, so a new table enters the DataSet
                ' already shaped, while a reused table is reshaped in place.
                Add_DataColumns(myDataDefinition, myDTName, myDT, myClearOldColumns, myClearOldData)
                ' The table is added only when missing, which holds for a new table and never for
                ' a reused one.
                If myDataSet.Tables.Contains(myDTName) = False Then myDataSet.Tables.Add(myDT)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Set the Key-Values in SortedList(Of String, DataValueObject) by SortedListKey
        ''' </summary>
        ''' <param name="mySortedList">SortedList(Of String, DataValueObject): IN/OUT: SortedList(Of String, DataValueObject) to set the correct Key-Values</param>
        ''' <remarks>SortedList(Of String, DataValueObject)</remarks>
        Friend Shared Sub SetDVOKey_BySortedList_DVO(ByRef mySortedList As SortedList(Of String, DataValueObject))
            Try
                ' Each non-null value receives, through SetKey, the list key it is stored under;
                ' null entries are skipped.
                For Each key As String In mySortedList.Keys
                    If mySortedList(key) Is Nothing = False Then mySortedList(key).SetKey = key
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Set Key-Values in DataValueObjects by Sortedlist-Key 
        ''' </summary>
        ''' <param name="mySortedList">SortedList(of String, myDataTableDefinition)</param>
        ''' <remarks></remarks>
        Friend Shared Sub SetDVOKey_BySortedList_DataTables(ByRef mySortedList As SortedList(Of String, myDataTableDefinition))
            Try
                For Each key As String In mySortedList.Keys
                    ' The same step is applied to the DataValueObjects of every non-null table
                    ' definition.
                    If mySortedList(key) Is Nothing = False Then SetDVOKey_BySortedList_DVO(mySortedList(key).DataValueObjects)
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region

#Region "Load"
        ''' <summary>
        ''' Load Datatable by Path and Filename, myDataTable get cleanup old Columns and filedata.
        ''' </summary>
        ''' <param name="xDataDefinition">SortedList(of String, myDataTableDefinitions) with Datadefinitions</param>
        ''' <param name="myTargetList">DataTable with definitons already loaded. DT gets cleanup old Columns and filedata.</param>
        ''' <param name="myListPathAndFileName">String with Listpath and Filename (*.xml)</param>
        ''' <param name="myDSName">String with name of Dataset. (Only for better organicing)</param>
        ''' <param name="myDTName">String with name of Datatable.</param>
        ''' <remarks></remarks>
        Friend Shared Sub Load_DataTable_byFile(ByRef xDataDefinition As SortedList(Of String, myDataTableDefinition), ByRef myTargetList As DataTable, ByVal myListPathAndFileName As String, ByVal myDSName As String, ByVal myDTName As String, ByVal ClearOldColumns As Boolean, ByVal FileEncryption As String)
            Try
                ' A missing file leaves myTargetList untouched and only shows an information
                ' message.
                If My.Computer.FileSystem.FileExists(myListPathAndFileName) = True Then
                    Dim myDSList As New DataSet(myDSName)
                    ' The table is shaped from the definitions before reading, so the read fills
                    ' known columns instead of inferring them from the file.
                    Add_DataTable(xDataDefinition, myDTName, myDSList, True, True, True)
                    ' The FileEncryption text is matched exactly, including "FileEndocing_AES" as
                    ' it is spelled there, so callers must pass these strings character for
                    ' character.
                    Select Case FileEncryption
                        Case "FileEncoding_No"
                            ' IgnoreSchema skips any inline schema and reads data only into the
                            ' tables and columns already present, dropping elements that match
                            ' none of them.
                            myDSList.ReadXml(myListPathAndFileName, XmlReadMode.IgnoreSchema)
                        Case "FileEndocing_AES"
                            TalviRio_keytool.myEncryption.Decrypt_AES_XMLFile(myListPathAndFileName, myDSList, False)
                        Case "FileEncoding_DES"
                            TalviRio_keytool.myEncryption.Decrypt_DES_XMLFile(myListPathAndFileName, myDSList, False)
                        Case Else
                            ' After this message the method carries on, so myTargetList is cleared
                            ' of rows and refilled from a table that was never read.
                            MsgBox("Keine Aktion! Sie haben ein unbekanntes FileEncoding ausgewählt: " & FileEncryption, MsgBoxStyle.Exclamation, "Hinweis")
                    End Select
                    ' The target keeps its columns and loses its data, then gains any defined
                    ' column it lacks, before the rows are copied in.
                    Add_DataColumns(xDataDefinition, myDTName, myTargetList, False, True)
                    Fill_DataTable_by_DataTable(myTargetList, myDSList, myDTName)
                Else
                    MsgBox("Listendatei '" & myDTName & "' nicht gefunden. Die Liste konnte nicht geladen werden und wurde nicht geladen. Dies kann zu schwerwiegenden Problemen führen.", MsgBoxStyle.Information, "Hinweis")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region

#Region "Fill DataTable"
#Region "by SortedList(Of string, Object)"
        ''' <summary>
        ''' Fill a DataTable with single row. The values have to be stored in a SortedList(Of String, Object) where the key is the Name of DataColumn in myTargetDataTable.
        ''' </summary>
        ''' <param name="myTargetDataTable">OUT: DataTable, which have to filled. All Column-Name of mySL_Values have to exist in myTargetDatatable</param>
        ''' <param name="mySL_Values">IN: SortedList(Of String, Object), Key = ColumnName of myTargetDataTable and Value => Value to save in DataTable</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_DataTable_by_IndividualList_OneRow(ByRef myTargetDataTable As DataTable, ByRef mySL_Values As SortedList(Of String, Object))
            Try
                ' The array is sized to the target's columns. Every slot ends with either the list
                ' value or String.Empty, so none is left Nothing. Keys in the list that name no
                ' column are ignored.
                Dim newRow(myTargetDataTable.Columns.Count - 1) As Object
                For Each column As DataColumn In myTargetDataTable.Columns
                    If myTargetDataTable.Columns.Contains(column.ColumnName) = False Then
                        MsgBox("Unbekannte Spalte beim Abspeichern gefunden! Spalte '" & column.ColumnName & "' in Tabelle '" & myTargetDataTable.TableName, MsgBoxStyle.Exclamation, "Hinweis")
                    Else
                        Dim ordinal As Integer = myTargetDataTable.Columns.IndexOf(column.ColumnName)
                        If mySL_Values.ContainsKey(column.ColumnName) = False Then
                            newRow.SetValue(String.Empty, ordinal)
                        Else
                            newRow.SetValue(mySL_Values(column.ColumnName), ordinal)
                        End If
                    End If
                Next
                ' Rows.Add converts each value to its column's type. A value that does not convert
                ' throws, the Catch shows it, and no row is added.
                myTargetDataTable.Rows.Add(newRow)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region
#Region "by Datatable"
        ''' <summary>
        ''' Fill the target datatable by using values of source datatable
        ''' </summary>
        ''' <param name="myTargetDataTable"> Datatable: (OUT) The Datatable wich should filled</param>
        ''' <param name="myDataDS">Dataset: (IN) Table Collection with source datatable</param>
        ''' <param name="myDataTableKey">String: SourceDataTableKey in SourceTableSet</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_DataTable_by_DataTable(ByRef myTargetDataTable As DataTable, ByRef myDataDS As DataSet, ByVal myDataTableKey As String)
            Try
                If myDataDS.Tables.Contains(myDataTableKey) = True Then
                    Dim myLD As DataTable = myDataDS.Tables(myDataTableKey)
                    ' Rows are cleared only when the source table exists; without it the target
                    ' keeps its old rows.
                    myTargetDataTable.Rows.Clear()
                    For Each zeile As DataRow In myLD.Rows
                        Dim newRow(myTargetDataTable.Columns.Count - 1) As Object
                        ' Columns are matched by name. Source columns the target lacks are
                        ' dropped, and target columns the source lacks stay Nothing and are stored
                        ' as DBNull.
                        For Each column As DataColumn In myLD.Columns
                            If myTargetDataTable.Columns.Contains(column.ColumnName) = True Then
                                Dim myColumnOrdinal As Integer = myTargetDataTable.Columns.IndexOf(column.ColumnName)
                                If zeile.IsNull(column.ColumnName) = False Then
                                    ' Every non-null value is copied as its ToString text, so
                                    ' target columns of other types must accept that text when
                                    ' Rows.Add converts it.
                                    newRow.SetValue(zeile(column.ColumnName).ToString, myColumnOrdinal)
                                End If
                            End If
                        Next
                        myTargetDataTable.Rows.Add(newRow)
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region
#End Region

#Region "Fill GUI"
#Region "by Dataset"
        ''' <summary>
        ''' Fill GUI with the values of the underlying dataset 
        ''' </summary>
        ''' <param name="mySL_DataDefinition">SortedList (OF STRING, myDataTableDefinition): (IN) SortedList with the Datadefinition</param>
        ''' <param name="myDataDS">Data.DataSet: (IN) Dataset with the values which have to fill the GUI</param>
        ''' <param name="myDataTableKey">Datatype: (IN) Key of the DataTable in SortedList and DataSet.Tables, which should be filled into the GUI</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_GUI_by_DataSet(ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByRef myDataDS As DataSet, ByVal myDataTableKey As String)
            Try
                ' Nothing happens unless the key names both a definition and a table in the
                ' DataSet.
                If mySL_DataDefinition.ContainsKey(myDataTableKey) = True And myDataDS.Tables.Contains(myDataTableKey) = True Then
                    Dim myDataDefinition As myDataTableDefinition = mySL_DataDefinition(myDataTableKey)
                    Dim myDT As DataTable = myDataDS.Tables(myDataTableKey)
                    Dim IsFilled As Boolean = True
                    ' Grid definitions hand the whole table to Fill_GUI_by_DataTable_DGV and are
                    ' skipped silently when no DGV is set. For other definitions, only the first
                    ' row is shown in the controls.
                    If myDataDefinition.SrcIsDGV = True Then
                        IsFilled = False
                        If Not myDataDefinition.DGV Is Nothing Then Fill_GUI_by_DataTable_DGV(myDataDefinition.DGV, myDT, mySL_DataDefinition, myDataTableKey)
                    Else
                        IsFilled = True
                        For Each row As DataRow In myDT.Rows
                            For Each column As DataColumn In myDT.Columns
                                If myDataDefinition.DataValueObjects.ContainsKey(column.ColumnName) = True Then
                                    Dim myDVO As DataValueObject = myDataDefinition.DataValueObjects(column.ColumnName)
                                    Dim myValue As String = String.Empty
                                    If row.IsNull(column.ColumnName) = False Then myValue = row(column.ColumnName).ToString
                                    ' Empty and null values are skipped, so the control keeps
                                    ' whatever it showed before; nothing is cleared here.
                                    If myValue.Length > 0 Then
                                        If TypeOf myDVO Is DVO_Control Then
                                            '-- Control
                                            Dim obj As Control = CType(myDVO, DVO_Control).Control
                                            If TypeOf obj Is TextBox Then
                                                'TextBox
                                                CType(obj, TextBox).Text = myValue
                                            ElseIf TypeOf obj Is DateTimePicker Then
                                                'DateTimePicker
                                                Dim myDate As Date
                                                ' A value that Parser.String_To_Date rejects leaves
                                                ' the picker unchanged. The checkbox and radio
                                                ' branches below treat rejected booleans the same
                                                ' way.
                                                If Parser.String_To_Date(myValue, myDate) = True Then CType(obj, System.Windows.Forms.DateTimePicker).Value = myDate
                                            ElseIf TypeOf obj Is CheckBox Then
                                                'CheckBox
                                                Dim myBool As Boolean = False
                                                If Parser.String_To_Bool(myValue, myBool) = True Then CType(obj, CheckBox).Checked = myBool
                                            ElseIf TypeOf obj Is RadioButton Then
                                                'RadioButton
                                                Dim myBool As Boolean = False
                                                If Parser.String_To_Bool(myValue, myBool) = True Then CType(obj, RadioButton).Checked = myBool
                                            ElseIf TypeOf obj Is Label Then
                                                'LbL
                                                CType(obj, Label).Text = myValue
                                            Else
                                                MsgBox("Unbekannter Steuerelementtyp: " & obj.GetType.FullName, MsgBoxStyle.Exclamation, "Hinweis")
                                            End If
                                        ElseIf TypeOf myDVO Is DVO_SingleValue Then
                                            Dim obj As Object = CType(myDVO, DVO_SingleValue).ValueObject
                                            MsgBox(obj.GetType.FullName)
                                        ElseIf TypeOf myDVO Is DVO_ToolStripButton Then
                                            Dim mytsb As DVO_ToolStripButton = CType(myDVO, DVO_ToolStripButton)
                                            ' ToolStripButtons are handled only for a Boolean GUI
                                            ' type. Any other type shows a message and leaves the
                                            ' button as it is.
                                            Select Case mytsb.DataType_GUI.FullName
                                                Case GetType(Boolean).FullName
                                                    Dim locChecked As Boolean = False
                                                    If Parser.String_To_Bool(myValue, locChecked) = True Then
                                                        If locChecked = True Then
                                                            ' When the value parses as True, the button is
                                                            ' clicked first so its Click handlers run, and then
                                                            ' Checked is set. A False value only sets Checked.
                                                            mytsb.Control.PerformClick()
                                                        End If
                                                        mytsb.Control.Checked = locChecked
                                                    End If
                                                Case Else
                                                    MsgBox("Für ToolStripButton wurde nur für den Target-Datentyp 'boolean' eine Aktion definiert. Hier handelt es sich aber um folgenden Datentyp: " & vbNewLine & mytsb.DataType_GUI.FullName, MsgBoxStyle.Exclamation, "Hinweis")
                                            End Select
                                        End If
                                    End If
                                End If
                            Next
                            '  - First Row will be filled
                            If IsFilled = True Then Exit For
                        Next
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Fill the DVO stored in myDataDefinitionld in its myDGV by save the Data in the myLD.
        ''' </summary>
        ''' <param name="myDGV">or(Out)DataGridView: Control in which the data have to be placed or (in) which the data is stored</param>
        ''' <param name="myDT">Datatable: (IN) The DataTable with the informations to show in the DGV</param>
        ''' <param name="mySL_DataDefinition">SortedList(Of String, myDataTableDefinition): (IN) SortedList with myDataTableDefinition</param>
        ''' <param name="myDataTableKey">String: Key of myDataTableDefinition to get to the right DataValueObjects</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_GUI_by_DataTable_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String)
            Try
                Fill_GUI_by_DataTable_DGV(myDGV, myDT, mySL_DataDefinition, myDataTableKey, String.Empty, String.Empty)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Fill the DVO stored in myDataDefinitionld in its myDGV by save the Data in the myLD.
        ''' </summary>
        ''' <param name="myDGV">or(Out)DataGridView: Control in which the data have to be placed or (in) which the data is stored</param>
        ''' <param name="myDT">Datatable: (IN) The DataTable with the informations to show in the DGV</param>
        ''' <param name="mySL_DataDefinition">SortedList(Of String, myDataTableDefinition): (IN) SortedList with myDataTableDefinition</param>
        ''' <param name="myDataTableKey">String: Key of myDataTableDefinition to get to the right DataValueObjects</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_GUI_by_DataTable_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String, ByVal localFilterColumn As String, ByVal localFilterCriteria As String)
            Try
                If mySL_DataDefinition.ContainsKey(myDataTableKey) = True Then
                    Dim myDataDefinition As myDataTableDefinition = mySL_DataDefinition(myDataTableKey)
                    Dim SeriousProblems As Boolean = True
                    ' Rows are gathered into a SortedList keyed "00000", "00001" and so on. The
                    ' zero padding makes string order equal gathering order, so the grid shows
                    ' rows in table order, filtered or not, for up to 100000 rows.
                    Dim IsFilled As New SortedList(Of String, DataRow)
                    If localFilterColumn.Length > 0 And localFilterCriteria.Length > 0 Then
                        ' The filter is the text column=criteria passed to DataTable.Select, so
                        ' the criteria must already be in expression syntax. Example: column "typ"
                        ' with criteria "'A'" selects rows whose typ is A. Both parts must be
                        ' non-empty for the filter to apply.
                        For Each zeile As DataRow In myDT.Select(localFilterColumn & "=" & localFilterCriteria)
                            IsFilled.Add(IsFilled.Count.ToString.PadLeft(5, "0"), zeile)
                        Next
                    Else
                        For Each zeile As DataRow In myDT.Rows
                            IsFilled.Add(IsFilled.Count.ToString.PadLeft(5, "0"), zeile)
                        Next
                    End If
                    If IsFilled Is Nothing = False Then
                        For Each key In IsFilled.Keys
                            Dim zeile As DataRow = IsFilled(key)
                            ' One array is built per row, sized to the grid's columns; grid cells
                            ' with no matching table column stay Nothing.
                            Dim row(myDGV.Columns.Count - 1) As Object
                            For Each column As DataColumn In myDT.Columns
                                ' A table column is shown only when it has a definition and a grid
                                ' column named grid name, underscore, column name, as
                                ' Load_DGV_Schema creates it.
                                Dim key_Column As String = myDGV.Name & "_" & column.ColumnName
                                If myDataDefinition.DataValueObjects.ContainsKey(column.ColumnName) = True And myDGV.Columns.Contains(key_Column) = True Then
                                    Dim ordinal As Integer = myDGV.Columns.IndexOf(myDGV.Columns.Item(key_Column))
                                    Dim myValue As String = String.Empty
                                    If zeile.IsNull(column.ColumnName) = False Then myValue = zeile(column.ColumnName).ToString
                                    Dim obj As DataValueObject = myDataDefinition.DataValueObjects(column.ColumnName)
                                    If TypeOf obj Is DVO_Column Then
                                        ' The branch is chosen by the short name of DataType_GUI,
                                        ' such as String, Boolean, DateTime, UInt16, Int32 or
                                        ' Double, whereas ValidateText_by_DataType compares full
                                        ' names.
                                        Select Case CType(obj, DVO_Column).DataType_GUI.Name

                                            Case GetType(String).Name
                                                If TypeOf obj Is DVO_Column Then
                                                    '-- DVO_Column
                                                    If CType(obj, DVO_Column).xDgvColumnType = "dgvcol_checkbox" Then
                                                        ' An empty value in a checkbox column becomes "0",
                                                        ' the column's FalseValue, so the box shows unticked
                                                        ' instead of holding an empty string.
                                                        If myValue.Length = 0 Then myValue = "0"
                                                    End If
                                                End If
                                                row.SetValue(myValue, ordinal)
                                            Case GetType(Boolean).Name
                                                '-- DVO_Boolean
                                                Dim myBool As Boolean = False
                                                ' Only a value that Parser.String_To_Bool accepts is
                                                ' placed; otherwise the cell stays Nothing. The
                                                ' Integer and Double branches below follow the same
                                                ' rule.
                                                If Parser.String_To_Bool(myValue, myBool) = True Then row.SetValue(myBool, ordinal)
                                            Case GetType(DateTime).Name
                                                '-- DVO_DateTime
                                                If myValue.Length > 0 Then
                                                    Dim myDate As Date
                                                    ' The stored text is parsed and then reformatted for
                                                    ' display by Parser.Date_To_String_DGVCell;
                                                    ' Fill_DataTable_by_GUI_DGV reverses this on save.
                                                    ' Text that does not parse leaves the cell Nothing,
                                                    ' while empty text gives an empty string.
                                                    If Parser.String_To_Date(myValue, myDate) = True Then
                                                        Dim myValueStringFormat As String = String.Empty
                                                        Parser.Date_To_String_DGVCell(myDate, myValueStringFormat)
                                                        row.SetValue(myValueStringFormat, ordinal)
                                                    End If
                                                Else
                                                    row.SetValue(String.Empty, ordinal)
                                                End If
                                            Case GetType(UInt16).Name
                                                '-- DVO_Time
                                                If myValue.Length > 0 Then
                                                    Dim myTime As DateTime
                                                    ' Times make the same round trip through the time
                                                    ' parser pair, selected by the UInt16 marker.
                                                    If Parser.String_To_Time(myValue, myTime) = True Then
                                                        Dim myValueStringFormat As String = String.Empty
                                                        Parser.Time_To_String_DGVCell(myTime, myValueStringFormat)
                                                        row.SetValue(myValueStringFormat, ordinal)
                                                    End If
                                                Else
                                                    row.SetValue(String.Empty, ordinal)
                                                End If
                                            Case GetType(Integer).Name
                                                '-- DVO_Integer
                                                Dim result As Integer
                                                If Parser.String_To_Integer(myValue, result) = True Then row.SetValue(result, ordinal)
                                            Case GetType(Double).Name
                                                '-- DVO_Double
                                                Dim result As Double
                                                If Parser.String_To_Double(myValue, result) = True Then row.SetValue(result, ordinal)
                                            Case Else
                                                ' An unhandled GUI type shows a message for each
                                                ' such cell and leaves that cell Nothing; the row is
                                                ' still added.
                                                MsgBox("Unbekannter Datentyp beim automatischen Füllen des DGV aufgetreten: " & CType(obj, DVO_Column).DataType_GUI.Name, MsgBoxStyle.Exclamation, "Hinweis")
                                        End Select
                                    End If
                                End If
                            Next
                            ' Rows are appended to whatever the grid already holds; the grid is
                            ' not cleared here.
                            myDGV.Rows.Add(row)
                        Next
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region
#End Region

#Region "Fill DataSet"
        ''' <summary>
        ''' Fill Datatable in dataset!!! by saving the Data from GUI
        ''' </summary>
        ''' <param name="mySortedList_DataTables">SortedList(Of String, myDataTableDefinition): Sortedlist with Datadefinitions</param>
        ''' <param name="myDataDS">Dataset(IN/OUT): reference to the dataset</param>
        ''' <param name="myDataTableKey">string: key of dataset.Table which have to fill</param>
        ''' <param name="mySqlParamColl">TorveTro.TalviRio_SQL.SqlParamColl: SqlparamColl if exist or New Sql.ParamColl if new row have to insert in sql</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_DataSet_by_GUI(ByRef mySortedList_DataTables As SortedList(Of String, myDataTableDefinition), ByRef myDataDS As DataSet, ByVal myDataTableKey As String, ByRef mySqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl)
            Try
                '-- Add LD if not exist in DataSet
                Add_DataTable(mySortedList_DataTables, myDataTableKey, myDataDS, True, False, True)
                Dim myLD As DataTable = myDataDS.Tables(myDataTableKey)
                '-- Check if Datatable exist in Sorted List myDataDefinition
                If mySortedList_DataTables.ContainsKey(myDataTableKey) = False Then Exit Sub
                With mySortedList_DataTables(myDataTableKey)
                    If .SrcIsDGV = True Then
                        '-- SrcIsDGV : True
                        If .DGV Is Nothing = True Then
                        Else
                            ' Grid definitions are saved row by row into the freshly recreated
                            ' table, with no filter; a definition with no DGV saves nothing.
                            Fill_DataTable_by_GUI_DGV(.DGV, myLD, mySortedList_DataTables, myDataTableKey)
                        End If
                    Else
                        '-- SrcIsDGV : False
                        ' --- Prepare Rows
                        Dim ColCount As Integer = myLD.Columns.Count
                        ' The table was just recreated, so the single row built here from the
                        ' current control values becomes its only row. Slots of columns that no
                        ' object fills stay Nothing.
                        Dim locRow(ColCount - 1) As Object
                        ' --- Read Datavalues
                        For Each DVO_ As DataValueObject In .DataValueObjects.Values
                            ' --- switch on DVO Type
                            If TypeOf DVO_ Is DVO_SqlParam Then
                                ' --- DVO_SqlParam
                                Dim _DVO As DVO_SqlParam = CType(DVO_, DVO_SqlParam)
                                Dim mykey As String = _DVO.Key
                                Dim mydatatype_str As Type = _DVO.DataType_Source
                                ' A parameter value is taken only when the collection holds its
                                ' SqlParamKey and the table has the object's Key as a column. It
                                ' is stored as the parameter's ValueString.
                                If mySqlParamColl.ContainsKey(_DVO.SqlParamKey) = True And myLD.Columns.Contains(mykey) Then
                                    Dim ypos As Integer = myLD.Columns.IndexOf(mykey)
                                    Dim myValue As String = mySqlParamColl(_DVO.SqlParamKey).ValueString
                                    locRow.SetValue(myValue, ypos)
                                Else
                                    ' --- no desired column in DT
                                End If
                            ElseIf TypeOf DVO_ Is DVO_Control Then
                                ' --- CustomTypeObjekt
                                Dim _DVO As DVO_Control = CType(DVO_, DVO_Control)
                                Dim mykey As String = _DVO.Key
                                Dim mydatatype_ctp As Type = _DVO.DataType_Source
                                If myLD.Columns.Contains(mykey) = True Then
                                    Dim myPosOrdinal As Integer = myLD.Columns.IndexOf(mykey)
                                    If TypeOf _DVO.Control Is System.Windows.Forms.TextBox Then
                                        '-- TextBox
                                        locRow.SetValue(CType(_DVO.Control, System.Windows.Forms.TextBox).Text, myPosOrdinal)
                                    ElseIf TypeOf _DVO.Control Is System.Windows.Forms.CheckBox Then
                                        '-- CheckBox
                                        Dim result As String = "0"
                                        ' result starts as "0" and receives the text that
                                        ' Parser.Bool_To_String gives for the Checked state; the
                                        ' RadioButton branch works the same way.
                                        Parser.Bool_To_String(CType(_DVO.Control, System.Windows.Forms.CheckBox).Checked, result)
                                        locRow.SetValue(result, myPosOrdinal)
                                    ElseIf TypeOf _DVO.Control Is System.Windows.Forms.DateTimePicker Then
                                        '-- DateTimePicker
                                        locRow.SetValue(Format(CType(_DVO.Control, System.Windows.Forms.DateTimePicker).Value, "yyyyMMdd"), myPosOrdinal)
                                    ElseIf TypeOf _DVO.Control Is System.Windows.Forms.RadioButton Then
                                        '-- RadioButton
                                        Dim result As String = "0"
                                        Parser.Bool_To_String(CType(_DVO.Control, System.Windows.Forms.RadioButton).Checked, result)
                                        locRow.SetValue(result, myPosOrdinal)
                                    Else
                                        MsgBox("Unbekannter Steuerelementtyp im CTO registriert: " & _DVO.Control.GetType.FullName & vbNewLine & "Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                                    End If
                                Else
                                    '  - string empty.... Because the control is only for displaying 
                                End If
                            ElseIf TypeOf DVO_ Is DVO_SingleValue Then
                                ' --- SingleValue
                                Dim _DVO As DVO_SingleValue = CType(DVO_, DVO_SingleValue)
                                Dim mykey As String = _DVO.Key
                                Dim mydatatype_val As Type = _DVO.DataType_Source
                                If myLD.Columns.Contains(mykey) = True Then
                                    Dim myPosOrdinal As Integer = myLD.Columns.IndexOf(mykey)
                                    ' A Nothing ValueObject throws here. The Catch shows the
                                    ' message and no row is added.
                                    locRow.SetValue(_DVO.ValueObject.ToString, myPosOrdinal)
                                Else
                                    ' --- string empty.... Because the control is only for displaying 
                                End If
                            ElseIf TypeOf DVO_ Is DVO_ToolStripButton Then
                                ' --- ToolStripButton
                                Dim _DVO As DVO_ToolStripButton = CType(DVO_, DVO_ToolStripButton)
                                Dim mykey As String = _DVO.Key
                                Dim mydatatype_gui As Type = _DVO.DataType_GUI
                                Dim locValue As String = "0"
                                Select Case _DVO.DataType_GUI.FullName
                                    Case GetType(Boolean).FullName
                                        ' Checked maps to "-1" and unchecked to "0", the same
                                        ' TrueValue and FalseValue that Load_DGV_Schema gives
                                        ' checkbox columns. A non-Boolean GUI type shows a message
                                        ' and still stores "0".
                                        If _DVO.Control.Checked = True Then locValue = "-1"
                                    Case Else
                                        MsgBox("Beim gewählten ToolStripButton kann nur der Target-Datentyp Boolean verarbeitet werden! Aktueller Target-Datentyp: " & vbNewLine & _DVO.DataType_GUI.FullName, MsgBoxStyle.Exclamation, "Hinweis")
                                End Select
                                If myLD.Columns.Contains(mykey) = True Then
                                    Dim myPosOrdinal As Integer = myLD.Columns.IndexOf(mykey)
                                    locRow.SetValue(locValue, myPosOrdinal)
                                Else
                                    ' --- string empty.... Because the control is only for displaying 
                                End If
                            ElseIf TypeOf DVO_ Is DVO_ListItem Then
                                ' --- ListItem
                                Dim _DVO As DVO_ListItem = CType(DVO_, DVO_ListItem)
                                Dim mykey As String = _DVO.Key
                                Dim mydatatype_gui As Type = _DVO.DataType_Source
                            Else
                            End If
                        Next
                        '  - save the Row in DataSet
                        myLD.Rows.Add(locRow)
                    End If
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Transfer the values from DGV in a linked DataTable
        ''' </summary>
        ''' <param name="myDGV">or(out)DataGridView: Control in which the data are stored or (out) is the DataGridView in which the data have to transfer</param>
        ''' <param name="myDT">DataTable: (out)The DataTable in which the data have to transfer</param>
        ''' <param name="mySortedList_DataTables">SortedList(Of String, myDataTableDefinition): (IN) SortedList with the DataTableDefinitions</param>
        ''' <param name="myDataTableKey">String: Key of DataTableDefinitions in sortedlist and also of the real DataTable</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_DataTable_by_GUI_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySortedList_DataTables As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String)
            Try
                Fill_DataTable_by_GUI_DGV(myDGV, myDT, mySortedList_DataTables, myDataTableKey, String.Empty, String.Empty, True, True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Transfer the values from DGV in a linked DataTable
        ''' </summary>
        ''' <param name="myDGV">or(out)DataGridView: Control in which the data are stored or (out) is the DataGridView in which the data have to transfer</param>
        ''' <param name="myDT">DataTable: (out)The DataTable in which the data have to transfer</param>
        ''' <param name="mySortedList_DataTables">SortedList(Of String, myDataTableDefinition): (IN) SortedList with the DataTableDefinitions</param>
        ''' <param name="myDataTableKey">String: Key of DataTableDefinitions in sortedlist and also of the real DataTable</param>
        ''' <param name="localFilterColumn">String: Name of the Column in the DataTable having the same key as the Column in DataGridView, which also have to match with the localFilterCriteria</param>
        ''' <param name="localFilterCriteria">String: the criteria which have the localfilterclumn to match</param>
        ''' <remarks></remarks>
        Friend Shared Sub Fill_DataTable_by_GUI_DGV(ByRef myDGV As DataGridView, ByRef myDT As DataTable, ByRef mySortedList_DataTables As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String, ByVal localFilterColumn As String, ByVal localFilterCriteria As String, Optional ByVal OnlyVisibleDGVRows As Boolean = True, Optional ByVal OverriteOldDTRowsbyFilterCriteria As Boolean = True)
            Try
                '-- New Row
                Dim ColCount As Integer = myDT.Columns.Count
                ' One array serves every grid row. Rows.Add copies its contents, and a slot keeps
                ' the last value written into it until a later row overwrites it.
                Dim newRow(ColCount - 1) As Object
                ' Old rows are deleted only when overwriting is on and both filter parts are
                ' non-empty. The short overload passes empty strings, so it never deletes.
                If OverriteOldDTRowsbyFilterCriteria = True And localFilterColumn.Length > 0 And localFilterCriteria.Length > 0 Then
                    Dim theFoundRows As DataRow() = myDT.Select(localFilterColumn & "=" & localFilterCriteria)
                    If theFoundRows Is Nothing = False Then
                        For Each theRow As DataRow In theFoundRows
                            ' Delete removes rows added since the last AcceptChanges at once and
                            ' marks the others as Deleted until AcceptChanges; either way they no
                            ' longer appear in later Select results.
                            theRow.Delete()
                        Next
                    End If
                End If
                ' The deletion above happens before this check, so with an unknown key the
                ' matching rows are removed and none are added.
                If mySortedList_DataTables.ContainsKey(myDataTableKey) = False Then Exit Sub
                With mySortedList_DataTables(myDataTableKey)
                    '-- Cycle through every row in DataGridView
                    For Each gridrow As DataGridViewRow In myDGV.Rows
                        Dim isOK_toTransfer As Boolean = True
                        ' With OnlyVisibleDGVRows True, rows hidden by DGV_RemoveRow_Selected are
                        ' left out; with False they are saved too.
                        If OnlyVisibleDGVRows = True And gridrow.Visible = False Then isOK_toTransfer = False
                        If isOK_toTransfer = True Then
                            '-- Cycle through DatavalueObjects of DatatableDefinitions
                            For Each DVO_ In .DataValueObjects.Values
                                ' --- switch on DVO Type
                                If TypeOf DVO_ Is DVO_Column Then
                                    Dim _DVO As DVO_Column = CType(DVO_, DVO_Column)
                                    Dim mykey As String = _DVO.Key
                                    Dim mydatatype_str As Type = _DVO.DataType_Source
                                    ' A value is transferred only when the table has the key as a
                                    ' column and the grid has the column named grid name,
                                    ' underscore, key.
                                    If myDT.Columns.Contains(mykey) = True And myDGV.Columns.Contains(myDGV.Name & "_" & mykey) = True Then
                                        Dim ypos As Integer = myDT.Columns.IndexOf(mykey)
                                        ' The value starts as Nothing for each cell, so an empty
                                        ' or null cell is stored as Nothing rather than as the
                                        ' previous row's value.
                                        Dim myValueStr As Object = Nothing
                                        If gridrow.Cells.Item(myDGV.Name & "_" & mykey).Value Is Nothing = False Then
                                            Dim myValue_toTransfer As String = gridrow.Cells.Item(myDGV.Name & "_" & mykey).Value.ToString()
                                            If myValue_toTransfer.Length > 0 Then
                                                ' The conversion is chosen by the full name of
                                                ' DataType_GUI. Long shares the Integer parser and
                                                ' Single the Double parser, and the parsed value is
                                                ' written into the Object slot.
                                                Select Case DVO_.DataType_GUI.FullName
                                                    Case GetType(Boolean).FullName
                                                        Parser.String_To_Bool(myValue_toTransfer, myValueStr)
                                                    Case GetType(Double).FullName
                                                        Parser.String_To_Double(myValue_toTransfer, myValueStr)
                                                    Case GetType(Integer).FullName
                                                        Parser.String_To_Integer(myValue_toTransfer, myValueStr)
                                                    Case GetType(Long).FullName
                                                        Parser.String_To_Integer(myValue_toTransfer, myValueStr)
                                                    Case GetType(Single).FullName
                                                        Parser.String_To_Double(myValue_toTransfer, myValueStr)
                                                    Case GetType(String).FullName
                                                        myValueStr = myValue_toTransfer
                                                    Case GetType(DateTime).FullName
                                                        Dim myDate As Date
                                                        Dim myValueExpression As String = String.Empty
                                                        If Parser.String_To_Date_DGVCell(myValue_toTransfer, myDate) = True Then
                                                            ' The display text from the grid is parsed with the
                                                            ' cell format and turned back into storage text by
                                                            ' Parser.Date_To_String. Text that fails the cell
                                                            ' parse stores Nothing; the time branch below works
                                                            ' the same way.
                                                            Parser.Date_To_String(myDate, myValueStr)
                                                        End If
                                                    Case GetType(UInt16).FullName
                                                        Dim myTime As Date
                                                        Dim myValueExpression As String = String.Empty
                                                        If Parser.String_To_Time_DGVCell(myValue_toTransfer, myTime) = True Then
                                                            Parser.Time_To_String(myTime, myValueStr)
                                                        End If
                                                    Case Else
                                                        MsgBox("GUI-Datentyp '" & DVO_.DataType_GUI.FullName & "' nicht erkann! Diese kann schwerwiegende Folgen haben!", MsgBoxStyle.Exclamation, "Hinweis")
                                                End Select
                                            End If
                                        End If
                                        '  - set new value in new Row
                                        newRow.SetValue(myValueStr, ypos)
                                    Else
                                        ' --- no desired column in DT
                                    End If
                                ElseIf TypeOf DVO_ Is DVO_Control Then
                                    ' --- CustomTypeObjekt
                                    Dim _DVO As DVO_Control = CType(DVO_, DVO_Control)
                                    ' A control's value does not depend on the grid row, so every
                                    ' saved row gets the same value from that form control.
                                    Dim mykey As String = _DVO.Key
                                    Dim mydatatype_ctp As Type = _DVO.DataType_Source
                                    If myDT.Columns.Contains(mykey) = True Then
                                        Dim myPosOrdinal As Integer = myDT.Columns.IndexOf(mykey)
                                        If TypeOf _DVO.Control Is System.Windows.Forms.TextBox Then
                                            '-- TextBox
                                            newRow.SetValue(CType(_DVO.Control, System.Windows.Forms.TextBox).Text, myPosOrdinal)
                                        ElseIf TypeOf _DVO.Control Is System.Windows.Forms.CheckBox Then
                                            '-- CheckBox
                                            newRow.SetValue(CType(_DVO.Control, System.Windows.Forms.CheckBox).Checked.ToString(), myPosOrdinal)
                                        ElseIf TypeOf _DVO.Control Is System.Windows.Forms.DateTimePicker Then
                                            '-- DateTimePicker
                                            newRow.SetValue(Format(CType(_DVO.Control, System.Windows.Forms.DateTimePicker).Value, "yyyyMMdd"), myPosOrdinal)
                                        Else
                                            ' This loop runs once per grid row, so an unsupported
                                            ' control type shows its message for each row, and its
                                            ' slot keeps any earlier value.
                                            MsgBox("Unbekannter Steuerelementtyp im CTO registriert: " & _DVO.Control.GetType.FullName & vbNewLine & "Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                                        End If
                                    Else
                                        ' --- no desired column in DT
                                    End If
                                Else
                                End If
                            Next
                            '  - Add Row to DataTable
                            myDT.Rows.Add(newRow)
                        End If
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region

#Region "New Row DGV"
        Friend Shared Sub DGV_New_Row(ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String)
            Try
                ' This overload adds a row only for a grid definition whose DGV is set; otherwise
                ' it returns without any change.
                If mySL_DataDefinition.ContainsKey(myDataTableKey) = False Then Exit Sub
                Dim dvsDef As myDataTableDefinition = mySL_DataDefinition(myDataTableKey)
                If dvsDef.SrcIsDGV = False Then Exit Sub
                If dvsDef.DGV Is Nothing = True Then Exit Sub
                DGV_New_Row(mySL_DataDefinition, myDataTableKey, dvsDef.DGV)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        Friend Shared Sub DGV_New_Row(ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String, ByRef myDGV As DataGridView)
            Try
                ' Nothing is passed for the individual values, so only default and auto-increment
                ' values are set.
                DGV_New_Row(mySL_DataDefinition, myDataTableKey, myDGV, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        Friend Shared Sub DGV_New_Row(ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String, ByRef myDGV As DataGridView, ByRef IndividualValues As SortedList(Of String, Object))
            Try
                '-- Create new row in specified DataTableDefinitions and GridView (Get header)
                Dim DvsDef As myDataTableDefinition = mySL_DataDefinition(myDataTableKey)
                ' The row is a clone of RowTemplate. Rows.Add returns its index, which is used to
                ' reach the added row's cells.
                Dim newRow As DataGridViewRow = myDGV.RowTemplate.Clone
                Dim ypos As Integer = myDGV.Rows.Add(newRow)
                For Each cell As DataGridViewCell In myDGV.Rows(ypos).Cells
                    Dim myDataPropertis As String = cell.OwningColumn.DataPropertyName
                    Dim myColName As String = cell.OwningColumn.Name
                    Dim myValue As Object = Nothing
                    ' Cells are matched to definitions by the column's DataPropertyName, which
                    ' Load_DGV_Schema sets to the key. Columns without a definition get Nothing
                    ' unless IndividualValues names them.
                    If DvsDef.DataValueObjects.ContainsKey(myDataPropertis) = True Then
                        Dim myDVO As DataValueObject = DvsDef.DataValueObjects(myDataPropertis)
                        ' Each cell takes its value in this order: the xDefaultValue of a
                        ' DVO_Column, then an auto-increment id that replaces it, then a value
                        ' from IndividualValues that replaces both.
                        If TypeOf myDVO Is DVO_Column Then myValue = CType(myDVO, DVO_Column).xDefaultValue
                        If DvsDef.DataValueObjects(myDataPropertis).AutoIncrement = True And DvsDef.DataValueObjects(myDataPropertis).DataType_GUI.FullName = GetType(Integer).FullName Then
                            ' --- Automatic set ID if AutoIncrement is set = True
                            Dim myId As Integer = 0
                            '  - Get highest row ID
                            For Each locRow As DataGridViewRow In myDGV.Rows
                                Dim myDummy As Object = locRow.Cells(myColName).Value
                                If myDummy Is Nothing = False Then
                                    Dim myDummyInt As Integer = -1
                                    If Integer.TryParse(myDummy.ToString, myDummyInt) = True Then
                                        If myDummyInt > myId Then myId = myDummyInt
                                    End If
                                End If
                            Next
                            ' The new id is one above the largest integer found in that column
                            ' across all rows. Non-integer text and negative numbers are ignored,
                            ' so ids 3, 7 and "x" give 8, and a column with no positive integer
                            ' gives 1.
                            myValue = myId + 1
                        End If
                    End If
                    If IndividualValues Is Nothing = False Then If IndividualValues.ContainsKey(myDataPropertis) = True Then myValue = IndividualValues(myDataPropertis)
                    cell.Value = myValue
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region

#Region "Filter Controls"
        ''' <summary>
        ''' Sets th Dataview as source for ComboBoxColumn in DGV
        ''' </summary>
        ''' <param name="myDGV">DataGridView with ComboBoxColumn wish gets filtered</param>
        ''' <param name="myDGVColName">Columnname of ComboBoxColumn in DGV</param>
        ''' <param name="myFilterColName">Name of Column in DataTable Where the Filter have to match</param>
        ''' <param name="myFilterCriteria">Criteria to Match with filtercolumn</param>
        ''' <remarks></remarks>
        Friend Shared Sub Set_DGVFilter_CB(ByRef myDGV As System.Windows.Forms.DataGridView, ByVal myDGVColName As String, ByVal myFilterColName As String, ByVal myFilterCriteria As String)
            Try
                ' The column is looked up by grid name, underscore, key; if it is missing the
                ' lookup gives Nothing and nothing is filtered.
                Dim myColoumn As DataGridViewColumn = myDGV.Columns(myDGV.Name & "_" & myDGVColName)
                If myColoumn Is Nothing = False Then
                    If TypeOf myColoumn Is DataGridViewComboBoxColumn Then
                        Dim myCB As DataGridViewComboBoxColumn = myColoumn
                        If myCB.DataSource Is Nothing = False Then
                            Dim myDV As DataView
                            If TypeOf myCB.DataSource Is DataTable Then
                                ' A DataTable source is replaced by its DefaultView so a RowFilter
                                ' can be set. That view belongs to the table, so every other
                                ' binding to it, such as another combobox column on the same list,
                                ' sees the same filter.
                                myDV = CType(myCB.DataSource, DataTable).DefaultView
                                myCB.DataSource = myDV
                            ElseIf TypeOf myCB.DataSource Is DataView Then
                                myDV = CType(myCB.DataSource, DataView)
                            Else
                                ' Any other kind of source is left unfiltered.
                                Exit Sub
                            End If
                            With myDV
                                ' The filter text is column=criteria, so column "typ" with
                                ' criteria "3" gives "typ=3". String criteria need their own
                                ' quotes.
                                .RowFilter = myFilterColName & "=" & myFilterCriteria
                            End With
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region
        Friend Shared Sub DGV_RemoveRow_Selected(ByRef myDGV As DataGridView)
            Try
                Dim YPositions As New SortedList(Of String, Integer)
                For Each cell As DataGridViewCell In myDGV.SelectedCells
                    ' Each row index is collected once: ContainsValue skips a row already listed,
                    ' and the keys "000", "001" and so on only keep the entries apart. Cells
                    ' selected in rows 4, 4 and 7 give the entries 4 and 7.
                    If YPositions.ContainsValue(cell.RowIndex) = False Then YPositions.Add(YPositions.Count.ToString.PadLeft(3, "0"), cell.RowIndex)
                Next
                For Each yPos As Integer In YPositions.Values
                    ' Rows are hidden, not removed, so row indexes stay as they were. The export
                    ' and save methods leave hidden rows out.
                    myDGV.Rows(yPos).Visible = False
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        Friend Shared Sub Load_DGV_Schema(ByRef mySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String, ByRef myDS_List As DataSet, ByRef myDS_data As DataSet, ByRef myDGV As DataGridView)
            Try
                '-- Get DVSDef from Definitions
                Dim DvsDef As myDataTableDefinition = mySL_DataDefinition(myDataTableKey)

                '-- Clear and Prepare DGV
                With myDGV
                    ' Existing columns are removed, so a repeated call rebuilds the grid from the
                    ' definition instead of adding to it.
                    If .Columns.Count > 0 Then .Columns.Clear()
                    ' Users cannot add or delete rows directly; rows come from
                    ' Fill_GUI_by_DataTable_DGV and DGV_New_Row, and removal is by hiding.
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeRows = True
                    ' Single-cell selection with MultiSelect off means DGV_RemoveRow_Selected
                    ' normally hides one row per call.
                    .SelectionMode = DataGridViewSelectionMode.CellSelect
                    .MultiSelect = False
                    .ColumnHeadersVisible = True
                    .RowHeadersVisible = False
                End With

                '-- Sort Columns by xDisplayIndex in xDisplayIndex*100 (for creating new Columns) by add converted special text for sort
                Dim Columns As New SortedList(Of String, String)
                For Each DVO As DataValueObject In DvsDef.DataValueObjects.Values
                    If TypeOf DVO Is DVO_Column Then
                        Dim key As String = CType(DVO, DVO_Column).Key
                        ' Sort keys are xDisplayIndex times 100, padded to seven digits so that
                        ' string order equals numeric order, and a taken key is bumped by one. Two
                        ' columns with display index 2 get "0000200" and "0000201", in the order
                        ' the definitions are enumerated.
                        Dim myIn As Integer = CType(DVO, DVO_Column).xDisplayIndex * 100
                        Dim myFreeKeyFound As Boolean = False
                        Do Until myFreeKeyFound = True
                            If Columns.ContainsKey(myIn.ToString.PadLeft(7, "0")) = True Then
                                myFreeKeyFound = False
                            Else
                                myFreeKeyFound = True
                            End If
                            If myFreeKeyFound = False Then myIn += 1
                        Loop
                        Columns.Add(myIn.ToString.PadLeft(7, "0"), key)
                    End If
                Next

                '-- Create DGV Columns
                For Each keySort_Col As String In Columns.Keys
                    Dim key_Col As String = Columns(keySort_Col)
                    ' Only keys of DVO_Column objects were put into the list, so this typed read
                    ' holds for each entry.
                    Dim DVO_ As DVO_Column = DvsDef.DataValueObjects(key_Col)
                    ' Every created column carries in its Tag a ControlTagObjekt built from the
                    ' object's GUI type name, HelpingKey, OwningTableKey and Key.
                    Dim xColumnTag As Object = New ControlTagObjekt(DVO_.DataType_GUI.FullName, DVO_.HelpingKey, DVO_.OwningTableKey, DVO_.Key)
                    Select Case DVO_.xDgvColumnType
                        Case "dgvcol_textbox"
                            ' --- Create new TexBoxColumn for DGV
                            Dim col As New DataGridViewTextBoxColumn
                            With col
                                ' The fill, save and filter methods find the column by this name.
                                ' DataPropertyName holds the bare key, which DGV_New_Row and the
                                ' CSV export rely on.
                                .Name = myDGV.Name & "_" & DVO_.Key
                                .HeaderText = DVO_.xHeaderText
                                .DataPropertyName = DVO_.Key
                                .Width = DVO_.xWidth
                                .Visible = DVO_.xVisible
                                .ReadOnly = DVO_.xReadOnly
                                .SortMode = DVO_.xSortMode
                                .AutoSizeMode = DVO_.xAutoSizeMode
                                .Tag = xColumnTag
                            End With
                            myDGV.Columns.Add(col)
                        Case "dgvcol_combobox"
                            ' --- Create new ComboBoxColumn for DGV
                            Dim col As New DataGridViewComboBoxColumn
                            With col
                                .Name = myDGV.Name & "_" & DVO_.Key
                                .HeaderText = DVO_.xHeaderText
                                .DataPropertyName = DVO_.Key
                                .Width = DVO_.xWidth
                                .Visible = DVO_.xVisible
                                .ReadOnly = DVO_.xReadOnly
                                .SortMode = DVO_.xSortMode
                                .AutoSizeMode = DVO_.xAutoSizeMode
                                .AutoComplete = DVO_.xAutoComplete
                                .ValueMember = DVO_.xValueMember
                                .DisplayMember = DVO_.xDisplayMember
                                .MaxDropDownItems = DVO_.xMaxDropDownItems
                                If DVO_.xDataSource_DT_Name.Length > 0 Then
                                    ' The combobox list comes from the list DataSet first, and
                                    ' from the data DataSet only when the list DataSet lacks that
                                    ' table.
                                    If myDS_List.Tables.Contains(DVO_.xDataSource_DT_Name) = True Then
                                        Dim locDT As DataTable = myDS_List.Tables(DVO_.xDataSource_DT_Name)
                                        Dim locDV As DataView = locDT.DefaultView
                                        If locDT.Columns.Contains("vorauswahl") = True Then
                                            ' With a vorauswahl column, the list is sorted by it
                                            ' descending and then by bezeichnung ascending. The
                                            ' table must then also have bezeichnung; otherwise
                                            ' setting Sort throws, the Catch shows it, and neither
                                            ' the remaining columns nor the Mono handlers are set
                                            ' up.
                                            locDV.Sort = "vorauswahl DESC,bezeichnung ASC"
                                        End If
                                        .DataSource = locDV
                                    ElseIf myDS_data.Tables.Contains(DVO_.xDataSource_DT_Name) = True Then
                                        Dim locDT As DataTable = myDS_data.Tables(DVO_.xDataSource_DT_Name)
                                        Dim locDV As DataView = locDT.DefaultView
                                        If locDT.Columns.Contains("vorauswahl") = True Then
                                            locDV.Sort = "vorauswahl DESC,bezeichnung ASC"
                                        End If
                                        .DataSource = locDV
                                    Else
                                        MsgBox("Das Programm hat eine unbekannte Auswahlliste angefordert: " & DVO_.xDataSource_DT_Name & vbNewLine & "Dies kann zu Problemen führen.", MsgBoxStyle.Exclamation, "Hinweis")
                                    End If
                                Else
                                    ' An empty list name gets the same message as an unknown one;
                                    ' the column is still added, with no data source.
                                    MsgBox("Das Programm hat eine unbekannte Auswahlliste angefordert: " & DVO_.xDataSource_DT_Name & vbNewLine & "Dies kann zu Problemen führen.", MsgBoxStyle.Exclamation, "Hinweis")
                                End If
                                .Tag = xColumnTag
                            End With
                            myDGV.Columns.Add(col)
                        Case "dgvcol_checkbox"
                            ' --- Create new CheckBoxColumn for DGV
                            Dim col As New DataGridViewCheckBoxColumn
                            With col
                                .Name = myDGV.Name & "_" & DVO_.Key
                                .HeaderText = DVO_.xHeaderText
                                .DataPropertyName = DVO_.Key
                                .Width = DVO_.xWidth
                                .Visible = DVO_.xVisible
                                .ReadOnly = DVO_.xReadOnly
                                .SortMode = DVO_.xSortMode
                                .AutoSizeMode = DVO_.xAutoSizeMode
                                ' Ticks are stored as the strings "-1" and "0". These match what
                                ' Fill_GUI_by_DataTable_DGV puts into an empty checkbox cell and
                                ' what Fill_DataSet_by_GUI writes for ToolStripButtons.
                                .TrueValue = "-1"
                                .FalseValue = "0"
                                .ThreeState = False
                                .Tag = xColumnTag
                            End With
                            myDGV.Columns.Add(col)
                        Case Else
                            ' An unknown column type skips only that column; the loop goes on.
                            MsgBox("Unbekannter DGV-Spalten-Typ bei folgenden Key: " & myDataTableKey & vbNewLine & "DGV-Spalte " & key_Col & " konnte nicht erstellt werden!", MsgBoxStyle.Exclamation, "Hinweis")
                    End Select
                Next
                ' Called after all columns exist, so the handlers work on the finished column set;
                ' outside Mono the call returns at once.
                Attach_DGV_MonoCellMapping(myDGV)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

#Region "DGV under Mono"
        ''' <summary>
        ''' Mono's grid maps neither a combobox cell's value to its DisplayMember and the chosen entry
        ''' back to its ValueMember, nor a checkbox cell's TrueValue/FalseValue to its tick and back.
        ''' Under Mono only, these handlers do that for the grid's combobox and checkbox cells; a
        ''' repeated call attaches them once.
        ''' </summary>
        Friend Shared Sub Attach_DGV_MonoCellMapping(ByRef myDGV As DataGridView)
            ' Type.GetType("Mono.Runtime") finds a type only when running on Mono; on other
            ' runtimes nothing is attached.
            If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
            ' Mono creates the form's BindingContext on its first use and then rebinds the grid,
            ' which ends the first combobox edit as it begins. It is created here, before any edit.
            Dim myBindingContext As BindingContext = myDGV.BindingContext
            RemoveHandler myDGV.CellFormatting, AddressOf Eventhandler_MonoDGV_CellFormatting
            RemoveHandler myDGV.CellPainting, AddressOf Eventhandler_MonoDGV_CellPainting
            RemoveHandler myDGV.CellBeginEdit, AddressOf Eventhandler_MonoDGV_CellBeginEdit
            RemoveHandler myDGV.EditingControlShowing, AddressOf Eventhandler_MonoDGV_EditingControlShowing
            RemoveHandler myDGV.CellValueChanged, AddressOf Eventhandler_MonoDGV_CellValueChanged
            AddHandler myDGV.CellFormatting, AddressOf Eventhandler_MonoDGV_CellFormatting
            AddHandler myDGV.CellPainting, AddressOf Eventhandler_MonoDGV_CellPainting
            AddHandler myDGV.CellBeginEdit, AddressOf Eventhandler_MonoDGV_CellBeginEdit
            AddHandler myDGV.EditingControlShowing, AddressOf Eventhandler_MonoDGV_EditingControlShowing
            AddHandler myDGV.CellValueChanged, AddressOf Eventhandler_MonoDGV_CellValueChanged
        End Sub
        ''' <summary>A combobox cell shows the DisplayMember of the list entry whose ValueMember it holds.</summary>
        Private Shared Sub Eventhandler_MonoDGV_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            ' Header cells, with index -1, and empty values are left to the default formatting.
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Or e.Value Is Nothing Then Exit Sub
            Dim myCB As DataGridViewComboBoxColumn = TryCast(CType(sender, DataGridView).Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
            If myCB Is Nothing OrElse TypeOf myCB.DataSource IsNot DataView Then Exit Sub
            For Each myItem As DataRowView In CType(myCB.DataSource, DataView)
                ' Values are compared as text, so an Integer 3 in the cell matches a "3" in the
                ' list. The first match wins, a value with no match is shown unchanged, and each
                ' formatted cell walks the list from its start.
                If myItem(myCB.ValueMember).ToString = e.Value.ToString Then
                    e.Value = myItem(myCB.DisplayMember).ToString
                    e.FormattingApplied = True
                    Exit Sub
                End If
            Next
        End Sub
        ''' <summary>A checkbox cell is drawn ticked for its TrueValue, as Mono draws a tick only for True.</summary>
        Private Shared Sub Eventhandler_MonoDGV_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            Dim myCell As DataGridViewCheckBoxCell = TryCast(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
            If myCell Is Nothing Then Exit Sub
            ' Everything except the content foreground is painted normally, such as background,
            ' border and selection; the box alone is drawn next.
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
            ' EditedFormattedValue follows an edit in progress, so the drawn tick changes on a
            ' click before the value is committed.
            Dim myState As VisualStyles.CheckBoxState = If(IsTicked_MonoDGV(myCell, myCell.EditedFormattedValue), VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal)
            ' The box is taken as 13 by 13 pixels and centred. A cell 80 wide and 22 high at (100,
            ' 40) gets its box at (133, 44), from (80-13)\2 = 33 and (22-13)\2 = 4.
            CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2), myState)
            e.Handled = True
        End Sub
        Private Shared Function IsTicked_MonoDGV(ByVal myCell As DataGridViewCheckBoxCell, ByVal myValue As Object) As Boolean
            ' A cell counts as ticked when its value is Boolean True or equals its TrueValue. With
            ' TrueValue "-1", both True and "-1" count, while "0", Nothing and anything else do
            ' not.
            Return Object.Equals(myValue, True) OrElse Object.Equals(myValue, myCell.TrueValue)
        End Function
        ''' <summary>
        ''' Mono toggles a checkbox cell from its value only when that is a Boolean, so the edit starts
        ''' from the tick that the cell's TrueValue/FalseValue stands for.
        ''' </summary>
        Private Shared Sub Eventhandler_MonoDGV_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            Dim myCell As DataGridViewCheckBoxCell = TryCast(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
            If myCell Is Nothing Then Exit Sub
            ' The edit starts from the Boolean form of the stored value, so a cell holding "-1"
            ' starts as True and the first click unticks it.
            myCell.EditingCellFormattedValue = IsTicked_MonoDGV(myCell, myCell.Value)
            myCell.EditingCellValueChanged = True
        End Sub
        ''' <summary>The drop-down list of a combobox cell opens on the entry the cell holds, or on none.</summary>
        Private Shared Sub Eventhandler_MonoDGV_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
            Dim myCombo As ComboBox = TryCast(e.Control, ComboBox)
            If myCombo Is Nothing Then Exit Sub
            myCombo.SelectedIndex = -1
            ' The value is read from the current cell, which is the one being edited when the
            ' editing control is shown; SelectedValue then picks the entry by ValueMember.
            Dim myValue As Object = CType(sender, DataGridView).CurrentCell.Value
            If myValue IsNot Nothing Then myCombo.SelectedValue = myValue
        End Sub
        ''' <summary>
        ''' A tick is stored as the checkbox cell's TrueValue/FalseValue, and a chosen list entry as its
        ''' ValueMember, where Mono stores True/False and the shown text.
        ''' </summary>
        Private Shared Sub Eventhandler_MonoDGV_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            Dim myDGV As DataGridView = CType(sender, DataGridView)
            Dim myCell As DataGridViewCell = myDGV.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' Setting Value raises CellValueChanged again, but the new value is the string
            ' TrueValue or FalseValue, not a Boolean, so the second call changes nothing.
            If TypeOf myCell Is DataGridViewCheckBoxCell And TypeOf myCell.Value Is Boolean Then
                myCell.Value = If(CBool(myCell.Value), CType(myCell, DataGridViewCheckBoxCell).TrueValue, CType(myCell, DataGridViewCheckBoxCell).FalseValue)
            ElseIf TypeOf myCell Is DataGridViewComboBoxCell And myCell.IsInEditMode And TypeOf myDGV.EditingControl Is ComboBox Then
                Dim mySelectedValue As Object = CType(myDGV.EditingControl, ComboBox).SelectedValue
                ' The Equals check ends the same re-entry for combobox cells, because after the
                ' assignment the cell already holds the selected value. A Nothing selection keeps
                ' the old value.
                If mySelectedValue IsNot Nothing AndAlso Not mySelectedValue.Equals(myCell.Value) Then myCell.Value = mySelectedValue
            End If
        End Sub
#End Region

    End Class
End Namespace
