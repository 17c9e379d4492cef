' Startup logic for the main form: the Load handler runs the environment start, stops early if
' ExitApplication is set, and otherwise loads server notices, configuration, allowed data
' connections and the help texts. It then wires shared event handlers to the toolbar, menu, grid,
' text-box and tab-page controls and adds the database handlers that the parsed UserRight allows.
' It ends by starting a one-second timer whose Tick goes to Eventhandler_TimerProcessor.
' AnwendungBeenden is the single place that closes the form and shows any close error as a notice.
#Region "Options"
Option Explicit On
Option Strict On
Option Infer On
#End Region 'Options

#Region "Imports"
#End Region 'Imports

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closes the form; any exception raised while closing, including one thrown by closing
    ''' handlers, is shown in a "Hinweis" message box instead of propagating to the caller.
    ''' </summary>
    Private Sub AnwendungBeenden()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: environment start first, then configuration, then data connections that
    ''' depend on it, then handler wiring, and the timer last. Any exception anywhere in this
    ''' sequence jumps to the single catch at the end, so later steps, including the timer, are
    ''' skipped and only a message box is shown.
    ''' </summary>
    Private Sub TorveTro_00001_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            '  Start of environment
            Me.LoadGUI_Start()

            ' When ExitApplication is True after LoadGUI_Start, Load returns at once; no files are
            ' read, no handlers are attached and the timer is never started.
            If ExitApplication = True Then
                Exit Sub
            End If

            If ExitApplication = False Then
                ' The notice button is shown and enabled only when lflbel_servermessage.xml beside the
                ' program holds messages; otherwise it stays hidden and disabled.
                TalviRio_ServerMessage.Load_ServerMessages(GetApplicationStartupPath & System.IO.Path.DirectorySeparatorChar & TorveTro_data.myFileKeys.BEL_ServerMessage, xSL_ServerMessage)
                ' Enabled and Visible use the same test, so the button is never visible but
                ' disabled, or the reverse; with 3 loaded messages both are True, with 0 both are
                ' False.
                With ToolStripSplitButton_Hinweis
                    .Enabled = xSL_ServerMessage.Count > 0
                    .Visible = xSL_ServerMessage.Count > 0
                End With
                Me.WindowState = FormWindowState.Maximized

                ' GetVersionCurrent_Application is formatted as a date, so the version label reads
                ' "V" followed by year, month and day with dashes, not a dotted version number.
                ToolStripStatusLabel_Version.Text = "V" & Format(GetVersionCurrent_Application, "yyyy-MM-dd")
                ' The start year is fixed in the text and the end year comes from the system
                ' clock, so the range advances on its own each year.
                ToolStripStatusLabel_Copyright.Text = "© 2009-" & Now.Year.ToString & ": Hans Beispiel, BriteLor-Agrarökonomie"


                ' Must run before the three connection checks below, which read
                ' myDataConn_ListOfAllowed and the configuration values used by
                ' Load_DataConnection_TorveTro.
                Me.Load_Configuration()

                ' Each connection type is loaded only when its German name appears in the allowed
                ' list; a type not listed keeps whatever value its SetDataConn property already
                ' had, so any mix of XML, Access and PostgreSQL can be active.
                If myDataConn_ListOfAllowed.Contains(myConn.DCO_xmlfile.xName_de) Then
                    SetDataConn_XML = Me.Load_DataConnection_TorveTro(myConn.DCO_xmlfile.xName_de)
                End If
                If myDataConn_ListOfAllowed.Contains(myConn.DCO_access_mdb.xName_de) Then
                    SetDataConn_MDB = Me.Load_DataConnection_TorveTro(myConn.DCO_access_mdb.xName_de)
                End If
                If myDataConn_ListOfAllowed.Contains(myConn.DCO_pgSQL.xName_de) Then
                    SetDataConn_pgSQL = Me.Load_DataConnection_TorveTro(myConn.DCO_pgSQL.xName_de)
                End If

                ' All three data-source labels share one flag, so they are shown or hidden
                ' together, never singly.
                ToolStripStatusLabel_DataSourceType_Datei.Visible = xGUI_DataSourceAnzeige_IsVisible
                ToolStripStatusLabel_DataSourceType_MDB.Visible = xGUI_DataSourceAnzeige_IsVisible
                ToolStripStatusLabel_DataSourceType_pgSQL.Visible = xGUI_DataSourceAnzeige_IsVisible

                ' Starts with no open file name; later save and load handlers that read
                ' FileName_Open see an empty string until a file is chosen.
                Me.FileName_Open = String.Empty

                Dim myApplicationPath As String
                Dim myFolderOfLists As String

                ' True is passed as the encryption flag to the list loader, together with
                ' myListFileEncryption, so the help list file is read as encrypted data.
                Dim xFiledataEncryption As Boolean = True
                myApplicationPath = Me.GetApplicationStartupPath
                myFolderOfLists = myApplicationPath & System.IO.Path.DirectorySeparatorChar & "Listen"
                If My.Computer.FileSystem.DirectoryExists(myFolderOfLists) = True Then
                Else
                End If
                xFiledataEncryption = True
                myApplicationPath = Me.GetApplicationStartupPath
                myFolderOfLists = myApplicationPath & System.IO.Path.DirectorySeparatorChar & "Listen"
                ' Help texts load only when the "Listen" folder exists beside the program; if it
                ' is missing, myDS_Help gets no "list_help" table and the load goes on without
                ' help texts.
                If My.Computer.FileSystem.DirectoryExists(myFolderOfLists) = True Then

                    ' Hilfe-Standardtexte für Datenstruktur laden
                    Call myData.functions.Add_DataTable(Me.mySL_DataDefinition, "list_help", Me.myDS_Help, True, False, True)
                    ' Add_DataTable must come first: looking up Tables("list_help") by a name that
                    ' is not in the collection yields Nothing, so reversing the two calls would
                    ' hand the loader no table.
                    Call myData.functions.Load_DataTable_byFile(Me.mySL_DataDefinition, Me.myDS_Help.Tables("list_help"), myFolderOfLists & "\lflbja_help.xml", "lflbja_help", "list_help", xFiledataEncryption, Me.myListFileEncryption)


                Else
                End If

                ' Vorbereitung der TextBoxen 
                AddHandler TextBox_Tab_Ergaenzungsdaten.Click, AddressOf Eventhandler_TextBox_Tab_Click
                ' All seven tab text boxes share one click handler, which receives the clicked box
                ' as sender.
                AddHandler TextBox_Tab_Allgemein.Click, AddressOf Eventhandler_TextBox_Tab_Click
                AddHandler TextBox_Tab_Lagereingang.Click, AddressOf Eventhandler_TextBox_Tab_Click
                AddHandler TextBox_Tab_MaschinenEinsatz.Click, AddressOf Eventhandler_TextBox_Tab_Click
                AddHandler TextBox_Tab_Produkte.Click, AddressOf Eventhandler_TextBox_Tab_Click
                AddHandler TextBox_Tab_Maschine.Click, AddressOf Eventhandler_TextBox_Tab_Click
                AddHandler TextBox_Tab_Flurstueck.Click, AddressOf Eventhandler_TextBox_Tab_Click

                ' your own definitions
                AddHandler ToolStripButton_Mandant_Berichte.Click, AddressOf Eventhandler_ToolStripButton_Mandant_Berichte_Click
                AddHandler ToolStripSplitButton_Mandant_NeueMassnahme.ButtonClick, AddressOf Eventhandler_ToolStripButton_Mandant_NeueMassnahme_Click
                AddHandler ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Click, AddressOf Eventhandler_ToolStripButton_Mandant_NeueMassnahme_StammdatenUebernehmen_Click
                AddHandler ToolStripMenuItem_Codierung_Definition.Click, AddressOf Eventhandler_ToolStripButton_Codierung_Definition_Click
                AddHandler ToolStripMenuItem_Codierung_WS_Zuordnen.Click, AddressOf Eventhandler_ToolStripMenuItem_WS_zuordnen_Click
                AddHandler ToolStripButton_Handbuch.Click, AddressOf Eventhandler_ToolStripButton_Handbuch_Click
                ' addressof Dateimenü  
                AddHandler ToolStripSplitButton_Import.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Import_ButtonClick
                AddHandler ToolStripMenuItem_Import_Wiegedaten.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Wiegedaten_Click
                AddHandler ToolStripMenuItem_Import_Kontakt.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Kontakt_Click
                AddHandler ToolStripMenuItem_ImportMaschinen.Click, AddressOf Eventhandler_ToolStripMenuItem_ImportMaschinen_Click
                ' Toolstripbuttons
                AddHandler ToolStripButton_Wiegeschein_Import.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Wiegedaten_Click
                AddHandler ToolStripButton_Wiegeschein_Verbuchen.Click, AddressOf Eventhandler_ToolStripMenuItem_WS_zuordnen_Click
                AddHandler ToolStripButton_Maschine_Import.Click, AddressOf Eventhandler_ToolStripMenuItem_ImportMaschinen_Click
                AddHandler ToolStripButton_Kontakt_Import.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Kontakt_Click

                ' Each grid has its own export handler, one per data tab.
                AddHandler ToolStripButton_Kontakt_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Kontakt_Export_DGV_Click
                AddHandler ToolStripButton_Lagereingang_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Lagereingang_Export_DGV_Click
                AddHandler ToolStripButton_Maschine_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Maschine_Export_DGV_Click
                AddHandler ToolStripButton_Produkt_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Produkt_Export_DGV_Click
                AddHandler ToolStripButton_Maschineneinsatz_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Maschineneinsatz_Export_DGV_Click

                ' Posting net storage receipts has its own button handler, separate from the
                ' export and edit buttons.
                AddHandler ToolStripButton_Lagereingang_Netto_verbuchen.Click, AddressOf Eventhandler_ToolStripButton_Lagereingang_Netto_verbuchen_Click

                ' Abfangung der möglicherweise fehlerhaften Eingabe
                AddHandler DataGridView_MaschinenEinsatz.DataError, AddressOf Eventhandler_Error_DGV_DataError
                AddHandler DataGridView_Lagereingang.DataError, AddressOf Eventhandler_Error_DGV_DataError
                AddHandler DataGridView_Kontakt.DataError, AddressOf Eventhandler_Error_DGV_DataError
                AddHandler DataGridView_Maschinen.DataError, AddressOf Eventhandler_Error_DGV_DataError
                AddHandler DataGridView_Produkt.DataError, AddressOf Eventhandler_Error_DGV_DataError
                ' CellValidating fires before a cell edit is committed, so the shared handler can
                ' reject input in any of the five grids before it reaches the bound data.
                AddHandler DataGridView_MaschinenEinsatz.CellValidating, AddressOf Eventhandler_Validating_DGVCell
                AddHandler DataGridView_Lagereingang.CellValidating, AddressOf Eventhandler_Validating_DGVCell
                AddHandler DataGridView_Kontakt.CellValidating, AddressOf Eventhandler_Validating_DGVCell
                AddHandler DataGridView_Maschinen.CellValidating, AddressOf Eventhandler_Validating_DGVCell
                AddHandler DataGridView_Produkt.CellValidating, AddressOf Eventhandler_Validating_DGVCell
                ' HelpRequested is raised on F1, letting one handler give cell help in every grid.
                AddHandler DataGridView_MaschinenEinsatz.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
                AddHandler DataGridView_Lagereingang.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
                AddHandler DataGridView_Kontakt.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
                AddHandler DataGridView_Maschinen.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
                AddHandler DataGridView_Produkt.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell

                ' Both split buttons react only to their button part here; their dropdown items
                ' need their own handlers.
                AddHandler ToolStripSplitButton_Codierung_Fernbedienung.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Codierung_Fernbedienung_ButtonClick
                AddHandler ToolStripSplitButton_Ansicht.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Ansicht_ButtonClick

                ' Tab Maschinen Seite Bearbeiten
                AddHandler ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Ergaenzungsdaten_Bearbeitung_Click
                ' Each tab's edit button gets its own handler, so switching a tab into edit mode
                ' does not affect the others.
                AddHandler ToolStripButton_Tab_Allgemein_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Allgemein_Bearbeitung_Click
                AddHandler ToolStripButton_Tab_Lagereingang_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lagereingang_Bearbeitung_Click
                AddHandler ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_maschineneinsatz_Bearbeitung_Click
                AddHandler ToolStripButton_Tab_Maschinen_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Maschine_Bearbeitung_Click
                AddHandler ToolStripButton_Tab_Produkt_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Produkt_Bearbeitung_Click
                AddHandler ToolStripButton_Tab_Kontakt_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Flurstueck_Bearbeitung_Click

                ' The "new" and "remove" buttons are wired per tab in the same way as the edit
                ' buttons above.
                AddHandler ToolStripButton_Tab_Lagereingang_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lagereingang_Neu_Click
                AddHandler ToolStripButton_Tab_MaschinenEinsatz_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_MaschinenEinsatz_Neu_Click
                AddHandler ToolStripButton_Tab_Maschinen_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Maschine_Neu_Click
                AddHandler ToolStripButton_Tab_Produkt_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Produkt_Neu_Click
                AddHandler ToolStripButton_Tab_Kontakt_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Kontakt_Neu_Click

                AddHandler ToolStripButton_Tab_Lagereingang_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lagereingang_Entfernen_Click
                AddHandler ToolStripButton_Tab_MaschinenEinsatz_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_MaschinenEinsatz_Entfernen_Click
                AddHandler ToolStripButton_Tab_Maschinen_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Maschine_Entfernen_Click
                AddHandler ToolStripButton_Tab_Produkt_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Produkt_Entfernen_Click
                AddHandler ToolStripButton_Tab_Kontakt_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lieferant_Mitarbeiter_Entfernen_Click

                ' Settings and info dialogs are available to every user, independent of the rights
                ' checked below.
                AddHandler ToolStripButton_Einstellungen.Click, AddressOf Eventhandler_ToolStripButton_Einstellungen_Click
                AddHandler ToolStripButton_info.Click, AddressOf Eventhandler_ToolStripButton_info_Click

                ' Abfangung der möglicherweise fehlerhaften Eingabe
                AddHandler TextBox_Allgemein_Anmerkung.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Steuernummer.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_SteuerID.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontonummer.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Bankname.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_BLZ.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Email.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Fax.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Firma.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Nachname.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Ort.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_PLZ.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Strasse_Hausnr.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Tel.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Vorname.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Ergaenzungsdaten_DieselKraftstoff.Validating, AddressOf Eventhandler_Validating_TextBox
                AddHandler TextBox_Allgemein_Kontakt_Mobil.Validating, AddressOf Eventhandler_Validating_TextBox
                ' The general help button is wired here, apart from the per-field F1 help below.
                AddHandler ToolStripButton_Help.Click, AddressOf Eventhandler_ToolStripButton_Help_Click
                ' Hilfsmenü
                AddHandler Me.TextBox_Allgemein_Anmerkung.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Steuernummer.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_SteuerID.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontonummer.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Bankname.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_BLZ.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.RadioButton_Allgemein_USt_optierend.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.RadioButton_Allgemein_USt_pauschalierend.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Email.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Fax.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Firma.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Nachname.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Ort.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_PLZ.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Tel.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Vorname.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Ergaenzungsdaten_DieselKraftstoff.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
                AddHandler Me.TextBox_Allgemein_Kontakt_Mobil.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox

                'Normierung der Tabpages 
                AddHandler Me.TabPage_Lieferant_Mitarbeiter.Leave, AddressOf EventHandler_TabPage_Leave_AktualisierungStammdatenListe
                AddHandler Me.TabPage_Maschinen.Leave, AddressOf EventHandler_TabPage_Leave_AktualisierungStammdatenListe
                AddHandler Me.TabPage_Produkte.Leave, AddressOf EventHandler_TabPage_Leave_AktualisierungStammdatenListe

                ' addressof XML-Datei-Menü 
                AddHandler ToolStripSplitButton_Speichern_XML.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Speichern_XML_ButtonClick 'Save in Local file '
                AddHandler ToolStripMenuItem_XML_Folgejahr.Click, AddressOf Eventhandler_ToolStripMenuItem_XML_Folgejahr_Click 'Save in Local file '

                ' Attached to Click rather than ButtonClick, unlike the save split button above.
                AddHandler ToolStripSplitButton_Laden_XML.Click, AddressOf Eventhandler_ToolStripSplitButton_Laden_XML_ButtonClick

                ' Access
                AddHandler ToolStripButton_Mandant_Berichte.Click, AddressOf Eventhandler_ToolStripButton_Reports_Click
                ' pgSQL
                Dim myUserRight As Integer = 0

                ' If UserRight is not a whole number, TryParse returns False and none of the
                ' rights-dependent buttons are shown or wired.
                If Integer.TryParse(Me.UserRight, myUserRight) = True Then
                    If myUserRight >= 0 Then
                        ToolStripButton_Mandant_Berichte.Visible = True
                        ToolStripSeparator26.Visible = True
                    End If
                    If myUserRight >= 10 Then
                        AddHandler ToolStripButton_Flagge.Click, AddressOf Eventhandler_ToolStripButton_KeyFile_Click
                    End If
                    ' The PostgreSQL save and load handlers are attached only from level 20
                    ' upward; below that those buttons stay present but do nothing when clicked.
                    If myUserRight >= 20 Then    ' Reading from database
                        AddHandler ToolStripSplitButton_Speichern_pgSQL.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Speichern_pgSQL_ButtonClick
                        AddHandler ToolStripButton_Speichern_pgSQL.Click, AddressOf Eventhandler_ToolStripSplitButton_Speichern_pgSQL_ButtonClick
                        AddHandler ToolStripButton_Laden_pgSQL.Click, AddressOf Eventhandler_ToolStripButton_Laden_pgSQL_Click
                    End If
                End If
            End If

            ' Reached only on the normal path, since the early return above skips it; Interval is
            ' in milliseconds, so a tick is requested about once per second.
            With myTimer
                .Interval = 1000
                .Enabled = True
                .Start()
            End With

            ' Attaching Tick after Start loses no tick, because ticks are delivered by the form's
            ' message loop, which cannot run them until this Load handler has returned.
            AddHandler myTimer.Tick, AddressOf Eventhandler_TimerProcessor


        Catch ex As Exception
            ' One catch covers the whole load; the form still opens afterwards, but with every
            ' step after the failing one left undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub
End Class
