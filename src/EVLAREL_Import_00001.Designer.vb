<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLAREL_Import_00001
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLAREL_Import_00001))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridView_Importdatei = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Flagge = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_ImportStarten = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button_Ampel_gruen = New System.Windows.Forms.Button
        Me.Button_Ampel_orange = New System.Windows.Forms.Button
        Me.Button_Ampel_rot = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox_Duplikate = New System.Windows.Forms.GroupBox
        Me.CheckBox_Details_DoNotImportFirstDataRow = New System.Windows.Forms.CheckBox
        Me.Label_Importhinweis_Dupli = New System.Windows.Forms.Label
        Me.Label_Importhinweis_Zuordnung = New System.Windows.Forms.Label
        Me.Button_HinweisAmpel_Duplikate = New System.Windows.Forms.Button
        Me.Button_HinweisAmpel_Spaltenzuordnung = New System.Windows.Forms.Button
        Me.Label_ImportHinweis_SpaltenZuordnung = New System.Windows.Forms.Label
        Me.Label_ImportHinweis_Duplikate = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_ImportDateiName = New System.Windows.Forms.ToolStripStatusLabel
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView_Importdatei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_Duplikate.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 260.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(837, 612)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DataGridView_Importdatei, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 338)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(831, 249)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'DataGridView_Importdatei
        '
        Me.DataGridView_Importdatei.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Importdatei.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Importdatei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Importdatei.Location = New System.Drawing.Point(148, 3)
        Me.DataGridView_Importdatei.Name = "DataGridView_Importdatei"
        Me.DataGridView_Importdatei.Size = New System.Drawing.Size(680, 243)
        Me.DataGridView_Importdatei.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(139, 243)
        Me.Panel3.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(32, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 26)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "(Ändern durch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doppelklick)"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(33, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Zielspalte =>"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator14, Me.ToolStripButton_Flagge, Me.ToolStripSeparator1, Me.ToolStripSeparator13, Me.ToolStripButton_ImportStarten, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(837, 30)
        Me.ToolStrip1.TabIndex = 3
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
        'ToolStripButton_Flagge
        '
        Me.ToolStripButton_Flagge.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_Flagge.AutoSize = False
        Me.ToolStripButton_Flagge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton_Flagge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Flagge.Image = CType(resources.GetObject("ToolStripButton_Flagge.Image"), System.Drawing.Image)
        Me.ToolStripButton_Flagge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Flagge.Name = "ToolStripButton_Flagge"
        Me.ToolStripButton_Flagge.Size = New System.Drawing.Size(30, 27)
        Me.ToolStripButton_Flagge.Text = "ToolStripButton2"
        Me.ToolStripButton_Flagge.ToolTipText = "Sprachversion"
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
        'ToolStripButton_ImportStarten
        '
        Me.ToolStripButton_ImportStarten.Image = CType(resources.GetObject("ToolStripButton_ImportStarten.Image"), System.Drawing.Image)
        Me.ToolStripButton_ImportStarten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_ImportStarten.Name = "ToolStripButton_ImportStarten"
        Me.ToolStripButton_ImportStarten.Size = New System.Drawing.Size(112, 27)
        Me.ToolStripButton_ImportStarten.Text = "Import starten"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(831, 34)
        Me.Panel2.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(177, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(725, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Import-Assistent"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Button_Ampel_gruen)
        Me.Panel1.Controls.Add(Me.Button_Ampel_orange)
        Me.Panel1.Controls.Add(Me.Button_Ampel_rot)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.GroupBox_Duplikate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 254)
        Me.Panel1.TabIndex = 4
        '
        'Button_Ampel_gruen
        '
        Me.Button_Ampel_gruen.BackColor = System.Drawing.Color.Lime
        Me.Button_Ampel_gruen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button_Ampel_gruen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Ampel_gruen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Ampel_gruen.Location = New System.Drawing.Point(49, 179)
        Me.Button_Ampel_gruen.Name = "Button_Ampel_gruen"
        Me.Button_Ampel_gruen.Size = New System.Drawing.Size(15, 15)
        Me.Button_Ampel_gruen.TabIndex = 4
        Me.Button_Ampel_gruen.UseVisualStyleBackColor = False
        '
        'Button_Ampel_orange
        '
        Me.Button_Ampel_orange.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_Ampel_orange.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button_Ampel_orange.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Ampel_orange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Ampel_orange.Location = New System.Drawing.Point(49, 156)
        Me.Button_Ampel_orange.Name = "Button_Ampel_orange"
        Me.Button_Ampel_orange.Size = New System.Drawing.Size(15, 15)
        Me.Button_Ampel_orange.TabIndex = 4
        Me.Button_Ampel_orange.UseVisualStyleBackColor = False
        '
        'Button_Ampel_rot
        '
        Me.Button_Ampel_rot.BackColor = System.Drawing.Color.Red
        Me.Button_Ampel_rot.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button_Ampel_rot.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Ampel_rot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Ampel_rot.Location = New System.Drawing.Point(49, 133)
        Me.Button_Ampel_rot.Name = "Button_Ampel_rot"
        Me.Button_Ampel_rot.Size = New System.Drawing.Size(15, 15)
        Me.Button_Ampel_rot.TabIndex = 4
        Me.Button_Ampel_rot.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(115, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(418, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Nun kann der Import mit dem Button ""Import starten"" begonnen werden. "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(115, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(456, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Sobald alle Pflichtspalten ausgewählt sind, schaltet die linke Ampel auf ""grün""."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(115, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(639, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Zielspalten per Doppelklick auf die Spaltenüberschriften der unten sichtbaren Imp" & _
            "ortdatei-Vorschau auswählen."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(32, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Schritt 3:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(43, 124)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 81)
        Me.Button2.TabIndex = 4
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(32, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Schritt 2:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(32, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Schritt 1:"
        '
        'GroupBox_Duplikate
        '
        Me.GroupBox_Duplikate.Controls.Add(Me.CheckBox_Details_DoNotImportFirstDataRow)
        Me.GroupBox_Duplikate.Controls.Add(Me.Label_Importhinweis_Dupli)
        Me.GroupBox_Duplikate.Controls.Add(Me.Label_Importhinweis_Zuordnung)
        Me.GroupBox_Duplikate.Controls.Add(Me.Button_HinweisAmpel_Duplikate)
        Me.GroupBox_Duplikate.Controls.Add(Me.Button_HinweisAmpel_Spaltenzuordnung)
        Me.GroupBox_Duplikate.Controls.Add(Me.Label_ImportHinweis_SpaltenZuordnung)
        Me.GroupBox_Duplikate.Controls.Add(Me.Label_ImportHinweis_Duplikate)
        Me.GroupBox_Duplikate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Duplikate.Location = New System.Drawing.Point(118, 124)
        Me.GroupBox_Duplikate.Name = "GroupBox_Duplikate"
        Me.GroupBox_Duplikate.Size = New System.Drawing.Size(636, 127)
        Me.GroupBox_Duplikate.TabIndex = 6
        Me.GroupBox_Duplikate.TabStop = False
        Me.GroupBox_Duplikate.Text = "Details"
        '
        'CheckBox_Details_DoNotImportFirstDataRow
        '
        Me.CheckBox_Details_DoNotImportFirstDataRow.AutoSize = True
        Me.CheckBox_Details_DoNotImportFirstDataRow.Checked = True
        Me.CheckBox_Details_DoNotImportFirstDataRow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Details_DoNotImportFirstDataRow.Location = New System.Drawing.Point(9, 100)
        Me.CheckBox_Details_DoNotImportFirstDataRow.Name = "CheckBox_Details_DoNotImportFirstDataRow"
        Me.CheckBox_Details_DoNotImportFirstDataRow.Size = New System.Drawing.Size(611, 17)
        Me.CheckBox_Details_DoNotImportFirstDataRow.TabIndex = 10
        Me.CheckBox_Details_DoNotImportFirstDataRow.Text = "Die erste Datenreihe der Importdatei nicht importieren! (z.B. bei Importdateien m" & _
            "it Spaltenüberschriften)"
        Me.CheckBox_Details_DoNotImportFirstDataRow.UseVisualStyleBackColor = True
        '
        'Label_Importhinweis_Dupli
        '
        Me.Label_Importhinweis_Dupli.AutoSize = True
        Me.Label_Importhinweis_Dupli.Location = New System.Drawing.Point(30, 60)
        Me.Label_Importhinweis_Dupli.Name = "Label_Importhinweis_Dupli"
        Me.Label_Importhinweis_Dupli.Size = New System.Drawing.Size(61, 13)
        Me.Label_Importhinweis_Dupli.TabIndex = 9
        Me.Label_Importhinweis_Dupli.Text = "Duplikate"
        '
        'Label_Importhinweis_Zuordnung
        '
        Me.Label_Importhinweis_Zuordnung.AutoSize = True
        Me.Label_Importhinweis_Zuordnung.Location = New System.Drawing.Point(30, 20)
        Me.Label_Importhinweis_Zuordnung.Name = "Label_Importhinweis_Zuordnung"
        Me.Label_Importhinweis_Zuordnung.Size = New System.Drawing.Size(109, 13)
        Me.Label_Importhinweis_Zuordnung.TabIndex = 9
        Me.Label_Importhinweis_Zuordnung.Text = "Spaltenzuordnung"
        '
        'Button_HinweisAmpel_Duplikate
        '
        Me.Button_HinweisAmpel_Duplikate.BackColor = System.Drawing.Color.Lime
        Me.Button_HinweisAmpel_Duplikate.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button_HinweisAmpel_Duplikate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_HinweisAmpel_Duplikate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_HinweisAmpel_Duplikate.Location = New System.Drawing.Point(9, 59)
        Me.Button_HinweisAmpel_Duplikate.Name = "Button_HinweisAmpel_Duplikate"
        Me.Button_HinweisAmpel_Duplikate.Size = New System.Drawing.Size(15, 15)
        Me.Button_HinweisAmpel_Duplikate.TabIndex = 4
        Me.Button_HinweisAmpel_Duplikate.UseVisualStyleBackColor = False
        '
        'Button_HinweisAmpel_Spaltenzuordnung
        '
        Me.Button_HinweisAmpel_Spaltenzuordnung.BackColor = System.Drawing.Color.Lime
        Me.Button_HinweisAmpel_Spaltenzuordnung.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button_HinweisAmpel_Spaltenzuordnung.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_HinweisAmpel_Spaltenzuordnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_HinweisAmpel_Spaltenzuordnung.Location = New System.Drawing.Point(9, 19)
        Me.Button_HinweisAmpel_Spaltenzuordnung.Name = "Button_HinweisAmpel_Spaltenzuordnung"
        Me.Button_HinweisAmpel_Spaltenzuordnung.Size = New System.Drawing.Size(15, 15)
        Me.Button_HinweisAmpel_Spaltenzuordnung.TabIndex = 4
        Me.Button_HinweisAmpel_Spaltenzuordnung.UseVisualStyleBackColor = False
        '
        'Label_ImportHinweis_SpaltenZuordnung
        '
        Me.Label_ImportHinweis_SpaltenZuordnung.AutoSize = True
        Me.Label_ImportHinweis_SpaltenZuordnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ImportHinweis_SpaltenZuordnung.ForeColor = System.Drawing.Color.Gray
        Me.Label_ImportHinweis_SpaltenZuordnung.Location = New System.Drawing.Point(30, 34)
        Me.Label_ImportHinweis_SpaltenZuordnung.Name = "Label_ImportHinweis_SpaltenZuordnung"
        Me.Label_ImportHinweis_SpaltenZuordnung.Size = New System.Drawing.Size(93, 13)
        Me.Label_ImportHinweis_SpaltenZuordnung.TabIndex = 8
        Me.Label_ImportHinweis_SpaltenZuordnung.Text = "Spaltenzuordnung"
        '
        'Label_ImportHinweis_Duplikate
        '
        Me.Label_ImportHinweis_Duplikate.AutoSize = True
        Me.Label_ImportHinweis_Duplikate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ImportHinweis_Duplikate.ForeColor = System.Drawing.Color.Gray
        Me.Label_ImportHinweis_Duplikate.Location = New System.Drawing.Point(30, 73)
        Me.Label_ImportHinweis_Duplikate.Name = "Label_ImportHinweis_Duplikate"
        Me.Label_ImportHinweis_Duplikate.Size = New System.Drawing.Size(91, 13)
        Me.Label_ImportHinweis_Duplikate.TabIndex = 8
        Me.Label_ImportHinweis_Duplikate.Text = "Duplikate-Spalten"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel_ImportDateiName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 590)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(837, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel1.Text = "Importdatei:"
        '
        'ToolStripStatusLabel_ImportDateiName
        '
        Me.ToolStripStatusLabel_ImportDateiName.Name = "ToolStripStatusLabel_ImportDateiName"
        Me.ToolStripStatusLabel_ImportDateiName.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel_ImportDateiName.Text = "-"
        '
        'EVLAREL_Import_00001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 612)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EVLAREL_Import_00001"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import-Assistent"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridView_Importdatei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox_Duplikate.ResumeLayout(False)
        Me.GroupBox_Duplikate.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Flagge As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView_Importdatei As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton_ImportStarten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button_Ampel_rot As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Duplikate As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_ImportDateiName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button_Ampel_gruen As System.Windows.Forms.Button
    Friend WithEvents Button_Ampel_orange As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label_ImportHinweis_Duplikate As System.Windows.Forms.Label
    Friend WithEvents Label_ImportHinweis_SpaltenZuordnung As System.Windows.Forms.Label
    Friend WithEvents Button_HinweisAmpel_Duplikate As System.Windows.Forms.Button
    Friend WithEvents Button_HinweisAmpel_Spaltenzuordnung As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Details_DoNotImportFirstDataRow As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Importhinweis_Dupli As System.Windows.Forms.Label
    Friend WithEvents Label_Importhinweis_Zuordnung As System.Windows.Forms.Label
End Class
