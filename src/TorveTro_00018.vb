' Builds a per-product, per-machine summary report from a farm DataSet and shows it in a report
' viewer when the form loads. The constructor only stores the caller's data and setup values, and
' all the work happens in the Load handler. Load first reads a diesel price, then maps machine,
' product and contact ids to their names, then pairs every product with every machine, including a
' "-1" entry for rows linked to neither. For each pair it runs the same filter on the
' "lagereingang" weighing rows and the "maschineneinsatz" usage rows, aggregates weights,
' dry-matter shares, dates, operating hours and fuel, and prices the work. Every handler catches
' its exceptions and shows them in a message box instead of passing them on.
Imports TorveTro.TalviRio_SQL
Imports TorveTro.myData.Parser
Public Class TorveTro_00018
    ''' <summary>
    ''' The read-only wrappers return the objects held in the private fields, while the Load handler
    ''' reads the fields directly.
    ''' </summary>
    Private ReadOnly Property myDS_Data() As DataSet
        Get
            myDS_Data = xDS_Data
        End Get
    End Property
    ''' <summary>
    ''' The empty DataSet created here is replaced in the constructor by the caller's object, so the
    ''' form reads the caller's tables rather than a copy.
    ''' </summary>
    Private xDS_Data As New DataSet

    Private ReadOnly Property myDS_List() As DataSet
        Get
            myDS_List = xDS_List
        End Get
    End Property
    Private xDS_List As New DataSet

    Friend ReadOnly Property mySqlParamColl() As SqlParamColl
        Get
            mySqlParamColl = xSqlParamColl
        End Get
    End Property
    Private xSqlParamColl As SqlParamColl

    Friend ReadOnly Property myFarmId() As String
        Get
            myFarmId = xFarmId
        End Get
    End Property
    ''' <summary>
    ''' Written unchanged into the "bga" column of every report row.
    ''' </summary>
    Private xFarmId As String = String.Empty

    Private xBeraterKey As String = String.Empty

    ''' <summary>
    ''' The fields keep the very DataSet and parameter-collection objects the caller passed. ByRef
    ''' changes nothing here, because the constructor never assigns back to its parameters.
    ''' </summary>
    Friend Sub New(ByVal yFarmId As String, _
                   ByRef yDS_data As DataSet, _
                   ByRef yDS_list As DataSet, _
                   ByRef SqlParamColl As SqlParamColl, _
                   ByVal myBeraterKey As String)

        ' Any failure, including one in InitializeComponent, is shown as a message and the
        ' constructor still returns normally, leaving the form as far as it was set up.
        Try
            xFarmId = yFarmId

            xDS_Data = yDS_data
            xDS_List = yDS_list
            xSqlParamColl = SqlParamColl
            xBeraterKey = myBeraterKey

            InitializeComponent()

        Catch Emsg As Exception
            MsgBox(Emsg.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Setting DialogResult to OK before closing means a caller that opened the form with
    ''' ShowDialog receives OK whenever this button closes it.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch Emsg As Exception
            MsgBox(Emsg.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Detaches the click handler that Load attaches with AddHandler, so every attach in Load is
    ''' matched by a detach here.
    ''' </summary>
    Private Sub TorveTro_00018_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

        Catch Emsg As Exception
            MsgBox(Emsg.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' The order of steps matters. The pair loop needs the diesel price for fuel costs, the machine
    ''' table for hourly rates, and both id lists, which supply the keys it enumerates and the names
    ''' it writes.
    ''' </summary>
    Private Sub TorveTro_00018_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            ' Ausgabe Fehlerhinweise
            Dim myhint_count As Integer = 0

            ' Liste Maschinennummern und Bezeichnungen
            Dim myListMaschine As New SortedList(Of String, String)

            Dim myListBudget As New SortedList(Of String, String)

            ' Liste Produktnummern und Bezeichnungen
            Dim myListProdukt As New SortedList(Of String, String)

            ' Liste Kontaktnummern und Bezeichnungen
            Dim myListKontakt As New SortedList(Of String, String)

            ' Only an alias. Each mapping block below points it at its own list, so Add and
            ' ContainsKey act on that list.
            Dim myListGetter As SortedList(Of String, String)

            ' 0 means no price has been found yet. Only a positive price produces fuel costs
            ' later.
            Dim myDefault_Preis_Dieselkraftstoff As Double = 0
            Dim myTableName As String = "ergaenzungsdaten"
            Dim myDieselColName As String = "kg13001"

            ' Only the first row of "ergaenzungsdaten" is consulted. Exit For leaves the loop
            ' after that row, whether its value was null, unparsable or usable.
            If xDS_Data.Tables.Contains(myTableName) Then
                Dim myTable As DataTable = xDS_Data.Tables(myTableName)
                If myTable.Columns.Contains(myDieselColName) Then
                    For Each xRow As DataRow In myTable.Rows
                        If Not xRow.IsNull(myDieselColName) Then
                            ' On a failed parse the price is reset to 0, the same value TryParse
                            ' leaves, so the fallback below applies.
                            If Not Double.TryParse(xRow(myDieselColName).ToString, myDefault_Preis_Dieselkraftstoff) Then myDefault_Preis_Dieselkraftstoff = 0
                        End If
                        Exit For
                    Next
                End If
            End If
            ' Falls back to TorveTro_00001.GetDefault_Preis_Dieselkraftstoff when the table or
            ' column is missing, the first row is null or unparsable, or it holds 0. A negative
            ' stored value is kept as it is.
            If myDefault_Preis_Dieselkraftstoff = 0 Then myDefault_Preis_Dieselkraftstoff = TorveTro_00001.GetDefault_Preis_Dieselkraftstoff

            ''' <summary>Liste der vorhandenen Maschinen abbilden</summary>
            myTableName = "maschine"
            ' Declared outside the If so the hourly-rate lookup can reuse it. When the table is
            ' missing it stays Nothing, but then the machine list holds only the "-1" key, and the
            ' rate lookup skips that key, so it is never reached.
            Dim myMaschineTable As DataTable = Nothing
            myListGetter = myListMaschine
            If xDS_Data.Tables.Contains(myTableName) Then
                myMaschineTable = xDS_Data.Tables(myTableName)
                ' Prüfung Struktur
                If myMaschineTable.Columns.Contains("id") And myMaschineTable.Columns.Contains("bezeichnung") Then
                    ' Select without a filter returns every row. Rows with a null id or a null
                    ' name are skipped without being counted.
                    For Each xRow As DataRow In myMaschineTable.Select
                        If Not xRow.IsNull("id") And Not xRow.IsNull("bezeichnung") Then
                            ' For a duplicate id the first row's name is kept, and each later
                            ' duplicate only raises myhint_count.
                            If Not myListGetter.ContainsKey(xRow("id").ToString) Then
                                myListGetter.Add(xRow("id").ToString, xRow("bezeichnung").ToString)
                            Else
                                myhint_count += 1
                            End If
                        End If
                    Next
                End If
            End If

            ''' <summary>Liste der vorhandenen Produkte abbilden</summary>
            myTableName = "produkt"
            ' Same mapping and duplicate rule as for machines, filling myListProdukt.
            myListGetter = myListProdukt
            If xDS_Data.Tables.Contains(myTableName) Then
                Dim myProduktTable As DataTable = xDS_Data.Tables(myTableName)
                ' Prüfung Struktur
                If myProduktTable.Columns.Contains("id") And myProduktTable.Columns.Contains("bezeichnung") Then
                    For Each xRow As DataRow In myProduktTable.Select
                        If Not xRow.IsNull("id") And Not xRow.IsNull("bezeichnung") Then
                            If Not myListGetter.ContainsKey(xRow("id").ToString) Then
                                myListGetter.Add(xRow("id").ToString, xRow("bezeichnung").ToString)
                            Else
                                myhint_count += 1
                            End If
                        End If
                    Next
                End If
            End If

            ''' <summary>Liste der vorhandenen Kontakte abbilden</summary>
            myTableName = "kontakt"
            ' Same mapping and duplicate rule again, filling myListKontakt.
            myListGetter = myListKontakt
            If xDS_Data.Tables.Contains(myTableName) Then
                Dim myKontaktTable As DataTable = xDS_Data.Tables(myTableName)
                ' Prüfung Struktur
                If myKontaktTable.Columns.Contains("id") And myKontaktTable.Columns.Contains("bezeichnung") Then
                    For Each xRow As DataRow In myKontaktTable.Select
                        If Not xRow.IsNull("id") And Not xRow.IsNull("bezeichnung") Then
                            If Not myListGetter.ContainsKey(xRow("id").ToString) Then
                                myListGetter.Add(xRow("id").ToString, xRow("bezeichnung").ToString)
                            Else
                                myhint_count += 1
                            End If
                        End If
                    Next
                End If
            End If

            ' Without "DataTableReport24" in DataSetReport the handler leaves here, so the viewer
            ' is not refreshed.
            If Not DataSetReport.Tables.Contains("DataTableReport24") Then
                MsgBox("Für den Bericht vorausgesetzte Systemressourcen sind nicht verfügbar. Der Bericht kann nicht geladen werden. Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
                Exit Sub
            Else
                Dim myReportTable As DataTable = Me.DataSetReport.Tables("DataTableReport24")
                ' Clearing first means each Load rebuilds the report from scratch instead of
                ' adding to rows from an earlier run.
                myReportTable.Rows.Clear()

                ' If either source table is missing, no rows are added, but the viewer is still
                ' refreshed at the end.
                If xDS_Data.Tables.Contains("lagereingang") And xDS_Data.Tables.Contains("maschineneinsatz") Then

                    ' Tabelle lagereingang  
                    Dim mylagereingangTable As DataTable = xDS_Data.Tables("lagereingang")
                    ' Tabelle maschineneinsatz
                    Dim myeinsatzTable As DataTable = xDS_Data.Tables("maschineneinsatz")

                    ' Quellen ohne Eintrag
                    myListProdukt.Add("-1", "NULL (ohne Zuordnung)")
                    ' The key "-1" stands for "no link" and becomes an IS NULL test below. If a
                    ' real product or machine already uses id "-1", Add throws, the outer Catch
                    ' shows the message, and the refresh is skipped.
                    myListMaschine.Add("-1", "NULL (ohne Zuordnung)")

                    ' Every product is paired with every machine. Example: 3 products and 2
                    ' machines, each list grown by "-1", give 4 × 3 = 12 pairs, and each pair runs
                    ' one filter on each source table.
                    For Each myFkprodukt As String In myListProdukt.Keys
                        For Each myFkfahrzeug As String In myListMaschine.Keys
                            ' Example: product "7" with machine "-1" gives the filter
                            ' "fkprodukt='7' AND fkfahrzeug IS NULL". The ids are put in quotes,
                            ' so they are compared as text.
                            Dim myFkproduktchk As String = "='" & myFkprodukt & "'"
                            Dim myFkfahrzeugchk As String = "='" & myFkfahrzeug & "'"
                            If myFkprodukt = "-1" Then myFkproduktchk = " IS NULL"
                            If myFkfahrzeug = "-1" Then myFkfahrzeugchk = " IS NULL"
                            Dim myCount_Rows As Integer = 0

                            ' Total net mass, fed either by netto or by brutto minus tara.
                            Dim mySumSumMasse As Double = 0

                            Dim myMinNutzlast As Double = 0
                            ' Each Avg variable first counts the valid values and is turned into a
                            ' mean after the loop. The matching _Summe variable holds the total.
                            Dim myAvgNutzlast As Double = 0
                            Dim myAvgNutzlast_Summe As Double = 0
                            Dim myMaxNutzlast As Double = 0

                            ' Date.MinValue marks "no date yet" for both ends of the range. It
                            ' reaches the report unchanged when no row of either table has a
                            ' usable date.
                            Dim myMinDate As Date = Date.MinValue
                            Dim myMaxDate As Date = Date.MinValue
                            Dim myMinLeerGewicht As Double = 0
                            Dim myAvgLeerGewicht As Double = 0
                            Dim myAvgLeerGewicht_Summe As Double = 0
                            Dim myMaxLeerGewicht As Double = 0
                            Dim myMinGesamtGewicht As Double = 0
                            Dim myAvgGesamtGewicht As Double = 0
                            Dim myAvgGesamtGewicht_Summe As Double = 0
                            Dim myMaxGesamtGewicht As Double = 0

                            Dim myMinTmAnteil As Double = 0
                            Dim myAvgTmAnteil As Double = 0
                            Dim myAvgTmAnteil_Summe As Double = 0
                            Dim myMaxTmAnteil As Double = 0
                            ' Number of rows with a usable dry-matter share, taken from the
                            ' counter before that counter becomes a mean.
                            Dim myTotalCountAnalysen As Double = 0

                            ' ermittelt aus Maschineneinsätze
                            Dim mySum_Kraftstoffverbrauch As Double = 0
                            ' Operating hours summed over the usage rows, which feed both the cost
                            ' and the decision to keep the row.
                            Dim mySum_Tankliste_MHBetrieb As Double = 0

                            ''' <summary>Lagereingang Sammelansicht summenfelder</summary>
                            Dim myFilterLager As String = "fkprodukt" & myFkproduktchk & " AND fkfahrzeug" & myFkfahrzeugchk

                            For Each xRow As DataRow In mylagereingangTable.Select(myFilterLager)
                                ' Counts every matching weighing row, even one where none of the
                                ' values parse.
                                myCount_Rows += 1

                                ' Summieren Bruttogewicht Gesamt Gewicht
                                Dim myBrutto As Double = -1
                                If Not xRow.IsNull("brutto") Then
                                    If Double.TryParse(xRow("brutto").ToString, myBrutto) Then
                                        ' 0 serves as "no minimum yet", so the first valid weight
                                        ' always replaces it, and so does any later value while
                                        ' the minimum is still 0.
                                        If myMinGesamtGewicht = 0 Or myBrutto < myMinGesamtGewicht Then myMinGesamtGewicht = myBrutto
                                        If myBrutto > myMaxGesamtGewicht Then myMaxGesamtGewicht = myBrutto
                                        myAvgGesamtGewicht_Summe += myBrutto
                                        myAvgGesamtGewicht += 1
                                    End If
                                End If

                                ' Summieren Taragewicht Leer Gewicht
                                Dim myTara As Double = -1
                                If Not xRow.IsNull("tara") Then
                                    If Double.TryParse(xRow("tara").ToString, myTara) Then
                                        If myMinLeerGewicht = 0 Or myTara < myMinLeerGewicht Then myMinLeerGewicht = myTara
                                        If myTara > myMaxLeerGewicht Then myMaxLeerGewicht = myTara
                                        myAvgLeerGewicht_Summe += myTara
                                        myAvgLeerGewicht += 1
                                    End If
                                End If

                                ' Summieren Nettogewicht Nutzlast
                                Dim myNetto As Double = -1
                                If Not xRow.IsNull("netto") Then
                                    If Double.TryParse(xRow("netto").ToString, myNetto) Then
                                        ' Same 0-as-unset rule for the minimum net load.
                                        If myMinNutzlast = 0 Or myNetto < myMinNutzlast Then myMinNutzlast = myNetto
                                        If myNetto > myMaxNutzlast Then myMaxNutzlast = myNetto
                                        myAvgNutzlast_Summe += myNetto
                                        myAvgNutzlast += 1
                                        ' A parsed netto counts toward the total mass as well as
                                        ' the load statistics.
                                        mySumSumMasse += myNetto
                                    End If
                                End If

                                ' Falls keine Nettogewichtsangabe,
                                ' die Nutzlast aussen Brutto - Tara ermitteln
                                If myNetto = -1 And myBrutto >= 0 And myTara >= 0 Then
                                    ' Example: brutto 18000, tara 6000 and a null netto add 12000
                                    ' to the mass. A netto that is present but unparsable has
                                    ' already become 0, so this fallback does not run for it.
                                    mySumSumMasse += myBrutto - myTara
                                End If

                                ' Summieren Trockenmasseanteil
                                If Not xRow.IsNull("tmanteil") Then
                                    Dim myTMAnteil As Double = -1
                                    If Double.TryParse(xRow("tmanteil").ToString, myTMAnteil) Then
                                        If myTMAnteil < myMinTmAnteil Then myMinTmAnteil = myTMAnteil
                                        If myTMAnteil > myMaxTmAnteil Then myMaxTmAnteil = myTMAnteil
                                        myAvgTmAnteil_Summe += myTMAnteil
                                        myAvgTmAnteil += 1
                                    End If
                                End If

                                ' Datum gesamt
                                If Not xRow.IsNull("datum") Then
                                    Dim myDatum As Date = Date.MinValue
                                    If String_To_Date(xRow("datum").ToString, myDatum) Then
                                        ' The first usable date sets the minimum, because
                                        ' Date.MinValue is treated as unset.
                                        If myMinDate = Date.MinValue Or myDatum < myMinDate Then myMinDate = myDatum
                                        If myDatum > myMaxDate Then myMaxDate = myDatum
                                    End If
                                End If
                            Next

                            ' Nutzlast (Summe Netto)
                            If myAvgNutzlast > 0 Then myAvgNutzlast = myAvgNutzlast_Summe / myAvgNutzlast
                            ' Leergewicht (Summe Tara)
                            If myAvgLeerGewicht > 0 Then myAvgLeerGewicht = myAvgLeerGewicht_Summe / myAvgLeerGewicht
                            ' Gesamtgewicht
                            If myAvgGesamtGewicht > 0 Then myAvgGesamtGewicht = myAvgGesamtGewicht_Summe / myAvgGesamtGewicht

                            ' The analysis count must be copied before the next step turns the
                            ' counter into a mean. Example: shares 30, 34 and 35 give a count of 3
                            ' and a mean of 33. The weight means above follow the same pattern and
                            ' stay 0 when no value was valid.
                            If myAvgTmAnteil > 0 Then myTotalCountAnalysen = myAvgTmAnteil
                            ' Trockenmasseanteil Mittelwert
                            If myAvgTmAnteil > 0 Then myAvgTmAnteil = myAvgTmAnteil_Summe / myAvgTmAnteil


                            ''' <summary>Maschineneinsätze Sammelansicht summenfelder</summary>
                            Dim myFilterMaschine As String = "fkprodukt" & myFkproduktchk & " AND fkfahrzeug" & myFkfahrzeugchk

                            ' Uses the same product and machine filter as the weighings, so both
                            ' tables feed one report row per pair.
                            For Each xRow As DataRow In myeinsatzTable.Select(myFilterMaschine)
                                ' Betriebsstundenzähler
                                If Not xRow.IsNull("mh_beginn") And Not xRow.IsNull("mh_ende") Then
                                    ' Rows with a null in either reading were already skipped.
                                    ' Here both readings must parse and be above 0, and And runs
                                    ' both TryParse calls even when the first one fails.
                                    Dim myMh_Beginn As Double = -1
                                    Dim myMh_Ende As Double = -1
                                    If Double.TryParse(xRow("mh_beginn").ToString, myMh_Beginn) And _
                                        Double.TryParse(xRow("mh_ende").ToString, myMh_Ende) And myMh_Beginn > 0 And myMh_Ende > 0 Then
                                        ' The operating hours add up as end minus start per
                                        ' record. Example: 1250.0 to 1262.5 adds 12.5. A missing
                                        ' reading is stored as 0 and adds nothing.
                                        mySum_Tankliste_MHBetrieb += myMh_Ende - myMh_Beginn
                                    End If
                                End If

                                ' Kraftstoffverbrauch
                                If Not xRow.IsNull("kraftstoffverbrauch") Then
                                    Dim myWert As Double = -1
                                    If Double.TryParse(xRow("kraftstoffverbrauch").ToString, myWert) Then
                                        ' Every parsed value is added, with no check on its sign.
                                        mySum_Kraftstoffverbrauch += myWert
                                    End If
                                End If

                                ' Datum gesamt aus den Einsatzdaten
                                If Not xRow.IsNull("datum") Then
                                    Dim myDatum As Date = Date.MinValue
                                    If String_To_Date(xRow("datum").ToString, myDatum) Then
                                        ' Dates from usage rows widen the range that the weighing
                                        ' rows started for the same pair.
                                        If myMinDate = Date.MinValue Or myDatum < myMinDate Then myMinDate = myDatum
                                        If myMaxDate = Date.MaxValue Or myDatum > myMaxDate Then myMaxDate = myDatum
                                    End If
                                End If
                            Next

                            ' Kosten Arbeit / Fremdleistungen
                            Dim myKosten_Arbeit As Double = 0
                            ' Only a real machine gets a cost. Pairs with the "-1" machine keep 0
                            ' euros.
                            If Not myFkfahrzeug = "-1" Then
                                Dim mySpalte As String = "stundensatz"
                                Dim myStunden As Double = 0
                                Dim myMh_Betrieb As Double = mySum_Tankliste_MHBetrieb
                                ' The hourly rate comes from the "stundensatz" column of the
                                ' machine row with this id. If several rows share the id, the last
                                ' non-null one wins. An unparsable rate counts as 0 and raises
                                ' myhint_count.
                                If myMaschineTable.Columns.Contains("id") And myMaschineTable.Columns.Contains(mySpalte) Then
                                    Dim myFilter As String = "id='" & myFkfahrzeug & "'"
                                    If myMaschineTable.Select(myFilter).Length > 0 Then
                                        For Each xRow As DataRow In myMaschineTable.Select(myFilter)
                                            If Not xRow.IsNull(mySpalte) Then
                                                If Not Double.TryParse(xRow(mySpalte).ToString, myStunden) Then
                                                    myStunden = 0
                                                    myhint_count += 1
                                                End If
                                            End If
                                        Next
                                    End If
                                End If

                                ' Arbeitskosten
                                Dim myKosten_Arbeitszeit_Summe As Double = 0
                                Dim myKosten_Kraftstoffverbrauch_Summe As Double = 0
                                ' Example: a rate of 45 and 12.5 hours give 562.5. With a diesel
                                ' price of 1.5 and 300 fuel units the fuel part is 450, so the
                                ' "euro" column gets 1012.5. Each part stays 0 unless both of its
                                ' factors are positive.
                                If myStunden > 0 And myMh_Betrieb > 0 Then
                                    ' was kostet die Arbeitszeit insgesamt 
                                    myKosten_Arbeitszeit_Summe = myStunden * myMh_Betrieb
                                End If

                                If myDefault_Preis_Dieselkraftstoff > 0 And mySum_Kraftstoffverbrauch > 0 Then
                                    ' was kostet der Kraftstoffverbrauch insgesamt 
                                    myKosten_Kraftstoffverbrauch_Summe = myDefault_Preis_Dieselkraftstoff * mySum_Kraftstoffverbrauch
                                End If
                                myKosten_Arbeit = myKosten_Arbeitszeit_Summe + myKosten_Kraftstoffverbrauch_Summe
                            End If

                            ' Bericht ergänzen
                            Dim myReportRow(myReportTable.Columns.Count - 1) As Object
                            With myReportRow
                                Dim myColName As String

                                myColName = "fkbga"
                                ' fkbga is always written as 0, and bga gets the farm id.
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(0, myReportTable.Columns(myColName).Ordinal)
                                myColName = "bga"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myFarmId, myReportTable.Columns(myColName).Ordinal)

                                myColName = "fkprodukt"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myFkprodukt, myReportTable.Columns(myColName).Ordinal)
                                myColName = "produkt"
                                ' The lookup cannot miss, because the key comes from enumerating
                                ' this same list.
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myListProdukt(myFkprodukt), myReportTable.Columns(myColName).Ordinal)

                                myColName = "fkfahrzeug"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myFkfahrzeug, myReportTable.Columns(myColName).Ordinal)
                                myColName = "fahrzeug"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myListMaschine(myFkfahrzeug), myReportTable.Columns(myColName).Ordinal)

                                myColName = "literkraftstoff"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(mySum_Kraftstoffverbrauch, myReportTable.Columns(myColName).Ordinal)
                                myColName = "mh_tankliste"
                                ' The same hour total goes into both "mh_tankliste" and
                                ' "mh_ressourcenumfang".
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(mySum_Tankliste_MHBetrieb, myReportTable.Columns(myColName).Ordinal)

                                myColName = "euro"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myKosten_Arbeit, myReportTable.Columns(myColName).Ordinal)


                                myColName = "mh_ressourcenumfang"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(mySum_Tankliste_MHBetrieb, myReportTable.Columns(myColName).Ordinal)
                                myColName = "summasse"
                                ' Mass, weighing count, mean share and analysis count are written
                                ' only when positive, so pairs without them leave those cells as
                                ' Nothing rather than 0. The row itself is added only if hours or
                                ' mass are positive.
                                If myReportTable.Columns.Contains(myColName) Then If mySumSumMasse > 0 Then .SetValue(mySumSumMasse, myReportTable.Columns(myColName).Ordinal)
                                myColName = "anzwiegungen"
                                If myReportTable.Columns.Contains(myColName) Then If myCount_Rows > 0 Then .SetValue(myCount_Rows, myReportTable.Columns(myColName).Ordinal)

                                myColName = "minnutzlast"
                                ' Minimum, mean and maximum are written even when they are 0,
                                ' meaning no valid value was found.
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMinNutzlast, myReportTable.Columns(myColName).Ordinal)
                                myColName = "avgnutzlast"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myAvgNutzlast, myReportTable.Columns(myColName).Ordinal)
                                myColName = "maxnutzlast"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMaxNutzlast, myReportTable.Columns(myColName).Ordinal)

                                myColName = "mindate"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMinDate, myReportTable.Columns(myColName).Ordinal)
                                myColName = "maxdate"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMaxDate, myReportTable.Columns(myColName).Ordinal)


                                myColName = "minleergewicht"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMinLeerGewicht, myReportTable.Columns(myColName).Ordinal)
                                myColName = "avgleergewicht"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myAvgLeerGewicht, myReportTable.Columns(myColName).Ordinal)
                                myColName = "maxleergewicht"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMaxLeerGewicht, myReportTable.Columns(myColName).Ordinal)

                                myColName = "mingesamtgewicht"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMinGesamtGewicht, myReportTable.Columns(myColName).Ordinal)
                                myColName = "avggesamtgewicht"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myAvgGesamtGewicht, myReportTable.Columns(myColName).Ordinal)
                                myColName = "maxgesamtgewicht"
                                If myReportTable.Columns.Contains(myColName) Then .SetValue(myMaxGesamtGewicht, myReportTable.Columns(myColName).Ordinal)

                                myColName = "avgtmanteil"
                                ' Both dry-matter columns depend on the mean being positive, which
                                ' needs at least one analysis with a positive total.
                                If myReportTable.Columns.Contains(myColName) Then If myAvgTmAnteil > 0 Then .SetValue(myAvgTmAnteil, myReportTable.Columns(myColName).Ordinal)
                                myColName = "anztmanalysen"
                                If myReportTable.Columns.Contains(myColName) Then If myAvgTmAnteil > 0 Then .SetValue(myTotalCountAnalysen, myReportTable.Columns(myColName).Ordinal)
                            End With

                            ' Report nur ergänzen, wenn Daten vorhanden sind
                            ' Betriebsstundenzähler
                            If mySum_Tankliste_MHBetrieb > 0 Or mySumSumMasse > 0 Then myReportTable.Rows.Add(myReportRow)
                        Next
                    Next
                End If
            End If

            ' Berichterstellung anstossen
            ReportViewer1.RefreshReport()

        Catch Emsg As Exception
            MsgBox(Emsg.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Reads one cell as a Double and reports success. A null cell gives True with 0, and parseable
    ''' text gives True with the parsed value. A missing column, empty text or a failed parse gives
    ''' False. A failed parse leaves 0 behind, while a missing column leaves myDbl untouched. Any
    ''' exception is shown as a message and gives False.
    ''' </summary>
    Private Function Read_DataRowItem_ToDouble(ByRef xRow As DataRow, _
                                               ByVal xColName As String, _
                                               ByRef myDbl As Double) As Boolean
        Dim myResult As Boolean = False
        Try
            If xRow.Table.Columns.Contains(xColName) Then
                If Not xRow.IsNull(xColName) Then
                    If xRow(xColName).ToString.Length > 0 Then
                        ' The cell object is passed where TryParse expects text and is converted
                        ' implicitly before parsing.
                        If Double.TryParse(xRow(xColName), myDbl) Then
                            myResult = True
                        End If
                    End If
                Else
                    ' A null cell counts as success with 0, unlike empty text, which returns
                    ' False.
                    myDbl = 0
                    myResult = True
                End If
            End If

        Catch Emsg As Exception
            MsgBox(Emsg.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

        Return myResult
    End Function
End Class
