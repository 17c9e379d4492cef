Imports System.IO

''' <summary>
''' The helpers in this class reach the main window only through its own buttons, menu items and
''' protected event methods. Each lambda given to DialogWatcher takes a form and returns a Boolean.
''' A helper that returns False for a form it does not handle lets an OrElse chain pass that form on
''' to the next answer.
''' </summary>
Public Class MainWindowTests

    ''' <summary>Answers the new-measure dialog: farm 4711, the proposed number or 3, "Ernte", 24.08.2015.</summary>
    Friend Shared Function AnswerMeasure(ByVal yForm As Form) As Boolean
        ' TryCast gives Nothing for any other form. The False return then lets the caller's OrElse
        ' chain try its next answer on that form.
        Dim xDialog As TorveTro_00009 = TryCast(yForm, TorveTro_00009)
        If xDialog Is Nothing Then Return False
        xDialog.TextBox_Betriebsname.Text = "4711"
        ' A proposed number other than "0" is kept as it stands. Only "0" is replaced by "3", the
        ' measure ID that SaveThenOpenGivesBackEveryTab later reads back.
        If xDialog.TextBox_Massnahmen_Nr.Text = "0" Then xDialog.TextBox_Massnahmen_Nr.Text = "3"
        xDialog.TextBox_Massnahmen_Name.Text = "Ernte"
        xDialog.DateTimePicker_Massnahme_Datum.Value = #8/24/2015#
        ' OK is clicked last, so the dialog is confirmed only after every field above has been
        ' set.
        xDialog.ToolStripButton_OK.PerformClick()
        Return True
    End Function

    ''' <summary>The main window after its Load, with a new measure set up through its button.</summary>
    Friend Shared Function StartWithNewMeasure() As TorveTro_00001
        Dim xForm As New TorveTro_00001()
        ' Any other form that opens during the click falls through to DialogWatcher.Answer with
        ' DialogResult.No.
        Using xWatcher As New DialogWatcher(Function(f) AnswerMeasure(f) OrElse DialogWatcher.Answer(f, DialogResult.No))
            ' Show raises the form's Load event, so the new-measure button is clicked on a fully
            ' loaded window.
            xForm.Show()
            xForm.ToolStripSplitButton_Mandant_NeueMassnahme.PerformButtonClick()
        End Using
        Return xForm
    End Function

    ''' <summary>Adds a row through the tab's Neu button and writes the values into its cells.</summary>
    Friend Shared Function NewRow(ByVal yNeu As ToolStripButton, ByVal yGrid As DataGridView, ParamArray yValues() As String) As DataGridViewRow
        yNeu.PerformClick()
        ' The row taken is the last one after the click, which the test treats as the row the Neu
        ' button added. With three rows, for example, it is index 2.
        Dim xRow As DataGridViewRow = yGrid.Rows(yGrid.Rows.Count - 1)
        ' yValues holds key/value pairs, so the count must be even. For example, "brutto", "30",
        ' "tara", "12" writes 30 and 12 into two cells.
        For i As Integer = 0 To yValues.Length - 1 Step 2
            ' Column names are the grid's name, an underscore and the key. On the Lagereingang
            ' grid, "brutto" becomes DataGridView_Lagereingang_brutto.
            xRow.Cells(yGrid.Name & "_" & yValues(i)).Value = yValues(i + 1)
        Next
        Return xRow
    End Function

    Friend Shared Function Cell(ByVal yGrid As DataGridView, ByVal yRow As Integer, ByVal yKey As String) As String
        ' Convert.ToString turns a Nothing or DBNull cell into an empty string. This is why an
        ' unset netto cell compares equal to "".
        Return Convert.ToString(yGrid.Rows(yRow).Cells(yGrid.Name & "_" & yKey).Value)
    End Function

    Friend Shared Function TempFile(ByVal yExtension As String) As String
        ' The "N" format writes the GUID as 32 hex digits without hyphens, so each call gives a
        ' new name in the temp folder. The file itself is not created here.
        Return Path.Combine(Path.GetTempPath(), "tt_" & Guid.NewGuid().ToString("N") & yExtension)
    End Function

    ''' <summary>Saves the farm through the save button into yFile.</summary>
    Friend Shared Sub SaveAs(ByVal yForm As TorveTro_00001, ByVal yFile As String)
        ' The file dialog is given yFile. Any other form the save raises is answered with
        ' DialogResult.Yes.
        Using xWatcher As New DialogWatcher(Function(f) DialogWatcher.ChooseFile(f, yFile) OrElse DialogWatcher.Answer(f, DialogResult.Yes))
            ' PerformButtonClick runs the split button's main action, not its drop-down.
            yForm.ToolStripSplitButton_Speichern_XML.PerformButtonClick()
        End Using
    End Sub

    ''' <summary>A new main window that opened yFile through its open button.</summary>
    Friend Shared Function Open(ByVal yFile As String) As TorveTro_00001
        Dim xForm As New TorveTro_00001()
        ' Only a file dialog is answered here. There is no Yes/No fallback for other forms.
        Using xWatcher As New DialogWatcher(Function(f) DialogWatcher.ChooseFile(f, yFile))
            xForm.Show()
            xForm.ToolStripSplitButton_Laden_XML.PerformClick()
            ' The open must record no message at all, or the test fails here.
            Assert.Empty(xWatcher.Messages)
        End Using
        Return xForm
    End Function

    <Fact>
    Public Sub SaveThenOpenGivesBackEveryTab()
        ' The extension in capitals is kept, not doubled.
        Dim xFile As String = TempFile(".BRITELOR")
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        xForm.TextBox_Allgemein_Kontakt_Firma.Text = "Hof Beispiel"
        xForm.TextBox_Ergaenzungsdaten_DieselKraftstoff.Text = "1,25"
        xForm.TextBox_90001.Text = "16"
        NewRow(xForm.ToolStripButton_Tab_Produkt_Neu, xForm.DataGridView_Produkt, "bezeichnung", "Mais")
        NewRow(xForm.ToolStripButton_Tab_Kontakt_Neu, xForm.DataGridView_Kontakt, "bezeichnung", "Huber")
        NewRow(xForm.ToolStripButton_Tab_Maschinen_Neu, xForm.DataGridView_Maschinen, "bezeichnung", "Häcksler")
        ' Three cells are written in one row. The values come back through the save and open only
        ' if the lfdnr key survives.
        NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xForm.DataGridView_Lagereingang, "lfdnr", "17", "brutto", "30", "tara", "12")
        ' The start time is entered as text and must come back as exactly the same string
        ' "07:30:00".
        NewRow(xForm.ToolStripButton_Tab_MaschinenEinsatz_Neu, xForm.DataGridView_MaschinenEinsatz, "anmerkung", "Schicht 1", "uhrzeit_start", "07:30:00")
        SaveAs(xForm, xFile)
        xForm.Close()
        ' The saved file is XML with the root element LfLBEL, even though the extension is written
        ' in capitals.
        Assert.Equal("LfLBEL", Xml.Linq.XDocument.Load(xFile).Root.Name.LocalName)

        ' A fresh window opens the file, so every value asserted below must have come through the
        ' file and not from the closed form.
        Dim xOpened As TorveTro_00001 = Open(xFile)
        ' The 4711 typed into the dialog's Betriebsname box reappears in the header's
        ' Mandantennummer box.
        Assert.Equal("4711", xOpened.TextBox_Header_Mandantennummer.Text)
        Assert.Equal("3", xOpened.TextBox_Header_Erntemassnahme_ID.Text)
        Assert.Equal("Ernte", xOpened.TextBox_Header_Erntemassnahme_Name.Text)
        Assert.Equal(#8/24/2015#, xOpened.DateTimePicker_Erntemassnahme_Startdatum.Value.Date)
        Assert.Equal("Hof Beispiel", xOpened.TextBox_Allgemein_Kontakt_Firma.Text)
        Assert.Equal("1,25", xOpened.TextBox_Ergaenzungsdaten_DieselKraftstoff.Text)
        Assert.Equal("16", xOpened.TextBox_90001.Text)
        Assert.Equal("Mais", Cell(xOpened.DataGridView_Produkt, 0, "bezeichnung"))
        Assert.Equal("Huber", Cell(xOpened.DataGridView_Kontakt, 0, "bezeichnung"))
        Assert.Equal("Häcksler", Cell(xOpened.DataGridView_Maschinen, 0, "bezeichnung"))
        Assert.Equal("17", Cell(xOpened.DataGridView_Lagereingang, 0, "lfdnr"))
        Assert.Equal("07:30:00", Cell(xOpened.DataGridView_MaschinenEinsatz, 0, "uhrzeit_start"))
        Assert.Equal("Schicht 1", Cell(xOpened.DataGridView_MaschinenEinsatz, 0, "anmerkung"))
        ' A second new measure on the reopened window uses the same answers as
        ' StartWithNewMeasure.
        Using xWatcher As New DialogWatcher(Function(f) AnswerMeasure(f) OrElse DialogWatcher.Answer(f, DialogResult.No))
            xOpened.ToolStripSplitButton_Mandant_NeueMassnahme.PerformButtonClick()
        End Using
        ' Row counts are never negative, so the sum is 0 only when both the Produkt grid and the
        ' Lagereingang grid are empty.
        Assert.Equal(0, xOpened.DataGridView_Produkt.Rows.Count + xOpened.DataGridView_Lagereingang.Rows.Count)
        Assert.Equal("", xOpened.TextBox_Allgemein_Kontakt_Firma.Text)
        xOpened.Close()
    End Sub

    <Fact>
    Public Sub FollowingYearKeepsMasterDataAndSavesUnderTheNewDate()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        NewRow(xForm.ToolStripButton_Tab_Produkt_Neu, xForm.DataGridView_Produkt, "bezeichnung", "Mais")
        NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xForm.DataGridView_Lagereingang, "lfdnr", "17")
        ' The Daten folder beside the program is created first, so the later open finds the path
        ' even on a first run.
        Dim xDaten As String = Path.Combine(Application.StartupPath, "Daten")
        Directory.CreateDirectory(xDaten)
        ' The expected name joins LfLBEL, farm 4711 and the new date 1 September 2016 written as
        ' yyyyMMdd.
        Dim xFile As String = Path.Combine(xDaten, "LfLBEL_4711_20160901.britelor")
        ' File.Delete does not throw for a missing file. Deleting first means the file opened
        ' below can only have been written by this run.
        File.Delete(xFile)
        Using xWatcher As New DialogWatcher(Function(f)
                                                Dim xDatum As TorveTro_00005 = TryCast(f, TorveTro_00005)
                                                ' Every form other than the date form goes through
                                                ' the measure answer, then a file dialog with a
                                                ' fresh temp path, then Yes.
                                                If xDatum Is Nothing Then Return AnswerMeasure(f) OrElse DialogWatcher.ChooseFile(f, TempFile(".britelor")) OrElse DialogWatcher.Answer(f, DialogResult.Yes)
                                                ' The date form gets 1 September 2016 on its
                                                ' calendar and is confirmed with its Übernehmen
                                                ' button.
                                                xDatum.MonthCalendar1.SetDate(#9/1/2016#)
                                                xDatum.Button_Uebernehmen.PerformClick()
                                                Return True
                                            End Function)
            xForm.ToolStripMenuItem_XML_Folgejahr.PerformClick()
        End Using
        xForm.Close()
        Dim xOpened As TorveTro_00001 = Open(xFile)
        ' After the following-year action, the measure ID is 4 and the start date is the one
        ' picked. The product row is kept, while no Lagereingang row is carried over.
        Assert.Equal("4", xOpened.TextBox_Header_Erntemassnahme_ID.Text)
        Assert.Equal(#9/1/2016#, xOpened.DateTimePicker_Erntemassnahme_Startdatum.Value.Date)
        Assert.Equal("Mais", Cell(xOpened.DataGridView_Produkt, 0, "bezeichnung"))
        Assert.Equal(0, xOpened.DataGridView_Lagereingang.Rows.Count)
        xOpened.Close()
    End Sub

    Friend Shared Sub Raise(ByVal yControl As Control, ByVal yOnEvent As String, ByVal yArgs As EventArgs)
        ' OnLeave, OnValidating and the like are protected instance methods of Control, so they
        ' are found with NonPublic and Instance flags. Invoking one with yArgs raises the event as
        ' the control itself would. A name Control does not declare makes GetMethod return Nothing
        ' and the Invoke throw.
        GetType(Control).GetMethod(yOnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(yControl, {yArgs})
    End Sub

    <Fact>
    Public Sub RadioNumberCodingAssignsWeighingSlipsFromTheirAutokey()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        NewRow(xForm.ToolStripButton_Tab_Kontakt_Neu, xForm.DataGridView_Kontakt, "bezeichnung", "Huber", "autokey", "7")
        NewRow(xForm.ToolStripButton_Tab_Maschinen_Neu, xForm.DataGridView_Maschinen, "bezeichnung", "Häcksler", "autokey", "3")
        ' Both tab pages get their Leave event before the coding window opens, as they would when
        ' a user switches away from them.
        Raise(xForm.TabPage_Lieferant_Mitarbeiter, "OnLeave", EventArgs.Empty)
        Raise(xForm.TabPage_Maschinen, "OnLeave", EventArgs.Empty)
        Using xWatcher As New DialogWatcher(Function(f)
                                                Dim xCodierung As TorveTro_00025 = TryCast(f, TorveTro_00025)
                                                If xCodierung Is Nothing Then Return False
                                                ' The key is saved before Exit is clicked, and the
                                                ' single message expected below is the one the save
                                                ' shows.
                                                xCodierung.ToolStripButton_SchluesselSpeichern.PerformClick()
                                                xCodierung.ToolStripButton_Exit.PerformClick()
                                                Return True
                                            End Function)
            xForm.ToolStripMenuItem_Codierung_Definition.PerformClick()
            Assert.Equal({"Schlüssel erfolgreich gespeichert.."}, xWatcher.Messages)
        End Using
        ' The fklieferant and fkfahrzeug values of 1, and the count of 2 in the message, are what
        ' the assignment must derive from this autokey together with the autokeys 7 and 3 given to
        ' the two rows above.
        Dim xSlip As DataGridViewRow = NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xForm.DataGridView_Lagereingang, "autokey", "0703")
        Using xWatcher As New DialogWatcher()
            xForm.ToolStripMenuItem_Codierung_WS_Zuordnen.PerformClick()
            ' Single requires exactly one message during the assignment.
            Assert.Contains("Es wurden 2 Einträge neu zugeordnet.", xWatcher.Messages.Single())
        End Using
        Assert.Equal("1", Cell(xForm.DataGridView_Lagereingang, 0, "fklieferant"))
        Assert.Equal("1", Cell(xForm.DataGridView_Lagereingang, 0, "fkfahrzeug"))
        ' Each click flips the menu item. The column's visibility must follow Checked both times,
        ' so both states are checked whatever the starting state is.
        xForm.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.PerformClick()
        Assert.Equal(xForm.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked, xForm.DataGridView_Lagereingang.Columns("DataGridView_Lagereingang_autokey").Visible)
        xForm.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.PerformClick()
        Assert.Equal(xForm.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked, xForm.DataGridView_Lagereingang.Columns("DataGridView_Lagereingang_autokey").Visible)
        xForm.Close()
    End Sub

    <Fact>
    Public Sub NetWeightIsBruttoLessTaraWhereNoNettoStands()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        ' Values use a decimal comma: 30,5 less 12 gives 18,5.
        NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xForm.DataGridView_Lagereingang, "brutto", "30,5", "tara", "12")
        ' A netto that is already entered stays 7, even though brutto less tara would give 18.
        NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xForm.DataGridView_Lagereingang, "brutto", "30", "tara", "12", "netto", "7")
        ' Without a tara, no net weight is written and the cell stays empty.
        NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xForm.DataGridView_Lagereingang, "brutto", "30")
        Using xWatcher As New DialogWatcher()
            xForm.ToolStripButton_Lagereingang_Netto_verbuchen.PerformClick()
            ' All three rows count as processed, but only the first received a new netto, hence 1
            ' newly assigned.
            Assert.Contains("Es wurden 3 Einträge bearbeitet." & vbNewLine & "Es wurden 1 Einträge neu zugeordnet.", xWatcher.Messages.Single())
        End Using
        Assert.Equal("18,5", Cell(xForm.DataGridView_Lagereingang, 0, "netto"))
        Assert.Equal("7", Cell(xForm.DataGridView_Lagereingang, 1, "netto"))
        Assert.Equal("", Cell(xForm.DataGridView_Lagereingang, 2, "netto"))
        xForm.Close()
    End Sub

    <Fact>
    Public Sub GridTabsNumberNewRowsRemoveSelectedRowsAndExport()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        NewRow(xForm.ToolStripButton_Tab_Produkt_Neu, xForm.DataGridView_Produkt, "id", "5", "bezeichnung", "Mais")
        NewRow(xForm.ToolStripButton_Tab_Produkt_Neu, xForm.DataGridView_Produkt, "bezeichnung", "Gras")
        ' After a row with id 5, the next new row is numbered 6.
        Assert.Equal("6", Cell(xForm.DataGridView_Produkt, 1, "id"))
        ' Putting the current cell in row 0 makes the Mais row the one that Entfernen removes.
        xForm.DataGridView_Produkt.CurrentCell = xForm.DataGridView_Produkt.Rows(0).Cells("DataGridView_Produkt_bezeichnung")
        xForm.ToolStripButton_Tab_Produkt_Entfernen.PerformClick()
        Dim xFile As String = TempFile(".csv")
        Using xWatcher As New DialogWatcher(Function(f) DialogWatcher.ChooseFile(f, xFile))
            xForm.ToolStripButton_Produkt_Export_DGV.PerformClick()
        End Using
        ' The removed row is left out of the export, as it is left out of the saved file.
        Dim xLines() As String = File.ReadAllLines(xFile, Text.Encoding.Default)
        ' Two lines remain: a first line and the Gras row in the second.
        Assert.Equal(2, xLines.Length)
        ' Gras appears as a middle field between semicolon separators.
        Assert.Contains(";Gras;", xLines(1))
        Using xWatcher As New DialogWatcher()
            ' Joining "x.csv" onto an existing file path names a file inside a file, which cannot
            ' be written. The export must therefore not report completion.
            myData.functions.Action_DGV_ExportToFile(xForm.DataGridView_Produkt, Path.Combine(xFile, "x.csv"), ";"c, True)
            Assert.DoesNotContain("Export abgeschlossen!", xWatcher.Messages.Single())
        End Using
        Dim xSaved As String = TempFile(".britelor")
        SaveAs(xForm, xSaved)
        xForm.Close()
        Dim xOpened As TorveTro_00001 = Open(xSaved)
        ' The saved file holds only the remaining Gras row.
        Assert.Equal(1, xOpened.DataGridView_Produkt.Rows.Count)
        Assert.Equal("Gras", Cell(xOpened.DataGridView_Produkt, 0, "bezeichnung"))
        xOpened.Close()
    End Sub

    <Fact>
    Public Sub GeneralDataFieldsAreCheckedByTheirDataType()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        Dim xPLZ As TextBox = xForm.TextBox_Allgemein_Kontakt_PLZ
        Using xWatcher As New DialogWatcher()
            ' The space makes "85 354" fail the integer check. Validation is cancelled, a message
            ' is shown and the back colour is no longer white.
            xPLZ.Text = "85 354"
            Dim xArgs As New ComponentModel.CancelEventArgs()
            Raise(xPLZ, "OnValidating", xArgs)
            Assert.True(xArgs.Cancel)
            Assert.Equal({"Bitte geben Sie eine gültige Ganzzahl ein!"}, xWatcher.Messages)
            Assert.NotEqual(Drawing.Color.White, xPLZ.BackColor)
            xPLZ.Text = "85354"
            ' A fresh CancelEventArgs is used, so the second check cannot inherit the Cancel set
            ' by the first.
            xArgs = New ComponentModel.CancelEventArgs()
            Raise(xPLZ, "OnValidating", xArgs)
            Assert.False(xArgs.Cancel)
            Assert.Equal(Drawing.Color.White, xPLZ.BackColor)
        End Using
        ' Each click toggles the Bearbeitung button's Checked state.
        xForm.ToolStripButton_Tab_Allgemein_Bearbeitung.PerformClick()
        Assert.True(xForm.ToolStripButton_Tab_Allgemein_Bearbeitung.Checked)
        xForm.ToolStripButton_Tab_Allgemein_Bearbeitung.PerformClick()
        Assert.False(xForm.ToolStripButton_Tab_Allgemein_Bearbeitung.Checked)
        ' GetType on the text box finds its inherited protected OnClick. Clicking the Produkte
        ' text box selects the Produkte tab.
        xForm.TextBox_Tab_Produkte.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(xForm.TextBox_Tab_Produkte, {EventArgs.Empty})
        Assert.Same(xForm.TabPage_Produkte, xForm.TabControl_Kontakt.SelectedTab)
        xForm.Close()
    End Sub

    <Fact>
    Public Sub AWrongNumberInAGridCellGetsTheCheckMessage()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        Dim xGrid As DataGridView = xForm.DataGridView_Lagereingang
        NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xGrid, "brutto", "30")
        ' The grid's parent's parent is its TabPage, which is selected before editing begins.
        xForm.TabControl_Kontakt.SelectedTab = CType(xGrid.Parent.Parent, TabPage)
        xGrid.CurrentCell = xGrid.Rows(0).Cells("DataGridView_Lagereingang_brutto")
        xGrid.BeginEdit(True)
        ' Only the editing control's text changes here, not the cell value.
        xGrid.EditingControl.Text = "abc"
        Using xWatcher As New DialogWatcher()
            ' Moving the current cell ends the edit, and that runs the cell check that must show
            ' the decimal-number message.
            xGrid.CurrentCell = xGrid.Rows(0).Cells("DataGridView_Lagereingang_tara")
            Assert.Equal({"Bitte geben Sie eine gültige Kommazahl ein!"}, xWatcher.Messages)
        End Using
        xForm.Close()
    End Sub

    <Fact>
    Public Sub OpeningASecondFileShowsEachStatusButtonAsTheFileSays()
        Dim xForm As TorveTro_00001 = StartWithNewMeasure()
        Dim xNone As String = TempFile(".britelor")
        ' xNone is saved before any status button is clicked. xTwo is saved after two of them are
        ' clicked.
        SaveAs(xForm, xNone)
        xForm.ToolStripButton_Tab_Allgemein_Bearbeitung.PerformClick()
        xForm.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung.PerformClick()
        Dim xTwo As String = TempFile(".britelor")
        SaveAs(xForm, xTwo)
        xForm.Close()
        Dim xOpened As TorveTro_00001 = Open(xTwo)
        ' Each status is the button's text and colour name, joined with "|", for example "Ja
        ' Green|Ja Green|Nein Red".
        Dim xStatus As Func(Of String) = Function() String.Join("|", {xOpened.ToolStripButton_Tab_Allgemein_Bearbeitung, xOpened.ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung, xOpened.ToolStripButton_Tab_Produkt_Bearbeitung}.Select(Function(b) b.Text & " " & b.BackColor.Name))
        Assert.Equal("Ja Green|Ja Green|Nein Red", xStatus())
        ' The files are opened into the same window: first xNone, which must reset all three
        ' buttons, then xTwo twice. Loading the same file again must not flip its states.
        For Each xFile As String In {xNone, xTwo, xTwo}
            ' Any question raised before loading is answered No.
            Using xWatcher As New DialogWatcher(Function(f) DialogWatcher.ChooseFile(f, xFile) OrElse DialogWatcher.Answer(f, DialogResult.No))
                xOpened.ToolStripSplitButton_Laden_XML.PerformClick()
            End Using
            Assert.Equal(If(xFile = xNone, "Nein Red|Nein Red|Nein Red", "Ja Green|Ja Green|Nein Red"), xStatus())
        Next
        xOpened.Close()
    End Sub

End Class
