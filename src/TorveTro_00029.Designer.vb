<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorveTro_00029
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_Gruppenvergleich = New System.Windows.Forms.Label()
        Me.Button_Schliessen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Gruppenvergleich
        '
        Me.Label_Gruppenvergleich.Location = New System.Drawing.Point(12, 12)
        Me.Label_Gruppenvergleich.Name = "Label_Gruppenvergleich"
        Me.Label_Gruppenvergleich.Size = New System.Drawing.Size(410, 110)
        Me.Label_Gruppenvergleich.TabIndex = 0
        Me.Label_Gruppenvergleich.Text = "Gruppenvergleich" & vbCrLf & vbCrLf & _
            "Im Gruppenvergleich werden die Kennzahlen Ihrer Erntelogistik anonym mit denen anderer Betriebe verglichen. " & _
            "Wenn Sie teilnehmen möchten, wenden Sie sich bitte an Ihren Berater."
        '
        'Button_Schliessen
        '
        Me.Button_Schliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Schliessen.Location = New System.Drawing.Point(332, 130)
        Me.Button_Schliessen.Name = "Button_Schliessen"
        Me.Button_Schliessen.Size = New System.Drawing.Size(90, 25)
        Me.Button_Schliessen.TabIndex = 1
        Me.Button_Schliessen.Text = "Schließen"
        '
        'TorveTro_00029
        '
        Me.AcceptButton = Me.Button_Schliessen
        Me.CancelButton = Me.Button_Schliessen
        Me.ClientSize = New System.Drawing.Size(434, 167)
        Me.Controls.Add(Me.Label_Gruppenvergleich)
        Me.Controls.Add(Me.Button_Schliessen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TorveTro_00029"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gruppenvergleich"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Gruppenvergleich As System.Windows.Forms.Label
    Friend WithEvents Button_Schliessen As System.Windows.Forms.Button
End Class
