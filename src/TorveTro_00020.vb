''' <summary>
''' Builds a delivery report per supplier contact and product from tables in a DataSet the caller
''' passes in, and shows it in ReportViewer1. The constructor stores the DataSets, the payment
''' targets, the farm id and four tax rates. The Load handler then fills two report tables: a single
''' row of payment targets, and one priced row for each contact and product pair whose delivered
''' quantity is above zero. The price is the product's reference price scaled by the average
''' delivered dry-matter share. The tax rate is chosen from the contact's and the product's flags.
''' The Exit button closes the form with DialogResult.OK.
''' </summary>
Public Class TorveTro_00020
#Region "Fields"
    '*** USt, Rechnungsaussteller ist Gewerbetrieb 
    Private xUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean = False
    ''' <summary>
    ''' Exposes the flag the constructor stored. The False initializer only holds until the
    ''' constructor assigns the caller's value, because the constructor sets all four rates and this
    ''' flag on every path that completes.
    ''' </summary>
    Friend ReadOnly Property GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean
        Get
            Return Me.xUSt_Rechnungsersteller_Ist_Gewerbebetrieb
        End Get
    End Property
    '*** USt-Regelsteuersatz
    Private xUSt_900001_regelsteuersatz As Double = 19.0
    ''' <summary>
    ''' Regular rate in percent, so 19.0 means 19 percent. Load picks it when neither the contact's
    ''' ist_pauschalierer nor the product's ust_beguenstigt is the string "-1". The VAT step divides
    ''' it by 100.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900001_regelsteuersatz As Double
        Get
            Return Me.xUSt_900001_regelsteuersatz
        End Get
    End Property
    '*** USt-Durchschnittssteuersatz
    Private xUSt_900002_durchschnittssteuersatz As Double = 10.7
    ''' <summary>
    ''' Average rate in percent. Load picks it whenever the contact's ist_pauschalierer text is
    ''' "-1", whatever the product's ust_beguenstigt value is.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900002_durchschnittssteuersatz As Double
        Get
            Return Me.xUSt_900002_durchschnittssteuersatz
        End Get
    End Property
    '*** USt-ermäßigter Steuersatz
    Private xUSt_900003_ermaessigtersteuersatz As Double = 7.0
    ''' <summary>
    ''' Reduced rate in percent. Load picks it only when the contact is not marked "-1" but the
    ''' product's ust_beguenstigt text is "-1".
    ''' </summary>
    Friend ReadOnly Property GetUSt_900003_ermaessigtersteuersatz As Double
        Get
            Return Me.xUSt_900003_ermaessigtersteuersatz
        End Get
    End Property
    '*** USt-Forstgüter-Steuersatz
    Private xUSt_900004_forstguetersteuersatz As Double = 5.0
    ''' <summary>
    ''' Stored and exposed like the other rates. The tax choice in Load only selects among the
    ''' regular, average and reduced rates.
    ''' </summary>
    Friend ReadOnly Property GetUSt_900004_forstguetersteuersatz As Double
        Get
            Return Me.xUSt_900004_forstguetersteuersatz
        End Get
    End Property

    ''' <summary>
    ''' The constructor replaces the New DataSet with the caller's object. Load therefore reads the
    ''' caller's tables mandant, lagereingang, kontakt and produkt through this same reference, not
    ''' through a copy.
    ''' </summary>
    Private xDS_Data As New DataSet
    Private ReadOnly Property myDS_Data As DataSet
        Get
            Return Me.xDS_Data
        End Get
    End Property
    ''' <summary>
    ''' Holds the list DataSet from the constructor. Load takes none of its tables.
    ''' </summary>
    Private xDS_List As New DataSet
    Private ReadOnly Property myDS_List As DataSet
        Get
            Return Me.xDS_List
        End Get
    End Property
    '*** Zahlungsziele 
    Private xSL_Zahlungsziele As SortedList(Of String, Date)
    ''' <summary>
    ''' Keys have the form "&lt;target number&gt;_&lt;share&gt;" and values are due dates. For
    ''' example, "1_60" mapped to a date is target 1 with a 60 percent share. When the list is
    ''' Nothing, Load keeps its default of one target, 100 percent, due now.
    ''' </summary>
    Private ReadOnly Property mySL_Zahlungsziele As SortedList(Of String, Date)
        Get
            Return Me.xSL_Zahlungsziele
        End Get
    End Property
    Private xSqlParamColl As TalviRio_SQL.SqlParamColl
    ''' <summary>
    ''' Holds the SQL parameter collection from the constructor, exposed to the assembly. Nothing in
    ''' this class runs a query with it.
    ''' </summary>
    Friend ReadOnly Property mySqlParamColl As TalviRio_SQL.SqlParamColl
        Get
            Return Me.xSqlParamColl
        End Get
    End Property
    Private xFarmId As String = String.Empty
    ''' <summary>
    ''' The farm id is written into the "bga" column of every main report row.
    ''' </summary>
    Friend ReadOnly Property myFarmId As String
        Get
            Return Me.xFarmId
        End Get
    End Property
    Private xBeraterKey As String = String.Empty
#End Region 'Fields

#Region "Constructors"
    ''' <summary>
    ''' Every ByRef argument is a reference type, and the fields are assigned the same objects. The
    ''' form therefore shares the DataSets and the payment-target list with the caller, and anything
    ''' the caller changes before Load is visible here. ByRef would only matter if the constructor
    ''' reassigned a parameter, which it does not. All fields are set before InitializeComponent. An
    ''' exception is shown in a message box, and construction still returns.
    ''' </summary>
    Friend Sub New(ByVal yFarmId As String, _
                   ByRef yDS_data As DataSet, _
                   ByRef yDS_list As DataSet, _
                   ByRef SqlParamColl As TalviRio_SQL.SqlParamColl, _
                   ByVal myBeraterKey As String, _
                   ByRef ySL_Zahlungsziele As SortedList(Of String, Date), _
                   ByVal yUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean, _
                   ByVal yUSt_900001_regelsteuersatz As Double, _
                   ByVal yUSt_900002_durchschnittssteuersatz As Double, _
                   ByVal yUSt_900003_ermaessigtersteuersatz As Double, _
                   ByVal yUSt_900004_forstguetersteuersatz As Double)

        Try
            Me.xFarmId = yFarmId
            Me.xDS_Data = yDS_data
            Me.xDS_List = yDS_list
            Me.xSqlParamColl = SqlParamColl
            Me.xBeraterKey = myBeraterKey
            Me.xSL_Zahlungsziele = ySL_Zahlungsziele
            '
            '*** USt
            Me.xUSt_Rechnungsersteller_Ist_Gewerbebetrieb = yUSt_Rechnungsersteller_Ist_Gewerbebetrieb
            ' The rates are plain percentages, for example 19.0 or 7.0. They are used unchanged in
            ' the tax choice in Load.
            Me.xUSt_900001_regelsteuersatz = yUSt_900001_regelsteuersatz
            Me.xUSt_900002_durchschnittssteuersatz = yUSt_900002_durchschnittssteuersatz
            Me.xUSt_900003_ermaessigtersteuersatz = yUSt_900003_ermaessigtersteuersatz
            Me.xUSt_900004_forstguetersteuersatz = yUSt_900004_forstguetersteuersatz

            ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
            InitializeComponent()

        Catch ex As Exception
            ' Any failure here, including one inside InitializeComponent, only produces this
            ' message. The form may then be only partly initialized when it is shown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
#End Region 'Constructors

#Region "Eventhandling"
    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog already ends the modal loop and reports
    ''' OK to the caller. The Close call also ends a form shown without ShowDialog. The method is
    ''' bound through the Handles clause and additionally through AddHandler in Load.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click

        Try
            ' The caller of ShowDialog receives OK whether or not the report was filled, because
            ' this button always reports OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try


    End Sub
    '
    ' ************************************************************************************  Event-Handling >>
    '
    Private Sub TorveTro_00020_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            ' Removes the subscription that Load adds with AddHandler. The binding made by the
            ' Handles clause is managed by the form's WithEvents field and is not affected by this
            ' call.
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    '
    ' ************************************************************************************  Event-Handling <<
    '
#End Region 'Eventhandling'

    ''' <summary>
    ''' Runs in a fixed order. It builds sorted id-to-name lists of products and contacts, checks
    ''' and clears both report tables, and requires the four source tables. It then writes the
    ''' payment-target row and reads the first mandant row. Finally it adds one priced row per
    ''' contact and product pair, and refreshes the viewer. Any exception jumps to the Catch at the
    ''' end, so the report keeps whatever rows were added and is not refreshed.
    ''' </summary>
    Private Sub TorveTro_00020_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            '*** Event-Handler zuordnen
            '*** Bemerkung: Reihenfolge wichtig, hier wird Bediernsteuerung aktiviert
            AddHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            '
            '*** Zähler für Duplikate
            Dim ic As Integer = 0
            '
            '*** Sonstiges
            Dim searchingFor As String = String.Empty
            '
            '*** Farm-Produkte
            Dim d_Produkte As SortedList(Of String, String) = New SortedList(Of String, String)
            '
            '*** Farm-Kontakte
            Dim d_Kontakte As SortedList(Of String, String) = New SortedList(Of String, String)
            '
            '*** Produkte
            searchingFor = "produkt"
            ' xDict is an alias for the list currently being filled. Both blocks below use the
            ' same code, and after the next line every Add goes into d_Produkte, later into
            ' d_Kontakte.
            Dim xDict As SortedList(Of String, String)
            xDict = d_Produkte
            ' Without a produkt table d_Produkte stays empty. The later table check ends Load
            ' anyway before any main row is built.
            If xDS_Data.Tables.Contains(searchingFor) Then
                Dim xTable As DataTable
                xTable = xDS_Data.Tables(searchingFor)
                ' Both columns must exist. A row with a null id or a null bezeichnung is skipped
                ' and is not counted as a duplicate.
                If xTable.Columns.Contains("id") And xTable.Columns.Contains("bezeichnung") Then
                    ' Select with no filter returns every row of the table in its current order.
                    For Each xRow As DataRow In xTable.Select
                        If Not xRow.IsNull("id") And Not xRow.IsNull("bezeichnung") Then
                            '*** Duplikate vermeiden
                            If Not xDict.ContainsKey(xRow("id").ToString()) Then
                                ' The key is the id as text. SortedList orders string keys by text
                                ' comparison, so "10" sorts before "2". That order decides the
                                ' order of the main report rows. For ids 5, 5, 7 the list gets two
                                ' entries, the first row's name for id 5 is kept, and ic becomes
                                ' 1.
                                xDict.Add(xRow("id").ToString(), xRow("bezeichnung").ToString())
                            Else
                                ic += 1
                            End If
                        End If
                    Next
                End If
            End If
            '
            '*** Kontakte
            searchingFor = "kontakt"
            ' The same steps repeat for contacts. ic keeps counting across both tables, so
            ' duplicates in produkt and kontakt add up.
            xDict = d_Kontakte
            If xDS_Data.Tables.Contains(searchingFor) Then
                Dim xTable As DataTable
                xTable = xDS_Data.Tables(searchingFor)
                ' Only contacts with both an id and a bezeichnung enter d_Kontakte. The main loop
                ' builds rows only for these contacts, even if lagereingang references others.
                If xTable.Columns.Contains("id") And xTable.Columns.Contains("bezeichnung") Then
                    For Each xRow As DataRow In xTable.Select
                        If Not xRow.IsNull("id") And Not xRow.IsNull("bezeichnung") Then
                            '*** Duplikate vermeiden
                            If Not xDict.ContainsKey(xRow("id").ToString()) Then
                                xDict.Add(xRow("id").ToString(), xRow("bezeichnung").ToString())
                            Else
                                ic += 1
                            End If
                        End If
                    Next
                End If
            End If

            '
            '*** Notwendige Ressourcen vorhanden ?
            If Not Me.DataSetReport.Tables.Contains("DataTableReport33") Or Not Me.DataSetReport.Tables.Contains("DataTableReport33_2") Then
                ' Both report tables must exist in DataSetReport. The check runs before the tables
                ' are cleared, so a failed check leaves any earlier report content untouched.
                MsgBox("Für den Bericht vorausgesetzte Systemressourcen sind nicht verfügbar. Der Bericht kann nicht geladen werden. Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If

            '
            '*** Ressourcen zuordnen
            Dim xTableMaindata As DataTable = Me.DataSetReport.Tables("DataTableReport33")
            ' The sub table receives the single payment-target row, and xTableMaindata receives
            ' the priced rows.
            Dim xTableSubData As DataTable = Me.DataSetReport.Tables("DataTableReport33_2")

            '
            '*** Ar4beitstabellen initialisieren
            xTableMaindata.Rows.Clear()
            ' Clearing both tables first means a repeated Load replaces the earlier rows instead
            ' of appending to them.
            xTableSubData.Rows.Clear()

            '
            '*** Sonstige Variablen initialisieren 
            Dim xTableMandant As DataTable = Nothing
            Dim xTableProdukte As DataTable = Nothing
            Dim xTableKontakte As DataTable = Nothing
            Dim xTableLagereingaenge As DataTable = Nothing
            '
            '*** Prüfung: Notwendige Ressourcen (Tabellen) vorhanden ?
            searchingFor = "mandant"
            ' A missing source table ends Load without a message. This happens after both report
            ' tables were cleared, and RefreshReport is not reached.
            If Not xDS_Data.Tables.Contains(searchingFor) Then
                Exit Sub
            End If
            ' The mandant table supplies the recipient's master data. Only its first row is read
            ' below.
            xTableMandant = xDS_Data.Tables(searchingFor)
            '
            '** Lagerreingänge
            searchingFor = "lagereingang"
            If Not xDS_Data.Tables.Contains(searchingFor) Then
                Exit Sub
            End If
            ' Every delivery row is later filtered by fklieferant and fkprodukt, so this table
            ' decides which pairs get a quantity.
            xTableLagereingaenge = xDS_Data.Tables(searchingFor)
            '
            '*** Kontakte
            searchingFor = "kontakt"
            If Not xDS_Data.Tables.Contains(searchingFor) Then
                Exit Sub
            End If
            ' kontakt was already used for d_Kontakte. It is needed again here to read the address
            ' and tax fields of each contact.
            xTableKontakte = xDS_Data.Tables(searchingFor)
            '
            '*** Produkte
            searchingFor = "produkt"
            If Not xDS_Data.Tables.Contains(searchingFor) Then
                Exit Sub
            End If
            ' produkt supplies the reference price, the reference dry-matter share and the
            ' ust_beguenstigt flag for each product id.
            xTableProdukte = xDS_Data.Tables(searchingFor)
            '
            '*** Zahlungsziel(e) und Anteile initialisieren
            Dim xPayrelAnteilNr1 As Double = 100
            ' Default when no targets are supplied: target 1 due now with a 100 percent share.
            ' Targets 2 to 4 start with share 0 and Date Nothing, which is Date.MinValue. Because
            ' of this they fail the later check against Nothing unless a key supplies them.
            Dim xPayrelZahlungszielNr1 As Date = Date.Now
            Dim xPayrelAnteilNr2 As Double = 0
            Dim xPayrelZahlungszielNr2 As Date = Nothing
            Dim xPayrelAnteilNr3 As Double = 0
            Dim xPayrelZahlungszielNr3 As Date = Nothing
            Dim xPayrelAnteilNr4 As Double = 0
            Dim xPayrelZahlungszielNr4 As Date = Nothing

            '
            '*** Zahlungsziel(e) und Anteile festlegen
            If Not Me.mySL_Zahlungsziele Is Nothing Then
                ' Keys are processed in sorted order. If two keys share a prefix, such as "1_30"
                ' and "1_70", the later key in sort order wins, giving target 1 a 70 percent
                ' share.
                For Each xKey As String In mySL_Zahlungsziele.Keys
                    ' Reset for each key, so an unrecognised prefix leaves the index at 0 and
                    ' xStrg empty.
                    Dim Index_ZahlungszielNr As Int32 = 0
                    Dim xStrg As String = String.Empty
                    '
                    '*** Index für die Zahlungsziele (maximal vier) ermitteln 
                    If xKey.StartsWith("1_") Then
                        Index_ZahlungszielNr = 1
                        xStrg = xKey.Substring(2)
                    ElseIf xKey.StartsWith("2_") Then
                        Index_ZahlungszielNr = 2
                        xStrg = xKey.Substring(2)
                    ElseIf xKey.StartsWith("3_") Then
                        Index_ZahlungszielNr = 3
                        xStrg = xKey.Substring(2)
                    ElseIf xKey.StartsWith("4_") Then
                        Index_ZahlungszielNr = 4
                        xStrg = xKey.Substring(2)
                    Else
                        ' The message appears once for each key without a 1_ to 4_ prefix. xStrg
                        ' stays empty, so the TryParse below fails and the key is ignored while
                        ' the loop continues.
                        MsgBox("Der Bericht kann nur vier Zahlungsziele berücksichtigen. Es trat ein Fehler auf..", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Hinweis")
                    End If
                    Dim xAnteilNr As Int32 = 0
                    ' The share must be integer text. "1_33" gives 33, while "1_33.5" fails to
                    ' parse and the key is dropped without a message.
                    If Int32.TryParse(xStrg, xAnteilNr) Then
                        '*** OK, Datum wird anhand des ermittelten  Index zugeordnet
                        Select Case Index_ZahlungszielNr

                            Case 1
                                ' Example: the key "2_40" with a due date gives zahlungsziel2
                                ' equal to that date and anteil2 equal to 40. The defaults for
                                ' targets 3 and 4 stay unchanged.
                                xPayrelZahlungszielNr1 = mySL_Zahlungsziele.Item(xKey)
                                xPayrelAnteilNr1 = xAnteilNr
                            Case 2
                                xPayrelZahlungszielNr2 = mySL_Zahlungsziele.Item(xKey)
                                xPayrelAnteilNr2 = xAnteilNr
                            Case 3
                                xPayrelZahlungszielNr3 = mySL_Zahlungsziele.Item(xKey)
                                xPayrelAnteilNr3 = xAnteilNr
                            Case 4
                                xPayrelZahlungszielNr4 = mySL_Zahlungsziele.Item(xKey)
                                xPayrelAnteilNr4 = xAnteilNr
                        End Select
                    End If
                Next

            End If

            '
            '*** Tabelle mit Zahlungszielen initialisieren
            '*************************************************************
            Dim values_TableThree As Object() = New Object(xTableSubData.Columns.Count - 1) {}
            ' The array has one slot per column of the sub table. Each value is placed by the
            ' column's ordinal, so the column order in the table does not matter. Slots for
            ' columns not named here stay Nothing.
            With values_TableThree
                Dim lastColName As String = String.Empty
                Dim lastColValue As Object = Nothing

                '
                '*** ... Zahlungsziele DEBITOR
                '*** 1 ...
                If xPayrelZahlungszielNr1 > Nothing And xPayrelAnteilNr1 > 0 Then

                    ' This is written only when the date is later than Date.MinValue and the share
                    ' is above 0. With no targets supplied, this row carries today's date and 100.
                    ' A supplied target 1 with share 0 leaves both slots empty.
                    lastColName = "zahlungsziel1"
                    lastColValue = xPayrelZahlungszielNr1
                    ' A missing column skips just that value, so a report table without, for
                    ' example, zahlungsziel4 still gets the other targets.
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If

                    lastColName = "anteil1"
                    lastColValue = xPayrelAnteilNr1
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If
                End If
                '*** 2 ...
                If xPayrelZahlungszielNr2 > Nothing And xPayrelAnteilNr2 > 0 Then

                    ' Target 2 follows the same rule. Its date defaults to Nothing, so it appears
                    ' only when a "2_" key supplied both a date and a positive share.
                    lastColName = "zahlungsziel2"
                    lastColValue = xPayrelZahlungszielNr2
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If

                    lastColName = "anteil2"
                    lastColValue = xPayrelAnteilNr2
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If
                End If
                '*** 3 ...
                If xPayrelZahlungszielNr3 > Nothing And xPayrelAnteilNr3 > 0 Then

                    ' Target 3 follows the same rule and is skipped while its default share of 0
                    ' remains.
                    lastColName = "zahlungsziel3"
                    lastColValue = xPayrelZahlungszielNr3
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If

                    lastColName = "anteil3"
                    lastColValue = xPayrelAnteilNr3
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If
                End If
                '*** 4 ...
                If xPayrelZahlungszielNr4 > Nothing And xPayrelAnteilNr4 > 0 Then

                    ' Target 4 is the last slot. Keys beyond 4_ were rejected above, so the report
                    ' shows at most four targets.
                    lastColName = "zahlungsziel4"
                    lastColValue = xPayrelZahlungszielNr4
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If

                    lastColName = "anteil4"
                    lastColValue = xPayrelAnteilNr4
                    If xTableSubData.Columns.Contains(lastColName) Then
                        .SetValue(lastColValue, xTableSubData.Columns(lastColName).Ordinal)
                    End If
                End If
            End With

            '*** Gebdaten hinzufügen
            xTableSubData.Rows.Add(values_TableThree)

            '
            '*** Zähler initialisieren
            '**************************************************************
            Dim xCnt As Integer = 0

            '
            '*** MetaData
            Dim xeinleiter_nachname As String = String.Empty
            ' These recipient values start empty, except the country code "D". The mandant loop
            ' below overwrites those whose columns are not null.
            Dim xeinleiter_vorname As String = String.Empty
            Dim xeinleiter_strasse_hausnummer As String = String.Empty
            ' em_hausnummer stays empty, because the mandant table gives street and house number
            ' together in kontakt_strasse_hausnummer.
            Dim xeinleiter_hausnummer As String = String.Empty
            Dim xeinleiter_plz As String = String.Empty
            Dim xeinleiter_ort As String = String.Empty
            Dim xeinleiter_kundennummer_mr As String = String.Empty
            Dim xeinleiter_kontonummer As String = String.Empty
            Dim xeinleiter_blz As String = String.Empty
            Dim xeinleiter_steuernummer As String = String.Empty
            Dim xeinleiter_ustidnr As String = String.Empty
            Dim xeinleiter_bankname As String = String.Empty
            Dim xeinleiter_firma As String = String.Empty
            Dim xeinleiter_tel As String = String.Empty
            Dim xeinleiter_fax As String = String.Empty
            Dim xeinleiter_email As String = String.Empty
            ' The country code "D" is never overwritten, so em_laenderkuerzel is "D" in every row.
            Dim xeinleiter_laenderkuerzel As String = "D"
            Dim xeinleiter_ust_pauschalierend As String = String.Empty
            Dim xeinleiter_ust_optierend As String = String.Empty
            Dim xeinleiter_mobil As String = String.Empty

            '*** Rohdaten Stammdaten (Meta) Mandant aufbereiten, muß nur einmal aufgerufen werden
            For Each xRow As DataRow In xTableMandant.Rows
                ' Only the first mandant row is read, because of the Exit For at the end. With no
                ' rows, every value keeps its initial empty value. Each named column must exist:
                ' IsNull with an unknown column name throws, which ends Load through the outer
                ' Catch before any main row is added.
                Dim colName As String = String.Empty

                '*** Firma
                colName = "kontakt_firma"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_firma = xRow.Item(colName).ToString()
                End If

                '*** Vorname
                colName = "kontakt_vorname"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_vorname = xRow.Item(colName).ToString()
                End If

                '*** Nachname
                colName = "kontakt_nachname"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_nachname = xRow.Item(colName).ToString()
                End If

                '*** Strasse und Hausnummer
                colName = "kontakt_strasse_hausnummer"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_strasse_hausnummer = xRow.Item(colName).ToString()
                End If

                '*** PLZ
                colName = "kontakt_plz"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_plz = xRow.Item(colName).ToString()
                End If

                '*** Ort
                colName = "kontakt_ort"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_ort = xRow.Item(colName).ToString()
                End If

                '*** Telefon
                colName = "kontakt_tel"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_tel = xRow.Item(colName).ToString()
                End If

                '*** Fax
                colName = "kontakt_fax"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_fax = xRow.Item(colName).ToString()
                End If

                '*** Mobil
                colName = "kontakt_mobil"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_mobil = xRow.Item(colName).ToString()
                End If

                '*** e-Mail
                colName = "kontakt_email"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_email = xRow.Item(colName).ToString()
                End If

                '*** Steuernummer
                colName = "kontakt_steuernummer"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_steuernummer = xRow.Item(colName).ToString()
                End If

                '*** Steuer-ID
                colName = "kontakt_steuerid"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_ustidnr = xRow.Item(colName).ToString()
                End If

                '*** Kontonummer
                colName = "kontakt_kontonummer"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_kontonummer = xRow.Item(colName).ToString()
                End If

                '*** BLZ
                colName = "kontakt_blz"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_blz = xRow.Item(colName).ToString()
                End If

                '*** Bankname
                colName = "kontakt_bankname"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_bankname = xRow.Item(colName).ToString()
                End If

                '*** Pauschalierung nach 24 UStG X=pauschalierer 
                colName = "kontakt_ust_pauschalierend"
                ' The raw text is stored, but the tax choice below uses the contact's flag, not
                ' this mandant value.
                If Not xRow.IsNull(colName) Then
                    xeinleiter_ust_pauschalierend = xRow.Item(colName).ToString()
                End If

                '*** Option zur Umsatzsteuerpflicht 24 optierend
                colName = "kontakt_ust_optierend"
                If Not xRow.IsNull(colName) Then
                    xeinleiter_ust_optierend = xRow.Item(colName).ToString()
                End If
                ' Leaves the loop after the first row, so extra mandant rows are ignored.
                Exit For
            Next

            '*** ZEILEN-Zyklus A:  Aueslegung der Debitoren
            '*** ------------------------------------------
            For Each xKey_Deb As String In d_Kontakte.Keys

                '*** ZEILEN-Zyklus B (erste Ebene)...
                '*** --------------------------------
                '*** Produktzuordnung
                For Each xKey_ProduktObjekt As String In d_Produkte.Keys
                    '
                    '*** METADATEN (HAUPTBEREICH)... 
                    '*** --------------------------------------
                    Dim xZaehler As Integer = 0
                    '*** BGA
                    Dim xBgaid As String = myFarmId
                    '
                    '*** TM-Anteil Referenz und Referenzpreis (Metadaten zum Produkt)
                    Dim xProduktReferenzPreisMenge As Double = 0.0
                    ' The reference price and reference share are reset for each pair. They stay 0
                    ' when the produkt table has no row for the id or the values do not parse.
                    Dim xProduktReferenzTMAnteil As Double = 0.0
                    '
                    '*** Produktobjekt (Farm-Produkt, Farm-Produktart)
                    Dim xProduktId As Integer = CInt(xKey_ProduktObjekt)
                    ' The product name comes from d_Produkte. The preceding CInt requires the
                    ' product id to be integer text; an id like "A7" throws and ends Load through
                    ' the Catch.
                    Dim xProduktbezeichnung As String = d_Produkte(xKey_ProduktObjekt)
                    ' The contact id also goes through CInt. "12" becomes 12, and any non-integer
                    ' contact id aborts the whole load in the same way.
                    Dim xDebitorId As Integer = CInt(xKey_Deb)
                    ' The contact's bezeichnung is later written to lf_flurstueck, and its id to
                    ' fkflurstueck_lieferant.
                    Dim xDebitorBezeichnung As String = d_Kontakte(xKey_Deb)
                    Dim xLF_fid As String = String.Empty
                    Dim xLF_flaechelf As Double = 0.0
                    ' These are fixed values: unit key 17 and "ha", an empty fid and an area of 0
                    ' are written to the lf_ columns of every row.
                    Dim xPfkEinheit As Integer = 17
                    Dim xEinheitFlaeche As String = "ha"
                    '
                    '*** Kundennummer
                    Dim xDebitorennummer As Integer = CInt(xKey_Deb)

                    '
                    '*** Stammdaten: Kontakt (Lieferant)...
                    Dim xkontaktnachname As String = String.Empty
                    Dim xkontaktvorname As String = String.Empty
                    Dim xkontaktstrasse As String = String.Empty
                    Dim xkontakthausnummer As String = String.Empty
                    Dim xkontaktplz As String = String.Empty
                    Dim xkontaktort As String = String.Empty
                    Dim xkontaktkundennummer_mr As String = String.Empty
                    Dim xkontaktkontonummer As String = String.Empty
                    Dim xkontaktblz As String = String.Empty
                    Dim xkontaktsteuernummer As String = String.Empty
                    Dim xkontaktustidnr As String = String.Empty
                    Dim xkontakt_ust_pauschalierer As String = String.Empty
                    ' The internal customer number in the report is the contact key text itself.
                    Dim xkontaktkundennnummer_extern As String = xKey_Deb
                    Dim xkontaktbankname As String = String.Empty
                    Dim xkontaktfirma As String = String.Empty
                    ' The supplier country code is fixed to "D" for every row.
                    Dim xeinleiter_laenderkuerzel_DBase As String = "D"

                    '
                    ' ************************************************************************************  Daten holen: Kontakt >>
                    '
                    For Each xRow As DataRow In xTableKontakte.Select("id='" + xKey_Deb + "'")
                        ' The filter compares id with a quoted string literal. Only the first
                        ' matching row is read, because of the Exit For. If nothing matches, every
                        ' contact field stays empty and the contact counts as not "-1" in the tax
                        ' choice.
                        Dim colName As String = String.Empty

                        '*** Vorname
                        colName = "vorname"
                        If Not xRow.IsNull(colName) Then
                            xkontaktvorname = xRow.Item(colName).ToString()
                        End If

                        '*** Nachname
                        colName = "nachname"
                        If Not xRow.IsNull(colName) Then
                            xkontaktnachname = xRow.Item(colName).ToString()
                        End If

                        '*** Strasse
                        colName = "strasse"
                        If Not xRow.IsNull(colName) Then
                            xkontaktstrasse = xRow.Item(colName).ToString()
                        End If

                        '*** Hausnummer
                        colName = "hausnummer"
                        If Not xRow.IsNull(colName) Then
                            xkontakthausnummer = xRow.Item(colName).ToString()
                        End If

                        '*** PLZ
                        colName = "plz"
                        If Not xRow.IsNull(colName) Then
                            xkontaktplz = xRow.Item(colName).ToString()
                        End If

                        '*** Ort
                        colName = "ort"
                        If Not xRow.IsNull(colName) Then
                            xkontaktort = xRow.Item(colName).ToString()
                        End If

                        '*** Steuernummer
                        colName = "steuernummer"
                        If Not xRow.IsNull(colName) Then
                            xkontaktsteuernummer = xRow.Item(colName).ToString()
                        End If

                        '*** ust_pauschalierer
                        colName = "ist_pauschalierer"
                        ' The text of ist_pauschalierer is compared with "-1" in the tax choice.
                        ' Any other text, or null, gives the regular or the reduced rate.
                        If Not xRow.IsNull(colName) Then
                            xkontakt_ust_pauschalierer = xRow.Item(colName).ToString()
                        End If

                        '*** Bankname
                        colName = "bankname"
                        If Not xRow.IsNull(colName) Then
                            xkontaktbankname = xRow.Item(colName).ToString()
                        End If

                        '*** BLZ
                        colName = "blz"
                        If Not xRow.IsNull(colName) Then
                            xkontaktblz = xRow.Item(colName).ToString()
                        End If

                        '*** Kontonummer
                        colName = "kontonummer"
                        If Not xRow.IsNull(colName) Then
                            xkontaktkontonummer = xRow.Item(colName).ToString()
                        End If
                        ' Only the first matching contact row is read.
                        Exit For
                    Next
                    '
                    ' ************************************************************************************  Daten holen: Kontakt <<
                    '

                    '
                    '*** Summe Menge und Anteil der Trockenmasse
                    Dim xSum_MengeTM As Double = 0.0
                    ' The quantity unit is fixed to key 15 and "kg". xSum_MengeTM accumulates the
                    ' quantity of all deliveries for this contact and product.
                    Dim xFkEinheit As Integer = 15
                    Dim xEinheit As String = "kg"
                    Dim xAvgTMAnteil As Double = 0.0
                    ' This counts the matching delivery rows per pair. Pricing and the row
                    ' decision use only the sums.
                    Dim Id_EinleiterLagereingang As Integer = 0
                    Dim xDiffTMAnteil As Double = 0.0
                    ' These hold the sum and the count of parseable tmanteil values. The average
                    ' is therefore a plain mean over deliveries, not weighted by quantity.
                    Dim xDiffTMAnteilCnt As Double = 0.0

                    '
                    '*** ZEILEN-Zyklus C (zweite Ebene)...
                    '*** ----------------------------------
                    '*** Lagereingänge - Anlieferung nach Lieferant und Produkt gefiltert
                    For Each xRow As DataRow In xTableLagereingaenge.Select("fklieferant='" + xKey_Deb + "' AND fkprodukt='" + xKey_ProduktObjekt + "'")
                        '
                        '*** Datensätze diesen Produktes zählen ...
                        Id_EinleiterLagereingang += 1

                        '
                        '*** Einzelspalten ...
                        '*** ----------------------------------
                        '*** Hier muss Brutto um Tara vermindert werden
                        Dim xBrutto As Double = -1
                        ' brutto and tara start at -1 to mark them absent. A present value that
                        ' fails to parse becomes 0, because TryParse sets its output to 0 on
                        ' failure.
                        If Not xRow.IsNull("brutto") Then
                            If Double.TryParse(xRow.Item("brutto").ToString(), xBrutto) Then
                            End If
                        End If

                        Dim xTara As Double = -1
                        If Not xRow.IsNull("tara") Then
                            If Double.TryParse(xRow.Item("tara").ToString(), xTara) Then
                            End If
                        End If

                        ' A parsed netto value is added directly. A present netto that does not
                        ' parse sets xValue to 0, which blocks the brutto-minus-tara fallback
                        ' below.
                        Dim xValue As Double = -1.0
                        If Not xRow.IsNull("netto") Then
                            If Double.TryParse(xRow.Item("netto").ToString(), xValue) Then
                                xSum_MengeTM += xValue
                            End If
                        End If
                        '
                        '*** Falls Netto leer ist
                        If xValue = -1 And xBrutto >= 0 And xTara >= 0 Then
                            ' Used only when netto was null, so xValue is still -1, and both
                            ' brutto and tara were present. Example: netto null, brutto 1200, tara
                            ' 200 adds 1000. If tara is null it stays -1 and nothing is added.
                            xSum_MengeTM += xBrutto - xTara
                        End If

                        '
                        '*** TM-Anteil
                        If Not xRow.IsNull("tmanteil") Then
                            ' Only parseable tmanteil values enter the sum and the count. Rows
                            ' without a value change neither.
                            Dim xtabletest As Double = -1
                            If Double.TryParse(xRow.Item("tmanteil").ToString(), xtabletest) Then
                                '*** Teilsumme bilden
                                xDiffTMAnteil += xtabletest
                                '*** Anzahl Einträge zählen ...
                                xDiffTMAnteilCnt += 1
                            End If
                        End If
                    Next

                    '
                    '*** Durchschnitt TM-Anteil [Tabelle: lagereingang]
                    '*** ------------------------------------------------------------------------------
                    If xDiffTMAnteilCnt > 0 Then
                        ' Example: two deliveries with 30 and 34 give 32. With no readings the
                        ' count is 0, the average stays 0, and pricing falls back to the reference
                        ' price.
                        xAvgTMAnteil = xDiffTMAnteil / xDiffTMAnteilCnt
                    End If

                    '
                    '*** Preis/ME, Netto, MwSt. und Brutto
                    '*** -------------------------------------
                    Dim xPreisProME As Double = 0.0
                    Dim xNetto_Total As Double = 0.0
                    Dim xBrutto_Total As Double = 0.0
                    Dim xMwSt_Total As Double = 0.0
                    Dim xMwStAnteil As Double = 0.0
                    ' This is an Int32 flag. The assignment of True or False below stores -1 or 0.
                    Dim xModGewertungDefaultPreis As Int32 = 0
                    Dim xUmsatzsteuertyp As String = String.Empty
                    Dim xProduktUst_beguenstigt As String = String.Empty

                    '
                    '*** Produkt-Metadaten lesen ... Referenzpreis und TM-Anteil
                    '*** -------------------------------------------------------
                    For Each xRow_mdp As DataRow In xTableProdukte.Select("id='" + xKey_ProduktObjekt + "'")
                        '
                        '*** Referenzpreis Warenobjekt
                        If Not xRow_mdp.IsNull("referenzpreis_fm") Then
                            ' Only the first produkt row with this id is read, because of the Exit
                            ' For. Unparsable values leave the reference numbers at 0.
                            Dim xtabletest As Double = -1
                            If Double.TryParse(xRow_mdp.Item("referenzpreis_fm").ToString(), xtabletest) Then
                                xProduktReferenzPreisMenge = xtabletest
                            End If
                        End If

                        '
                        '*** TM-Anteil Warenobjekt
                        If Not xRow_mdp.IsNull("refererenz_tmanteil") Then
                            Dim xtabletest As Double = -1
                            ' The column is read under the name "refererenz_tmanteil". If the name
                            ' in the produkt table differs, the lookup fails.
                            If Double.TryParse(xRow_mdp.Item("refererenz_tmanteil").ToString(), xtabletest) Then
                                xProduktReferenzTMAnteil = xtabletest
                            End If
                        End If

                        '
                        '*** Ust-relevante Warenobjekt-Informationen
                        If Not xRow_mdp.IsNull("ust_beguenstigt") Then
                            ' The ust_beguenstigt text is compared with "-1" in the tax choice, in
                            ' the same way as the contact flag.
                            xProduktUst_beguenstigt = xRow_mdp.Item("ust_beguenstigt").ToString()
                        End If
                        Exit For
                    Next

                    '*** Quotient zwischen TM-Anteil und Referenz-TM-Anteil verändert den Referenzpreis
                    '*** proportional:
                    '
                    '*** 1. angelieferter TMAnteil > Referenz-TM-Anteil
                    '*** Preis wird grösser 
                    '
                    '*** 2. angelieferter TMAnteil < Referenz-TM-Anteil
                    '*** Preis wird niedriger
                    '
                    '*** 3. angelieferter TMAnteil = Referenz-TM-Anteil
                    '*** Preis wird gleich Referenzpreis
                    '
                    '*** PREIS(angel.) = PREIS(ref) * ( T M angel. durchschnt/T M ref )
                    If xAvgTMAnteil <= 0 Or xProduktReferenzTMAnteil <= 0 Then
                        ' Used when the average or the reference share is 0 or less, which also
                        ' avoids dividing by a zero reference share. The price is then the
                        ' unscaled reference price.
                        xPreisProME = xProduktReferenzPreisMenge
                        ' Assigning True to an Int32 stores -1, so hasdefaultprice reads -1 for a
                        ' fallback price and 0 for a scaled one.
                        xModGewertungDefaultPreis = True
                    Else
                        ' Example: reference price 40, average share 33 and reference share 30
                        ' give 40 × 1.1 = 44 per unit.
                        xPreisProME = xProduktReferenzPreisMenge * (xAvgTMAnteil / xProduktReferenzTMAnteil)
                        xModGewertungDefaultPreis = False
                    End If

                    '
                    '*** MwSt.----------------------------------------------------------------------------------------------------
                    If xkontakt_ust_pauschalierer = "-1" And xProduktUst_beguenstigt = "-1" Then
                        ' The contact's "-1" flag decides alone: this branch and the next both
                        ' give the average rate and the same note, whatever the product flag is.
                        xMwStAnteil = GetUSt_900002_durchschnittssteuersatz
                        xUmsatzsteuertyp = "Pauschalierung (§24 UStG), Durchschnittssteuersatz"
                    ElseIf xkontakt_ust_pauschalierer = "-1" And xProduktUst_beguenstigt <> "-1" Then
                        xMwStAnteil = GetUSt_900002_durchschnittssteuersatz
                        xUmsatzsteuertyp = "Pauschalierung (§24 UStG), Durchschnittssteuersatz"
                    ElseIf xkontakt_ust_pauschalierer <> "-1" And xProduktUst_beguenstigt = "-1" Then
                        ' The reduced rate applies only to a product flagged "-1" delivered by a
                        ' contact not flagged "-1". With the defaults, that gives 7 percent.
                        xMwStAnteil = GetUSt_900003_ermaessigtersteuersatz
                        xUmsatzsteuertyp = "Regelbesteuerung, Ermäßigung nach §12 Abs.2 UStG"
                    Else
                        ' With the defaults this is 19 percent. For example, 1000 kg at 4.4 gives
                        ' 4400 net, 4400 × 19 / 100 = 836 VAT, and 5236 gross.
                        xMwStAnteil = GetUSt_900001_regelsteuersatz
                        xUmsatzsteuertyp = "Regelbesteuerung nach UStG"
                    End If

                    '
                    '*** NETTO (Gesamtsumme Preis * Menge)...
                    '*** --------------------------------------------
                    xNetto_Total = xPreisProME * xSum_MengeTM
                    '
                    '*** MWST (Anteil)...
                    '*** --------------------------------------------
                    xMwSt_Total = xNetto_Total * (xMwStAnteil / 100)

                    '
                    '*** BRUTTO (Gesamtsumme)...
                    '*** --------------------------------------------
                    xBrutto_Total = xNetto_Total + xMwSt_Total

                    '*** Eintragen Spalten-Liste, entspricht view/print-backend
                    '*************************************************************
                    Dim values_TableMainArray As Object() = New Object(xTableMaindata.Columns.Count - 1) {}
                    ' As with the payment targets, each value goes to the slot of its column's
                    ' ordinal. A column missing from DataTableReport33 skips just that value, and
                    ' its slot stays Nothing.
                    With values_TableMainArray
                        Dim lastColName As String = String.Empty
                        Dim lastColValue As Object = Nothing

                        '*** Produktzuordnung
                        lastColName = "fkbga"
                        ' xZaehler is 0 when the row is built, so fkbga is 0 in every row.
                        lastColValue = xZaehler
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** BGA-Bezeichnung
                        lastColName = "bga"
                        ' The bga column gets the farm id text from the constructor, the same
                        ' value in every row.
                        lastColValue = xBgaid
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Preis TM-Anteil Referenz
                        lastColName = "referenzpreis"
                        lastColValue = xProduktReferenzPreisMenge
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** TM-Anteil Referenz 
                        lastColName = "referenztmanteil"
                        lastColValue = xProduktReferenzTMAnteil
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** ProduktId
                        lastColName = "fkproduktobjekt"
                        lastColValue = xProduktId
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** ProduktObjekt 
                        lastColName = "produktobjekt"
                        lastColValue = xProduktbezeichnung
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Metadaten/Stammdaten EMPFÄNGER (Mandant)

                        '*** Eintrag-Nummer
                        lastColName = "idempfaenger"
                        ' xCnt is set to 0 before the loops, so idempfaenger is 0 in every row.
                        lastColValue = xCnt
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Nachname
                        lastColName = "em_nachname"
                        ' The em_ columns take the mandant values read once above, so every row
                        ' repeats the same recipient data.
                        lastColValue = xeinleiter_nachname
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Vorname
                        lastColName = "em_vorname"
                        lastColValue = xeinleiter_vorname
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Strasse
                        lastColName = "em_strasse"
                        lastColValue = xeinleiter_strasse_hausnummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Hausnummer
                        lastColName = "em_hausnummer"
                        ' em_hausnummer stays empty, as noted above. The house number is part of
                        ' em_strasse.
                        lastColValue = xeinleiter_hausnummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** PLZ
                        lastColName = "em_plz"
                        lastColValue = xeinleiter_plz
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Ort
                        lastColName = "em_ort"
                        lastColValue = xeinleiter_ort
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Kundennummer
                        lastColName = "em_kundennummer_mr"
                        lastColValue = xeinleiter_kundennummer_mr
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Bankverbindung

                        '*** Kontonummer
                        lastColName = "em_kontonummer"
                        lastColValue = xeinleiter_kontonummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Bankleitzahl
                        lastColName = "em_blz"
                        lastColValue = xeinleiter_blz
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Id Lieferant
                        lastColName = "idlieferant"
                        ' idlieferant gets the contact key as an integer, the same number as
                        ' fkflurstueck_lieferant.
                        lastColValue = xDebitorennummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Kontakt Lieferant ...
                        '*** nachname
                        lastColName = "nachname"
                        lastColValue = xkontaktnachname
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                        '*** vorname
                        lastColName = "vorname"
                        lastColValue = xkontaktvorname
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                        '*** strasse
                        lastColName = "strasse"
                        lastColValue = xkontaktstrasse
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                        '*** hausnummer
                        lastColName = "hausnummer"
                        lastColValue = xkontakthausnummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                        '*** plz
                        lastColName = "plz"
                        lastColValue = xkontaktplz
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                        '*** ort
                        lastColName = "ort"
                        lastColValue = xkontaktort
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** kundennummer_mr
                        lastColName = "kundennummer_mr"
                        lastColValue = xkontaktkundennummer_mr
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** kontonummer
                        lastColName = "kontonummer"
                        lastColValue = xkontaktkontonummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** blz
                        lastColName = "blz"
                        lastColValue = xkontaktblz
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Lieferant (Flurstück-Zuordnung)
                        lastColName = "fkflurstueck_lieferant"
                        lastColValue = xDebitorId
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Flurstück Lieferant (Bezeichnung)
                        lastColName = "lf_flurstueck"
                        lastColValue = xDebitorBezeichnung
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** FID Lieferant
                        lastColName = "lf_fid"
                        lastColValue = xLF_fid
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Fläche Lieferant, Fehler 172
                        lastColName = "lf_flaechelf"
                        lastColValue = xLF_flaechelf
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Produkteinheit Pos
                        lastColName = "pfkeinheit"
                        lastColValue = xPfkEinheit
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Einheit Fläche
                        lastColName = "einheitflaeche"
                        lastColValue = xEinheitFlaeche
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Lieferung
                        lastColName = "sumfm"
                        ' sumfm gets the summed net kg for this pair, the same quantity that was
                        ' multiplied by the price to get pos_netto.
                        lastColValue = xSum_MengeTM
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Mengeneinheit (Schlüssel)
                        lastColName = "fkeinheit"
                        lastColValue = xFkEinheit
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Mengeneinheit
                        lastColName = "einheit"
                        lastColValue = xEinheit
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** TM-Anteil
                        lastColName = "avgtmanteil"
                        ' This is the plain mean of the delivered shares, or 0 when the deliveries
                        ' had no tmanteil values.
                        lastColValue = xAvgTMAnteil
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Preis nach Anteil
                        lastColName = "pos_preis"
                        ' The price is per kg, scaled or taken from the reference as chosen above.
                        ' Together with hasdefaultprice the report can tell the two cases apart.
                        lastColValue = xPreisProME
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Netto
                        lastColName = "pos_netto"
                        lastColValue = xNetto_Total
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Steuernummer Empfänger
                        lastColName = "em_steuernummer"
                        lastColValue = xeinleiter_steuernummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** USt-IdNr. Empfänger
                        lastColName = "em_ustidnr"
                        lastColValue = xeinleiter_ustidnr
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Steuernummer
                        lastColName = "lf_steuernummer"
                        lastColValue = xkontaktsteuernummer
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                        '
                        '*** USt-IdNr.
                        lastColName = "lf_ustidnr"
                        ' The contact loop above reads no tax id, so lf_ustidnr is empty in every
                        ' row.
                        lastColValue = xkontaktustidnr
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        lastColName = "lf_pauschalierer"
                        lastColValue = xkontakt_ust_pauschalierer
                        ' The contact flag is initialised to an empty string. An empty value is
                        ' written as "0", so the report sees "0" when the contact row is missing
                        ' or its ist_pauschalierer is null.
                        If lastColValue Is Nothing Then
                            lastColValue = "0"
                        ElseIf lastColValue.ToString.Length = 0 Then
                            lastColValue = "0"
                        End If
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Kundennummer intern
                        lastColName = "lf_kundennummer_intern"
                        lastColValue = xkontaktkundennnummer_extern
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Brutto
                        lastColName = "pos_brutto"
                        ' The gross amount is net plus VAT, for example 4400 + 836 = 5236 in the
                        ' example above.
                        lastColValue = xBrutto_Total
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** MWSt
                        lastColName = "pos_mwst"
                        lastColValue = xMwSt_Total
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** MwSt.-Satz
                        lastColName = "mwstsatz"
                        ' The rate is stored in percent, for example 19 or 10.7, next to the
                        ' amount computed from it.
                        lastColValue = xMwStAnteil
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Bankname Empfänger
                        lastColName = "em_bankname"
                        lastColValue = xeinleiter_bankname
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Bankname Lieferant
                        lastColName = "lf_bankname"
                        lastColValue = xkontaktbankname
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** Firma Empfänger
                        lastColName = "em_firma"
                        lastColValue = xeinleiter_firma
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '
                        '*** telefon
                        lastColName = "em_tel"
                        lastColValue = xeinleiter_tel
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** fax
                        lastColName = "em_fax"
                        lastColValue = xeinleiter_fax
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** email
                        lastColName = "em_email"
                        lastColValue = xeinleiter_email
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** land_kuerzel
                        lastColName = "em_laenderkuerzel"
                        lastColValue = xeinleiter_laenderkuerzel
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Firma Lieferant
                        lastColName = "lf_firma"
                        lastColValue = xkontaktfirma
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** lf_laenderkuerzel land_kuerzel
                        lastColName = "lf_laenderkuerzel"
                        lastColValue = xeinleiter_laenderkuerzel_DBase
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** hasdefaultprice
                        lastColName = "hasdefaultprice"
                        ' The value is -1 when the reference price was used unscaled and 0 when it
                        ' was scaled by the dry-matter ratio.
                        lastColValue = xModGewertungDefaultPreis
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If

                        '*** Umsatzsteuer-Anmerkung
                        lastColName = "ust_anmerkung"
                        ' This note matches the branch of the tax choice, so rows with the average
                        ' rate carry the §24 text.
                        lastColValue = xUmsatzsteuertyp
                        If xTableMaindata.Columns.Contains(lastColName) Then
                            .SetValue(lastColValue, xTableMaindata.Columns(lastColName).Ordinal)
                        End If
                    End With

                    '*** Gebdaten hinzufügen, nur wenn Menge größer als Null
                    If xSum_MengeTM > 0 Then
                        ' Pairs without deliveries, or whose summed quantity is 0 or less, are
                        ' dropped. A contact who delivered only one of four products gives one
                        ' row, not four.
                        xTableMaindata.Rows.Add(values_TableMainArray)
                    End If

                Next

            Next

            ' This is reached only after both tables were filled without an exception and none of
            ' the early exits fired.
            ReportViewer1.RefreshReport()

        Catch ex As Exception
            ' An exception in the loops leaves the rows added so far in the tables, without a
            ' refresh of the viewer.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True with the parsed number when the cell holds text that parses, and True with 0
    ''' when the cell is DBNull. It returns False when the column is missing, the text is empty, or
    ''' the text does not parse; a failed parse leaves myDbl at 0. For example, "12,5" or "12.5" is
    ''' read according to the current culture.
    ''' </summary>
    Private Function Read_DataRowItem_ToDouble(ByRef xRow As DataRow, ByVal xColName As String, ByRef myDbl As Double) As Boolean
        Read_DataRowItem_ToDouble = False
        Try
            If xRow.Table.Columns.Contains(xColName) Then
                If Not xRow.IsNull(xColName) Then
                    If xRow.Item(xColName).ToString().Length > 0 Then
                        ' The cell value is passed as an Object and converted to String for
                        ' TryParse by late binding. A non-text cell goes through that conversion
                        ' first.
                        If Double.TryParse(xRow.Item(xColName), myDbl) Then
                            Return True
                        End If
                    End If
                Else
                    ' A null cell counts as a successful read of 0, unlike an empty string, which
                    ' returns False.
                    myDbl = 0.0
                    Return True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Function


End Class
