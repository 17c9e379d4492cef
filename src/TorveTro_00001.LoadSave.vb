' Loads one harvest measure into the shared DataSet myDS_Data, either from the Access connection
' or from a saved file, refreshes every tab of the form from it, and writes it back to Access or
' XML. Both load paths change myMandantNummer and myErntemassnahme_ID first and then end in
' LoadGUI_AfterLoadingData, which resets each area, applies the grid schemas from
' mySL_DataDefinition, fills the controls table by table and enables the panels. The save paths
' first call SaveData_Load_DataSet_by_GUI, so the form's current contents are copied into
' myDS_Data before a connection object writes them. The toolbar and menu handlers here only route
' to these methods and show any exception in a message box.
Imports System.Xml
Imports TorveTro.TalviRio_SQL
Imports TorveTro.myConn
Imports System.Object

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "Subs für Laden und Speichern der Produktiv-Nutzdaten"
    ''' <summary>
    ''' Loads one measure from the Access database. myDS_Data is emptied and rebuilt only once the
    ''' dialog is confirmed, so a cancelled dialog leaves the loaded data and the form as they are.
    ''' </summary>
    Private Sub LoadData_byMDBFile()
        ' Any exception from the dialog, the table rebuild or LoadFarm ends in the message box
        ' below; if it comes after the tables are cleared, myDS_Data may be left partly rebuilt
        ' while the form still shows the previous measure.
        Try
            Dim locdb As DCO_access_mdb
            Dim locDialog_LoadData As TorveTro_00007
            Dim locMandantNummer As String

            locdb = Nothing
            ' TypeOf is also False when myDataConn_MDB is Nothing. Then only the message is shown,
            ' and the loaded data and the form stay as they are.
            If TypeOf myDataConn_MDB Is DCO_access_mdb Then

                locdb = CType(myDataConn_MDB, DCO_access_mdb)

                '--- neue Methode zur Ermittlung der Massnahmen-ID
                locMandantNummer = myMandantNummer
                ' The dialog gets the current client number, measure ID and date plus the
                ' connection, parameter collection and user restrictions; its chosen client number
                ' and measure ID are read back only when it returns OK.
                locDialog_LoadData = New TorveTro_00007(locMandantNummer,
                                                           myErntemassnahme_ID,
                                                           locdb,
                                                           GetSqlParamColl,
                                                           myWorkingPathData,
                                                           UserRight,
                                                           UserName,
                                                           MandantenEinschraenkung,
                                                           myErntemassnahme_Date)

                If locDialog_LoadData.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Both fields are taken over before LoadFarm, which is called with them to
                    ' pick what to read.
                    myMandantNummer = locDialog_LoadData.DialogMandantenNummer
                    myErntemassnahme_ID = locDialog_LoadData.DialogMassnahmenId

                    '--- DataSets Löschen und initialisieren
                    With myDS_Data
                        ' Clearing Tables drops all tables with their rows, so
                        ' LoadData_DataSet_CreateDataTables_BEL must recreate the layout from
                        ' mySL_DataDefinition before LoadFarm has tables to fill.
                        .Tables.Clear()
                        .DataSetName = "LfLBEL"
                    End With

                    LoadData_DataSet_CreateDataTables_BEL(myDS_Data,
                                                          mySL_DataDefinition,
                                                          True,
                                                          True,
                                                          True)

                    ' Fills the freshly created tables for the client and measure just chosen in
                    ' the dialog.
                    locdb.LoadFarm(myDS_Data, myMandantNummer, myErntemassnahme_ID)
                Else
                    ' On cancel the method returns before Dispose and before the GUI refresh, so
                    ' myDS_Data, the IDs and all controls keep their previous state.
                    Exit Sub
                End If

                locDialog_LoadData.Dispose()

                TabControl_Kontakt.SelectedTab = TabPage_Allgemein
            Else
                MsgBox("Laden der Mandantenverwaltung nicht möglich. Keine Aktion. Es ist leider gerade keine Datenverbindung zur MDB-Datenbank verfügbar.",
                   MsgBoxStyle.Information,
                   "Hinweis")
                Exit Sub
            End If

            ' Reached only after a confirmed Access load; rebuilds all grids and fields from the
            ' new contents of myDS_Data.
            LoadGUI_AfterLoadingData()

        Catch ex As Exception
            MsgBox(ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Hinweis")

        End Try
    End Sub
    ''' <summary>
    ''' Reads a saved file through LoadData_FillDataSet_byXML, whose return value becomes
    ''' FileName_Open, then copies client number, measure ID and, when their columns exist, date and
    ''' name from the first "mandant" row into the form fields before refreshing the GUI.
    ''' </summary>
    Private Sub LoadData_byXMLFile(ByVal localXMLFilePathAndName As String)

        Try
            '--- Dateiname zurücksetzen, Wert wird in LoadData_FillDataSet_byXML() gesetzt

            FileName_Open = LoadData_FillDataSet_byXML(localXMLFilePathAndName)

            Dim r As DataRow
            Dim locMandantNr As String
            Dim locErntemassnahme_ID As Integer
            Dim locErntemassnahme_Date As Date

            '--- Folgende Felder lesen, da notwendige Daten aus diesen Tabellen geladen werden!
            For Each r In myDS_Data.Tables("mandant").Rows

                '--- Nutzdaten 
                locMandantNr = r.Item("idfarm").ToString

                ' The client number is taken over before the ID is parsed, so a failing ID still
                ' leaves myMandantNummer changed while the ID and the form stay as before.
                myMandantNummer = locMandantNr

                ' String_To_Integer reports success and writes the value into
                ' locErntemassnahme_ID; on failure the method returns before
                ' LoadGUI_AfterLoadingData, so the form is not refreshed from the file just read.
                If myData.Parser.String_To_Integer(r.Item("id_bel").ToString, locErntemassnahme_ID) Then
                    myErntemassnahme_ID = locErntemassnahme_ID
                Else
                    MsgBox("Fehler beim Lesen der Massnahmen-ID. Abbruch!", MsgBoxStyle.Exclamation, "Achtung")
                    Exit Sub
                End If

                ' A missing "date_bel" column silently keeps the current date; a null or
                ' unparsable value only shows a message, after which the loop goes on and the
                ' previous date stays.
                If r.Table.Columns.Contains("date_bel") Then
                    If Not r.IsNull("date_bel") Then
                        If myData.Parser.String_To_Date(r.Item("date_bel").ToString, locErntemassnahme_Date) Then
                            myErntemassnahme_Date = locErntemassnahme_Date
                        Else
                            MsgBox("Fehler beim Lesen des Massnahmendatums. Abbruch!", MsgBoxStyle.Exclamation, "Achtung")
                        End If
                    Else
                        MsgBox("Fehler beim Lesen des Massnahmendatums. Abbruch!", MsgBoxStyle.Exclamation, "Achtung")
                    End If
                End If

                ' Same handling as the date: no column keeps the current name, a null value only
                ' shows a message and loading continues.
                If r.Table.Columns.Contains("name_bel") Then
                    If Not r.IsNull("name_bel") Then
                        myErntemassnahme_Name = r.Item("name_bel").ToString
                    Else
                        MsgBox("Fehler beim Lesen der Massnahmen-Bezeichnung. Abbruch!", MsgBoxStyle.Exclamation, "Achtung")
                    End If
                End If


                '--- Eind der Methode... aktuell nur der 1. Datenssaz wird eingelesen
                Exit For
            Next

            ' Also reached when "mandant" has no rows; then the IDs, date and name keep their
            ' former values while the grids show the loaded file.
            LoadGUI_AfterLoadingData()
        Catch ex As Exception
            ' A missing "mandant" table makes the row loop fail with a null reference and ends
            ' here, without a GUI refresh.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Shared final step of both load paths; the order is reset, then grid schemas, then filling
    ''' each table, then enabling the panels, and any exception stops the remaining steps with the
    ''' panels left in their previous state.
    ''' </summary>
    Private Sub LoadGUI_AfterLoadingData()
        Try
            '--- GUI aktivieren und zurücksetzen
            GuiSetStart_Produkt()
            GuiSetStart_Maschine()
            GuiSetStart_Kontakt()
            GuiSetStart_Flurstuecke()
            GuiSetStart_Ergaenzungsdaten()
            GuiSetStart_Lagereingang()
            GuiSetStart_MaschinenEinsatz()

            '--- SortedList mit Schemainformationen füllen, diese bestimmen die Formatierung im DGV
            TorveTro.myData.functions.Load_DGV_Schema(mySL_DataDefinition, "maschine", myDS_List, myDS_Data, DataGridView_Maschinen)
            ' All five grid schemas are applied before any Fill_GUI_by_DataSet call, so every grid
            ' has its columns set up from mySL_DataDefinition when its rows arrive.
            TorveTro.myData.functions.Load_DGV_Schema(mySL_DataDefinition, "produkt", myDS_List, myDS_Data, DataGridView_Produkt)
            TorveTro.myData.functions.Load_DGV_Schema(mySL_DataDefinition, "kontakt", myDS_List, myDS_Data, DataGridView_Kontakt)
            TorveTro.myData.functions.Load_DGV_Schema(mySL_DataDefinition, "lagereingang", myDS_List, myDS_Data, DataGridView_Lagereingang)
            TorveTro.myData.functions.Load_DGV_Schema(mySL_DataDefinition, "maschineneinsatz", myDS_List, myDS_Data, DataGridView_MaschinenEinsatz)

            '--- neu für BriteLor-Version
            GuiSetStart_Allgemein()
            ' Each Fill_GUI_by_DataSet call below is preceded by a reset of the same area, either
            ' a GuiSetStart call or Rows.Clear, so values from the previously loaded measure are
            ' not mixed with the new ones.
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "mandant")

            GuiSetStart_Ergaenzungsdaten()
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "ergaenzungsdaten")

            '--- Lagereingang muss geleert werden, auf alte Daten kann bei Datum sonst nicht geprüft werden
            DataGridView_Lagereingang.Rows.Clear()
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "lagereingang")

            '--- DGV MaschineneinsatzLager muss geleert werden, auf alte Daten kann bei Datum sonst nicht geprüft werden
            DataGridView_MaschinenEinsatz.Rows.Clear()
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "maschineneinsatz")

            ' Like the two grids above, each remaining grid is emptied right before its table is
            ' filled.
            DataGridView_Maschinen.Rows.Clear()
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "maschine")

            DataGridView_Produkt.Rows.Clear()
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "produkt")

            DataGridView_Kontakt.Rows.Clear()
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "kontakt")


            '--- ErnteMassnahme, Datum ...
            GuiSetStart_Bearbeitungsstatus()
            ' The table name "bearbeitungstatus" is spelled the same way in SaveData_byMDBFile;
            ' both places must use the name the DataSet actually holds.
            TorveTro.myData.functions.Fill_GUI_by_DataSet(mySL_DataDefinition, myDS_Data, "bearbeitungstatus")


            '--- Formular freigeben        
            TabControl_Kontakt.Enabled = True
            ' Within this class the panels are enabled and shown only here, so a load path that
            ' returns before calling this method leaves the form locked.
            TableLayoutPanel_Allgemein.Enabled = True
            TableLayoutPanel_Allgemein.Visible = True
            TableLayoutPanel_Lagereingang.Enabled = True
            TableLayoutPanel_Lagereingang.Visible = True
            TableLayoutPanel_Tab_MaschinenEinsatz.Enabled = True
            TableLayoutPanel_Tab_MaschinenEinsatz.Visible = True
            TableLayoutPanel_Maschine.Enabled = True
            TableLayoutPanel_Maschine.Visible = True
            TableLayoutPanel_Lieferant.Enabled = True
            TableLayoutPanel_Lieferant.Visible = True
            TableLayoutPanel_Produkt.Enabled = True
            TableLayoutPanel_Produkt.Visible = True
            TableLayoutPanel_Tab_Ergaenzungsdaten.Enabled = True
            TableLayoutPanel_Tab_Ergaenzungsdaten.Visible = True

            ' The "autokey" column visibility is reapplied to all five grids after every load, so
            ' it follows the checked state of the view menu item.
            Aktion_DGV_Column_Visibility(DataGridView_Kontakt, "autokey", ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(DataGridView_Maschinen, "autokey", ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(DataGridView_Produkt, "autokey", ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(DataGridView_MaschinenEinsatz, "autokey", ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(DataGridView_Lagereingang, "autokey", ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)

        Catch ex As Exception
            MsgBox(ex.Message,
                   MsgBoxStyle.Exclamation,
                   "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Routes loading from the pgSQL connection to LoadData_bypgSQL and shows any exception it
    ''' throws.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Laden_pgSQL_Click(sender As Object, e As EventArgs)
        Try

            LoadData_bypgSQL()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub


    ''' <summary>
    ''' Saves to Access with the current measure ID as argument.
    ''' </summary>
    Private Sub Eventhandler_ToolStripSplitButton_Speichern_MDB_ButtonClick(sender As Object, e As EventArgs)

        Try
            SaveData_byMDBFile(myErntemassnahme_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Speichern_pgSQL_ButtonClick(sender As Object, e As EventArgs)

        Try
            SaveData_bypgSQL()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Laden_XML_ButtonClick(sender As Object, e As EventArgs)
        '--- kurzfristig als Filedialog implementiert, 2014-12-20, 
        Try
            Dim locDialog_OpenXmlInputFile As System.Windows.Forms.OpenFileDialog
            Dim locDirectoryPath As String = String.Empty

            ' A Nothing working path throws here and ends in the message box; an empty one falls
            ' back to the desktop.
            If myWorkingPathData.Length > 0 Then
                locDirectoryPath = myWorkingPathData
            Else
                locDirectoryPath = My.Computer.FileSystem.SpecialDirectories.Desktop
            End If

            ' Only one existing file with the ".britelor" extension can be chosen; the read-only
            ' box is shown and starts checked.
            locDialog_OpenXmlInputFile = New System.Windows.Forms.OpenFileDialog()

            With locDialog_OpenXmlInputFile
                .Multiselect = False
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "britelor"
                .Filter = "BZA Biogas (*.britelor)|*.britelor"
                .InitialDirectory = locDirectoryPath
                .ReadOnlyChecked = True
                .ShowReadOnly = True
            End With

            ' On cancel no load happens and the dialog is disposed below.
            If locDialog_OpenXmlInputFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                If locDialog_OpenXmlInputFile.FileName.Length > 0 Then
                    LoadData_byXMLFile(locDialog_OpenXmlInputFile.FileName)
                Else
                    Exit Sub
                End If
            End If
            locDialog_OpenXmlInputFile.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads three list tables of myDS_List from XML files in the list folder; each call passes
    ''' the target table, the file path, two table names and the list-file encryption setting.
    ''' </summary>
    Private Sub Eventhandler_ToolStripMenuItem_LoadList_Substrat_Click(sender As Object, e As EventArgs)
        Try
            Dim locBooUseMyProjectPath As Boolean = True

            ' Example: startup path "C:\App" and myWorkingPathList "list" give "C:\App\list\" on
            ' Windows; the trailing separator lets the file names be appended directly.
            Dim locPath As String = GetApplicationStartupPath() & System.IO.Path.DirectorySeparatorChar & myWorkingPathList & System.IO.Path.DirectorySeparatorChar

            TorveTro.myData.functions.Load_DataTable_byFile(mySL_DataDefinition,
                                                               myDS_List.Tables("list_substrat"),
                                                               locPath & "lflbel_list_substrat.xml",
                                                               "lflbja_list_substrat",
                                                               "list_substrat",
                                                               locBooUseMyProjectPath,
                                                               myListFileEncryption)

            TorveTro.myData.functions.Load_DataTable_byFile(mySL_DataDefinition,
                                                               myDS_List.Tables("list_kostenart"),
                                                               locPath & "lflbel_list_ka.xml",
                                                               "lflbja_list_kostenleistungen",
                                                               "list_kostenart",
                                                               locBooUseMyProjectPath,
                                                               myListFileEncryption)

            TorveTro.myData.functions.Load_DataTable_byFile(mySL_DataDefinition,
                                                               myDS_List.Tables("list_kostenart_e1"),
                                                               locPath & "lflbel_list_ka_gr.xml",
                                                               "lflbja_list_kostenleistungen_gr",
                                                               "list_kostenart_e1",
                                                               locBooUseMyProjectPath,
                                                               myListFileEncryption)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripMenuItemn_SaveConfiguration_Click(sender As Object, e As EventArgs)
        Try
            ' The configuration is always written next to the program as "talvirio_config.xml",
            ' replacing whatever the save routine finds there.
            Save_Configuration(GetApplicationStartupPath() & System.IO.Path.DirectorySeparatorChar & "talvirio_config.xml")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Speichern_XML_ButtonClick(sender As Object, e As EventArgs)
        Try
            ' Example: client "12345" with date 2015-03-01 and working path "D:\Daten" gives
            ' "D:\Daten\LfLBEL_12345_20150301.britelor".
            Dim loc_XML_PathAndFileName As String = GetPathAndFileName_Data(myMandantNummer, myErntemassnahme_Date)

            SaveData_byXMLFile(loc_XML_PathAndFileName, myMandantNummer, myErntemassnahme_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripMenuItem_XML_Folgejahr_Click(sender As Object, e As EventArgs)
        Try
            ' The start date of the following business year is asked first; then the measure is
            ' set up as a new one that keeps the master data, and saved under that date.
            Dim xFrmDatum As New TorveTro_00005
            ' The old ID is kept so the check below can tell whether the new-measure step really
            ' created a new measure.
            Dim xErntemassnahme_ID As Integer = myErntemassnahme_ID
            If xFrmDatum.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Eventhandler_ToolStripButton_Mandant_NeueMassnahme_StammdatenUebernehmen_Click(sender, e)
                ' Cancel in the measure dialog keeps the old ID; then nothing is saved.
                If myErntemassnahme_ID <> xErntemassnahme_ID Then
                    ' SelectionStart is the first selected day; the date is set only after the new
                    ' measure exists, so the file name below carries the new year's start.
                    myErntemassnahme_Date = xFrmDatum.MonthCalendar1.SelectionStart
                    ' The form contents are copied into myDS_Data first; SaveFarm writes only what
                    ' the DataSet holds.
                    SaveData_Load_DataSet_by_GUI()
                    ' The cast throws if myDataConn_XML is not a DCO_xmlfile; that exception ends
                    ' in the message box below and nothing is written.
                    CType(myDataConn_XML, DCO_xmlfile).SaveFarm(myDS_Data, myWorkingPathData & System.IO.Path.DirectorySeparatorChar, GetFileName_Data(myMandantNummer, myErntemassnahme_Date))
                End If
            End If
            xFrmDatum.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripMenuItem_MDB_Daten_Folgejahr_Speichern_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Returns only the bare file name; the directory is added by GetPathAndFileName_Data or by the
    ''' caller, and String.Empty comes back only after an exception.
    ''' </summary>
    Private Function GetFileName_Data(ByVal localMandantNr As String, ByVal localJahrStartdatum As Date) As String
        GetFileName_Data = String.Empty
        Try
            ' Example: client "12345" with date 2015-03-01 gives "LfLBEL_12345_20150301.britelor".
            ' Only the day counts, so two measures of one client on the same date share a name.
            GetFileName_Data = "LfLBEL_" & localMandantNr & "_" & Format(localJahrStartdatum, "yyyyMMdd") & ".britelor"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
    ''' <summary>
    ''' Uses the working data path, or the desktop when that path is empty, and joins it with a
    ''' literal backslash rather than DirectorySeparatorChar.
    ''' </summary>
    Private Function GetPathAndFileName_Data(ByVal localMandantNr As String, ByVal localJahrStartdatum As Date) As String
        GetPathAndFileName_Data = String.Empty
        Try
            Dim locFilename As String = GetFileName_Data(localMandantNr, localJahrStartdatum)
            Dim locPathAndFilename As String = String.Empty

            If myWorkingPathData.Length > 0 Then
                locPathAndFilename = myWorkingPathData & "\" & locFilename
            Else
                locPathAndFilename = My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & locFilename
            End If
            GetPathAndFileName_Data = locPathAndFilename
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
    Private Sub SaveData_bypgSQL()
        Try
            MsgBox("Noch nicht implementiert", MsgBoxStyle.Information, "Hinweis")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the client number, copies the form into myDS_Data and writes the tables one by one,
    ''' starting with "mandant" and then the detail tables.
    ''' </summary>
    Private Sub SaveData_byMDBFile(ByVal IndividuelleMassnahmenId As Integer)
        Try
            Dim locdb As DCO_access_mdb

            ' A rejected client number ends the method before anything is copied or written.
            If Not TorveTro.myData.functions.Check_MandantenNr(xMandantNummer, MandantenEinschraenkung, True) Then Exit Sub

            ' Without an Access connection the method does nothing and, unlike the load path,
            ' shows no message.
            If TypeOf myDataConn_MDB Is DCO_access_mdb Then
                SaveData_Load_DataSet_by_GUI()

                locdb = CType(myDataConn_MDB, DCO_access_mdb)

                ' Each SaveFarm call writes one table of myDS_Data by name; an exception stops the
                ' remaining calls, so earlier tables may already be saved while later ones are
                ' not.
                locdb.SaveFarm("mandant",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)

                '--- Lagereingang
                locdb.SaveFarm("lagereingang",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)
                '--- Maschineneinsatz
                locdb.SaveFarm("maschineneinsatz",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)


                locdb.SaveFarm("bearbeitungstatus",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)
                '--- Maschine
                locdb.SaveFarm("maschine",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)
                '--- Produkt
                locdb.SaveFarm("produkt",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)
                '--- Kontakt
                locdb.SaveFarm("kontakt",
                               myDS_Data,
                               mySL_DataDefinition,
                               GetSqlParamColl,
                               True)
                locdb = Nothing

                ' Shown only when all seven SaveFarm calls returned without an exception.
                MsgBox("Daten erfolgreich in der MDB-Datei gespeichert!",
                    MsgBoxStyle.Information,
                    "Hinweis")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the form into myDS_Data and then picks the save call by the Name_de of
    ''' myDataConn_XML; the result is the string SaveFarm returns, or String.Empty for an unknown
    ''' type or an exception.
    ''' </summary>
    Private Function SaveData_byXMLFile(ByVal myPathAndFileName As String, ByVal localMandantNr As String, ByVal IndividuelleMassnahmenId As Integer) As String
        SaveData_byXMLFile = String.Empty
        Try
            SaveData_Load_DataSet_by_GUI()

            Select Case myDataConn_XML.Name_de
                Case DCO_xmlfile.xName_de
                    ' The file connection saves into xWorkingPath_Data with an empty file name and
                    ' returns a string that is checked below.
                    SaveData_byXMLFile = CType(myDataConn_XML, DCO_xmlfile).SaveFarm(myDS_Data, xWorkingPath_Data, String.Empty)
                    ' An empty result counts as not saved, so no success message appears.
                    If SaveData_byXMLFile.Length > 0 Then
                        MsgBox("Daten erfolgreich in der XML-Datei gespeichert!",
                               MsgBoxStyle.Information,
                               "Hinweis")
                    End If
                Case DCO_access_mdb.xName_de
                    SaveData_byXMLFile = myDataConn_XML.SaveFarm(myDS_Data)

                Case DCO_pgSQL.xName_de
                    SaveData_byXMLFile = myDataConn_XML.SaveFarm(myDS_Data)

                Case Else
                    MsgBox("Unbekannter DataConnTyp! Aktion abgebrochen!",
                           MsgBoxStyle.Exclamation,
                           "Hinweis")
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Builds one "mandant" row from the single values passed in and writes the whole DataSet as
    ''' XML to the given path; the path is returned on success, String.Empty otherwise.
    ''' </summary>
    Private Function SaveData_byXMLFile(ByVal myPathAndFileName As String, ByVal localMandantNr As String, ByVal localJahrStartdatum As Date,
                                        ByVal yBGA_Firma As String, ByVal yBGA_Strasse_Hausnummer As String, ByVal yBGA_PLZ As String, ByVal yBGA_Ort As String, ByVal yBGA_Telefon As String, ByVal yBGA_Fax As String,
                                        ByVal yKontakt_Firma As String, ByVal yKontakt_Vorname As String, ByVal yKontakt_Nachname As String, ByVal yKontakt_Strasse_Hausnr As String, ByVal yKontakt_PLZ As String, ByVal yKontakt_Ort As String, ByVal yKontakt_Tel As String, ByVal yKontakt_Fax As String, ByVal yKontakt_Mobil As String,
                                        ByVal yAnmerkung As String, ByVal yUeberschusseinspeisung As Boolean, ByVal yErstinbetriebnahme As Date) As String
        SaveData_byXMLFile = String.Empty
        Try
            Dim locDT As System.Data.DataTable
            Dim SL_tr As SortedList(Of String, Object)
            Dim locBoo As Boolean
            Dim locStr_Jahrstart As String
            Dim locStr As String

            ' The "mandant" table is made sure to exist before the client check, so it is added
            ' even when the check then fails.
            TorveTro.myData.functions.Add_DataTable(mySL_DataDefinition, "mandant", myDS_Data, True, False, True)

            ' A rejected client number returns String.Empty without writing a file.
            If Not TorveTro.myData.functions.Check_MandantenNr(localMandantNr, MandantenEinschraenkung, True) Then Exit Function

            locDT = myDS_Data.Tables("mandant")

            SL_tr = New SortedList(Of String, Object)

            ' Each key is added exactly once; SortedList.Add throws on a duplicate key, which
            ' would end in the message box below.
            With SL_tr
                .Clear()
                .Add("idfarm", localMandantNr)

                locStr_Jahrstart = String.Empty
                TorveTro.myData.Parser.Date_To_String(localJahrStartdatum, locStr_Jahrstart)
                .Add("bilanzjahrstartdatum", locStr_Jahrstart)

                .Add("bga_firma", yBGA_Firma)
                .Add("bga_strasse_hausnummer", yBGA_Strasse_Hausnummer)
                .Add("bga_plz", yBGA_PLZ)
                .Add("bga_ort", yBGA_Ort)
                .Add("bga_telefon", yBGA_Telefon)
                .Add("bga_fax", yBGA_Fax)

                .Add("kontakt_firma", yKontakt_Firma)
                .Add("kontakt_vorname", yKontakt_Vorname)
                .Add("kontakt_nachname", yKontakt_Nachname)
                .Add("kontakt_strasse_hausnummer", yKontakt_Strasse_Hausnr)
                .Add("kontakt_plz", yKontakt_PLZ)
                .Add("kontakt_ort", yKontakt_Ort)
                .Add("kontakt_tel", yKontakt_Tel)
                .Add("kontakt_fax", yKontakt_Fax)
                .Add("kontakt_mobil", yKontakt_Mobil)
                .Add("anmerkung", yAnmerkung)

                locBoo = False
                TorveTro.myData.Parser.Bool_To_String(yUeberschusseinspeisung, locBoo)
                .Add("ueberschusseinspeisung", locBoo)


                locStr = String.Empty
                TorveTro.myData.Parser.Date_To_String(yErstinbetriebnahme, locStr)
                .Add("erstinbetriebnahme", locStr)

            End With

            ' The collected values go into the "mandant" table as a single row through
            ' Fill_DataTable_by_IndividualList_OneRow.
            TorveTro.myData.functions.Fill_DataTable_by_IndividualList_OneRow(locDT, SL_tr)

            '--- Datei überschreiben
            If My.Computer.FileSystem.FileExists(myPathAndFileName) Then
                ' The old file is deleted before writing, so if WriteXml then fails, the old file
                ' is gone and String.Empty is returned.
                My.Computer.FileSystem.DeleteFile(myPathAndFileName)
            End If

            ' WriteXml with a path writes the data of every table in myDS_Data, not only
            ' "mandant", and writes no schema.
            myDS_Data.WriteXml(myPathAndFileName)

            SaveData_byXMLFile = myPathAndFileName

            MsgBox("Daten erfolgreich in Datei gespeichert! Dateiname: " & vbNewLine & vbNewLine & myPathAndFileName,
                        MsgBoxStyle.Information,
                        "Hinweis")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#End Region

End Class
