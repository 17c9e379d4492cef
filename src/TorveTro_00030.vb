''' <summary>
''' A dialog form that, when loaded, builds a per-product and per-machine summary report from tables
''' in a data set handed over by the caller. The constructor must receive that data set before Load
''' runs, because Load reads only the stored references. Load first settles a diesel price, then
''' builds id-to-name lists from the machine, product and contact tables. For every product and
''' machine pair, plus an unassigned entry on each side, it totals weighings from lagereingang and
''' machine use from maschineneinsatz. It then prices hours and fuel, writes one row into
''' DataTableReport24 and refreshes the ReportViewer.
''' </summary>
Public Class TorveTro_00030

#Region "local variables, properties and functions ..."
    ''' <summary>
    ''' Source data set for Load; the New instance is replaced in the constructor by the caller's
    ''' data set, so this form reads the same object the caller holds.
    ''' </summary>
    Private xDS_Data As New DataSet
    ''' <summary>
    ''' Replaced by the caller's list data set in the constructor; exposed through myDS_List.
    ''' </summary>
    Private xDS_List As New DataSet

    ''' <summary>
    ''' Farm id given to the constructor; Load writes it into the bga column of each report row.
    ''' </summary>
    Private xFarmId As String = String.Empty
    ''' <summary>
    ''' Caller's SQL parameter collection, kept as a reference and exposed as mySqlParamColl.
    ''' </summary>
    Private xSqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl
    ''' <summary>
    ''' Key passed in by the caller and stored as given.
    ''' </summary>
    Private xBeraterKey As String = String.Empty

    ''' <summary>
    ''' Read-only access to the stored source data set; returns the caller's object, not a copy.
    ''' </summary>
    Private ReadOnly Property myDS_Data As DataSet
        Get
            Return xDS_Data
        End Get
    End Property

    Private ReadOnly Property myDS_List As DataSet
        Get
            Return xDS_List
        End Get
    End Property

    ''' <summary>
    ''' Exposes the SQL parameter collection to other code in the same assembly.
    ''' </summary>
    Friend ReadOnly Property mySqlParamColl() As TalviRio_SQL.SqlParamColl
        Get
            Return xSqlParamColl
        End Get
    End Property

    ''' <summary>
    ''' Exposes the farm id; Load reads it here when filling the bga column.
    ''' </summary>
    Friend ReadOnly Property myFarmId() As String
        Get
            Return xFarmId
        End Get
    End Property


    ''' <summary>
    ''' Stores all inputs before InitializeComponent, so the fields are set before any designer code
    ''' or the Load event can use them; any exception is shown in a message box instead of being
    ''' raised to the caller.
    ''' </summary>
    Friend Sub New(ByVal yFarmId As String, ByRef yDS_data As DataSet, ByRef yDS_list As DataSet, _
                   ByRef SqlParamColl As TalviRio_SQL.SqlParamColl, ByVal myBeraterKey As String)

        Try
            xFarmId = yFarmId
            xDS_Data = yDS_data
            xDS_List = yDS_list
            xSqlParamColl = SqlParamColl
            xBeraterKey = myBeraterKey

            ' This call is required by the designer.
            InitializeComponent()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub


#End Region

#Region "EventHandler_ClosingButton ..."

    ''' <summary>
    ''' Sets DialogResult to OK before closing, so a caller using ShowDialog gets OK back when the
    ''' form is left through this button.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

#Region "EventHandler_Form ..."

    Private Sub TorveTro_00030_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Removes the delegate that Load attaches with AddHandler, so the form does not keep
            ' that subscription after disposal.
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole report in one pass; every step runs inside a single Try, so any exception
    ''' stops the build, shows the message, and leaves the rows added so far in the report table.
    ''' </summary>
    Private Sub TorveTro_00030_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            '
            ' Zusammenfassung
            '
            Dim intI As Integer = 0
            ' Alias set to one of the three lists before each table loop, so the three loops below
            ' share identical code and each fills its own list.
            Dim myList As SortedList(Of String, String)
            Dim listMaschine As New SortedList(Of String, String)
            Dim listProdukt As New SortedList(Of String, String)
            Dim listKontakte As New SortedList(Of String, String)

            ' Diesel price per litre; stays 0 until a parsed value or the default replaces it, and
            ' a value of 0 later disables the fuel cost term.
            Dim myPreis As Double = 0

            ' Column in ergaenzungsdaten that holds the diesel price.
            Dim myKey As String = "kg13001"
            Dim myTmpTable As String = "ergaenzungsdaten"

            '
            ' PREIS ...
            ' 
            If xDS_Data.Tables.Contains(myTmpTable) Then
                ' The table and column checks let the price step be skipped when either is absent,
                ' leaving the price at 0.
                Dim xTable As DataTable = xDS_Data.Tables(myTmpTable)

                If xTable.Columns.Contains(myKey) Then
                    ' Every row is visited, so the last row with a non-null price decides the
                    ' result; a text that does not parse resets the price to 0, which is then
                    ' replaced by TorveTro_00001.GetDefault_Preis_Dieselkraftstoff.
                    For Each myRow As DataRow In xTable.Rows
                        If Not myRow.IsNull(myKey) Then
                            If Not Double.TryParse(myRow.Item(myKey).ToString, myPreis) Then myPreis = 0
                        End If
                    Next
                End If
            End If

            '
            ' Ersatzdaten ...
            ' 
            If myPreis = 0 Then myPreis = TorveTro_00001.GetDefault_Preis_Dieselkraftstoff

            ' The same variable is reused as the table name for each lookup list that follows.
            myTmpTable = "maschine"

            ' Declared outside the block because the hourly-rate lookup further down reads this
            ' same machine table again.
            Dim rTable As DataTable = Nothing
            Dim rRow1 As DataRow
            Dim rRows1() As DataRow

            ' Machine list maps id text to bezeichnung; rows with a null id or null name are
            ' skipped.
            myList = listMaschine
            If xDS_Data.Tables.Contains(myTmpTable) Then
                rTable = xDS_Data.Tables(myTmpTable)
                If rTable.Columns.Contains("id") And rTable.Columns.Contains("bezeichnung") Then
                    rRows1 = rTable.Select
                    For Each rRow1 In rRows1
                        If Not rRow1.IsNull("id") And Not rRow1.IsNull("bezeichnung") Then
                            ' The first row for an id keeps its name; a later row with the same id
                            ' is not added and only raises the intI counter.
                            If Not myList.ContainsKey(rRow1.Item("id").ToString) Then
                                myList.Add(rRow1.Item("id").ToString, rRow1.Item("bezeichnung").ToString)
                            Else
                                intI += 1
                            End If
                        End If
                    Next
                End If
            End If

            myTmpTable = "produkt"
            ' Product list, filled by the same rules as the machine list: key id, value
            ' bezeichnung, first occurrence kept.
            myList = listProdukt
            If xDS_Data.Tables.Contains(myTmpTable) Then
                Dim pTable As DataTable = xDS_Data.Tables(myTmpTable)
                If pTable.Columns.Contains("id") And pTable.Columns.Contains("bezeichnung") Then
                    rRows1 = pTable.Select
                    For Each rRow1 In rRows1
                        If Not rRow1.IsNull("id") And Not rRow1.IsNull("bezeichnung") Then
                            If Not myList.ContainsKey(rRow1.Item("id").ToString) Then
                                myList.Add(rRow1.Item("id").ToString, rRow1.Item("bezeichnung").ToString)
                            Else
                                intI += 1
                            End If
                        End If
                    Next
                End If
            End If

            myTmpTable = "kontakt"
            ' Contact list, filled by the same rules; the report loops below do not read it.
            myList = listKontakte
            If xDS_Data.Tables.Contains(myTmpTable) Then
                Dim kTable As DataTable = xDS_Data.Tables(myTmpTable)
                If kTable.Columns.Contains("id") And kTable.Columns.Contains("bezeichnung") Then
                    rRows1 = kTable.Select
                    For Each rRow1 In rRows1
                        If Not rRow1.IsNull("id") And Not rRow1.IsNull("bezeichnung") Then
                            If Not myList.ContainsKey(rRow1.Item("id").ToString) Then
                                myList.Add(rRow1.Item("id").ToString, rRow1.Item("bezeichnung").ToString)
                            Else
                                intI += 1
                            End If
                        End If
                    Next
                End If
            End If

            '
            ' Daten aufbereiten ...
            ' 
            If Not Me.DataSetReport.Tables.Contains("DataTableReport24") Then
                ' Without the designer table DataTableReport24 there is nothing to fill, so Load
                ' stops here and leaves the viewer unrefreshed.
                MsgBox("Für den Bericht vorausgesetzte Systemressourcen sind nicht verfügbar. Der Bericht kann nicht geladen werden. Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If

            Dim myReportTable As DataTable = Me.DataSetReport.Tables("DataTableReport24")
            ' Clears earlier rows, so loading the form again does not add a second set of rows for
            ' the same pairs.
            myReportTable.Rows.Clear()

            ' Both journals are required; if either is missing, no pairs are evaluated and the
            ' report shows an empty table after the refresh.
            If xDS_Data.Tables.Contains("lagereingang") And xDS_Data.Tables.Contains("maschineneinsatz") Then
                Dim myLagerTable As DataTable = xDS_Data.Tables("lagereingang")
                Dim myEinsatzTable As DataTable = xDS_Data.Tables("maschineneinsatz")

                ' Adds the key -1 on both sides so that rows with no product or no machine get
                ' their own report rows; Add raises an exception if a table already held an id of
                ' -1.
                listProdukt.Add("-1", "NULL (ohne Zuordnung)")
                listMaschine.Add("-1", "NULL (ohne Zuordnung)")

                ' Visits every product and machine pair, including the unassigned entries, so 3
                ' products and 2 machines give 4 by 3, that is 12 pairs, each with its own totals.
                For Each myProduktKey As String In listProdukt.Keys
                    For Each myMaschineKey As String In listMaschine.Keys
                        '
                        Dim myProduktSelect As String = "='" + myProduktKey.Replace("'", "''") + "'"
                        ' Single quotes in a key are doubled so the key stays one string literal
                        ' inside the DataTable.Select filter expression.
                        Dim myMaschineSelect As String = "='" + myMaschineKey.Replace("'", "''") + "'"

                        ' The unassigned key turns into an IS NULL test, which matches journal
                        ' rows whose foreign key is empty.
                        If myProduktKey = "-1" Then myProduktSelect = " IS NULL"
                        If myMaschineKey = "-1" Then myMaschineSelect = " IS NULL"

                        ' in Lagerjournal selektieren ...
                        Dim myWiegungen As Integer = 0 '                    COUNT
                        ' Total useful mass: the sum of netto values, or of brutto minus tara
                        ' where netto is null.
                        Dim mySumMasse As Double = 0 '                               summasse
                        Dim myMinNutzlast As Double = 0 '                            minnutzlast
                        Dim myAvgNutzlast As Double = 0 '                            avgnutzlast
                        Dim myMaxNutzlast As Double = 0 '                            maxnutzlast
                        ' Sums and counts kept apart so that each average divides only by the rows
                        ' that supplied that value.
                        Dim mySumNutzlast As Double = 0
                        Dim myCntNutzlast As Double = 0
                        ' Date.MinValue serves as the not-yet-set mark for the earliest date; it
                        ' stays in the row if no date parses.
                        Dim myMinDate As Date = Date.MinValue '                      mindate 
                        Dim myMaxDate As Date = Date.MinValue '                      maxdate
                        Dim myMinLeergewicht As Double = 0 '                         minleergewicht 
                        Dim myAvgLeergewicht As Double = 0 '                         avgleergewicht 
                        Dim myMaxLeergewicht As Double = 0 '                         maxleergewicht
                        Dim mySumLeergewicht As Double = 0
                        Dim myCntLeergewicht As Double = 0
                        Dim myMinGesamtGewicht As Double = 0 '                       mingesamtgewicht
                        Dim myAvgGesamtGewicht As Double = 0 '                       avggesamtgewicht
                        Dim mySumGesamtGewicht As Double = 0
                        Dim myCntGesamtGewicht As Double = 0
                        Dim myMaxGesamtGewicht As Double = 0 '                       maxgesamtgewicht
                        Dim myMinTmAnteil As Double = 0 '                            mintmanteil
                        Dim myAvgTmAnteil As Double = 0 '                            avgtmanteil
                        Dim myMaxTmAnteil As Double = 0 '                            maxtmanteil
                        Dim myAnzTmAnalyse As Double = 0 '                           anztmanalysen 
                        Dim mySumTmAnteil As Double = 0
                        Dim myCntTmAnteil As Double = 0

                        '
                        Dim dMasse, dNettoMasse As Double
                        Dim dLeergutMasse As Double
                        Dim dTmAnteil As Double
                        '
                        Dim rsRow As DataRow
                        Dim rsRows() As DataRow
                        '
                        ' Lagerjournal fkfahrzeug, fkprodukt
                        ' Selektieren und Durchschnitt bilden ...
                        '
                        rsRows = myLagerTable.Select("fkprodukt" + myProduktSelect + " AND fkfahrzeug" + myMaschineSelect)

                        ' Each matching weighing row counts once, whether or not any of its
                        ' weights parse.
                        For Each rsRow In rsRows
                            myWiegungen += 1

                            ' Bruttomasse 
                            dMasse = -1
                            ' -1 marks a missing brutto; note that a failed TryParse sets dMasse
                            ' to 0, not -1, and that parsing uses the current culture.
                            If Not rsRow.IsNull("brutto") Then
                                ' im Datatype steht DOUBLE, kommt aber als STRING zurück, deswegen ...
                                If Double.TryParse(rsRow.Item("brutto").ToString, dMasse) Then
                                    ' minimale Masse
                                    If myMinGesamtGewicht = 0 Or dMasse < myMinGesamtGewicht Then myMinGesamtGewicht = dMasse

                                    ' maximale Masse
                                    If dMasse > myMaxGesamtGewicht Then myMaxGesamtGewicht = dMasse

                                    ' Summe der Bruttomassen
                                    mySumGesamtGewicht += dMasse
                                    ' A minimum of 0 counts as unset, so the first parsed brutto
                                    ' always becomes the minimum; 500 then 420 give a minimum of
                                    ' 420, a maximum of 500 and a sum of 920 over 2 values.
                                    myCntGesamtGewicht += 1
                                End If
                            End If

                            ' Leergewicht ermitteln
                            dLeergutMasse = -1
                            ' Tara follows the same min, max, sum and count rules as brutto, with
                            ' 0 as the unset minimum.
                            If Not rsRow.IsNull("tara") Then
                                ' im Datatype steht DOUBLE, kommt aber als STRING zurück, deswegen ...
                                If Double.TryParse(rsRow.Item("tara").ToString, dLeergutMasse) Then
                                    ' minimale Masse
                                    If myMinLeergewicht = 0 Or dLeergutMasse < myMinLeergewicht Then myMinLeergewicht = dLeergutMasse

                                    ' The maximum starts at 0, so it stays 0 when every tara is 0
                                    ' or no tara parses.
                                    If dLeergutMasse > myMaxLeergewicht Then myMaxLeergewicht = dLeergutMasse
                                    mySumLeergewicht += dLeergutMasse
                                    myCntLeergewicht += 1
                                End If
                            End If

                            ' Nettomasse ermitteln
                            dNettoMasse = -1
                            ' Netto is read with the same rules as the other weights; dNettoMasse
                            ' stays -1 only when the column is null.
                            If Not rsRow.IsNull("netto") Then
                                ' im Datatype steht DOUBLE, kommt aber als STRING zurück, deswegen ...
                                If Double.TryParse(rsRow.Item("netto").ToString, dNettoMasse) Then
                                    ' minimale Masse
                                    If myMinNutzlast = 0 Or dNettoMasse < myMinNutzlast Then myMinNutzlast = dNettoMasse

                                    ' maximale Masse
                                    If dNettoMasse > myMaxNutzlast Then myMaxNutzlast = dNettoMasse

                                    ' Summe der Nettomassen
                                    mySumNutzlast += dNettoMasse
                                    myCntNutzlast += 1

                                    ' A parsed netto goes into the mass total directly, and the
                                    ' brutto and tara of this row are not used for it.
                                    mySumMasse += dNettoMasse
                                End If
                            End If

                            ' wenn keine Nettomasse ...
                            If dNettoMasse = -1 And dMasse >= 0 And dLeergutMasse >= 0 Then
                                ' Fallback when netto is null: brutto 18400 and tara 7400 add
                                ' 11000 to the total; the -1 marks on the other two values keep
                                ' missing weights out of the difference.
                                mySumMasse += (dMasse - dLeergutMasse)
                            End If

                            ' TM-Analysen
                            If Not rsRow.IsNull("tmanteil") Then
                                ' Dry-matter share: min and max start at 0 here, so the minimum
                                ' moves only for negative values.
                                dTmAnteil = -1
                                If Double.TryParse(rsRow.Item("tmanteil").ToString, dTmAnteil) Then
                                    ' minimal
                                    If dTmAnteil < myMinTmAnteil Then myMinTmAnteil = dTmAnteil

                                    ' maximal
                                    If dTmAnteil > myMaxTmAnteil Then myMaxTmAnteil = dTmAnteil

                                    ' Summe TM-Analysen
                                    mySumTmAnteil += dTmAnteil
                                    ' The count of parsed analyses also becomes anztmanalysen
                                    ' after the loop.
                                    myCntTmAnteil += 1
                                End If
                            End If

                            '
                            ' Lagerdatum
                            '
                            If Not rsRow.IsNull("datum") Then
                                Dim mydate As Date = Nothing
                                ' Earliest and latest dates span both journals, because the
                                ' machine-use loop below updates the same two variables.
                                If TorveTro.myData.Parser.String_To_Date(rsRow.Item("datum").ToString, mydate) Then
                                    ' frühestes Erntedatum
                                    If myMinDate = Date.MinValue Or mydate < myMinDate Then myMinDate = mydate

                                    ' oberstes Erntedatum
                                    If mydate > myMaxDate Then myMaxDate = mydate
                                End If
                            End If
                        Next

                        '
                        ' mittlere Bruttomasse der Wiegungen ermitteln
                        '
                        If myCntGesamtGewicht > 0 Then myAvgGesamtGewicht = mySumGesamtGewicht / myCntGesamtGewicht

                        '
                        ' mittleres Leergewicht der Wiegungen ermitteln
                        '
                        If myCntLeergewicht > 0 Then myAvgLeergewicht = mySumLeergewicht / myCntLeergewicht

                        '
                        ' mittlere Nettomasse der Wiegungen ermitteln
                        '
                        If myCntNutzlast > 0 Then myAvgNutzlast = mySumNutzlast / myCntNutzlast

                        '
                        ' mittlerer TM-Anteil der Analysen ermitteln
                        '
                        If myCntTmAnteil > 0 Then myAvgTmAnteil = mySumTmAnteil / myCntTmAnteil

                        ' Copies the analysis count into the value written to anztmanalysen.
                        If myCntTmAnteil > 0 Then myAnzTmAnalyse = myCntTmAnteil

                        '
                        ' Maschineneinsatz
                        '
                        Dim myTotalFuel As Double = 0
                        ' Operating hours summed over all matching machine-use rows for this pair.
                        Dim myTotalMH As Double = 0
                        Dim myTotDieselkosten As Double = 0
                        '
                        ' Maschineneinsatz fkfahrzeug und fkprodukt
                        ' Selektieren und im Tankvorgang durchlaufen ...
                        '
                        rsRows = myEinsatzTable.Select("fkprodukt" + myProduktSelect + " AND fkfahrzeug" + myMaschineSelect)
                        ' Uses the same product and machine filter as the weighing query, so hours
                        ' and fuel belong to the same pair.
                        For Each rsRow In rsRows
                            ' addiert die Betriebsstunden eines MHD, 
                            ' getrennt kumuliert nach Projekt und Produkt
                            If Not rsRow.IsNull("mh_beginn") And Not rsRow.IsNull("mh_ende") Then
                                Dim mhAnfangsstand As Double = -1
                                Dim mhEndstand As Double = -1

                                ' And evaluates both TryParse calls, and the hours are added only
                                ' if both readings parse and neither is the 0 of a missing reading.
                                ' Example: mh_beginn 1195.0 and mh_ende 1203.5 add 8.5 hours.
                                If Double.TryParse(rsRow.Item("mh_beginn").ToString, mhAnfangsstand) And Double.TryParse(rsRow.Item("mh_ende").ToString, mhEndstand) And mhAnfangsstand > 0 And mhEndstand > 0 Then
                                    ' nur, wenn beide Werte fehlerfrei ermittelt worden sind ...
                                    myTotalMH += (mhEndstand - mhAnfangsstand)
                                End If
                            End If

                            '
                            ' Dieselverbrauch ...
                            '
                            If Not rsRow.IsNull("kraftstoffverbrauch") Then
                                Dim myFuel As Double = -1
                                ' A fuel value that parses is added even if it is negative; a
                                ' value that fails leaves the total unchanged.
                                If Double.TryParse(rsRow.Item("kraftstoffverbrauch").ToString, myFuel) Then
                                    myTotalFuel += myFuel
                                End If
                            End If

                            If Not rsRow.IsNull("datum") Then
                                Dim mydate As Date = Nothing
                                ' Dates from machine use widen the same span as the weighing
                                ' dates; Date.MinValue again means no earliest date yet.
                                If TorveTro.myData.Parser.String_To_Date(rsRow.Item("datum").ToString, mydate) Then
                                    ' frühestes Erntedatum
                                    If myMinDate = Date.MinValue Or mydate < myMinDate Then myMinDate = mydate

                                    ' oberstes Erntedatum
                                    If myMaxDate = Date.MaxValue Or mydate > myMaxDate Then myMaxDate = mydate
                                End If
                            End If

                        Next

                        '
                        ' Einsatzkosten ...
                        '
                        Dim dMasch As Double = 0
                        ' Hourly rate of the machine; stays 0 when no rate is found, which drops
                        ' the machine term from the cost.
                        Dim myValue As Double = 0
                        Dim myDieselkosten As Double = 0

                        ' Einsatzkosten der Maschine min/Stunde ...
                        If Not myMaschineKey = "-1" Then
                            ' Costs are worked out only for a real machine; an unassigned machine
                            ' key leaves the euro value at 0.
                            Dim mySatzColumn As String = "stundensatz"
                            myValue = 0
                            Dim myResultMH As Double = myTotalMH

                            ' rTable is set here, because a key other than -1 can only come from a
                            ' machine table that was found and read.
                            If rTable.Columns.Contains("id") And rTable.Columns.Contains(mySatzColumn) Then

                                Dim myFilter As String = "id='" + myMaschineKey.Replace("'", "''") + "'"
                                If rTable.Select(myFilter).Length > 0 Then
                                    ' If several machine rows share the id, the last row with a
                                    ' non-null rate decides; a rate that does not parse resets it
                                    ' to 0 and raises intI.
                                    For Each rowMachine As DataRow In rTable.Select(myFilter)
                                        If Not rowMachine.IsNull(mySatzColumn) Then
                                            If Not Double.TryParse(rowMachine.Item(mySatzColumn).ToString, myValue) Then
                                                myValue = 0
                                                intI += 1
                                            End If
                                        End If
                                    Next

                                End If
                            End If

                            ' Anteile ...
                            dMasch = 0
                            myDieselkosten = 0
                            ' Machine cost is rate times hours: a rate of 45 for 8.5 hours gives
                            ' 382.5, and either value at 0 gives 0.
                            If myValue > 0 And myResultMH > 0 Then
                                dMasch = (myValue * myResultMH)
                            End If
                            ' Fuel cost is price times litres, so 30 litres at a price of 2 adds
                            ' 60, and the euro column receives the sum of the two costs.
                            If myPreis > 0 And myTotalFuel > 0 Then
                                myDieselkosten = (myPreis * myTotalFuel)
                            End If
                            '
                            myTotDieselkosten = (dMasch + myDieselkosten)
                        End If

                        '
                        ' Zeile generieren ...
                        '
                        Dim values(myReportTable.Columns.Count - 1) As Object
                        ' The value array has one slot per report column and is filled by ordinal,
                        ' so columns missing from the report table are skipped and the others keep
                        ' their order.
                        Dim myColumn As String
                        With values
                            ' BGA
                            myColumn = "fkbga"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' fkbga is always written as 0.
                                values.SetValue(0, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "bga"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myFarmId, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "fkprodukt"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myProduktKey, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "produkt"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' The lookup cannot fail, because the key comes from listProdukt
                                ' itself.
                                values.SetValue(listProdukt(myProduktKey), myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "fkfahrzeug"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMaschineKey, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "fahrzeug"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' Lookups for the machine name use the same list the loop
                                ' iterates, including the unassigned text for -1.
                                values.SetValue(listMaschine(myMaschineKey), myReportTable.Columns(myColumn).Ordinal)
                            End If
                            myColumn = "literkraftstoff"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myTotalFuel, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "mh_tankliste"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myTotalMH, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "euro"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' Carries the combined machine and fuel cost computed above, or 0
                                ' for the unassigned machine.
                                values.SetValue(myTotDieselkosten, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "mh_ressourcenumfang"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' The same hour total goes into both hour columns.
                                values.SetValue(myTotalMH, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "summasse"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' The mass, weighing count and dry-matter values are set only when
                                ' positive; otherwise their slots stay Nothing and Rows.Add gives
                                ' those columns their default value.
                                If mySumMasse > 0 Then
                                    values.SetValue(mySumMasse, myReportTable.Columns(myColumn).Ordinal)
                                End If
                            End If

                            myColumn = "anzwiegungen"
                            If myReportTable.Columns.Contains(myColumn) Then
                                If myWiegungen > 0 Then
                                    values.SetValue(myWiegungen, myReportTable.Columns(myColumn).Ordinal)
                                End If
                            End If

                            myColumn = "minnutzlast"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMinNutzlast, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "avgnutzlast"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myAvgNutzlast, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "maxnutzlast"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMaxNutzlast, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "mindate"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' Written even when no date parsed, in which case the column
                                ' receives Date.MinValue.
                                values.SetValue(myMinDate, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "maxdate"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMaxDate, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "minleergewicht"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMinLeergewicht, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "avgleergewicht"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myAvgLeergewicht, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "maxleergewicht"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMaxLeergewicht, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "mingesamtgewicht"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMinGesamtGewicht, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "avggesamtgewicht"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myAvgGesamtGewicht, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "maxgesamtgewicht"
                            If myReportTable.Columns.Contains(myColumn) Then
                                values.SetValue(myMaxGesamtGewicht, myReportTable.Columns(myColumn).Ordinal)
                            End If

                            myColumn = "avgtmanteil"
                            If myReportTable.Columns.Contains(myColumn) Then
                                ' Both the dry-matter average and the analysis count depend on the
                                ' average being above 0.
                                If myAvgTmAnteil > 0 Then
                                    values.SetValue(myAvgTmAnteil, myReportTable.Columns(myColumn).Ordinal)
                                End If
                            End If

                            myColumn = "anztmanalysen"
                            If myReportTable.Columns.Contains(myColumn) Then
                                If myAvgTmAnteil > 0 Then
                                    values.SetValue(myAnzTmAnalyse, myReportTable.Columns(myColumn).Ordinal)
                                End If
                            End If
                        End With

                        ' A pair appears in the report only if it has hours or mass, so pairs with
                        ' only fuel or only empty weighings are left out.
                        If myTotalMH > 0 Or mySumMasse > 0 Then
                            myReportTable.Rows.Add(values)
                        End If
                    Next
                Next
            End If

            ' ... und even aktualisieren!
            Me.ReportViewer1.RefreshReport()

        Catch ex As Exception
            ' The report refresh after the loops is skipped when an exception ends Load, so the
            ' viewer then shows whatever it held before.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    '
    ' lokale Funktionen
    '
    Private Function Read_DataRowItem_ToDouble(ByRef xRow As DataRow, ByVal xColName As String, ByRef myDbl As Double) As Boolean
        ' Starts as False, so every path that does not reach a Return reports failure.
        Read_DataRowItem_ToDouble = False

        Try

            ' A missing column yields False and leaves myDbl unchanged.
            If xRow.Table.Columns.Contains(xColName) Then
                If Not xRow.IsNull(xColName) Then
                    ' An empty string counts as failure, not as 0, while a null value counts as
                    ' success with 0.
                    If xRow.Item(xColName).ToString.Length > 0 Then
                        ' The item is passed as Object, so this call depends on the implicit
                        ' conversion to String.
                        If Double.TryParse(xRow.Item(xColName), myDbl) Then
                            Return True
                        End If
                    End If

                Else

                    ' A null cell is read as 0 and reported as success, unlike empty or unparsable
                    ' text.
                    myDbl = 0
                    Return True

                End If
            End If

        Catch ex As Exception
            ' Any exception shows its message and the function returns False.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#End Region


End Class
