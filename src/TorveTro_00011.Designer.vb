<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorveTro_00011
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TorveTro_00011))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel_Benutzername = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_Berater = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_GUIModus = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_BerichteLaden = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox_Abrechnung = New System.Windows.Forms.GroupBox
        Me.GroupBox_Abrechnungsdetails = New System.Windows.Forms.GroupBox
        Me.Label_Abrechnung_Zahlungsziel4 = New System.Windows.Forms.Label
        Me.Label_Abrechnung_Zahlungsziel3 = New System.Windows.Forms.Label
        Me.Label_Abrechnung_Zahlungsziel2 = New System.Windows.Forms.Label
        Me.Label_Abrechnung_Zahlungsziel1 = New System.Windows.Forms.Label
        Me.CheckBox_Abrechnung_Zahlungsziel4 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Abrechnung_Zahlungsziel3 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Abrechnung_Zahlungsziel2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Abrechnung_Zahlungsziel1 = New System.Windows.Forms.CheckBox
        Me.DateTimePicker_Abrechnung_Zahlungsziel4 = New System.Windows.Forms.DateTimePicker
        Me.TextBox_Abrechnung_Zahlungsziel4 = New System.Windows.Forms.TextBox
        Me.DateTimePicker_Abrechnung_Zahlungsziel3 = New System.Windows.Forms.DateTimePicker
        Me.TextBox_Abrechnung_Zahlungsziel3 = New System.Windows.Forms.TextBox
        Me.DateTimePicker_Abrechnung_Zahlungsziel2 = New System.Windows.Forms.DateTimePicker
        Me.TextBox_Abrechnung_Zahlungsziel2 = New System.Windows.Forms.TextBox
        Me.DateTimePicker_Abrechung_Zahlungsziel1 = New System.Windows.Forms.DateTimePicker
        Me.TextBox_Abrechnung_Zahlungsziel1 = New System.Windows.Forms.TextBox
        Me.CheckBox_Abrechnung_Maschinen = New System.Windows.Forms.CheckBox
        Me.CheckBox_Abrechnung_Mitarbeiter = New System.Windows.Forms.CheckBox
        Me.CheckBox_Report_BEL_Lieferantenabrechnung = New System.Windows.Forms.CheckBox
        Me.GroupBox_Vorlagen = New System.Windows.Forms.GroupBox
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll = New System.Windows.Forms.CheckBox
        Me.CheckBox_Report_Vorlage_Tankliste = New System.Windows.Forms.CheckBox
        Me.CheckBox_Report_Vorlage_Maschine = New System.Windows.Forms.CheckBox
        Me.GroupBox_Einzelauswertung = New System.Windows.Forms.GroupBox
        Me.CheckBox_Report_BEL_Transportbericht = New System.Windows.Forms.CheckBox
        Me.CheckBox_Report_BEL_Uebersicht_Produkt = New System.Windows.Forms.CheckBox
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox_Abrechnung.SuspendLayout()
        Me.GroupBox_Abrechnungsdetails.SuspendLayout()
        Me.GroupBox_Vorlagen.SuspendLayout()
        Me.GroupBox_Einzelauswertung.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Benutzername, Me.ToolStripStatusLabel_Berater, Me.ToolStripStatusLabel_GUIModus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 502)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(671, 22)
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
        Me.ToolStripStatusLabel_GUIModus.Size = New System.Drawing.Size(634, 17)
        Me.ToolStripStatusLabel_GUIModus.Spring = True
        Me.ToolStripStatusLabel_GUIModus.Text = "-"
        Me.ToolStripStatusLabel_GUIModus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 56)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(398, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(258, 26)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Agrarforschungsinstitut Musterland" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biomasse-Ernte-Logistik (BEL)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator14, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripSeparator13, Me.ToolStripButton_BerichteLaden, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 62)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(671, 30)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.Image = CType(resources.GetObject("ToolStripButton_Exit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(66, 27)
        Me.ToolStripButton_Exit.Text = "Zurück"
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
        'ToolStripButton_BerichteLaden
        '
        Me.ToolStripButton_BerichteLaden.Image = CType(resources.GetObject("ToolStripButton_BerichteLaden.Image"), System.Drawing.Image)
        Me.ToolStripButton_BerichteLaden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_BerichteLaden.Name = "ToolStripButton_BerichteLaden"
        Me.ToolStripButton_BerichteLaden.Size = New System.Drawing.Size(108, 27)
        Me.ToolStripButton_BerichteLaden.Text = "Berichte laden"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(671, 524)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox_Abrechnung)
        Me.Panel2.Controls.Add(Me.GroupBox_Vorlagen)
        Me.Panel2.Controls.Add(Me.GroupBox_Einzelauswertung)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(665, 391)
        Me.Panel2.TabIndex = 7
        '
        'GroupBox_Abrechnung
        '
        Me.GroupBox_Abrechnung.Controls.Add(Me.GroupBox_Abrechnungsdetails)
        Me.GroupBox_Abrechnung.Controls.Add(Me.CheckBox_Abrechnung_Maschinen)
        Me.GroupBox_Abrechnung.Controls.Add(Me.CheckBox_Abrechnung_Mitarbeiter)
        Me.GroupBox_Abrechnung.Controls.Add(Me.CheckBox_Report_BEL_Lieferantenabrechnung)
        Me.GroupBox_Abrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Abrechnung.Location = New System.Drawing.Point(3, 187)
        Me.GroupBox_Abrechnung.Name = "GroupBox_Abrechnung"
        Me.GroupBox_Abrechnung.Size = New System.Drawing.Size(653, 201)
        Me.GroupBox_Abrechnung.TabIndex = 2
        Me.GroupBox_Abrechnung.TabStop = False
        Me.GroupBox_Abrechnung.Text = "Abrechnungen"
        '
        'GroupBox_Abrechnungsdetails
        '
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.Label_Abrechnung_Zahlungsziel4)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.Label_Abrechnung_Zahlungsziel3)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.Label_Abrechnung_Zahlungsziel2)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.Label_Abrechnung_Zahlungsziel1)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.CheckBox_Abrechnung_Zahlungsziel4)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.CheckBox_Abrechnung_Zahlungsziel3)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.CheckBox_Abrechnung_Zahlungsziel2)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.CheckBox_Abrechnung_Zahlungsziel1)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.DateTimePicker_Abrechnung_Zahlungsziel4)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.TextBox_Abrechnung_Zahlungsziel4)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.DateTimePicker_Abrechnung_Zahlungsziel3)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.TextBox_Abrechnung_Zahlungsziel3)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.DateTimePicker_Abrechnung_Zahlungsziel2)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.TextBox_Abrechnung_Zahlungsziel2)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.DateTimePicker_Abrechung_Zahlungsziel1)
        Me.GroupBox_Abrechnungsdetails.Controls.Add(Me.TextBox_Abrechnung_Zahlungsziel1)
        Me.GroupBox_Abrechnungsdetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Abrechnungsdetails.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Abrechnungsdetails.Location = New System.Drawing.Point(349, 19)
        Me.GroupBox_Abrechnungsdetails.Name = "GroupBox_Abrechnungsdetails"
        Me.GroupBox_Abrechnungsdetails.Size = New System.Drawing.Size(290, 176)
        Me.GroupBox_Abrechnungsdetails.TabIndex = 2
        Me.GroupBox_Abrechnungsdetails.TabStop = False
        Me.GroupBox_Abrechnungsdetails.Text = "Abrechnungsdetails"
        '
        'Label_Abrechnung_Zahlungsziel4
        '
        Me.Label_Abrechnung_Zahlungsziel4.AutoSize = True
        Me.Label_Abrechnung_Zahlungsziel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abrechnung_Zahlungsziel4.Location = New System.Drawing.Point(253, 108)
        Me.Label_Abrechnung_Zahlungsziel4.Name = "Label_Abrechnung_Zahlungsziel4"
        Me.Label_Abrechnung_Zahlungsziel4.Size = New System.Drawing.Size(21, 13)
        Me.Label_Abrechnung_Zahlungsziel4.TabIndex = 4
        Me.Label_Abrechnung_Zahlungsziel4.Text = "[%]"
        '
        'Label_Abrechnung_Zahlungsziel3
        '
        Me.Label_Abrechnung_Zahlungsziel3.AutoSize = True
        Me.Label_Abrechnung_Zahlungsziel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abrechnung_Zahlungsziel3.Location = New System.Drawing.Point(253, 82)
        Me.Label_Abrechnung_Zahlungsziel3.Name = "Label_Abrechnung_Zahlungsziel3"
        Me.Label_Abrechnung_Zahlungsziel3.Size = New System.Drawing.Size(21, 13)
        Me.Label_Abrechnung_Zahlungsziel3.TabIndex = 4
        Me.Label_Abrechnung_Zahlungsziel3.Text = "[%]"
        '
        'Label_Abrechnung_Zahlungsziel2
        '
        Me.Label_Abrechnung_Zahlungsziel2.AutoSize = True
        Me.Label_Abrechnung_Zahlungsziel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abrechnung_Zahlungsziel2.Location = New System.Drawing.Point(253, 56)
        Me.Label_Abrechnung_Zahlungsziel2.Name = "Label_Abrechnung_Zahlungsziel2"
        Me.Label_Abrechnung_Zahlungsziel2.Size = New System.Drawing.Size(21, 13)
        Me.Label_Abrechnung_Zahlungsziel2.TabIndex = 4
        Me.Label_Abrechnung_Zahlungsziel2.Text = "[%]"
        '
        'Label_Abrechnung_Zahlungsziel1
        '
        Me.Label_Abrechnung_Zahlungsziel1.AutoSize = True
        Me.Label_Abrechnung_Zahlungsziel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abrechnung_Zahlungsziel1.Location = New System.Drawing.Point(253, 30)
        Me.Label_Abrechnung_Zahlungsziel1.Name = "Label_Abrechnung_Zahlungsziel1"
        Me.Label_Abrechnung_Zahlungsziel1.Size = New System.Drawing.Size(21, 13)
        Me.Label_Abrechnung_Zahlungsziel1.TabIndex = 4
        Me.Label_Abrechnung_Zahlungsziel1.Text = "[%]"
        '
        'CheckBox_Abrechnung_Zahlungsziel4
        '
        Me.CheckBox_Abrechnung_Zahlungsziel4.AutoSize = True
        Me.CheckBox_Abrechnung_Zahlungsziel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Abrechnung_Zahlungsziel4.Location = New System.Drawing.Point(6, 107)
        Me.CheckBox_Abrechnung_Zahlungsziel4.Name = "CheckBox_Abrechnung_Zahlungsziel4"
        Me.CheckBox_Abrechnung_Zahlungsziel4.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox_Abrechnung_Zahlungsziel4.TabIndex = 3
        Me.CheckBox_Abrechnung_Zahlungsziel4.Text = "Zahlungsziel 4"
        Me.CheckBox_Abrechnung_Zahlungsziel4.UseVisualStyleBackColor = True
        '
        'CheckBox_Abrechnung_Zahlungsziel3
        '
        Me.CheckBox_Abrechnung_Zahlungsziel3.AutoSize = True
        Me.CheckBox_Abrechnung_Zahlungsziel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Abrechnung_Zahlungsziel3.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox_Abrechnung_Zahlungsziel3.Name = "CheckBox_Abrechnung_Zahlungsziel3"
        Me.CheckBox_Abrechnung_Zahlungsziel3.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox_Abrechnung_Zahlungsziel3.TabIndex = 3
        Me.CheckBox_Abrechnung_Zahlungsziel3.Text = "Zahlungsziel 3"
        Me.CheckBox_Abrechnung_Zahlungsziel3.UseVisualStyleBackColor = True
        '
        'CheckBox_Abrechnung_Zahlungsziel2
        '
        Me.CheckBox_Abrechnung_Zahlungsziel2.AutoSize = True
        Me.CheckBox_Abrechnung_Zahlungsziel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Abrechnung_Zahlungsziel2.Location = New System.Drawing.Point(6, 55)
        Me.CheckBox_Abrechnung_Zahlungsziel2.Name = "CheckBox_Abrechnung_Zahlungsziel2"
        Me.CheckBox_Abrechnung_Zahlungsziel2.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox_Abrechnung_Zahlungsziel2.TabIndex = 3
        Me.CheckBox_Abrechnung_Zahlungsziel2.Text = "Zahlungsziel 2"
        Me.CheckBox_Abrechnung_Zahlungsziel2.UseVisualStyleBackColor = True
        '
        'CheckBox_Abrechnung_Zahlungsziel1
        '
        Me.CheckBox_Abrechnung_Zahlungsziel1.AutoSize = True
        Me.CheckBox_Abrechnung_Zahlungsziel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Abrechnung_Zahlungsziel1.Location = New System.Drawing.Point(6, 29)
        Me.CheckBox_Abrechnung_Zahlungsziel1.Name = "CheckBox_Abrechnung_Zahlungsziel1"
        Me.CheckBox_Abrechnung_Zahlungsziel1.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox_Abrechnung_Zahlungsziel1.TabIndex = 3
        Me.CheckBox_Abrechnung_Zahlungsziel1.Text = "Zahlungsziel 1"
        Me.CheckBox_Abrechnung_Zahlungsziel1.UseVisualStyleBackColor = True
        '
        'DateTimePicker_Abrechnung_Zahlungsziel4
        '
        Me.DateTimePicker_Abrechnung_Zahlungsziel4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker_Abrechnung_Zahlungsziel4.Location = New System.Drawing.Point(106, 104)
        Me.DateTimePicker_Abrechnung_Zahlungsziel4.Name = "DateTimePicker_Abrechnung_Zahlungsziel4"
        Me.DateTimePicker_Abrechnung_Zahlungsziel4.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePicker_Abrechnung_Zahlungsziel4.TabIndex = 1
        '
        'TextBox_Abrechnung_Zahlungsziel4
        '
        Me.TextBox_Abrechnung_Zahlungsziel4.Location = New System.Drawing.Point(210, 105)
        Me.TextBox_Abrechnung_Zahlungsziel4.Name = "TextBox_Abrechnung_Zahlungsziel4"
        Me.TextBox_Abrechnung_Zahlungsziel4.Size = New System.Drawing.Size(37, 20)
        Me.TextBox_Abrechnung_Zahlungsziel4.TabIndex = 0
        '
        'DateTimePicker_Abrechnung_Zahlungsziel3
        '
        Me.DateTimePicker_Abrechnung_Zahlungsziel3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker_Abrechnung_Zahlungsziel3.Location = New System.Drawing.Point(106, 78)
        Me.DateTimePicker_Abrechnung_Zahlungsziel3.Name = "DateTimePicker_Abrechnung_Zahlungsziel3"
        Me.DateTimePicker_Abrechnung_Zahlungsziel3.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePicker_Abrechnung_Zahlungsziel3.TabIndex = 1
        '
        'TextBox_Abrechnung_Zahlungsziel3
        '
        Me.TextBox_Abrechnung_Zahlungsziel3.Location = New System.Drawing.Point(210, 79)
        Me.TextBox_Abrechnung_Zahlungsziel3.Name = "TextBox_Abrechnung_Zahlungsziel3"
        Me.TextBox_Abrechnung_Zahlungsziel3.Size = New System.Drawing.Size(37, 20)
        Me.TextBox_Abrechnung_Zahlungsziel3.TabIndex = 0
        '
        'DateTimePicker_Abrechnung_Zahlungsziel2
        '
        Me.DateTimePicker_Abrechnung_Zahlungsziel2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker_Abrechnung_Zahlungsziel2.Location = New System.Drawing.Point(106, 52)
        Me.DateTimePicker_Abrechnung_Zahlungsziel2.Name = "DateTimePicker_Abrechnung_Zahlungsziel2"
        Me.DateTimePicker_Abrechnung_Zahlungsziel2.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePicker_Abrechnung_Zahlungsziel2.TabIndex = 1
        '
        'TextBox_Abrechnung_Zahlungsziel2
        '
        Me.TextBox_Abrechnung_Zahlungsziel2.Location = New System.Drawing.Point(210, 53)
        Me.TextBox_Abrechnung_Zahlungsziel2.Name = "TextBox_Abrechnung_Zahlungsziel2"
        Me.TextBox_Abrechnung_Zahlungsziel2.Size = New System.Drawing.Size(37, 20)
        Me.TextBox_Abrechnung_Zahlungsziel2.TabIndex = 0
        '
        'DateTimePicker_Abrechung_Zahlungsziel1
        '
        Me.DateTimePicker_Abrechung_Zahlungsziel1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker_Abrechung_Zahlungsziel1.Location = New System.Drawing.Point(106, 26)
        Me.DateTimePicker_Abrechung_Zahlungsziel1.Name = "DateTimePicker_Abrechung_Zahlungsziel1"
        Me.DateTimePicker_Abrechung_Zahlungsziel1.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePicker_Abrechung_Zahlungsziel1.TabIndex = 1
        '
        'TextBox_Abrechnung_Zahlungsziel1
        '
        Me.TextBox_Abrechnung_Zahlungsziel1.Location = New System.Drawing.Point(210, 27)
        Me.TextBox_Abrechnung_Zahlungsziel1.Name = "TextBox_Abrechnung_Zahlungsziel1"
        Me.TextBox_Abrechnung_Zahlungsziel1.Size = New System.Drawing.Size(37, 20)
        Me.TextBox_Abrechnung_Zahlungsziel1.TabIndex = 0
        '
        'CheckBox_Abrechnung_Maschinen
        '
        Me.CheckBox_Abrechnung_Maschinen.AutoSize = True
        Me.CheckBox_Abrechnung_Maschinen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Abrechnung_Maschinen.Location = New System.Drawing.Point(24, 65)
        Me.CheckBox_Abrechnung_Maschinen.Name = "CheckBox_Abrechnung_Maschinen"
        Me.CheckBox_Abrechnung_Maschinen.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox_Abrechnung_Maschinen.TabIndex = 1
        Me.CheckBox_Abrechnung_Maschinen.Text = "Abrechnung ""Maschinen"""
        Me.CheckBox_Abrechnung_Maschinen.UseVisualStyleBackColor = True
        '
        'CheckBox_Abrechnung_Mitarbeiter
        '
        Me.CheckBox_Abrechnung_Mitarbeiter.AutoSize = True
        Me.CheckBox_Abrechnung_Mitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Abrechnung_Mitarbeiter.Location = New System.Drawing.Point(24, 42)
        Me.CheckBox_Abrechnung_Mitarbeiter.Name = "CheckBox_Abrechnung_Mitarbeiter"
        Me.CheckBox_Abrechnung_Mitarbeiter.Size = New System.Drawing.Size(146, 17)
        Me.CheckBox_Abrechnung_Mitarbeiter.TabIndex = 1
        Me.CheckBox_Abrechnung_Mitarbeiter.Text = "Abrechnung ""Mitarbeiter"""
        Me.CheckBox_Abrechnung_Mitarbeiter.UseVisualStyleBackColor = True
        '
        'CheckBox_Report_BEL_Lieferantenabrechnung
        '
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.AutoSize = True
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.Location = New System.Drawing.Point(24, 19)
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.Name = "CheckBox_Report_BEL_Lieferantenabrechnung"
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.TabIndex = 1
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.Text = "Abrechnung ""Biomasse-Lieferanten"""
        Me.CheckBox_Report_BEL_Lieferantenabrechnung.UseVisualStyleBackColor = True
        '
        'GroupBox_Vorlagen
        '
        Me.GroupBox_Vorlagen.Controls.Add(Me.CheckBox_Report_Vorlage_Wiegeprotokoll)
        Me.GroupBox_Vorlagen.Controls.Add(Me.CheckBox_Report_Vorlage_Tankliste)
        Me.GroupBox_Vorlagen.Controls.Add(Me.CheckBox_Report_Vorlage_Maschine)
        Me.GroupBox_Vorlagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Vorlagen.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox_Vorlagen.Name = "GroupBox_Vorlagen"
        Me.GroupBox_Vorlagen.Size = New System.Drawing.Size(653, 105)
        Me.GroupBox_Vorlagen.TabIndex = 1
        Me.GroupBox_Vorlagen.TabStop = False
        Me.GroupBox_Vorlagen.Text = "Vorlagen / Erfassungsformulare"
        '
        'CheckBox_Report_Vorlage_Wiegeprotokoll
        '
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.AutoSize = True
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.Location = New System.Drawing.Point(24, 65)
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.Name = "CheckBox_Report_Vorlage_Wiegeprotokoll"
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.TabIndex = 0
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.Text = "Wiegeprotokoll"
        Me.CheckBox_Report_Vorlage_Wiegeprotokoll.UseVisualStyleBackColor = True
        '
        'CheckBox_Report_Vorlage_Tankliste
        '
        Me.CheckBox_Report_Vorlage_Tankliste.AutoSize = True
        Me.CheckBox_Report_Vorlage_Tankliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Report_Vorlage_Tankliste.Location = New System.Drawing.Point(24, 42)
        Me.CheckBox_Report_Vorlage_Tankliste.Name = "CheckBox_Report_Vorlage_Tankliste"
        Me.CheckBox_Report_Vorlage_Tankliste.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox_Report_Vorlage_Tankliste.TabIndex = 0
        Me.CheckBox_Report_Vorlage_Tankliste.Text = "Tankprotokoll"
        Me.CheckBox_Report_Vorlage_Tankliste.UseVisualStyleBackColor = True
        '
        'CheckBox_Report_Vorlage_Maschine
        '
        Me.CheckBox_Report_Vorlage_Maschine.AutoSize = True
        Me.CheckBox_Report_Vorlage_Maschine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Report_Vorlage_Maschine.Location = New System.Drawing.Point(24, 19)
        Me.CheckBox_Report_Vorlage_Maschine.Name = "CheckBox_Report_Vorlage_Maschine"
        Me.CheckBox_Report_Vorlage_Maschine.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox_Report_Vorlage_Maschine.TabIndex = 0
        Me.CheckBox_Report_Vorlage_Maschine.Text = "Maschinenprotokoll"
        Me.CheckBox_Report_Vorlage_Maschine.UseVisualStyleBackColor = True
        '
        'GroupBox_Einzelauswertung
        '
        Me.GroupBox_Einzelauswertung.Controls.Add(Me.CheckBox_Report_BEL_Uebersicht_Produkt)
        Me.GroupBox_Einzelauswertung.Controls.Add(Me.CheckBox_Report_BEL_Transportbericht)
        Me.GroupBox_Einzelauswertung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Einzelauswertung.Location = New System.Drawing.Point(3, 114)
        Me.GroupBox_Einzelauswertung.Name = "GroupBox_Einzelauswertung"
        Me.GroupBox_Einzelauswertung.Size = New System.Drawing.Size(653, 67)
        Me.GroupBox_Einzelauswertung.TabIndex = 1
        Me.GroupBox_Einzelauswertung.TabStop = False
        Me.GroupBox_Einzelauswertung.Text = "Einzelauswertung"
        '
        'CheckBox_Report_BEL_Transportbericht
        '
        Me.CheckBox_Report_BEL_Transportbericht.AutoSize = True
        Me.CheckBox_Report_BEL_Transportbericht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Report_BEL_Transportbericht.Location = New System.Drawing.Point(24, 19)
        Me.CheckBox_Report_BEL_Transportbericht.Name = "CheckBox_Report_BEL_Transportbericht"
        Me.CheckBox_Report_BEL_Transportbericht.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox_Report_BEL_Transportbericht.TabIndex = 0
        Me.CheckBox_Report_BEL_Transportbericht.Text = "Transport-Bericht"
        Me.CheckBox_Report_BEL_Transportbericht.UseVisualStyleBackColor = True
        '
        'CheckBox_Report_BEL_Uebersicht_Produkt
        '
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.AutoSize = True
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.Location = New System.Drawing.Point(24, 44)
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.Name = "CheckBox_Report_BEL_Uebersicht_Produkt"
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.Size = New System.Drawing.Size(138, 17)
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.TabIndex = 0
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.Text = "Übersicht nach Produkt"
        Me.CheckBox_Report_BEL_Uebersicht_Produkt.UseVisualStyleBackColor = True
        '
        'TorveTro_00011
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(671, 524)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00011"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Berichtswesen - Auswahl-Dialog"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox_Abrechnung.ResumeLayout(False)
        Me.GroupBox_Abrechnung.PerformLayout()
        Me.GroupBox_Abrechnungsdetails.ResumeLayout(False)
        Me.GroupBox_Abrechnungsdetails.PerformLayout()
        Me.GroupBox_Vorlagen.ResumeLayout(False)
        Me.GroupBox_Vorlagen.PerformLayout()
        Me.GroupBox_Einzelauswertung.ResumeLayout(False)
        Me.GroupBox_Einzelauswertung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Benutzername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Berater As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_GUIModus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_Einzelauswertung As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripButton_BerichteLaden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckBox_Report_BEL_Lieferantenabrechnung As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Report_BEL_Transportbericht As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_Abrechnungsdetails As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker_Abrechung_Zahlungsziel1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox_Abrechnung_Zahlungsziel1 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker_Abrechnung_Zahlungsziel4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox_Abrechnung_Zahlungsziel4 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker_Abrechnung_Zahlungsziel3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox_Abrechnung_Zahlungsziel3 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker_Abrechnung_Zahlungsziel2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox_Abrechnung_Zahlungsziel2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Abrechnung_Zahlungsziel4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Abrechnung_Zahlungsziel3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Abrechnung_Zahlungsziel2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Abrechnung_Zahlungsziel1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Abrechnung_Zahlungsziel4 As System.Windows.Forms.Label
    Friend WithEvents Label_Abrechnung_Zahlungsziel3 As System.Windows.Forms.Label
    Friend WithEvents Label_Abrechnung_Zahlungsziel2 As System.Windows.Forms.Label
    Friend WithEvents Label_Abrechnung_Zahlungsziel1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Abrechnung As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Abrechnung_Maschinen As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Abrechnung_Mitarbeiter As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_Vorlagen As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Report_Vorlage_Maschine As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Report_Vorlage_Wiegeprotokoll As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Report_Vorlage_Tankliste As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Report_BEL_Uebersicht_Produkt As System.Windows.Forms.CheckBox
End Class
