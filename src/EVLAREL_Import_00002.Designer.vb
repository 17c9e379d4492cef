<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLAREL_Import_00002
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLAREL_Import_00002))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_AuswahlUebernehmen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Zuordnung_Loeschen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Flagge = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox_BetroffeneSpalte = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DataGridView_bereitsvergeben = New System.Windows.Forms.DataGridView
        Me.DataGridView_nochoffen = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView_bereitsvergeben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_nochoffen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(435, 352)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_AuswahlUebernehmen, Me.ToolStripSeparator3, Me.ToolStripButton_Zuordnung_Loeschen, Me.ToolStripSeparator2, Me.ToolStripButton_Exit, Me.ToolStripSeparator14, Me.ToolStripButton_Flagge, Me.ToolStripSeparator1, Me.ToolStripSeparator13})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(435, 30)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_AuswahlUebernehmen
        '
        Me.ToolStripButton_AuswahlUebernehmen.Image = CType(resources.GetObject("ToolStripButton_AuswahlUebernehmen.Image"), System.Drawing.Image)
        Me.ToolStripButton_AuswahlUebernehmen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_AuswahlUebernehmen.Name = "ToolStripButton_AuswahlUebernehmen"
        Me.ToolStripButton_AuswahlUebernehmen.Size = New System.Drawing.Size(100, 27)
        Me.ToolStripButton_AuswahlUebernehmen.Text = "Übernehmen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton_Zuordnung_Loeschen
        '
        Me.ToolStripButton_Zuordnung_Loeschen.Image = CType(resources.GetObject("ToolStripButton_Zuordnung_Loeschen.Image"), System.Drawing.Image)
        Me.ToolStripButton_Zuordnung_Loeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Zuordnung_Loeschen.Name = "ToolStripButton_Zuordnung_Loeschen"
        Me.ToolStripButton_Zuordnung_Loeschen.Size = New System.Drawing.Size(134, 27)
        Me.ToolStripButton_Zuordnung_Loeschen.Text = "Zuordnung löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(429, 34)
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
        Me.Label1.Location = New System.Drawing.Point(501, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 26)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "BriteLor -BEL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Import Wiegedatei"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextBox_BetroffeneSpalte)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DataGridView_bereitsvergeben)
        Me.Panel1.Controls.Add(Me.DataGridView_nochoffen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(429, 271)
        Me.Panel1.TabIndex = 4
        '
        'TextBox_BetroffeneSpalte
        '
        Me.TextBox_BetroffeneSpalte.Enabled = False
        Me.TextBox_BetroffeneSpalte.Location = New System.Drawing.Point(177, 13)
        Me.TextBox_BetroffeneSpalte.Name = "TextBox_BetroffeneSpalte"
        Me.TextBox_BetroffeneSpalte.Size = New System.Drawing.Size(243, 20)
        Me.TextBox_BetroffeneSpalte.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(234, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Bereits vergeben:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(9, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Betroffene Spalte der Importdatei:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Mögliche Auswahl:"
        '
        'DataGridView_bereitsvergeben
        '
        Me.DataGridView_bereitsvergeben.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView_bereitsvergeben.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_bereitsvergeben.Location = New System.Drawing.Point(237, 55)
        Me.DataGridView_bereitsvergeben.Name = "DataGridView_bereitsvergeben"
        Me.DataGridView_bereitsvergeben.Size = New System.Drawing.Size(183, 207)
        Me.DataGridView_bereitsvergeben.TabIndex = 0
        '
        'DataGridView_nochoffen
        '
        Me.DataGridView_nochoffen.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView_nochoffen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_nochoffen.Location = New System.Drawing.Point(9, 55)
        Me.DataGridView_nochoffen.Name = "DataGridView_nochoffen"
        Me.DataGridView_nochoffen.Size = New System.Drawing.Size(181, 207)
        Me.DataGridView_nochoffen.TabIndex = 0
        '
        'EVLAREL_Import_00002
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 352)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00024"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auswahl Spaltenbedeutung"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView_bereitsvergeben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_nochoffen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_AuswahlUebernehmen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Flagge As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView_bereitsvergeben As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_nochoffen As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox_BetroffeneSpalte As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_Zuordnung_Loeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
