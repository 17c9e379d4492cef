<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorveTro_00008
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TorveTro_00008))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_SucheStarten = New System.Windows.Forms.ToolStripButton
        Me.ToolStripTextBox_SuchId = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel_HilfeId = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_Berater = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_GUIModus = New System.Windows.Forms.ToolStripStatusLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.LinkLabel_Link2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_Link1 = New System.Windows.Forms.LinkLabel
        Me.TextBox_Hinweis = New System.Windows.Forms.TextBox
        Me.Label_Links = New System.Windows.Forms.Label
        Me.Label_Hinweise = New System.Windows.Forms.Label
        Me.Label_Definition = New System.Windows.Forms.Label
        Me.Label_Einheit = New System.Windows.Forms.Label
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.TextBox_definition = New System.Windows.Forms.TextBox
        Me.TextBox_Einheit = New System.Windows.Forms.TextBox
        Me.TextBox_Bezeichnung = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(471, 409)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator14, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripSeparator13, Me.ToolStripButton_SucheStarten, Me.ToolStripTextBox_SuchId, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(471, 30)
        Me.ToolStrip1.TabIndex = 2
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
        'ToolStripButton_SucheStarten
        '
        Me.ToolStripButton_SucheStarten.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_SucheStarten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_SucheStarten.Image = CType(resources.GetObject("ToolStripButton_SucheStarten.Image"), System.Drawing.Image)
        Me.ToolStripButton_SucheStarten.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton_SucheStarten.Name = "ToolStripButton_SucheStarten"
        Me.ToolStripButton_SucheStarten.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton_SucheStarten.Text = "Suchen"
        '
        'ToolStripTextBox_SuchId
        '
        Me.ToolStripTextBox_SuchId.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripTextBox_SuchId.Name = "ToolStripTextBox_SuchId"
        Me.ToolStripTextBox_SuchId.Size = New System.Drawing.Size(50, 30)
        Me.ToolStripTextBox_SuchId.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(465, 34)
        Me.Panel1.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(151, 36)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(369, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Hilfe-Assistent"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_HilfeId, Me.ToolStripStatusLabel_Berater, Me.ToolStripStatusLabel_GUIModus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 387)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(471, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_HilfeId
        '
        Me.ToolStripStatusLabel_HilfeId.Name = "ToolStripStatusLabel_HilfeId"
        Me.ToolStripStatusLabel_HilfeId.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel_HilfeId.Text = "-"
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
        Me.ToolStripStatusLabel_GUIModus.Size = New System.Drawing.Size(434, 17)
        Me.ToolStripStatusLabel_GUIModus.Spring = True
        Me.ToolStripStatusLabel_GUIModus.Text = "-"
        Me.ToolStripStatusLabel_GUIModus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Honeydew
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel_Link2, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel_Link1, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Hinweis, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Links, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Hinweise, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Definition, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Einheit, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Bezeichnung, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_definition, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Einheit, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Bezeichnung, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 78)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(465, 298)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'LinkLabel_Link2
        '
        Me.LinkLabel_Link2.AutoSize = True
        Me.LinkLabel_Link2.Location = New System.Drawing.Point(83, 268)
        Me.LinkLabel_Link2.Name = "LinkLabel_Link2"
        Me.LinkLabel_Link2.Size = New System.Drawing.Size(122, 13)
        Me.LinkLabel_Link2.TabIndex = 8
        Me.LinkLabel_Link2.TabStop = True
        Me.LinkLabel_Link2.Text = "http:\\www.help-portal.example"
        '
        'LinkLabel_Link1
        '
        Me.LinkLabel_Link1.AutoSize = True
        Me.LinkLabel_Link1.Location = New System.Drawing.Point(83, 243)
        Me.LinkLabel_Link1.Name = "LinkLabel_Link1"
        Me.LinkLabel_Link1.Size = New System.Drawing.Size(122, 13)
        Me.LinkLabel_Link1.TabIndex = 8
        Me.LinkLabel_Link1.TabStop = True
        Me.LinkLabel_Link1.Text = "http:\\www.help-portal.example"
        '
        'TextBox_Hinweis
        '
        Me.TextBox_Hinweis.AcceptsReturn = True
        Me.TextBox_Hinweis.AcceptsTab = True
        Me.TextBox_Hinweis.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox_Hinweis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Hinweis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Hinweis.Location = New System.Drawing.Point(83, 83)
        Me.TextBox_Hinweis.Multiline = True
        Me.TextBox_Hinweis.Name = "TextBox_Hinweis"
        Me.TextBox_Hinweis.Size = New System.Drawing.Size(379, 157)
        Me.TextBox_Hinweis.TabIndex = 1
        '
        'Label_Links
        '
        Me.Label_Links.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Links.AutoSize = True
        Me.Label_Links.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Links.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Links.Location = New System.Drawing.Point(45, 243)
        Me.Label_Links.Name = "Label_Links"
        Me.Label_Links.Size = New System.Drawing.Size(32, 13)
        Me.Label_Links.TabIndex = 0
        Me.Label_Links.Text = "Links"
        '
        'Label_Hinweise
        '
        Me.Label_Hinweise.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Hinweise.AutoSize = True
        Me.Label_Hinweise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hinweise.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Hinweise.Location = New System.Drawing.Point(27, 80)
        Me.Label_Hinweise.Name = "Label_Hinweise"
        Me.Label_Hinweise.Size = New System.Drawing.Size(50, 13)
        Me.Label_Hinweise.TabIndex = 0
        Me.Label_Hinweise.Text = "Hinweise"
        '
        'Label_Definition
        '
        Me.Label_Definition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Definition.AutoSize = True
        Me.Label_Definition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Definition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Definition.Location = New System.Drawing.Point(26, 60)
        Me.Label_Definition.Name = "Label_Definition"
        Me.Label_Definition.Size = New System.Drawing.Size(51, 13)
        Me.Label_Definition.TabIndex = 0
        Me.Label_Definition.Text = "Definition"
        '
        'Label_Einheit
        '
        Me.Label_Einheit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Einheit.AutoSize = True
        Me.Label_Einheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einheit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Einheit.Location = New System.Drawing.Point(38, 40)
        Me.Label_Einheit.Name = "Label_Einheit"
        Me.Label_Einheit.Size = New System.Drawing.Size(39, 13)
        Me.Label_Einheit.TabIndex = 0
        Me.Label_Einheit.Text = "Einheit"
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Bezeichnung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(8, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 0
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'TextBox_definition
        '
        Me.TextBox_definition.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox_definition.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_definition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_definition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_definition.Location = New System.Drawing.Point(83, 63)
        Me.TextBox_definition.Multiline = True
        Me.TextBox_definition.Name = "TextBox_definition"
        Me.TextBox_definition.Size = New System.Drawing.Size(379, 14)
        Me.TextBox_definition.TabIndex = 1
        '
        'TextBox_Einheit
        '
        Me.TextBox_Einheit.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox_Einheit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Einheit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Einheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Einheit.Location = New System.Drawing.Point(83, 43)
        Me.TextBox_Einheit.Multiline = True
        Me.TextBox_Einheit.Name = "TextBox_Einheit"
        Me.TextBox_Einheit.Size = New System.Drawing.Size(379, 14)
        Me.TextBox_Einheit.TabIndex = 1
        '
        'TextBox_Bezeichnung
        '
        Me.TextBox_Bezeichnung.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox_Bezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Bezeichnung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Bezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Bezeichnung.Location = New System.Drawing.Point(83, 23)
        Me.TextBox_Bezeichnung.Multiline = True
        Me.TextBox_Bezeichnung.Name = "TextBox_Bezeichnung"
        Me.TextBox_Bezeichnung.Size = New System.Drawing.Size(379, 14)
        Me.TextBox_Bezeichnung.TabIndex = 1
        '
        'TorveTro_00008
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 409)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00008"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hilfe-Assistent"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_HilfeId As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Berater As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_GUIModus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Links As System.Windows.Forms.Label
    Friend WithEvents Label_Einheit As System.Windows.Forms.Label
    Friend WithEvents Label_Hinweise As System.Windows.Forms.Label
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label_Definition As System.Windows.Forms.Label
    Friend WithEvents TextBox_Hinweis As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_definition As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Einheit As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_Link1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_Link2 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripTextBox_SuchId As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton_SucheStarten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
