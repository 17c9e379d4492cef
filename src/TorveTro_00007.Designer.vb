Partial Class TorveTro_00007
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TorveTro_00007))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Laden_MDB = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_MandantAnfuegen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_MandantEntfernen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel_Benutzername = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_Berater = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_GUIModus = New System.Windows.Forms.ToolStripStatusLabel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_MandantAnlegen = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip_Mandanteninfo = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Mandantendaten_uebernehmen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox_Allgemein_BGA_Fax = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_BGA_Telefon = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_BGA_Ort = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_PLZ = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Mobil = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_BGA_PLZ = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Fax = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Tel = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Vorname = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Ort = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_BGA_Firma = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox_Allgemein_Kontakt_Nachname = New System.Windows.Forms.TextBox
        Me.TextBox_Allgemein_Kontakt_Firma = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage_Gruppierung = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TextBox_GruppenName10 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName09 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName08 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName07 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName06 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName05 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName04 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName03 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName02 = New System.Windows.Forms.TextBox
        Me.TextBox_GruppenName01 = New System.Windows.Forms.TextBox
        Me.CheckBox_Gruppe10 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe09 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe08 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe07 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe06 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe05 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe04 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe03 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe02 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe01 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Gruppierung_Speichern = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Gruppierung_Namen_speichern = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.TabPage_Programmpaket = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel_ProgrammPaketErstellen = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox_Verschluesselung = New System.Windows.Forms.GroupBox
        Me.RadioButton_Paket_Verschluesselung_DES = New System.Windows.Forms.RadioButton
        Me.RadioButton_Paket_Verschluesselung_AES = New System.Windows.Forms.RadioButton
        Me.RadioButton_Paket_Verschluesselung_Keine = New System.Windows.Forms.RadioButton
        Me.GroupBox_Datenverbindungen = New System.Windows.Forms.GroupBox
        Me.CheckBox_Paket_DataSource_pgSQL = New System.Windows.Forms.CheckBox
        Me.CheckBox_Paket_DataSource_MDB = New System.Windows.Forms.CheckBox
        Me.CheckBox_Paket_DataSource_XmlFile = New System.Windows.Forms.CheckBox
        Me.GroupBox_Einschraenkung = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_Paket_Mandanteneinschränkung = New System.Windows.Forms.TextBox
        Me.GroupBox_Mandanteneinschraenkung = New System.Windows.Forms.GroupBox
        Me.Label_Mandant_Einschraenkung = New System.Windows.Forms.Label
        Me.TextBox_Mandant_Einschraenkung = New System.Windows.Forms.TextBox
        Me.GroupBox_benutzer = New System.Windows.Forms.GroupBox
        Me.TextBox_Paket_Benutzername = New System.Windows.Forms.TextBox
        Me.RadioButton_Benutzerrecht_Admin = New System.Windows.Forms.RadioButton
        Me.RadioButton_Benutzerrecht_Mandant = New System.Windows.Forms.RadioButton
        Me.Label_Mandant_Benutzername = New System.Windows.Forms.Label
        Me.RadioButton_Benutzerrecht_Beraterrechte = New System.Windows.Forms.RadioButton
        Me.Label_Mandant_PW = New System.Windows.Forms.Label
        Me.TextBox_Paket_PW = New System.Windows.Forms.TextBox
        Me.GroupBox_Allgemein = New System.Windows.Forms.GroupBox
        Me.TextBox_Paket_Mandantennummer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button_Mandant_Kalenderjahr = New System.Windows.Forms.Button
        Me.Button_Mandant_Betriebsnummer = New System.Windows.Forms.Button
        Me.ToolStrip_Programmpaket = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Mandantenpaket_erstellen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.ListView_Mandanten = New System.Windows.Forms.ListView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.ListView_Bezugsjahr = New System.Windows.Forms.ListView
        Me.TextBox_Paket_MassnahmeId = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_MandantAnlegen.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToolStrip_Mandanteninfo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage_Gruppierung.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage_Programmpaket.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel_ProgrammPaketErstellen.SuspendLayout()
        Me.GroupBox_Verschluesselung.SuspendLayout()
        Me.GroupBox_Datenverbindungen.SuspendLayout()
        Me.GroupBox_Einschraenkung.SuspendLayout()
        Me.GroupBox_Mandanteneinschraenkung.SuspendLayout()
        Me.GroupBox_benutzer.SuspendLayout()
        Me.GroupBox_Allgemein.SuspendLayout()
        Me.ToolStrip_Programmpaket.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(881, 595)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator14, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripSeparator13, Me.ToolStripButton_Laden_MDB, Me.ToolStripSeparator9, Me.ToolStripButton_MandantAnfuegen, Me.ToolStripSeparator10, Me.ToolStripButton_MandantEntfernen, Me.ToolStripSeparator8, Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen, Me.ToolStripSeparator12})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 62)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(881, 30)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.Image = CType(resources.GetObject("ToolStripButton_Exit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(88, 27)
        Me.ToolStripButton_Exit.Text = "Abbrechen"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(30, 27)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Sprachversion"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_Laden_MDB
        '
        Me.ToolStripButton_Laden_MDB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Laden_MDB.Image = CType(resources.GetObject("ToolStripButton_Laden_MDB.Image"), System.Drawing.Image)
        Me.ToolStripButton_Laden_MDB.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton_Laden_MDB.Name = "ToolStripButton_Laden_MDB"
        Me.ToolStripButton_Laden_MDB.Size = New System.Drawing.Size(116, 27)
        Me.ToolStripButton_Laden_MDB.Text = "Mandant öffnen"
        Me.ToolStripButton_Laden_MDB.ToolTipText = "Öffnen aus Datenbank"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_MandantAnfuegen
        '
        Me.ToolStripButton_MandantAnfuegen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_MandantAnfuegen.Image = CType(resources.GetObject("ToolStripButton_MandantAnfuegen.Image"), System.Drawing.Image)
        Me.ToolStripButton_MandantAnfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_MandantAnfuegen.Name = "ToolStripButton_MandantAnfuegen"
        Me.ToolStripButton_MandantAnfuegen.Size = New System.Drawing.Size(164, 27)
        Me.ToolStripButton_MandantAnfuegen.Text = "Neuen Mandant anfügen"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_MandantEntfernen
        '
        Me.ToolStripButton_MandantEntfernen.Image = CType(resources.GetObject("ToolStripButton_MandantEntfernen.Image"), System.Drawing.Image)
        Me.ToolStripButton_MandantEntfernen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_MandantEntfernen.Name = "ToolStripButton_MandantEntfernen"
        Me.ToolStripButton_MandantEntfernen.Size = New System.Drawing.Size(136, 27)
        Me.ToolStripButton_MandantEntfernen.Text = "Mandant entfernen"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_Mandant_NeuesMassnahmeAnfuegen
        '
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Image = CType(resources.GetObject("ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Image"), System.Drawing.Image)
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Name = "ToolStripButton_Mandant_NeuesMassnahmeAnfuegen"
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Size = New System.Drawing.Size(181, 27)
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Text = "Neues Massnahme anfügen"
        Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.ToolTipText = "Dem ausgewählten Mandanten ein neue Massnahme anfügen"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 30)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(875, 56)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(503, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(258, 26)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Beispielinstitut Agrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biogas-Jahres-Abschluss (BJA)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(773, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(102, 56)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(269, 56)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Benutzername, Me.ToolStripStatusLabel_Berater, Me.ToolStripStatusLabel_GUIModus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 573)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(881, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Benutzername
        '
        Me.ToolStripStatusLabel_Benutzername.Name = "ToolStripStatusLabel_Benutzername"
        Me.ToolStripStatusLabel_Benutzername.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel_Benutzername.Text = "-"
        '
        'ToolStripStatusLabel_Berater
        '
        Me.ToolStripStatusLabel_Berater.Name = "ToolStripStatusLabel_Berater"
        Me.ToolStripStatusLabel_Berater.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel_Berater.Text = "-"
        '
        'ToolStripStatusLabel_GUIModus
        '
        Me.ToolStripStatusLabel_GUIModus.Name = "ToolStripStatusLabel_GUIModus"
        Me.ToolStripStatusLabel_GUIModus.Size = New System.Drawing.Size(844, 17)
        Me.ToolStripStatusLabel_GUIModus.Spring = True
        Me.ToolStripStatusLabel_GUIModus.Text = "-"
        Me.ToolStripStatusLabel_GUIModus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TabControl1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 100)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(875, 462)
        Me.TableLayoutPanel4.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage_MandantAnlegen)
        Me.TabControl1.Controls.Add(Me.TabPage_Gruppierung)
        Me.TabControl1.Controls.Add(Me.TabPage_Programmpaket)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(128, 25)
        Me.TabControl1.Location = New System.Drawing.Point(203, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(669, 456)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage_MandantAnlegen
        '
        Me.TabPage_MandantAnlegen.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage_MandantAnlegen.Location = New System.Drawing.Point(4, 29)
        Me.TabPage_MandantAnlegen.Name = "TabPage_MandantAnlegen"
        Me.TabPage_MandantAnlegen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_MandantAnlegen.Size = New System.Drawing.Size(661, 423)
        Me.TabPage_MandantAnlegen.TabIndex = 1
        Me.TabPage_MandantAnlegen.Text = "Mandanten-Information"
        Me.TabPage_MandantAnlegen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip_Mandanteninfo, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(655, 417)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'ToolStrip_Mandanteninfo
        '
        Me.ToolStrip_Mandanteninfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.ToolStripButton_Mandantendaten_uebernehmen, Me.ToolStripSeparator5})
        Me.ToolStrip_Mandanteninfo.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Mandanteninfo.Name = "ToolStrip_Mandanteninfo"
        Me.ToolStrip_Mandanteninfo.Size = New System.Drawing.Size(655, 25)
        Me.ToolStrip_Mandanteninfo.TabIndex = 0
        Me.ToolStrip_Mandanteninfo.Text = "ToolStrip3"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Mandantendaten_uebernehmen
        '
        Me.ToolStripButton_Mandantendaten_uebernehmen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Mandantendaten_uebernehmen.Image = CType(resources.GetObject("ToolStripButton_Mandantendaten_uebernehmen.Image"), System.Drawing.Image)
        Me.ToolStripButton_Mandantendaten_uebernehmen.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton_Mandantendaten_uebernehmen.Name = "ToolStripButton_Mandantendaten_uebernehmen"
        Me.ToolStripButton_Mandantendaten_uebernehmen.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripButton_Mandantendaten_uebernehmen.Text = "Änderungen übernehmen"
        Me.ToolStripButton_Mandantendaten_uebernehmen.ToolTipText = "Speichern in Datenbank"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(649, 381)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(21, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(449, 50)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bewertungs-Zeitraum"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd.MM"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(167, 21)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(60, 20)
        Me.DateTimePicker1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Startdatum [Tag.Monat]:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_BGA_Fax)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_BGA_Telefon)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_BGA_Ort)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_PLZ)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Mobil)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_BGA_PLZ)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Fax)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_BGA_Strasse_Hausnummer)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Tel)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Vorname)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Ort)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_BGA_Firma)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Nachname)
        Me.GroupBox1.Controls.Add(Me.TextBox_Allgemein_Kontakt_Firma)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(21, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 287)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Biogasanlage"
        '
        'TextBox_Allgemein_BGA_Fax
        '
        Me.TextBox_Allgemein_BGA_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_BGA_Fax.Location = New System.Drawing.Point(239, 73)
        Me.TextBox_Allgemein_BGA_Fax.Name = "TextBox_Allgemein_BGA_Fax"
        Me.TextBox_Allgemein_BGA_Fax.Size = New System.Drawing.Size(198, 20)
        Me.TextBox_Allgemein_BGA_Fax.TabIndex = 4
        Me.TextBox_Allgemein_BGA_Fax.Text = "Fax"
        '
        'TextBox_Allgemein_BGA_Telefon
        '
        Me.TextBox_Allgemein_BGA_Telefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_BGA_Telefon.Location = New System.Drawing.Point(239, 47)
        Me.TextBox_Allgemein_BGA_Telefon.Name = "TextBox_Allgemein_BGA_Telefon"
        Me.TextBox_Allgemein_BGA_Telefon.Size = New System.Drawing.Size(198, 20)
        Me.TextBox_Allgemein_BGA_Telefon.TabIndex = 3
        Me.TextBox_Allgemein_BGA_Telefon.Text = "Telefon"
        '
        'TextBox_Allgemein_BGA_Ort
        '
        Me.TextBox_Allgemein_BGA_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_BGA_Ort.Location = New System.Drawing.Point(65, 99)
        Me.TextBox_Allgemein_BGA_Ort.Name = "TextBox_Allgemein_BGA_Ort"
        Me.TextBox_Allgemein_BGA_Ort.Size = New System.Drawing.Size(162, 20)
        Me.TextBox_Allgemein_BGA_Ort.TabIndex = 2
        Me.TextBox_Allgemein_BGA_Ort.Text = "Ort"
        '
        'TextBox_Allgemein_Kontakt_PLZ
        '
        Me.TextBox_Allgemein_Kontakt_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_PLZ.Location = New System.Drawing.Point(6, 242)
        Me.TextBox_Allgemein_Kontakt_PLZ.Name = "TextBox_Allgemein_Kontakt_PLZ"
        Me.TextBox_Allgemein_Kontakt_PLZ.Size = New System.Drawing.Size(53, 20)
        Me.TextBox_Allgemein_Kontakt_PLZ.TabIndex = 28
        Me.TextBox_Allgemein_Kontakt_PLZ.Text = "PLZ"
        '
        'TextBox_Allgemein_Kontakt_Mobil
        '
        Me.TextBox_Allgemein_Kontakt_Mobil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Mobil.Location = New System.Drawing.Point(239, 216)
        Me.TextBox_Allgemein_Kontakt_Mobil.Name = "TextBox_Allgemein_Kontakt_Mobil"
        Me.TextBox_Allgemein_Kontakt_Mobil.Size = New System.Drawing.Size(198, 20)
        Me.TextBox_Allgemein_Kontakt_Mobil.TabIndex = 11
        Me.TextBox_Allgemein_Kontakt_Mobil.Text = "Mobil"
        '
        'TextBox_Allgemein_BGA_PLZ
        '
        Me.TextBox_Allgemein_BGA_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_BGA_PLZ.Location = New System.Drawing.Point(6, 99)
        Me.TextBox_Allgemein_BGA_PLZ.Name = "TextBox_Allgemein_BGA_PLZ"
        Me.TextBox_Allgemein_BGA_PLZ.Size = New System.Drawing.Size(53, 20)
        Me.TextBox_Allgemein_BGA_PLZ.TabIndex = 20
        Me.TextBox_Allgemein_BGA_PLZ.Text = "PLZ"
        '
        'TextBox_Allgemein_Kontakt_Fax
        '
        Me.TextBox_Allgemein_Kontakt_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Fax.Location = New System.Drawing.Point(239, 190)
        Me.TextBox_Allgemein_Kontakt_Fax.Name = "TextBox_Allgemein_Kontakt_Fax"
        Me.TextBox_Allgemein_Kontakt_Fax.Size = New System.Drawing.Size(198, 20)
        Me.TextBox_Allgemein_Kontakt_Fax.TabIndex = 10
        Me.TextBox_Allgemein_Kontakt_Fax.Text = "Fax"
        '
        'TextBox_Allgemein_BGA_Strasse_Hausnummer
        '
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer.Location = New System.Drawing.Point(6, 73)
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer.Name = "TextBox_Allgemein_BGA_Strasse_Hausnummer"
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer.Size = New System.Drawing.Size(221, 20)
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer.TabIndex = 1
        Me.TextBox_Allgemein_BGA_Strasse_Hausnummer.Text = "Straße Hausnummer"
        '
        'TextBox_Allgemein_Kontakt_Tel
        '
        Me.TextBox_Allgemein_Kontakt_Tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Tel.Location = New System.Drawing.Point(239, 164)
        Me.TextBox_Allgemein_Kontakt_Tel.Name = "TextBox_Allgemein_Kontakt_Tel"
        Me.TextBox_Allgemein_Kontakt_Tel.Size = New System.Drawing.Size(198, 20)
        Me.TextBox_Allgemein_Kontakt_Tel.TabIndex = 9
        Me.TextBox_Allgemein_Kontakt_Tel.Text = "Telefon"
        '
        'TextBox_Allgemein_Kontakt_Vorname
        '
        Me.TextBox_Allgemein_Kontakt_Vorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Vorname.Location = New System.Drawing.Point(6, 190)
        Me.TextBox_Allgemein_Kontakt_Vorname.Name = "TextBox_Allgemein_Kontakt_Vorname"
        Me.TextBox_Allgemein_Kontakt_Vorname.Size = New System.Drawing.Size(97, 20)
        Me.TextBox_Allgemein_Kontakt_Vorname.TabIndex = 24
        Me.TextBox_Allgemein_Kontakt_Vorname.Text = "Vorname"
        '
        'TextBox_Allgemein_Kontakt_Ort
        '
        Me.TextBox_Allgemein_Kontakt_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Ort.Location = New System.Drawing.Point(65, 242)
        Me.TextBox_Allgemein_Kontakt_Ort.Name = "TextBox_Allgemein_Kontakt_Ort"
        Me.TextBox_Allgemein_Kontakt_Ort.Size = New System.Drawing.Size(162, 20)
        Me.TextBox_Allgemein_Kontakt_Ort.TabIndex = 8
        Me.TextBox_Allgemein_Kontakt_Ort.Text = "Ort"
        '
        'TextBox_Allgemein_BGA_Firma
        '
        Me.TextBox_Allgemein_BGA_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_BGA_Firma.Location = New System.Drawing.Point(6, 47)
        Me.TextBox_Allgemein_BGA_Firma.Name = "TextBox_Allgemein_BGA_Firma"
        Me.TextBox_Allgemein_BGA_Firma.Size = New System.Drawing.Size(221, 20)
        Me.TextBox_Allgemein_BGA_Firma.TabIndex = 0
        Me.TextBox_Allgemein_BGA_Firma.Text = "Firma"
        '
        'TextBox_Allgemein_Kontakt_Strasse_Hausnr
        '
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Location = New System.Drawing.Point(6, 216)
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Name = "TextBox_Allgemein_Kontakt_Strasse_Hausnr"
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Size = New System.Drawing.Size(221, 20)
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.TabIndex = 7
        Me.TextBox_Allgemein_Kontakt_Strasse_Hausnr.Text = "Straße Hausnummer"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Ansprechpartner der Biogasanlage"
        '
        'TextBox_Allgemein_Kontakt_Nachname
        '
        Me.TextBox_Allgemein_Kontakt_Nachname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Nachname.Location = New System.Drawing.Point(109, 190)
        Me.TextBox_Allgemein_Kontakt_Nachname.Name = "TextBox_Allgemein_Kontakt_Nachname"
        Me.TextBox_Allgemein_Kontakt_Nachname.Size = New System.Drawing.Size(118, 20)
        Me.TextBox_Allgemein_Kontakt_Nachname.TabIndex = 6
        Me.TextBox_Allgemein_Kontakt_Nachname.Text = "Nachname"
        '
        'TextBox_Allgemein_Kontakt_Firma
        '
        Me.TextBox_Allgemein_Kontakt_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Allgemein_Kontakt_Firma.Location = New System.Drawing.Point(6, 164)
        Me.TextBox_Allgemein_Kontakt_Firma.Name = "TextBox_Allgemein_Kontakt_Firma"
        Me.TextBox_Allgemein_Kontakt_Firma.Size = New System.Drawing.Size(221, 20)
        Me.TextBox_Allgemein_Kontakt_Firma.TabIndex = 5
        Me.TextBox_Allgemein_Kontakt_Firma.Text = "Firma"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Anlagenstandort"
        '
        'TabPage_Gruppierung
        '
        Me.TabPage_Gruppierung.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage_Gruppierung.Location = New System.Drawing.Point(4, 29)
        Me.TabPage_Gruppierung.Name = "TabPage_Gruppierung"
        Me.TabPage_Gruppierung.Size = New System.Drawing.Size(661, 423)
        Me.TabPage_Gruppierung.TabIndex = 2
        Me.TabPage_Gruppierung.Text = "Gruppierung"
        Me.TabPage_Gruppierung.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(661, 423)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName10)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName09)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName08)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName07)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName06)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName05)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName04)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName03)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName02)
        Me.Panel5.Controls.Add(Me.TextBox_GruppenName01)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe10)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe09)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe08)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe07)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe06)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe05)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe04)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe03)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe02)
        Me.Panel5.Controls.Add(Me.CheckBox_Gruppe01)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 33)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(655, 387)
        Me.Panel5.TabIndex = 0
        '
        'TextBox_GruppenName10
        '
        Me.TextBox_GruppenName10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName10.Location = New System.Drawing.Point(162, 275)
        Me.TextBox_GruppenName10.Name = "TextBox_GruppenName10"
        Me.TextBox_GruppenName10.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName10.TabIndex = 7
        Me.TextBox_GruppenName10.Text = "Vergleichsgruppe 10"
        '
        'TextBox_GruppenName09
        '
        Me.TextBox_GruppenName09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName09.Location = New System.Drawing.Point(162, 252)
        Me.TextBox_GruppenName09.Name = "TextBox_GruppenName09"
        Me.TextBox_GruppenName09.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName09.TabIndex = 6
        Me.TextBox_GruppenName09.Text = "Vergleichsgruppe 9"
        '
        'TextBox_GruppenName08
        '
        Me.TextBox_GruppenName08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName08.Location = New System.Drawing.Point(162, 229)
        Me.TextBox_GruppenName08.Name = "TextBox_GruppenName08"
        Me.TextBox_GruppenName08.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName08.TabIndex = 5
        Me.TextBox_GruppenName08.Text = "Vergleichsgruppe 8"
        '
        'TextBox_GruppenName07
        '
        Me.TextBox_GruppenName07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName07.Location = New System.Drawing.Point(162, 206)
        Me.TextBox_GruppenName07.Name = "TextBox_GruppenName07"
        Me.TextBox_GruppenName07.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName07.TabIndex = 4
        Me.TextBox_GruppenName07.Text = "Vergleichsgruppe 7"
        '
        'TextBox_GruppenName06
        '
        Me.TextBox_GruppenName06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName06.Location = New System.Drawing.Point(162, 183)
        Me.TextBox_GruppenName06.Name = "TextBox_GruppenName06"
        Me.TextBox_GruppenName06.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName06.TabIndex = 3
        Me.TextBox_GruppenName06.Text = "Vergleichsgruppe 6"
        '
        'TextBox_GruppenName05
        '
        Me.TextBox_GruppenName05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName05.Location = New System.Drawing.Point(162, 160)
        Me.TextBox_GruppenName05.Name = "TextBox_GruppenName05"
        Me.TextBox_GruppenName05.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName05.TabIndex = 2
        Me.TextBox_GruppenName05.Text = "Vergleichsgruppe 5"
        '
        'TextBox_GruppenName04
        '
        Me.TextBox_GruppenName04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName04.Location = New System.Drawing.Point(162, 137)
        Me.TextBox_GruppenName04.Name = "TextBox_GruppenName04"
        Me.TextBox_GruppenName04.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName04.TabIndex = 1
        Me.TextBox_GruppenName04.Text = "Vergleichsgruppe 4"
        '
        'TextBox_GruppenName03
        '
        Me.TextBox_GruppenName03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName03.Location = New System.Drawing.Point(162, 114)
        Me.TextBox_GruppenName03.Name = "TextBox_GruppenName03"
        Me.TextBox_GruppenName03.Size = New System.Drawing.Size(324, 20)
        Me.TextBox_GruppenName03.TabIndex = 0
        Me.TextBox_GruppenName03.Text = "Vergleichsgruppe 3"
        '
        'TextBox_GruppenName02
        '
        Me.TextBox_GruppenName02.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_GruppenName02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName02.Location = New System.Drawing.Point(162, 94)
        Me.TextBox_GruppenName02.Name = "TextBox_GruppenName02"
        Me.TextBox_GruppenName02.ReadOnly = True
        Me.TextBox_GruppenName02.Size = New System.Drawing.Size(324, 13)
        Me.TextBox_GruppenName02.TabIndex = 2
        Me.TextBox_GruppenName02.Text = "Ländervergleich"
        '
        'TextBox_GruppenName01
        '
        Me.TextBox_GruppenName01.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_GruppenName01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_GruppenName01.Location = New System.Drawing.Point(162, 71)
        Me.TextBox_GruppenName01.Name = "TextBox_GruppenName01"
        Me.TextBox_GruppenName01.ReadOnly = True
        Me.TextBox_GruppenName01.Size = New System.Drawing.Size(324, 13)
        Me.TextBox_GruppenName01.TabIndex = 2
        Me.TextBox_GruppenName01.Text = "Bundesvergleich"
        '
        'CheckBox_Gruppe10
        '
        Me.CheckBox_Gruppe10.AutoSize = True
        Me.CheckBox_Gruppe10.Location = New System.Drawing.Point(66, 277)
        Me.CheckBox_Gruppe10.Name = "CheckBox_Gruppe10"
        Me.CheckBox_Gruppe10.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox_Gruppe10.TabIndex = 17
        Me.CheckBox_Gruppe10.Text = "Gruppe 10"
        Me.CheckBox_Gruppe10.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe09
        '
        Me.CheckBox_Gruppe09.AutoSize = True
        Me.CheckBox_Gruppe09.Location = New System.Drawing.Point(66, 254)
        Me.CheckBox_Gruppe09.Name = "CheckBox_Gruppe09"
        Me.CheckBox_Gruppe09.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe09.TabIndex = 16
        Me.CheckBox_Gruppe09.Text = "Gruppe 9"
        Me.CheckBox_Gruppe09.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe08
        '
        Me.CheckBox_Gruppe08.AutoSize = True
        Me.CheckBox_Gruppe08.Location = New System.Drawing.Point(66, 231)
        Me.CheckBox_Gruppe08.Name = "CheckBox_Gruppe08"
        Me.CheckBox_Gruppe08.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe08.TabIndex = 15
        Me.CheckBox_Gruppe08.Text = "Gruppe 8"
        Me.CheckBox_Gruppe08.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe07
        '
        Me.CheckBox_Gruppe07.AutoSize = True
        Me.CheckBox_Gruppe07.Location = New System.Drawing.Point(66, 208)
        Me.CheckBox_Gruppe07.Name = "CheckBox_Gruppe07"
        Me.CheckBox_Gruppe07.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe07.TabIndex = 14
        Me.CheckBox_Gruppe07.Text = "Gruppe 7"
        Me.CheckBox_Gruppe07.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe06
        '
        Me.CheckBox_Gruppe06.AutoSize = True
        Me.CheckBox_Gruppe06.Location = New System.Drawing.Point(66, 185)
        Me.CheckBox_Gruppe06.Name = "CheckBox_Gruppe06"
        Me.CheckBox_Gruppe06.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe06.TabIndex = 13
        Me.CheckBox_Gruppe06.Text = "Gruppe 6"
        Me.CheckBox_Gruppe06.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe05
        '
        Me.CheckBox_Gruppe05.AutoSize = True
        Me.CheckBox_Gruppe05.Location = New System.Drawing.Point(66, 162)
        Me.CheckBox_Gruppe05.Name = "CheckBox_Gruppe05"
        Me.CheckBox_Gruppe05.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe05.TabIndex = 12
        Me.CheckBox_Gruppe05.Text = "Gruppe 5"
        Me.CheckBox_Gruppe05.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe04
        '
        Me.CheckBox_Gruppe04.AutoSize = True
        Me.CheckBox_Gruppe04.Location = New System.Drawing.Point(66, 139)
        Me.CheckBox_Gruppe04.Name = "CheckBox_Gruppe04"
        Me.CheckBox_Gruppe04.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe04.TabIndex = 11
        Me.CheckBox_Gruppe04.Text = "Gruppe 4"
        Me.CheckBox_Gruppe04.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe03
        '
        Me.CheckBox_Gruppe03.AutoSize = True
        Me.CheckBox_Gruppe03.Location = New System.Drawing.Point(66, 116)
        Me.CheckBox_Gruppe03.Name = "CheckBox_Gruppe03"
        Me.CheckBox_Gruppe03.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe03.TabIndex = 10
        Me.CheckBox_Gruppe03.Text = "Gruppe 3"
        Me.CheckBox_Gruppe03.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe02
        '
        Me.CheckBox_Gruppe02.AutoSize = True
        Me.CheckBox_Gruppe02.Location = New System.Drawing.Point(66, 93)
        Me.CheckBox_Gruppe02.Name = "CheckBox_Gruppe02"
        Me.CheckBox_Gruppe02.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe02.TabIndex = 9
        Me.CheckBox_Gruppe02.Text = "Gruppe 2"
        Me.CheckBox_Gruppe02.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe01
        '
        Me.CheckBox_Gruppe01.AutoSize = True
        Me.CheckBox_Gruppe01.Location = New System.Drawing.Point(66, 70)
        Me.CheckBox_Gruppe01.Name = "CheckBox_Gruppe01"
        Me.CheckBox_Gruppe01.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_Gruppe01.TabIndex = 8
        Me.CheckBox_Gruppe01.Text = "Gruppe 1"
        Me.CheckBox_Gruppe01.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(270, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Dieser Mandant gehört folgenden Gruppen an:"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator7, Me.ToolStripButton_Gruppierung_Speichern, Me.ToolStripSeparator6, Me.ToolStripButton_Gruppierung_Namen_speichern, Me.ToolStripSeparator11})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(661, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Gruppierung_Speichern
        '
        Me.ToolStripButton_Gruppierung_Speichern.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Gruppierung_Speichern.Image = CType(resources.GetObject("ToolStripButton_Gruppierung_Speichern.Image"), System.Drawing.Image)
        Me.ToolStripButton_Gruppierung_Speichern.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton_Gruppierung_Speichern.Name = "ToolStripButton_Gruppierung_Speichern"
        Me.ToolStripButton_Gruppierung_Speichern.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripButton_Gruppierung_Speichern.Text = "Gruppenzuordnung speichern"
        Me.ToolStripButton_Gruppierung_Speichern.ToolTipText = "Gruppenzuordnung der ausgewählten Biogasanlage speichern"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Gruppierung_Namen_speichern
        '
        Me.ToolStripButton_Gruppierung_Namen_speichern.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Gruppierung_Namen_speichern.Image = CType(resources.GetObject("ToolStripButton_Gruppierung_Namen_speichern.Image"), System.Drawing.Image)
        Me.ToolStripButton_Gruppierung_Namen_speichern.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton_Gruppierung_Namen_speichern.Name = "ToolStripButton_Gruppierung_Namen_speichern"
        Me.ToolStripButton_Gruppierung_Namen_speichern.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripButton_Gruppierung_Namen_speichern.Text = "Gruppennamen speichern"
        Me.ToolStripButton_Gruppierung_Namen_speichern.ToolTipText = "Gruppennamen speichern"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'TabPage_Programmpaket
        '
        Me.TabPage_Programmpaket.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage_Programmpaket.Location = New System.Drawing.Point(4, 29)
        Me.TabPage_Programmpaket.Name = "TabPage_Programmpaket"
        Me.TabPage_Programmpaket.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Programmpaket.Size = New System.Drawing.Size(661, 423)
        Me.TabPage_Programmpaket.TabIndex = 0
        Me.TabPage_Programmpaket.Text = "Programmpaket erstellen"
        Me.TabPage_Programmpaket.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel_ProgrammPaketErstellen, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip_Programmpaket, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(655, 417)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel_ProgrammPaketErstellen
        '
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.Label10)
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.GroupBox_Verschluesselung)
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.GroupBox_Datenverbindungen)
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.GroupBox_Einschraenkung)
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.GroupBox_Mandanteneinschraenkung)
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.GroupBox_benutzer)
        Me.Panel_ProgrammPaketErstellen.Controls.Add(Me.GroupBox_Allgemein)
        Me.Panel_ProgrammPaketErstellen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_ProgrammPaketErstellen.Location = New System.Drawing.Point(3, 33)
        Me.Panel_ProgrammPaketErstellen.Name = "Panel_ProgrammPaketErstellen"
        Me.Panel_ProgrammPaketErstellen.Size = New System.Drawing.Size(649, 381)
        Me.Panel_ProgrammPaketErstellen.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(446, 313)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(180, 52)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Hinweis:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Das erstellte Programmpaket enthält " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- mit Ausnahme der Kontaktdaten - " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "keine weiteren Daten."
        '
        'GroupBox_Verschluesselung
        '
        Me.GroupBox_Verschluesselung.Controls.Add(Me.RadioButton_Paket_Verschluesselung_DES)
        Me.GroupBox_Verschluesselung.Controls.Add(Me.RadioButton_Paket_Verschluesselung_AES)
        Me.GroupBox_Verschluesselung.Controls.Add(Me.RadioButton_Paket_Verschluesselung_Keine)
        Me.GroupBox_Verschluesselung.Location = New System.Drawing.Point(376, 19)
        Me.GroupBox_Verschluesselung.Name = "GroupBox_Verschluesselung"
        Me.GroupBox_Verschluesselung.Size = New System.Drawing.Size(250, 98)
        Me.GroupBox_Verschluesselung.TabIndex = 49
        Me.GroupBox_Verschluesselung.TabStop = False
        Me.GroupBox_Verschluesselung.Text = "Verschlüsselung KeyFile"
        '
        'RadioButton_Paket_Verschluesselung_DES
        '
        Me.RadioButton_Paket_Verschluesselung_DES.AutoSize = True
        Me.RadioButton_Paket_Verschluesselung_DES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Paket_Verschluesselung_DES.Location = New System.Drawing.Point(26, 68)
        Me.RadioButton_Paket_Verschluesselung_DES.Name = "RadioButton_Paket_Verschluesselung_DES"
        Me.RadioButton_Paket_Verschluesselung_DES.Size = New System.Drawing.Size(178, 17)
        Me.RadioButton_Paket_Verschluesselung_DES.TabIndex = 0
        Me.RadioButton_Paket_Verschluesselung_DES.TabStop = True
        Me.RadioButton_Paket_Verschluesselung_DES.Text = "DES (Data Encryption Standard)"
        Me.RadioButton_Paket_Verschluesselung_DES.UseVisualStyleBackColor = True
        '
        'RadioButton_Paket_Verschluesselung_AES
        '
        Me.RadioButton_Paket_Verschluesselung_AES.AutoSize = True
        Me.RadioButton_Paket_Verschluesselung_AES.Checked = True
        Me.RadioButton_Paket_Verschluesselung_AES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Paket_Verschluesselung_AES.Location = New System.Drawing.Point(26, 45)
        Me.RadioButton_Paket_Verschluesselung_AES.Name = "RadioButton_Paket_Verschluesselung_AES"
        Me.RadioButton_Paket_Verschluesselung_AES.Size = New System.Drawing.Size(203, 17)
        Me.RadioButton_Paket_Verschluesselung_AES.TabIndex = 0
        Me.RadioButton_Paket_Verschluesselung_AES.TabStop = True
        Me.RadioButton_Paket_Verschluesselung_AES.Text = "AES (Advanced Encryption Standard)"
        Me.RadioButton_Paket_Verschluesselung_AES.UseVisualStyleBackColor = True
        '
        'RadioButton_Paket_Verschluesselung_Keine
        '
        Me.RadioButton_Paket_Verschluesselung_Keine.AutoSize = True
        Me.RadioButton_Paket_Verschluesselung_Keine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Paket_Verschluesselung_Keine.Location = New System.Drawing.Point(26, 22)
        Me.RadioButton_Paket_Verschluesselung_Keine.Name = "RadioButton_Paket_Verschluesselung_Keine"
        Me.RadioButton_Paket_Verschluesselung_Keine.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton_Paket_Verschluesselung_Keine.TabIndex = 0
        Me.RadioButton_Paket_Verschluesselung_Keine.TabStop = True
        Me.RadioButton_Paket_Verschluesselung_Keine.Text = "Keine"
        Me.RadioButton_Paket_Verschluesselung_Keine.UseVisualStyleBackColor = True
        '
        'GroupBox_Datenverbindungen
        '
        Me.GroupBox_Datenverbindungen.Controls.Add(Me.CheckBox_Paket_DataSource_pgSQL)
        Me.GroupBox_Datenverbindungen.Controls.Add(Me.CheckBox_Paket_DataSource_MDB)
        Me.GroupBox_Datenverbindungen.Controls.Add(Me.CheckBox_Paket_DataSource_XmlFile)
        Me.GroupBox_Datenverbindungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Datenverbindungen.Location = New System.Drawing.Point(9, 264)
        Me.GroupBox_Datenverbindungen.Name = "GroupBox_Datenverbindungen"
        Me.GroupBox_Datenverbindungen.Size = New System.Drawing.Size(361, 105)
        Me.GroupBox_Datenverbindungen.TabIndex = 48
        Me.GroupBox_Datenverbindungen.TabStop = False
        Me.GroupBox_Datenverbindungen.Text = "Benutzerrechte für Datenverbindungen"
        '
        'CheckBox_Paket_DataSource_pgSQL
        '
        Me.CheckBox_Paket_DataSource_pgSQL.AutoSize = True
        Me.CheckBox_Paket_DataSource_pgSQL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Paket_DataSource_pgSQL.Location = New System.Drawing.Point(22, 72)
        Me.CheckBox_Paket_DataSource_pgSQL.Name = "CheckBox_Paket_DataSource_pgSQL"
        Me.CheckBox_Paket_DataSource_pgSQL.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox_Paket_DataSource_pgSQL.TabIndex = 0
        Me.CheckBox_Paket_DataSource_pgSQL.Text = "pgSQL-Datenbanken"
        Me.CheckBox_Paket_DataSource_pgSQL.UseVisualStyleBackColor = True
        '
        'CheckBox_Paket_DataSource_MDB
        '
        Me.CheckBox_Paket_DataSource_MDB.AutoSize = True
        Me.CheckBox_Paket_DataSource_MDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Paket_DataSource_MDB.Location = New System.Drawing.Point(22, 49)
        Me.CheckBox_Paket_DataSource_MDB.Name = "CheckBox_Paket_DataSource_MDB"
        Me.CheckBox_Paket_DataSource_MDB.Size = New System.Drawing.Size(148, 17)
        Me.CheckBox_Paket_DataSource_MDB.TabIndex = 0
        Me.CheckBox_Paket_DataSource_MDB.Text = "MS Access-Datenbanken"
        Me.CheckBox_Paket_DataSource_MDB.UseVisualStyleBackColor = True
        '
        'CheckBox_Paket_DataSource_XmlFile
        '
        Me.CheckBox_Paket_DataSource_XmlFile.AutoSize = True
        Me.CheckBox_Paket_DataSource_XmlFile.Checked = True
        Me.CheckBox_Paket_DataSource_XmlFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Paket_DataSource_XmlFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Paket_DataSource_XmlFile.Location = New System.Drawing.Point(22, 26)
        Me.CheckBox_Paket_DataSource_XmlFile.Name = "CheckBox_Paket_DataSource_XmlFile"
        Me.CheckBox_Paket_DataSource_XmlFile.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox_Paket_DataSource_XmlFile.TabIndex = 0
        Me.CheckBox_Paket_DataSource_XmlFile.Text = "XML-Dateien"
        Me.CheckBox_Paket_DataSource_XmlFile.UseVisualStyleBackColor = True
        '
        'GroupBox_Einschraenkung
        '
        Me.GroupBox_Einschraenkung.Controls.Add(Me.Label3)
        Me.GroupBox_Einschraenkung.Controls.Add(Me.TextBox_Paket_Mandanteneinschränkung)
        Me.GroupBox_Einschraenkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Einschraenkung.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox_Einschraenkung.Name = "GroupBox_Einschraenkung"
        Me.GroupBox_Einschraenkung.Size = New System.Drawing.Size(361, 51)
        Me.GroupBox_Einschraenkung.TabIndex = 48
        Me.GroupBox_Einschraenkung.TabStop = False
        Me.GroupBox_Einschraenkung.Text = "Benutzerrechte für Region/Mandant (15 Stellen)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Berechtigung"
        '
        'TextBox_Paket_Mandanteneinschränkung
        '
        Me.TextBox_Paket_Mandanteneinschränkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Paket_Mandanteneinschränkung.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Paket_Mandanteneinschränkung.Location = New System.Drawing.Point(91, 21)
        Me.TextBox_Paket_Mandanteneinschränkung.Name = "TextBox_Paket_Mandanteneinschränkung"
        Me.TextBox_Paket_Mandanteneinschränkung.Size = New System.Drawing.Size(189, 21)
        Me.TextBox_Paket_Mandanteneinschränkung.TabIndex = 0
        '
        'GroupBox_Mandanteneinschraenkung
        '
        Me.GroupBox_Mandanteneinschraenkung.Controls.Add(Me.Label_Mandant_Einschraenkung)
        Me.GroupBox_Mandanteneinschraenkung.Controls.Add(Me.TextBox_Mandant_Einschraenkung)
        Me.GroupBox_Mandanteneinschraenkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Mandanteneinschraenkung.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox_Mandanteneinschraenkung.Name = "GroupBox_Mandanteneinschraenkung"
        Me.GroupBox_Mandanteneinschraenkung.Size = New System.Drawing.Size(361, 51)
        Me.GroupBox_Mandanteneinschraenkung.TabIndex = 48
        Me.GroupBox_Mandanteneinschraenkung.TabStop = False
        Me.GroupBox_Mandanteneinschraenkung.Text = "Mandanteneinschränkung"
        '
        'Label_Mandant_Einschraenkung
        '
        Me.Label_Mandant_Einschraenkung.AutoSize = True
        Me.Label_Mandant_Einschraenkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mandant_Einschraenkung.ForeColor = System.Drawing.Color.Black
        Me.Label_Mandant_Einschraenkung.Location = New System.Drawing.Point(38, 26)
        Me.Label_Mandant_Einschraenkung.Name = "Label_Mandant_Einschraenkung"
        Me.Label_Mandant_Einschraenkung.Size = New System.Drawing.Size(47, 13)
        Me.Label_Mandant_Einschraenkung.TabIndex = 41
        Me.Label_Mandant_Einschraenkung.Text = "GemKey"
        '
        'TextBox_Mandant_Einschraenkung
        '
        Me.TextBox_Mandant_Einschraenkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Mandant_Einschraenkung.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Mandant_Einschraenkung.Location = New System.Drawing.Point(91, 21)
        Me.TextBox_Mandant_Einschraenkung.Name = "TextBox_Mandant_Einschraenkung"
        Me.TextBox_Mandant_Einschraenkung.Size = New System.Drawing.Size(189, 21)
        Me.TextBox_Mandant_Einschraenkung.TabIndex = 37
        '
        'GroupBox_benutzer
        '
        Me.GroupBox_benutzer.Controls.Add(Me.TextBox_Paket_Benutzername)
        Me.GroupBox_benutzer.Controls.Add(Me.RadioButton_Benutzerrecht_Admin)
        Me.GroupBox_benutzer.Controls.Add(Me.RadioButton_Benutzerrecht_Mandant)
        Me.GroupBox_benutzer.Controls.Add(Me.Label_Mandant_Benutzername)
        Me.GroupBox_benutzer.Controls.Add(Me.RadioButton_Benutzerrecht_Beraterrechte)
        Me.GroupBox_benutzer.Controls.Add(Me.Label_Mandant_PW)
        Me.GroupBox_benutzer.Controls.Add(Me.TextBox_Paket_PW)
        Me.GroupBox_benutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_benutzer.Location = New System.Drawing.Point(9, 109)
        Me.GroupBox_benutzer.Name = "GroupBox_benutzer"
        Me.GroupBox_benutzer.Size = New System.Drawing.Size(361, 92)
        Me.GroupBox_benutzer.TabIndex = 47
        Me.GroupBox_benutzer.TabStop = False
        Me.GroupBox_benutzer.Text = "Benutzer"
        '
        'TextBox_Paket_Benutzername
        '
        Me.TextBox_Paket_Benutzername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Paket_Benutzername.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Paket_Benutzername.Location = New System.Drawing.Point(91, 20)
        Me.TextBox_Paket_Benutzername.Name = "TextBox_Paket_Benutzername"
        Me.TextBox_Paket_Benutzername.Size = New System.Drawing.Size(161, 21)
        Me.TextBox_Paket_Benutzername.TabIndex = 0
        '
        'RadioButton_Benutzerrecht_Admin
        '
        Me.RadioButton_Benutzerrecht_Admin.AutoSize = True
        Me.RadioButton_Benutzerrecht_Admin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Benutzerrecht_Admin.Location = New System.Drawing.Point(281, 66)
        Me.RadioButton_Benutzerrecht_Admin.Name = "RadioButton_Benutzerrecht_Admin"
        Me.RadioButton_Benutzerrecht_Admin.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton_Benutzerrecht_Admin.TabIndex = 0
        Me.RadioButton_Benutzerrecht_Admin.Text = "Admin"
        Me.RadioButton_Benutzerrecht_Admin.UseVisualStyleBackColor = True
        '
        'RadioButton_Benutzerrecht_Mandant
        '
        Me.RadioButton_Benutzerrecht_Mandant.AutoSize = True
        Me.RadioButton_Benutzerrecht_Mandant.Checked = True
        Me.RadioButton_Benutzerrecht_Mandant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Benutzerrecht_Mandant.Location = New System.Drawing.Point(281, 20)
        Me.RadioButton_Benutzerrecht_Mandant.Name = "RadioButton_Benutzerrecht_Mandant"
        Me.RadioButton_Benutzerrecht_Mandant.Size = New System.Drawing.Size(67, 17)
        Me.RadioButton_Benutzerrecht_Mandant.TabIndex = 0
        Me.RadioButton_Benutzerrecht_Mandant.TabStop = True
        Me.RadioButton_Benutzerrecht_Mandant.Text = "Mandant"
        Me.RadioButton_Benutzerrecht_Mandant.UseVisualStyleBackColor = True
        '
        'Label_Mandant_Benutzername
        '
        Me.Label_Mandant_Benutzername.AutoSize = True
        Me.Label_Mandant_Benutzername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mandant_Benutzername.ForeColor = System.Drawing.Color.Black
        Me.Label_Mandant_Benutzername.Location = New System.Drawing.Point(50, 25)
        Me.Label_Mandant_Benutzername.Name = "Label_Mandant_Benutzername"
        Me.Label_Mandant_Benutzername.Size = New System.Drawing.Size(35, 13)
        Me.Label_Mandant_Benutzername.TabIndex = 39
        Me.Label_Mandant_Benutzername.Text = "Name"
        '
        'RadioButton_Benutzerrecht_Beraterrechte
        '
        Me.RadioButton_Benutzerrecht_Beraterrechte.AutoSize = True
        Me.RadioButton_Benutzerrecht_Beraterrechte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Benutzerrecht_Beraterrechte.Location = New System.Drawing.Point(281, 43)
        Me.RadioButton_Benutzerrecht_Beraterrechte.Name = "RadioButton_Benutzerrecht_Beraterrechte"
        Me.RadioButton_Benutzerrecht_Beraterrechte.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton_Benutzerrecht_Beraterrechte.TabIndex = 0
        Me.RadioButton_Benutzerrecht_Beraterrechte.Text = "Berater"
        Me.RadioButton_Benutzerrecht_Beraterrechte.UseVisualStyleBackColor = True
        '
        'Label_Mandant_PW
        '
        Me.Label_Mandant_PW.AutoSize = True
        Me.Label_Mandant_PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mandant_PW.ForeColor = System.Drawing.Color.Black
        Me.Label_Mandant_PW.Location = New System.Drawing.Point(35, 50)
        Me.Label_Mandant_PW.Name = "Label_Mandant_PW"
        Me.Label_Mandant_PW.Size = New System.Drawing.Size(50, 13)
        Me.Label_Mandant_PW.TabIndex = 40
        Me.Label_Mandant_PW.Text = "Passwort"
        '
        'TextBox_Paket_PW
        '
        Me.TextBox_Paket_PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Paket_PW.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Paket_PW.Location = New System.Drawing.Point(91, 45)
        Me.TextBox_Paket_PW.Name = "TextBox_Paket_PW"
        Me.TextBox_Paket_PW.Size = New System.Drawing.Size(161, 21)
        Me.TextBox_Paket_PW.TabIndex = 1
        '
        'GroupBox_Allgemein
        '
        Me.GroupBox_Allgemein.Controls.Add(Me.TextBox_Paket_Mandantennummer)
        Me.GroupBox_Allgemein.Controls.Add(Me.TextBox_Paket_MassnahmeId)
        Me.GroupBox_Allgemein.Controls.Add(Me.Label2)
        Me.GroupBox_Allgemein.Controls.Add(Me.Label4)
        Me.GroupBox_Allgemein.Controls.Add(Me.Button_Mandant_Kalenderjahr)
        Me.GroupBox_Allgemein.Controls.Add(Me.Button_Mandant_Betriebsnummer)
        Me.GroupBox_Allgemein.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Allgemein.Location = New System.Drawing.Point(9, 19)
        Me.GroupBox_Allgemein.Name = "GroupBox_Allgemein"
        Me.GroupBox_Allgemein.Size = New System.Drawing.Size(361, 84)
        Me.GroupBox_Allgemein.TabIndex = 46
        Me.GroupBox_Allgemein.TabStop = False
        Me.GroupBox_Allgemein.Text = "Allgemein"
        '
        'TextBox_Paket_Mandantennummer
        '
        Me.TextBox_Paket_Mandantennummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Paket_Mandantennummer.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Paket_Mandantennummer.Location = New System.Drawing.Point(91, 22)
        Me.TextBox_Paket_Mandantennummer.Name = "TextBox_Paket_Mandantennummer"
        Me.TextBox_Paket_Mandantennummer.ReadOnly = True
        Me.TextBox_Paket_Mandantennummer.Size = New System.Drawing.Size(189, 21)
        Me.TextBox_Paket_Mandantennummer.TabIndex = 36
        Me.TextBox_Paket_Mandantennummer.Text = "09"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(36, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Mandant"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(21, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Massnahme"
        '
        'Button_Mandant_Kalenderjahr
        '
        Me.Button_Mandant_Kalenderjahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_Mandant_Kalenderjahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Mandant_Kalenderjahr.ForeColor = System.Drawing.Color.White
        Me.Button_Mandant_Kalenderjahr.Location = New System.Drawing.Point(286, 48)
        Me.Button_Mandant_Kalenderjahr.Name = "Button_Mandant_Kalenderjahr"
        Me.Button_Mandant_Kalenderjahr.Size = New System.Drawing.Size(60, 21)
        Me.Button_Mandant_Kalenderjahr.TabIndex = 44
        Me.Button_Mandant_Kalenderjahr.Text = "Wählen"
        Me.Button_Mandant_Kalenderjahr.UseVisualStyleBackColor = False
        Me.Button_Mandant_Kalenderjahr.Visible = False
        '
        'Button_Mandant_Betriebsnummer
        '
        Me.Button_Mandant_Betriebsnummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_Mandant_Betriebsnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Mandant_Betriebsnummer.ForeColor = System.Drawing.Color.White
        Me.Button_Mandant_Betriebsnummer.Location = New System.Drawing.Point(286, 22)
        Me.Button_Mandant_Betriebsnummer.Name = "Button_Mandant_Betriebsnummer"
        Me.Button_Mandant_Betriebsnummer.Size = New System.Drawing.Size(60, 21)
        Me.Button_Mandant_Betriebsnummer.TabIndex = 43
        Me.Button_Mandant_Betriebsnummer.Text = "Wählen"
        Me.Button_Mandant_Betriebsnummer.UseVisualStyleBackColor = False
        Me.Button_Mandant_Betriebsnummer.Visible = False
        '
        'ToolStrip_Programmpaket
        '
        Me.ToolStrip_Programmpaket.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip_Programmpaket.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripButton_Mandantenpaket_erstellen, Me.ToolStripSeparator4})
        Me.ToolStrip_Programmpaket.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Programmpaket.Name = "ToolStrip_Programmpaket"
        Me.ToolStrip_Programmpaket.Size = New System.Drawing.Size(655, 25)
        Me.ToolStrip_Programmpaket.TabIndex = 0
        Me.ToolStrip_Programmpaket.Text = "ToolStrip2"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Mandantenpaket_erstellen
        '
        Me.ToolStripButton_Mandantenpaket_erstellen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Mandantenpaket_erstellen.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton_Mandantenpaket_erstellen.Image = CType(resources.GetObject("ToolStripButton_Mandantenpaket_erstellen.Image"), System.Drawing.Image)
        Me.ToolStripButton_Mandantenpaket_erstellen.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton_Mandantenpaket_erstellen.Name = "ToolStripButton_Mandantenpaket_erstellen"
        Me.ToolStripButton_Mandantenpaket_erstellen.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripButton_Mandantenpaket_erstellen.Text = " Programmpaket erstellen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.ListView_Mandanten, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.ListView_Bezugsjahr, 0, 2)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 135.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(194, 456)
        Me.TableLayoutPanel5.TabIndex = 5
        '
        'ListView_Mandanten
        '
        Me.ListView_Mandanten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Mandanten.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Mandanten.ForeColor = System.Drawing.Color.Blue
        Me.ListView_Mandanten.Location = New System.Drawing.Point(3, 3)
        Me.ListView_Mandanten.Name = "ListView_Mandanten"
        Me.ListView_Mandanten.Size = New System.Drawing.Size(188, 290)
        Me.ListView_Mandanten.TabIndex = 0
        Me.ListView_Mandanten.UseCompatibleStateImageBehavior = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 299)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(188, 19)
        Me.Panel4.TabIndex = 50
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(-3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Verfügbare Jahre"
        '
        'ListView_Bezugsjahr
        '
        Me.ListView_Bezugsjahr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Bezugsjahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Bezugsjahr.Location = New System.Drawing.Point(3, 324)
        Me.ListView_Bezugsjahr.Name = "ListView_Bezugsjahr"
        Me.ListView_Bezugsjahr.Size = New System.Drawing.Size(188, 129)
        Me.ListView_Bezugsjahr.TabIndex = 1
        Me.ListView_Bezugsjahr.UseCompatibleStateImageBehavior = False
        '
        'TextBox_Paket_MassnahmeId
        '
        Me.TextBox_Paket_MassnahmeId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Paket_MassnahmeId.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Paket_MassnahmeId.Location = New System.Drawing.Point(91, 47)
        Me.TextBox_Paket_MassnahmeId.Name = "TextBox_Paket_MassnahmeId"
        Me.TextBox_Paket_MassnahmeId.Size = New System.Drawing.Size(189, 21)
        Me.TextBox_Paket_MassnahmeId.TabIndex = 0
        '
        'TorveTro_00007
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 595)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00007"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mandantenverwaltung"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_MandantAnlegen.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToolStrip_Mandanteninfo.ResumeLayout(False)
        Me.ToolStrip_Mandanteninfo.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage_Gruppierung.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage_Programmpaket.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel_ProgrammPaketErstellen.ResumeLayout(False)
        Me.Panel_ProgrammPaketErstellen.PerformLayout()
        Me.GroupBox_Verschluesselung.ResumeLayout(False)
        Me.GroupBox_Verschluesselung.PerformLayout()
        Me.GroupBox_Datenverbindungen.ResumeLayout(False)
        Me.GroupBox_Datenverbindungen.PerformLayout()
        Me.GroupBox_Einschraenkung.ResumeLayout(False)
        Me.GroupBox_Einschraenkung.PerformLayout()
        Me.GroupBox_Mandanteneinschraenkung.ResumeLayout(False)
        Me.GroupBox_Mandanteneinschraenkung.PerformLayout()
        Me.GroupBox_benutzer.ResumeLayout(False)
        Me.GroupBox_benutzer.PerformLayout()
        Me.GroupBox_Allgemein.ResumeLayout(False)
        Me.GroupBox_Allgemein.PerformLayout()
        Me.ToolStrip_Programmpaket.ResumeLayout(False)
        Me.ToolStrip_Programmpaket.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
