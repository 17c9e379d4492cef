Imports System.IO
Imports System.Reflection

''' <summary>
''' Help, manual, settings, info, notices, group comparison, exit and the login dialog, each run
''' from the main window as a user runs it.
''' </summary>
Public Class HelpTests

    ''' <summary>
    ''' Writes a file beside the program (Application.StartupPath) for one test and removes it when
    ''' disposed.
    ''' </summary>
    Private NotInheritable Class BesideProgram
        Implements IDisposable
        ''' <summary>
        ''' Full path of the written file, kept so that Dispose deletes exactly what the constructor
        ''' wrote.
        ''' </summary>
        Friend ReadOnly FileName As String

        Friend Sub New(ByVal yFileName As String, ByVal yText As String)
            ' The file is placed in Application.StartupPath, and an existing file of the same name
            ' is overwritten.
            FileName = Path.Combine(Application.StartupPath, yFileName)
            File.WriteAllText(FileName, yText)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' File.Delete does not throw when the file is already gone, so disposing after the
            ' file was removed raises no error.
            File.Delete(FileName)
        End Sub
    End Class

    ''' <summary>
    ''' Holds two messages: the one with kennung 2 has every field, and the one with kennung 1 lacks
    ''' priority, link, date, user and picture, so the tests can check both full and missing fields.
    ''' </summary>
    Private Const MessageXml As String =
        "<lflbel_servermessage>" &
        "<message><kennung>2</kennung><titel>Neue Version</titel><prioritaet>hoch</prioritaet><nachricht>Bitte aktualisieren.</nachricht><weblink>www.update.example</weblink><date>01.03.2015</date><user>admin</user><picturelink /></message>" &
        "<message><kennung>1</kennung><titel>Wartung</titel><nachricht>Server am Montag aus.</nachricht></message>" &
        "</lflbel_servermessage>"

    ''' <summary>Shows the main window, runs the job and closes the window again.</summary>
    Private Shared Sub RunInMainWindow(ByVal yWatcher As DialogWatcher, ByVal yJob As Action(Of TorveTro_00001))
        ' Uses the default instance from My.Forms, so the window is the same one that the program
        ' itself would use.
        Dim xForm As TorveTro_00001 = TorveTro.My.MyProject.Forms.TorveTro_00001
        xForm.Show()
        ' Processes pending window messages so that the window's start-up handlers have run before
        ' the job touches it.
        Application.DoEvents()
        Try
            yJob(xForm)
        Finally
            ' A job that ends the window itself, such as through the exit button, leaves it
            ' disposed, and closing it again would throw.
            If Not xForm.IsDisposed Then xForm.Close()
        End Try
    End Sub

    ''' <summary>Notes the help window's id and Bezeichnung in ySeen and closes it.</summary>
    Private Shared Function CloseHelp(ByVal yForm As Form, ByVal ySeen As List(Of String)) As Boolean
        ' Used as a watcher predicate: any form that is not the help window gives False and is
        ' left to the watcher.
        Dim xHelp = TryCast(yForm, TorveTro_00008)
        If xHelp Is Nothing Then Return False
        ' Records the status label and the Bezeichnung joined by a bar, for example "Hilfe-ID:
        ' 22|Firma".
        ySeen.Add(xHelp.ToolStripStatusLabel_HilfeId.Text & "|" & xHelp.TextBox_Bezeichnung.Text)
        xHelp.ToolStripButton_Exit.PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Opens help once from the toolbar and once as F1 on a field, and expects two help windows in
    ''' that order with no message box.
    ''' </summary>
    <Fact>
    Public Sub HelpButtonAndF1OpenTheShippedHelpList()
        Dim xSeen As New List(Of String)
        Using xWatcher As New DialogWatcher(Function(f) CloseHelp(f, xSeen))
            RunInMainWindow(xWatcher, Sub(xForm)
                                          ' The toolbar button opens the general entry, id 0.
                                          xForm.ToolStripButton_Help.PerformClick()
                                          ' F1 on a field of the Allgemein tab raises HelpRequested.
                                          GetType(Control).GetMethod("OnHelpRequested", BindingFlags.NonPublic Or BindingFlags.Instance).
                                              Invoke(xForm.TextBox_Allgemein_Kontakt_Firma, {New HelpEventArgs(Drawing.Point.Empty)})
                                      End Sub)
            Assert.Empty(xWatcher.Messages)
        End Using
        ' The order of xSeen follows the order in which the help windows appeared: the toolbar's
        ' general entry first, then the field's entry.
        Assert.Equal({"Hilfe-ID: 0|TorveTro - Biomasse-Ernte-Logistik", "Hilfe-ID: 22|Firma"}, xSeen)
    End Sub

    <Fact>
    Public Sub HelpSearchFindsById_ClearsForMissingId_AndAsksForAnEmptyId()
        ' A help list of one entry is built in memory, using the table and column names that the
        ' help window reads, so the search does not depend on the shipped file.
        Dim xDS As New DataSet("lflbja_help")
        With xDS.Tables.Add("list_help")
            .Columns.Add("id") : .Columns.Add("bezeichnung") : .Columns.Add("link1")
            .Rows.Add("24", "PLZ", "www.plz.example")
        End With
        ' The window gets "0" as its starting id, and both the window and the watcher are disposed
        ' when the block ends.
        Using xWatcher As New DialogWatcher(), xHelp As New TorveTro_00008("0", xDS)
            xHelp.Show()
            xHelp.ToolStripTextBox_SuchId.Text = "24"
            ' A found id fills the name and the link from its row.
            xHelp.ToolStripButton_SucheStarten.PerformClick()
            Assert.Equal("PLZ", xHelp.TextBox_Bezeichnung.Text)
            Assert.Equal("www.plz.example", xHelp.LinkLabel_Link1.Text)
            xHelp.ToolStripTextBox_SuchId.Text = "999"
            ' An id that is not in the list still shows in the status label, but the name is
            ' cleared and the link is hidden.
            xHelp.ToolStripButton_SucheStarten.PerformClick()
            Assert.Equal("Hilfe-ID: 999", xHelp.ToolStripStatusLabel_HilfeId.Text)
            Assert.Equal("", xHelp.TextBox_Bezeichnung.Text)
            Assert.False(xHelp.LinkLabel_Link1.Visible)
            xHelp.ToolStripTextBox_SuchId.Text = ""
            ' An empty id gives a message box instead of a search, and that box is the only
            ' message the watcher records in this test.
            xHelp.ToolStripButton_SucheStarten.PerformClick()
            Assert.Equal({"Sie haben keine Hilfe-ID eingegeben."}, xWatcher.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub HandbuchFindsTheShippedPdfBesideTheProgram()
        Using xWatcher As New DialogWatcher()
            ' The manual button looks for the PDF in the Vorlagen folder beside the program.
            RunInMainWindow(xWatcher, Sub(xForm) xForm.ToolStripButton_Handbuch.PerformClick())
            ' Without a desktop opener Process.Start may report its own error; the file is found.
            Assert.DoesNotContain(xWatcher.Messages, Function(m) m.StartsWith("Die gewünschte Vorlage konnte nicht"))
        End Using
        ' The shipped manual must begin with a PDF header, so the file the button looks for exists
        ' and is a PDF.
        Assert.StartsWith("%PDF-1.4", File.ReadAllText(Path.Combine(Application.StartupPath, "Vorlagen", "TorveTro_Handbuch.pdf")))
    End Sub

    <Fact>
    Public Sub EinstellungenShowsTheWorkingPathsAndWritesTheConfigurationOnOK()
        ' The configuration file is written beside the program, and the Finally below deletes it
        ' so that later tests start without it.
        Dim xConfig As String = Path.Combine(Application.StartupPath, "talvirio_config.xml")
        Dim xShown As String = Nothing
        Try
            Using xWatcher As New DialogWatcher(Function(f)
                                                    Dim xSettings = TryCast(f, TorveTro_00002)
                                                    If xSettings Is Nothing Then Return False
                                                    ' Both working paths are captured as the dialog
                                                    ' shows them, joined by a bar.
                                                    xShown = xSettings.TextBox_Arbeitsverzeichnis_Stamm.Text & "|" & xSettings.TextBox_Arbeitsverzeichnis_Daten.Text
                                                    ' Its OK button ("Änderungen übernehmen") is hidden as designed: OK is given directly.
                                                    DialogWatcher.Answer(xSettings, DialogResult.OK)
                                                    Return True
                                                End Function)
                RunInMainWindow(xWatcher, Sub(xForm) xForm.ToolStripButton_Einstellungen.PerformClick())
                Assert.Empty(xWatcher.Messages)
            End Using
            ' The main path is shown as the program folder with a trailing separator, while the
            ' data path is shown as the relative text "..\Daten".
            Assert.Equal(Application.StartupPath & Path.DirectorySeparatorChar & "|..\Daten", xShown)
            ' The written file holds StartupPath combined with Daten, an absolute path, rather
            ' than the relative text that the dialog showed.
            Assert.Contains("<workingpath_data>" & Path.Combine(Application.StartupPath, "Daten") & "</workingpath_data>", File.ReadAllText(xConfig))
        Finally
            ' The file is deleted even when an assertion fails, so a leftover configuration cannot
            ' change the next test.
            File.Delete(xConfig)
        End Try
    End Sub

    <Fact>
    Public Sub InfoShowsVersionsAndLicence()
        Dim xShown As String = Nothing
        Using xWatcher As New DialogWatcher(Function(f)
                                                Dim xInfo = TryCast(f, TorveTro_00006)
                                                If xInfo Is Nothing Then Return False
                                                ' The Boolean parts are concatenated as "True" or
                                                ' "False", so the result is one bar-separated
                                                ' string.
                                                xShown = xInfo.Label_Version_Application.Text & "|" & xInfo.Label_Version_DataModel.Text & "|" &
                                                         xInfo.Label_VersionTimeLimit_Info.Visible & "|" & xInfo.RichTextBox_Lizenz.Text.Contains("Haftungsausschluss")
                                                xInfo.ToolStripButton_Exit.PerformClick()
                                                Return True
                                            End Function)
            RunInMainWindow(xWatcher, Sub(xForm) xForm.ToolStripButton_info.PerformClick())
            Assert.Empty(xWatcher.Messages)
        End Using
        ' The pattern expects both version labels as dotted digit groups of two, two and four
        ' digits, followed by their labels, the time-limit label hidden, and the licence text
        ' containing the disclaimer word.
        Assert.Matches("^\d\d\.\d\d\.\d{4} \(Anwendung\)\|\d\d\.\d\d\.\d{4} \(Datenmodell\)\|False\|True$", xShown)
    End Sub

    <Fact>
    Public Sub HinweisShowsTheServerMessagesFileBesideTheProgram()
        Dim xShown As String = Nothing
        ' The file is written beside the program before the window opens; it is disposed after the
        ' watcher, in reverse order of the Using list.
        Using xBeside As New BesideProgram("lflbel_servermessage.xml", MessageXml),
              xWatcher As New DialogWatcher(Function(f)
                                                Dim xNotices = TryCast(f, TorveTro_00026)
                                                If xNotices Is Nothing Then Return False
                                                ' Captures the row count of the message list and the
                                                ' title and text shown for the selected message.
                                                xShown = xNotices.DataGridView_Nachrichtenliste.Rows.Count & "|" & xNotices.TextBox_Titel.Text & "|" & xNotices.TextBox_Nachricht.Text
                                                xNotices.ToolStripButton_Exit.PerformClick()
                                                Return True
                                            End Function)
            RunInMainWindow(xWatcher, Sub(xForm)
                                          ' The notice button must be both visible and enabled
                                          ' when the file exists.
                                          Assert.True(xForm.ToolStripSplitButton_Hinweis.Visible AndAlso xForm.ToolStripSplitButton_Hinweis.Enabled)
                                          ' PerformButtonClick clicks the button part of the split
                                          ' button, not its drop-down.
                                          xForm.ToolStripSplitButton_Hinweis.PerformButtonClick()
                                      End Sub)
            Assert.Empty(xWatcher.Messages)
        End Using
        ' Both messages are listed, and the text shown is that of kennung 1, whose title is
        ' prefixed with its kennung in brackets.
        Assert.Equal("2|[1] Wartung|Server am Montag aus.", xShown)
    End Sub

    <Fact>
    Public Sub ServerMessageLoaderReadsTheFileByKennung_AndLeavesTheListWithoutIt()
        ' The name is made unique under the temp folder with the Guid's 32 hex digits, so the file
        ' does not exist for the first load.
        Dim xFile As String = Path.Combine(Path.GetTempPath(), "lflbel_servermessage_" & Guid.NewGuid().ToString("N") & ".xml")
        Dim xList As New SortedList(Of String, TalviRio_ServerMessage.servermessage)
        Using xWatcher As New DialogWatcher()
            ' Loading a missing file must leave the list empty and, as checked below, show no
            ' message.
            TalviRio_ServerMessage.Load_ServerMessages(xFile, xList)
            Assert.Empty(xList)
            File.WriteAllText(xFile, MessageXml)
            Try
                ' The file is deleted right after the load, even if the load throws.
                TalviRio_ServerMessage.Load_ServerMessages(xFile, xList)
            Finally
                File.Delete(xFile)
            End Try
            Assert.Empty(xWatcher.Messages)
        End Using
        ' SortedList keeps its keys in order, so "1" comes before "2" even though kennung 2 comes
        ' first in the file.
        Assert.Equal({"1", "2"}, xList.Keys)
        With xList("2")
            ' Each getter returns the text of its element from the complete message.
            Assert.Equal({"2", "Neue Version", "hoch", "Bitte aktualisieren.", "www.update.example", "01.03.2015", "admin"},
                         {.GetKennung, .GetTitel, .GetPrioritaet, .GetNachricht, .GetWeblink, .GetVeroeffentlicht_Date, .GetVeroeffentlicht_User})
        End With
        ' A message without a weblink reads as an empty string, not Nothing.
        Assert.Equal("", xList("1").GetWeblink)
    End Sub

    <Fact>
    Public Sub GruppenvergleichLinkOpensAndClosesItsDialog()
        ' Set by the predicate so the test can check afterwards that the dialog was shown and then
        ' closed.
        Dim xOpened As TorveTro_00029 = Nothing
        Using xWatcher As New DialogWatcher(Function(f)
                                                xOpened = TryCast(f, TorveTro_00029)
                                                If xOpened Is Nothing Then Return False
                                                xOpened.Button_Schliessen.PerformClick()
                                                Return True
                                            End Function)
            ' The group comparison dialog is opened from the status bar's label.
            RunInMainWindow(xWatcher, Sub(xForm) xForm.ToolStripStatusLabel_Gruppenvergleich_Hinweis.PerformClick())
            Assert.Empty(xWatcher.Messages)
        End Using
        ' Nothing here would mean the dialog never appeared, and a live instance would mean
        ' Schliessen did not close it.
        Assert.True(xOpened IsNot Nothing AndAlso xOpened.IsDisposed)
    End Sub

    <Fact>
    Public Sub BeendenClosesTheMainWindow()
        Using xWatcher As New DialogWatcher()
            ' Captured from inside the job, because RunInMainWindow gives no way to return the
            ' window.
            Dim xForm As TorveTro_00001 = Nothing
            RunInMainWindow(xWatcher, Sub(f)
                                          xForm = f
                                          f.ToolStripButton_Exit.PerformClick()
                                      End Sub)
            ' The exit button must dispose the window, and RunInMainWindow then skips its own
            ' Close.
            Assert.True(xForm.IsDisposed)
            Assert.Empty(xWatcher.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LoginDialogNeedsTheLicenceBox_AndAbbrechenCancels()
        ' False for the first dialog, which ticks the box; it is set True before the second dialog
        ' so that one is cancelled.
        Dim xCancel As Boolean = False
        ' Starts as Abort so the test can tell that the first click set the result to None rather
        ' than leaving this value in place.
        Dim xResultUnticked As DialogResult = DialogResult.Abort
        Using xWatcher As New DialogWatcher(Function(f)
                                                Dim xLogin = TryCast(f, TorveTro_00004)
                                                If xLogin Is Nothing Then Return False
                                                If xCancel Then
                                                    xLogin.Button_Abbrechen.PerformClick()
                                                Else
                                                    ' Queued, so the watcher can answer the message box in between.
                                                    xLogin.BeginInvoke(New Action(Sub()
                                                                                      ' Runs later through BeginInvoke, so the predicate
                                                                                      ' has returned and the watcher is free to answer the
                                                                                      ' message box that this first click raises.
                                                                                      xLogin.Button_Anmelden.PerformClick()
                                                                                      ' Read between the two clicks, because without the
                                                                                      ' tick the dialog must not have a result yet.
                                                                                      xResultUnticked = xLogin.DialogResult
                                                                                      xLogin.CheckBox_Lizenzvereinbarung.Checked = True
                                                                                      ' With the box ticked, the same button closes the
                                                                                      ' dialog with OK.
                                                                                      xLogin.Button_Anmelden.PerformClick()
                                                                                  End Sub))
                                                End If
                                                Return True
                                            End Function)
            ' Created as the start-up login creates it, behind the key-file check.
            Using xLogin As New TorveTro_00004(Date.MinValue)
                ' ShowDialog blocks the test, so the dialog is answered only through the watcher's
                ' predicate.
                Assert.Equal(DialogResult.OK, xLogin.ShowDialog())
            End Using
            Assert.Equal(DialogResult.None, xResultUnticked)
            ' Exactly one message is expected: the refusal for the unticked box, which the first
            ' click raised.
            Assert.Single(xWatcher.Messages)
            Assert.StartsWith("Sie müssen mit den Lizenzvereinbarungen einverstanden sein", xWatcher.Messages(0))
            xCancel = True
            ' A second, fresh login dialog, which the predicate now answers with Abbrechen.
            Using xLogin As New TorveTro_00004(Date.MinValue)
                Assert.Equal(DialogResult.Cancel, xLogin.ShowDialog())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub F1OnAGridCellAndOnTheDieselPriceShowsTheirHelpText()
        Dim xForm As TorveTro_00001 = MainWindowTests.StartWithNewMeasure()
        Dim xGrid As DataGridView = xForm.DataGridView_Lagereingang
        ' A new measure with one empty slip row gives the grid a current cell for F1.
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xGrid)
        ' The current cell decides which help entry the grid shows for F1.
        xGrid.CurrentCell = xGrid.Rows(0).Cells("DataGridView_Lagereingang_datum")
        Dim xSeen As New List(Of String)
        Using xWatcher As New DialogWatcher(Function(f) CloseHelp(f, xSeen))
            For Each xControl As Control In {xGrid, xForm.TextBox_Ergaenzungsdaten_DieselKraftstoff}
                ' OnHelpRequested is protected, so it is called by reflection, as F1 would raise
                ' it, first on the grid and then on the diesel price box.
                GetType(Control).GetMethod("OnHelpRequested", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(xControl, {New HelpEventArgs(Drawing.Point.Empty)})
            Next
            Assert.Empty(xWatcher.Messages)
        End Using
        xForm.Close()
        ' Each F1 opened one help window: the grid shows its date column's entry, and the text box
        ' shows its own entry.
        Assert.Equal({"Hilfe-ID: 10003|Datum", "Hilfe-ID: 13001|Preis Dieselkraftstoff"}, xSeen)
    End Sub

End Class
