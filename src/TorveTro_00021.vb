Imports TorveTro.myData

Friend Class TorveTro_00021


    ''' <summary>
    ''' Stores the data sets, the payment-terms list and the VAT setup for use in Load. Rates are
    ''' percentages. An exception here shows a message box and the form is still constructed.
    ''' </summary>
    Friend Sub New(ByVal yFarmId As String, _
                ByRef yDS_data As DataSet, ByRef yDS_list As DataSet, ByRef SqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl, ByVal myBeraterKey As String, ByRef ySL_Zahlungsziele As SortedList(Of String, DateTime), ByVal yAnzuzeigenderRessourcenTyp As String, ByVal yUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean, ByVal yUSt_900001_regelsteuersatz As Double, ByVal yUSt_900002_durchschnittssteuersatz As Double, ByVal yUSt_900003_ermaessigtersteuersatz As Double, ByVal yUSt_900004_forstguetersteuersatz As Double)

        MyBase.New()

        Try
            ' The DataSet, parameter-collection and SortedList arguments are reference types. The
            ' fields therefore hold references to the caller's objects, not copies, and Load reads
            ' whatever rows those objects contain when it runs. ByRef changes nothing here,
            ' because no parameter is reassigned inside the constructor.
            xFarmId = yFarmId
            xDS_Data = yDS_data
            xDS_List = yDS_list
            xSqlParamColl = SqlParamColl
            xBeraterKey = myBeraterKey
            ' May be Nothing. Load checks this before reading any payment term, and with Nothing
            ' only the default first term (today, share 100) reaches the payment row.
            xSL_Zahlungsziele = ySL_Zahlungsziele
            ' Anything other than the two known type strings, including an empty string, falls
            ' back to machines.
            If yAnzuzeigenderRessourcenTyp = RessourcenTyp.Maschine Or yAnzuzeigenderRessourcenTyp = RessourcenTyp.Mitarbeiter Then
                ' The stored string is later compared by value in three Select Case blocks in
                ' Load. It picks the resource list, the usage-table column that links usage
                ' records to a resource, and the rule for computing hours.
                xRessourcenTyp = yAnzuzeigenderRessourcenTyp
            Else
                ' Example: passing "bel_resflusstyp_x" stores the machine type. Load then lists
                ' machines, matches usage records on fkfahrzeug and takes hours from the
                ' operating-hour counter readings.
                xRessourcenTyp = RessourcenTyp.Maschine
            End If
            ' The flag and the four rates are plain values. Load reads them back through the
            ' GetUSt_ properties as starting values, and they overwrite the defaults on the field
            ' declarations on every construction that gets this far.
            xUSt_Rechnungsersteller_Ist_Gewerbebetrieb = yUSt_Rechnungsersteller_Ist_Gewerbebetrieb
            xUSt_900001_regelsteuersatz = yUSt_900001_regelsteuersatz
            xUSt_900002_durchschnittssteuersatz = yUSt_900002_durchschnittssteuersatz
            xUSt_900003_ermaessigtersteuersatz = yUSt_900003_ermaessigtersteuersatz
            xUSt_900004_forstguetersteuersatz = yUSt_900004_forstguetersteuersatz

            'InitializeComponent() : Der Aufruf ist für den Windows Form-Designer erforderlich.
            InitializeComponent()

        Catch ex As Exception

            ' The exception is swallowed, so the caller still receives the form object even when
            ' InitializeComponent failed part-way. Any later error in Load is then reported by
            ' Load's own Catch.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Sub

    ''' <summary>
    ''' Value from the constructor. Load may use an override from ergaenzungsdaten without changing
    ''' this property.
    ''' </summary>
    Friend ReadOnly Property GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb() As Boolean
        Get
            Return xUSt_Rechnungsersteller_Ist_Gewerbebetrieb
        End Get
    End Property
    ''' <summary>
    ''' Constructor value in percent, 19.0 by field default. Load copies it into a local variable,
    ''' may replace that copy from column kg90001 of ergaenzungsdaten, and never writes this field.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900001_regelsteuersatz() As Double
        Get
            Return xUSt_900001_regelsteuersatz
        End Get
    End Property
    ''' <summary>
    ''' Constructor value in percent, 10.7 by field default. Load may replace its local copy from
    ''' column kg90002. Non-commercial billing parties with a flat-rated provider are taxed with it.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900002_durchschnittssteuersatz() As Double
        Get
            Return xUSt_900002_durchschnittssteuersatz
        End Get
    End Property
    ''' <summary>
    ''' Constructor value in percent, 7.0 by field default. Load may replace its local copy from
    ''' column kg90003.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900003_ermaessigtersteuersatz() As Double
        Get
            Return xUSt_900003_ermaessigtersteuersatz
        End Get
    End Property
    ''' <summary>
    ''' Constructor value in percent, 5.0 by field default. Load may replace its local copy from
    ''' column kg90004.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900004_forstguetersteuersatz() As Double
        Get
            Return xUSt_900004_forstguetersteuersatz
        End Get
    End Property
    ''' <summary>
    ''' After construction this is one of the two RessourcenTyp strings. Load's Case Else branches
    ''' run only when the value matches neither string at the time Load runs.
    ''' </summary>
    Friend ReadOnly Property myRessourcenTyp() As String
        Get
            Return xRessourcenTyp
        End Get
    End Property

    ''' <summary>
    ''' Returns the same DataSet reference that the constructor stored.
    ''' </summary>
    Private ReadOnly Property myDS_Data() As DataSet
        Get
            Return xDS_Data
        End Get
    End Property
    Private ReadOnly Property myDS_List() As DataSet
        Get
            Return xDS_List
        End Get
    End Property
    ''' <summary>
    ''' May return Nothing when the caller passed Nothing. Load tests for that before it enumerates
    ''' the keys.
    ''' </summary>
    Private ReadOnly Property mySL_Zahlungsziele() As SortedList(Of String, DateTime)
        Get
            Return xSL_Zahlungsziele
        End Get
    End Property
    Friend ReadOnly Property mySqlParamColl() As TorveTro.TalviRio_SQL.SqlParamColl
        Get
            Return xSqlParamColl
        End Get
    End Property

    ''' <summary>
    ''' Load writes this value unchanged into column bga of every position row.
    ''' </summary>
    Friend ReadOnly Property myFarmId() As String
        Get
            Return xFarmId
        End Get
    End Property


    ''' <summary>
    ''' The type is identified by these exact strings. The constructor argument and the Select Case
    ''' branches compare against them by value.
    ''' </summary>
    Friend Class RessourcenTyp
        ''' <summary>
        ''' These are Shared fields, not constants. Every type comparison in this class reads them
        ''' by value: the constructor check and the Select Case blocks in Load.
        ''' </summary>
        Friend Shared Mitarbeiter As String = "bel_resflusstyp_mitarbeiter"
        Friend Shared Maschine As String = "bel_resflusstyp_maschine"
    End Class

    ''' <summary>
    ''' Sets DialogResult to OK before closing, so a caller using ShowDialog sees OK.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try

            ' When the form was shown with ShowDialog, setting DialogResult already hides it and
            ' returns OK to the caller. For a form opened with Show, only the Close call below
            ' closes it.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        Catch ex As Exception

            ' Any exception is only shown. The form may then stay open.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Sub

    ''' <summary>
    ''' Removes the handler attached in Load when the form is disposed.
    ''' </summary>
    Private Sub TorveTro_00021_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try

            ' Detaches the delegate that Load attached with AddHandler. RemoveHandler for a
            ' delegate that is not attached has no effect, so disposing a form whose Load never
            ' ran does not throw here.
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Sub

    ''' <summary>
    ''' Builds both report tables from the data sets passed to the constructor, then refreshes the
    ''' viewer. Every failure ends in the Catch message box.
    ''' </summary>
    Private Sub TorveTro_00021_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The delegate is attached on each Load run. The matching RemoveHandler is in the
            ' Disposed handler.
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            ' Liste mit bekannten (existierenden) IDs der Lookup-Werte
            ' Der Index der Items ist und bleibt die ID !!
            ' IDs der existierenden Maschinen oder Mitarbeiter
            ' Der Mitarbeiter als Key ist und bleibt der Kontact-ID !!
            '
            ' ID Ressource; ID Rechnungssteller(optional)
            Dim xProduktId_Ressource_maschine As New SortedList(Of String, String)
            ' Maps a machine id to its fkrechnungssteller contact id. Only machines with a
            ' non-null fkrechnungssteller get an entry. It is filled only on a machine's first
            ' occurrence, so Add never meets a duplicate key.
            Dim xProduktId_Rechnungssteller_maschine As New SortedList(Of String, String)
            ' ID Ressource Mitarbeiter
            Dim xProduktId_Ressource_kontakt As New SortedList(Of String, String)
            ' IDs der verwendeten Produkte
            Dim xProduktId_Produkt As New SortedList(Of String, String)

            ' Written into fkbga for every position. It is reset for each resource-product pair
            ' and not incremented, so each row carries 0.
            Dim countAlleObjekte As Integer = 0
            ' Holds only the column name fkrechnungssteller, and only while machine rows are read.
            Dim xR_Name As String = String.Empty

            ' lookupName and masterDT are shared by the three lookup blocks below. Each block
            ' reassigns them before use, so no block reads another block's table.
            Dim lookupName As String
            Dim masterDT As DataTable

            ' Counts rows dropped because their id was already present, summed over all three
            ' lookup tables.
            Dim skippedCount As Integer = 0

            ' Maschinen
            lookupName = "maschine"
            ' The same loop body fills a different list for each lookup table, because this alias
            ' is reassigned before each block.
            Dim xLkUpList As SortedList(Of String, String) = xProduktId_Ressource_maschine
            ' A missing maschine table leaves the machine list empty. The required-table checks
            ' further down end Load anyway when this table is absent.
            If xDS_Data.Tables.Contains(lookupName) Then

                masterDT = xDS_Data.Tables(lookupName)

                ' A row is listed only if both id and bezeichnung are non-null. For duplicate ids
                ' the first row wins and later ones are counted in skippedCount.
                If masterDT.Columns.Contains("id") And _
                     masterDT.Columns.Contains("bezeichnung") Then

                    ' Select() without a filter returns every row of the table, so "first row
                    ' wins" refers to the order in which Select returns them.
                    For Each xDataRow As DataRow In masterDT.Select

                        ' Kriterien um in die Liste aufgenommen zu werden
                        If xDataRow.IsNull("id") = False And _
                          xDataRow.IsNull("bezeichnung") = False Then

                            ' Eindeutigkeit der Ids
                            If xLkUpList.ContainsKey(xDataRow("id").ToString) = False Then
                                ' Adds an element with the specified key and value into the SortedList.
                                xLkUpList.Add(xDataRow("id").ToString, xDataRow("bezeichnung").ToString)

                                ' Rechnungssteller
                                xR_Name = "fkrechnungssteller"
                                ' The column test is repeated for each new machine id, but its
                                ' result is the same for the whole table. Without the column no
                                ' machine gets a billing contact, and the provider fields of every
                                ' machine position stay empty.
                                If masterDT.Columns.Contains(xR_Name) Then
                                    If xDataRow.IsNull(xR_Name) = False Then

                                        ' Id Ressource gibt Id des Rechnungsstellers

                                        xProduktId_Rechnungssteller_maschine.Add(xDataRow("id").ToString, xDataRow(xR_Name).ToString)

                                    End If
                                End If

                            Else
                                ' Counts only rows whose id duplicates an earlier listed row. Rows
                                ' with a null id or bezeichnung are left out without being
                                ' counted.
                                skippedCount += 1
                            End If

                        End If

                    Next

                End If
            End If

            ' Produkte
            lookupName = "produkt"
            ' This product list drives the inner loop of the position build. Its keys are compared
            ' as strings, so ids sort as text: "10" comes before "2", and position rows for a
            ' resource are added in that order.
            xLkUpList = xProduktId_Produkt
            If xDS_Data.Tables.Contains(lookupName) Then

                masterDT = xDS_Data.Tables(lookupName)

                ' A product row without a bezeichnung never enters the list, so its usage records
                ' are never billed, even when they exist.
                If masterDT.Columns.Contains("id") And _
                     masterDT.Columns.Contains("bezeichnung") Then

                    For Each xDataRow As DataRow In masterDT.Select

                        ' Kriterien um in die Liste aufgenommen zu werden
                        If xDataRow.IsNull("id") = False And _
                          xDataRow.IsNull("bezeichnung") = False Then

                            ' Eindeutigkeit der Ids
                            If xLkUpList.ContainsKey(xDataRow("id").ToString) = False Then
                                ' Adds an element with the specified key and value into the SortedList.
                                xLkUpList.Add(xDataRow("id").ToString, xDataRow("bezeichnung").ToString)
                            Else
                                skippedCount += 1
                            End If

                        End If

                    Next

                End If
            End If

            ' Mitarbeiter
            lookupName = "kontakt"
            ' When employees are shown, this list is the resource list. Every contact with an id
            ' and a bezeichnung is tried as an employee, and only those with matching usage
            ' records produce rows.
            xLkUpList = xProduktId_Ressource_kontakt
            If xDS_Data.Tables.Contains(lookupName) Then

                masterDT = xDS_Data.Tables(lookupName)

                If masterDT.Columns.Contains("id") And _
                     masterDT.Columns.Contains("bezeichnung") Then

                    For Each xDataRow As DataRow In masterDT.Select

                        ' Kriterien um in die Liste aufgenommen zu werden
                        If xDataRow.IsNull("id") = False And _
                          xDataRow.IsNull("bezeichnung") = False Then

                            ' Eindeutigkeit der Ids
                            If xLkUpList.ContainsKey(xDataRow("id").ToString) = False Then
                                ' Adds an element with the specified key and value into the SortedList.
                                xLkUpList.Add(xDataRow("id").ToString, xDataRow("bezeichnung").ToString)
                            Else
                                skippedCount += 1
                            End If

                        End If

                    Next

                End If
            End If

            ' Schlage Behaltewerte nach


            Dim ust_regelsteuersatz As Double = GetUSt_900001_regelsteuersatz
            ' Each rate starts at its constructor value. Only the ergaenzungsdaten loop below can
            ' replace it, and then only for this Load run.
            Dim ust_durchschnittssteuersatz As Double = GetUSt_900002_durchschnittssteuersatz
            Dim ust_ermaessigtersteuersatz As Double = GetUSt_900003_ermaessigtersteuersatz
            Dim ust_forstguetersteuersatz As Double = GetUSt_900004_forstguetersteuersatz

            ' Column names in ergaenzungsdaten that may override the constructor rates.
            Dim ust_regelsteuersatz_TableLookupKey As String = "kg90001" '1a.
            ' Keep the pairing in mind: kg90003 feeds the reduced rate and kg90004 feeds the
            ' forestry rate, while the trailing labels run 1a, 1b, 1d, 1c.
            Dim ust_durchschnittssteuersatz_TableLookupKey As String = "kg90002" '1b.
            Dim ust_ermaessigtersteuersatz_TableLookupKey As String = "kg90003" '1d.
            Dim ust_forstguetersteuersatz_TableLookupKey As String = "kg90004" '1c.

            Dim ergaenzungstabelle As String = "ergaenzungsdaten"
            ' Without this table all four rates keep their constructor values. With the table but
            ' no rows, the loop body never runs and the result is the same.
            If xDS_Data.Tables.Contains(ergaenzungstabelle) Then
                Dim xTab As DataTable = xDS_Data.Tables(ergaenzungstabelle)
                Dim xCol As String = String.Empty
                Dim xDbl As Double = 0
                ' isError is reset before each column, so one unusable column does not block the
                ' next. Example: kg90001 null and kg90002 holding 10.7 keep the standard rate at
                ' its constructor value and set the average rate to 10.7.
                Dim isError As Boolean = False
                Dim xDR As DataRow

                ' Only the first row of ergaenzungsdaten is read (see the Exit For). Each of the
                ' four rates is overridden on its own and keeps its constructor value when its
                ' column is missing, null or not parseable. Double.TryParse uses the current
                ' culture, the same one ToString used, so numeric columns round-trip, while text
                ' columns must use that culture's decimal separator.
                For Each xDR In xTab.Rows
                    xCol = ust_regelsteuersatz_TableLookupKey
                    xDbl = 0
                    isError = False
                    If xTab.Columns.Contains(xCol) = False Then
                        isError = True
                    Else
                        If xDR.IsNull(xCol) Then
                            isError = True
                        Else
                            ' Double.TryParse with the default number styles also accepts
                            ' thousands separators. Under a culture with point decimals, the text
                            ' "7,0" therefore parses as 70, not 7.
                            If Double.TryParse(xDR(xCol).ToString, xDbl) = False Then
                                isError = True
                            End If
                        End If
                    End If
                    ' A parsed value is taken as it is. A 0 or a negative number is accepted and
                    ' then used as the percentage for every position taxed at this rate.
                    If isError = False Then
                        ust_regelsteuersatz = xDbl
                    End If

                    xCol = ust_durchschnittssteuersatz_TableLookupKey
                    xDbl = 0
                    isError = False
                    If xTab.Columns.Contains(xCol) = False Then
                        isError = True
                    Else
                        If xDR.IsNull(xCol) Then
                            isError = True
                        Else
                            If Double.TryParse(xDR(xCol).ToString, xDbl) = False Then
                                isError = True
                            End If
                        End If
                    End If
                    If isError = False Then
                        ust_durchschnittssteuersatz = xDbl
                    End If

                    xCol = ust_ermaessigtersteuersatz_TableLookupKey
                    xDbl = 0
                    isError = False
                    If xTab.Columns.Contains(xCol) = False Then
                        isError = True
                    Else
                        If xDR.IsNull(xCol) Then
                            isError = True
                        Else
                            If Double.TryParse(xDR(xCol).ToString, xDbl) = False Then
                                isError = True
                            End If
                        End If
                    End If
                    If isError = False Then
                        ust_ermaessigtersteuersatz = xDbl
                    End If
                    xCol = ust_forstguetersteuersatz_TableLookupKey
                    xDbl = 0
                    isError = False
                    If xTab.Columns.Contains(xCol) = False Then
                        isError = True
                    Else
                        If xDR.IsNull(xCol) Then
                            isError = True
                        Else
                            If Double.TryParse(xDR(xCol).ToString, xDbl) = False Then
                                isError = True
                            End If
                        End If
                    End If
                    If isError = False Then
                        ust_forstguetersteuersatz = xDbl
                    End If

                    ' Stops after the first row, so any further rows are ignored.
                    Exit For
                Next

            End If


            ' Both report tables must exist in the form's dataset, because the designer binds the
            ' viewer's two data sources to them by name.
            If Not Me.DataSetReport.Tables.Contains("DataTableReport45") Or Not Me.DataSetReport.Tables.Contains("DataTableReport33_2") Then
                ' Es sind nicht alle Pflicht-Ressourcen beschäftigt
                MsgBox("Für den Bericht vorausgesetzte Systemressourcen sind nicht verfügbar. Der Bericht kann nicht geladen werden. Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                ' This check runs before the report tables are cleared. Returning here leaves
                ' whatever rows they already held and does not refresh the viewer.
                Exit Sub
            End If

            ' Both tables belong to the form's designer dataset. The rows added below become what
            ' ReportViewer1 shows after RefreshReport at the end.
            Dim xDataTableReportFileImport45 As DataTable = Me.DataSetReport.Tables("DataTableReport45")
            Dim xDataTableReportFileImport_2 As DataTable = Me.DataSetReport.Tables("DataTableReport33_2")
            ' Clearing first ensures that only rows built in this run are shown.
            xDataTableReportFileImport45.Rows.Clear()
            xDataTableReportFileImport_2.Rows.Clear()

            ' MANDANT
            Dim mandantTab As DataTable = Nothing, kontaktTab As DataTable = Nothing, produktTab As DataTable = Nothing, bgaTab As DataTable = Nothing, bga_daten_ohne_kalkulation_Tab As DataTable = Nothing
            ' Each required source table must exist. Otherwise Load returns without a message and
            ' without refreshing the viewer. The report tables are already cleared at this point,
            ' so nothing from this run is shown.
            Dim xKeyString As String = "mandant"
            ' mandant supplies the billing party. Its first row is read after the payment-terms
            ' row has been added.
            If xDS_Data.Tables.Contains(xKeyString) = False Then
                Exit Sub
            Else
                mandantTab = xDS_Data.Tables(xKeyString)
            End If
            ' Kunden
            xKeyString = "kontakt"
            If xDS_Data.Tables.Contains(xKeyString) = False Then
                Exit Sub
            Else
                kontaktTab = xDS_Data.Tables(xKeyString)
            End If
            ' Produkte
            xKeyString = "produkt"
            If xDS_Data.Tables.Contains(xKeyString) = False Then
                Exit Sub
            Else
                produktTab = xDS_Data.Tables(xKeyString)
            End If
            ' Maschine
            xKeyString = "maschine"
            ' The maschine table is required even when employees are shown, so its absence ends
            ' Load for both resource types.
            If xDS_Data.Tables.Contains(xKeyString) = False Then
                Exit Sub
            Else
                bgaTab = xDS_Data.Tables(xKeyString)
            End If
            ' Maschineneinsatz
            xKeyString = "maschineneinsatz"
            ' maschineneinsatz holds the usage records that become position rows. For both
            ' resource types they are matched on a resource column and on fkprodukt.
            If xDS_Data.Tables.Contains(xKeyString) = False Then
                Exit Sub
            Else
                bga_daten_ohne_kalkulation_Tab = xDS_Data.Tables(xKeyString)
            End If


            '---------------------------------------------------------------------------------------
            ' Datumsanteile und Zahlungszielwerte auslesen
            '
            Dim xZahlungsziel_DateTime01 As DateTime = DateTime.Now, xZahlungsziel_ValueDays01 As Double = 100
            ' Terms 2 to 4 start at DateTime.MinValue with share 0, so they are written only if
            ' the list supplies them. Term 1 instead defaults to the current time with share 100,
            ' so the payment row shows term 1 even when the list is Nothing, empty or has no "1_"
            ' key.
            Dim xZahlungsziel_DateTime02 As DateTime = Nothing, xZahlungsziel_ValueDays02 As Double = 0
            Dim xZahlungsziel_DateTime03 As DateTime = Nothing, xZahlungsziel_ValueDays03 As Double = 0
            Dim xZahlungsziel_DateTime04 As DateTime = Nothing, xZahlungsziel_ValueDays04 As Double = 0

            ' Datumsanteile und Zahlungszielwerte übernehmen
            If mySL_Zahlungsziele IsNot Nothing Then
                Dim zahlungszielNumber As Integer
                ' Keys have the form "<term>_<share>", and the mapped DateTime is the due date.
                ' Example: "2_30" → term 2, share 30. The keys are sorted strings, so when two
                ' keys share a prefix the later one wins: with "1_30" and "1_50", term 1 ends up
                ' with share 50.
                For Each xKey As String In mySL_Zahlungsziele.Keys
                    ' Reset for each key, so a previous key's term number never carries over to a
                    ' key with an unknown prefix.
                    zahlungszielNumber = 0
                    Dim extractedName As String = String.Empty
                    ' Only the prefixes "1_" to "4_" are recognised. "10_5" does not start with
                    ' "1_", so it falls through to the message box below.
                    If xKey.StartsWith("1_") Then
                        zahlungszielNumber = 1
                        ' Substring(2) keeps everything after the underscore. A bare "1_" leaves
                        ' an empty text, which fails the TryParse below and drops the entry.
                        extractedName = xKey.Substring(2)
                    Else
                        If xKey.StartsWith("2_") Then
                            zahlungszielNumber = 2
                            extractedName = xKey.Substring(2)
                        Else
                            If xKey.StartsWith("3_") Then
                                zahlungszielNumber = 3
                                extractedName = xKey.Substring(2)
                            Else
                                If xKey.StartsWith("4_") Then
                                    zahlungszielNumber = 4
                                    extractedName = xKey.Substring(2)
                                Else
                                    ' An unknown prefix only shows a message. extractedName stays
                                    ' empty, so the TryParse below fails and the entry is skipped
                                    ' while the loop goes on.
                                    MsgBox("Der Bericht kann nur vier Zahlungsziele berücksichtigen. Es trat ein Fehler auf..", MsgBoxStyle.Exclamation, "Hinweis")
                                End If
                            End If
                        End If
                    End If

                    ' Reset for each key, so a failed parse never reuses the previous key's share.
                    Dim x_PcAnteil As Integer = 0
                    ' Only whole-number shares are accepted. "12.5" or any non-numeric text after
                    ' the prefix drops the entry silently.
                    If Integer.TryParse(extractedName, x_PcAnteil) Then
                        ' A zero or negative share still parses and replaces the defaults. "1_-20"
                        ' sets term 1's date and share -20, and the later test for a positive
                        ' share then leaves term 1 out entirely, so the default 100 is not shown.
                        Select Case zahlungszielNumber
                            Case 1
                                ' Item cannot miss here, because xKey comes from this same list's
                                ' Keys.
                                xZahlungsziel_DateTime01 = mySL_Zahlungsziele.Item(xKey)
                                xZahlungsziel_ValueDays01 = x_PcAnteil
                            Case 2
                                xZahlungsziel_DateTime02 = mySL_Zahlungsziele.Item(xKey)
                                xZahlungsziel_ValueDays02 = x_PcAnteil
                            Case 3
                                xZahlungsziel_DateTime03 = mySL_Zahlungsziele.Item(xKey)
                                xZahlungsziel_ValueDays03 = x_PcAnteil
                            Case 4
                                xZahlungsziel_DateTime04 = mySL_Zahlungsziele.Item(xKey)
                                xZahlungsziel_ValueDays04 = x_PcAnteil
                        End Select
                    End If
                Next
            End If
            '
            ' ENDE
            '---------------------------------------------------------------------------------------

            '---------------------------------------------------------------------------------------
            ' Zahlungsziel und Anteil eintragen

            Dim cellsValue() As Object = Nothing
            ' The array is sized to the column count so each value can go to its column ordinal.
            ' Cells not set stay Nothing, which the new row takes as the column's default.
            ReDim cellsValue(xDataTableReportFileImport_2.Columns.Count - 1)
            ' One array becomes the single payment row. Only terms that pass the date and share
            ' test below fill cells in it.
            With cellsValue
                Dim cellsName As String = String.Empty
                Dim cellsValue_Object As Object = Nothing

                ' Comparing against Nothing tests against DateTime.MinValue, so a term is written
                ' only when it has a real date and a positive share.
                If xZahlungsziel_DateTime01 > Nothing And xZahlungsziel_ValueDays01 > 0 Then
                    ' A date or share column missing from the table is skipped without error.
                    ' Example: key "2_30" mapped to a due date gives zahlungsziel2 = that date and
                    ' anteil2 = 30.
                    cellsName = "zahlungsziel1"
                    cellsValue_Object = xZahlungsziel_DateTime01
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        ' SetValue(value, index) stores the boxed DateTime at the column's
                        ' ordinal, so the array lines up with the table's column order when
                        ' Rows.Add reads it.
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                    cellsName = "anteil1"
                    ' The share is stored as a Double even though it was parsed as a whole number.
                    cellsValue_Object = xZahlungsziel_ValueDays01
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                End If
                If xZahlungsziel_DateTime02 > Nothing And xZahlungsziel_ValueDays02 > 0 Then
                    cellsName = "zahlungsziel2"
                    cellsValue_Object = xZahlungsziel_DateTime02
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                    cellsName = "anteil2"
                    cellsValue_Object = xZahlungsziel_ValueDays02
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                End If
                If xZahlungsziel_DateTime03 > Nothing And xZahlungsziel_ValueDays03 > 0 Then
                    cellsName = "zahlungsziel3"
                    cellsValue_Object = xZahlungsziel_DateTime03
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                    cellsName = "anteil3"
                    cellsValue_Object = xZahlungsziel_ValueDays03
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                End If
                If xZahlungsziel_DateTime04 > Nothing And xZahlungsziel_ValueDays04 > 0 Then
                    cellsName = "zahlungsziel4"
                    cellsValue_Object = xZahlungsziel_DateTime04
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                    cellsName = "anteil4"
                    cellsValue_Object = xZahlungsziel_ValueDays04
                    If xDataTableReportFileImport_2.Columns.Contains(cellsName) Then
                        .SetValue(cellsValue_Object, xDataTableReportFileImport_2.Columns(cellsName).Ordinal)
                    End If
                End If
            End With
            ' Table DataTableReport33_2 always receives exactly one row, even when no term
            ' qualifies.
            xDataTableReportFileImport_2.Rows.Add(cellsValue)

            ' ENDE
            '---------------------------------------------------------------------------------------


            Dim idrechnungssteller As Integer = 0
            ' These billing-party values are filled from the first mandant row and then written
            ' unchanged into every position row. rechnungsstellerLaenderkuerzel keeps "D", because
            ' no mandant column is read into it.
            Dim rechnungsstellerNN As String = String.Empty, rechnungsstellerVN As String = String.Empty, rechnungsstellerStrasse As String = String.Empty, rechnungssteller_HausNr As String = String.Empty, rechnungsstellerPLZ As String = String.Empty, rechnungsstellerOrt As String = String.Empty, rechnungsstellerKtoNummer As String = String.Empty, rechnungsstellerBlz As String = String.Empty, rechnungsstellerBankName As String = String.Empty, rechnungsstellerUstStatusPauschalierer As String = String.Empty, rechnungsstellerSteuerNr As String = String.Empty, rechnungsstellerUstIdNr As String = String.Empty, rechnungsstellerLaenderkuerzel As String = "D", rechnungsstellerFirma As String = String.Empty, rechnungsstellerTel As String = String.Empty, rechnungsstellerFax As String = String.Empty, rechnungsstellerEmail As String = String.Empty, rechnungsstellerHandy As String = String.Empty

            ' Ist die rechnungstellende Firma ein Gewerbebetrieb ?
            Dim ist_gewerbebetrieb As Boolean = GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb

            ' Daten des Rechnungsstellers aus dem Mandanten
            For Each mandantRow As DataRow In mandantTab.Rows
                ' DataRow.IsNull(name) throws for a column the table does not have. Each mandant
                ' column named below must therefore exist, or Load ends in its Catch. A null cell
                ' keeps the variable's default.
                Dim mandantColName As String = String.Empty
                mandantColName = "kontakt_firma"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerFirma = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_vorname"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerVN = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_nachname"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerNN = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_strasse_hausnummer"
                ' kontakt_strasse_hausnummer goes into the street field as one text, so street and
                ' house number reach rs_strasse together.
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerStrasse = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_plz"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerPLZ = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_ort"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerOrt = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_tel"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerTel = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_fax"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerFax = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_mobil"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerHandy = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_email"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerEmail = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_steuernummer"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerSteuerNr = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_steuerid"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerUstIdNr = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_kontonummer"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerKtoNummer = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_blz"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerBlz = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_bankname"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerBankName = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_ust_pauschalierend"
                If mandantRow.IsNull(mandantColName) = False Then rechnungsstellerUstStatusPauschalierer = mandantRow(mandantColName).ToString
                mandantColName = "kontakt_gewerbebetrieb"
                ' Only the exact text "-1" makes the billing party commercial. Any other non-null
                ' value, such as "1" or "True", sets False. Either way the mandant value replaces
                ' the constructor flag for this Load run, and a null cell keeps the constructor
                ' flag.
                If mandantRow.IsNull(mandantColName) = False Then
                    If mandantRow(mandantColName).ToString = "-1" Then
                        ist_gewerbebetrieb = True
                    Else
                        ist_gewerbebetrieb = False
                    End If
                End If
                ' Only the first mandant row is read. With no rows, every billing-party field
                ' keeps its default and the constructor flag decides the VAT path.
                Exit For
            Next


            Dim rechnungssteller_Tab As DataTable = Nothing
            Dim rechnungssteller_Lookup As SortedList(Of String, String) = Nothing
            ' Names the maschineneinsatz column that the usage query compares with the resource
            ' id.
            Dim rechnungssteller_tabId_Produktion As String = String.Empty

            ' Chooses the resource list and the usage-table column that links usage records to a
            ' resource.
            Select Case myRessourcenTyp
                Case RessourcenTyp.Maschine
                    rechnungssteller_Tab = bgaTab
                    rechnungssteller_Lookup = xProduktId_Ressource_maschine
                    ' Machine ids from the lookup list are matched as text against fkfahrzeug in
                    ' the usage records.
                    rechnungssteller_tabId_Produktion = "fkfahrzeug"
                Case RessourcenTyp.Mitarbeiter
                    rechnungssteller_Tab = kontaktTab
                    rechnungssteller_Lookup = xProduktId_Ressource_kontakt
                    ' Contact ids from the lookup list are matched as text against fkmitarbeiter
                    ' in the usage records.
                    rechnungssteller_tabId_Produktion = "fkmitarbeiter"
                Case Else
                    ' At this point the payment-terms row has already been added, but the viewer
                    ' is not refreshed.
                    MsgBox("Der Bericht soll einen nicht definierten Ressourcentyp '" & myRessourcenTyp & "' anzeigen. Abbruch", MsgBoxStyle.Exclamation, "Hinweis")
                    Exit Sub
            End Select

            ' Iteration pro vorhandenen Mitarbeiter
            For Each xRessource As String In rechnungssteller_Lookup.Keys

                ' Every pairing of a listed resource with a listed product is tried. Example: 3
                ' machines and 4 products give 12 filtered queries, each over the whole usage
                ' table. Only pairs with usage records of positive hours produce rows.
                For Each xProduktId As String In xProduktId_Produkt.Keys

                    countAlleObjekte = 0
                    Dim farmId As String = myFarmId
                    Dim kostenstelleBezeichnung As String = String.Empty
                    Dim kostenstelleId As Integer = 0
                    ' Resource and product ids must convert with CInt. A non-numeric id throws,
                    ' ends the whole Load in the Catch, and leaves the viewer unrefreshed.
                    Dim itembstId As Integer = CInt(xProduktId)
                    ' Uses the bezeichnung of the first product row with this id, as kept by the
                    ' lookup build.
                    Dim produktBezeichnung As String = xProduktId_Produkt.Item(xProduktId)
                    Dim leistung_gueltig_von As DateTime = Nothing, leistung_gueltig_bis As DateTime = Nothing
                    Dim xProzesstyp_ID As Integer = 0, xProzesstyp As String = String.Empty
                    Dim massnahmeId As Integer = 0, massnahmeBezeichnung As String = String.Empty
                    Dim itemRessId As Integer = CInt(xRessource)
                    ' Uses the bezeichnung of the first machine or contact row with this id.
                    Dim ressource As String = rechnungssteller_Lookup.Item(xRessource)

                    Dim leistung_objekt_referenzpreis As Double = 0
                    Dim leistung_objekt_referenzfaktor As Double = 0
                    ' Reset to 0 for each pair and set only from a stundensatz that parses. A
                    ' resource without one bills 0 for all its hours.
                    Dim leistung_pos_preis As Double = 0

                    ' The provider id and internal customer number are the resource id, also for
                    ' machines. They are not the id of the linked contact.
                    Dim dl_id_kunde As Integer = CInt(xRessource)
                    Dim dl_nn As String = String.Empty, dl_vn As String = String.Empty, dl_strasse As String = String.Empty, dl_hausnummer As String = String.Empty, dl_plz As String = String.Empty, dl_ort As String = String.Empty, dl_kontonummer As String = String.Empty, dl_blz As String = String.Empty, dl_bankname As String = String.Empty, dl_steuernummer As String = String.Empty, dl_idnr As String = String.Empty, dl_laenderkuerzel As String = "D", dl_firma As String = String.Empty, dl_pauschalierer As String = String.Empty
                    ' Written to dl_kundennummer_intern as the resource id text, unchanged.
                    Dim kundennummerIntern As String = xRessource

                    ' Daten des Dienstleisters und Stundensatz
                    Select Case myRessourcenTyp
                        Case RessourcenTyp.Mitarbeiter
                            ' Only the first contact with this id is read.
                            For Each kontaktRow As DataRow In kontaktTab.Select("id='" & xRessource & "'")
                                ' The kontakt columns vorname to stundensatz must all exist,
                                ' because IsNull throws for an unknown column and Load then ends
                                ' in its Catch. If no contact has this id, the provider fields
                                ' stay empty and the rate stays 0.
                                Dim kontaktColName As String = String.Empty
                                kontaktColName = "vorname"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_vn = kontaktRow(kontaktColName).ToString
                                kontaktColName = "nachname"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_nn = kontaktRow(kontaktColName).ToString
                                kontaktColName = "strasse"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_strasse = kontaktRow(kontaktColName).ToString
                                kontaktColName = "hausnummer"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_hausnummer = kontaktRow(kontaktColName).ToString
                                kontaktColName = "plz"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_plz = kontaktRow(kontaktColName).ToString
                                kontaktColName = "ort"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_ort = kontaktRow(kontaktColName).ToString
                                kontaktColName = "steuernummer"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_steuernummer = kontaktRow(kontaktColName).ToString
                                kontaktColName = "ist_pauschalierer"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_pauschalierer = kontaktRow(kontaktColName).ToString
                                kontaktColName = "bankname"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_bankname = kontaktRow(kontaktColName).ToString
                                kontaktColName = "blz"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_blz = kontaktRow(kontaktColName).ToString
                                kontaktColName = "kontonummer"
                                If kontaktRow.IsNull(kontaktColName) = False Then dl_kontonummer = kontaktRow(kontaktColName).ToString
                                kontaktColName = "stundensatz"
                                If kontaktRow.IsNull(kontaktColName) = False Then
                                    Dim stundensatz As Double = 0
                                    ' The hourly rate is taken only if it parses. Otherwise it
                                    ' stays 0 and every position of this resource nets 0.
                                    If Double.TryParse(kontaktRow(kontaktColName).ToString, stundensatz) Then leistung_pos_preis = stundensatz
                                End If
                                Exit For
                            Next
                        Case RessourcenTyp.Maschine
                            ' Only the first machine row with this id is read. If none matches,
                            ' the rate stays 0 and the provider fields stay empty.
                            For Each maschineRow As DataRow In bgaTab.Select("id='" & xRessource & "'")
                                Dim maschineColName As String = String.Empty
                                ' stundensatz must exist as a column of the maschine table, for
                                ' the same IsNull reason as above.
                                maschineColName = "stundensatz"
                                If maschineRow.IsNull(maschineColName) = False Then
                                    Dim stundensatz As Double = 0
                                    If Double.TryParse(maschineRow(maschineColName).ToString, stundensatz) Then leistung_pos_preis = stundensatz
                                End If
                                ' For a machine, provider details come from the contact named in
                                ' the machine's fkrechnungssteller. Without one, the dl_ fields
                                ' stay empty but the machine's hourly rate is still billed.
                                If xProduktId_Rechnungssteller_maschine.ContainsKey(xRessource) Then
                                    Dim rechnungsstellerId As String = xProduktId_Rechnungssteller_maschine.Item(xRessource)
                                    ' A non-null but empty fkrechnungssteller is stored as "" in
                                    ' the lookup and skipped here.
                                    If rechnungsstellerId.Length > 0 Then
                                        ' The contact columns vorname to kontonummer must exist.
                                        ' The contact's stundensatz is not read here, so a
                                        ' machine's rate always comes from the machine row.
                                        For Each kontaktRow As DataRow In kontaktTab.Select("id='" & rechnungsstellerId & "'")
                                            maschineColName = "vorname"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_vn = kontaktRow(maschineColName).ToString
                                            maschineColName = "nachname"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_nn = kontaktRow(maschineColName).ToString
                                            maschineColName = "strasse"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_strasse = kontaktRow(maschineColName).ToString
                                            maschineColName = "hausnummer"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_hausnummer = kontaktRow(maschineColName).ToString
                                            maschineColName = "plz"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_plz = kontaktRow(maschineColName).ToString
                                            maschineColName = "ort"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_ort = kontaktRow(maschineColName).ToString
                                            maschineColName = "steuernummer"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_steuernummer = kontaktRow(maschineColName).ToString
                                            maschineColName = "ist_pauschalierer"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_pauschalierer = kontaktRow(maschineColName).ToString
                                            maschineColName = "bankname"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_bankname = kontaktRow(maschineColName).ToString
                                            maschineColName = "blz"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_blz = kontaktRow(maschineColName).ToString
                                            maschineColName = "kontonummer"
                                            If kontaktRow.IsNull(maschineColName) = False Then dl_kontonummer = kontaktRow(maschineColName).ToString
                                            Exit For
                                        Next
                                    End If
                                End If
                                Exit For
                            Next
                        ' After this message the usage loop still runs, with empty provider data
                        ' and a rate of 0.
                        Case Else
                            MsgBox("Unbekannter Ressourcentyp!", MsgBoxStyle.Exclamation, "Hinweis")
                    End Select


                    ' Every position is billed in hours.
                    Dim produktPosFkEinheit As Integer = 6, produktPosEinheit As String = "h"

                    ' With a factor of 1, the hourly rate passes unchanged into pos_preis_bew and
                    ' net. It is written out as avgpos_faktor.
                    Dim produktFlaecheGroesse As Double = 1

                    ' Einsätze der Ressource für das Produkt
                    For Each einsatzRow As DataRow In bga_daten_ohne_kalkulation_Tab.Select(rechnungssteller_tabId_Produktion & "='" & xRessource & "' AND fkprodukt='" & xProduktId & "'")
                        ' Date and hours start empty for each use, so a use without them is not
                        ' billed with the previous one's.
                        Dim produktPosJahr As Integer = 0, produktPosMonat As Integer = 0, produktPosTag As Integer = 0, produktPosDatum As Date = Nothing, produktPosUmfang As Double = 0

                        ' datum must exist as a column. If the cell is null or
                        ' Parser.String_To_Date returns False, year, month and day stay 0 and
                        ' pos_datum stays MinValue, yet the row is still added when its hours are
                        ' positive.
                        If einsatzRow.IsNull("datum") = False Then
                            Dim einsatzDatum As DateTime = Nothing
                            If Parser.String_To_Date(einsatzRow("datum").ToString, einsatzDatum) Then
                                produktPosJahr = einsatzDatum.Year
                                produktPosMonat = einsatzDatum.Month
                                produktPosTag = einsatzDatum.Day
                                produktPosDatum = einsatzDatum
                            End If
                        End If

                        ' Umfang ermitteln
                        Select Case myRessourcenTyp
                            Case RessourcenTyp.Mitarbeiter
                                Dim uhrzeitStart As DateTime = Nothing, uhrzeitEnde As DateTime = Nothing
                                ' Both uhrzeit_start and uhrzeit_ende must exist as columns in
                                ' maschineneinsatz when employees are shown.
                                If einsatzRow.IsNull("uhrzeit_start") = False Then
                                    Dim startZeit As DateTime = Nothing
                                    If Parser.String_To_Time(einsatzRow("uhrzeit_start").ToString, startZeit) Then uhrzeitStart = startZeit
                                End If
                                If einsatzRow.IsNull("uhrzeit_ende") = False Then
                                    Dim endeZeit As DateTime = Nothing
                                    If Parser.String_To_Time(einsatzRow("uhrzeit_ende").ToString, endeZeit) Then uhrzeitEnde = endeZeit
                                End If
                                ' A time that was not parsed stays DateTime.MinValue, and then no
                                ' hours are computed.
                                If uhrzeitStart > Nothing And uhrzeitEnde > Nothing Then
                                    ' Converts the span into decimal hours. VB's "/" divides as
                                    ' floating point, so the minutes are not truncated. Example:
                                    ' 07:30 to 16:15 is 0 days, 8 hours and 45 minutes, giving
                                    ' 0*24 + 8 + 45/60 = 8.75 h. The Days term counts spans longer
                                    ' than a day. When start and end share the same date part, a
                                    ' shift past midnight such as 22:00 to 02:00 gives -20 and is
                                    ' dropped at the Rows.Add guard.
                                    produktPosUmfang = (uhrzeitEnde - uhrzeitStart).Days * 24 + (uhrzeitEnde - uhrzeitStart).Hours + (uhrzeitEnde - uhrzeitStart).Minutes / 60 + (uhrzeitEnde - uhrzeitStart).Seconds / 3600
                                End If
                            Case RessourcenTyp.Maschine
                                ' Machine hours are the difference between the operating-hour
                                ' counter readings. Example: mh_beginn 1234.5 and mh_ende 1242.0
                                ' give 7.5 h. A missing reading is stored as 0, and then no hours
                                ' are computed and the row is dropped.
                                Dim mhBeginn As Double = 0, mhEnde As Double = 0
                                ' mh_beginn and mh_ende must exist as columns in maschineneinsatz
                                ' when machines are shown.
                                If einsatzRow.IsNull("mh_beginn") = False Then
                                    Dim wertBeginn As Double = 0
                                    If Double.TryParse(einsatzRow("mh_beginn").ToString, wertBeginn) Then mhBeginn = wertBeginn
                                End If
                                If einsatzRow.IsNull("mh_ende") = False Then
                                    Dim wertEnde As Double = 0
                                    If Double.TryParse(einsatzRow("mh_ende").ToString, wertEnde) Then mhEnde = wertEnde
                                End If
                                ' A start reading of exactly 0 also blocks the computation. An end
                                ' reading below the start gives a negative value: 1242.0 to 1234.5
                                ' gives -7.5 h, and the Rows.Add guard drops that row.
                                If mhBeginn > 0 And mhEnde > 0 Then
                                    produktPosUmfang = mhEnde - mhBeginn
                                End If
                            Case Else
                                ' After this message hours stay 0, so the Rows.Add guard drops the
                                ' position.
                                MsgBox("Unbekannter Ressourcentyp!", MsgBoxStyle.Exclamation, "Hinweis")
                        End Select

                        '
                        ' Kalkulation
                        ' =================================================================
                        '
                        Dim produktPos_Preis_Bewirtschaftung_VorUst As Double = 0
                        ' This is "0" when the VAT branches below are evaluated.
                        Dim produktPosHasDefaultPrice As String = "0"

                        '  Mehrwertsteuer
                        ' =================================================================
                        Dim mwst As Double = 0
                        ' Filled together with mwst by the branches below and written to
                        ' pos_ust_anmerkung, so each row states why its rate applies.
                        Dim UstAnmerkung As String = String.Empty
                        Dim preisNetto As Double = 0, preisMwSt As Double = 0, preisBrutto As Double = 0
                        ' For the values reached here, produktPosHasDefaultPrice is "0". A
                        ' non-commercial billing party whose provider has dl_pauschalierer = "-1"
                        ' gets the average rate. Every other case gets the standard rate. The
                        ' match is on the exact text "-1", so "1", "True" or an empty string count
                        ' as not flat-rated.
                        If ist_gewerbebetrieb = False Then
                            ' For a non-commercial billing party, the first two branches give the
                            ' same result. A flat-rated provider therefore gets the average rate
                            ' (10.7 by default, or the kg90002 value) whatever the price flag
                            ' says.
                            If dl_pauschalierer = "-1" And produktPosHasDefaultPrice = "-1" Then
                                mwst = ust_durchschnittssteuersatz
                                UstAnmerkung = "Pauschalierung (§24 UStG), Durchschnittssteuersatz"
                            Else
                                If dl_pauschalierer = "-1" And produktPosHasDefaultPrice <> "-1" Then
                                    mwst = ust_durchschnittssteuersatz
                                    UstAnmerkung = "Pauschalierung (§24 UStG), Durchschnittssteuersatz"
                                Else
                                    ' This branch is reached only when the provider is not
                                    ' flat-rated and the price flag is "-1".
                                    If dl_pauschalierer <> "-1" And produktPosHasDefaultPrice = "-1" Then
                                        mwst = ust_ermaessigtersteuersatz
                                        UstAnmerkung = "Regelbesteuerung, Ermäßigung nach §12 Abs.2 UStG"
                                    Else
                                        ' Example with defaults: non-commercial billing party and
                                        ' provider with dl_pauschalierer "0" give 19 % and the
                                        ' note "Regelbesteuerung nach UStG".
                                        mwst = ust_regelsteuersatz
                                        UstAnmerkung = "Regelbesteuerung nach UStG"
                                    End If
                                End If
                            End If
                        Else
                            ' For a commercial billing party the provider's flat-rate status is
                            ' not consulted. With defaults every position gets 19 %.
                            mwst = ust_regelsteuersatz
                            UstAnmerkung = "Regelbesteuerung nach UStG"
                        End If

                        ' ( Sollen Positionen nach netto berechnet = 0 | altertativ Behandlung mit neuen Funktionen = 1 )
                        produktPosHasDefaultPrice = "0"

                        ' Net is rate times area factor times hours, and the VAT rate is a
                        ' percentage. Example: rate 45, factor 1, 8.75 h and 19 % give net 393.75,
                        ' VAT 74.8125 and gross 468.5625. No rounding happens here, so the report
                        ' layout decides the displayed precision.
                        produktPos_Preis_Bewirtschaftung_VorUst = leistung_pos_preis * produktFlaecheGroesse
                        ' Hours enter the calculation only here. pos_preis and pos_preis_bew show
                        ' the rate per hour, and pos_netto shows that rate times the hours.
                        preisNetto = produktPos_Preis_Bewirtschaftung_VorUst * produktPosUmfang
                        ' mwst holds a percentage, for example 19 for 19 %.
                        preisMwSt = preisNetto * (mwst / 100)
                        ' Example with rate 40, 7.5 machine hours and the default average rate
                        ' 10.7: net 300, VAT 32.1, gross 332.1.
                        preisBrutto = preisNetto + preisMwSt

                        ' cellsValue_Object muss auf Nothing stehen, damit
                        ' deaktivierte Kontrollkästchen klappen
                        Dim cellsValue_Object As Object = Nothing
                        ' ReDim without Preserve gives each position a fresh array, so no value
                        ' from the previous row or from the payment-terms row carries over.
                        ' Rows.Add copies the values into the row, so rows already added keep
                        ' theirs.
                        ReDim cellsValue(xDataTableReportFileImport45.Columns.Count - 1)
                        ' Each block below writes a value only when the report table has that
                        ' column. A missing column is skipped without error, and a column no block
                        ' sets receives its default on Rows.Add.
                        With cellsValue

                            Dim cellsName As String = String.Empty

                            cellsName = "fkbga"
                            ' Always 0 at this point, because the counter is reset for each pair
                            ' and never raised.
                            cellsValue_Object = countAlleObjekte
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "bga"
                            cellsValue_Object = farmId
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "fkressource"
                            ' Same id as iddienstleister and dl_kundennummer_intern, converted
                            ' with CInt above.
                            cellsValue_Object = itemRessId
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "ressource"
                            cellsValue_Object = ressource
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "gueltigvon"
                            ' An unset DateTime is written as DateTime.MinValue, not as a null
                            ' value.
                            cellsValue_Object = leistung_gueltig_von
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "gueltigbis"
                            cellsValue_Object = leistung_gueltig_bis
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "fkprodukt"
                            ' Rows.Add converts each value to its column's type, so this id text
                            ' ends up as a number in a numeric column. A value that cannot be
                            ' converted throws and ends Load in its Catch.
                            cellsValue_Object = xProduktId
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "produkt"
                            cellsValue_Object = produktBezeichnung
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "fkmassnahme"
                            cellsValue_Object = massnahmeId
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "massnahme"
                            cellsValue_Object = massnahmeBezeichnung
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "fkprozesstyp"
                            cellsValue_Object = xProzesstyp_ID
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "fkkostenstelle"
                            cellsValue_Object = kostenstelleId
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "kostenstelle"
                            cellsValue_Object = kostenstelleBezeichnung
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "referenzpreis"
                            cellsValue_Object = leistung_objekt_referenzpreis
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "referenzfaktor"
                            cellsValue_Object = leistung_objekt_referenzfaktor
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If


                            cellsName = "idrechnungssteller"
                            cellsValue_Object = idrechnungssteller
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_nachname"
                            ' The billing-party block repeats the same mandant data in every row,
                            ' so the report can print it from any row.
                            cellsValue_Object = rechnungsstellerNN
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_vorname"
                            cellsValue_Object = rechnungsstellerVN
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_strasse"
                            cellsValue_Object = rechnungsstellerStrasse
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "rs_hausnummer"
                            cellsValue_Object = rechnungssteller_HausNr
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_plz"
                            cellsValue_Object = rechnungsstellerPLZ
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "rs_ort"
                            cellsValue_Object = rechnungsstellerOrt
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "rs_kontonummer"
                            cellsValue_Object = rechnungsstellerKtoNummer
                            ' For these six billing-party fields an empty string becomes Nothing,
                            ' so the row stores the column default instead of "". The report can
                            ' then test them for null. The other rs_ and all dl_ fields are
                            ' written as "", even when empty.
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "rs_blz"
                            cellsValue_Object = rechnungsstellerBlz
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "rs_steuernummer"
                            cellsValue_Object = rechnungsstellerSteuerNr
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_ustidnr"
                            cellsValue_Object = rechnungsstellerUstIdNr
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If


                            cellsName = "rs_pauschalierer"
                            ' Written as the raw text of kontakt_ust_pauschalierend. It is not
                            ' reduced to the "-1" test used elsewhere.
                            cellsValue_Object = rechnungsstellerUstStatusPauschalierer
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "rs_bankname"
                            cellsValue_Object = rechnungsstellerBankName
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_firma"
                            cellsValue_Object = rechnungsstellerFirma
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "rs_tel"
                            cellsValue_Object = rechnungsstellerTel
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If


                            cellsName = "rs_fax"
                            cellsValue_Object = rechnungsstellerFax
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If


                            cellsName = "rs_email"
                            cellsValue_Object = rechnungsstellerEmail
                            If cellsValue_Object IsNot Nothing Then
                                If cellsValue_Object.ToString.Length = 0 Then cellsValue_Object = Nothing
                            End If
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If


                            cellsName = "rs_laenderkuerzel"
                            ' Always "D" (see the declaration of the billing-party fields).
                            cellsValue_Object = rechnungsstellerLaenderkuerzel
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If


                            cellsName = "iddienstleister"
                            ' Resource id, equal to fkressource, also for machines whose provider
                            ' details come from a linked contact.
                            cellsValue_Object = dl_id_kunde
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_nachname"
                            cellsValue_Object = dl_nn
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_vorname"
                            cellsValue_Object = dl_vn
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_strasse"
                            cellsValue_Object = dl_strasse
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_hausnummer"
                            cellsValue_Object = dl_hausnummer
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_plz"
                            cellsValue_Object = dl_plz
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_ort"
                            cellsValue_Object = dl_ort
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_kontonummer"
                            cellsValue_Object = dl_kontonummer
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_blz"
                            cellsValue_Object = dl_blz
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_steuernummer"
                            cellsValue_Object = dl_steuernummer
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_ustidnr"
                            cellsValue_Object = dl_idnr
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_pauschalierer"
                            ' Raw text of ist_pauschalierer, the same text that chose the VAT
                            ' branch above.
                            cellsValue_Object = dl_pauschalierer
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_bankname"
                            cellsValue_Object = dl_bankname
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_firma"
                            cellsValue_Object = dl_firma
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_laenderkuerzel"
                            cellsValue_Object = dl_laenderkuerzel
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "dl_kundennummer_intern"
                            cellsValue_Object = kundennummerIntern
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_jahr"
                            ' 0 when the usage date was null or did not parse. The same holds for
                            ' pos_monat and pos_tag below.
                            cellsValue_Object = produktPosJahr
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "pos_monat"
                            cellsValue_Object = produktPosMonat
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "pos_tag"
                            cellsValue_Object = produktPosTag
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_datum"
                            ' DateTime.MinValue when the usage date was null or did not parse.
                            cellsValue_Object = produktPosDatum
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_umfang"
                            ' Hours as computed above. Only a positive value lets the row through
                            ' the guard below.
                            cellsValue_Object = produktPosUmfang
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "pos_fkeinheit"
                            ' Fixed unit code 6 with label "h" from the declarations above.
                            cellsValue_Object = produktPosFkEinheit
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "pos_einheit"
                            cellsValue_Object = produktPosEinheit
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "avgpos_faktor"
                            cellsValue_Object = produktFlaecheGroesse
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_preis"
                            cellsValue_Object = leistung_pos_preis
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "hasdefaultprice"
                            cellsValue_Object = produktPosHasDefaultPrice
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "pos_ust_satz"
                            ' Percentage chosen by the VAT branches, for example 19 for 19 %.
                            cellsValue_Object = mwst
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_ust_anmerkung"
                            cellsValue_Object = UstAnmerkung
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_netto"
                            ' Unrounded net. The report layout decides how many decimals appear.
                            cellsValue_Object = preisNetto
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_mwst"
                            cellsValue_Object = preisMwSt
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If
                            cellsName = "pos_brutto"
                            cellsValue_Object = preisBrutto
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "prozesstyp"
                            cellsValue_Object = xProzesstyp
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                            cellsName = "pos_preis_bew"
                            cellsValue_Object = produktPos_Preis_Bewirtschaftung_VorUst
                            If xDataTableReportFileImport45.Columns.Contains(cellsName) Then
                                .SetValue(cellsValue_Object, xDataTableReportFileImport45.Columns(cellsName).Ordinal)
                            End If

                        End With

                        ' Only positions with a positive number of hours are kept. A rate of 0
                        ' still yields a row, with net, VAT and gross all 0.
                        If produktPosUmfang > 0 Then
                            ' The array's values are copied into a new DataRow. Cells still
                            ' Nothing take the column default.
                            xDataTableReportFileImport45.Rows.Add(cellsValue)
                        End If
                    Next
                Next
            Next

            ' Reached only when every step above succeeded. Any earlier exit or exception leaves
            ' the viewer without new data.
            Me.ReportViewer1.RefreshReport()


        Catch ex As Exception
            ' Rows added before the failure stay in the report tables, but RefreshReport was not
            ' reached in this run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Sub

    ''' <summary>
    ''' Contract: a missing column returns False and leaves myDbl unchanged. A null value sets 0 and
    ''' returns True. An empty string returns False. Otherwise the result of TryParse is returned.
    ''' </summary>
    Private Function Read_DataRowItem_ToDouble(ByRef xRow As DataRow, ByVal xColName As String, ByRef myDbl As Double) As Boolean
        ' Starts as False, so every path that reaches neither a successful parse nor a null cell
        ' reports failure.
        Dim retBln As Boolean = False
        Try
            If xRow.Table.Columns.Contains(xColName) Then
                If xRow.IsNull(xColName) = False Then
                    ' Example: "" returns False with myDbl unchanged. "abc" returns False with
                    ' myDbl set to 0, because TryParse always assigns its out value. "12.5"
                    ' returns True with 12.5 under a culture with point decimals.
                    If xRow.Item(xColName).ToString.Length > 0 Then
                        ' Passes the cell value as Object, so it is converted to String before
                        ' parsing.
                        If Double.TryParse(xRow.Item(xColName), myDbl) Then
                            retBln = True
                        End If
                    End If
                Else
                    ' A null cell counts as a valid 0, unlike an empty string, which fails.
                    myDbl = 0
                    retBln = True
                End If
            End If

        Catch ex As Exception
            ' The message is shown and the method falls through to return False.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
        Return retBln
    End Function


    ''' <summary>
    ''' Replaced by the constructor's argument. If the caller passes Nothing, the field is Nothing
    ''' and Load's first access to its tables throws into Load's Catch.
    ''' </summary>
    Private xDS_Data As New DataSet
    Private xDS_List As New DataSet
    ''' <summary>
    ''' These defaults are replaced in the constructor. Rates are percentages, so 19.0 means 19 %.
    ''' </summary>
    Private xUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean = False 'als default: kein Gewerbebetrieb
    Private xUSt_900001_regelsteuersatz As Double = 19.0
    Private xUSt_900002_durchschnittssteuersatz As Double = 10.7
    Private xUSt_900003_ermaessigtersteuersatz As Double = 7.0
    Private xUSt_900004_forstguetersteuersatz As Double = 5.0
    ''' <summary>
    ''' Empty until the constructor sets it to one of the RessourcenTyp strings.
    ''' </summary>
    Private xRessourcenTyp As String = String.Empty

    Private xFarmId As String = String.Empty

    Private xSqlParamColl As TalviRio_SQL.SqlParamColl
    Private xBeraterKey As String = String.Empty
    ''' <summary>
    ''' Nothing unless the constructor received a list. Load checks for Nothing before reading any
    ''' payment term.
    ''' </summary>
    Private xSL_Zahlungsziele As SortedList(Of String, DateTime)

End Class
