Imports System.IO
Imports System.Reflection

''' <summary>
''' The CSV imports of weigh slips, contacts and machines, run from the main window on a
''' farm opened through "Neue Maßnahme".
''' </summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh random folder for each test instance; xUnit creates a new instance for every test,
    ''' so each test also gets its own main window.
    ''' </summary>
    Private ReadOnly xDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Created before the window opens, so dialogs shown during start-up are answered as well.
    ''' </summary>
    Private ReadOnly xWatcher As DialogWatcher
    Private ReadOnly xForm As TorveTro_00001
    ''' <summary>The file chosen in the next file dialog; Nothing cancels the dialog.</summary>
    Private xFile As String
    ''' <summary>What the user does in the import dialog once its file is read.</summary>
    Private xOnImport As Action(Of TorveTro_00028) = Sub(d) d.ToolStripButton_ImportStarten.PerformClick()
    ''' <summary>The answers to the column meaning picker, one per opening.</summary>
    Private ReadOnly xPicker As New Queue(Of Action(Of TorveTro_00024))

    ''' <summary>
    ''' Runs before each test: it opens the main window and starts a new measure, so every test
    ''' works on a freshly opened farm.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(xDir)
        xWatcher = New DialogWatcher(AddressOf Answer)
        xForm = TorveTro.My.MyProject.Forms.TorveTro_00001
        xForm.Show()
        ' Any dialog this raises is handled by Answer, which the watcher already holds.
        xForm.ToolStripSplitButton_Mandant_NeueMassnahme.PerformButtonClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The window is closed before the watcher is disposed, so dialogs raised while closing are
        ' still answered.
        xForm.Close()
        xWatcher.Dispose()
        ' Deletes the folder together with every CSV and saved file the test wrote.
        Directory.Delete(xDir, True)
    End Sub

    ''' <summary>
    ''' Answers the dialogs. Whatever opens a further modal dialog runs later through BeginInvoke,
    ''' because the watcher's timer does not tick again inside its own tick.
    ''' </summary>
    Private Function Answer(ByVal yForm As Form) As Boolean
        ' A message box with a Yes button is answered Yes; one without a Yes button gives False
        ' and is left to the watcher, whose Messages the tests check.
        If DialogWatcher.MessageText(yForm) IsNot Nothing Then
            Return yForm.Controls.OfType(Of Button)().Any(Function(b) b.DialogResult = DialogResult.Yes) AndAlso DialogWatcher.Answer(yForm, DialogResult.Yes)
        ElseIf TypeOf yForm Is TorveTro_00009 Then
            CType(yForm, TorveTro_00009).ToolStripButton_OK.PerformClick()
        ElseIf TypeOf yForm Is TorveTro_00024 Then
            ' Each opening of the picker takes the next queued answer; an opening with nothing
            ' queued throws from Dequeue.
            xPicker.Dequeue()(CType(yForm, TorveTro_00024))
        ElseIf TypeOf yForm Is TorveTro_00028 Then
            Dim xImport As TorveTro_00028 = CType(yForm, TorveTro_00028)
            ' Its Load shows the file dialog first; the dialog is visited again after that.
            If xImport.TextBox_ImportDateiname.Text.Length = 0 Then Return False
            ' Runs later, because the action may open further modal dialogs.
            yForm.BeginInvoke(New Action(Sub() xOnImport(xImport)))
        ElseIf TypeOf yForm Is TorveTro_00027 Then
            Dim xContacts As TorveTro_00027 = CType(yForm, TorveTro_00027)
            If xContacts.TextBox_ImportDateiname.Text.Length = 0 Then Return False
            ' Waits for the file name in the same way as the slip import, then starts the import
            ' on a later message.
            yForm.BeginInvoke(New Action(AddressOf xContacts.ToolStripButton_ImportStarten.PerformClick))
        ElseIf xFile Is Nothing Then
            ' Any other form is taken to be the file dialog, and it is cancelled when no file is
            ' set.
            DialogWatcher.Answer(yForm, DialogResult.Cancel)
        Else
            ' Otherwise the file is chosen later, outside the watcher's tick.
            yForm.BeginInvoke(New Action(Sub() DialogWatcher.ChooseFile(yForm, xFile)))
        End If
        Return True
    End Function

    ''' <summary>Writes a CSV file into the temp dir and makes it the next file chosen.</summary>
    Private Sub Csv(ByVal yName As String, ByVal ParamArray yLines() As String)
        ' Becomes the file given to the next file dialog, and that includes save dialogs.
        xFile = Path.Combine(xDir, yName)
        ' File.WriteAllLines ends every line with a line break, and with no lines it writes an
        ' empty file.
        File.WriteAllLines(xFile, yLines)
    End Sub

    Private Shared Function Column(ByVal yGrid As DataGridView, ByVal yKey As String) As String()
        ' Reads the stored values of one column in row order, one entry per row, including rows
        ' entered by hand.
        Return yGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(yGrid.Name & "_" & yKey).Value)).ToArray()
    End Function

    ''' <summary>Double-clicks the header of column yIndex in the import dialog's grid.</summary>
    Private Shared Sub DoubleClickHeader(ByVal yImport As TorveTro_00028, ByVal yIndex As Integer)
        Dim xGrid As DataGridView = yImport.DataGridView_Importdatei
        ' OnMouseDoubleClick is protected, so it is invoked by reflection at a point 5 pixels into
        ' the column and 5 pixels from the top, inside the header row.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(xGrid,
            {New MouseEventArgs(MouseButtons.Left, 2, xGrid.GetColumnDisplayRectangle(yIndex, False).X + 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub WeighSlipsLandInTheOpenFarmAndAreSavedWithIt()
        ' A row is entered by hand first, so the imported rows are added after it; its slip number
        ' stays empty.
        xForm.ToolStripButton_Tab_Lagereingang_Neu.PerformClick()
        ' Decimal values use a comma: 30,5 minus 12 gives the net of 18,5 on the first line.
        Csv("wiege.csv", "Datum;Uhrzeit;WS-Nr;Brutto;Tara;Netto", "15.03.2024;08:15:00;101;30,5;12;18,5", "15.03.2024;09:20:00;102;31;12,5;18,5")
        xForm.ToolStripMenuItem_Import_Wiegedaten.PerformClick()
        Assert.Same(xForm.TabPage_Lagereingang, xForm.TabControl_Kontakt.SelectedTab)
        ' The hand-entered row comes first with "", then the two slips in file order.
        Assert.Equal({"", "101", "102"}, Column(xForm.DataGridView_Lagereingang, "lfdnr"))
        Assert.Equal("15.03.2024", xForm.DataGridView_Lagereingang.Rows(1).Cells("DataGridView_Lagereingang_datum").Value)

        Dim xSaved As String = Path.Combine(xDir, "hof.britelor")
        ' The save dialog receives this path through Answer.
        xFile = xSaved
        xForm.ToolStripSplitButton_Speichern_XML.PerformButtonClick()
        Dim xData As New DataSet()
        xData.ReadXml(xSaved)
        ' Rows are sorted by id so that their order matches the grid's.
        Dim xRows As DataRow() = xData.Tables("lagereingang").Select("", "id")
        Assert.Equal({"", "101", "102"}, xRows.Select(Function(r) r("lfdnr").ToString()).ToArray())
        ' The imported rows carry the farm keys of the row entered in the grid.
        For Each xKey As String In {"fkfarm", "id_bel"}
            Dim xColumn As String = xKey
            ' Each key must have exactly one distinct value over all rows, with an absent column
            ' counting as "", so imported rows and the hand-entered row share the farm keys.
            Assert.Single(xRows.Select(Function(r) If(r.Table.Columns.Contains(xColumn), r(xColumn).ToString(), "")).Distinct())
        Next
        ' The farm id in the file must be the one shown in the window header.
        Assert.Equal(xForm.TextBox_Header_Mandantennummer.Text, xData.Tables("mandant").Rows(0)("idfarm"))
    End Sub

    <Fact>
    Public Sub ContactsLandInTheirTab()
        ' A line with a trailing separator has one field more than the header.
        Csv("kontakt.csv", "Name;Vorname;Nachname;FunkNr;Ort", "Hof Meier;Hans;Meier;7;Au", "Hof Huber;Eva;Huber;8;Ried;")
        xForm.ToolStripButton_Kontakt_Import.PerformClick()
        ' The import switches the window to the contacts page.
        Assert.Same(xForm.TabPage_Lieferant_Mitarbeiter, xForm.TabControl_Kontakt.SelectedTab)
        Assert.Equal({"Hof Meier", "Hof Huber"}, Column(xForm.DataGridView_Kontakt, "bezeichnung"))
        ' The second line's trailing separator does not stop it from being imported, and its Ort
        ' is still read.
        Assert.Equal({"Au", "Ried"}, Column(xForm.DataGridView_Kontakt, "ort"))
    End Sub

    <Fact>
    Public Sub MachinesLandInTheirTab()
        ' Name maps to bezeichnung and notiz maps to anmerkung; the second line also ends in a
        ' separator.
        Csv("maschine.csv", "Name;leistung_kw;notiz", "Häcksler;500;neu", "Traktor;90;alt;")
        xForm.ToolStripMenuItem_ImportMaschinen.PerformClick()
        Assert.Same(xForm.TabPage_Maschinen, xForm.TabControl_Kontakt.SelectedTab)
        Assert.Equal({"Häcksler", "Traktor"}, Column(xForm.DataGridView_Maschinen, "bezeichnung"))
        Assert.Equal({"neu", "alt"}, Column(xForm.DataGridView_Maschinen, "anmerkung"))
    End Sub

    <Fact>
    Public Sub ColumnPickerTakesDeletesOrKeepsTheMeaning()
        ' Nummer is not a known column name, so its meaning has to be picked in the picker.
        Csv("wiege.csv", "Datum;Nummer", "15.03.2024;101")
        Dim xSteps As New List(Of String)
        ' Three answers for three openings of the picker, in order: take WS-Nr, leave without
        ' change, delete the assignment.
        xPicker.Enqueue(Sub(p)
                            p.DataGridView_nochoffen.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("key").Value) = "WS-Nr").Selected = True
                            p.ToolStripButton_AuswahlUebernehmen.PerformClick()
                        End Sub)
        xPicker.Enqueue(Sub(p) p.ToolStripButton_Exit.PerformClick())
        xPicker.Enqueue(Sub(p) p.ToolStripButton_Zuordnung_Loeschen.PerformClick())
        xOnImport = Sub(d)
                        For i As Integer = 1 To 3
                            DoubleClickHeader(d, 1)
                            ' After each double-click, records the header text, the keys assigned
                            ' so far, and whether the import may start.
                            xSteps.Add(d.DataGridView_Importdatei.Columns(1).HeaderCell.Value & "|" & String.Join(",", d.GetColKeys_ImportZuordnung.Keys) & "|" & d.ToolStripButton_ImportStarten.Enabled)
                        Next
                        ' The dialog is left without importing, so no row reaches the grid.
                        d.ToolStripButton_Exit.PerformClick()
                    End Sub
        xForm.ToolStripButton_Wiegeschein_Import.PerformClick()
        ' The first pick assigns lfdnr, leaving through Exit changes nothing, and deleting sets
        ' the header back to n.n. and disables the import again.
        Assert.Equal({"WS-Nr|datum,lfdnr|True", "WS-Nr|datum,lfdnr|True", "n.n.|datum|False"}, xSteps)
        Assert.Empty(Column(xForm.DataGridView_Lagereingang, "lfdnr"))
    End Sub

    <Fact>
    Public Sub SynonymsMapColumnsAndMissingRequiredColumnsBlockTheImport()
        ' Zeit, FunkNr and Wiegeschein are matched to known columns, Unbekannt matches nothing,
        ' and the file has no Datum column.
        Csv("wiege.csv", "Zeit;FunkNr;Unbekannt;Wiegeschein", "08:15:00;7;x;101")
        Dim xSeen As New List(Of String)
        xOnImport = Sub(d)
                        ' Records each assignment as key=column index; for example, lfdnr=3 is the
                        ' fourth column, Wiegeschein.
                        xSeen.AddRange(d.GetColKeys_ImportZuordnung.Select(Function(k) k.Key & "=" & k.Value))
                        xSeen.AddRange(d.DataGridView_Importdatei.Columns.Cast(Of DataGridViewColumn).Select(Function(c) CStr(c.HeaderCell.Value)))
                        xSeen.AddRange({d.ToolStripButton_ImportStarten.Enabled.ToString(), d.Label_fehlendeSpaltenzuordnung.Text, d.Label_DuplikateInformation.Text})
                        d.ToolStripButton_Exit.PerformClick()
                    End Sub
        xForm.ToolStripButton_Wiegeschein_Import.PerformClick()
        ' FunkNr becomes autokey at index 1; because datum stays unassigned the import remains
        ' disabled, and the labels name datum as missing and lfdnr as the column checked for
        ' duplicates.
        Assert.Equal({"autokey=1", "lfdnr=3", "uhrzeit=0", "Uhrzeit", "AutoKey", "n.n.", "WS-Nr", "False", " Noch nicht zugeordnete Spalten:  datum",
                      "Duplikate werden nicht importiert, abgeglichen werden folgende Spalten:  lfdnr"}, xSeen)
        Assert.Empty(Column(xForm.DataGridView_Lagereingang, "lfdnr"))
    End Sub

    <Fact>
    Public Sub DuplicatesOfTheSlipNumberAreSkipped()
        ' Slip 101 appears twice in the file, and the same file is imported twice.
        Csv("wiege.csv", "Datum;WS-Nr", "15.03.2024;101", "15.03.2024;102", "16.03.2024;101")
        xForm.ToolStripButton_Wiegeschein_Import.PerformClick()
        xForm.ToolStripButton_Wiegeschein_Import.PerformClick()
        Assert.Equal({"101", "102"}, Column(xForm.DataGridView_Lagereingang, "lfdnr"))
        ' On the first run 3 lines are read and 2 imported, with the repeated 101 skipped; on the
        ' second run all 3 are skipped as already present. Each message ends with a line break,
        ' which gives the empty entry after each one.
        Assert.Equal({"Es wurden insgesamt 3 Datensätze gelesen.", "Davon konnten 2 Datensätze importiert werden.", "Davon konnten 1 Datensätze nicht importiert werden, weil sie bereits vorhanden sind.", "",
                      "Es wurden insgesamt 3 Datensätze gelesen.", "Davon konnten 0 Datensätze importiert werden.", "Davon konnten 3 Datensätze nicht importiert werden, weil sie bereits vorhanden sind.", ""},
                     String.Join(vbCrLf, xWatcher.Messages).Split({vbCrLf}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub CancelAndEmptyFileAddNoRows()
        ' No file is chosen, so the file dialog is cancelled before the import dialog reads
        ' anything.
        xFile = Nothing
        xForm.ToolStripButton_Maschine_Import.PerformClick()
        Csv("leer.csv")
        ' The empty file is read, and the dialog is then left without importing.
        xOnImport = Sub(d) d.ToolStripButton_Exit.PerformClick()
        xForm.ToolStripButton_Maschine_Import.PerformClick()
        Assert.Equal(0, xForm.DataGridView_Maschinen.Rows.Count)
        ' Neither the cancel nor the empty file may produce a message box.
        Assert.Empty(xWatcher.Messages)
    End Sub

End Class
