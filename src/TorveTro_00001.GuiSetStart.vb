' A Windows Forms form that resets its screen to start values and loads its data tables. When the
' form is disposed, one handler detaches the click, validation, help and tab-leave handlers from
' the tool strip buttons, tab text boxes, grids and input boxes, and it detaches further handlers
' depending on the access level in UserRight. The start-value routines clear header and general
' text boxes, empty the rows of the five grids, fill the supplementary-data boxes with formatted
' defaults and mark every edit indicator as unedited. Loading first clears myDS_Data and rebuilds
' its tables from mySL_DataDefinition, then hands the data set to the connection in
' myDataConn_XML, so tables always exist before any rows arrive. Every method catches its own
' exceptions and shows them in a "Hinweis" message box, so callers never see a failure.
Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' All removals share one Try, so an exception on any line skips every removal after it.
    ''' RemoveHandler is silent when the named method was never attached to that event, so a
    ''' control, event or method name that differs from its AddHandler call leaves the original
    ''' handler attached without any error.
    ''' </summary>
    Private Sub TorveTro_00001_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'Wird aufgerufen, bevor Form freigegeben wird!

        Try
            ' The seven tab text boxes share Eventhandler_TextBox_Tab_Click, so the same method
            ' has to be detached from each box on its own line.
            RemoveHandler TextBox_Tab_Ergaenzungsdaten.Click, AddressOf Eventhandler_TextBox_Tab_Click
            RemoveHandler TextBox_Tab_Allgemein.Click, AddressOf Eventhandler_TextBox_Tab_Click
            RemoveHandler TextBox_Tab_Lagereingang.Click, AddressOf Eventhandler_TextBox_Tab_Click
            RemoveHandler TextBox_Tab_MaschinenEinsatz.Click, AddressOf Eventhandler_TextBox_Tab_Click
            RemoveHandler TextBox_Tab_Maschine.Click, AddressOf Eventhandler_TextBox_Tab_Click
            RemoveHandler TextBox_Tab_Produkte.Click, AddressOf Eventhandler_TextBox_Tab_Click
            RemoveHandler TextBox_Tab_Flurstueck.Click, AddressOf Eventhandler_TextBox_Tab_Click

            RemoveHandler ToolStripButton_Mandant_Berichte.Click, AddressOf Eventhandler_ToolStripButton_Mandant_Berichte_Click
            RemoveHandler ToolStripSplitButton_Mandant_NeueMassnahme.ButtonClick, AddressOf Eventhandler_ToolStripButton_Mandant_NeueMassnahme_Click
            RemoveHandler ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Click, AddressOf Eventhandler_ToolStripButton_Mandant_NeueMassnahme_StammdatenUebernehmen_Click

            RemoveHandler ToolStripMenuItem_Codierung_Definition.Click, AddressOf Eventhandler_ToolStripButton_Codierung_Definition_Click
            RemoveHandler ToolStripMenuItem_Codierung_WS_Zuordnen.Click, AddressOf Eventhandler_ToolStripMenuItem_WS_zuordnen_Click
            RemoveHandler ToolStripSplitButton_Codierung_Fernbedienung.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Codierung_Fernbedienung_ButtonClick
            RemoveHandler ToolStripSplitButton_Ansicht.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Ansicht_ButtonClick
            RemoveHandler ToolStripSplitButton_Import.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Import_ButtonClick
            RemoveHandler ToolStripMenuItem_Import_Wiegedaten.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Wiegedaten_Click
            RemoveHandler ToolStripMenuItem_Import_Kontakt.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Kontakt_Click
            RemoveHandler ToolStripMenuItem_ImportMaschinen.Click, AddressOf Eventhandler_ToolStripMenuItem_ImportMaschinen_Click
            RemoveHandler ToolStripButton_Handbuch.Click, AddressOf Eventhandler_ToolStripButton_Handbuch_Click

            ' These tool strip buttons reuse the methods of the import and assign menu items
            ' above, so each of those methods is detached from two sources, and removing it from
            ' one source leaves the other attached.
            RemoveHandler ToolStripButton_Wiegeschein_Import.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Wiegedaten_Click
            RemoveHandler ToolStripButton_Wiegeschein_Verbuchen.Click, AddressOf Eventhandler_ToolStripMenuItem_WS_zuordnen_Click
            RemoveHandler ToolStripButton_Maschine_Import.Click, AddressOf Eventhandler_ToolStripMenuItem_ImportMaschinen_Click
            RemoveHandler ToolStripButton_Kontakt_Import.Click, AddressOf Eventhandler_ToolStripMenuItem_Import_Kontakt_Click

            RemoveHandler ToolStripButton_Kontakt_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Kontakt_Export_DGV_Click
            RemoveHandler ToolStripButton_Lagereingang_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Lagereingang_Export_DGV_Click
            RemoveHandler ToolStripButton_Maschine_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Maschine_Export_DGV_Click
            RemoveHandler ToolStripButton_Produkt_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Produkt_Export_DGV_Click
            RemoveHandler ToolStripButton_Maschineneinsatz_Export_DGV.Click, AddressOf Eventhandler_ToolStripButton_Maschineneinsatz_Export_DGV_Click
            RemoveHandler ToolStripButton_Lagereingang_Netto_verbuchen.Click, AddressOf Eventhandler_ToolStripButton_Lagereingang_Netto_verbuchen_Click

            RemoveHandler ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Ergaenzungsdaten_Bearbeitung_Click
            RemoveHandler ToolStripButton_Tab_Lagereingang_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lagereingang_Bearbeitung_Click
            RemoveHandler ToolStripButton_Tab_Allgemein_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Allgemein_Bearbeitung_Click
            RemoveHandler ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_maschineneinsatz_Bearbeitung_Click
            RemoveHandler ToolStripButton_Tab_Maschinen_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Maschine_Bearbeitung_Click
            RemoveHandler ToolStripButton_Tab_Produkt_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Produkt_Bearbeitung_Click
            RemoveHandler ToolStripButton_Tab_Kontakt_Bearbeitung.Click, AddressOf Eventhandler_ToolStripButton_Tab_Flurstueck_Bearbeitung_Click

            RemoveHandler ToolStripButton_Tab_Lagereingang_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lagereingang_Neu_Click
            RemoveHandler ToolStripButton_Tab_MaschinenEinsatz_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_MaschinenEinsatz_Neu_Click
            RemoveHandler ToolStripButton_Tab_Maschinen_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Maschine_Neu_Click
            RemoveHandler ToolStripButton_Tab_Produkt_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Produkt_Neu_Click
            RemoveHandler ToolStripButton_Tab_Kontakt_Neu.Click, AddressOf Eventhandler_ToolStripButton_Tab_Kontakt_Neu_Click

            RemoveHandler ToolStripButton_Tab_Lagereingang_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lagereingang_Entfernen_Click
            RemoveHandler ToolStripButton_Tab_MaschinenEinsatz_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_MaschinenEinsatz_Entfernen_Click
            RemoveHandler ToolStripButton_Tab_Maschinen_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Maschine_Entfernen_Click
            RemoveHandler ToolStripButton_Tab_Produkt_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Produkt_Entfernen_Click
            RemoveHandler ToolStripButton_Tab_Kontakt_Entfernen.Click, AddressOf Eventhandler_ToolStripButton_Tab_Lieferant_Mitarbeiter_Entfernen_Click

            ' Each of the five grids has the same three handlers for DataError, CellValidating and
            ' HelpRequested, so a grid added to the form needs three lines here, one per event.
            RemoveHandler DataGridView_MaschinenEinsatz.DataError, AddressOf Eventhandler_Error_DGV_DataError
            RemoveHandler DataGridView_Lagereingang.DataError, AddressOf Eventhandler_Error_DGV_DataError
            RemoveHandler DataGridView_Kontakt.DataError, AddressOf Eventhandler_Error_DGV_DataError
            RemoveHandler DataGridView_Maschinen.DataError, AddressOf Eventhandler_Error_DGV_DataError
            RemoveHandler DataGridView_Produkt.DataError, AddressOf Eventhandler_Error_DGV_DataError
            RemoveHandler DataGridView_MaschinenEinsatz.CellValidating, AddressOf Eventhandler_Validating_DGVCell
            RemoveHandler DataGridView_Lagereingang.CellValidating, AddressOf Eventhandler_Validating_DGVCell
            RemoveHandler DataGridView_Kontakt.CellValidating, AddressOf Eventhandler_Validating_DGVCell
            RemoveHandler DataGridView_Maschinen.CellValidating, AddressOf Eventhandler_Validating_DGVCell
            RemoveHandler DataGridView_Produkt.CellValidating, AddressOf Eventhandler_Validating_DGVCell
            RemoveHandler DataGridView_MaschinenEinsatz.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
            RemoveHandler DataGridView_Lagereingang.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
            RemoveHandler DataGridView_Kontakt.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
            RemoveHandler DataGridView_Maschinen.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell
            RemoveHandler DataGridView_Produkt.HelpRequested, AddressOf Eventhandler_HelpRequested_DGVCell

            RemoveHandler ToolStripButton_Einstellungen.Click, AddressOf Eventhandler_ToolStripButton_Einstellungen_Click
            RemoveHandler ToolStripButton_info.Click, AddressOf Eventhandler_ToolStripButton_info_Click

            'Nicht standartisiert implementiert:
            '             Plausibilitätsprüfung "Validation" Eventhandler
            RemoveHandler TextBox_Allgemein_Anmerkung.Validating, AddressOf Eventhandler_Validating_TextBox
            AddHandler TextBox_Allgemein_Steuernummer.Validating, AddressOf Eventhandler_Validating_TextBox
            AddHandler TextBox_Allgemein_SteuerID.Validating, AddressOf Eventhandler_Validating_TextBox
            AddHandler TextBox_Allgemein_Kontonummer.Validating, AddressOf Eventhandler_Validating_TextBox
            AddHandler TextBox_Allgemein_Bankname.Validating, AddressOf Eventhandler_Validating_TextBox
            AddHandler TextBox_Allgemein_BLZ.Validating, AddressOf Eventhandler_Validating_TextBox
            AddHandler TextBox_Allgemein_Kontakt_Email.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Fax.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Firma.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Nachname.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Ort.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_PLZ.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Strasse_Hausnr.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Tel.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Vorname.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Ergaenzungsdaten_DieselKraftstoff.Validating, AddressOf Eventhandler_Validating_TextBox
            RemoveHandler TextBox_Allgemein_Kontakt_Mobil.Validating, AddressOf Eventhandler_Validating_TextBox

            RemoveHandler ToolStripButton_Help.Click, AddressOf Eventhandler_ToolStripButton_Help_Click

            'Nicht standartisiert implementiert:
            'Hilfe
            RemoveHandler TextBox_Allgemein_Anmerkung.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Steuernummer.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_SteuerID.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontonummer.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Bankname.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_BLZ.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler RadioButton_Allgemein_USt_optierend.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler RadioButton_Allgemein_USt_pauschalierend.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Email.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Fax.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Firma.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Nachname.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Ort.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_PLZ.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Strasse_Hausnr.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Tel.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Vorname.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Ergaenzungsdaten_DieselKraftstoff.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox
            RemoveHandler TextBox_Allgemein_Kontakt_Mobil.HelpRequested, AddressOf Eventhandler_HelpRequested_Textbox

            'Aktualisierung der Stammdatenliste nach Verlassen des Tabs
            RemoveHandler TabPage_Lieferant_Mitarbeiter.Leave, AddressOf EventHandler_TabPage_Leave_AktualisierungStammdatenListe
            RemoveHandler TabPage_Maschinen.Leave, AddressOf EventHandler_TabPage_Leave_AktualisierungStammdatenListe
            RemoveHandler TabPage_Produkte.Leave, AddressOf EventHandler_TabPage_Leave_AktualisierungStammdatenListe

            RemoveHandler ToolStripSplitButton_Speichern_XML.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Speichern_XML_ButtonClick
            RemoveHandler ToolStripMenuItem_XML_Folgejahr.Click, AddressOf Eventhandler_ToolStripMenuItem_XML_Folgejahr_Click
            RemoveHandler ToolStripSplitButton_Laden_XML.Click, AddressOf Eventhandler_ToolStripSplitButton_Laden_XML_ButtonClick
            ' ToolStripButton_Mandant_Berichte.Click is detached here from a second method,
            ' besides the one removed near the top of the sub, because each method attached to an
            ' event needs its own RemoveHandler.
            RemoveHandler ToolStripButton_Mandant_Berichte.Click, AddressOf Eventhandler_ToolStripButton_Reports_Click

            ' Zugriffsrecht stays 0 when UserRight is not a whole number, but in that case
            ' TryParse returns False, so the whole permission block is skipped and none of the
            ' handlers it guards are detached.
            Dim Zugriffsrecht As Integer = 0
            If Integer.TryParse(UserRight, Zugriffsrecht) = True Then

                ' The levels add up, because each If only checks a lower bound. With UserRight
                ' "25", both the 10 and the 20 blocks run. With "15", only the 10 block runs. With
                ' "-5", the value parses, but no RemoveHandler runs.
                If Zugriffsrecht >= 0 Then
                    'Zugriffsrecht lesen
                End If
                ' The key-file handler on ToolStripButton_Flagge is detached only at level 10 or
                ' higher, so the level checked here has to match the level that attached it.
                If Zugriffsrecht >= 10 Then
                    'Zugriffsrecht schreiben
                    RemoveHandler ToolStripButton_Flagge.Click, AddressOf Eventhandler_ToolStripButton_KeyFile_Click
                End If
                ' At level 20 or higher, one pgSQL save method is detached from both the split
                ' button's ButtonClick and the plain save button's Click, and the pgSQL load
                ' handler is detached as well.
                If Zugriffsrecht >= 20 Then
                    'Zugriffsrecht erweitert: 
                    'z.B. pgsql schreiben
                    RemoveHandler ToolStripSplitButton_Speichern_pgSQL.ButtonClick, AddressOf Eventhandler_ToolStripSplitButton_Speichern_pgSQL_ButtonClick
                    RemoveHandler ToolStripButton_Speichern_pgSQL.Click, AddressOf Eventhandler_ToolStripSplitButton_Speichern_pgSQL_ButtonClick
                    RemoveHandler ToolStripButton_Laden_pgSQL.Click, AddressOf Eventhandler_ToolStripButton_Laden_pgSQL_Click
                End If
            End If

        Catch ex As Exception
            ' The message is the only trace of a failed removal, and any handlers after the
            ' failing line stay attached.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try

    End Sub

#Region "StartWerte"

    ''' <summary>
    ''' The header keeps just the client number box, which is emptied here.
    ''' </summary>
    Private Sub GuiSetStart_Header()
        Try

            TextBox_Header_Mandantennummer.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Sixteen text boxes of the general tab are emptied. The two sales-tax radio buttons on the
    ''' same tab keep their checked state, and the supplementary-data boxes are reset in
    ''' GuiSetStart_Ergaenzungsdaten.
    ''' </summary>
    Private Sub GuiSetStart_Allgemein()
        Try

            TextBox_Allgemein_Steuernummer.Clear()
            TextBox_Allgemein_SteuerID.Clear()
            TextBox_Allgemein_Kontonummer.Clear()
            TextBox_Allgemein_Bankname.Clear()
            TextBox_Allgemein_BLZ.Clear()
            TextBox_Allgemein_Kontakt_Email.Clear()
            TextBox_Allgemein_Kontakt_Firma.Clear()
            TextBox_Allgemein_Kontakt_Vorname.Clear()
            TextBox_Allgemein_Kontakt_Nachname.Clear()
            TextBox_Allgemein_Kontakt_Strasse_Hausnr.Clear()
            TextBox_Allgemein_Kontakt_PLZ.Clear()
            TextBox_Allgemein_Kontakt_Ort.Clear()
            TextBox_Allgemein_Kontakt_Tel.Clear()
            TextBox_Allgemein_Kontakt_Fax.Clear()
            TextBox_Allgemein_Kontakt_Mobil.Clear()
            TextBox_Allgemein_Anmerkung.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Rows.Clear works only on an unbound grid. If a DataSource is set on the grid, it throws
    ''' InvalidOperationException, which is caught and shown, and the rows stay.
    ''' </summary>
    Private Sub GuiSetStart_Lagereingang()
        Try

            'alle Ziele entfernen
            DataGridView_Lagereingang.Rows.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the other grid resets: this works only while DataGridView_MaschinenEinsatz has
    ''' no DataSource; otherwise the exception ends up in the message box.
    ''' </summary>
    Private Sub GuiSetStart_MaschinenEinsatz()
        Try

            'alle Ziele entfernen
            DataGridView_MaschinenEinsatz.Rows.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' The product grid is emptied in the same way, and it also needs an unbound grid.
    ''' </summary>
    Private Sub GuiSetStart_Produkt()
        Try

            'alle Ziele entfernen
            DataGridView_Produkt.Rows.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' The defaults are written as text, so any code that reads them back has to parse them. Format
    ''' uses the current culture, so 1.5 from GetDefault_Preis_Dieselkraftstoff with "0.00" becomes
    ''' "1,50" under a German culture and "1.50" under an English one.
    ''' </summary>
    Private Sub GuiSetStart_Ergaenzungsdaten()
        Try

            TextBox_Ergaenzungsdaten_DieselKraftstoff.Text = Format(Me.GetDefault_Preis_Dieselkraftstoff, "0.00")

            ' The four tax boxes use "0.0", one decimal place, so a default such as 10.76 is shown
            ' as "10.8" in the current culture's notation, and the box keeps only that rounded
            ' text.
            TextBox_90001.Text = Format(Me.GetDefault_USt_900001_regelsteuersatz, "0.0")
            TextBox_90002.Text = Format(Me.GetDefault_USt_900002_durchschnittssteuersatz, "0.0")
            TextBox_90003.Text = Format(Me.GetDefault_USt_900003_ermaessigtersteuersatz, "0.0")
            TextBox_90004.Text = Format(Me.GetDefault_USt_900004_forstguetersteuersatz, "0.0")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' The contact grid is emptied in the same way, and it also needs an unbound grid.
    ''' </summary>
    Private Sub GuiSetStart_Kontakt()
        Try

            'alle Ziele entfernen
            DataGridView_Kontakt.Rows.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    Private Sub GuiSetStart_Flurstuecke()
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' The machine grid is emptied in the same way, and it also needs an unbound grid.
    ''' </summary>
    Private Sub GuiSetStart_Maschine()
        Try

            'alle Ziele entfernen
            DataGridView_Maschinen.Rows.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Start state for the edit indicators: both the tool strip button and the tab button of each
    ''' listed tab are set to red, and the tool strip button's text to "Nein". Whatever switches
    ''' them to another colour must cover both sets.
    ''' </summary>
    Private Sub GuiSetStart_Bearbeitungsstatus()
        Try

            ToolStripButton_Tab_Allgemein_Bearbeitung.BackColor = Color.Red
            ToolStripButton_Tab_Lagereingang_Bearbeitung.BackColor = Color.Red
            ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.BackColor = Color.Red
            ToolStripButton_Tab_Maschinen_Bearbeitung.BackColor = Color.Red
            ToolStripButton_Tab_Produkt_Bearbeitung.BackColor = Color.Red
            ToolStripButton_Tab_Kontakt_Bearbeitung.BackColor = Color.Red
            ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.BackColor = Color.Red

            ToolStripButton_Tab_Allgemein_Bearbeitung.Text = "Nein"
            ToolStripButton_Tab_Lagereingang_Bearbeitung.Text = "Nein"
            ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Text = "Nein"
            ToolStripButton_Tab_Maschinen_Bearbeitung.Text = "Nein"
            ToolStripButton_Tab_Produkt_Bearbeitung.Text = "Nein"
            ToolStripButton_Tab_Kontakt_Bearbeitung.Text = "Nein"
            ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Text = "Nein"

            Button_Tab_Allgemein.BackColor = Color.Red
            Button_Tab_Lagereingang.BackColor = Color.Red
            Button_Tab_MaschinenEinsatz.BackColor = Color.Red
            Button_Tab_Maschine.BackColor = Color.Red
            Button_Tab_Produkte.BackColor = Color.Red
            Button_Tab_Flurstueck.BackColor = Color.Red
            Button_Tab_Ergaenzungsdaten.BackColor = Color.Red

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Each of the nine table names is passed with mySL_DTD and the same three clear flags, so the
    ''' flags apply alike to every table. If one call throws, the tables later in the list are not
    ''' added, and the message box is the only sign.
    ''' </summary>
    Private Sub LoadData_DataSet_CreateDataTables_BEL(ByRef myDS As System.Data.DataSet, ByRef mySL_DTD As SortedList(Of String, myData.myDataTableDefinition), ByVal yClearOldTables As Boolean, ByVal yClearOldColumns As Boolean, ByVal yClearOldData As Boolean)
        Try

            myData.functions.Add_DataTable(mySL_DTD, "mandant", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "lagereingang", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "maschineneinsatz", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "bearbeitungstatus", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "maschine", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "produkt", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "kontakt", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "WiegenFunkAutoKeyDefinition", myDS, yClearOldTables, yClearOldColumns, yClearOldData)
            myData.functions.Add_DataTable(mySL_DTD, "ergaenzungsdaten", myDS, yClearOldTables, yClearOldColumns, yClearOldData)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
    End Sub

#Region "DCO_xmlfile"

    ''' <summary>
    ''' Returns the given path when no exception occurs and an empty string when one is caught, so
    ''' callers can tell only a thrown error from success, not whether rows were actually loaded.
    ''' </summary>
    Private Function LoadData_FillDataSet_byXML(ByVal localXMLFilePathAndName As String) As String
        Dim locReturn As String = String.Empty
        Try

            'Wenn ich die Namesspaces im DataSet ändere
            'darf mein Dataset bis zum Neustart des
            'Programms keine Daten vom gleichen Datentyp mehr enthalten
            'Deshalb hier die vorsorgliche Reduktion der enthaltenen Daten
            With myDS_Data
                .Tables.Clear()
                ' The name is set after the tables are cleared and before they are recreated, so
                ' every load starts from an empty set named "LfLBEL".
                .DataSetName = "LfLBEL"
            End With

            ' All three clear flags are True here, so the tables are rebuilt from
            ' mySL_DataDefinition with no columns or rows left over from an earlier load. The
            ' tables must exist before LoadFarm gets the data set.
            Me.LoadData_DataSet_CreateDataTables_BEL(myDS_Data, mySL_DataDefinition, True, True, True)
            ' The connection type is chosen by comparing its Name_de text with each connection
            ' class's xName_de. If the text matches DCO_xmlfile but the object is another type,
            ' DirectCast throws InvalidCastException, and the function returns an empty string.
            Select Case myDataConn_XML.Name_de
                Case myConn.DCO_xmlfile.xName_de
                    DirectCast(myDataConn_XML, myConn.DCO_xmlfile).LoadFarm(myDS_Data, localXMLFilePathAndName)

                Case myConn.DCO_access_mdb.xName_de

                Case myConn.DCO_pgSQL.xName_de

                Case Else
                    ' An unknown type shows this box but throws nothing, so execution still
                    ' reaches the return value below.
                    MsgBox("Unbekannter DataConnTyp! Aktion abgebrochen!", MsgBoxStyle.Exclamation, "Hinweis")

            End Select

            ' The path is stored after any branch of the Select ends normally, so it is returned
            ' for the unknown-type message and for the access and pgSQL branches as well as after
            ' LoadFarm.
            locReturn = localXMLFilePathAndName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try
        ' locReturn still holds String.Empty when an exception skipped the assignment above.
        Return locReturn
    End Function

#End Region

#Region "DCO_pgsql"
    Private Sub LoadData_bypgSQL()
        Try

            MsgBox("Noch nicht implementiert", MsgBoxStyle.Information, "Hinweis")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally

        End Try

    End Sub
#End Region


End Class
