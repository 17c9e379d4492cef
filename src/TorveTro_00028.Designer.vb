<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorveTro_00028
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TorveTro_00028))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Flagge = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_ImportStarten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox_Importdatei = New System.Windows.Forms.GroupBox()
        Me.TextBox_ImportDateiname = New System.Windows.Forms.TextBox()
        Me.GroupBox_Spaltenzuordnung = New System.Windows.Forms.GroupBox()
        Me.Button_Spaltenzuordnung = New System.Windows.Forms.Button()
        Me.Label_fehlendeSpaltenzuordnung = New System.Windows.Forms.Label()
        Me.GroupBox_Duplikate = New System.Windows.Forms.GroupBox()
        Me.Label_DuplikateInformation = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGridView_Importdatei = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_Importdatei.SuspendLayout()
        Me.GroupBox_Spaltenzuordnung.SuspendLayout()
        Me.GroupBox_Duplikate.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView_Importdatei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(837, 574)
        Me.TableLayoutPanel2.TabIndex = 3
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
        Me.Label1.Location = New System.Drawing.Point(717, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 26)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "BriteLor -BEL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Import Wiegedatei"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.GroupBox_Importdatei)
        Me.Panel1.Controls.Add(Me.GroupBox_Spaltenzuordnung)
        Me.Panel1.Controls.Add(Me.GroupBox_Duplikate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 174)
        Me.Panel1.TabIndex = 4
        '
        'GroupBox_Importdatei
        '
        Me.GroupBox_Importdatei.Controls.Add(Me.TextBox_ImportDateiname)
        Me.GroupBox_Importdatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Importdatei.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox_Importdatei.Name = "GroupBox_Importdatei"
        Me.GroupBox_Importdatei.Size = New System.Drawing.Size(788, 50)
        Me.GroupBox_Importdatei.TabIndex = 6
        Me.GroupBox_Importdatei.TabStop = False
        Me.GroupBox_Importdatei.Text = "Importdatei"
        '
        'TextBox_ImportDateiname
        '
        Me.TextBox_ImportDateiname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_ImportDateiname.Location = New System.Drawing.Point(6, 14)
        Me.TextBox_ImportDateiname.Name = "TextBox_ImportDateiname"
        Me.TextBox_ImportDateiname.Size = New System.Drawing.Size(776, 20)
        Me.TextBox_ImportDateiname.TabIndex = 0
        '
        'GroupBox_Spaltenzuordnung
        '
        Me.GroupBox_Spaltenzuordnung.Controls.Add(Me.Button_Spaltenzuordnung)
        Me.GroupBox_Spaltenzuordnung.Controls.Add(Me.Label2)
        Me.GroupBox_Spaltenzuordnung.Controls.Add(Me.Label_fehlendeSpaltenzuordnung)
        Me.GroupBox_Spaltenzuordnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Spaltenzuordnung.Location = New System.Drawing.Point(3, 61)
        Me.GroupBox_Spaltenzuordnung.Name = "GroupBox_Spaltenzuordnung"
        Me.GroupBox_Spaltenzuordnung.Size = New System.Drawing.Size(788, 63)
        Me.GroupBox_Spaltenzuordnung.TabIndex = 6
        Me.GroupBox_Spaltenzuordnung.TabStop = False
        Me.GroupBox_Spaltenzuordnung.Text = "Spaltenzuordnung"
        '
        'Button_Spaltenzuordnung
        '
        Me.Button_Spaltenzuordnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Spaltenzuordnung.Location = New System.Drawing.Point(6, 19)
        Me.Button_Spaltenzuordnung.Name = "Button_Spaltenzuordnung"
        Me.Button_Spaltenzuordnung.Size = New System.Drawing.Size(174, 23)
        Me.Button_Spaltenzuordnung.TabIndex = 4
        Me.Button_Spaltenzuordnung.Text = "Spaltenzuordnung O.K."
        Me.Button_Spaltenzuordnung.UseVisualStyleBackColor = True
        '
        'Label_fehlendeSpaltenzuordnung
        '
        Me.Label_fehlendeSpaltenzuordnung.AutoSize = True
        Me.Label_fehlendeSpaltenzuordnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fehlendeSpaltenzuordnung.Location = New System.Drawing.Point(186, 24)
        Me.Label_fehlendeSpaltenzuordnung.Name = "Label_fehlendeSpaltenzuordnung"
        Me.Label_fehlendeSpaltenzuordnung.Size = New System.Drawing.Size(164, 13)
        Me.Label_fehlendeSpaltenzuordnung.TabIndex = 5
        Me.Label_fehlendeSpaltenzuordnung.Text = "noch fehlende Spaltenzuordnung"
        '
        'GroupBox_Duplikate
        '
        Me.GroupBox_Duplikate.Controls.Add(Me.Label_DuplikateInformation)
        Me.GroupBox_Duplikate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Duplikate.Location = New System.Drawing.Point(3, 130)
        Me.GroupBox_Duplikate.Name = "GroupBox_Duplikate"
        Me.GroupBox_Duplikate.Size = New System.Drawing.Size(788, 37)
        Me.GroupBox_Duplikate.TabIndex = 6
        Me.GroupBox_Duplikate.TabStop = False
        Me.GroupBox_Duplikate.Text = "Duplikate"
        '
        'Label_DuplikateInformation
        '
        Me.Label_DuplikateInformation.AutoSize = True
        Me.Label_DuplikateInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DuplikateInformation.Location = New System.Drawing.Point(6, 16)
        Me.Label_DuplikateInformation.Name = "Label_DuplikateInformation"
        Me.Label_DuplikateInformation.Size = New System.Drawing.Size(161, 13)
        Me.Label_DuplikateInformation.TabIndex = 5
        Me.Label_DuplikateInformation.Text = "Duplikate werden nicht importiert"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.DataGridView_Importdatei)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 258)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(831, 313)
        Me.Panel3.TabIndex = 5
        '
        'DataGridView_Importdatei
        '
        Me.DataGridView_Importdatei.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Importdatei.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Importdatei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Importdatei.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_Importdatei.Name = "DataGridView_Importdatei"
        Me.DataGridView_Importdatei.Size = New System.Drawing.Size(831, 313)
        Me.DataGridView_Importdatei.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(567, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Hinweis: Sie verändern die Spaltenzuordnung, indem Sie auf die Titelzeile der jewe" & _
            "iligen Tabellenspalte doppelklicken.."
        '
        'TorveTro_00023
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 574)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00023"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Wiegedatei"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox_Importdatei.ResumeLayout(False)
        Me.GroupBox_Importdatei.PerformLayout()
        Me.GroupBox_Spaltenzuordnung.ResumeLayout(False)
        Me.GroupBox_Spaltenzuordnung.PerformLayout()
        Me.GroupBox_Duplikate.ResumeLayout(False)
        Me.GroupBox_Duplikate.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.DataGridView_Importdatei, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents TextBox_ImportDateiname As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView_Importdatei As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton_ImportStarten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button_Spaltenzuordnung As System.Windows.Forms.Button
    Friend WithEvents Label_DuplikateInformation As System.Windows.Forms.Label
    Friend WithEvents Label_fehlendeSpaltenzuordnung As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_Importdatei As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_Spaltenzuordnung As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_Duplikate As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
