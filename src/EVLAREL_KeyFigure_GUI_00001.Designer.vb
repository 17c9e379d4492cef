<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLAREL_KeyFigure_GUI_00001
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLAREL_KeyFigure_GUI_00001))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel_Benutzername = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_Gruppe = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_Berater = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_GUIModus = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_RegelAnwenden = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel_GruppenDetails_Auswahlregel = New System.Windows.Forms.Panel
        Me.DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum = New System.Windows.Forms.DateTimePicker
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis = New System.Windows.Forms.TextBox
        Me.ComboBox_Auswahlregel_3_Kenngroesse = New System.Windows.Forms.ComboBox
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder = New System.Windows.Forms.GroupBox
        Me.RadioButton_Gruppe_Auswahlregel_ODER = New System.Windows.Forms.RadioButton
        Me.RadioButton_Gruppe_Auswahlregel_UND = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen = New System.Windows.Forms.Label
        Me.CheckBox_Auswahlregel_3 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Auswahlregel_2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Auswahlregel_1 = New System.Windows.Forms.CheckBox
        Me.TextBox_Auswahlregel_3_Grenzwert = New System.Windows.Forms.TextBox
        Me.TextBox_Auswahlregel_2_Grenzwert = New System.Windows.Forms.TextBox
        Me.TextBox_Auswahlregel_1_Grenzwert = New System.Windows.Forms.TextBox
        Me.ComboBox_Auswahlregel_3_Operator = New System.Windows.Forms.ComboBox
        Me.ComboBox_Auswahlregel_2_Operator = New System.Windows.Forms.ComboBox
        Me.ComboBox_Auswahlregel_1_Operator = New System.Windows.Forms.ComboBox
        Me.ComboBox_Auswahlregel_2_Kenngroesse = New System.Windows.Forms.ComboBox
        Me.ComboBox_Auswahlregel_1_Kenngroesse = New System.Windows.Forms.ComboBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutPanel_Ergebnisliste = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGridView_Ergebnisliste = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel_GruppenDetails_Auswahlregel.SuspendLayout()
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel_Ergebnisliste.SuspendLayout()
        CType(Me.DataGridView_Ergebnisliste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer1, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(863, 469)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Benutzername, Me.ToolStripStatusLabel_Gruppe, Me.ToolStripStatusLabel_Berater, Me.ToolStripStatusLabel_GUIModus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 447)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(863, 22)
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
        Me.ToolStripStatusLabel_GUIModus.Size = New System.Drawing.Size(715, 17)
        Me.ToolStripStatusLabel_GUIModus.Spring = True
        Me.ToolStripStatusLabel_GUIModus.Text = "-"
        Me.ToolStripStatusLabel_GUIModus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator9, Me.ToolStripSeparator14, Me.ToolStripButton2, Me.ToolStripSeparator13, Me.ToolStripButton_Exit, Me.ToolStripSeparator1, Me.ToolStripButton_RegelAnwenden, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(863, 30)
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
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(66, 27)
        Me.ToolStripButton_Exit.Text = "Zurück"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_RegelAnwenden
        '
        Me.ToolStripButton_RegelAnwenden.Image = CType(resources.GetObject("ToolStripButton_RegelAnwenden.Image"), System.Drawing.Image)
        Me.ToolStripButton_RegelAnwenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_RegelAnwenden.Name = "ToolStripButton_RegelAnwenden"
        Me.ToolStripButton_RegelAnwenden.Size = New System.Drawing.Size(120, 27)
        Me.ToolStripButton_RegelAnwenden.Text = "Regel anwenden"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'Panel_GruppenDetails_Auswahlregel
        '
        Me.Panel_GruppenDetails_Auswahlregel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.TextBox_Gruppe_Auswahlregel_Ergebnis)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.ComboBox_Auswahlregel_3_Kenngroesse)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.GroupBox_Gruppe_Auswahlregel_Und_oder)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.Label10)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.Label_Gruppe_Auswahlregel_RegelFestLegen)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.CheckBox_Auswahlregel_3)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.CheckBox_Auswahlregel_2)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.CheckBox_Gruppe_Auswahlregel_Und_Oder)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.CheckBox1)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.CheckBox_Auswahlregel_1)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.TextBox_Auswahlregel_3_Grenzwert)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.TextBox_Auswahlregel_2_Grenzwert)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.TextBox_Auswahlregel_1_Grenzwert)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.ComboBox_Auswahlregel_3_Operator)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.ComboBox_Auswahlregel_2_Operator)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.ComboBox_Auswahlregel_1_Operator)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.ComboBox_Auswahlregel_2_Kenngroesse)
        Me.Panel_GruppenDetails_Auswahlregel.Controls.Add(Me.ComboBox_Auswahlregel_1_Kenngroesse)
        Me.Panel_GruppenDetails_Auswahlregel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_GruppenDetails_Auswahlregel.Location = New System.Drawing.Point(0, 0)
        Me.Panel_GruppenDetails_Auswahlregel.MinimumSize = New System.Drawing.Size(0, 200)
        Me.Panel_GruppenDetails_Auswahlregel.Name = "Panel_GruppenDetails_Auswahlregel"
        Me.Panel_GruppenDetails_Auswahlregel.Size = New System.Drawing.Size(857, 200)
        Me.Panel_GruppenDetails_Auswahlregel.TabIndex = 7
        '
        'DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum
        '
        Me.DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Location = New System.Drawing.Point(102, 133)
        Me.DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Name = "DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum"
        Me.DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.TabIndex = 9
        '
        'TextBox_Gruppe_Auswahlregel_Ergebnis
        '
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.Location = New System.Drawing.Point(544, 36)
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.Multiline = True
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.Name = "TextBox_Gruppe_Auswahlregel_Ergebnis"
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.Size = New System.Drawing.Size(292, 117)
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.TabIndex = 8
        Me.TextBox_Gruppe_Auswahlregel_Ergebnis.Text = "Wähle alle Mandanten mit.."
        '
        'ComboBox_Auswahlregel_3_Kenngroesse
        '
        Me.ComboBox_Auswahlregel_3_Kenngroesse.FormattingEnabled = True
        Me.ComboBox_Auswahlregel_3_Kenngroesse.Location = New System.Drawing.Point(104, 86)
        Me.ComboBox_Auswahlregel_3_Kenngroesse.Name = "ComboBox_Auswahlregel_3_Kenngroesse"
        Me.ComboBox_Auswahlregel_3_Kenngroesse.Size = New System.Drawing.Size(226, 21)
        Me.ComboBox_Auswahlregel_3_Kenngroesse.TabIndex = 0
        '
        'GroupBox_Gruppe_Auswahlregel_Und_oder
        '
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.Controls.Add(Me.RadioButton_Gruppe_Auswahlregel_ODER)
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.Controls.Add(Me.RadioButton_Gruppe_Auswahlregel_UND)
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.Location = New System.Drawing.Point(104, 103)
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.Name = "GroupBox_Gruppe_Auswahlregel_Und_oder"
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.Size = New System.Drawing.Size(140, 28)
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.TabIndex = 6
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.TabStop = False
        '
        'RadioButton_Gruppe_Auswahlregel_ODER
        '
        Me.RadioButton_Gruppe_Auswahlregel_ODER.AutoSize = True
        Me.RadioButton_Gruppe_Auswahlregel_ODER.Location = New System.Drawing.Point(69, 9)
        Me.RadioButton_Gruppe_Auswahlregel_ODER.Name = "RadioButton_Gruppe_Auswahlregel_ODER"
        Me.RadioButton_Gruppe_Auswahlregel_ODER.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton_Gruppe_Auswahlregel_ODER.TabIndex = 0
        Me.RadioButton_Gruppe_Auswahlregel_ODER.TabStop = True
        Me.RadioButton_Gruppe_Auswahlregel_ODER.Text = "ODER"
        Me.RadioButton_Gruppe_Auswahlregel_ODER.UseVisualStyleBackColor = True
        '
        'RadioButton_Gruppe_Auswahlregel_UND
        '
        Me.RadioButton_Gruppe_Auswahlregel_UND.AutoSize = True
        Me.RadioButton_Gruppe_Auswahlregel_UND.Checked = True
        Me.RadioButton_Gruppe_Auswahlregel_UND.Location = New System.Drawing.Point(14, 9)
        Me.RadioButton_Gruppe_Auswahlregel_UND.Name = "RadioButton_Gruppe_Auswahlregel_UND"
        Me.RadioButton_Gruppe_Auswahlregel_UND.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton_Gruppe_Auswahlregel_UND.TabIndex = 0
        Me.RadioButton_Gruppe_Auswahlregel_UND.TabStop = True
        Me.RadioButton_Gruppe_Auswahlregel_UND.Text = "UND"
        Me.RadioButton_Gruppe_Auswahlregel_UND.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(541, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Regel"
        '
        'Label_Gruppe_Auswahlregel_RegelFestLegen
        '
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.AutoSize = True
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.Location = New System.Drawing.Point(19, 20)
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.Name = "Label_Gruppe_Auswahlregel_RegelFestLegen"
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.Size = New System.Drawing.Size(54, 13)
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.TabIndex = 4
        Me.Label_Gruppe_Auswahlregel_RegelFestLegen.Text = "Auswahl"
        '
        'CheckBox_Auswahlregel_3
        '
        Me.CheckBox_Auswahlregel_3.AutoSize = True
        Me.CheckBox_Auswahlregel_3.Location = New System.Drawing.Point(22, 88)
        Me.CheckBox_Auswahlregel_3.Name = "CheckBox_Auswahlregel_3"
        Me.CheckBox_Auswahlregel_3.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox_Auswahlregel_3.TabIndex = 3
        Me.CheckBox_Auswahlregel_3.Text = "Regel 3:"
        Me.CheckBox_Auswahlregel_3.UseVisualStyleBackColor = True
        '
        'CheckBox_Auswahlregel_2
        '
        Me.CheckBox_Auswahlregel_2.AutoSize = True
        Me.CheckBox_Auswahlregel_2.Location = New System.Drawing.Point(22, 65)
        Me.CheckBox_Auswahlregel_2.Name = "CheckBox_Auswahlregel_2"
        Me.CheckBox_Auswahlregel_2.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox_Auswahlregel_2.TabIndex = 3
        Me.CheckBox_Auswahlregel_2.Text = "Regel 2:"
        Me.CheckBox_Auswahlregel_2.UseVisualStyleBackColor = True
        '
        'CheckBox_Gruppe_Auswahlregel_Und_Oder
        '
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.AutoSize = True
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.Checked = True
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.Enabled = False
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.Location = New System.Drawing.Point(22, 113)
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.Name = "CheckBox_Gruppe_Auswahlregel_Und_Oder"
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.TabIndex = 3
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.Text = "alle Regeln:"
        Me.CheckBox_Gruppe_Auswahlregel_Und_Oder.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(22, 136)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Zeitbezug:"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox_Auswahlregel_1
        '
        Me.CheckBox_Auswahlregel_1.AutoSize = True
        Me.CheckBox_Auswahlregel_1.Checked = True
        Me.CheckBox_Auswahlregel_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Auswahlregel_1.Enabled = False
        Me.CheckBox_Auswahlregel_1.Location = New System.Drawing.Point(22, 42)
        Me.CheckBox_Auswahlregel_1.Name = "CheckBox_Auswahlregel_1"
        Me.CheckBox_Auswahlregel_1.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox_Auswahlregel_1.TabIndex = 3
        Me.CheckBox_Auswahlregel_1.Text = "Regel 1:"
        Me.CheckBox_Auswahlregel_1.UseVisualStyleBackColor = True
        '
        'TextBox_Auswahlregel_3_Grenzwert
        '
        Me.TextBox_Auswahlregel_3_Grenzwert.Location = New System.Drawing.Point(453, 84)
        Me.TextBox_Auswahlregel_3_Grenzwert.Name = "TextBox_Auswahlregel_3_Grenzwert"
        Me.TextBox_Auswahlregel_3_Grenzwert.Size = New System.Drawing.Size(69, 20)
        Me.TextBox_Auswahlregel_3_Grenzwert.TabIndex = 2
        '
        'TextBox_Auswahlregel_2_Grenzwert
        '
        Me.TextBox_Auswahlregel_2_Grenzwert.Location = New System.Drawing.Point(453, 61)
        Me.TextBox_Auswahlregel_2_Grenzwert.Name = "TextBox_Auswahlregel_2_Grenzwert"
        Me.TextBox_Auswahlregel_2_Grenzwert.Size = New System.Drawing.Size(69, 20)
        Me.TextBox_Auswahlregel_2_Grenzwert.TabIndex = 2
        '
        'TextBox_Auswahlregel_1_Grenzwert
        '
        Me.TextBox_Auswahlregel_1_Grenzwert.Location = New System.Drawing.Point(453, 38)
        Me.TextBox_Auswahlregel_1_Grenzwert.Name = "TextBox_Auswahlregel_1_Grenzwert"
        Me.TextBox_Auswahlregel_1_Grenzwert.Size = New System.Drawing.Size(69, 20)
        Me.TextBox_Auswahlregel_1_Grenzwert.TabIndex = 2
        '
        'ComboBox_Auswahlregel_3_Operator
        '
        Me.ComboBox_Auswahlregel_3_Operator.FormattingEnabled = True
        Me.ComboBox_Auswahlregel_3_Operator.Location = New System.Drawing.Point(336, 84)
        Me.ComboBox_Auswahlregel_3_Operator.Name = "ComboBox_Auswahlregel_3_Operator"
        Me.ComboBox_Auswahlregel_3_Operator.Size = New System.Drawing.Size(111, 21)
        Me.ComboBox_Auswahlregel_3_Operator.TabIndex = 0
        '
        'ComboBox_Auswahlregel_2_Operator
        '
        Me.ComboBox_Auswahlregel_2_Operator.FormattingEnabled = True
        Me.ComboBox_Auswahlregel_2_Operator.Location = New System.Drawing.Point(336, 61)
        Me.ComboBox_Auswahlregel_2_Operator.Name = "ComboBox_Auswahlregel_2_Operator"
        Me.ComboBox_Auswahlregel_2_Operator.Size = New System.Drawing.Size(111, 21)
        Me.ComboBox_Auswahlregel_2_Operator.TabIndex = 0
        '
        'ComboBox_Auswahlregel_1_Operator
        '
        Me.ComboBox_Auswahlregel_1_Operator.FormattingEnabled = True
        Me.ComboBox_Auswahlregel_1_Operator.Location = New System.Drawing.Point(336, 38)
        Me.ComboBox_Auswahlregel_1_Operator.Name = "ComboBox_Auswahlregel_1_Operator"
        Me.ComboBox_Auswahlregel_1_Operator.Size = New System.Drawing.Size(111, 21)
        Me.ComboBox_Auswahlregel_1_Operator.TabIndex = 0
        '
        'ComboBox_Auswahlregel_2_Kenngroesse
        '
        Me.ComboBox_Auswahlregel_2_Kenngroesse.FormattingEnabled = True
        Me.ComboBox_Auswahlregel_2_Kenngroesse.Location = New System.Drawing.Point(104, 63)
        Me.ComboBox_Auswahlregel_2_Kenngroesse.Name = "ComboBox_Auswahlregel_2_Kenngroesse"
        Me.ComboBox_Auswahlregel_2_Kenngroesse.Size = New System.Drawing.Size(226, 21)
        Me.ComboBox_Auswahlregel_2_Kenngroesse.TabIndex = 0
        '
        'ComboBox_Auswahlregel_1_Kenngroesse
        '
        Me.ComboBox_Auswahlregel_1_Kenngroesse.FormattingEnabled = True
        Me.ComboBox_Auswahlregel_1_Kenngroesse.Location = New System.Drawing.Point(104, 40)
        Me.ComboBox_Auswahlregel_1_Kenngroesse.Name = "ComboBox_Auswahlregel_1_Kenngroesse"
        Me.ComboBox_Auswahlregel_1_Kenngroesse.Size = New System.Drawing.Size(226, 21)
        Me.ComboBox_Auswahlregel_1_Kenngroesse.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 38)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel_GruppenDetails_Auswahlregel)
        Me.SplitContainer1.Panel1MinSize = 200
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel_Ergebnisliste)
        Me.SplitContainer1.Size = New System.Drawing.Size(857, 398)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 8
        '
        'TableLayoutPanel_Ergebnisliste
        '
        Me.TableLayoutPanel_Ergebnisliste.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel_Ergebnisliste.ColumnCount = 1
        Me.TableLayoutPanel_Ergebnisliste.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Ergebnisliste.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel_Ergebnisliste.Controls.Add(Me.DataGridView_Ergebnisliste, 0, 1)
        Me.TableLayoutPanel_Ergebnisliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Ergebnisliste.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel_Ergebnisliste.Name = "TableLayoutPanel_Ergebnisliste"
        Me.TableLayoutPanel_Ergebnisliste.RowCount = 2
        Me.TableLayoutPanel_Ergebnisliste.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_Ergebnisliste.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Ergebnisliste.Size = New System.Drawing.Size(857, 194)
        Me.TableLayoutPanel_Ergebnisliste.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folgende Mandanten sind regelkonform:"
        '
        'DataGridView_Ergebnisliste
        '
        Me.DataGridView_Ergebnisliste.AllowUserToAddRows = False
        Me.DataGridView_Ergebnisliste.AllowUserToDeleteRows = False
        Me.DataGridView_Ergebnisliste.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Ergebnisliste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Ergebnisliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Ergebnisliste.Location = New System.Drawing.Point(3, 23)
        Me.DataGridView_Ergebnisliste.Name = "DataGridView_Ergebnisliste"
        Me.DataGridView_Ergebnisliste.ReadOnly = True
        Me.DataGridView_Ergebnisliste.Size = New System.Drawing.Size(851, 168)
        Me.DataGridView_Ergebnisliste.TabIndex = 1
        '
        'EVLAREL_KeyFigure_GUI_00001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(863, 469)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "EVLAREL_KeyFigure_GUI_00001"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auswahl der Filterkriterien"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel_GruppenDetails_Auswahlregel.ResumeLayout(False)
        Me.Panel_GruppenDetails_Auswahlregel.PerformLayout()
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.ResumeLayout(False)
        Me.GroupBox_Gruppe_Auswahlregel_Und_oder.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel_Ergebnisliste.ResumeLayout(False)
        Me.TableLayoutPanel_Ergebnisliste.PerformLayout()
        CType(Me.DataGridView_Ergebnisliste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Benutzername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Berater As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_GUIModus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel_Gruppe As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel_GruppenDetails_Auswahlregel As System.Windows.Forms.Panel
    Friend WithEvents ComboBox_Auswahlregel_1_Operator As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Auswahlregel_1_Kenngroesse As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_Auswahlregel_3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Auswahlregel_2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Auswahlregel_1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_Auswahlregel_3_Grenzwert As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Auswahlregel_2_Grenzwert As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Auswahlregel_1_Grenzwert As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Auswahlregel_3_Operator As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Auswahlregel_2_Operator As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Auswahlregel_3_Kenngroesse As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Auswahlregel_2_Kenngroesse As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Gruppe_Auswahlregel_Und_oder As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Gruppe_Auswahlregel_ODER As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Gruppe_Auswahlregel_UND As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_Gruppe_Auswahlregel_Und_Oder As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_Gruppe_Auswahlregel_Ergebnis As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripButton_RegelAnwenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label_Gruppe_Auswahlregel_RegelFestLegen As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel_Ergebnisliste As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView_Ergebnisliste As System.Windows.Forms.DataGridView
End Class
