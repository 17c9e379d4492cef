Imports System.IO
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Reports as a user runs them: the farm is opened through "Öffnen", "Berichte" opens the report
''' selection, the boxes are ticked and "Berichte laden" opens the report windows.
''' </summary>
Public Class ReportTests

    ' Huber (flat-rate farmer, 20 €/h) delivers maize with the chopper, Maier (regular VAT, bills
    ' the chopper) delivers wood without a vehicle. One machine use: 07:30-16:15, 100 -> 108.5 Mh,
    ' 50 l diesel at 1.20 €/l. VAT overrides: 20 % standard, 9.5 % average.
    Private Const Farm As String = "<LfLBEL><mandant><idfarm>Hof5</idfarm><id_bel>1</id_bel><date_bel>20260901</date_bel><name_bel>Ernte</name_bel><kontakt_firma>Hof Fünf</kontakt_firma><kontakt_ort>Dorf</kontakt_ort></mandant>" &
        "<kontakt><id>1</id><bezeichnung>Huber</bezeichnung><nachname>Huber</nachname><ist_pauschalierer>-1</ist_pauschalierer><stundensatz>20</stundensatz></kontakt>" &
        "<kontakt><id>2</id><bezeichnung>Maier</bezeichnung><nachname>Maier</nachname><ist_pauschalierer>0</ist_pauschalierer></kontakt>" &
        "<produkt><id>1</id><bezeichnung>Mais</bezeichnung><referenzpreis_fm>30</referenzpreis_fm><refererenz_tmanteil>30</refererenz_tmanteil><ust_beguenstigt>0</ust_beguenstigt></produkt>" &
        "<produkt><id>2</id><bezeichnung>Holz</bezeichnung><referenzpreis_fm>50</referenzpreis_fm><ust_beguenstigt>-1</ust_beguenstigt></produkt>" &
        "<maschine><id>1</id><bezeichnung>Häcksler</bezeichnung><stundensatz>100</stundensatz><fkrechnungssteller>2</fkrechnungssteller></maschine>" &
        "<lagereingang><id>1</id><datum>20260901</datum><brutto>30</brutto><tara>10</tara><netto>20</netto><tmanteil>33</tmanteil><fklieferant>1</fklieferant><fkfahrzeug>1</fkfahrzeug><fkprodukt>1</fkprodukt></lagereingang>" &
        "<lagereingang><id>2</id><datum>20260902</datum><netto>25</netto><tmanteil>27</tmanteil><fklieferant>1</fklieferant><fkfahrzeug>1</fkfahrzeug><fkprodukt>1</fkprodukt></lagereingang>" &
        "<lagereingang><id>3</id><datum>20260903</datum><netto>40</netto><fklieferant>2</fklieferant><fkprodukt>2</fkprodukt></lagereingang>" &
        "<maschineneinsatz><id>1</id><datum>20260901</datum><fkfahrzeug>1</fkfahrzeug><fkmitarbeiter>1</fkmitarbeiter><uhrzeit_start>07:30:00</uhrzeit_start><uhrzeit_ende>16:15:00</uhrzeit_ende><mh_beginn>100</mh_beginn><mh_ende>108,5</mh_ende><kraftstoffverbrauch>50</kraftstoffverbrauch><fkprodukt>1</fkprodukt></maschineneinsatz>" &
        "<ergaenzungsdaten><kg13001>1,20</kg13001><kg90001>20</kg90001><kg90002>9,5</kg90002></ergaenzungsdaten></LfLBEL>"

    ''' <summary>
    ''' Opens yFarm, lets yEdit change the main window, clicks "Berichte", ticks boxes with yTick,
    ''' clicks "Berichte laden", hands the report windows that opened and the messages to yCheck,
    ''' and closes everything.
    ''' </summary>
    Friend Shared Sub RunReports(ByVal yTick As Action(Of TorveTro_00011), ByVal yCheck As Action(Of List(Of Form), List(Of String)),
                                  Optional ByVal yFarm As String = Farm, Optional ByVal yEdit As Action(Of TorveTro_00001) = Nothing)
        ' Each run writes the farm to its own temp file, which is deleted in the Finally block.
        Dim xFile As String = Path.Combine(Path.GetTempPath(), "rt5_" & Guid.NewGuid().ToString("N") & ".britelor")
        File.WriteAllText(xFile, yFarm)
        ' Counts how often the report selection appeared. Exactly one appearance is required.
        Dim xSelections As Integer = 0
        ' The main window is the project's default instance, the same one the checks read
        ' GetDefault values from.
        Dim xMain As TorveTro_00001 = TorveTro.My.MyProject.Forms.TorveTro_00001
        Dim xForms As New List(Of Form)
        Try
            Using xWatcher As New DialogWatcher(Function(f)
                                                    Dim xSelect As TorveTro_00011 = TryCast(f, TorveTro_00011)
                                                    ' Any form that is not the selection is treated as
                                                    ' the file dialog for the Öffnen click and gets the
                                                    ' farm file.
                                                    If xSelect Is Nothing Then Return DialogWatcher.ChooseFile(f, xFile)
                                                    xSelections += 1
                                                    yTick(xSelect)
                                                    ' Reports are loaded before Exit is clicked, so the
                                                    ' report windows open while the selection is still
                                                    ' up.
                                                    xSelect.ToolStripButton_BerichteLaden.PerformClick()
                                                    xSelect.ToolStripButton_Exit.PerformClick()
                                                    Return True
                                                End Function)
                xMain.Show()
                xMain.ToolStripSplitButton_Laden_XML.PerformClick()
                If yEdit IsNot Nothing Then yEdit(xMain)
                ' The forms open before Berichte is clicked are kept, so only windows that opened
                ' during the click count as report windows.
                Dim xBefore As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
                xMain.ToolStripButton_Mandant_Berichte.PerformClick()
                ' Except compares forms by reference. The main window and any earlier form are
                ' left out.
                xForms = Application.OpenForms.Cast(Of Form).Except(xBefore).ToList()
                Assert.Equal(1, xSelections)
                yCheck(xForms, xWatcher.Messages)
            End Using
        Finally
            ' The Finally block closes the report windows and the main window even when an
            ' assertion fails. xForms is still empty if the failure came before the report windows
            ' were collected.
            For Each xForm As Form In xForms
                xForm.Close()
            Next
            xMain.Close()
            File.Delete(xFile)
        End Try
    End Sub

    Friend Shared Function Report(ByVal yForm As Form, ByVal yTable As String) As DataTable
        ' Each report window type is tried in turn. If returns the next choice when TryCast gives
        ' Nothing, so a TorveTro_00020 passes two Nothing results before matching. Any other form
        ' type makes the final CType throw.
        Dim xSet As DataSetReport = If(TryCast(yForm, TorveTro_00018)?.DataSetReport, If(TryCast(yForm, TorveTro_00030)?.DataSetReport,
                                    If(TryCast(yForm, TorveTro_00020)?.DataSetReport, CType(yForm, TorveTro_00021).DataSetReport)))
        ' Tables returns Nothing for a name the dataset does not hold.
        Return xSet.Tables(yTable)
    End Function

    ''' <summary>The rows the stand-in viewer shows on its tab for yTable.</summary>
    Private Shared Function Shown(ByVal yForm As Form, ByVal yTable As String) As Integer
        ' Find searches all child controls, and Single requires exactly one ReportViewer1.
        Dim xViewer As ReportViewer = yForm.Controls.Find("ReportViewer1", True).OfType(Of ReportViewer)().Single()
        ' The viewer has one tab per table, named DataSetReport_ plus the table name. The count is
        ' the row count of that tab's single grid.
        Return xViewer.Pages.TabPages.Cast(Of TabPage).Single(Function(p) p.Text = "DataSetReport_" & yTable).Controls.OfType(Of DataGridView)().Single().RowCount
    End Function

    Private Shared Function Row(ByVal yTable As DataTable, ByVal yFilter As String) As DataRow
        ' Select takes a DataTable filter expression, and Single fails on zero rows or on more
        ' than one.
        Return yTable.Select(yFilter).Single()
    End Function

    ''' <summary>Transport report and overview by product: Häcksler 8.5 Mh × 100 € + 50 l × yDiesel €/l.</summary>
    Private Shared Sub CheckTransport(ByVal yForms As List(Of Form), ByVal yDiesel As Double)
        Assert.Equal(2, yForms.Count)
        For Each xForm As Form In yForms
            Dim xTable As DataTable = Report(xForm, "DataTableReport24")
            Assert.Equal(2, xTable.Rows.Count)
            Assert.Equal(2, Shown(xForm, "DataTableReport24"))
            ' Mais with the Häcksler has deliveries 1 and 2: netto 20 + 25 = 45 over 2 weighings,
            ' giving an average load of 22.5.
            Dim xMais As DataRow = Row(xTable, "produkt='Mais' AND fahrzeug='Häcksler'")
            Assert.Equal(2, CInt(xMais("anzwiegungen")))
            Assert.Equal(45.0, CDbl(xMais("summasse")), 6)
            Assert.Equal(22.5, CDbl(xMais("avgnutzlast")), 6)
            ' The dry matter shares 33 and 27 average to 30.
            Assert.Equal(30.0, CDbl(xMais("avgtmanteil")), 6)
            ' The counter runs from 100 to 108,5, giving 8.5 machine hours. The cost is 8.5 × 100
            ' = 850 plus 50 l at the diesel price.
            Assert.Equal(8.5, CDbl(xMais("mh_tankliste")), 6)
            Assert.Equal(50.0, CDbl(xMais("literkraftstoff")), 6)
            Assert.Equal(850 + 50 * yDiesel, CDbl(xMais("euro")), 6)
            ' The latest Mais delivery is dated 20260902.
            Assert.Equal(New Date(2026, 9, 2), CDate(xMais("maxdate")))
            ' Delivery 3 has no vehicle, and its row shows fkfahrzeug as -1 with no cost.
            Dim xHolz As DataRow = Row(xTable, "produkt='Holz' AND fkfahrzeug='-1'")
            Assert.Equal(40.0, CDbl(xHolz("summasse")), 6)
            Assert.Equal(0.0, CDbl(xHolz("euro")), 6)
        Next
    End Sub

    <Fact>
    Public Sub TransportReportAndOverviewByProductSumWeighingsHoursAndCosts()
        RunReports(Sub(s)
                       s.CheckBox_Report_BEL_Transportbericht.Checked = True
                       s.CheckBox_Report_BEL_Uebersicht_Produkt.Checked = True
                   End Sub,
                   Sub(f, m)
                       Assert.Empty(m)
                       Assert.Single(f.OfType(Of TorveTro_00018))
                       Assert.Single(f.OfType(Of TorveTro_00030))
                       ' 1.2 is the diesel price given as kg13001 in the farm's ergaenzungsdaten.
                       CheckTransport(f, 1.2)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TransportReportsFallBackToTheDefaultDieselPrice()
        RunReports(Sub(s)
                       s.CheckBox_Report_BEL_Transportbericht.Checked = True
                       s.CheckBox_Report_BEL_Uebersicht_Produkt.Checked = True
                   End Sub,
                   Sub(f, m) CheckTransport(f, TorveTro.My.MyProject.Forms.TorveTro_00001.GetDefault_Preis_Dieselkraftstoff),
                   yEdit:=Sub(x) x.TextBox_Ergaenzungsdaten_DieselKraftstoff.Text = String.Empty)
    End Sub

    <Fact>
    Public Sub SupplierBillPricesByDryMatterWithVatAndPaymentTerms()
        ' The two due dates are compared by date only, after the selection's pickers have held
        ' them.
        Dim xDue1 As Date = New Date(2027, 1, 15), xDue2 As Date = New Date(2027, 4, 1)
        RunReports(Sub(s)
                       s.CheckBox_Report_BEL_Lieferantenabrechnung.Checked = True
                       s.TextBox_Abrechnung_Zahlungsziel1.Text = "70"
                       s.DateTimePicker_Abrechung_Zahlungsziel1.Value = xDue1
                       s.CheckBox_Abrechnung_Zahlungsziel2.Checked = True
                       s.TextBox_Abrechnung_Zahlungsziel2.Text = "30"
                       s.DateTimePicker_Abrechnung_Zahlungsziel2.Value = xDue2
                       ' A ticked term without a share is left out.
                       s.CheckBox_Abrechnung_Zahlungsziel3.Checked = True
                   End Sub,
                   Sub(f, m)
                       Assert.Empty(m)
                       Dim xBill As TorveTro_00020 = f.OfType(Of TorveTro_00020).Single()
                       Dim xTable As DataTable = Report(xBill, "DataTableReport33")
                       ' The bill shows two rows: Mais for Huber and Holz for Maier.
                       Assert.Equal(2, Shown(xBill, "DataTableReport33"))
                       ' Maize: 45 × 30 € (average dry matter 30 % = reference), flat-rate farmer 10.7 %.
                       Dim xMais As DataRow = Row(xTable, "produktobjekt='Mais'")
                       Assert.Equal("Huber", xMais("nachname"))
                       Assert.Equal(45.0, CDbl(xMais("sumfm")), 6)
                       Assert.Equal(30.0, CDbl(xMais("pos_preis")), 6)
                       ' 45 × 30 € = 1350 net.
                       Assert.Equal(1350.0, CDbl(xMais("pos_netto")), 6)
                       Assert.Equal(10.7, CDbl(xMais("mwstsatz")), 6)
                       ' 1350 × 1.107 = 1494.45.
                       Assert.Equal(1494.45, CDbl(xMais("pos_brutto")), 6)
                       Assert.Equal("Hof Fünf", xMais("em_firma"))
                       ' The farm file gives no customer number, so the field is an empty string.
                       Assert.Equal("", xMais("em_kundennummer_mr"))
                       ' Wood: no dry matter, so the reference price 50 €; VAT-favoured product 7 %.
                       Dim xHolz As DataRow = Row(xTable, "produktobjekt='Holz'")
                       ' 40 × 50 € = 2000 net. 7 % of that is 140.
                       Assert.Equal(2000.0, CDbl(xHolz("pos_netto")), 6)
                       Assert.Equal(140.0, CDbl(xHolz("pos_mwst")), 6)
                       Dim xTerms As DataRow = Report(xBill, "DataTableReport33_2").Rows.Cast(Of DataRow).Single()
                       Assert.Equal(xDue1.Date, CDate(xTerms("zahlungsziel1")).Date)
                       Assert.Equal(70.0, CDbl(xTerms("anteil1")))
                       Assert.Equal(xDue2.Date, CDate(xTerms("zahlungsziel2")).Date)
                       Assert.Equal(30.0, CDbl(xTerms("anteil2")))
                       ' The third term was ticked but given no share, so anteil3 stays DBNull.
                       Assert.True(xTerms.IsNull("anteil3"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ServiceProviderBillsForStaffAndMachinesUseHoursRatesAndVatOverrides()
        RunReports(Sub(s)
                       s.CheckBox_Abrechnung_Mitarbeiter.Checked = True
                       s.CheckBox_Abrechnung_Maschinen.Checked = True
                   End Sub,
                   Sub(f, m)
                       Assert.Empty(m)
                       Dim xBills As List(Of TorveTro_00021) = f.OfType(Of TorveTro_00021).ToList()
                       Assert.Equal(2, xBills.Count)
                       ' Staff: Huber 07:30-16:15 = 8.75 h × 20 €, flat-rate farmer, average rate overridden to 9.5 %.
                       Dim xStaff As DataRow = Report(xBills.Single(Function(b) b.myRessourcenTyp = TorveTro_00021.RessourcenTyp.Mitarbeiter), "DataTableReport45").Rows.Cast(Of DataRow).Single()
                       Assert.Equal("Huber", xStaff("ressource"))
                       ' 07:30 to 16:15 is 8.75 h. At 20 €/h that is 175 net.
                       Assert.Equal(8.75, CDbl(xStaff("pos_umfang")), 6)
                       Assert.Equal(175.0, CDbl(xStaff("pos_netto")), 6)
                       Assert.Equal(9.5, CDbl(xStaff("pos_ust_satz")), 6)
                       ' 175 × 1.095 = 191.625.
                       Assert.Equal(191.625, CDbl(xStaff("pos_brutto")), 6)
                       ' Machine: Häcksler 8.5 Mh × 100 €, billed by Maier at the standard rate overridden to 20 %.
                       Dim xMachineBill As TorveTro_00021 = xBills.Single(Function(b) b.myRessourcenTyp = TorveTro_00021.RessourcenTyp.Maschine)
                       Assert.Equal(1, Shown(xMachineBill, "DataTableReport45"))
                       Dim xMachine As DataRow = Report(xMachineBill, "DataTableReport45").Rows.Cast(Of DataRow).Single()
                       Assert.Equal("Häcksler", xMachine("ressource"))
                       Assert.Equal("Maier", xMachine("dl_nachname"))
                       ' 8.5 Mh × 100 € = 850 net. At 20 % that is 170 VAT.
                       Assert.Equal(850.0, CDbl(xMachine("pos_netto")), 6)
                       Assert.Equal(170.0, CDbl(xMachine("pos_mwst")), 6)
                       ' With no payment term entered in the selection, the first share is 100.
                       Assert.Equal(100.0, CDbl(Report(xMachineBill, "DataTableReport33_2").Rows(0)("anteil1")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AUseWithoutTimesOrACounterReadingIsLeftOutOfBillsAndTransportReports()
        RunReports(Sub(s)
                       s.CheckBox_Abrechnung_Mitarbeiter.Checked = True
                       s.CheckBox_Abrechnung_Maschinen.Checked = True
                       s.CheckBox_Report_BEL_Transportbericht.Checked = True
                       s.CheckBox_Report_BEL_Uebersicht_Produkt.Checked = True
                   End Sub,
                   Sub(f, m)
                       ' Uses 2 and 3 each lack times and one counter reading. Each bill therefore
                       ' still holds only the row from use 1.
                       Assert.Equal(2, f.OfType(Of TorveTro_00021).Count())
                       For Each xBill As Form In f.OfType(Of TorveTro_00021)
                           Assert.Equal(1, Report(xBill, "DataTableReport45").Rows.Count)
                       Next
                       ' Leaving out the two bill windows keeps just the two transport windows
                       ' CheckTransport expects, with unchanged numbers.
                       CheckTransport(f.Where(Function(x) TypeOf x IsNot TorveTro_00021).ToList(), 1.2)
                   End Sub,
                   yFarm:=Farm.Replace("<ergaenzungsdaten>", "<maschineneinsatz><id>2</id><fkfahrzeug>1</fkfahrzeug><fkmitarbeiter>1</fkmitarbeiter><mh_ende>120</mh_ende><fkprodukt>1</fkprodukt></maschineneinsatz>" &
                                       "<maschineneinsatz><id>3</id><fkfahrzeug>1</fkfahrzeug><fkmitarbeiter>1</fkmitarbeiter><mh_beginn>130</mh_beginn><fkprodukt>1</fkprodukt></maschineneinsatz><ergaenzungsdaten>"))
    End Sub

    <Fact>
    Public Sub ServiceBillOfACommercialFarmUsesTheStandardRateAndItsDefaultWithoutOverride()
        ' Only the staff bill is ticked, so f.Single() is that window.
        RunReports(Sub(s) s.CheckBox_Abrechnung_Mitarbeiter.Checked = True,
                   Sub(f, m)
                       Dim xStaff As DataRow = Report(f.Single(), "DataTableReport45").Rows.Cast(Of DataRow).Single()
                       ' Huber is a flat-rate farmer in the file, but with the commercial box
                       ' ticked and the override cleared, the standard rate's default applies.
                       Assert.Equal(TorveTro.My.MyProject.Forms.TorveTro_00001.GetDefault_USt_900001_regelsteuersatz, CDbl(xStaff("pos_ust_satz")), 6)
                       Assert.Equal("Regelbesteuerung nach UStG", xStaff("pos_ust_anmerkung"))
                   End Sub,
                   yEdit:=Sub(x)
                              x.CheckBox_Gewerbebetrieb.Checked = True
                              x.TextBox_90001.Text = String.Empty
                          End Sub)
    End Sub

    <Fact>
    Public Sub ReportsOfAFarmWithoutDeliveriesOrMachineUseAreEmpty()
        RunReports(Sub(s)
                       s.CheckBox_Report_BEL_Transportbericht.Checked = True
                       s.CheckBox_Report_BEL_Uebersicht_Produkt.Checked = True
                       s.CheckBox_Report_BEL_Lieferantenabrechnung.Checked = True
                       s.CheckBox_Abrechnung_Mitarbeiter.Checked = True
                       s.CheckBox_Abrechnung_Maschinen.Checked = True
                   End Sub,
                   Sub(f, m)
                       Assert.Empty(m)
                       Assert.Equal(5, f.Count)
                       For Each xForm As Form In f
                           ' Report is called for every window and every name, so each of the five
                           ' datasets must hold all three tables, and each must be empty.
                           For Each xName As String In {"DataTableReport24", "DataTableReport33", "DataTableReport45"}
                               Assert.Equal(0, Report(xForm, xName).Rows.Count)
                           Next
                       Next
                       Assert.Equal(0, Shown(f.OfType(Of TorveTro_00018).Single(), "DataTableReport24"))
                       ' Without deliveries, the supplier bill's first payment share is still 100.
                       Assert.Equal(100.0, CDbl(Report(f.OfType(Of TorveTro_00020).Single(), "DataTableReport33_2").Rows(0)("anteil1")))
                   End Sub,
                   yFarm:=Farm.Substring(0, Farm.IndexOf("<lagereingang>")) & "</LfLBEL>")
    End Sub

    <Fact>
    Public Sub ProtocolTemplatesAreFoundBesideTheProgram()
        RunReports(Sub(s)
                       s.CheckBox_Report_Vorlage_Maschine.Checked = True
                       s.CheckBox_Report_Vorlage_Tankliste.Checked = True
                       s.CheckBox_Report_Vorlage_Wiegeprotokoll.Checked = True
                   End Sub,
                   Sub(f, m)
                       ' Templates open no report window, so f must be empty.
                       Assert.Empty(f)
                       Assert.DoesNotContain(m, Function(x) x.Contains("nicht auf Ihrem System gefunden"))
                       For Each xName As String In {"TorveTro_MaschinenProtokoll.pdf", "TorveTro_TankProtokoll.pdf", "TorveTro_WiegeProtokoll.pdf"}
                           ' Each template file in the Vorlagen folder beside the program must
                           ' begin with the PDF 1.4 header.
                           Assert.StartsWith("%PDF-1.4", File.ReadAllText(Path.Combine(Application.StartupPath, "Vorlagen", xName)))
                       Next
                   End Sub)
    End Sub

End Class
