''' <summary>
''' Starts the main form and checks how it comes up: with no key file it raises no messages, shows
''' the demo user and advisor and has seven contact tabs, while a key file holding no valid key
''' raises messages and leaves the form hidden.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowStartsInDemoModeWithoutMessages()
        Using xWatcher As New DialogWatcher()
            Dim xForm As TorveTro_00001 = TorveTro.My.MyProject.Forms.TorveTro_00001
            xForm.Show()
            ' DoEvents runs the queued window messages from Show, so start-up results exist before
            ' the assertions.
            Application.DoEvents()
            Assert.Empty(xWatcher.Messages)
            Assert.Contains("testuser", xForm.ToolStripStatusLabel_Benutzername.Text)
            Assert.Contains("demoberater", xForm.ToolStripStatusLabel_Berater.Text)
            Assert.Equal(7, xForm.TabControl_Kontakt.TabPages.Count)
            xForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AKeyFileThatIsNoValidKeyLeadsAwayFromTheDemoStart()
        Dim xKeyFile As String = IO.Path.Combine(Application.StartupPath, TalviRio_keytool.myConstFileName_KeyFile_dlgbja)
        ' Written before the form is created, so its start finds the file.
        IO.File.WriteAllText(xKeyFile, "kein Schlüssel")
        Try
            Using xWatcher As New DialogWatcher()
                Dim xForm As New TorveTro_00001()
                xForm.Show()
                Application.DoEvents()
                Assert.NotEmpty(xWatcher.Messages)
                Assert.DoesNotContain("testuser", xForm.ToolStripStatusLabel_Benutzername.Text)
                Assert.False(xForm.Visible)
            End Using
        Finally
            ' Deleted in Finally even when an assertion fails; a leftover file would change later
            ' starts from this directory, such as the demo test.
            IO.File.Delete(xKeyFile)
        End Try
    End Sub

End Class
