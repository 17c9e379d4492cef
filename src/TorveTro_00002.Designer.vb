<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorveTro_00002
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TorveTro_00002))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_Verzeichnis = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_Sonstiges_DesktopVerknuepfung = New System.Windows.Forms.TextBox()
        Me.TextBox_Anwendung_BJA = New System.Windows.Forms.TextBox()
        Me.TextBox_Anwendung_BJA_StartAssistent = New System.Windows.Forms.TextBox()
        Me.TextBox_Arbeitsverzeichnis_Stamm = New System.Windows.Forms.TextBox()
        Me.TextBox_Arbeitsverzeichnis_Listen = New System.Windows.Forms.TextBox()
        Me.TextBox_Anwendung_Installation_ReportViewer = New System.Windows.Forms.TextBox()
        Me.TextBox_Anwendung_Installation_DotNetFx = New System.Windows.Forms.TextBox()
        Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket = New System.Windows.Forms.TextBox()
        Me.TextBox_Arbeitsverzeichnis_UpdateVersion = New System.Windows.Forms.TextBox()
        Me.TextBox_Arbeitsverzeichnis_Daten = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Abbrechen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Verzeichnis.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(662, 548)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage_Verzeichnis)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 100)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(656, 445)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage_Verzeichnis
        '
        Me.TabPage_Verzeichnis.Controls.Add(Me.Panel2)
        Me.TabPage_Verzeichnis.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Verzeichnis.Name = "TabPage_Verzeichnis"
        Me.TabPage_Verzeichnis.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Verzeichnis.Size = New System.Drawing.Size(648, 419)
        Me.TabPage_Verzeichnis.TabIndex = 0
        Me.TabPage_Verzeichnis.Text = "Verzeichnisse"
        Me.TabPage_Verzeichnis.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBox_Sonstiges_DesktopVerknuepfung)
        Me.Panel2.Controls.Add(Me.TextBox_Anwendung_BJA)
        Me.Panel2.Controls.Add(Me.TextBox_Anwendung_BJA_StartAssistent)
        Me.Panel2.Controls.Add(Me.TextBox_Arbeitsverzeichnis_Stamm)
        Me.Panel2.Controls.Add(Me.TextBox_Arbeitsverzeichnis_Listen)
        Me.Panel2.Controls.Add(Me.TextBox_Anwendung_Installation_ReportViewer)
        Me.Panel2.Controls.Add(Me.TextBox_Anwendung_Installation_DotNetFx)
        Me.Panel2.Controls.Add(Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket)
        Me.Panel2.Controls.Add(Me.TextBox_Arbeitsverzeichnis_UpdateVersion)
        Me.Panel2.Controls.Add(Me.TextBox_Arbeitsverzeichnis_Daten)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(642, 413)
        Me.Panel2.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(134, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Startassistent"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(169, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Listen"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(24, 347)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Sonstiges"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(24, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Programm-Pakete"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(24, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Arbeitsverzeichnisse"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(93, 380)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 13)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Desktop-Verknüpfung"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(131, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Anwendung"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(96, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Stammverzeichnis"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(87, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Präfix Mandantenpaket"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(116, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Update / Version"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(48, 301)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Installationspaket ReportViewer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(62, 275)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Installationspaket DotNet FX"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(168, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Daten"
        '
        'TextBox_Sonstiges_DesktopVerknuepfung
        '
        Me.TextBox_Sonstiges_DesktopVerknuepfung.Location = New System.Drawing.Point(210, 377)
        Me.TextBox_Sonstiges_DesktopVerknuepfung.Name = "TextBox_Sonstiges_DesktopVerknuepfung"
        Me.TextBox_Sonstiges_DesktopVerknuepfung.ReadOnly = True
        Me.TextBox_Sonstiges_DesktopVerknuepfung.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Sonstiges_DesktopVerknuepfung.TabIndex = 6
        '
        'TextBox_Anwendung_BJA
        '
        Me.TextBox_Anwendung_BJA.Location = New System.Drawing.Point(210, 220)
        Me.TextBox_Anwendung_BJA.Name = "TextBox_Anwendung_BJA"
        Me.TextBox_Anwendung_BJA.ReadOnly = True
        Me.TextBox_Anwendung_BJA.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Anwendung_BJA.TabIndex = 7
        '
        'TextBox_Anwendung_BJA_StartAssistent
        '
        Me.TextBox_Anwendung_BJA_StartAssistent.Location = New System.Drawing.Point(210, 246)
        Me.TextBox_Anwendung_BJA_StartAssistent.Name = "TextBox_Anwendung_BJA_StartAssistent"
        Me.TextBox_Anwendung_BJA_StartAssistent.ReadOnly = True
        Me.TextBox_Anwendung_BJA_StartAssistent.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Anwendung_BJA_StartAssistent.TabIndex = 5
        '
        'TextBox_Arbeitsverzeichnis_Stamm
        '
        Me.TextBox_Arbeitsverzeichnis_Stamm.Location = New System.Drawing.Point(210, 36)
        Me.TextBox_Arbeitsverzeichnis_Stamm.Name = "TextBox_Arbeitsverzeichnis_Stamm"
        Me.TextBox_Arbeitsverzeichnis_Stamm.ReadOnly = True
        Me.TextBox_Arbeitsverzeichnis_Stamm.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Arbeitsverzeichnis_Stamm.TabIndex = 3
        '
        'TextBox_Arbeitsverzeichnis_Listen
        '
        Me.TextBox_Arbeitsverzeichnis_Listen.Location = New System.Drawing.Point(210, 62)
        Me.TextBox_Arbeitsverzeichnis_Listen.Name = "TextBox_Arbeitsverzeichnis_Listen"
        Me.TextBox_Arbeitsverzeichnis_Listen.ReadOnly = True
        Me.TextBox_Arbeitsverzeichnis_Listen.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Arbeitsverzeichnis_Listen.TabIndex = 4
        '
        'TextBox_Anwendung_Installation_ReportViewer
        '
        Me.TextBox_Anwendung_Installation_ReportViewer.Location = New System.Drawing.Point(210, 298)
        Me.TextBox_Anwendung_Installation_ReportViewer.Name = "TextBox_Anwendung_Installation_ReportViewer"
        Me.TextBox_Anwendung_Installation_ReportViewer.ReadOnly = True
        Me.TextBox_Anwendung_Installation_ReportViewer.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Anwendung_Installation_ReportViewer.TabIndex = 11
        '
        'TextBox_Anwendung_Installation_DotNetFx
        '
        Me.TextBox_Anwendung_Installation_DotNetFx.Location = New System.Drawing.Point(210, 272)
        Me.TextBox_Anwendung_Installation_DotNetFx.Name = "TextBox_Anwendung_Installation_DotNetFx"
        Me.TextBox_Anwendung_Installation_DotNetFx.ReadOnly = True
        Me.TextBox_Anwendung_Installation_DotNetFx.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Anwendung_Installation_DotNetFx.TabIndex = 12
        '
        'TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket
        '
        Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket.Location = New System.Drawing.Point(210, 140)
        Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket.Name = "TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket"
        Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket.ReadOnly = True
        Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket.TabIndex = 10
        '
        'TextBox_Arbeitsverzeichnis_UpdateVersion
        '
        Me.TextBox_Arbeitsverzeichnis_UpdateVersion.Location = New System.Drawing.Point(210, 114)
        Me.TextBox_Arbeitsverzeichnis_UpdateVersion.Name = "TextBox_Arbeitsverzeichnis_UpdateVersion"
        Me.TextBox_Arbeitsverzeichnis_UpdateVersion.ReadOnly = True
        Me.TextBox_Arbeitsverzeichnis_UpdateVersion.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Arbeitsverzeichnis_UpdateVersion.TabIndex = 8
        '
        'TextBox_Arbeitsverzeichnis_Daten
        '
        Me.TextBox_Arbeitsverzeichnis_Daten.Location = New System.Drawing.Point(210, 88)
        Me.TextBox_Arbeitsverzeichnis_Daten.Name = "TextBox_Arbeitsverzeichnis_Daten"
        Me.TextBox_Arbeitsverzeichnis_Daten.ReadOnly = True
        Me.TextBox_Arbeitsverzeichnis_Daten.Size = New System.Drawing.Size(409, 20)
        Me.TextBox_Arbeitsverzeichnis_Daten.TabIndex = 9
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator14, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripSeparator13, Me.ToolStripButton_Abbrechen, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 62)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(662, 30)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.Image = CType(resources.GetObject("ToolStripButton_Exit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(171, 27)
        Me.ToolStripButton_Exit.Text = "Änderungen übernehmen"
        Me.ToolStripButton_Exit.ToolTipText = "Die gemachten Änderungen übernehmen"
        Me.ToolStripButton_Exit.Visible = False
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
        'ToolStripButton_Abbrechen
        '
        Me.ToolStripButton_Abbrechen.Image = CType(resources.GetObject("ToolStripButton_Abbrechen.Image"), System.Drawing.Image)
        Me.ToolStripButton_Abbrechen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Abbrechen.Name = "ToolStripButton_Abbrechen"
        Me.ToolStripButton_Abbrechen.Size = New System.Drawing.Size(66, 27)
        Me.ToolStripButton_Abbrechen.Text = "Zurück"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 56)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(383, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 26)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Musterinstitut Agrarforschung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biomasse-Ernte-Logistik (BEL)"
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
        'TorveTro_00002
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(662, 548)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00002"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Programmeinstellungen"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Verzeichnis.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Verzeichnis As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripButton_Abbrechen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Sonstiges_DesktopVerknuepfung As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Anwendung_BJA As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Anwendung_BJA_StartAssistent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Arbeitsverzeichnis_Stamm As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Arbeitsverzeichnis_Listen As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Anwendung_Installation_ReportViewer As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Anwendung_Installation_DotNetFx As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Arbeitsverzeichnis_UpdateVersion As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Arbeitsverzeichnis_Daten As System.Windows.Forms.TextBox
End Class
