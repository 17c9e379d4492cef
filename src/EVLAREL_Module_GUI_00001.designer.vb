<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLAREL_Module_GUI_00001
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLAREL_Module_GUI_00001))
        Me.Panel_ImportStarten = New System.Windows.Forms.Panel()
        Me.Button_ImportStarten = New System.Windows.Forms.Button()
        Me.ToolStrip_Importstarten = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel_Umcodieren = New System.Windows.Forms.Panel()
        Me.RadioButton_Umcodieren_Ja = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Umcodieren_Nein = New System.Windows.Forms.RadioButton()
        Me.ToolStrip_Umcodieren = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel_Inhaltsauswahl = New System.Windows.Forms.Panel()
        Me.ComboBox_KompletterInhalt_AusgewaehltesJahr = New System.Windows.Forms.ComboBox()
        Me.ComboBox_KompletterInhalt_AusgewaehlterMandant = New System.Windows.Forms.ComboBox()
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr = New System.Windows.Forms.CheckBox()
        Me.ToolStrip_KompletterInhalt = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel_KompletterInhalt = New System.Windows.Forms.Panel()
        Me.RadioButton_KompletterInhalt_ja = New System.Windows.Forms.RadioButton()
        Me.RadioButton_KompletterInhalt_Nein = New System.Windows.Forms.RadioButton()
        Me.ToolStrip_1_Importdatei = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_XMLDateineuladen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Importdetails = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Datenvorschau = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel_ImportRegel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBoxImport_Mandant = New System.Windows.Forms.GroupBox()
        Me.RadioButton_regel_mandant_importdatei = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox_regel_mandant_aktuell = New System.Windows.Forms.TextBox()
        Me.RadioButton_regel_mandant_aktuell = New System.Windows.Forms.RadioButton()
        Me.TextBox_importergebnis_mandant = New System.Windows.Forms.TextBox()
        Me.ComboBox_Regel_Mandant_Importdatei = New System.Windows.Forms.ComboBox()
        Me.CheckBox_Importregel = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_regel_jahr_auswahl = New System.Windows.Forms.TextBox()
        Me.TextBox_regel_jahr_aktuell = New System.Windows.Forms.TextBox()
        Me.RadioButton_regel_jahr_auswahl = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.RadioButton_regel_jahr_importdatei = New System.Windows.Forms.RadioButton()
        Me.ComboBox_Regel_Jahr_Importdatei = New System.Windows.Forms.ComboBox()
        Me.RadioButton_regel_jahr_aktuell = New System.Windows.Forms.RadioButton()
        Me.TextBox_importergebnis_jahr = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel_Allgemein = New System.Windows.Forms.Panel()
        Me.TextBox_XML_FileAndPath = New System.Windows.Forms.TextBox()
        Me.CheckedListBox_DataTables = New System.Windows.Forms.CheckedListBox()
        Me.Label_Hinweis_Inhalt = New System.Windows.Forms.Label()
        Me.DataGridView_Vorschau = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Benutzername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Gruppe = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Berater = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_GUIModus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DataSetName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel_Vorschau = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel_ImportStarten.SuspendLayout()
        Me.ToolStrip_Importstarten.SuspendLayout()
        Me.Panel_Umcodieren.SuspendLayout()
        Me.ToolStrip_Umcodieren.SuspendLayout()
        Me.Panel_Inhaltsauswahl.SuspendLayout()
        Me.ToolStrip_KompletterInhalt.SuspendLayout()
        Me.Panel_KompletterInhalt.SuspendLayout()
        Me.ToolStrip_1_Importdatei.SuspendLayout()
        Me.Panel_ImportRegel.SuspendLayout()
        Me.GroupBoxImport_Mandant.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel_Allgemein.SuspendLayout()
        CType(Me.DataGridView_Vorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel_Vorschau.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_ImportStarten
        '
        Me.Panel_ImportStarten.Controls.Add(Me.Button_ImportStarten)
        Me.Panel_ImportStarten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_ImportStarten.Location = New System.Drawing.Point(3, 724)
        Me.Panel_ImportStarten.Name = "Panel_ImportStarten"
        Me.Panel_ImportStarten.Size = New System.Drawing.Size(890, 116)
        Me.Panel_ImportStarten.TabIndex = 20
        '
        'Button_ImportStarten
        '
        Me.Button_ImportStarten.BackColor = System.Drawing.Color.Red
        Me.Button_ImportStarten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ImportStarten.ForeColor = System.Drawing.Color.White
        Me.Button_ImportStarten.Location = New System.Drawing.Point(23, 3)
        Me.Button_ImportStarten.Name = "Button_ImportStarten"
        Me.Button_ImportStarten.Size = New System.Drawing.Size(140, 23)
        Me.Button_ImportStarten.TabIndex = 0
        Me.Button_ImportStarten.Text = "Import starten"
        Me.Button_ImportStarten.UseVisualStyleBackColor = False
        '
        'ToolStrip_Importstarten
        '
        Me.ToolStrip_Importstarten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip_Importstarten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4})
        Me.ToolStrip_Importstarten.Location = New System.Drawing.Point(0, 696)
        Me.ToolStrip_Importstarten.Name = "ToolStrip_Importstarten"
        Me.ToolStrip_Importstarten.Size = New System.Drawing.Size(896, 25)
        Me.ToolStrip_Importstarten.TabIndex = 19
        Me.ToolStrip_Importstarten.Text = "ToolStrip2"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripLabel4.Text = ">>  Import starten!"
        '
        'Panel_Umcodieren
        '
        Me.Panel_Umcodieren.Controls.Add(Me.RadioButton_Umcodieren_Nein)
        Me.Panel_Umcodieren.Controls.Add(Me.RadioButton_Umcodieren_Ja)
        Me.Panel_Umcodieren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Umcodieren.Location = New System.Drawing.Point(3, 444)
        Me.Panel_Umcodieren.Name = "Panel_Umcodieren"
        Me.Panel_Umcodieren.Size = New System.Drawing.Size(890, 59)
        Me.Panel_Umcodieren.TabIndex = 15
        '
        'RadioButton_Umcodieren_Ja
        '
        Me.RadioButton_Umcodieren_Ja.AutoSize = True
        Me.RadioButton_Umcodieren_Ja.Checked = True
        Me.RadioButton_Umcodieren_Ja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Umcodieren_Ja.Location = New System.Drawing.Point(9, 12)
        Me.RadioButton_Umcodieren_Ja.Name = "RadioButton_Umcodieren_Ja"
        Me.RadioButton_Umcodieren_Ja.Size = New System.Drawing.Size(38, 17)
        Me.RadioButton_Umcodieren_Ja.TabIndex = 11
        Me.RadioButton_Umcodieren_Ja.TabStop = True
        Me.RadioButton_Umcodieren_Ja.Text = "Ja"
        Me.RadioButton_Umcodieren_Ja.UseVisualStyleBackColor = True
        '
        'RadioButton_Umcodieren_Nein
        '
        Me.RadioButton_Umcodieren_Nein.AutoSize = True
        Me.RadioButton_Umcodieren_Nein.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Umcodieren_Nein.Location = New System.Drawing.Point(9, 35)
        Me.RadioButton_Umcodieren_Nein.Name = "RadioButton_Umcodieren_Nein"
        Me.RadioButton_Umcodieren_Nein.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton_Umcodieren_Nein.TabIndex = 11
        Me.RadioButton_Umcodieren_Nein.Text = "Nein"
        Me.RadioButton_Umcodieren_Nein.UseVisualStyleBackColor = True
        '
        'ToolStrip_Umcodieren
        '
        Me.ToolStrip_Umcodieren.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip_Umcodieren.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3})
        Me.ToolStrip_Umcodieren.Location = New System.Drawing.Point(0, 416)
        Me.ToolStrip_Umcodieren.Name = "ToolStrip_Umcodieren"
        Me.ToolStrip_Umcodieren.Size = New System.Drawing.Size(896, 25)
        Me.ToolStrip_Umcodieren.TabIndex = 18
        Me.ToolStrip_Umcodieren.Text = "ToolStrip2"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(329, 22)
        Me.ToolStripLabel3.Text = ">>  Wollen Sie die zu importierenden Daten umcodieren?"
        '
        'Panel_Inhaltsauswahl
        '
        Me.Panel_Inhaltsauswahl.Controls.Add(Me.CheckBox_KompletterInhalt_AusgewaehltesJahr)
        Me.Panel_Inhaltsauswahl.Controls.Add(Me.CheckBox_KompletterInhalt_AusgewaehlterMandant)
        Me.Panel_Inhaltsauswahl.Controls.Add(Me.ComboBox_KompletterInhalt_AusgewaehlterMandant)
        Me.Panel_Inhaltsauswahl.Controls.Add(Me.ComboBox_KompletterInhalt_AusgewaehltesJahr)
        Me.Panel_Inhaltsauswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Inhaltsauswahl.Location = New System.Drawing.Point(3, 339)
        Me.Panel_Inhaltsauswahl.Name = "Panel_Inhaltsauswahl"
        Me.Panel_Inhaltsauswahl.Size = New System.Drawing.Size(890, 74)
        Me.Panel_Inhaltsauswahl.TabIndex = 17
        '
        'ComboBox_KompletterInhalt_AusgewaehltesJahr
        '
        Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.FormattingEnabled = True
        Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.Location = New System.Drawing.Point(239, 34)
        Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.Name = "ComboBox_KompletterInhalt_AusgewaehltesJahr"
        Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.TabIndex = 21
        '
        'ComboBox_KompletterInhalt_AusgewaehlterMandant
        '
        Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.FormattingEnabled = True
        Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.Location = New System.Drawing.Point(239, 7)
        Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.Name = "ComboBox_KompletterInhalt_AusgewaehlterMandant"
        Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.Size = New System.Drawing.Size(216, 21)
        Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.TabIndex = 21
        '
        'CheckBox_KompletterInhalt_AusgewaehlterMandant
        '
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.AutoSize = True
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.Location = New System.Drawing.Point(43, 9)
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.Name = "CheckBox_KompletterInhalt_AusgewaehlterMandant"
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.Size = New System.Drawing.Size(190, 17)
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.TabIndex = 23
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.Text = "Liste der Mandanten einschränken"
        Me.CheckBox_KompletterInhalt_AusgewaehlterMandant.UseVisualStyleBackColor = True
        '
        'CheckBox_KompletterInhalt_AusgewaehltesJahr
        '
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.AutoSize = True
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.Location = New System.Drawing.Point(43, 36)
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.Name = "CheckBox_KompletterInhalt_AusgewaehltesJahr"
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.Size = New System.Drawing.Size(162, 17)
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.TabIndex = 23
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.Text = "Liste der Jahre einschränken"
        Me.CheckBox_KompletterInhalt_AusgewaehltesJahr.UseVisualStyleBackColor = True
        '
        'ToolStrip_KompletterInhalt
        '
        Me.ToolStrip_KompletterInhalt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2})
        Me.ToolStrip_KompletterInhalt.Location = New System.Drawing.Point(0, 251)
        Me.ToolStrip_KompletterInhalt.Name = "ToolStrip_KompletterInhalt"
        Me.ToolStrip_KompletterInhalt.Size = New System.Drawing.Size(896, 25)
        Me.ToolStrip_KompletterInhalt.TabIndex = 16
        Me.ToolStrip_KompletterInhalt.Text = "ToolStrip2"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(295, 22)
        Me.ToolStripLabel2.Text = ">>  Wollen Sie den kompletten Inhalt importieren?"
        '
        'Panel_KompletterInhalt
        '
        Me.Panel_KompletterInhalt.Controls.Add(Me.RadioButton_KompletterInhalt_Nein)
        Me.Panel_KompletterInhalt.Controls.Add(Me.RadioButton_KompletterInhalt_ja)
        Me.Panel_KompletterInhalt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_KompletterInhalt.Location = New System.Drawing.Point(3, 279)
        Me.Panel_KompletterInhalt.Name = "Panel_KompletterInhalt"
        Me.Panel_KompletterInhalt.Size = New System.Drawing.Size(890, 54)
        Me.Panel_KompletterInhalt.TabIndex = 15
        '
        'RadioButton_KompletterInhalt_ja
        '
        Me.RadioButton_KompletterInhalt_ja.AutoSize = True
        Me.RadioButton_KompletterInhalt_ja.Checked = True
        Me.RadioButton_KompletterInhalt_ja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_KompletterInhalt_ja.Location = New System.Drawing.Point(9, 12)
        Me.RadioButton_KompletterInhalt_ja.Name = "RadioButton_KompletterInhalt_ja"
        Me.RadioButton_KompletterInhalt_ja.Size = New System.Drawing.Size(38, 17)
        Me.RadioButton_KompletterInhalt_ja.TabIndex = 11
        Me.RadioButton_KompletterInhalt_ja.TabStop = True
        Me.RadioButton_KompletterInhalt_ja.Text = "Ja"
        Me.RadioButton_KompletterInhalt_ja.UseVisualStyleBackColor = True
        '
        'RadioButton_KompletterInhalt_Nein
        '
        Me.RadioButton_KompletterInhalt_Nein.AutoSize = True
        Me.RadioButton_KompletterInhalt_Nein.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_KompletterInhalt_Nein.Location = New System.Drawing.Point(9, 35)
        Me.RadioButton_KompletterInhalt_Nein.Name = "RadioButton_KompletterInhalt_Nein"
        Me.RadioButton_KompletterInhalt_Nein.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton_KompletterInhalt_Nein.TabIndex = 11
        Me.RadioButton_KompletterInhalt_Nein.Text = "Nein"
        Me.RadioButton_KompletterInhalt_Nein.UseVisualStyleBackColor = True
        '
        'ToolStrip_1_Importdatei
        '
        Me.ToolStrip_1_Importdatei.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator4, Me.ToolStripButton_XMLDateineuladen, Me.ToolStripSeparator5, Me.ToolStripButton_Importdetails, Me.ToolStripSeparator6, Me.ToolStripButton_Datenvorschau, Me.toolStripSeparator2})
        Me.ToolStrip_1_Importdatei.Location = New System.Drawing.Point(0, 55)
        Me.ToolStrip_1_Importdatei.Name = "ToolStrip_1_Importdatei"
        Me.ToolStrip_1_Importdatei.Size = New System.Drawing.Size(896, 25)
        Me.ToolStrip_1_Importdatei.TabIndex = 14
        Me.ToolStrip_1_Importdatei.Text = "Zu importierende Datei"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripLabel1.Text = ">>  Zu importierende Datei:"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_XMLDateineuladen
        '
        Me.ToolStripButton_XMLDateineuladen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_XMLDateineuladen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_XMLDateineuladen.Image = CType(resources.GetObject("ToolStripButton_XMLDateineuladen.Image"), System.Drawing.Image)
        Me.ToolStripButton_XMLDateineuladen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_XMLDateineuladen.Name = "ToolStripButton_XMLDateineuladen"
        Me.ToolStripButton_XMLDateineuladen.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripButton_XMLDateineuladen.Text = "Andere XML-Datei laden"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Importdetails
        '
        Me.ToolStripButton_Importdetails.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Importdetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Importdetails.Image = CType(resources.GetObject("ToolStripButton_Importdetails.Image"), System.Drawing.Image)
        Me.ToolStripButton_Importdetails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Importdetails.Name = "ToolStripButton_Importdetails"
        Me.ToolStripButton_Importdetails.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton_Importdetails.Text = "Importdetails"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Datenvorschau
        '
        Me.ToolStripButton_Datenvorschau.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Datenvorschau.CheckOnClick = True
        Me.ToolStripButton_Datenvorschau.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton_Datenvorschau.Image = CType(resources.GetObject("ToolStripButton_Datenvorschau.Image"), System.Drawing.Image)
        Me.ToolStripButton_Datenvorschau.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Datenvorschau.Name = "ToolStripButton_Datenvorschau"
        Me.ToolStripButton_Datenvorschau.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripButton_Datenvorschau.Text = "Datenvorschau"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Panel_ImportRegel
        '
        Me.Panel_ImportRegel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_ImportRegel.Controls.Add(Me.Label9)
        Me.Panel_ImportRegel.Controls.Add(Me.GroupBox4)
        Me.Panel_ImportRegel.Controls.Add(Me.CheckBox_Importregel)
        Me.Panel_ImportRegel.Controls.Add(Me.GroupBoxImport_Mandant)
        Me.Panel_ImportRegel.Controls.Add(Me.Label4)
        Me.Panel_ImportRegel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_ImportRegel.Location = New System.Drawing.Point(3, 509)
        Me.Panel_ImportRegel.Name = "Panel_ImportRegel"
        Me.Panel_ImportRegel.Size = New System.Drawing.Size(890, 174)
        Me.Panel_ImportRegel.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(668, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Hinweis"
        '
        'GroupBoxImport_Mandant
        '
        Me.GroupBoxImport_Mandant.Controls.Add(Me.ComboBox_Regel_Mandant_Importdatei)
        Me.GroupBoxImport_Mandant.Controls.Add(Me.TextBox_importergebnis_mandant)
        Me.GroupBoxImport_Mandant.Controls.Add(Me.RadioButton_regel_mandant_aktuell)
        Me.GroupBoxImport_Mandant.Controls.Add(Me.TextBox_regel_mandant_aktuell)
        Me.GroupBoxImport_Mandant.Controls.Add(Me.Label11)
        Me.GroupBoxImport_Mandant.Controls.Add(Me.RadioButton_regel_mandant_importdatei)
        Me.GroupBoxImport_Mandant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxImport_Mandant.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxImport_Mandant.Location = New System.Drawing.Point(9, 10)
        Me.GroupBoxImport_Mandant.Name = "GroupBoxImport_Mandant"
        Me.GroupBoxImport_Mandant.Size = New System.Drawing.Size(390, 155)
        Me.GroupBoxImport_Mandant.TabIndex = 21
        Me.GroupBoxImport_Mandant.TabStop = False
        Me.GroupBoxImport_Mandant.Text = "Mandant / Gruppe"
        '
        'RadioButton_regel_mandant_importdatei
        '
        Me.RadioButton_regel_mandant_importdatei.AutoSize = True
        Me.RadioButton_regel_mandant_importdatei.Checked = True
        Me.RadioButton_regel_mandant_importdatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_regel_mandant_importdatei.ForeColor = System.Drawing.Color.Black
        Me.RadioButton_regel_mandant_importdatei.Location = New System.Drawing.Point(14, 93)
        Me.RadioButton_regel_mandant_importdatei.Name = "RadioButton_regel_mandant_importdatei"
        Me.RadioButton_regel_mandant_importdatei.Size = New System.Drawing.Size(97, 17)
        Me.RadioButton_regel_mandant_importdatei.TabIndex = 20
        Me.RadioButton_regel_mandant_importdatei.TabStop = True
        Me.RadioButton_regel_mandant_importdatei.Text = "laut Importdatei"
        Me.RadioButton_regel_mandant_importdatei.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(73, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Ihre Auswahl:"
        '
        'TextBox_regel_mandant_aktuell
        '
        Me.TextBox_regel_mandant_aktuell.Location = New System.Drawing.Point(163, 66)
        Me.TextBox_regel_mandant_aktuell.Name = "TextBox_regel_mandant_aktuell"
        Me.TextBox_regel_mandant_aktuell.ReadOnly = True
        Me.TextBox_regel_mandant_aktuell.Size = New System.Drawing.Size(216, 20)
        Me.TextBox_regel_mandant_aktuell.TabIndex = 5
        '
        'RadioButton_regel_mandant_aktuell
        '
        Me.RadioButton_regel_mandant_aktuell.AutoSize = True
        Me.RadioButton_regel_mandant_aktuell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_regel_mandant_aktuell.ForeColor = System.Drawing.Color.Black
        Me.RadioButton_regel_mandant_aktuell.Location = New System.Drawing.Point(14, 67)
        Me.RadioButton_regel_mandant_aktuell.Name = "RadioButton_regel_mandant_aktuell"
        Me.RadioButton_regel_mandant_aktuell.Size = New System.Drawing.Size(128, 17)
        Me.RadioButton_regel_mandant_aktuell.TabIndex = 20
        Me.RadioButton_regel_mandant_aktuell.Text = "Im Programm geöffnet"
        Me.RadioButton_regel_mandant_aktuell.UseVisualStyleBackColor = True
        '
        'TextBox_importergebnis_mandant
        '
        Me.TextBox_importergebnis_mandant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_importergebnis_mandant.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_importergebnis_mandant.Location = New System.Drawing.Point(163, 19)
        Me.TextBox_importergebnis_mandant.Name = "TextBox_importergebnis_mandant"
        Me.TextBox_importergebnis_mandant.ReadOnly = True
        Me.TextBox_importergebnis_mandant.Size = New System.Drawing.Size(216, 20)
        Me.TextBox_importergebnis_mandant.TabIndex = 9
        '
        'ComboBox_Regel_Mandant_Importdatei
        '
        Me.ComboBox_Regel_Mandant_Importdatei.FormattingEnabled = True
        Me.ComboBox_Regel_Mandant_Importdatei.Location = New System.Drawing.Point(163, 92)
        Me.ComboBox_Regel_Mandant_Importdatei.Name = "ComboBox_Regel_Mandant_Importdatei"
        Me.ComboBox_Regel_Mandant_Importdatei.Size = New System.Drawing.Size(216, 21)
        Me.ComboBox_Regel_Mandant_Importdatei.TabIndex = 21
        '
        'CheckBox_Importregel
        '
        Me.CheckBox_Importregel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Importregel.AutoSize = True
        Me.CheckBox_Importregel.Checked = True
        Me.CheckBox_Importregel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Importregel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Importregel.Location = New System.Drawing.Point(708, 133)
        Me.CheckBox_Importregel.Name = "CheckBox_Importregel"
        Me.CheckBox_Importregel.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox_Importregel.TabIndex = 10
        Me.CheckBox_Importregel.Text = "Import-Regel"
        Me.CheckBox_Importregel.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_importergebnis_jahr)
        Me.GroupBox4.Controls.Add(Me.RadioButton_regel_jahr_aktuell)
        Me.GroupBox4.Controls.Add(Me.ComboBox_Regel_Jahr_Importdatei)
        Me.GroupBox4.Controls.Add(Me.RadioButton_regel_jahr_importdatei)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.RadioButton_regel_jahr_auswahl)
        Me.GroupBox4.Controls.Add(Me.TextBox_regel_jahr_aktuell)
        Me.GroupBox4.Controls.Add(Me.TextBox_regel_jahr_auswahl)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(405, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(235, 155)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Abrechnungsjahr"
        '
        'TextBox_regel_jahr_auswahl
        '
        Me.TextBox_regel_jahr_auswahl.Location = New System.Drawing.Point(164, 120)
        Me.TextBox_regel_jahr_auswahl.Name = "TextBox_regel_jahr_auswahl"
        Me.TextBox_regel_jahr_auswahl.Size = New System.Drawing.Size(58, 20)
        Me.TextBox_regel_jahr_auswahl.TabIndex = 5
        '
        'TextBox_regel_jahr_aktuell
        '
        Me.TextBox_regel_jahr_aktuell.Location = New System.Drawing.Point(164, 66)
        Me.TextBox_regel_jahr_aktuell.Name = "TextBox_regel_jahr_aktuell"
        Me.TextBox_regel_jahr_aktuell.ReadOnly = True
        Me.TextBox_regel_jahr_aktuell.Size = New System.Drawing.Size(58, 20)
        Me.TextBox_regel_jahr_aktuell.TabIndex = 5
        '
        'RadioButton_regel_jahr_auswahl
        '
        Me.RadioButton_regel_jahr_auswahl.AutoSize = True
        Me.RadioButton_regel_jahr_auswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_regel_jahr_auswahl.ForeColor = System.Drawing.Color.Black
        Me.RadioButton_regel_jahr_auswahl.Location = New System.Drawing.Point(18, 119)
        Me.RadioButton_regel_jahr_auswahl.Name = "RadioButton_regel_jahr_auswahl"
        Me.RadioButton_regel_jahr_auswahl.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton_regel_jahr_auswahl.TabIndex = 20
        Me.RadioButton_regel_jahr_auswahl.Text = "Anderes Jahr"
        Me.RadioButton_regel_jahr_auswahl.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(74, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Ihre Auswahl:"
        '
        'RadioButton_regel_jahr_importdatei
        '
        Me.RadioButton_regel_jahr_importdatei.AutoSize = True
        Me.RadioButton_regel_jahr_importdatei.Checked = True
        Me.RadioButton_regel_jahr_importdatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_regel_jahr_importdatei.ForeColor = System.Drawing.Color.Black
        Me.RadioButton_regel_jahr_importdatei.Location = New System.Drawing.Point(18, 93)
        Me.RadioButton_regel_jahr_importdatei.Name = "RadioButton_regel_jahr_importdatei"
        Me.RadioButton_regel_jahr_importdatei.Size = New System.Drawing.Size(97, 17)
        Me.RadioButton_regel_jahr_importdatei.TabIndex = 20
        Me.RadioButton_regel_jahr_importdatei.TabStop = True
        Me.RadioButton_regel_jahr_importdatei.Text = "laut Importdatei"
        Me.RadioButton_regel_jahr_importdatei.UseVisualStyleBackColor = True
        '
        'ComboBox_Regel_Jahr_Importdatei
        '
        Me.ComboBox_Regel_Jahr_Importdatei.FormattingEnabled = True
        Me.ComboBox_Regel_Jahr_Importdatei.Location = New System.Drawing.Point(164, 93)
        Me.ComboBox_Regel_Jahr_Importdatei.Name = "ComboBox_Regel_Jahr_Importdatei"
        Me.ComboBox_Regel_Jahr_Importdatei.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox_Regel_Jahr_Importdatei.TabIndex = 21
        '
        'RadioButton_regel_jahr_aktuell
        '
        Me.RadioButton_regel_jahr_aktuell.AutoSize = True
        Me.RadioButton_regel_jahr_aktuell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_regel_jahr_aktuell.ForeColor = System.Drawing.Color.Black
        Me.RadioButton_regel_jahr_aktuell.Location = New System.Drawing.Point(18, 67)
        Me.RadioButton_regel_jahr_aktuell.Name = "RadioButton_regel_jahr_aktuell"
        Me.RadioButton_regel_jahr_aktuell.Size = New System.Drawing.Size(128, 17)
        Me.RadioButton_regel_jahr_aktuell.TabIndex = 20
        Me.RadioButton_regel_jahr_aktuell.Text = "Im Programm geöffnet"
        Me.RadioButton_regel_jahr_aktuell.UseVisualStyleBackColor = True
        '
        'TextBox_importergebnis_jahr
        '
        Me.TextBox_importergebnis_jahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_importergebnis_jahr.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_importergebnis_jahr.Location = New System.Drawing.Point(164, 19)
        Me.TextBox_importergebnis_jahr.Name = "TextBox_importergebnis_jahr"
        Me.TextBox_importergebnis_jahr.ReadOnly = True
        Me.TextBox_importergebnis_jahr.Size = New System.Drawing.Size(58, 20)
        Me.TextBox_importergebnis_jahr.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(668, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(212, 52)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Sind für das ausgewählte Abrechnungsjahr " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "des Mandanten b" & _
            "ereits Daten in der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenbank vorhanden, werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dies" & _
            "e in der Datenbank überschrieben!"
        '
        'Panel_Allgemein
        '
        Me.Panel_Allgemein.BackColor = System.Drawing.Color.White
        Me.Panel_Allgemein.Controls.Add(Me.Label_Hinweis_Inhalt)
        Me.Panel_Allgemein.Controls.Add(Me.TextBox_XML_FileAndPath)
        Me.Panel_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Allgemein.Location = New System.Drawing.Point(3, 83)
        Me.Panel_Allgemein.Name = "Panel_Allgemein"
        Me.Panel_Allgemein.Size = New System.Drawing.Size(890, 59)
        Me.Panel_Allgemein.TabIndex = 11
        '
        'TextBox_XML_FileAndPath
        '
        Me.TextBox_XML_FileAndPath.BackColor = System.Drawing.Color.White
        Me.TextBox_XML_FileAndPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_XML_FileAndPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_XML_FileAndPath.Location = New System.Drawing.Point(9, 15)
        Me.TextBox_XML_FileAndPath.Name = "TextBox_XML_FileAndPath"
        Me.TextBox_XML_FileAndPath.ReadOnly = True
        Me.TextBox_XML_FileAndPath.Size = New System.Drawing.Size(872, 13)
        Me.TextBox_XML_FileAndPath.TabIndex = 10
        '
        'CheckedListBox_DataTables
        '
        Me.CheckedListBox_DataTables.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckedListBox_DataTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox_DataTables.FormattingEnabled = True
        Me.CheckedListBox_DataTables.Location = New System.Drawing.Point(3, 3)
        Me.CheckedListBox_DataTables.Name = "CheckedListBox_DataTables"
        Me.CheckedListBox_DataTables.Size = New System.Drawing.Size(244, 94)
        Me.CheckedListBox_DataTables.TabIndex = 11
        '
        'Label_Hinweis_Inhalt
        '
        Me.Label_Hinweis_Inhalt.AutoSize = True
        Me.Label_Hinweis_Inhalt.ForeColor = System.Drawing.Color.DarkGray
        Me.Label_Hinweis_Inhalt.Location = New System.Drawing.Point(6, 31)
        Me.Label_Hinweis_Inhalt.Name = "Label_Hinweis_Inhalt"
        Me.Label_Hinweis_Inhalt.Size = New System.Drawing.Size(383, 13)
        Me.Label_Hinweis_Inhalt.TabIndex = 11
        Me.Label_Hinweis_Inhalt.Text = "Hinweis: Die Datei enthält Daten zu 1 Mandanten und zu 1 Abrechnungsjahr(e)!"
        '
        'DataGridView_Vorschau
        '
        Me.DataGridView_Vorschau.AllowUserToAddRows = False
        Me.DataGridView_Vorschau.AllowUserToDeleteRows = False
        Me.DataGridView_Vorschau.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView_Vorschau.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Vorschau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Vorschau.Location = New System.Drawing.Point(253, 3)
        Me.DataGridView_Vorschau.Name = "DataGridView_Vorschau"
        Me.DataGridView_Vorschau.ReadOnly = True
        Me.DataGridView_Vorschau.Size = New System.Drawing.Size(634, 94)
        Me.DataGridView_Vorschau.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Benutzername, Me.ToolStripStatusLabel_Gruppe, Me.ToolStripStatusLabel_Berater, Me.ToolStripStatusLabel_GUIModus, Me.ToolStripStatusLabel_DataSetName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 851)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(896, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Benutzername
        '
        Me.ToolStripStatusLabel_Benutzername.Name = "ToolStripStatusLabel_Benutzername"
        Me.ToolStripStatusLabel_Benutzername.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel_Benutzername.Text = "-"
        '
        'ToolStripStatusLabel_Gruppe
        '
        Me.ToolStripStatusLabel_Gruppe.Name = "ToolStripStatusLabel_Gruppe"
        Me.ToolStripStatusLabel_Gruppe.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel_Gruppe.Text = "ToolStripStatusLabel1"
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
        Me.ToolStripStatusLabel_GUIModus.Size = New System.Drawing.Size(737, 17)
        Me.ToolStripStatusLabel_GUIModus.Spring = True
        Me.ToolStripStatusLabel_GUIModus.Text = "-"
        Me.ToolStripStatusLabel_GUIModus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel_DataSetName
        '
        Me.ToolStripStatusLabel_DataSetName.Name = "ToolStripStatusLabel_DataSetName"
        Me.ToolStripStatusLabel_DataSetName.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel_DataSetName.Text = "-"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator9, Me.ToolStripSeparator14, Me.ToolStripButton2, Me.ToolStripSeparator13, Me.ToolStripButton_Exit, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(896, 30)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 30)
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
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.Image = CType(resources.GetObject("ToolStripButton_Exit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(172, 27)
        Me.ToolStripButton_Exit.Text = "Abbrechen (ohne Import)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel_Allgemein, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel_ImportRegel, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip_1_Importdatei, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel_KompletterInhalt, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip_KompletterInhalt, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel_Inhaltsauswahl, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip_Umcodieren, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel_Umcodieren, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip_Importstarten, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel_ImportStarten, 0, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel_Vorschau, 0, 5)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 15
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(896, 873)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'TableLayoutPanel_Vorschau
        '
        Me.TableLayoutPanel_Vorschau.ColumnCount = 2
        Me.TableLayoutPanel_Vorschau.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel_Vorschau.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Vorschau.Controls.Add(Me.DataGridView_Vorschau, 1, 0)
        Me.TableLayoutPanel_Vorschau.Controls.Add(Me.CheckedListBox_DataTables, 0, 0)
        Me.TableLayoutPanel_Vorschau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Vorschau.Location = New System.Drawing.Point(3, 148)
        Me.TableLayoutPanel_Vorschau.Name = "TableLayoutPanel_Vorschau"
        Me.TableLayoutPanel_Vorschau.RowCount = 1
        Me.TableLayoutPanel_Vorschau.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Vorschau.Size = New System.Drawing.Size(890, 100)
        Me.TableLayoutPanel_Vorschau.TabIndex = 21
        '
        'EVLAREL_Module_GUI_00001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 873)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "EVLAREL_Module_GUI_00001"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auswahl der Filterkriterien"
        Me.Panel_ImportStarten.ResumeLayout(False)
        Me.ToolStrip_Importstarten.ResumeLayout(False)
        Me.ToolStrip_Importstarten.PerformLayout()
        Me.Panel_Umcodieren.ResumeLayout(False)
        Me.Panel_Umcodieren.PerformLayout()
        Me.ToolStrip_Umcodieren.ResumeLayout(False)
        Me.ToolStrip_Umcodieren.PerformLayout()
        Me.Panel_Inhaltsauswahl.ResumeLayout(False)
        Me.Panel_Inhaltsauswahl.PerformLayout()
        Me.ToolStrip_KompletterInhalt.ResumeLayout(False)
        Me.ToolStrip_KompletterInhalt.PerformLayout()
        Me.Panel_KompletterInhalt.ResumeLayout(False)
        Me.Panel_KompletterInhalt.PerformLayout()
        Me.ToolStrip_1_Importdatei.ResumeLayout(False)
        Me.ToolStrip_1_Importdatei.PerformLayout()
        Me.Panel_ImportRegel.ResumeLayout(False)
        Me.Panel_ImportRegel.PerformLayout()
        Me.GroupBoxImport_Mandant.ResumeLayout(False)
        Me.GroupBoxImport_Mandant.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel_Allgemein.ResumeLayout(False)
        Me.Panel_Allgemein.PerformLayout()
        CType(Me.DataGridView_Vorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel_Vorschau.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_ImportStarten As System.Windows.Forms.Panel
    Friend WithEvents Button_ImportStarten As System.Windows.Forms.Button
    Friend WithEvents ToolStrip_Importstarten As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_Umcodieren As System.Windows.Forms.Panel
    Friend WithEvents RadioButton_Umcodieren_Nein As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Umcodieren_Ja As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip_Umcodieren As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_Inhaltsauswahl As System.Windows.Forms.Panel
    Friend WithEvents CheckBox_KompletterInhalt_AusgewaehltesJahr As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KompletterInhalt_AusgewaehlterMandant As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_KompletterInhalt_AusgewaehlterMandant As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_KompletterInhalt_AusgewaehltesJahr As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip_KompletterInhalt As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_KompletterInhalt As System.Windows.Forms.Panel
    Friend WithEvents RadioButton_KompletterInhalt_Nein As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_KompletterInhalt_ja As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip_1_Importdatei As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_XMLDateineuladen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Importdetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Datenvorschau As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel_ImportRegel As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_importergebnis_jahr As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_regel_jahr_aktuell As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_Regel_Jahr_Importdatei As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_regel_jahr_importdatei As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_regel_jahr_auswahl As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_regel_jahr_aktuell As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_regel_jahr_auswahl As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Importregel As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxImport_Mandant As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Regel_Mandant_Importdatei As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_importergebnis_mandant As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_regel_mandant_aktuell As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_regel_mandant_aktuell As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_regel_mandant_importdatei As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel_Allgemein As System.Windows.Forms.Panel
    Friend WithEvents Label_Hinweis_Inhalt As System.Windows.Forms.Label
    Friend WithEvents TextBox_XML_FileAndPath As System.Windows.Forms.TextBox
    Friend WithEvents CheckedListBox_DataTables As System.Windows.Forms.CheckedListBox
    Friend WithEvents DataGridView_Vorschau As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Benutzername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Gruppe As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Berater As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_GUIModus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DataSetName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel_Vorschau As System.Windows.Forms.TableLayoutPanel
End Class
