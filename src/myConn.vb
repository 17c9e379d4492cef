' Defines one abstract data-connection contract and three classes that store a client's data
' behind it: one XML file, a Jet OLE DB database, and a PostgreSQL class whose members are empty.
' Callers pick an implementation and pass a typed DataSet by reference. LoadFarm fills that
' DataSet, and SaveFarm writes it back and returns the file name or an empty string. The MDB class
' opens one OleDbConnection in its constructor and runs all of its queries and DDL on it, so that
' connection must stay open between calls. Most methods catch their own exceptions and show a
' message box instead of rethrowing, so callers learn of a failure only through an empty or False
' result.
Imports TorveTro.myData
Imports TorveTro.TalviRio_SQL
''' <summary>
''' Acts only as a container; the connection classes are nested in it, and it has no members of its
''' own.
''' </summary>
Friend Class myConn
    ''' <summary>
    ''' Fixes the members every connection class must supply. LoadFarm and SaveFarm take the DataSet
    ''' ByRef and work on the caller's instance. SaveFarm's result is the full file name on success
    ''' and an empty string otherwise.
    ''' </summary>
    Friend MustInherit Class DCO
        ''' <summary>
        ''' Funktion um die Verbindung zur Datenquelle aufzubauen
        ''' </summary>
        Friend MustOverride Sub Connect()
        ''' <summary>
        ''' Funktion um die Verbindung zur Datenquelle zu trennen
        ''' </summary>
        Friend MustOverride Sub DisConnect()
        ''' <summary>
        ''' Name der Verbindungsklasse in deutscher Sprache für Auflistungen
        ''' </summary>
        Friend MustOverride ReadOnly Property Name_de As String
        ''' <summary>
        ''' Funktion um einen Mandanten zu laden
        ''' </summary>
        ''' <param name="myDS_Data"></param>
        Friend MustOverride Sub LoadFarm(ByRef myDS_Data As DataSet)
        ''' <summary>
        ''' Funktion um einen Mandanten zu speichern
        ''' </summary>
        ''' <param name="myDS_Data"></param>
        ''' <returns>Rückgabe des vollen Dateinames der Mandantendatei</returns>
        ''' <remarks></remarks>
        Friend MustOverride Function SaveFarm(ByRef myDS_Data As DataSet) As String
        ''' <summary>
        ''' Each implementation in this file returns False without querying its data source.
        ''' </summary>
        Friend MustOverride Function CheckDataModel() As Boolean
        ''' <summary>
        ''' Meant to bring the stored tables in line with the definition stored under myDataTableKey
        ''' in mySortedList. Only the MDB class issues DDL here, and its result is False as well.
        ''' </summary>
        Friend MustOverride Function UpdateDataModel(ByRef mySortedList As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String) As Boolean
    End Class

    ''' <summary>
    ''' Keeps the whole DataSet in a single XML file. Connect and DisConnect do nothing because
    ''' ReadXml and WriteXml open and close the file themselves on each load or save.
    ''' </summary>
    Friend Class DCO_xmlfile
        Inherits DCO
        ''' <summary>
        ''' Shared, so the display name can be listed without creating an instance; Name_de just
        ''' returns it.
        ''' </summary>
        Friend Shared xName_de As String = "XML-File"
        Friend Overrides ReadOnly Property Name_de As String
            Get
                Return xName_de
            End Get
        End Property
        Friend Overrides Sub Connect()

        End Sub
        Friend Overrides Sub DisConnect()

        End Sub
        'Variablen ---------------------------------------------------------------------
        Private xPathAndFileName As String = String.Empty 'Vollständiger Pfad
        'Variablen [Eigenschaften] -----------------------------------------------------
        Friend Property PathAndFileName As String
            Get
                Return xPathAndFileName
            End Get
            Set(value As String)
                xPathAndFileName = value
            End Set
        End Property
        ''' <summary>
        ''' Passes PathAndFileName to the two-argument overload, so the property must be set first;
        ''' while it is empty, the call only shows the hint about a missing file name.
        ''' </summary>
        Friend Overrides Sub LoadFarm(ByRef myDS_Data As DataSet)
            Try
                Me.LoadFarm(myDS_Data, Me.xPathAndFileName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Rows are read into the caller's DataSet without clearing it first, so rows already
        ''' present stay and the file's rows are added to them.
        ''' </summary>
        Friend Overloads Sub LoadFarm(ByRef myDS_Data As DataSet, ByVal myPathAndFileName As String)
            'Funktioniert derzeit ausschließlich mit typisierten DataSets
            Try
                ' A Nothing path throws here, and the catch below shows the exception text instead
                ' of the friendly hint.
                If myPathAndFileName.Length = 0 Then
                    MsgBox("Für das Laden eines Mandanten ist die Angabe eines Dateinamens notwendig. Dieser wurde bisher noch nicht angegeben.", MsgBoxStyle.Information, "Hinweis")
                Else

                    ' IgnoreSchema skips any inline schema and reads only elements that match
                    ' tables and columns already defined in the DataSet. Anything else in the file
                    ' is dropped, which is why only a typed DataSet gives a useful result.
                    myDS_Data.ReadXml(myPathAndFileName, XmlReadMode.IgnoreSchema)

                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Optional muss hier der Pfad und der Name der Mandantendatei angegeben werden.
        ''' Es handelt sich dazu um die Eigenschaft 'PathAndFileName'. Diese kann hier als
        ''' Bezug-Function genahme werden.
        ''' </summary>
        ''' <param name="myDS_Data"></param>
        ''' <returns>Rückgabe des vollen Dateinames der Mandantendatei</returns>
        ''' <remarks></remarks>
        Friend Overrides Function SaveFarm(ByRef myDS_Data As DataSet) As String
            Dim myRückgabeString As String = String.Empty
            Try
                ' The result comes from the two-argument overload: the path on success, and an
                ' empty string when no path is set or the write fails.
                myRückgabeString = Me.SaveFarm(myDS_Data, Me.xPathAndFileName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myRückgabeString
        End Function
        ''' <summary>
        ''' Writes to the given full path by way of a sibling .tmp file. For example,
        ''' "C:\Daten\hof.britelor" is first written as "C:\Daten\hof.britelor.tmp". The path is
        ''' returned only after the move succeeds.
        ''' </summary>
        Friend Overloads Function SaveFarm(ByRef myDS_Data As DataSet, ByVal myPathAndFileName As String) As String
            'Funktioniert derzeit ausschließlich mit typisierten DataSets
            Dim myRückgabeString As String = String.Empty
            Try

                ' An empty name shows a hint and returns an empty string, so callers can test the
                ' result instead of catching an error.
                If myPathAndFileName.Length = 0 Then
                    MsgBox("Für das Speichern ist die Angabe eines Dateinamens notwendig. Dieser wurde bisher noch nicht angegeben.", MsgBoxStyle.Information, "Hinweis")
                Else

                    ' WriteXml with only a file name writes the data without a schema. The
                    ' load side relies on the typed DataSet's own schema. The data goes to a
                    ' temporary file first, so a failed write keeps the existing file.
                    myDS_Data.WriteXml(myPathAndFileName & ".tmp")
                    'Prüfen, ob Datei bereits vorhanden ist.
                    If My.Computer.FileSystem.FileExists(myPathAndFileName) Then
                        ' The old file must be deleted first because IO.File.Move throws when the
                        ' target already exists. Between this delete and the move, only the .tmp
                        ' file holds the data.
                        My.Computer.FileSystem.DeleteFile(myPathAndFileName)
                    End If
                    ' If the move fails, the .tmp file stays on disk, the catch shows the message,
                    ' and the result remains empty.
                    IO.File.Move(myPathAndFileName & ".tmp", myPathAndFileName)
                    ' Setting the result only after the move means a non-empty return proves the
                    ' final file exists.
                    myRückgabeString = myPathAndFileName
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myRückgabeString
        End Function
        ''' <summary>
        ''' Works as "Save As". When either part is empty, the user picks the file in a
        ''' SaveFileDialog; otherwise the data is written straight to myPath &amp; myFileName. The
        ''' same temp-file write-then-move sequence follows in both cases.
        ''' </summary>
        Friend Overloads Function SaveFarm(ByRef myDS_Data As DataSet, ByVal myPath As String, ByVal myFileName As String) As String
            'Funktioniert derzeit ausschließlich mit typisierten DataSets. In der überladenen Form
            'wird dem Aufrufer allerdings die Gelegenheit gegeben einen SaveFileDialog aufzurufen
            'ohne dass hier ein Speicherbezug besteht. (Speichern UNTER)
            Dim myRückgabeString As String = String.Empty
            Try
                ' The path and the file name are joined with no separator, so myPath must end
                ' with one. For example, "C:\Daten\" & "hof.britelor" gives
                ' "C:\Daten\hof.britelor".
                Dim myPathAndFileName As String = myPath & myFileName
                ' Or evaluates both sides, so a Nothing argument throws here and ends in the
                ' catch. For example, myPath "C:\Daten\" with an empty myFileName opens the dialog
                ' in C:\Daten\.
                If myPath.Length <= 0 Or myFileName.Length <= 0 Then
                    'Speicherdialog anzeigen, wenn der generierte Pfad oder der Dateiname leer sind
                    Using myFileDialog As New SaveFileDialog
                    With myFileDialog
                        .Title = "Daten in Datei speichern"
                        .AddExtension = True
                        .CheckPathExists = True
                        ' Asks the user before a file name that does not exist yet is accepted.
                        .CreatePrompt = True
                        .DefaultExt = "britelor"
                        .Filter = "BriteLor-Datendatei (*.britelor)|*.britelor"
                        .DereferenceLinks = False
                        ' Only a non-empty path becomes the starting folder; otherwise the dialog
                        ' chooses its own.
                        If myPath.Length > 0 Then .InitialDirectory = myPath
                        ' This overwrite prompt covers only the exact name the dialog returns. A
                        ' name extended below needs its own check.
                        .OverwritePrompt = True
                        .ShowHelp = False
                        .SupportMultiDottedExtensions = False
                        .ValidateNames = True
                    End With
                    'Speicherdialog anzeigen
                    Dim myDialogResult As DialogResult = myFileDialog.ShowDialog()
                    If myDialogResult = Windows.Forms.DialogResult.OK Then
                        ' The dialog's name replaces the one built from the two arguments.
                        myPathAndFileName = myFileDialog.FileName
                        ' Makes sure the file always carries the .britelor extension, even if
                        ' the dialog returned a name without it.
                        If myPathAndFileName.EndsWith(".britelor", StringComparison.OrdinalIgnoreCase) = False Then
                            myPathAndFileName += ".britelor"
                            ' The dialog's overwrite check saw the name without the extension, so
                            ' the extended name is checked again here. For example, a returned
                            ' "hof.txt" becomes "hof.txt.britelor". Answering No leaves through
                            ' Exit Try, and the result stays empty.
                            If My.Computer.FileSystem.FileExists(myPathAndFileName) AndAlso _
                                MsgBox("Die Datei " & myPathAndFileName & " ist bereits vorhanden. Soll sie ersetzt werden?", _
                                    MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Hinweis") <> MsgBoxResult.Yes Then Exit Try
                        End If
                    Else
                        ' Cancelling leaves the Try before anything is written. The Using block
                        ' still disposes the dialog, and the method returns an empty string.
                        Exit Try
                    End If
                    End Using

                End If
                ' The data goes to a temporary file first, so a failed write keeps the existing file.
                myDS_Data.WriteXml(myPathAndFileName & ".tmp")
                'Prüfen, ob Datei bereits vorhanden ist.
                If My.Computer.FileSystem.FileExists(myPathAndFileName) Then
                    ' Deleted because File.Move will not overwrite an existing target.
                    My.Computer.FileSystem.DeleteFile(myPathAndFileName)
                End If
                IO.File.Move(myPathAndFileName & ".tmp", myPathAndFileName)
                ' The chosen path is returned so the caller can remember where "Save As" put the
                ' file.
                myRückgabeString = myPathAndFileName
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myRückgabeString
        End Function
        'Funktions-Prozeduren
        ''' <summary>
        ''' Prüfung des aktuellen Datenmodells anhand der Backend-Datenbank
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Overrides Function CheckDataModel() As Boolean
            ' Left unassigned, so the function returns False.
            Dim myRückgabe As Boolean
            'Aktuell handelt es sich um keine persistente Verbindung, daher würde eine Prüfung sehr aufwendig.
            'Da hier ein Arbeiten direkt auf den Daten im Speicher statt findet, ist die Data-Dictionary viel
            'zu unkomfortabel.
            Return myRückgabe
        End Function
        ''' <summary>
        ''' Prozedur um die Objekte in der Backend-Datenbank anzupassen/zu erweitern, sollte aufgrund neuerer Daten-Definitionen notwendig sein
        ''' </summary>
        ''' <returns>Funktion fließt in eine Versionskontrolle mit</returns>
        ''' <remarks></remarks>
        Friend Overrides Function UpdateDataModel(ByRef mySortedList As SortedList(Of String, myDataTableDefinition), myDataTableKey As String) As Boolean
            ' Left unassigned, so the function returns False and runs no DDL for the XML store.
            Dim myRückgabe As Boolean
            'Aktuell handelt es sich um keine persistente Verbindung, daher würde eine Prüfung sehr aufwendig.
            Return myRückgabe
        End Function
    End Class

    ''' <summary>
    ''' Reads and writes a Jet OLE DB database through one OleDbConnection that the constructor
    ''' opens. SELECT, INSERT, DELETE and DDL statements are built as SQL text with the values
    ''' written into it. Most errors are reported in message boxes.
    ''' </summary>
    Friend Class DCO_access_mdb
        Inherits DCO
        'Funktionies derzeit ausschließlich mit typisierten Datasets
        Friend Shared xName_de As String = "MDB"
        Friend Overrides ReadOnly Property Name_de As String
            Get
                Return xName_de
            End Get
        End Property
        'Variablen ---------------------------------------------------------------------
        Private xConnStr_Provider As String = "Microsoft.Jet.OLEDB.4.0"
        ''' <summary>
        ''' The constructor overwrites this before ConnectionString reads it, so the value used to
        ''' connect is always the constructor's argument.
        ''' </summary>
        Private xConnStr_datasource As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\TorveTro\Daten\LfLBEL.mdb"
        ''' <summary>
        ''' Created and opened in New. The query, save and DDL methods below all run on it without
        ''' opening it again, so it must still be open when they are called.
        ''' </summary>
        Private WithEvents xOleDbConn As Data.OleDb.OleDbConnection
        ''' <summary>
        ''' Replaced by every FillDataTable call, so it only ever holds the adapter of the most
        ''' recent query.
        ''' </summary>
        Private xOleDbDataAdapter As Data.OleDb.OleDbDataAdapter
        Private xOleDbCommand As Data.OleDb.OleDbCommand
        Private xDataTable As DataTable
        ''' <summary>
        ''' Holds the named SQL texts that the FillDataTableBySqlSyntaxCollection overloads look up
        ''' by key.
        ''' </summary>
        Private xSqlSyntaxCollection As New TorveTro.TalviRio_SQL.SqlSyntaxCollection
        'Variablen [Eigenschaften] ------------------------------------------------------
        Friend ReadOnly Property Provider As String
            Get
                Return xConnStr_Provider
            End Get
        End Property
        Friend ReadOnly Property DataSource As String
            Get
                Return xConnStr_datasource
            End Get
        End Property
        ''' <summary>
        ''' Private alias for xOleDbConn. The save, delete and DDL methods test it for Nothing and
        ''' skip execution when no connection was created.
        ''' </summary>
        Private ReadOnly Property myConn As Data.OleDb.OleDbConnection
            Get
                Return xOleDbConn
            End Get
        End Property
        Friend ReadOnly Property SqlSyntaxCollection As TorveTro.TalviRio_SQL.SqlSyntaxCollection
            Get
                Return xSqlSyntaxCollection
            End Get
        End Property
        'Prozeduren
        Private Function ConnectionString() As String
            Dim myConnectionSring As String = String.Empty
            Try
                ' For example, the data source "C:\Daten\a.mdb" gives
                ' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Daten\a.mdb;".
                myConnectionSring = "Provider=" & xConnStr_Provider & ";Data Source=" & xConnStr_datasource & ";"
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myConnectionSring
        End Function
        ''' <summary>
        ''' The constructor already opens the connection. Calling Connect again while it is open
        ''' makes Open throw, and the catch only shows the message. A Nothing connection ends the
        ''' same way.
        ''' </summary>
        Friend Overrides Sub Connect()
            Try
                With Me.myConn
                    .Open()
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Closing a connection that is already closed does not throw, so repeated calls are
        ''' harmless.
        ''' </summary>
        Friend Overrides Sub DisConnect()
            Try
                With Me.myConn
                    .Close()
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Funktion um einen Mandanten zu laden.
        ''' Achtung: Funktion wird derzeit nicht genutzt. Es wird die Alternative LoadFarm(ByRef myDS_Data As DataSet, myfkfarm As String, myMassnahmenId As String) genutzt!
        ''' </summary>
        ''' <param name="myDS_Data"></param>
        Friend Overrides Sub LoadFarm(ByRef myDS_Data As DataSet)
            Try
                ' Only shows a notice. Loading here needs the farm key and the measure id, which
                ' this signature cannot carry.
                MsgBox("Diese Funktion kann in diesem Kontext nicht genutzt werden!")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Loads seven tables in a fixed order, each filtered by farm and id. Each table's errors
        ''' are caught inside LoadFarm_SingleDataTableKey, so one failing table does not stop the
        ''' later ones. Existing rows in the DataSet are not cleared first.
        ''' </summary>
        Friend Overloads Sub LoadFarm(ByRef myDS_Data As DataSet, myfkfarm As String, myMassnahmenId As String)
            'Funktioniert nur mit tpesierten Datasets.
            Try
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "bearbeitungstatus")
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "mandant")
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "lagereingang")
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "maschineneinsatz")
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "maschine")
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "produkt")
                Me.LoadFarm_SingleDataTableKey(myDS_Data, myfkfarm, myMassnahmenId, "kontakt")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        Private Sub LoadFarm_SingleDataTableKey(ByRef myDS_Data As DataSet, myfkfarm As String, myMassnahmeId As String, myDataTableKey As String)
            'Funktioniert nur mit tpesierten Datasets.
            Try
                'SQL-Code für den Datensatz erzeugen
                Dim mySqlcode As String
                ' The mandant table is keyed by idfarm and has no id_bel filter; every other table
                ' is matched on both fkfarm and id_bel. Single quotes are doubled, so Hof's
                ' becomes 'Hof''s' inside the literal.
                If myDataTableKey = "mandant" Then
                    mySqlcode = "SELECT * FROM " & myDataTableKey & " WHERE idfarm='" & Replace(myfkfarm, "'", "''") & "';"
                Else
                    mySqlcode = "SELECT * FROM " & myDataTableKey & " WHERE fkfarm='" & Replace(myfkfarm, "'", "''") & "' AND id_bel='" & Replace(myMassnahmeId.ToString, "'", "''") & "';"
                End If
                'Füllen der DS
                If myDS_Data.Tables.Contains(myDataTableKey) Then
                    Dim myDataTable As DataTable = myDS_Data.Tables.Item(myDataTableKey)
                    ' A fresh table receives the database schema and rows, and the rows are then
                    ' copied into the typed table. Fill accepts changes by default, so the
                    ' imported rows arrive as Unchanged.
                    Dim myDataTable_Temp As New DataTable
                    Me.FillDataTable(myDataTable_Temp, mySqlcode, True)
                    For Each myDataRow As DataRow In myDataTable_Temp.Rows
                        myDataTable.ImportRow(myDataRow)
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        'Version 1 verwendet einzelne Datentabellen
        Friend Overrides Function SaveFarm(ByRef myDS_Data As DataSet) As String
            Dim myRückgabeString As String = String.Empty
            Try
                myRückgabeString = String.Empty
                MsgBox("Keine Aktion. Diese Version der Function 'SaveFarm' der Verbindungsklasse 'SCO_access_mdb' kann nicht genutzt werden!", MsgBoxStyle.Exclamation, "Hinweis")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myRückgabeString
        End Function
        ''' <summary>
        ''' Replaces one table's stored rows. It optionally deletes the existing set for the farm
        ''' and id, then runs one INSERT per DataRow with the columns in DataColumnOrder. Every path
        ''' returns an empty string.
        ''' </summary>
        Friend Overloads Function SaveFarm(ByVal myDataTableKey As String, ByRef myDS_Data As DataSet, ByRef myDTD_List As SortedList(Of String, myDataTableDefinition), ByRef mySqlParamColl As SqlParamColl, Optional ByVal OverrideOldEntries As Boolean = True) As String
            'Funktioniert nur mit tpesierten Datasets.
            Dim myRückgabeString As String = String.Empty
            Dim BuildSqlCode As String = String.Empty
            Try
                ' An unknown key in either the definitions or the DataSet ends the call with no
                ' delete and no insert.
                If myDTD_List.ContainsKey(myDataTableKey) = False Then
                    Exit Try
                ElseIf myDS_Data.Tables.Contains(myDataTableKey) = False Then
                    Exit Try
                End If
                Dim myDataTableDefinition As myDataTableDefinition = myDTD_List.Item(myDataTableKey)
                Dim myDataTable As DataTable = myDS_Data.Tables.Item(myDataTableKey)
                ' The delete runs before the loop and even when the table has no rows, so saving
                ' an empty table clears the stored rows. If DeleteValues finds fkfarm or id_bel
                ' missing, it shows a notice, but the inserts below still run.
                If OverrideOldEntries = True Then
                    'Vorhandene Einträge zum Bestandzusammenhang löschen
                    Me.DeleteValues(myDataTableKey, myDataTableDefinition, mySqlParamColl)
                End If
                If myDataTable Is Nothing Then
                    Exit Try
                End If
                ' Each row's INSERT is executed right away. An exception on one row ends the loop
                ' through the catch, leaving earlier rows stored and later rows unsaved.
                For Each myDataRow As DataRow In myDataTable.Rows

                    'SortedLists erzeugen um die Kopfdaten-Felder zu durchlauen
                    Dim myColumnList As New SortedList(Of String, String)
                    For Each myDataValueObject As DataValueObject In myDataTableDefinition.DataValueObjects.Values
                        ' Keys are 1000 + DataColumnOrder written as text, so they sort as strings
                        ' in numeric order while the orders stay between 0 and 8999. A clash moves
                        ' to the next free number. For example, orders 3, 3 and 4 give keys 1003,
                        ' 1004 and 1005.
                        If myColumnList.ContainsKey((1000 + myDataValueObject.DataColumnOrder).ToString) = False Then
                            myColumnList.Add((1000 + myDataValueObject.DataColumnOrder).ToString, myDataValueObject.Key)
                        Else
                            'Suchen nach dem nächsten freien
                            Dim myFreeKeyFound As Boolean = False
                            Dim myIndex As Integer = 1000 + myDataValueObject.DataColumnOrder + 1
                            Do
                                If myColumnList.ContainsKey(myIndex.ToString) = False Then
                                    myColumnList.Add(myIndex.ToString, myDataValueObject.Key)
                                    myFreeKeyFound = True
                                Else
                                    myIndex += 1
                                End If
                            Loop While myFreeKeyFound = False
                        End If
                    Next

                    'Insert-Syntax erzeugen -----------------------------------------------
                    BuildSqlCode = "INSERT INTO " & myDataTableKey
                    BuildSqlCode += " ("
                    'SQL-Code erzeugen: Spaltennamen-Liste
                    For Each myDataColumnKey As String In myColumnList.Keys
                        Dim myColumnName As String = myColumnList.Item(myDataColumnKey)
                        Dim myDvo As DataValueObject = myDataTableDefinition.DataValueObjects.Item(myColumnName)
                        If myDvo.AutoIncrement = False Then
                            BuildSqlCode += myColumnName & ","
                        End If
                    Next
                    BuildSqlCode = BuildSqlCode.TrimEnd(",")
                    BuildSqlCode += ")"
                    BuildSqlCode += " VALUES ("
                    'SQL-Code erzeugen: Wertelist - SqlParamColl und myDataRow
                    For Each myDataColumnKey As String In myColumnList.Keys
                        Dim myColumnName As String = myColumnList.Item(myDataColumnKey)
                        Dim myDvo As DataValueObject = myDataTableDefinition.DataValueObjects.Item(myColumnName)
                        ' NULL is the fallback for a missing parameter, a column the DataRow
                        ' lacks, or a DBNull value.
                        Dim myValue As String = "NULL"
                        If myDvo.AutoIncrement = False Then
                            'Daten aus SqlParamColl abrufen, bei myDvo handelt es sich um Muttertabelleneinträge: c:=f(a)
                            If TypeOf myDvo Is DVO_SqlParam Then
                                If mySqlParamColl.ContainsKey(CType(myDvo, DVO_SqlParam).SqlParamKey) Then
                                    myValue = mySqlParamColl.Item(CType(myDvo, DVO_SqlParam).SqlParamKey).ValueString
                                End If
                            Else
                                If myDataRow.Table.Columns.Contains(myColumnName) Then
                                    'Daten aus DataRow abrufen
                                    If myDataRow.IsNull(myColumnName) = False Then
                                        ' The invariant culture keeps numbers in a form the SQL
                                        ' parser accepts. For example, 3.5 is written as 3.5 and
                                        ' not as 3,5 under German settings.
                                        myValue = Convert.ToString(myDataRow.Item(myColumnName), System.Globalization.CultureInfo.InvariantCulture)
                                        If TypeOf myDataRow.Item(myColumnName) Is Date Then myValue = "#" & CDate(myDataRow.Item(myColumnName)).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"
                                    End If
                                End If
                            End If
                            'Daten-Value ggf. anpassen
                            Select Case myDvo.DataType_Source.FullName
                                ' Only String source types are quoted, with single quotes
                                ' doubled. Every other type goes in unquoted: numbers in
                                ' invariant form, dates as #yyyy-MM-dd HH:mm:ss#.
                                Case GetType(String).FullName
                                    ' For example, the value Hof's is written as 'Hof''s'.
                                    If myValue <> "NULL" Then
                                        myValue = "'" & Replace(myValue, "'", "''") & "'"
                                    End If
                            End Select
                            BuildSqlCode += myValue & ","
                        End If
                    Next
                    ' Removes the comma after the last value before the statement is closed.
                    BuildSqlCode = BuildSqlCode.TrimEnd(",")
                    BuildSqlCode += ");"

                    'SQL-Code ausführen --------------------------------------------------
                    If Me.myConn IsNot Nothing Then
                        ' Runs on the shared connection, which must be open. Otherwise the command
                        ' throws, and the catch shows the SQL of the failing row.
                        Dim myOleDbCommand As New Data.OleDb.OleDbCommand(BuildSqlCode, Me.myConn)
                        ' An INSERT returns no result set, so ExecuteScalar normally yields
                        ' Nothing and no box appears.
                        Dim myReturnValue As Object = myOleDbCommand.ExecuteScalar()
                        If Not myReturnValue Is Nothing Then
                            MsgBox(myReturnValue.ToString)
                        End If
                    End If
                Next
            Catch ex As Exception
                ' BuildSqlCode still holds the last statement built, which is the one that failed.
                MsgBox("Fehler in Tabelle: " & myDataTableKey & " bei folgenden SQL-Code: " & BuildSqlCode)
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return myRückgabeString
        End Function
        ''' <summary>
        ''' Removes the stored rows for one farm and id before a save. Every path returns False, and
        ''' SaveFarm ignores the result.
        ''' </summary>
        Private Function DeleteValues(ByVal myDataTableKey As String, ByRef myDTD As myDataTableDefinition, ByRef mySqlParamColl As SqlParamColl) As Boolean
            'Es wird eine Where-Condition 'fkfarm' und ggf. 'id_bel' erwartet. Die Daten werden aus der SqlCollection entnommen. Wird ein Eintrag nicht gefunden, so wird nichts ausgeführt.
            Dim myRückgabe As Boolean = False
            Dim BuildSqlCode As String = String.Empty
            Try
                'SQL-Code erzeugen-----------------------------------------------
                If mySqlParamColl.ContainsKey("fkfarm") = False Or mySqlParamColl.ContainsKey("id_bel") = False Then
                    'Harte Prüfung, ob Daten übergeben wurden, löscht sonst ggf. viel zu viel!
                    MsgBox("Keine Aktion. Es sind nicht alle Werte für den Speichervorgang bekannt! Bitte laden Sie den Mandanten erneut!", MsgBoxStyle.Information, "Hinweis")
                Else


                    'Auslesen der übergebenen Daten
                    Dim myfkfarm As String = Replace(mySqlParamColl("fkfarm").ValueString, "'", "''")
                    ' Quotes are doubled here. Whether the value is then wrapped in quotes depends
                    ' below on the column's source type.
                    Dim myId_bel As String = Replace(mySqlParamColl("id_bel").ValueString, "'", "''")
                    'Formatierung der Daten vornehmen
                    If myDTD.DataValueObjects.ContainsKey("fkfarm") Then
                        ' For example, an fkfarm value of 12 becomes '12' when the column's source
                        ' type is String, and stays 12 for a numeric type.
                        If myDTD.DataValueObjects("fkfarm").DataType_Source.FullName = GetType(String).FullName Then
                            myfkfarm = "'" & myfkfarm & "'"
                        End If
                    End If
                    If myDTD.DataValueObjects.ContainsKey("id_bel") Then
                        If myDTD.DataValueObjects("id_bel").DataType_Source.FullName = GetType(String).FullName Then
                            myId_bel = "'" & myId_bel & "'"
                        End If
                    End If
                    'Löschcode erzeugen
                    BuildSqlCode = "DELETE FROM " & myDataTableKey & " WHERE "
                    ' mandant is keyed by idfarm, matching the filter LoadFarm_SingleDataTableKey
                    ' uses for that table.
                    If myDataTableKey = "mandant" Then
                        BuildSqlCode += "idfarm='" & myfkfarm & "'"
                    Else
                        BuildSqlCode += "fkfarm=" & myfkfarm
                    End If
                    ' id_bel is added only when the table's definition has that column. A table
                    ' without it is cleared for the whole farm.
                    If myDTD.DataValueObjects.ContainsKey("id_bel") Then
                        BuildSqlCode += " AND "
                        BuildSqlCode += "id_bel=" & myId_bel
                    End If
                    BuildSqlCode += ";"
                    If Me.myConn IsNot Nothing Then
                        Dim myOleDbCommand As New Data.OleDb.OleDbCommand(BuildSqlCode, Me.myConn)
                        ' The number of deleted rows is not used.
                        Dim myAusgabe As Integer = myOleDbCommand.ExecuteNonQuery 'Execute S-N-Q um Daten zu entfernen
                    End If
                End If 'Mandantcheck
            Catch ex As Data.OleDb.OleDbException
                ' Only OleDb errors are caught here. Any other exception rises to SaveFarm's catch
                ' and stops that save before the inserts.
                MsgBox("Tabelle " & myDataTableKey & " - Fehler: " & ex.Message)
            End Try
            Return myRückgabe
        End Function
        'Neuer Konstruktor, da die Function GetListOfAccessFiles entfällt.
        Sub New(ByVal Datenquelle As String)
            Try
                ' The field must be set before ConnectionString reads it.
                xConnStr_datasource = Datenquelle
                xOleDbConn = New OleDb.OleDbConnection(Me.ConnectionString())
                ' The connection stays open for the object's life. If Open fails, xOleDbConn is
                ' still assigned but closed, and later commands on it throw.
                xOleDbConn.Open()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        'Functions - Update Data Model -------------------------------------------------
        Private Function CreateDataTable(ByRef mySortedList As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String) As Boolean
            ' Returns True only after CREATE TABLE has run. A missing key or any OleDbException,
            ' such as an existing table, gives False, which UpdateDataModel treats as "table
            ' already present".
            Dim myRückgabe As Boolean = False
            Try
                If mySortedList.ContainsKey(myDataTableKey) Then
                    'Creste Table and set PrimaryKey
                    Dim myDataTableDefinition As myDataTableDefinition = mySortedList.Item(myDataTableKey)
                    'Spaltendefinitionen nach der Sortierung sortieren
                    Dim myColumnList As New SortedList(Of String, String) 'Key und Column.Key
                    ' Uses the same 1000 + DataColumnOrder ordering as SaveFarm, so the columns
                    ' are created in definition order.
                    For Each myDataValueObject As DataValueObject In myDataTableDefinition.DataValueObjects.Values
                        If myColumnList.ContainsKey((1000 + myDataValueObject.DataColumnOrder).ToString) = False Then
                            myColumnList.Add((1000 + myDataValueObject.DataColumnOrder).ToString, myDataValueObject.Key)
                        Else
                            'Suchen nach dem nächsten freien
                            Dim myFreeKeyFound As Boolean = False
                            Dim myIndex As Integer = 1000 + myDataValueObject.DataColumnOrder + 1
                            Do
                                If myColumnList.ContainsKey(myIndex.ToString) = False Then
                                    myColumnList.Add(myIndex.ToString, myDataValueObject.Key)
                                    myFreeKeyFound = True
                                Else
                                    myIndex += 1
                                End If
                            Loop While myFreeKeyFound = False
                        End If
                    Next
                    'Aufbau der SQL-Code-Erweiterung mit entsprechender Sortierung. Lässt sich später leichter erweitern!
                    Dim BuildSqlCode As String = "CREATE TABLE " & myDataTableKey
                    BuildSqlCode += " ("

                    'Datentyp erzeugen, bearbeiten, löschen
                    Dim myDataType As String = String.Empty
                    For Each myDataColumnKey As String In myColumnList.Keys
                        Dim myDataValueObject As DataValueObject = myDataTableDefinition.DataValueObjects.Item(myColumnList.Item(myDataColumnKey))
                        ' Maps .NET source types to Jet types: String to varchar(254), Date to
                        ' timestamp, Integer and Boolean to integer, Double to numeric. Any other
                        ' type warns and falls back to text(254).
                        Select Case myDataValueObject.DataType_Source.FullName
                            Case GetType(String).FullName
                                myDataType = "varchar(254)"
                            Case GetType(Date).FullName
                                myDataType = "timestamp"
                            Case GetType(Integer).FullName
                                myDataType = "integer"
                            Case GetType(Double).FullName
                                myDataType = "numeric"
                            Case GetType(Boolean).FullName
                                myDataType = "integer" 'boolean wird nicht als gespeichert!
                            Case Else
                                MsgBox("Unbekannter Datentyp bei der Definition der Tabelle verwendet:" & vbCrLf & _
                                " Spalte: " & myDataValueObject.Key & vbCrLf & _
                                "Datentyp: " & myDataValueObject.DataType_Source.FullName & vbCrLf & vbCrLf & _
                                "Es wird daher der Datentyp text verwendet!", MsgBoxStyle.Exclamation, "Hinweis")
                                myDataType = "text(254)"
                        End Select
                        ' Erzeugung der Spaltennamen und deren Definition.
                        BuildSqlCode += vbCrLf & myDataValueObject.Key
                        ' autoincrement takes the place of the data type, and NOT NULL may follow
                        ' it. For example, an autoincrement, not-null column id gives "id
                        ' autoincrement NOT NULL,".
                        If myDataValueObject.AutoIncrement = True Then
                            BuildSqlCode += " autoincrement" 'Autoincrement
                        Else
                            BuildSqlCode += " " & myDataType
                        End If
                        If myDataValueObject.NotNull = True Then
                            BuildSqlCode += " NOT NULL"
                        End If
                        BuildSqlCode += ","
                    Next
                    BuildSqlCode = BuildSqlCode.TrimEnd(",")
                    BuildSqlCode += ");"
                    If Me.myConn IsNot Nothing Then
                        Dim myOleDbCommand As New Data.OleDb.OleDbCommand(BuildSqlCode, Me.myConn)
                        ' DDL returns no result; ExecuteScalar is only used to run the statement.
                        Dim myReturnValue As Object = myOleDbCommand.ExecuteScalar()
                        myRückgabe = True
                    End If
                End If
            Catch ex As Data.OleDb.OleDbException
                'Datei ist vorhanden. Hier muss keine Fehlermeldung kommen!
            End Try
            Return myRückgabe
        End Function
        ''' <summary>
        ''' Adds one column using the same type mapping as CreateDataTable. Returns True when ALTER
        ''' TABLE ran and False on an OleDbException, such as a column that already exists. For
        ''' example, a String column name on kontakt gives "ALTER TABLE kontakt ADD name
        ''' varchar(254);".
        ''' </summary>
        Private Function CreateDataColumn(ByVal myDataTableKey As String, ByVal myDataColumnName As String, ByVal myDataType As Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean) As Boolean
            'Erst mal nur alle fehlenden, neuen Spalten anhängen an vorhandene Tabellen!
            Dim myRückgabe As Boolean = False
            Dim SqlSyntax As String
            Try
                'Datentyp erzeugen, bearbeiten, löschen
                SqlSyntax = "ALTER TABLE " & myDataTableKey
                Dim myDataTypeString As String = String.Empty
                Select Case myDataType.FullName
                    Case GetType(String).FullName
                        myDataTypeString = "varchar(254)"
                    Case GetType(Date).FullName
                        myDataTypeString = "timestamp"
                    Case GetType(Integer).FullName
                        myDataTypeString = "integer"
                    Case GetType(Double).FullName
                        myDataTypeString = "numeric"
                    Case GetType(Boolean).FullName
                        myDataTypeString = "integer" 'boolean wird nicht als gespeichert!
                    Case Else
                        MsgBox("Unbekannter Datentyp bei der Definition der Tabelle verwendet:" & vbCrLf & _
                        " Spalte: " & myDataColumnName & vbCrLf & _
                        "Datentyp: " & myDataType.FullName & vbCrLf & vbCrLf & _
                        "Es wird daher der Datentyp text verwendet!", MsgBoxStyle.Exclamation, "Hinweis")
                        myDataTypeString = "text(254)"
                End Select
                SqlSyntax +=
                    vbCrLf & " ADD " & myDataColumnName

                If myAutoIncrement = True Then
                    SqlSyntax += " autoincrement" 'Autoincrement
                Else
                    SqlSyntax += " " & myDataTypeString
                End If
                If myNotNull = True Then
                    SqlSyntax += " NOT NULL"
                End If
                SqlSyntax += ";"

                If Me.myConn IsNot Nothing Then
                    Dim myOleDbCommand As New Data.OleDb.OleDbCommand(SqlSyntax, Me.myConn)
                    Dim myReturnValue As Object = myOleDbCommand.ExecuteScalar()
                    myRückgabe = True
                End If
            Catch ex As Data.OleDb.OleDbException
                'Datei ist bereits vorhanden.
            End Try
            Return myRückgabe
        End Function
        ''' <summary>
        ''' Applies only the first constraint whose column list is non-empty, then leaves the loop.
        ''' Further constraints in the list are not created by this call.
        ''' </summary>
        Private Function CreateDataTableConstraint(ByVal myDataTableKey As String, ByRef myDataTableConstraints As SortedList(Of String, myDataTableConstraint)) As Boolean
            'Erzeugen von Indizes, Primärschlüsseln, Primärschlüsselverknüpfung und Ansprache
            'Defaults (autovalue, autoincrement).
            'Erst mal nur alle fehlenden, neuen Spalten anhängen an vorhandene Tabellen!
            Dim myRückgabe As Boolean = False
            Try
                For Each myDataTableConstraint As myDataTableConstraint In myDataTableConstraints.Values
                    If myDataTableConstraint.DataColumnList.ToString.Length > 0 Then
                        myRückgabe = Me.CreateDataTableConstraint(myDataTableKey, myDataTableConstraint.DataColumnList, myDataTableConstraint.IsPrimaryKey, myDataTableConstraint.IsUnique)
                        Exit For
                    End If
                Next
                'Index/Primary
            Catch ex As Data.OleDb.OleDbException
            End Try
            Return myRückgabe
        End Function
        ''' <summary>
        ''' Expects a comma-separated column list. For example, "fkfarm,id_bel" with IsPrimaryKey
        ''' gives "ALTER TABLE t ADD PRIMARY KEY (fkfarm,id_bel);". IsPrimaryKey takes precedence
        ''' over IsUnique. An existing key raises an OleDbException and returns False.
        ''' </summary>
        Private Function CreateDataTableConstraint(ByVal myDataTableKey As String, ByRef myDataColumnList As String, ByVal IsPrimaryKey As Boolean, ByVal IsUnique As Boolean) As Boolean
            'Erzeugen von Indizes, Primärschlüsselverknüpfung und Ansprache
            'Defaults (autovalue, autoincrement).
            'Erst mal nur alle fehlenden, neuen Spalten anhängen an vorhandene Tabellen!
            'CreateDataTableConstraint - Primarykey hinzufügen.
            Dim myRückgabe As Boolean = False
            Dim SqlSyntax As String
            Try
                If myDataColumnList.Length > 0 Then
                    SqlSyntax =
                        "ALTER TABLE " & myDataTableKey & " ADD "
                    If IsPrimaryKey = True Then
                        SqlSyntax += "PRIMARY KEY ("
                        ' Split keeps the items exactly as given, so any spaces around the names
                        ' stay in the SQL.
                        For Each myItem As String In Split(myDataColumnList, ",")
                            SqlSyntax +=
                                myItem & ","
                        Next
                        SqlSyntax = SqlSyntax.TrimEnd(",") & ");"
                    ElseIf IsUnique = True Then
                        SqlSyntax += "UNIQUE ("
                        For Each myItem As String In Split(myDataColumnList, ",")
                            SqlSyntax +=
                                myItem & ","
                        Next
                        SqlSyntax = SqlSyntax.TrimEnd(",") & ");"
                    End If

                    If Me.myConn IsNot Nothing Then
                        Dim myOleDbCommand As New Data.OleDb.OleDbCommand(SqlSyntax, Me.myConn)
                        Dim myReturnValue As Object = myOleDbCommand.ExecuteScalar()
                        myRückgabe = True
                    End If
                End If
            Catch ex As Data.OleDb.OleDbException
                'Datei ist bereits vorhanden.
            End Try
            Return myRückgabe
        End Function
        ''' <summary>
        ''' Order matters: the table is created first, then columns are added if it already existed,
        ''' then the primary key, then further constraints. Each step's False is read as "already
        ''' there". The summary goes to a single message box. The result is False in every path, and
        ''' an unknown key shows an empty box.
        ''' </summary>
        Friend Overrides Function UpdateDataModel(ByRef mySortedList As SortedList(Of String, myDataTableDefinition), ByVal myDataTableKey As String) As Boolean
            Dim myRückgabe As Boolean = False
            Dim myMessageText As String
            Try
                myMessageText = String.Empty

                '1 - Tabelle hinzufügen
                If mySortedList.ContainsKey(myDataTableKey) Then
                    'Create Table and set PrimaryKey
                    Dim myDataTableDefinition As myDataTableDefinition = mySortedList.Item(myDataTableKey)

                    '2 - Spalten einzeln anfügen/ändern
                    If Me.CreateDataTable(mySortedList, myDataTableKey) = False Then
                        'CreateDataColumn - Spalten hinzufügen.
                        myMessageText = "Tabelle " & myDataTableKey & " war bereits vorhanden! Es werden nun die Spalten einzeln aktualisiert!"
                        ' Counts only the columns actually added. For example, a definition with
                        ' 10 columns against a table that has 8 of them reports 2, since the other
                        ' 8 ALTER statements fail.
                        Dim myIndex As Integer = 0
                        For Each myDvo As DataValueObject In myDataTableDefinition.DataValueObjects.Values
                            If Me.CreateDataColumn(myDataTableKey, myDvo.Key, myDvo.DataType_Source, myDvo.NotNull, myDvo.AutoIncrement) = True Then
                                myIndex += 1
                            End If
                        Next
                        myMessageText += vbCrLf & "An Tabelle " & myDataTableKey & " neue Spalten angefügt: " & myIndex
                    Else
                        myMessageText += vbCrLf & "Tabelle " & myDataTableKey & " war noch nicht vorhanden und wurde neu erstellt!"
                    End If

                    '3 - Primary-Key anlegen
                    'CreateDataTableConstraint - Primarykey hinzufügen.
                    If Me.CreateDataTableConstraint(myDataTableKey, myDataTableDefinition.PrimaryKeyColumnList, True, False) Then
                        'CreateDataTableKey - Index und PrimaryKeys erzeugen
                        myMessageText += vbCrLf & "An Tabelle " & myDataTableKey & " neuen Primärschlüssel angefügt."
                    Else
                        ' False also comes back for an empty PrimaryKeyColumnList, which this
                        ' message reports as a key already present.
                        myMessageText += vbCrLf & "In Tabelle " & myDataTableKey & " ist der Primärschlüssel bereits vorhanden."
                    End If
                    ' Only the first constraint with columns is attempted; see the collection
                    ' overload.
                    If Me.CreateDataTableConstraint(myDataTableKey, myDataTableDefinition.Contraints) Then
                        'CreateDataTableKey - Index und PrimaryKeys erzeugen
                        myMessageText += vbCrLf & "An Tabelle " & myDataTableKey & " neuen Constraint angefügt."
                    Else
                        myMessageText += vbCrLf & "In Tabelle " & myDataTableKey & " sind Constraints bereits vorhanden."
                    End If
                End If
                ' One box collects the results of all steps.
                MsgBox(myMessageText, MsgBoxStyle.Information, "Hinweise")
            Catch ex As Data.OleDb.OleDbException
                MsgBox(ex.Message)

            End Try
            Return myRückgabe
        End Function
        'Functions - Access allgemein --------------------------------------------------
        Friend Sub FillDataTable(ByRef myDataTable As DataTable, ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, Optional ByVal ShowErrorMessage As Boolean = False)
            ' Replaces the shared adapter, optionally copies the source schema, clears the rows
            ' and then fills the table.
            Try
                Me.xOleDbDataAdapter = New Data.OleDb.OleDbDataAdapter(SqlString, Me.xOleDbConn)
                If ImportDataTableSchema = True Then
                    ' SchemaType.Source takes the columns and the primary key as the database
                    ' defines them, without applying table mappings.
                    Me.xOleDbDataAdapter.FillSchema(myDataTable, SchemaType.Source)
                End If
                ' Clearing first makes a repeated fill replace the rows instead of appending to
                ' them.
                myDataTable.Rows.Clear()
                Me.xOleDbDataAdapter.Fill(myDataTable)
            Catch ex As Exception
                ' Errors are hidden unless ShowErrorMessage is set. The table keeps whatever state
                ' it reached before the failure.
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                    MsgBox("DataTable: " & myDataTable.TableName & " - Fehler:" & ex.Message)
                End If
            End Try
        End Sub
        Friend Sub FillDataTable(ByRef myDataTable As DataTable, ByVal SqlString As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As SqlParamColl, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                ' SqlParameterConverter reassigns SqlString. Query errors are then handled
                ' inside the inner call, which gets the caller's ShowErrorMessage.
                Me.SqlParameterConverter(SqlString, mySqlParameterCollection)
                Me.FillDataTable(myDataTable, SqlString, ImportDataTableSchema, ShowErrorMessage)
            Catch ex As Exception
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub
        Friend Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                Me.FillDataTable(myDataTable, Me.SqlSyntaxCollection(SyntaxKey).SyntaxCode, ImportDataTableSchema, ShowErrorMessage)
            Catch ex As Exception
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub
        Friend Sub FillDataTableBySqlSyntaxCollection(ByRef myDataTable As DataTable, ByVal SyntaxKey As String, ByVal ImportDataTableSchema As Boolean, ByVal mySqlParameterCollection As SqlParamColl, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                ' Strings are immutable, so the placeholders are replaced in this local copy and
                ' the stored SyntaxCode keeps its placeholders for the next call.
                Dim mySqlStringDeepCopy As String = Me.SqlSyntaxCollection(SyntaxKey).SyntaxCode
                Me.SqlParameterConverter(mySqlStringDeepCopy, mySqlParameterCollection)
                Me.FillDataTable(myDataTable, mySqlStringDeepCopy, ImportDataTableSchema, ShowErrorMessage)
            Catch ex As Exception
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Runs on the shared connection, which must already be open. Failures are silent unless
        ''' ShowErrorMessage is set.
        ''' </summary>
        Friend Sub ExecuteNonQuery_withoutReturn(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                Dim myOleDbCommand As New Data.OleDb.OleDbCommand(SqlCode, Me.xOleDbConn)
                myOleDbCommand.ExecuteNonQuery()
            Catch ex As Exception
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
            End Try
        End Sub
        Friend Function ExecuteNonQuery(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False) As Long
            Try
                Dim myOleDbCommand As New Data.OleDb.OleDbCommand(SqlCode, Me.xOleDbConn)
                ' Returns the number of affected rows.
                Return myOleDbCommand.ExecuteNonQuery()
            Catch ex As Exception
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
                ' A failure also returns 0, so without ShowErrorMessage it cannot be told apart
                ' from a statement that touched no rows.
                Return 0
            End Try
        End Function
        Friend Function ExecuteScalar(ByVal SqlCode As String, Optional ByVal ShowErrorMessage As Boolean = False) As Object
            Try
                Dim myOleDbCommand As New Data.OleDb.OleDbCommand(SqlCode, Me.xOleDbConn)
                Return myOleDbCommand.ExecuteScalar()
            Catch ex As Exception
                If ShowErrorMessage = True Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End If
                ' Nothing is also the result of a query with no rows, so a failure looks the same
                ' to the caller.
                Return Nothing
            End Try
        End Function
        Friend Sub SqlParameterConverter(ByRef SqlSyntaxQuery As String, ByRef mySqlParameterCollection As SqlParamColl)
            Try
                For Each myKey As String In mySqlParameterCollection.Keys
                    If SqlSyntaxQuery.Contains(mySqlParameterCollection.Item(myKey).SqlIdentifier) Then
                        SqlSyntaxQuery = SqlSyntaxQuery.Replace(mySqlParameterCollection.Item(myKey).SqlIdentifier, mySqlParameterCollection.Item(myKey).ValueString)
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Left unassigned, so the function returns False.
        ''' </summary>
        Friend Overrides Function CheckDataModel() As Boolean
            Dim myRückgabe As Boolean
            'Aktuell handelt es sich um keine persistente Verbindung, daher würde eine Prüfung sehr aufwendig.
            Return myRückgabe
        End Function
    End Class
    'Verbindungsklasse zu Postgre-SQL
    Friend Class DCO_pgSQL
        Inherits DCO
        ''' <summary>
        ''' Only the display name carries a value in this class. Connect, DisConnect and LoadFarm
        ''' are empty, SaveFarm returns an empty string, and CheckDataModel and UpdateDataModel
        ''' return False.
        ''' </summary>
        Friend Shared xName_de As String = "pgSQL"
        Friend Overrides ReadOnly Property Name_de As String
            Get
                Return xName_de
            End Get
        End Property
        Friend Overrides Sub Connect()

        End Sub
        Friend Overrides Sub DisConnect()

        End Sub
        Friend Overrides Sub LoadFarm(ByRef myDS_Data As DataSet)

        End Sub
        Friend Overrides Function SaveFarm(ByRef myDS_Data As DataSet) As String
            Dim myRückgabeString As String = String.Empty
            Try
                myRückgabeString = String.Empty
            Catch ex As Exception
            End Try
            ' Always empty, so callers see this as a save that did not produce a file.
            Return myRückgabeString
        End Function
        Friend Overrides Function CheckDataModel() As Boolean
            Dim myRückgabe As Boolean
            'Aktuell handelt es sich um keine persistente Verbindung, daher würde eine Prüfung sehr aufwendig.
            Return myRückgabe
        End Function
        Friend Overrides Function UpdateDataModel(ByRef mySortedList As SortedList(Of String, myDataTableDefinition), myDataTableKey As String) As Boolean
            Dim myRückgabe As Boolean
            'Aktuell handelt es sich um keine persistente Verbindung, daher würde eine Prüfung sehr aufwendig.
            Return myRückgabe
        End Function
    End Class
End Class
