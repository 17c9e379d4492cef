Public Class StartTests

    <Fact>
    Public Sub MainWindowStartsInDemoModeWithoutMessages()
        Using xWatcher As New DialogWatcher()
            Dim xForm As TorveTro_00001 = TorveTro.My.MyProject.Forms.TorveTro_00001
            xForm.Show()
            Application.DoEvents()
            Assert.Empty(xWatcher.Messages)
            Assert.Contains("testuser", xForm.ToolStripStatusLabel_Benutzername.Text)
            Assert.Contains("demoberater", xForm.ToolStripStatusLabel_Berater.Text)
            Assert.Equal(7, xForm.TabControl_Kontakt.TabPages.Count)
            xForm.Close()
        End Using
    End Sub

End Class
