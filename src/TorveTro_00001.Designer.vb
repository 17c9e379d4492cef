Partial Class TorveTro_00001
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip_Interface_Allgemein = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Mandant_NeueMassnahme = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Mandant_Berichte = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Import = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem_Import_Wiegedaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Import_Kontakt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_ImportMaschinen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Codierung_Fernbedienung = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem_Codierung_Definition = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Codierung_WS_Zuordnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Ansicht = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Einstellungen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Flagge = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_info = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Hilfe = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Handbuch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Hinweis = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip_Interface_XML = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSplitButton_Laden_XML = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Speichern_XML = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem_XML_Folgejahr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip_Interface_pgSQL = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Laden_pgSQL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Speichern_pgSQL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Speichern_pgSQL = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_MDB_DatenstrukturErstellen = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Kopfzeile = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_Header_Mandantennummer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_Header_Erntemassnahme_ID = New System.Windows.Forms.TextBox()
        Me.TextBox_Header_Erntemassnahme_Name = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePicker_Erntemassnahme_Startdatum = New System.Windows.Forms.DateTimePicker()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.SplitContainer_Uebersicht = New System.Windows.Forms.SplitContainer()
        Me.TabControl_Kontakt = New System.Windows.Forms.TabControl()
        Me.TextBox_Tab_Allgemein = New System.Windows.Forms.TextBox()
        Me.Button_Tab_Allgemein = New System.Windows.Forms.Button()
        Me.TextBox_Tab_Lagereingang = New System.Windows.Forms.TextBox()
        Me.Button_Tab_Lagereingang = New System.Windows.Forms.Button()
        Me.TextBox_Tab_MaschinenEinsatz = New System.Windows.Forms.TextBox()
        Me.Button_Tab_MaschinenEinsatz = New System.Windows.Forms.Button()
        Me.TextBox_Tab_Produkte = New System.Windows.Forms.TextBox()
        Me.Button_Tab_Produkte = New System.Windows.Forms.Button()
        Me.TextBox_Tab_Flurstueck = New System.Windows.Forms.TextBox()
        Me.Button_Tab_Flurstueck = New System.Windows.Forms.Button()
        Me.TextBox_Tab_Maschine = New System.Windows.Forms.TextBox()
        Me.Button_Tab_Maschine = New System.Windows.Forms.Button()
        Me.TextBox_Tab_Ergaenzungsdaten = New System.Windows.Forms.TextBox()
        Me.Button_Tab_Ergaenzungsdaten = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabPage_Allgemein = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Allgemein = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Panel_Allgemein1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Firma = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Vorname = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Nachname = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_PLZ = New System.Windows.Forms.TextBox()
        Me.TextBox_Allgemein_Kontakt_Ort = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Tel = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Fax = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Mobil = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontakt_Email = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Steuernummer = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_SteuerID = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Bankname = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_BLZ = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Kontonummer = New System.Windows.Forms.TextBox()
        Me.GroupBox_Umsatzbesteuerung = New System.Windows.Forms.GroupBox()
        Me.RadioButton_Allgemein_USt_pauschalierend = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Allgemein_USt_optierend = New System.Windows.Forms.RadioButton()
        Me.CheckBox_Gewerbebetrieb = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox_Allgemein_Anmerkung = New System.Windows.Forms.TextBox()
        Me.TabPage_Lagereingang = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Lagereingang = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.DataGridView_Lagereingang = New System.Windows.Forms.DataGridView()
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Tab_Lagereingang_Neu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Tab_Lagereingang_Entfernen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Wiegeschein_Import = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Wiegeschein_Verbuchen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Lagereingang_Netto_verbuchen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Lagereingang_Export_DGV = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage_MaschinenEinsatz = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Tab_MaschinenEinsatz = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.DataGridView_MaschinenEinsatz = New System.Windows.Forms.DataGridView()
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Tab_MaschinenEinsatz_Neu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Tab_MaschinenEinsatz_Entfernen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Maschineneinsatz_Export_DGV = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TabPage_Produkte = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Produkt = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.DataGridView_Produkt = New System.Windows.Forms.DataGridView()
        Me.ToolStripButton_Tab_Produkt_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Tab_Produkt_Neu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Tab_Produkt_Entfernen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Produkt_Export_DGV = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage_Lieferant_Mitarbeiter = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Lieferant = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.DataGridView_Kontakt = New System.Windows.Forms.DataGridView()
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Tab_Kontakt_Neu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Tab_Kontakt_Entfernen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Kontakt_Import = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Kontakt_Export_DGV = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage_Maschinen = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Maschine = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.DataGridView_Maschinen = New System.Windows.Forms.DataGridView()
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Tab_Maschinen_Neu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Tab_Maschinen_Entfernen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Maschine_Import = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Maschine_Export_DGV = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage_Ergaenzungsdaten = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip_Ergaenzungsdaten = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Panel_Ergaenzungsdaten = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox_Ergaenzungsdaten_DieselKraftstoff = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox_90001 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox_90002 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox_90003 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox_90004 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Benutzername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Berater = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_GUIModus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Dateiname = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DataSourceType_Datei = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DataSourceType_MDB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DataSourceType_pgSQL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Gruppenvergleich_Hinweis = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Arbeitsspeicher = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Version = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Copyright = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip_Interface_Allgemein.SuspendLayout()
        Me.ToolStrip_Interface_XML.SuspendLayout()
        Me.ToolStrip_Interface_pgSQL.SuspendLayout()
        Me.Panel_Kopfzeile.SuspendLayout()
        CType(Me.SplitContainer_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Uebersicht.Panel1.SuspendLayout()
        Me.SplitContainer_Uebersicht.Panel2.SuspendLayout()
        Me.SplitContainer_Uebersicht.SuspendLayout()
        Me.TabControl_Kontakt.SuspendLayout()
        Me.TabPage_Allgemein.SuspendLayout()
        Me.TableLayoutPanel_Allgemein.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel_Allgemein1.SuspendLayout()
        Me.GroupBox_Umsatzbesteuerung.SuspendLayout()
        Me.TabPage_Lagereingang.SuspendLayout()
        Me.TableLayoutPanel_Lagereingang.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.DataGridView_Lagereingang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_MaschinenEinsatz.SuspendLayout()
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView_MaschinenEinsatz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Produkte.SuspendLayout()
        Me.TableLayoutPanel_Produkt.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DataGridView_Produkt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Lieferant_Mitarbeiter.SuspendLayout()
        Me.TableLayoutPanel_Lieferant.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.DataGridView_Kontakt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Maschinen.SuspendLayout()
        Me.TableLayoutPanel_Maschine.SuspendLayout()
        Me.ToolStrip7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DataGridView_Maschinen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Ergaenzungsdaten.SuspendLayout()
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.SuspendLayout()
        Me.ToolStrip_Ergaenzungsdaten.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel_Ergaenzungsdaten.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip_Interface_Allgemein, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip_Interface_XML, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip_Interface_pgSQL, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel_Kopfzeile, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer_Uebersicht, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1200, 800)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1200, 40)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(177, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(994, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "TorveTro"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip_Interface_Allgemein
        '
        Me.ToolStrip_Interface_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip_Interface_Allgemein.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Interface_Allgemein.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator11, Me.ToolStripSplitButton_Mandant_NeueMassnahme, Me.ToolStripSeparator12, Me.ToolStripButton_Mandant_Berichte, Me.ToolStripSeparator26, Me.ToolStripSplitButton_Import, Me.ToolStripSeparator13, Me.ToolStripSplitButton_Codierung_Fernbedienung, Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen, Me.ToolStripSeparator32, Me.ToolStripSplitButton_Ansicht, Me.ToolStripSeparator33, Me.ToolStripButton_Einstellungen, Me.ToolStripSeparator14, Me.ToolStripButton_Flagge, Me.ToolStripSeparator35, Me.ToolStripButton_info, Me.ToolStripSeparator_Hilfe, Me.ToolStripButton_Help, Me.ToolStripSeparator25, Me.ToolStripButton_Handbuch, Me.ToolStripSeparator1, Me.ToolStripSplitButton_Hinweis, Me.ToolStripSeparator5})
        Me.ToolStrip_Interface_Allgemein.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip_Interface_Allgemein.Name = "ToolStrip_Interface_Allgemein"
        Me.ToolStrip_Interface_Allgemein.Size = New System.Drawing.Size(1200, 25)
        Me.ToolStrip_Interface_Allgemein.TabIndex = 1
        Me.ToolStrip_Interface_Allgemein.Text = "ToolStrip_Interface_Allgemein"
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Exit.ToolTipText = "Anwendung beenden"
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(53, 22)
        Me.ToolStripButton_Exit.Text = "Beenden"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Mandant_NeueMassnahme
        '
        Me.ToolStripSplitButton_Mandant_NeueMassnahme.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Mandant_NeueMassnahme.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme})
        Me.ToolStripSplitButton_Mandant_NeueMassnahme.Name = "ToolStripSplitButton_Mandant_NeueMassnahme"
        Me.ToolStripSplitButton_Mandant_NeueMassnahme.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripSplitButton_Mandant_NeueMassnahme.Text = "Neue Erntemaßnahme"
        '
        'ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme
        '
        Me.ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Name = "ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme"
        Me.ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Size = New System.Drawing.Size(341, 22)
        Me.ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Text = "Neue Erntemaßnahme mit Übernahme der Stammdaten"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Mandant_Berichte
        '
        Me.ToolStripButton_Mandant_Berichte.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Mandant_Berichte.Visible = False
        Me.ToolStripButton_Mandant_Berichte.Name = "ToolStripButton_Mandant_Berichte"
        Me.ToolStripButton_Mandant_Berichte.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripButton_Mandant_Berichte.Text = "Berichte"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Visible = False
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Import
        '
        Me.ToolStripSplitButton_Import.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Import.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Import_Wiegedaten, Me.ToolStripMenuItem_Import_Kontakt, Me.ToolStripMenuItem_ImportMaschinen})
        Me.ToolStripSplitButton_Import.Name = "ToolStripSplitButton_Import"
        Me.ToolStripSplitButton_Import.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripSplitButton_Import.Text = "Import"
        '
        'ToolStripMenuItem_Import_Wiegedaten
        '
        Me.ToolStripMenuItem_Import_Wiegedaten.Name = "ToolStripMenuItem_Import_Wiegedaten"
        Me.ToolStripMenuItem_Import_Wiegedaten.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem_Import_Wiegedaten.Text = "Wiegedaten importieren"
        '
        'ToolStripMenuItem_Import_Kontakt
        '
        Me.ToolStripMenuItem_Import_Kontakt.Name = "ToolStripMenuItem_Import_Kontakt"
        Me.ToolStripMenuItem_Import_Kontakt.Size = New System.Drawing.Size(279, 22)
        Me.ToolStripMenuItem_Import_Kontakt.Text = "Lieferanten / Mitarbeiter importieren"
        '
        'ToolStripMenuItem_ImportMaschinen
        '
        Me.ToolStripMenuItem_ImportMaschinen.Name = "ToolStripMenuItem_ImportMaschinen"
        Me.ToolStripMenuItem_ImportMaschinen.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem_ImportMaschinen.Text = "Maschinen importieren"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Codierung_Fernbedienung
        '
        Me.ToolStripSplitButton_Codierung_Fernbedienung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Codierung_Fernbedienung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Codierung_Definition, Me.ToolStripMenuItem_Codierung_WS_Zuordnen})
        Me.ToolStripSplitButton_Codierung_Fernbedienung.Name = "ToolStripSplitButton_Codierung_Fernbedienung"
        Me.ToolStripSplitButton_Codierung_Fernbedienung.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripSplitButton_Codierung_Fernbedienung.Text = "Codierung Fernbedienung"
        '
        'ToolStripMenuItem_Codierung_Definition
        '
        Me.ToolStripMenuItem_Codierung_Definition.Name = "ToolStripMenuItem_Codierung_Definition"
        Me.ToolStripMenuItem_Codierung_Definition.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem_Codierung_Definition.Text = "Codierung definieren"
        '
        'ToolStripMenuItem_Codierung_WS_Zuordnen
        '
        Me.ToolStripMenuItem_Codierung_WS_Zuordnen.Name = "ToolStripMenuItem_Codierung_WS_Zuordnen"
        Me.ToolStripMenuItem_Codierung_WS_Zuordnen.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem_Codierung_WS_Zuordnen.Text = "Wiegescheine zuordnen"
        '
        'ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen
        '
        Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen.Visible = False
        Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen.Name = "ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen"
        Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripButton_Mandant_Wiegeschein_AutoKey_Zuordnen.Text = "Wiegescheine zuordnen"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Ansicht
        '
        Me.ToolStripSplitButton_Ansicht.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Ansicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen})
        Me.ToolStripSplitButton_Ansicht.Name = "ToolStripSplitButton_Ansicht"
        Me.ToolStripSplitButton_Ansicht.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripSplitButton_Ansicht.Text = "Ansicht"
        '
        'ToolStripMenuItem_Ansicht_FunkNrAnzeigen
        '
        Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.CheckOnClick = True
        Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Name = "ToolStripMenuItem_Ansicht_FunkNrAnzeigen"
        Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Size = New System.Drawing.Size(217, 22)
        Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Text = "Funk-Nr. (AutoKey) anzeigen"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Einstellungen
        '
        Me.ToolStripButton_Einstellungen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Einstellungen.Name = "ToolStripButton_Einstellungen"
        Me.ToolStripButton_Einstellungen.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton_Einstellungen.Text = "Einstellungen"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Flagge
        '
        Me.ToolStripButton_Flagge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Flagge.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Flagge.ToolTipText = "Sprachversion"
        Me.ToolStripButton_Flagge.Name = "ToolStripButton_Flagge"
        Me.ToolStripButton_Flagge.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_Flagge.Text = "DE"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_info
        '
        Me.ToolStripButton_info.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_info.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_info.Name = "ToolStripButton_info"
        Me.ToolStripButton_info.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripButton_info.Text = "Info"
        '
        'ToolStripSeparator_Hilfe
        '
        Me.ToolStripSeparator_Hilfe.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator_Hilfe.Name = "ToolStripSeparator_Hilfe"
        Me.ToolStripSeparator_Hilfe.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripButton_Help.Text = "Hilfe"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Handbuch
        '
        Me.ToolStripButton_Handbuch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Handbuch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Handbuch.Name = "ToolStripButton_Handbuch"
        Me.ToolStripButton_Handbuch.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripButton_Handbuch.Text = "Handbuch"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Hinweis
        '
        Me.ToolStripSplitButton_Hinweis.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSplitButton_Hinweis.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Hinweis.Name = "ToolStripSplitButton_Hinweis"
        Me.ToolStripSplitButton_Hinweis.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripSplitButton_Hinweis.Text = "Hinweise"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip_Interface_XML
        '
        Me.ToolStrip_Interface_XML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip_Interface_XML.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Interface_XML.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel11, Me.ToolStripSplitButton_Laden_XML, Me.ToolStripSeparator23, Me.ToolStripSplitButton_Speichern_XML, Me.ToolStripSeparator24})
        Me.ToolStrip_Interface_XML.Location = New System.Drawing.Point(0, 65)
        Me.ToolStrip_Interface_XML.Name = "ToolStrip_Interface_XML"
        Me.ToolStrip_Interface_XML.Size = New System.Drawing.Size(1200, 25)
        Me.ToolStrip_Interface_XML.TabIndex = 2
        Me.ToolStrip_Interface_XML.Text = "ToolStrip_Interface_XML"
        '
        'ToolStripLabel11
        '
        Me.ToolStripLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        Me.ToolStripLabel11.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel11.Text = "Datei:"
        '
        'ToolStripSplitButton_Laden_XML
        '
        Me.ToolStripSplitButton_Laden_XML.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Laden_XML.ToolTipText = "Datei öffnen"
        Me.ToolStripSplitButton_Laden_XML.Name = "ToolStripSplitButton_Laden_XML"
        Me.ToolStripSplitButton_Laden_XML.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripSplitButton_Laden_XML.Text = "Öffnen"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Speichern_XML
        '
        Me.ToolStripSplitButton_Speichern_XML.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Speichern_XML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_XML_Folgejahr})
        Me.ToolStripSplitButton_Speichern_XML.ToolTipText = "In Datei speichern"
        Me.ToolStripSplitButton_Speichern_XML.Name = "ToolStripSplitButton_Speichern_XML"
        Me.ToolStripSplitButton_Speichern_XML.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripSplitButton_Speichern_XML.Text = "Speichern"
        '
        'ToolStripMenuItem_XML_Folgejahr
        '
        Me.ToolStripMenuItem_XML_Folgejahr.Name = "ToolStripMenuItem_XML_Folgejahr"
        Me.ToolStripMenuItem_XML_Folgejahr.Size = New System.Drawing.Size(217, 22)
        Me.ToolStripMenuItem_XML_Folgejahr.Text = "Für das Folgejahr speichern"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip_Interface_pgSQL
        '
        Me.ToolStrip_Interface_pgSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip_Interface_pgSQL.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Interface_pgSQL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel10, Me.ToolStripButton_Laden_pgSQL, Me.ToolStripSeparator19, Me.ToolStripButton_Speichern_pgSQL, Me.ToolStripSeparator20, Me.ToolStripSplitButton_Speichern_pgSQL, Me.ToolStripSeparator21, Me.ToolStripSplitButton_MDB_DatenstrukturErstellen, Me.ToolStripButton1})
        Me.ToolStrip_Interface_pgSQL.Location = New System.Drawing.Point(0, 90)
        Me.ToolStrip_Interface_pgSQL.Name = "ToolStrip_Interface_pgSQL"
        Me.ToolStrip_Interface_pgSQL.Size = New System.Drawing.Size(1200, 25)
        Me.ToolStrip_Interface_pgSQL.TabIndex = 3
        Me.ToolStrip_Interface_pgSQL.Text = "ToolStrip_Interface_pgSQL"
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Size = New System.Drawing.Size(72, 22)
        Me.ToolStripLabel10.Text = "Datenbank:"
        '
        'ToolStripButton_Laden_pgSQL
        '
        Me.ToolStripButton_Laden_pgSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Laden_pgSQL.Name = "ToolStripButton_Laden_pgSQL"
        Me.ToolStripButton_Laden_pgSQL.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton_Laden_pgSQL.Text = "Laden (pgSQL)"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Speichern_pgSQL
        '
        Me.ToolStripButton_Speichern_pgSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Speichern_pgSQL.Name = "ToolStripButton_Speichern_pgSQL"
        Me.ToolStripButton_Speichern_pgSQL.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripButton_Speichern_pgSQL.Text = "Speichern (pgSQL)"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_Speichern_pgSQL
        '
        Me.ToolStripSplitButton_Speichern_pgSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Speichern_pgSQL.Name = "ToolStripSplitButton_Speichern_pgSQL"
        Me.ToolStripSplitButton_Speichern_pgSQL.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripSplitButton_Speichern_pgSQL.Text = "Speichern unter (pgSQL)"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton_MDB_DatenstrukturErstellen
        '
        Me.ToolStripSplitButton_MDB_DatenstrukturErstellen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_MDB_DatenstrukturErstellen.Name = "ToolStripSplitButton_MDB_DatenstrukturErstellen"
        Me.ToolStripSplitButton_MDB_DatenstrukturErstellen.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripSplitButton_MDB_DatenstrukturErstellen.Text = "MDB-Datenstruktur erstellen"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Visible = False
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'Panel_Kopfzeile
        '
        Me.Panel_Kopfzeile.BackColor = System.Drawing.Color.White
        Me.Panel_Kopfzeile.Controls.Add(Me.Label2)
        Me.Panel_Kopfzeile.Controls.Add(Me.TextBox_Header_Mandantennummer)
        Me.Panel_Kopfzeile.Controls.Add(Me.Label4)
        Me.Panel_Kopfzeile.Controls.Add(Me.TextBox_Header_Erntemassnahme_ID)
        Me.Panel_Kopfzeile.Controls.Add(Me.TextBox_Header_Erntemassnahme_Name)
        Me.Panel_Kopfzeile.Controls.Add(Me.Label19)
        Me.Panel_Kopfzeile.Controls.Add(Me.DateTimePicker_Erntemassnahme_Startdatum)
        Me.Panel_Kopfzeile.Controls.Add(Me.Panel5)
        Me.Panel_Kopfzeile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Kopfzeile.Location = New System.Drawing.Point(0, 115)
        Me.Panel_Kopfzeile.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Kopfzeile.Name = "Panel_Kopfzeile"
        Me.Panel_Kopfzeile.Size = New System.Drawing.Size(1200, 34)
        Me.Panel_Kopfzeile.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Mandantennummer:"
        '
        'TextBox_Header_Mandantennummer
        '
        Me.TextBox_Header_Mandantennummer.ReadOnly = True
        Me.TextBox_Header_Mandantennummer.Location = New System.Drawing.Point(112, 7)
        Me.TextBox_Header_Mandantennummer.Name = "TextBox_Header_Mandantennummer"
        Me.TextBox_Header_Mandantennummer.Size = New System.Drawing.Size(130, 20)
        Me.TextBox_Header_Mandantennummer.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(258, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Erntemaßnahme:"
        '
        'TextBox_Header_Erntemassnahme_ID
        '
        Me.TextBox_Header_Erntemassnahme_ID.ReadOnly = True
        Me.TextBox_Header_Erntemassnahme_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox_Header_Erntemassnahme_ID.Location = New System.Drawing.Point(350, 7)
        Me.TextBox_Header_Erntemassnahme_ID.Name = "TextBox_Header_Erntemassnahme_ID"
        Me.TextBox_Header_Erntemassnahme_ID.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Header_Erntemassnahme_ID.TabIndex = 4
        '
        'TextBox_Header_Erntemassnahme_Name
        '
        Me.TextBox_Header_Erntemassnahme_Name.ReadOnly = True
        Me.TextBox_Header_Erntemassnahme_Name.Location = New System.Drawing.Point(406, 7)
        Me.TextBox_Header_Erntemassnahme_Name.Name = "TextBox_Header_Erntemassnahme_Name"
        Me.TextBox_Header_Erntemassnahme_Name.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_Header_Erntemassnahme_Name.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(682, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Startdatum:"
        '
        'DateTimePicker_Erntemassnahme_Startdatum
        '
        Me.DateTimePicker_Erntemassnahme_Startdatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker_Erntemassnahme_Startdatum.Location = New System.Drawing.Point(748, 7)
        Me.DateTimePicker_Erntemassnahme_Startdatum.Name = "DateTimePicker_Erntemassnahme_Startdatum"
        Me.DateTimePicker_Erntemassnahme_Startdatum.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker_Erntemassnahme_Startdatum.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 33)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1200, 1)
        Me.Panel5.TabIndex = 8
        '
        'SplitContainer_Uebersicht
        '
        Me.SplitContainer_Uebersicht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Uebersicht.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer_Uebersicht.Location = New System.Drawing.Point(0, 149)
        Me.SplitContainer_Uebersicht.Margin = New System.Windows.Forms.Padding(0)
        '
        'SplitContainer_Uebersicht.Panel1
        '
        Me.SplitContainer_Uebersicht.Panel1.Controls.Add(Me.TabControl_Kontakt)
        '
        'SplitContainer_Uebersicht.Panel2
        '
        Me.SplitContainer_Uebersicht.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_Allgemein)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_Allgemein)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_Lagereingang)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_Lagereingang)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_MaschinenEinsatz)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_MaschinenEinsatz)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_Produkte)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_Produkte)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_Flurstueck)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_Flurstueck)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_Maschine)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_Maschine)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TextBox_Tab_Ergaenzungsdaten)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Button_Tab_Ergaenzungsdaten)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer_Uebersicht.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer_Uebersicht.Name = "SplitContainer_Uebersicht"
        Me.SplitContainer_Uebersicht.Size = New System.Drawing.Size(1200, 629)
        Me.SplitContainer_Uebersicht.SplitterDistance = 950
        Me.SplitContainer_Uebersicht.TabIndex = 5
        '
        'TabControl_Kontakt
        '
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_Allgemein)
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_Lagereingang)
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_MaschinenEinsatz)
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_Produkte)
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_Lieferant_Mitarbeiter)
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_Maschinen)
        Me.TabControl_Kontakt.Controls.Add(Me.TabPage_Ergaenzungsdaten)
        Me.TabControl_Kontakt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_Kontakt.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_Kontakt.Name = "TabControl_Kontakt"
        Me.TabControl_Kontakt.SelectedIndex = 0
        Me.TabControl_Kontakt.Size = New System.Drawing.Size(950, 629)
        Me.TabControl_Kontakt.TabIndex = 0
        '
        'TextBox_Tab_Allgemein
        '
        Me.TextBox_Tab_Allgemein.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_Allgemein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_Allgemein.ReadOnly = True
        Me.TextBox_Tab_Allgemein.Text = "Allgemein"
        Me.TextBox_Tab_Allgemein.Location = New System.Drawing.Point(8, 10)
        Me.TextBox_Tab_Allgemein.Name = "TextBox_Tab_Allgemein"
        Me.TextBox_Tab_Allgemein.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_Allgemein.TabIndex = 9
        '
        'Button_Tab_Allgemein
        '
        Me.Button_Tab_Allgemein.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_Allgemein.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_Allgemein.Location = New System.Drawing.Point(192, 9)
        Me.Button_Tab_Allgemein.Name = "Button_Tab_Allgemein"
        Me.Button_Tab_Allgemein.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_Allgemein.TabIndex = 10
        Me.Button_Tab_Allgemein.TabStop = False
        Me.Button_Tab_Allgemein.UseVisualStyleBackColor = False
        '
        'TextBox_Tab_Lagereingang
        '
        Me.TextBox_Tab_Lagereingang.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_Lagereingang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_Lagereingang.ReadOnly = True
        Me.TextBox_Tab_Lagereingang.Text = "Lagereingang"
        Me.TextBox_Tab_Lagereingang.Location = New System.Drawing.Point(8, 40)
        Me.TextBox_Tab_Lagereingang.Name = "TextBox_Tab_Lagereingang"
        Me.TextBox_Tab_Lagereingang.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_Lagereingang.TabIndex = 11
        '
        'Button_Tab_Lagereingang
        '
        Me.Button_Tab_Lagereingang.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_Lagereingang.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_Lagereingang.Location = New System.Drawing.Point(192, 39)
        Me.Button_Tab_Lagereingang.Name = "Button_Tab_Lagereingang"
        Me.Button_Tab_Lagereingang.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_Lagereingang.TabIndex = 12
        Me.Button_Tab_Lagereingang.TabStop = False
        Me.Button_Tab_Lagereingang.UseVisualStyleBackColor = False
        '
        'TextBox_Tab_MaschinenEinsatz
        '
        Me.TextBox_Tab_MaschinenEinsatz.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_MaschinenEinsatz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_MaschinenEinsatz.ReadOnly = True
        Me.TextBox_Tab_MaschinenEinsatz.Text = "Maschineneinsatz"
        Me.TextBox_Tab_MaschinenEinsatz.Location = New System.Drawing.Point(8, 70)
        Me.TextBox_Tab_MaschinenEinsatz.Name = "TextBox_Tab_MaschinenEinsatz"
        Me.TextBox_Tab_MaschinenEinsatz.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_MaschinenEinsatz.TabIndex = 13
        '
        'Button_Tab_MaschinenEinsatz
        '
        Me.Button_Tab_MaschinenEinsatz.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_MaschinenEinsatz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_MaschinenEinsatz.Location = New System.Drawing.Point(192, 69)
        Me.Button_Tab_MaschinenEinsatz.Name = "Button_Tab_MaschinenEinsatz"
        Me.Button_Tab_MaschinenEinsatz.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_MaschinenEinsatz.TabIndex = 14
        Me.Button_Tab_MaschinenEinsatz.TabStop = False
        Me.Button_Tab_MaschinenEinsatz.UseVisualStyleBackColor = False
        '
        'TextBox_Tab_Produkte
        '
        Me.TextBox_Tab_Produkte.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_Produkte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_Produkte.ReadOnly = True
        Me.TextBox_Tab_Produkte.Text = "Produkte"
        Me.TextBox_Tab_Produkte.Location = New System.Drawing.Point(8, 100)
        Me.TextBox_Tab_Produkte.Name = "TextBox_Tab_Produkte"
        Me.TextBox_Tab_Produkte.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_Produkte.TabIndex = 15
        '
        'Button_Tab_Produkte
        '
        Me.Button_Tab_Produkte.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_Produkte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_Produkte.Location = New System.Drawing.Point(192, 99)
        Me.Button_Tab_Produkte.Name = "Button_Tab_Produkte"
        Me.Button_Tab_Produkte.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_Produkte.TabIndex = 16
        Me.Button_Tab_Produkte.TabStop = False
        Me.Button_Tab_Produkte.UseVisualStyleBackColor = False
        '
        'TextBox_Tab_Flurstueck
        '
        Me.TextBox_Tab_Flurstueck.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_Flurstueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_Flurstueck.ReadOnly = True
        Me.TextBox_Tab_Flurstueck.Text = "Lieferanten / Mitarbeiter"
        Me.TextBox_Tab_Flurstueck.Location = New System.Drawing.Point(8, 130)
        Me.TextBox_Tab_Flurstueck.Name = "TextBox_Tab_Flurstueck"
        Me.TextBox_Tab_Flurstueck.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_Flurstueck.TabIndex = 17
        '
        'Button_Tab_Flurstueck
        '
        Me.Button_Tab_Flurstueck.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_Flurstueck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_Flurstueck.Location = New System.Drawing.Point(192, 129)
        Me.Button_Tab_Flurstueck.Name = "Button_Tab_Flurstueck"
        Me.Button_Tab_Flurstueck.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_Flurstueck.TabIndex = 18
        Me.Button_Tab_Flurstueck.TabStop = False
        Me.Button_Tab_Flurstueck.UseVisualStyleBackColor = False
        '
        'TextBox_Tab_Maschine
        '
        Me.TextBox_Tab_Maschine.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_Maschine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_Maschine.ReadOnly = True
        Me.TextBox_Tab_Maschine.Text = "Maschinen"
        Me.TextBox_Tab_Maschine.Location = New System.Drawing.Point(8, 160)
        Me.TextBox_Tab_Maschine.Name = "TextBox_Tab_Maschine"
        Me.TextBox_Tab_Maschine.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_Maschine.TabIndex = 19
        '
        'Button_Tab_Maschine
        '
        Me.Button_Tab_Maschine.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_Maschine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_Maschine.Location = New System.Drawing.Point(192, 159)
        Me.Button_Tab_Maschine.Name = "Button_Tab_Maschine"
        Me.Button_Tab_Maschine.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_Maschine.TabIndex = 20
        Me.Button_Tab_Maschine.TabStop = False
        Me.Button_Tab_Maschine.UseVisualStyleBackColor = False
        '
        'TextBox_Tab_Ergaenzungsdaten
        '
        Me.TextBox_Tab_Ergaenzungsdaten.BackColor = System.Drawing.Color.White
        Me.TextBox_Tab_Ergaenzungsdaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Tab_Ergaenzungsdaten.ReadOnly = True
        Me.TextBox_Tab_Ergaenzungsdaten.Text = "Ergänzungsdaten"
        Me.TextBox_Tab_Ergaenzungsdaten.Location = New System.Drawing.Point(8, 190)
        Me.TextBox_Tab_Ergaenzungsdaten.Name = "TextBox_Tab_Ergaenzungsdaten"
        Me.TextBox_Tab_Ergaenzungsdaten.Size = New System.Drawing.Size(180, 20)
        Me.TextBox_Tab_Ergaenzungsdaten.TabIndex = 21
        '
        'Button_Tab_Ergaenzungsdaten
        '
        Me.Button_Tab_Ergaenzungsdaten.BackColor = System.Drawing.Color.Red
        Me.Button_Tab_Ergaenzungsdaten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tab_Ergaenzungsdaten.Location = New System.Drawing.Point(192, 189)
        Me.Button_Tab_Ergaenzungsdaten.Name = "Button_Tab_Ergaenzungsdaten"
        Me.Button_Tab_Ergaenzungsdaten.Size = New System.Drawing.Size(24, 22)
        Me.Button_Tab_Ergaenzungsdaten.TabIndex = 22
        Me.Button_Tab_Ergaenzungsdaten.TabStop = False
        Me.Button_Tab_Ergaenzungsdaten.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(8, 230)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(208, 20)
        Me.Panel3.TabIndex = 23
        Me.Panel3.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 256)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(208, 20)
        Me.TableLayoutPanel2.TabIndex = 24
        Me.TableLayoutPanel2.Visible = False
        '
        'TabPage_Allgemein
        '
        Me.TabPage_Allgemein.Controls.Add(Me.TableLayoutPanel_Allgemein)
        Me.TabPage_Allgemein.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Allgemein.Name = "TabPage_Allgemein"
        Me.TabPage_Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Allgemein.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_Allgemein.TabIndex = 0
        Me.TabPage_Allgemein.Text = "Allgemein"
        Me.TabPage_Allgemein.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Allgemein
        '
        Me.TableLayoutPanel_Allgemein.ColumnCount = 1
        Me.TableLayoutPanel_Allgemein.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Allgemein.Controls.Add(Me.ToolStrip3, 0, 0)
        Me.TableLayoutPanel_Allgemein.Controls.Add(Me.Panel16, 0, 1)
        Me.TableLayoutPanel_Allgemein.Controls.Add(Me.Panel_Allgemein1, 0, 2)
        Me.TableLayoutPanel_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Allgemein.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Allgemein.Name = "TableLayoutPanel_Allgemein"
        Me.TableLayoutPanel_Allgemein.RowCount = 3
        Me.TableLayoutPanel_Allgemein.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Allgemein.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Allgemein.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Allgemein.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Allgemein.TabIndex = 0
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_Allgemein_Bearbeitung, Me.ToolStripLabel2, Me.ToolStripSeparator7, Me.ToolStripButton5})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton_Tab_Allgemein_Bearbeitung
        '
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.Name = "ToolStripButton_Tab_Allgemein_Bearbeitung"
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_Allgemein_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel2.Text = "Bearbeitung abgeschlossen:"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Visible = False
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.Controls.Add(Me.TextBox11)
        Me.Panel16.Controls.Add(Me.TextBox9)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(3, 28)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(940, 24)
        Me.Panel16.TabIndex = 1
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.TabStop = False
        Me.TextBox9.Text = "Allgemeine Angaben zum Mandanten: Kontaktdaten, Steuernummer und Bankverbindung"
        Me.TextBox9.Location = New System.Drawing.Point(0, 0)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(940, 13)
        Me.TextBox9.TabIndex = 25
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.TabStop = False
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox11.Text = "F1: Hilfe zum ausgewählten Eingabefeld"
        Me.TextBox11.Location = New System.Drawing.Point(580, 0)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(360, 13)
        Me.TextBox11.TabIndex = 26
        '
        'Panel_Allgemein1
        '
        Me.Panel_Allgemein1.AutoScroll = True
        Me.Panel_Allgemein1.BackColor = System.Drawing.Color.White
        Me.Panel_Allgemein1.Controls.Add(Me.Label3)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Firma)
        Me.Panel_Allgemein1.Controls.Add(Me.Label5)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Vorname)
        Me.Panel_Allgemein1.Controls.Add(Me.Label6)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Nachname)
        Me.Panel_Allgemein1.Controls.Add(Me.Label7)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr)
        Me.Panel_Allgemein1.Controls.Add(Me.Label8)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_PLZ)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Ort)
        Me.Panel_Allgemein1.Controls.Add(Me.Label9)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Tel)
        Me.Panel_Allgemein1.Controls.Add(Me.Label10)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Fax)
        Me.Panel_Allgemein1.Controls.Add(Me.Label11)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Mobil)
        Me.Panel_Allgemein1.Controls.Add(Me.Label12)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Email)
        Me.Panel_Allgemein1.Controls.Add(Me.Label13)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Steuernummer)
        Me.Panel_Allgemein1.Controls.Add(Me.Label14)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_SteuerID)
        Me.Panel_Allgemein1.Controls.Add(Me.Label15)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Bankname)
        Me.Panel_Allgemein1.Controls.Add(Me.Label16)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_BLZ)
        Me.Panel_Allgemein1.Controls.Add(Me.Label17)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Kontonummer)
        Me.Panel_Allgemein1.Controls.Add(Me.GroupBox_Umsatzbesteuerung)
        Me.Panel_Allgemein1.Controls.Add(Me.CheckBox_Gewerbebetrieb)
        Me.Panel_Allgemein1.Controls.Add(Me.Label18)
        Me.Panel_Allgemein1.Controls.Add(Me.TextBox_Allgemein_Anmerkung)
        Me.Panel_Allgemein1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Allgemein1.Location = New System.Drawing.Point(3, 58)
        Me.Panel_Allgemein1.Name = "Panel_Allgemein1"
        Me.Panel_Allgemein1.Size = New System.Drawing.Size(940, 536)
        Me.Panel_Allgemein1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Firma:"
        '
        'TextBox_Allgemein_Kontakt_Firma
        '
        Me.TextBox_Allgemein_Kontakt_Firma.Location = New System.Drawing.Point(150, 12)
        Me.TextBox_Allgemein_Kontakt_Firma.Name = "TextBox_Allgemein_Kontakt_Firma"
        Me.TextBox_Allgemein_Kontakt_Firma.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Firma.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Vorname:"
        '
        'TextBox_Allgemein_Kontakt_Vorname
        '
        Me.TextBox_Allgemein_Kontakt_Vorname.Location = New System.Drawing.Point(150, 38)
        Me.TextBox_Allgemein_Kontakt_Vorname.Name = "TextBox_Allgemein_Kontakt_Vorname"
        Me.TextBox_Allgemein_Kontakt_Vorname.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Vorname.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Nachname:"
        '
        'TextBox_Allgemein_Kontakt_Nachname
        '
        Me.TextBox_Allgemein_Kontakt_Nachname.Location = New System.Drawing.Point(150, 64)
        Me.TextBox_Allgemein_Kontakt_Nachname.Name = "TextBox_Allgemein_Kontakt_Nachname"
        Me.TextBox_Allgemein_Kontakt_Nachname.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Nachname.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Straße / Hausnummer:"
        '
        'TextBox_Allgemein_Kontakt_Strasse_Hausnr
        '
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Location = New System.Drawing.Point(150, 90)
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Name = "TextBox_Allgemein_Kontakt_Strasse_Hausnr"
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "PLZ / Ort:"
        '
        'TextBox_Allgemein_Kontakt_PLZ
        '
        Me.TextBox_Allgemein_Kontakt_PLZ.Location = New System.Drawing.Point(150, 116)
        Me.TextBox_Allgemein_Kontakt_PLZ.Name = "TextBox_Allgemein_Kontakt_PLZ"
        Me.TextBox_Allgemein_Kontakt_PLZ.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_Allgemein_Kontakt_PLZ.TabIndex = 36
        '
        'TextBox_Allgemein_Kontakt_Ort
        '
        Me.TextBox_Allgemein_Kontakt_Ort.Location = New System.Drawing.Point(216, 116)
        Me.TextBox_Allgemein_Kontakt_Ort.Name = "TextBox_Allgemein_Kontakt_Ort"
        Me.TextBox_Allgemein_Kontakt_Ort.Size = New System.Drawing.Size(204, 20)
        Me.TextBox_Allgemein_Kontakt_Ort.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Telefon:"
        '
        'TextBox_Allgemein_Kontakt_Tel
        '
        Me.TextBox_Allgemein_Kontakt_Tel.Location = New System.Drawing.Point(150, 142)
        Me.TextBox_Allgemein_Kontakt_Tel.Name = "TextBox_Allgemein_Kontakt_Tel"
        Me.TextBox_Allgemein_Kontakt_Tel.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Tel.TabIndex = 39
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Fax:"
        '
        'TextBox_Allgemein_Kontakt_Fax
        '
        Me.TextBox_Allgemein_Kontakt_Fax.Location = New System.Drawing.Point(150, 168)
        Me.TextBox_Allgemein_Kontakt_Fax.Name = "TextBox_Allgemein_Kontakt_Fax"
        Me.TextBox_Allgemein_Kontakt_Fax.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Fax.TabIndex = 41
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 197)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Mobil:"
        '
        'TextBox_Allgemein_Kontakt_Mobil
        '
        Me.TextBox_Allgemein_Kontakt_Mobil.Location = New System.Drawing.Point(150, 194)
        Me.TextBox_Allgemein_Kontakt_Mobil.Name = "TextBox_Allgemein_Kontakt_Mobil"
        Me.TextBox_Allgemein_Kontakt_Mobil.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Mobil.TabIndex = 43
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 223)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 13)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "E-Mail:"
        '
        'TextBox_Allgemein_Kontakt_Email
        '
        Me.TextBox_Allgemein_Kontakt_Email.Location = New System.Drawing.Point(150, 220)
        Me.TextBox_Allgemein_Kontakt_Email.Name = "TextBox_Allgemein_Kontakt_Email"
        Me.TextBox_Allgemein_Kontakt_Email.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontakt_Email.TabIndex = 45
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(460, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Steuernummer:"
        '
        'TextBox_Allgemein_Steuernummer
        '
        Me.TextBox_Allgemein_Steuernummer.Location = New System.Drawing.Point(580, 12)
        Me.TextBox_Allgemein_Steuernummer.Name = "TextBox_Allgemein_Steuernummer"
        Me.TextBox_Allgemein_Steuernummer.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Steuernummer.TabIndex = 47
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(460, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Steuer-ID:"
        '
        'TextBox_Allgemein_SteuerID
        '
        Me.TextBox_Allgemein_SteuerID.Location = New System.Drawing.Point(580, 38)
        Me.TextBox_Allgemein_SteuerID.Name = "TextBox_Allgemein_SteuerID"
        Me.TextBox_Allgemein_SteuerID.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_SteuerID.TabIndex = 49
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(460, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Bankname:"
        '
        'TextBox_Allgemein_Bankname
        '
        Me.TextBox_Allgemein_Bankname.Location = New System.Drawing.Point(580, 64)
        Me.TextBox_Allgemein_Bankname.Name = "TextBox_Allgemein_Bankname"
        Me.TextBox_Allgemein_Bankname.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Bankname.TabIndex = 51
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(460, 93)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "BLZ:"
        '
        'TextBox_Allgemein_BLZ
        '
        Me.TextBox_Allgemein_BLZ.Location = New System.Drawing.Point(580, 90)
        Me.TextBox_Allgemein_BLZ.Name = "TextBox_Allgemein_BLZ"
        Me.TextBox_Allgemein_BLZ.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_BLZ.TabIndex = 53
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(460, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "Kontonummer:"
        '
        'TextBox_Allgemein_Kontonummer
        '
        Me.TextBox_Allgemein_Kontonummer.Location = New System.Drawing.Point(580, 116)
        Me.TextBox_Allgemein_Kontonummer.Name = "TextBox_Allgemein_Kontonummer"
        Me.TextBox_Allgemein_Kontonummer.Size = New System.Drawing.Size(270, 20)
        Me.TextBox_Allgemein_Kontonummer.TabIndex = 55
        '
        'GroupBox_Umsatzbesteuerung
        '
        Me.GroupBox_Umsatzbesteuerung.Controls.Add(Me.RadioButton_Allgemein_USt_pauschalierend)
        Me.GroupBox_Umsatzbesteuerung.Controls.Add(Me.RadioButton_Allgemein_USt_optierend)
        Me.GroupBox_Umsatzbesteuerung.Location = New System.Drawing.Point(460, 142)
        Me.GroupBox_Umsatzbesteuerung.Name = "GroupBox_Umsatzbesteuerung"
        Me.GroupBox_Umsatzbesteuerung.Size = New System.Drawing.Size(390, 70)
        Me.GroupBox_Umsatzbesteuerung.TabIndex = 56
        Me.GroupBox_Umsatzbesteuerung.TabStop = False
        Me.GroupBox_Umsatzbesteuerung.Text = "Umsatzbesteuerung"
        '
        'RadioButton_Allgemein_USt_pauschalierend
        '
        Me.RadioButton_Allgemein_USt_pauschalierend.AutoSize = True
        Me.RadioButton_Allgemein_USt_pauschalierend.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton_Allgemein_USt_pauschalierend.Name = "RadioButton_Allgemein_USt_pauschalierend"
        Me.RadioButton_Allgemein_USt_pauschalierend.Size = New System.Drawing.Size(292, 17)
        Me.RadioButton_Allgemein_USt_pauschalierend.TabIndex = 0
        Me.RadioButton_Allgemein_USt_pauschalierend.TabStop = True
        Me.RadioButton_Allgemein_USt_pauschalierend.Text = "pauschalierend (Durchschnittssatz § 24 UStG)"
        Me.RadioButton_Allgemein_USt_pauschalierend.UseVisualStyleBackColor = True
        '
        'RadioButton_Allgemein_USt_optierend
        '
        Me.RadioButton_Allgemein_USt_optierend.AutoSize = True
        Me.RadioButton_Allgemein_USt_optierend.Location = New System.Drawing.Point(12, 43)
        Me.RadioButton_Allgemein_USt_optierend.Name = "RadioButton_Allgemein_USt_optierend"
        Me.RadioButton_Allgemein_USt_optierend.Size = New System.Drawing.Size(193, 17)
        Me.RadioButton_Allgemein_USt_optierend.TabIndex = 1
        Me.RadioButton_Allgemein_USt_optierend.TabStop = True
        Me.RadioButton_Allgemein_USt_optierend.Text = "optierend (Regelbesteuerung)"
        Me.RadioButton_Allgemein_USt_optierend.UseVisualStyleBackColor = True
        '
        'CheckBox_Gewerbebetrieb
        '
        Me.CheckBox_Gewerbebetrieb.AutoSize = True
        Me.CheckBox_Gewerbebetrieb.Location = New System.Drawing.Point(463, 222)
        Me.CheckBox_Gewerbebetrieb.Name = "CheckBox_Gewerbebetrieb"
        Me.CheckBox_Gewerbebetrieb.Size = New System.Drawing.Size(106, 17)
        Me.CheckBox_Gewerbebetrieb.TabIndex = 57
        Me.CheckBox_Gewerbebetrieb.Text = "Gewerbebetrieb"
        Me.CheckBox_Gewerbebetrieb.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 261)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Anmerkung:"
        '
        'TextBox_Allgemein_Anmerkung
        '
        Me.TextBox_Allgemein_Anmerkung.Multiline = True
        Me.TextBox_Allgemein_Anmerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Allgemein_Anmerkung.Location = New System.Drawing.Point(150, 258)
        Me.TextBox_Allgemein_Anmerkung.Name = "TextBox_Allgemein_Anmerkung"
        Me.TextBox_Allgemein_Anmerkung.Size = New System.Drawing.Size(700, 80)
        Me.TextBox_Allgemein_Anmerkung.TabIndex = 59
        '
        'TabPage_Lagereingang
        '
        Me.TabPage_Lagereingang.Controls.Add(Me.TableLayoutPanel_Lagereingang)
        Me.TabPage_Lagereingang.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Lagereingang.Name = "TabPage_Lagereingang"
        Me.TabPage_Lagereingang.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Lagereingang.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_Lagereingang.TabIndex = 1
        Me.TabPage_Lagereingang.Text = "Lagereingang"
        Me.TabPage_Lagereingang.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Lagereingang
        '
        Me.TableLayoutPanel_Lagereingang.ColumnCount = 1
        Me.TableLayoutPanel_Lagereingang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Lagereingang.Controls.Add(Me.ToolStrip4, 0, 0)
        Me.TableLayoutPanel_Lagereingang.Controls.Add(Me.Panel10, 0, 1)
        Me.TableLayoutPanel_Lagereingang.Controls.Add(Me.DataGridView_Lagereingang, 0, 2)
        Me.TableLayoutPanel_Lagereingang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Lagereingang.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Lagereingang.Name = "TableLayoutPanel_Lagereingang"
        Me.TableLayoutPanel_Lagereingang.RowCount = 3
        Me.TableLayoutPanel_Lagereingang.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Lagereingang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Lagereingang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Lagereingang.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Lagereingang.TabIndex = 0
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_Lagereingang_Bearbeitung, Me.ToolStripLabel6, Me.ToolStripButton_Tab_Lagereingang_Neu, Me.ToolStripSeparator30, Me.ToolStripButton_Tab_Lagereingang_Entfernen, Me.ToolStripSeparator31, Me.ToolStripButton_Wiegeschein_Import, Me.ToolStripSeparator16, Me.ToolStripButton_Wiegeschein_Verbuchen, Me.ToolStripSeparator17, Me.ToolStripButton_Lagereingang_Netto_verbuchen, Me.ToolStripSeparator39, Me.ToolStripButton_Lagereingang_Export_DGV, Me.ToolStripSeparator37})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Controls.Add(Me.TextBox6)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 28)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(940, 24)
        Me.Panel10.TabIndex = 1
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = "Lagereingang: Wiegescheine der Erntemaßnahme"
        Me.TextBox6.Location = New System.Drawing.Point(0, 0)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(940, 13)
        Me.TextBox6.TabIndex = 60
        '
        'DataGridView_Lagereingang
        '
        Me.DataGridView_Lagereingang.AllowUserToAddRows = False
        Me.DataGridView_Lagereingang.AllowUserToDeleteRows = False
        Me.DataGridView_Lagereingang.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Lagereingang.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Lagereingang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Lagereingang.Location = New System.Drawing.Point(3, 58)
        Me.DataGridView_Lagereingang.Name = "DataGridView_Lagereingang"
        Me.DataGridView_Lagereingang.Size = New System.Drawing.Size(940, 536)
        Me.DataGridView_Lagereingang.TabIndex = 2
        '
        'ToolStripButton_Tab_Lagereingang_Bearbeitung
        '
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.Name = "ToolStripButton_Tab_Lagereingang_Bearbeitung"
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_Lagereingang_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel6.Text = "Bearbeitung abgeschlossen:"
        '
        'ToolStripButton_Tab_Lagereingang_Neu
        '
        Me.ToolStripButton_Tab_Lagereingang_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Lagereingang_Neu.Name = "ToolStripButton_Tab_Lagereingang_Neu"
        Me.ToolStripButton_Tab_Lagereingang_Neu.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton_Tab_Lagereingang_Neu.Text = "Neu"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Tab_Lagereingang_Entfernen
        '
        Me.ToolStripButton_Tab_Lagereingang_Entfernen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Lagereingang_Entfernen.Name = "ToolStripButton_Tab_Lagereingang_Entfernen"
        Me.ToolStripButton_Tab_Lagereingang_Entfernen.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton_Tab_Lagereingang_Entfernen.Text = "Entfernen"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Wiegeschein_Import
        '
        Me.ToolStripButton_Wiegeschein_Import.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Wiegeschein_Import.Name = "ToolStripButton_Wiegeschein_Import"
        Me.ToolStripButton_Wiegeschein_Import.Size = New System.Drawing.Size(158, 22)
        Me.ToolStripButton_Wiegeschein_Import.Text = "Wiegescheine importieren"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Wiegeschein_Verbuchen
        '
        Me.ToolStripButton_Wiegeschein_Verbuchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Wiegeschein_Verbuchen.Name = "ToolStripButton_Wiegeschein_Verbuchen"
        Me.ToolStripButton_Wiegeschein_Verbuchen.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripButton_Wiegeschein_Verbuchen.Text = "Wiegescheine zuordnen"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Lagereingang_Netto_verbuchen
        '
        Me.ToolStripButton_Lagereingang_Netto_verbuchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Lagereingang_Netto_verbuchen.ToolTipText = "Netto aus Brutto - Tara berechnen"
        Me.ToolStripButton_Lagereingang_Netto_verbuchen.Name = "ToolStripButton_Lagereingang_Netto_verbuchen"
        Me.ToolStripButton_Lagereingang_Netto_verbuchen.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripButton_Lagereingang_Netto_verbuchen.Text = "Netto verbuchen"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Lagereingang_Export_DGV
        '
        Me.ToolStripButton_Lagereingang_Export_DGV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Lagereingang_Export_DGV.Name = "ToolStripButton_Lagereingang_Export_DGV"
        Me.ToolStripButton_Lagereingang_Export_DGV.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Lagereingang_Export_DGV.Text = "Export"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_MaschinenEinsatz
        '
        Me.TabPage_MaschinenEinsatz.Controls.Add(Me.TableLayoutPanel_Tab_MaschinenEinsatz)
        Me.TabPage_MaschinenEinsatz.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage_MaschinenEinsatz.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_MaschinenEinsatz.Name = "TabPage_MaschinenEinsatz"
        Me.TabPage_MaschinenEinsatz.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_MaschinenEinsatz.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_MaschinenEinsatz.TabIndex = 2
        Me.TabPage_MaschinenEinsatz.Text = "Maschineneinsatz"
        Me.TabPage_MaschinenEinsatz.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Tab_MaschinenEinsatz
        '
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.ColumnCount = 1
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Controls.Add(Me.DataGridView_MaschinenEinsatz, 0, 2)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Name = "TableLayoutPanel_Tab_MaschinenEinsatz"
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.RowCount = 3
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.TabIndex = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung, Me.ToolStripLabel3, Me.ToolStripButton_Tab_MaschinenEinsatz_Neu, Me.ToolStripSeparator4, Me.ToolStripButton_Tab_MaschinenEinsatz_Entfernen, Me.ToolStripSeparator6, Me.ToolStripButton_Maschineneinsatz_Export_DGV, Me.ToolStripSeparator38})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.TextBox2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(940, 24)
        Me.Panel4.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Maschineneinsatz: Einsatzzeiten, Betriebsstunden und Kraftstoffverbrauch"
        Me.TextBox2.Location = New System.Drawing.Point(0, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(940, 13)
        Me.TextBox2.TabIndex = 61
        '
        'DataGridView_MaschinenEinsatz
        '
        Me.DataGridView_MaschinenEinsatz.AllowUserToAddRows = False
        Me.DataGridView_MaschinenEinsatz.AllowUserToDeleteRows = False
        Me.DataGridView_MaschinenEinsatz.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_MaschinenEinsatz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_MaschinenEinsatz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_MaschinenEinsatz.Location = New System.Drawing.Point(3, 58)
        Me.DataGridView_MaschinenEinsatz.Name = "DataGridView_MaschinenEinsatz"
        Me.DataGridView_MaschinenEinsatz.Size = New System.Drawing.Size(940, 536)
        Me.DataGridView_MaschinenEinsatz.TabIndex = 2
        '
        'ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung
        '
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Name = "ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung"
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel3.Text = "Bearbeitung abgeschlossen:"
        '
        'ToolStripButton_Tab_MaschinenEinsatz_Neu
        '
        Me.ToolStripButton_Tab_MaschinenEinsatz_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_MaschinenEinsatz_Neu.Name = "ToolStripButton_Tab_MaschinenEinsatz_Neu"
        Me.ToolStripButton_Tab_MaschinenEinsatz_Neu.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton_Tab_MaschinenEinsatz_Neu.Text = "Neu"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Tab_MaschinenEinsatz_Entfernen
        '
        Me.ToolStripButton_Tab_MaschinenEinsatz_Entfernen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_MaschinenEinsatz_Entfernen.Name = "ToolStripButton_Tab_MaschinenEinsatz_Entfernen"
        Me.ToolStripButton_Tab_MaschinenEinsatz_Entfernen.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton_Tab_MaschinenEinsatz_Entfernen.Text = "Entfernen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Maschineneinsatz_Export_DGV
        '
        Me.ToolStripButton_Maschineneinsatz_Export_DGV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Maschineneinsatz_Export_DGV.Name = "ToolStripButton_Maschineneinsatz_Export_DGV"
        Me.ToolStripButton_Maschineneinsatz_Export_DGV.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Maschineneinsatz_Export_DGV.Text = "Export"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(6, 25)
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.DataGridView1, 0, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(300, 200)
        Me.TableLayoutPanel3.TabIndex = 1
        Me.TableLayoutPanel3.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripLabel1, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(300, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripButton2.Text = "Nein"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton3.Text = "Neu"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton4.Text = "Entfernen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(294, 24)
        Me.Panel2.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = ""
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(294, 13)
        Me.TextBox1.TabIndex = 62
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 58)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(294, 139)
        Me.DataGridView1.TabIndex = 2
        '
        'TabPage_Produkte
        '
        Me.TabPage_Produkte.Controls.Add(Me.TableLayoutPanel_Produkt)
        Me.TabPage_Produkte.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Produkte.Name = "TabPage_Produkte"
        Me.TabPage_Produkte.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Produkte.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_Produkte.TabIndex = 3
        Me.TabPage_Produkte.Text = "Produkte"
        Me.TabPage_Produkte.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Produkt
        '
        Me.TableLayoutPanel_Produkt.ColumnCount = 1
        Me.TableLayoutPanel_Produkt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Produkt.Controls.Add(Me.ToolStrip5, 0, 0)
        Me.TableLayoutPanel_Produkt.Controls.Add(Me.Panel6, 0, 1)
        Me.TableLayoutPanel_Produkt.Controls.Add(Me.DataGridView_Produkt, 0, 2)
        Me.TableLayoutPanel_Produkt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Produkt.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Produkt.Name = "TableLayoutPanel_Produkt"
        Me.TableLayoutPanel_Produkt.RowCount = 3
        Me.TableLayoutPanel_Produkt.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Produkt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Produkt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Produkt.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Produkt.TabIndex = 0
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_Produkt_Bearbeitung, Me.ToolStripLabel4, Me.ToolStripButton_Tab_Produkt_Neu, Me.ToolStripSeparator8, Me.ToolStripButton_Tab_Produkt_Entfernen, Me.ToolStripSeparator9, Me.ToolStripButton_Produkt_Export_DGV, Me.ToolStripSeparator34})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip5.TabIndex = 0
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 28)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(940, 24)
        Me.Panel6.TabIndex = 1
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "Produkte: Stammdaten der Produkte"
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(940, 13)
        Me.TextBox3.TabIndex = 63
        '
        'DataGridView_Produkt
        '
        Me.DataGridView_Produkt.AllowUserToAddRows = False
        Me.DataGridView_Produkt.AllowUserToDeleteRows = False
        Me.DataGridView_Produkt.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Produkt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Produkt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Produkt.Location = New System.Drawing.Point(3, 58)
        Me.DataGridView_Produkt.Name = "DataGridView_Produkt"
        Me.DataGridView_Produkt.Size = New System.Drawing.Size(940, 536)
        Me.DataGridView_Produkt.TabIndex = 2
        '
        'ToolStripButton_Tab_Produkt_Bearbeitung
        '
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.Name = "ToolStripButton_Tab_Produkt_Bearbeitung"
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_Produkt_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel4.Text = "Bearbeitung abgeschlossen:"
        '
        'ToolStripButton_Tab_Produkt_Neu
        '
        Me.ToolStripButton_Tab_Produkt_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Produkt_Neu.Name = "ToolStripButton_Tab_Produkt_Neu"
        Me.ToolStripButton_Tab_Produkt_Neu.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton_Tab_Produkt_Neu.Text = "Neu"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Tab_Produkt_Entfernen
        '
        Me.ToolStripButton_Tab_Produkt_Entfernen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Produkt_Entfernen.Name = "ToolStripButton_Tab_Produkt_Entfernen"
        Me.ToolStripButton_Tab_Produkt_Entfernen.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton_Tab_Produkt_Entfernen.Text = "Entfernen"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Produkt_Export_DGV
        '
        Me.ToolStripButton_Produkt_Export_DGV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Produkt_Export_DGV.Name = "ToolStripButton_Produkt_Export_DGV"
        Me.ToolStripButton_Produkt_Export_DGV.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Produkt_Export_DGV.Text = "Export"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_Lieferant_Mitarbeiter
        '
        Me.TabPage_Lieferant_Mitarbeiter.Controls.Add(Me.TableLayoutPanel_Lieferant)
        Me.TabPage_Lieferant_Mitarbeiter.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Lieferant_Mitarbeiter.Name = "TabPage_Lieferant_Mitarbeiter"
        Me.TabPage_Lieferant_Mitarbeiter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Lieferant_Mitarbeiter.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_Lieferant_Mitarbeiter.TabIndex = 4
        Me.TabPage_Lieferant_Mitarbeiter.Text = "Lieferanten / Mitarbeiter"
        Me.TabPage_Lieferant_Mitarbeiter.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Lieferant
        '
        Me.TableLayoutPanel_Lieferant.ColumnCount = 1
        Me.TableLayoutPanel_Lieferant.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Lieferant.Controls.Add(Me.ToolStrip6, 0, 0)
        Me.TableLayoutPanel_Lieferant.Controls.Add(Me.Panel7, 0, 1)
        Me.TableLayoutPanel_Lieferant.Controls.Add(Me.DataGridView_Kontakt, 0, 2)
        Me.TableLayoutPanel_Lieferant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Lieferant.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Lieferant.Name = "TableLayoutPanel_Lieferant"
        Me.TableLayoutPanel_Lieferant.RowCount = 3
        Me.TableLayoutPanel_Lieferant.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Lieferant.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Lieferant.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Lieferant.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Lieferant.TabIndex = 0
        '
        'ToolStrip6
        '
        Me.ToolStrip6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_Kontakt_Bearbeitung, Me.ToolStripLabel5, Me.ToolStripButton_Tab_Kontakt_Neu, Me.ToolStripSeparator10, Me.ToolStripButton_Tab_Kontakt_Entfernen, Me.ToolStripSeparator15, Me.ToolStripButton_Kontakt_Import, Me.ToolStripSeparator18, Me.ToolStripButton_Kontakt_Export_DGV, Me.ToolStripSeparator27})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip6.TabIndex = 0
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.TextBox4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 28)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(940, 24)
        Me.Panel7.TabIndex = 1
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Lieferanten / Mitarbeiter: Stammdaten der Kontakte"
        Me.TextBox4.Location = New System.Drawing.Point(0, 0)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(940, 13)
        Me.TextBox4.TabIndex = 64
        '
        'DataGridView_Kontakt
        '
        Me.DataGridView_Kontakt.AllowUserToAddRows = False
        Me.DataGridView_Kontakt.AllowUserToDeleteRows = False
        Me.DataGridView_Kontakt.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Kontakt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Kontakt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Kontakt.Location = New System.Drawing.Point(3, 58)
        Me.DataGridView_Kontakt.Name = "DataGridView_Kontakt"
        Me.DataGridView_Kontakt.Size = New System.Drawing.Size(940, 536)
        Me.DataGridView_Kontakt.TabIndex = 2
        '
        'ToolStripButton_Tab_Kontakt_Bearbeitung
        '
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.Name = "ToolStripButton_Tab_Kontakt_Bearbeitung"
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_Kontakt_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel5.Text = "Bearbeitung abgeschlossen:"
        '
        'ToolStripButton_Tab_Kontakt_Neu
        '
        Me.ToolStripButton_Tab_Kontakt_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Kontakt_Neu.Name = "ToolStripButton_Tab_Kontakt_Neu"
        Me.ToolStripButton_Tab_Kontakt_Neu.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton_Tab_Kontakt_Neu.Text = "Neu"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Tab_Kontakt_Entfernen
        '
        Me.ToolStripButton_Tab_Kontakt_Entfernen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Kontakt_Entfernen.Name = "ToolStripButton_Tab_Kontakt_Entfernen"
        Me.ToolStripButton_Tab_Kontakt_Entfernen.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton_Tab_Kontakt_Entfernen.Text = "Entfernen"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Kontakt_Import
        '
        Me.ToolStripButton_Kontakt_Import.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Kontakt_Import.Name = "ToolStripButton_Kontakt_Import"
        Me.ToolStripButton_Kontakt_Import.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Kontakt_Import.Text = "Import"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Kontakt_Export_DGV
        '
        Me.ToolStripButton_Kontakt_Export_DGV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Kontakt_Export_DGV.Name = "ToolStripButton_Kontakt_Export_DGV"
        Me.ToolStripButton_Kontakt_Export_DGV.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Kontakt_Export_DGV.Text = "Export"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_Maschinen
        '
        Me.TabPage_Maschinen.Controls.Add(Me.TableLayoutPanel_Maschine)
        Me.TabPage_Maschinen.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Maschinen.Name = "TabPage_Maschinen"
        Me.TabPage_Maschinen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Maschinen.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_Maschinen.TabIndex = 5
        Me.TabPage_Maschinen.Text = "Maschinen"
        Me.TabPage_Maschinen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Maschine
        '
        Me.TableLayoutPanel_Maschine.ColumnCount = 1
        Me.TableLayoutPanel_Maschine.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Maschine.Controls.Add(Me.ToolStrip7, 0, 0)
        Me.TableLayoutPanel_Maschine.Controls.Add(Me.Panel8, 0, 1)
        Me.TableLayoutPanel_Maschine.Controls.Add(Me.DataGridView_Maschinen, 0, 2)
        Me.TableLayoutPanel_Maschine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Maschine.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Maschine.Name = "TableLayoutPanel_Maschine"
        Me.TableLayoutPanel_Maschine.RowCount = 3
        Me.TableLayoutPanel_Maschine.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Maschine.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Maschine.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Maschine.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Maschine.TabIndex = 0
        '
        'ToolStrip7
        '
        Me.ToolStrip7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip7.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_Maschinen_Bearbeitung, Me.ToolStripLabel7, Me.ToolStripButton_Tab_Maschinen_Neu, Me.ToolStripSeparator28, Me.ToolStripButton_Tab_Maschinen_Entfernen, Me.ToolStripSeparator29, Me.ToolStripButton_Maschine_Import, Me.ToolStripSeparator22, Me.ToolStripButton_Maschine_Export_DGV, Me.ToolStripSeparator36})
        Me.ToolStrip7.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip7.Name = "ToolStrip7"
        Me.ToolStrip7.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip7.TabIndex = 0
        Me.ToolStrip7.Text = "ToolStrip7"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.TextBox5)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 28)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(940, 24)
        Me.Panel8.TabIndex = 1
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.TabStop = False
        Me.TextBox5.Text = "Maschinen: Stammdaten der Fahrzeuge und Maschinen"
        Me.TextBox5.Location = New System.Drawing.Point(0, 0)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(940, 13)
        Me.TextBox5.TabIndex = 65
        '
        'DataGridView_Maschinen
        '
        Me.DataGridView_Maschinen.AllowUserToAddRows = False
        Me.DataGridView_Maschinen.AllowUserToDeleteRows = False
        Me.DataGridView_Maschinen.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Maschinen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Maschinen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Maschinen.Location = New System.Drawing.Point(3, 58)
        Me.DataGridView_Maschinen.Name = "DataGridView_Maschinen"
        Me.DataGridView_Maschinen.Size = New System.Drawing.Size(940, 536)
        Me.DataGridView_Maschinen.TabIndex = 2
        '
        'ToolStripButton_Tab_Maschinen_Bearbeitung
        '
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.Name = "ToolStripButton_Tab_Maschinen_Bearbeitung"
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_Maschinen_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel7.Text = "Bearbeitung abgeschlossen:"
        '
        'ToolStripButton_Tab_Maschinen_Neu
        '
        Me.ToolStripButton_Tab_Maschinen_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Maschinen_Neu.Name = "ToolStripButton_Tab_Maschinen_Neu"
        Me.ToolStripButton_Tab_Maschinen_Neu.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton_Tab_Maschinen_Neu.Text = "Neu"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Tab_Maschinen_Entfernen
        '
        Me.ToolStripButton_Tab_Maschinen_Entfernen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_Maschinen_Entfernen.Name = "ToolStripButton_Tab_Maschinen_Entfernen"
        Me.ToolStripButton_Tab_Maschinen_Entfernen.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton_Tab_Maschinen_Entfernen.Text = "Entfernen"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Maschine_Import
        '
        Me.ToolStripButton_Maschine_Import.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Maschine_Import.Name = "ToolStripButton_Maschine_Import"
        Me.ToolStripButton_Maschine_Import.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Maschine_Import.Text = "Import"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Maschine_Export_DGV
        '
        Me.ToolStripButton_Maschine_Export_DGV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Maschine_Export_DGV.Name = "ToolStripButton_Maschine_Export_DGV"
        Me.ToolStripButton_Maschine_Export_DGV.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton_Maschine_Export_DGV.Text = "Export"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_Ergaenzungsdaten
        '
        Me.TabPage_Ergaenzungsdaten.Controls.Add(Me.TableLayoutPanel_Tab_Ergaenzungsdaten)
        Me.TabPage_Ergaenzungsdaten.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Ergaenzungsdaten.Name = "TabPage_Ergaenzungsdaten"
        Me.TabPage_Ergaenzungsdaten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Ergaenzungsdaten.Size = New System.Drawing.Size(952, 603)
        Me.TabPage_Ergaenzungsdaten.TabIndex = 6
        Me.TabPage_Ergaenzungsdaten.Text = "Ergänzungsdaten"
        Me.TabPage_Ergaenzungsdaten.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel_Tab_Ergaenzungsdaten
        '
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.ColumnCount = 1
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Controls.Add(Me.ToolStrip_Ergaenzungsdaten, 0, 0)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Controls.Add(Me.Panel11, 0, 1)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Controls.Add(Me.Panel_Ergaenzungsdaten, 0, 2)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Name = "TableLayoutPanel_Tab_Ergaenzungsdaten"
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.RowCount = 3
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.Size = New System.Drawing.Size(946, 597)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.TabIndex = 0
        '
        'ToolStrip_Ergaenzungsdaten
        '
        Me.ToolStrip_Ergaenzungsdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip_Ergaenzungsdaten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Ergaenzungsdaten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung, Me.ToolStripLabel8})
        Me.ToolStrip_Ergaenzungsdaten.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Ergaenzungsdaten.Name = "ToolStrip_Ergaenzungsdaten"
        Me.ToolStrip_Ergaenzungsdaten.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip_Ergaenzungsdaten.TabIndex = 0
        Me.ToolStrip_Ergaenzungsdaten.Text = "ToolStrip_Ergaenzungsdaten"
        '
        'ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung
        '
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.CheckOnClick = True
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Name = "ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung"
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.Text = "Nein"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripLabel8.Text = "Bearbeitung abgeschlossen:"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.TextBox26)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(3, 28)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(940, 24)
        Me.Panel11.TabIndex = 1
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.White
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.TabStop = False
        Me.TextBox26.Text = "Ergänzungsdaten: Energiepreise und Umsatzsteuersätze"
        Me.TextBox26.Location = New System.Drawing.Point(0, 0)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(940, 13)
        Me.TextBox26.TabIndex = 66
        '
        'Panel_Ergaenzungsdaten
        '
        Me.Panel_Ergaenzungsdaten.AutoScroll = True
        Me.Panel_Ergaenzungsdaten.BackColor = System.Drawing.Color.White
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label31)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.TextBox_Ergaenzungsdaten_DieselKraftstoff)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label33)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label20)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label21)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.TextBox_90001)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label22)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label23)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.TextBox_90002)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label24)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label25)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.TextBox_90003)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label26)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label27)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.TextBox_90004)
        Me.Panel_Ergaenzungsdaten.Controls.Add(Me.Label28)
        Me.Panel_Ergaenzungsdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Ergaenzungsdaten.Location = New System.Drawing.Point(3, 58)
        Me.Panel_Ergaenzungsdaten.Name = "Panel_Ergaenzungsdaten"
        Me.Panel_Ergaenzungsdaten.Size = New System.Drawing.Size(940, 536)
        Me.Panel_Ergaenzungsdaten.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(152, 13)
        Me.Label31.TabIndex = 67
        Me.Label31.Text = "Preis Dieselkraftstoff:"
        '
        'TextBox_Ergaenzungsdaten_DieselKraftstoff
        '
        Me.TextBox_Ergaenzungsdaten_DieselKraftstoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox_Ergaenzungsdaten_DieselKraftstoff.Location = New System.Drawing.Point(240, 12)
        Me.TextBox_Ergaenzungsdaten_DieselKraftstoff.Name = "TextBox_Ergaenzungsdaten_DieselKraftstoff"
        Me.TextBox_Ergaenzungsdaten_DieselKraftstoff.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Ergaenzungsdaten_DieselKraftstoff.TabIndex = 68
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(326, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 13)
        Me.Label33.TabIndex = 69
        Me.Label33.Text = "€/l"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(10, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(115, 13)
        Me.Label20.TabIndex = 70
        Me.Label20.Text = "Umsatzsteuersätze"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 77)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 13)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "Regelsteuersatz:"
        '
        'TextBox_90001
        '
        Me.TextBox_90001.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox_90001.Location = New System.Drawing.Point(240, 74)
        Me.TextBox_90001.Name = "TextBox_90001"
        Me.TextBox_90001.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_90001.TabIndex = 72
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(326, 77)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 13)
        Me.Label22.TabIndex = 73
        Me.Label22.Text = "%"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 103)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(233, 13)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "Durchschnittssteuersatz (§ 24 UStG):"
        '
        'TextBox_90002
        '
        Me.TextBox_90002.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox_90002.Location = New System.Drawing.Point(240, 100)
        Me.TextBox_90002.Name = "TextBox_90002"
        Me.TextBox_90002.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_90002.TabIndex = 75
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(326, 103)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(23, 13)
        Me.Label24.TabIndex = 76
        Me.Label24.Text = "%"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 129)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(146, 13)
        Me.Label25.TabIndex = 77
        Me.Label25.Text = "Ermäßigter Steuersatz:"
        '
        'TextBox_90003
        '
        Me.TextBox_90003.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox_90003.Location = New System.Drawing.Point(240, 126)
        Me.TextBox_90003.Name = "TextBox_90003"
        Me.TextBox_90003.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_90003.TabIndex = 78
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(326, 129)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(23, 13)
        Me.Label26.TabIndex = 79
        Me.Label26.Text = "%"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 155)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(220, 13)
        Me.Label27.TabIndex = 80
        Me.Label27.Text = "Durchschnittssatz Forstwirtschaft:"
        '
        'TextBox_90004
        '
        Me.TextBox_90004.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox_90004.Location = New System.Drawing.Point(240, 152)
        Me.TextBox_90004.Name = "TextBox_90004"
        Me.TextBox_90004.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_90004.TabIndex = 81
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(326, 155)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 13)
        Me.Label28.TabIndex = 82
        Me.Label28.Text = "%"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Benutzername, Me.ToolStripStatusLabel_Berater, Me.ToolStripStatusLabel_GUIModus, Me.ToolStripStatusLabel_Dateiname, Me.ToolStripStatusLabel_DataSourceType_Datei, Me.ToolStripStatusLabel_DataSourceType_MDB, Me.ToolStripStatusLabel_DataSourceType_pgSQL, Me.ToolStripStatusLabel_Gruppenvergleich_Hinweis, Me.ToolStripStatusLabel_Arbeitsspeicher, Me.ToolStripStatusLabel_Version, Me.ToolStripStatusLabel_Copyright})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 778)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1200, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Benutzername
        '
        Me.ToolStripStatusLabel_Benutzername.Name = "ToolStripStatusLabel_Benutzername"
        Me.ToolStripStatusLabel_Benutzername.Size = New System.Drawing.Size(65, 17)
        Me.ToolStripStatusLabel_Benutzername.Text = "Benutzer:"
        '
        'ToolStripStatusLabel_Berater
        '
        Me.ToolStripStatusLabel_Berater.Name = "ToolStripStatusLabel_Berater"
        Me.ToolStripStatusLabel_Berater.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel_Berater.Text = "Berater:"
        '
        'ToolStripStatusLabel_GUIModus
        '
        Me.ToolStripStatusLabel_GUIModus.Name = "ToolStripStatusLabel_GUIModus"
        Me.ToolStripStatusLabel_GUIModus.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel_GUIModus.Text = "Modus:"
        '
        'ToolStripStatusLabel_Dateiname
        '
        Me.ToolStripStatusLabel_Dateiname.Spring = True
        Me.ToolStripStatusLabel_Dateiname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel_Dateiname.Name = "ToolStripStatusLabel_Dateiname"
        Me.ToolStripStatusLabel_Dateiname.Size = New System.Drawing.Size(400, 17)
        Me.ToolStripStatusLabel_Dateiname.Text = ""
        '
        'ToolStripStatusLabel_DataSourceType_Datei
        '
        Me.ToolStripStatusLabel_DataSourceType_Datei.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_DataSourceType_Datei.Name = "ToolStripStatusLabel_DataSourceType_Datei"
        Me.ToolStripStatusLabel_DataSourceType_Datei.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel_DataSourceType_Datei.Text = "XML"
        '
        'ToolStripStatusLabel_DataSourceType_MDB
        '
        Me.ToolStripStatusLabel_DataSourceType_MDB.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_DataSourceType_MDB.Name = "ToolStripStatusLabel_DataSourceType_MDB"
        Me.ToolStripStatusLabel_DataSourceType_MDB.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel_DataSourceType_MDB.Text = "MDB"
        '
        'ToolStripStatusLabel_DataSourceType_pgSQL
        '
        Me.ToolStripStatusLabel_DataSourceType_pgSQL.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_DataSourceType_pgSQL.Name = "ToolStripStatusLabel_DataSourceType_pgSQL"
        Me.ToolStripStatusLabel_DataSourceType_pgSQL.Size = New System.Drawing.Size(41, 17)
        Me.ToolStripStatusLabel_DataSourceType_pgSQL.Text = "pgSQL"
        '
        'ToolStripStatusLabel_Gruppenvergleich_Hinweis
        '
        Me.ToolStripStatusLabel_Gruppenvergleich_Hinweis.Name = "ToolStripStatusLabel_Gruppenvergleich_Hinweis"
        Me.ToolStripStatusLabel_Gruppenvergleich_Hinweis.Size = New System.Drawing.Size(295, 17)
        Me.ToolStripStatusLabel_Gruppenvergleich_Hinweis.Text = "Sie haben Interesse an einem Gruppenvergleich?"
        '
        'ToolStripStatusLabel_Arbeitsspeicher
        '
        Me.ToolStripStatusLabel_Arbeitsspeicher.Name = "ToolStripStatusLabel_Arbeitsspeicher"
        Me.ToolStripStatusLabel_Arbeitsspeicher.Size = New System.Drawing.Size(109, 17)
        Me.ToolStripStatusLabel_Arbeitsspeicher.Text = "Arbeitsspeicher:"
        '
        'ToolStripStatusLabel_Version
        '
        Me.ToolStripStatusLabel_Version.Name = "ToolStripStatusLabel_Version"
        Me.ToolStripStatusLabel_Version.Size = New System.Drawing.Size(23, 17)
        Me.ToolStripStatusLabel_Version.Text = "V"
        '
        'ToolStripStatusLabel_Copyright
        '
        Me.ToolStripStatusLabel_Copyright.Name = "ToolStripStatusLabel_Copyright"
        Me.ToolStripStatusLabel_Copyright.Size = New System.Drawing.Size(23, 17)
        Me.ToolStripStatusLabel_Copyright.Text = "©"
        '
        'TorveTro_00001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "TorveTro_00001"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TorveTro"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_Interface_Allgemein.ResumeLayout(False)
        Me.ToolStrip_Interface_Allgemein.PerformLayout()
        Me.ToolStrip_Interface_XML.ResumeLayout(False)
        Me.ToolStrip_Interface_XML.PerformLayout()
        Me.ToolStrip_Interface_pgSQL.ResumeLayout(False)
        Me.ToolStrip_Interface_pgSQL.PerformLayout()
        Me.Panel_Kopfzeile.ResumeLayout(False)
        Me.Panel_Kopfzeile.PerformLayout()
        Me.SplitContainer_Uebersicht.Panel1.ResumeLayout(False)
        Me.SplitContainer_Uebersicht.Panel2.ResumeLayout(False)
        Me.SplitContainer_Uebersicht.Panel2.PerformLayout()
        CType(Me.SplitContainer_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Uebersicht.ResumeLayout(False)
        Me.TabControl_Kontakt.ResumeLayout(False)
        Me.TabPage_Allgemein.ResumeLayout(False)
        Me.TableLayoutPanel_Allgemein.ResumeLayout(False)
        Me.TableLayoutPanel_Allgemein.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel_Allgemein1.ResumeLayout(False)
        Me.Panel_Allgemein1.PerformLayout()
        Me.GroupBox_Umsatzbesteuerung.ResumeLayout(False)
        Me.GroupBox_Umsatzbesteuerung.PerformLayout()
        Me.TabPage_Lagereingang.ResumeLayout(False)
        Me.TableLayoutPanel_Lagereingang.ResumeLayout(False)
        Me.TableLayoutPanel_Lagereingang.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        CType(Me.DataGridView_Lagereingang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_MaschinenEinsatz.ResumeLayout(False)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.ResumeLayout(False)
        Me.TableLayoutPanel_Tab_MaschinenEinsatz.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DataGridView_MaschinenEinsatz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Produkte.ResumeLayout(False)
        Me.TableLayoutPanel_Produkt.ResumeLayout(False)
        Me.TableLayoutPanel_Produkt.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.DataGridView_Produkt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Lieferant_Mitarbeiter.ResumeLayout(False)
        Me.TableLayoutPanel_Lieferant.ResumeLayout(False)
        Me.TableLayoutPanel_Lieferant.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        CType(Me.DataGridView_Kontakt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Maschinen.ResumeLayout(False)
        Me.TableLayoutPanel_Maschine.ResumeLayout(False)
        Me.TableLayoutPanel_Maschine.PerformLayout()
        Me.ToolStrip7.ResumeLayout(False)
        Me.ToolStrip7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        CType(Me.DataGridView_Maschinen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Ergaenzungsdaten.ResumeLayout(False)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.ResumeLayout(False)
        Me.TableLayoutPanel_Tab_Ergaenzungsdaten.PerformLayout()
        Me.ToolStrip_Ergaenzungsdaten.ResumeLayout(False)
        Me.ToolStrip_Ergaenzungsdaten.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel_Ergaenzungsdaten.ResumeLayout(False)
        Me.Panel_Ergaenzungsdaten.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip_Interface_Allgemein As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Flagge As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Kopfzeile As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TabControl_Kontakt As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_Tab_Allgemein As System.Windows.Forms.TextBox
    Friend WithEvents Button_Tab_Allgemein As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel_Allgemein As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Tab_Allgemein_Bearbeitung As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_Allgemein1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_Allgemein_Kontakt_Fax As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_Tel As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_Strasse_Hausnr As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_Nachname As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Allgemein_Kontakt_Mobil As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Allgemein_Kontakt_Firma As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_Header_Mandantennummer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Einstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Benutzername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Berater As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_GUIModus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Dateiname As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton_info As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer_Uebersicht As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripStatusLabel_DataSourceType_Datei As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DataSourceType_MDB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DataSourceType_pgSQL As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip_Interface_pgSQL As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel10 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton_Laden_pgSQL As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Speichern_pgSQL As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton_Speichern_pgSQL As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip_Interface_XML As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel11 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSplitButton_Laden_XML As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton_Speichern_XML As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem_XML_Folgejahr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateTimePicker_Erntemassnahme_Startdatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator_Hilfe As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel_Arbeitsspeicher As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
End Class
