Imports System.IO

''' <summary>
''' Choice-list and tick-box cells of the grids, chosen and ticked as a user does: the value kept is
''' the list entry's id and the column's "-1"/"0", what shows is the name and the tick.
''' </summary>
Public Class GridTests

    ''' <summary>Clicks the middle of the cell with the left mouse button.</summary>
    Private Shared Sub ClickCell(ByVal yCell As DataGridViewCell)
        ' Goes through the grid's own protected mouse handlers, via MainWindowTests.Raise, in the
        ' order down, up, click, which is the order a real left click produces.
        Dim xGrid As DataGridView = yCell.DataGridView
        ' A cell that is not displayed has an empty display rectangle, so callers select the
        ' grid's tab before clicking.
        Dim xBounds As Drawing.Rectangle = xGrid.GetCellDisplayRectangle(yCell.ColumnIndex, yCell.RowIndex, False)
        ' The point is the cell's centre by integer division: bounds at X 100 with width 51 give x
        ' = 100 + 51 \ 2 = 125.
        Dim xArgs As New MouseEventArgs(MouseButtons.Left, 1, xBounds.X + xBounds.Width \ 2, xBounds.Y + xBounds.Height \ 2, 0)
        For Each xOn As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            MainWindowTests.Raise(xGrid, xOn, xArgs)
        Next
        ' Commits the edit that the click started, so the cell's stored value is updated before
        ' the caller reads it.
        xGrid.EndEdit()
    End Sub

    ''' <summary>Chooses the entry shown as yName in the cell's drop-down list.</summary>
    Private Shared Sub Choose(ByVal yGrid As DataGridView, ByVal yKey As String, ByVal yName As String)
        ' Cell names are the grid's name, an underscore and the column key, for example
        ' DataGridView_Lagereingang_fklieferant; only the first row is ever chosen in.
        yGrid.CurrentCell = yGrid.Rows(0).Cells(yGrid.Name & "_" & yKey)
        ' Starting the edit creates the editing control, and the cast below expects a drop-down
        ' column whose editor is a ComboBox.
        yGrid.BeginEdit(True)
        Dim xList As ComboBox = CType(yGrid.EditingControl, ComboBox)
        ' The shown name must match exactly; if no entry matches, FindStringExact returns -1 and
        ' the selection is cleared instead of failing.
        xList.SelectedIndex = xList.FindStringExact(yName)
        ' Ending the edit writes the chosen entry back to the cell, where its id and not its name
        ' is kept.
        yGrid.EndEdit()
    End Sub

    ''' <summary>
    ''' Enters two contacts, two machines and two products, chooses the second of each in a weigh
    ''' slip, and follows that choice through the saved file, a report and the reopened window.
    ''' </summary>
    <Fact>
    Public Sub ChosenListEntriesAreSavedAsIdsShownAsNamesAndReachTheTransportReport()
        Dim xForm As TorveTro_00001 = MainWindowTests.StartWithNewMeasure()
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Kontakt_Neu, xForm.DataGridView_Kontakt, "bezeichnung", "Hof Huber")
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Kontakt_Neu, xForm.DataGridView_Kontakt, "bezeichnung", "Hof Maier")
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Maschinen_Neu, xForm.DataGridView_Maschinen, "bezeichnung", "Traktor T1", "stundensatz", "50")
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Maschinen_Neu, xForm.DataGridView_Maschinen, "bezeichnung", "Traktor T2", "stundensatz", "60")
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Produkt_Neu, xForm.DataGridView_Produkt, "bezeichnung", "Mais")
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Produkt_Neu, xForm.DataGridView_Produkt, "bezeichnung", "Gras")
        ' Leaving each master-data page is raised by hand, as a user moving to another tab would,
        ' before the weigh slip's drop-down cells are used.
        For Each xPage As TabPage In {xForm.TabPage_Lieferant_Mitarbeiter, xForm.TabPage_Maschinen, xForm.TabPage_Produkte}
            MainWindowTests.Raise(xPage, "OnLeave", EventArgs.Empty)
        Next
        Dim xSlips As DataGridView = xForm.DataGridView_Lagereingang
        ' The slip grid's tab is selected so that its cells are displayed and can be edited.
        xForm.TabControl_Kontakt.SelectedTab = xForm.TabPage_Lagereingang
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Lagereingang_Neu, xSlips, "datum", "01.09.2015", "netto", "20")
        Choose(xSlips, "fklieferant", "Hof Maier")
        Choose(xSlips, "fkfahrzeug", "Traktor T2")
        Choose(xSlips, "fkprodukt", "Gras")
        ' The window is closed after saving, so the assertions that follow read only the written
        ' file.
        Dim xFile As String = MainWindowTests.TempFile(".britelor")
        MainWindowTests.SaveAs(xForm, xFile)
        xForm.Close()
        Dim xSaved As XElement = XDocument.Load(xFile).Root.Element("lagereingang")
        ' Each chosen entry was the second row entered in its own grid, so each foreign key is
        ' expected to hold id 2 rather than a name.
        Assert.Equal({"2", "2", "2"}, {xSaved.Element("fklieferant").Value, xSaved.Element("fkfahrzeug").Value, xSaved.Element("fkprodukt").Value})

        ' The first delegate ticks only the transport report, and the second receives the produced
        ' report files and checks them.
        ReportTests.RunReports(Sub(s) s.CheckBox_Report_BEL_Transportbericht.Checked = True,
                               Sub(f, m)
                                   ' Exactly one report file and exactly one row in its
                                   ' DataTableReport24 are expected, since only one slip was
                                   ' entered.
                                   Dim xRow As DataRow = ReportTests.Report(f.Single(), "DataTableReport24").Rows.Cast(Of DataRow).Single()
                                   ' The report shows names where the file holds ids, and the
                                   ' summed mass equals the single slip's net of 20.
                                   Assert.Equal({"Gras", "Traktor T2", "20"}, {xRow("produkt"), xRow("fahrzeug"), xRow("summasse")}.Select(Function(v) Convert.ToString(v)))
                               End Sub,
                               File.ReadAllText(xFile),
                               Sub(xOpened)
                                   ' This delegate gets the window that opened the saved text, so
                                   ' the grid here was filled from the file.
                                   Dim xOpenedSlips As DataGridView = xOpened.DataGridView_Lagereingang
                                   ' FormattedValue is what the cell shows, so the ids read back
                                   ' from the file must come out as the entries' names.
                                   Assert.Equal({"Hof Maier", "Traktor T2", "Gras"}, {"fklieferant", "fkfahrzeug", "fkprodukt"}.Select(Function(k) Convert.ToString(xOpenedSlips.Rows(0).Cells(xOpenedSlips.Name & "_" & k).FormattedValue)))
                                   ' An edit left without a choice keeps the entry.
                                   xOpenedSlips.CurrentCell = xOpenedSlips.Rows(0).Cells("DataGridView_Lagereingang_fklieferant")
                                   xOpenedSlips.BeginEdit(True)
                                   xOpenedSlips.EndEdit()
                                   ' MainWindowTests.Cell reads the stored value, which must still
                                   ' be the id 2 and not the shown name or an empty value.
                                   Assert.Equal("2", MainWindowTests.Cell(xOpenedSlips, 0, "fklieferant"))
                               End Sub)
    End Sub

    ''' <summary>The pixels of the cell as the grid draws it.</summary>
    Private Shared Function Drawn(ByVal yCell As DataGridViewCell) As String
        ' Renders the whole grid into a bitmap and reads back the cell's pixels, so a tick can be
        ' compared by its appearance without reading the cell's value.
        Dim xGrid As DataGridView = yCell.DataGridView
        Using xImage As New Drawing.Bitmap(xGrid.Width, xGrid.Height)
            ' DrawToBitmap paints the grid as it is currently laid out, so the grid must be
            ' displayed with the cell in view.
            xGrid.DrawToBitmap(xImage, New Drawing.Rectangle(0, 0, xGrid.Width, xGrid.Height))
            Dim xBounds As Drawing.Rectangle = xGrid.GetCellDisplayRectangle(yCell.ColumnIndex, yCell.RowIndex, False)
            Dim xPixels As New Text.StringBuilder()
            ' Skips the one-pixel frame on every side: a cell 20 pixels wide gives x from Left+1
            ' to Left+18, which is 18 columns.
            For x As Integer = xBounds.Left + 1 To xBounds.Right - 2
                For y As Integer = xBounds.Top + 1 To xBounds.Bottom - 2
                    ' Pixels are written column by column as ARGB integers separated by spaces, so
                    ' two strings are equal only if every inner pixel matches.
                    xPixels.Append(xImage.GetPixel(x, y).ToArgb()).Append(" ")
                Next
            Next
            Return xPixels.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Ticks the first of two contacts, then checks the stored "-1", the saved values, the drawn
    ''' tick after reopening, and the untick.
    ''' </summary>
    <Fact>
    Public Sub ATickIsSavedAsMinusOneAndShowsTickedAfterOpening()
        Dim xForm As TorveTro_00001 = MainWindowTests.StartWithNewMeasure()
        xForm.TabControl_Kontakt.SelectedTab = xForm.TabPage_Lieferant_Mitarbeiter
        Dim xContacts As DataGridView = xForm.DataGridView_Kontakt
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Kontakt_Neu, xContacts, "bezeichnung", "Hof Huber")
        MainWindowTests.NewRow(xForm.ToolStripButton_Tab_Kontakt_Neu, xContacts, "bezeichnung", "Hof Maier")
        ' The picture of the cell, taken before any click, is the reference for an unticked box.
        Dim xUnticked As String = Drawn(xContacts.Rows(0).Cells("DataGridView_Kontakt_vorauswahl"))
        ClickCell(xContacts.Rows(0).Cells("DataGridView_Kontakt_vorauswahl"))
        ' A click that ticks the box stores "-1" in the column.
        Assert.Equal("-1", MainWindowTests.Cell(xContacts, 0, "vorauswahl"))
        Dim xFile As String = MainWindowTests.TempFile(".britelor")
        MainWindowTests.SaveAs(xForm, xFile)
        xForm.Close()
        ' Contacts are saved in grid order, so the ticked first row gives "-1" and the untouched
        ' second row gives "0".
        Assert.Equal({"-1", "0"}, XDocument.Load(xFile).Root.Elements("kontakt").Select(Function(k) k.Element("vorauswahl").Value))

        Dim xOpened As TorveTro_00001 = MainWindowTests.Open(xFile)
        xOpened.TabControl_Kontakt.SelectedTab = xOpened.TabPage_Lieferant_Mitarbeiter
        Dim xOpenedContacts As DataGridView = xOpened.DataGridView_Kontakt
        ' After opening, the first row must be drawn differently from the unticked reference,
        ' while the second row must match it.
        Assert.NotEqual(xUnticked, Drawn(xOpenedContacts.Rows(0).Cells("DataGridView_Kontakt_vorauswahl")))
        Assert.Equal(xUnticked, Drawn(xOpenedContacts.Rows(1).Cells("DataGridView_Kontakt_vorauswahl")))
        ' A second click on a ticked box unticks it and stores "0".
        ClickCell(xOpenedContacts.Rows(0).Cells("DataGridView_Kontakt_vorauswahl"))
        Assert.Equal("0", MainWindowTests.Cell(xOpenedContacts, 0, "vorauswahl"))
        xOpened.Close()
    End Sub

    ''' <summary>
    ''' Switches on the produkt member in the coding dialog and checks the key preview and that the
    ''' saved file marks it active, then checks that a note added in the file survives another save
    ''' of the key definition.
    ''' </summary>
    <Fact>
    Public Sub ACodingMemberSwitchedOnShowsInTheKeyAndIsSavedActive()
        Dim xForm As TorveTro_00001 = MainWindowTests.StartWithNewMeasure()
        Dim xKeyShown As String = Nothing
        ' The watcher calls this for each form it sees; returning False leaves every form other
        ' than TorveTro_00025 to the watcher.
        Using xWatcher As New DialogWatcher(Function(f)
                                                Dim xCodierung As TorveTro_00025 = TryCast(f, TorveTro_00025)
                                                If xCodierung Is Nothing Then Return False
                                                Dim xGrid As DataGridView = xCodierung.DataGridView_Codierung
                                                ' Picks the row by its valuemember, which must occur
                                                ' exactly once, and ticks its aktiv cell with a
                                                ' simulated click.
                                                ClickCell(xGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("valuemember").Value) = "produkt").Cells("aktiv"))
                                                ' A hidden text box contributes "-", so the expected
                                                ' "PP" requires both boxes to be visible and each to
                                                ' show "P".
                                                xKeyShown = String.Concat({xCodierung.TextBox5, xCodierung.TextBox6}.Select(Function(t) If(t.Visible, t.Text, "-")))
                                                ' The key is saved before the dialog is left through
                                                ' its exit button.
                                                xCodierung.ToolStripButton_SchluesselSpeichern.PerformClick()
                                                xCodierung.ToolStripButton_Exit.PerformClick()
                                                Return True
                                            End Function)
            ' The menu click opens the dialog while the watcher is still live inside the Using
            ' block.
            xForm.ToolStripMenuItem_Codierung_Definition.PerformClick()
        End Using
        Assert.Equal("PP", xKeyShown)
        Dim xFile As String = MainWindowTests.TempFile(".britelor")
        MainWindowTests.SaveAs(xForm, xFile)
        xForm.Close()
        ' The saved definition of produkt must hold "-1" in aktiv, the same tick value that the
        ' grids' other tick columns store.
        Assert.Equal("-1", XDocument.Load(xFile).Root.Elements("WiegenFunkAutoKeyDefinition").Single(Function(d) d.Element("valuemember").Value = "produkt").Element("aktiv").Value)
        ' A member's note is kept when the key definition is saved again.
        Dim xSavedKeys As XDocument = XDocument.Load(xFile)
        ' SetElementValue creates the anmerkung element if it is missing, so the note is in the
        ' file whatever that element held before.
        xSavedKeys.Root.Elements("WiegenFunkAutoKeyDefinition").Single(Function(d) d.Element("valuemember").Value = "produkt").SetElementValue("anmerkung", "Notiz")
        xSavedKeys.Save(xFile)
        Dim xOpened As TorveTro_00001 = MainWindowTests.Open(xFile)
        Using xWatcher As New DialogWatcher(Function(f)
                                                Dim xCodierung As TorveTro_00025 = TryCast(f, TorveTro_00025)
                                                If xCodierung Is Nothing Then Return False
                                                ' The dialog is saved unchanged, so its definition
                                                ' is written back over the one that was read from
                                                ' the file.
                                                xCodierung.ToolStripButton_SchluesselSpeichern.PerformClick()
                                                xCodierung.ToolStripButton_Exit.PerformClick()
                                                Return True
                                            End Function)
            xOpened.ToolStripMenuItem_Codierung_Definition.PerformClick()
        End Using
        ' Saving under the same path overwrites the hand-edited file, so the final load sees only
        ' what the program wrote.
        MainWindowTests.SaveAs(xOpened, xFile)
        xOpened.Close()
        Assert.Equal("Notiz", XDocument.Load(xFile).Root.Elements("WiegenFunkAutoKeyDefinition").Single(Function(d) d.Element("valuemember").Value = "produkt").Element("anmerkung").Value)
    End Sub

End Class
