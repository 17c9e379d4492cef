' Builds and shows a report of goods receipts per supplier and product, plus one row of up to four
' payment targets. The constructor only stores the caller's data set, parameter collection, key
' strings and payment-target list. All the work happens in the Load handler. It reads the
' "produkt", "kontakt", "mandant" and "lagereingang" tables from the stored data set, computes
' quantity, price, VAT and gross per supplier/product pair, writes rows into the designer's
' DataSetReport tables and then refreshes ReportViewer1. Each handler catches any exception and
' shows its message in a box instead of passing it on.
Imports Microsoft.Reporting.WinForms

Public Class TorveTro_00022
#Region "Deklarationen"
#Region "Variablen Freigabe-Termine"
    ''' <summary>
    ''' VAT rates held as percentages. Load picks one of them per report row and divides it by 100
    ''' when it computes the tax amount.
    ''' </summary>
    Private myUSt_900001_regelsteuersatz As Double = 19 ' Regelsteuersatz
    Private myUSt_900002_durchschnittssteuersatz As Double = 10.7 ' Durchschnittssteuersatz
    Private myUSt_900003_ermaessigtersteuersatz As Double = 7 ' Ermaessigtersteuersatz
    Private myUSt_900004_forstguetersteuersatz As Double = 5 ' Forstgueterversteuersatz
#End Region
#Region "Variablen SQL-Statement"
    ''' <summary>
    ''' Source of every table that Load reads. It holds the same object the caller passed in, so the
    ''' report reflects the caller's current data at load time.
    ''' </summary>
    Private xDS_Data As New DataSet ' Listendataset
    ''' <summary>
    ''' Only stored and exposed through myDS_List; Load does not read it.
    ''' </summary>
    Private xDS_List As New DataSet ' Listendataset
    ''' <summary>
    ''' Written unchanged into the "bga" column of every supplier/product row.
    ''' </summary>
    Private xFarmId As String = String.Empty
    ''' <summary>
    ''' Parameter collection handed in by the caller. It is only stored here and exposed through
    ''' mySqlParamColl.
    ''' </summary>
    Private xSqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl
    ''' <summary>
    ''' Stored from the constructor argument; no code below reads it.
    ''' </summary>
    Private xBeraterKey As String = String.Empty
#End Region
#Region "Variablen Zahlungsziele"
    ''' <summary>
    ''' Payment targets keyed as "&lt;slot&gt;_&lt;share&gt;", for example "2_30" for slot 2 with a
    ''' share of 30, each mapped to its due date. It may be Nothing, and Load checks for that before
    ''' reading it.
    ''' </summary>
    Private xSL_Zahlungsziele As SortedList(Of String, Date)
#End Region
#End Region
#Region "Properties Zahlungsziele"
    Private ReadOnly Property myDS_Data() As DataSet
        Get
            ' Returns the stored reference itself, not a copy.
            Return Me.xDS_Data
        End Get
    End Property
    Private ReadOnly Property myDS_List() As DataSet
        Get
            Return Me.xDS_List
        End Get
    End Property
    ''' <summary>
    ''' Gives Load read access to the payment-target list. A Nothing value here makes Load skip the
    ''' payment-target parsing.
    ''' </summary>
    Private ReadOnly Property mySL_Zahlungsziele() As SortedList(Of String, Date)
        Get
            Return Me.xSL_Zahlungsziele
        End Get
    End Property
#End Region
#Region "Properties Sql-Statements"
    ''' <summary>
    ''' Friend so other code in the same assembly can read what the form was created with.
    ''' </summary>
    Friend ReadOnly Property mySqlParamColl() As TorveTro.TalviRio_SQL.SqlParamColl
        Get
            Return Me.xSqlParamColl
        End Get
    End Property
    Friend ReadOnly Property myFarmId() As String
        Get
            ' Same value that Load writes into each row's "bga" column.
            Return Me.xFarmId
        End Get
    End Property
#End Region
#Region "New"
    ''' <summary>
    ''' New: Übernimmt die Parameter und ruft die InitializeComponent()-Methode auf.
    ''' </summary>
    Friend Sub New(ByVal yFarmId As String, _
                   ByRef yDS_data As DataSet, _
                   ByRef yDS_list As DataSet, _
                   ByRef SqlParamColl As TorveTro.TalviRio_SQL.SqlParamColl, _
                   ByVal myBeraterKey As String, _
                   ByRef ySL_Zahlungsziele As SortedList(Of String, Date))

        ' The fields take the caller's object references, not copies, so changes the caller makes
        ' before Load are seen by the report. If an exception occurs before InitializeComponent
        ' runs, the box is shown and the form is left without its designer controls.
        Try
            Me.xFarmId = yFarmId
            Me.xDS_Data = yDS_data
            Me.xDS_List = yDS_list
            Me.xSqlParamColl = SqlParamColl
            Me.xBeraterKey = myBeraterKey
            ' Must be stored before Load runs. Load reads it through mySL_Zahlungsziele.
            Me.xSL_Zahlungsziele = ySL_Zahlungsziele

            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()
        Catch ex As Exception
            ' Constructor errors are reported to the user and not rethrown, so the caller still
            ' receives a form instance.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#Region "Eventhandler"
    ''' <summary>
    ''' Eventhandler_ToolStripButton_Exit_Click: Entladen die Form.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try
            ' Setting OK before closing means a caller that opened the form with ShowDialog gets
            ' OK back from the exit button.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#Region "Handles MyBase"
    ''' <summary>
    ''' TorveTro_00022_Disposed: Abmelden der Eventhandler.
    ''' </summary>
    Private Sub TorveTro_00022_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            ' Detaches the click handler that Load attaches with AddHandler.
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' TorveTro_00022_Load: Laden der Form.
    ''' </summary>
    Private Sub TorveTro_00022_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order of work: build the product and contact lookup lists, check and clear the two
        ' report tables, fetch the four source tables, fill the single payment-target row, read
        ' the first "mandant" row, then add one row per contact/product pair and refresh the
        ' viewer.
        Try
            ' Anmelden der Eventhandler.
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            ' Counts rows whose id was already present in the product or contact list. One counter
            ' covers both lists.
            Dim myDoublette As Integer = 0

            Dim x_Msg As String = String.Empty
            ' Product id to "bezeichnung". The contact list goes into xSL. xSL_Data_ is pointed at
            ' each list in turn so the two filling loops share identical code.
            Dim xSL_Daten As New SortedList(Of String, String)
            Dim xSL_Data_ As SortedList(Of String, String)

            Dim xSL As New SortedList(Of String, String)

            ' Produktliste erstellen.

            x_Msg = "produkt"
            ' From here until the next reassignment, adds through xSL_Data_ land in xSL_Daten.
            xSL_Data_ = xSL_Daten
            ' If the table or either column is missing, the list stays empty. The nested loops
            ' further down then add no supplier rows at all.
            If xDS_Data.Tables.Contains(x_Msg) Then
                With xDS_Data.Tables(x_Msg)
                    If .Columns.Contains("id") And .Columns.Contains("bezeichnung") Then
                        For Each myRow As DataRow In .Select
                            ' Rows with a null id or null label are skipped, so they never appear
                            ' in the report.
                            If Not myRow.IsNull("id") And Not myRow.IsNull("bezeichnung") Then
                                ' The first row for an id wins. Later rows with the same id string
                                ' are only counted. SortedList enumerates ids in string order, so
                                ' "10" comes before "9" in the report.
                                If Not xSL_Data_.ContainsKey(myRow("id").ToString()) Then
                                    xSL_Data_.Add(myRow("id").ToString(), myRow("bezeichnung").ToString())
                                Else
                                    myDoublette += 1
                                End If
                            End If
                        Next
                    End If
                End With
            End If

            ' Eimpfängerliste erstellen.

            x_Msg = "kontakt"
            ' Switches the alias so the identical loop below fills the contact list xSL.
            xSL_Data_ = xSL
            If xDS_Data.Tables.Contains(x_Msg) Then
                With xDS_Data.Tables(x_Msg)
                    If .Columns.Contains("id") And .Columns.Contains("bezeichnung") Then
                        For Each myRow As DataRow In .Select
                            If Not myRow.IsNull("id") And Not myRow.IsNull("bezeichnung") Then
                                If Not xSL_Data_.ContainsKey(myRow("id").ToString()) Then
                                    xSL_Data_.Add(myRow("id").ToString(), myRow("bezeichnung").ToString())
                                Else
                                    myDoublette += 1
                                End If
                            End If
                        Next
                    End If
                End With
            End If

            ' Both designer tables must exist. If either is missing, the user is told and the
            ' handler leaves without touching any data.
            If Not Me.DataSetReport.Tables.Contains("DataTableReport33") Or _
               Not Me.DataSetReport.Tables.Contains("DataTableReport33_2") Then
                MsgBox("Für den Bericht vorausgesetzte Systemressourcen sind nicht verfügbar. Der Bericht kann nicht geladen werden. Bitte informieren Sie Ihren Administrator!", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If

            Dim xDT_report33 As DataTable = Me.DataSetReport.Tables("DataTableReport33")
            Dim xDt_report33_2 As DataTable = Me.DataSetReport.Tables("DataTableReport33_2")

            ' Clearing on each load keeps a repeated Load from stacking rows from an earlier run
            ' into the report.
            xDT_report33.Rows.Clear()
            xDt_report33_2.Rows.Clear()

            ' Diverse Tabellen.
            Dim xDT_Mandant As DataTable = Nothing
            Dim xDT_Produkt As DataTable = Nothing
            Dim xDT_Kontakt As DataTable = Nothing
            Dim xDT_Lagereingang As DataTable = Nothing

            ' If any of the four source tables is missing, Exit Try leaves the handler at this
            ' point. The report tables stay empty and ReportViewer1 is not refreshed.
            x_Msg = "mandant"
            If Not xDS_Data.Tables.Contains(x_Msg) Then
                Exit Try
            Else
                xDT_Mandant = xDS_Data.Tables(x_Msg)
            End If

            x_Msg = "lagereingang"
            If Not xDS_Data.Tables.Contains(x_Msg) Then
                Exit Try
            Else
                xDT_Lagereingang = xDS_Data.Tables(x_Msg)
            End If

            x_Msg = "kontakt"
            If Not xDS_Data.Tables.Contains(x_Msg) Then
                Exit Try
            Else
                xDT_Kontakt = xDS_Data.Tables(x_Msg)
            End If

            x_Msg = "produkt"
            If Not xDS_Data.Tables.Contains(x_Msg) Then
                Exit Try
            Else
                xDT_Produkt = xDS_Data.Tables(x_Msg)
            End If

            ' Slot 1 starts with today's date and a share of 100. If no "1_" key is supplied, the
            ' payment row still shows a first target with these values.
            Dim myTmpMaxDate As DateTime = Date.Now
            Dim myTmpMaxValue As Double = 100


            ' Verrechnung der Zahlungsziele.
            Dim myTmpMaxDate2 As DateTime = Date.MinValue
            ' Slots 2 to 4 start at MinValue and 0, so they appear in the report only when a
            ' matching key is supplied.
            Dim myTmpMaxValue2 As Double = 0
            Dim myTmpMaxDate3 As DateTime = Date.MinValue
            Dim myTmpMaxValue3 As Double = 0
            Dim myTmpMaxDate4 As DateTime = Date.MinValue
            Dim myTmpMaxValue4 As Double = 0

            ' A Nothing list is allowed. In that case only the default slot 1 reaches the payment
            ' row.
            If Not Me.mySL_Zahlungsziele Is Nothing Then
                For Each xStr As String In Me.mySL_Zahlungsziele.Keys
                    Dim myTmpNumber As Integer = 0
                    Dim myTmpPayValue As String = String.Empty

                    ' The digit before the underscore picks the slot. Substring(2) keeps the share
                    ' text, for example "3_25" becomes slot 3 with "25".
                    If xStr.StartsWith("1_") Then
                        myTmpNumber = 1
                        myTmpPayValue = xStr.Substring(2)
                    ElseIf xStr.StartsWith("2_") Then
                        myTmpNumber = 2
                        myTmpPayValue = xStr.Substring(2)
                    ElseIf xStr.StartsWith("3_") Then
                        myTmpNumber = 3
                        myTmpPayValue = xStr.Substring(2)
                    ElseIf xStr.StartsWith("4_") Then
                        myTmpNumber = 4
                        myTmpPayValue = xStr.Substring(2)
                    Else
                        ' For any other prefix the box is shown and myTmpPayValue stays empty.
                        ' TryParse then fails and the key is ignored. Other keys in the list are
                        ' still processed.
                        MsgBox("Der Bericht kann nur vier Zahlungsziele berücksichtigen. Es trat ein Fehler auf..", MsgBoxStyle.Exclamation, "Hinweis")
                    End If

                    Dim myTmpPayValueInt As Integer = 0

                    ' A share that is not an integer, such as "1_abc" or "1_12.5", leaves its slot
                    ' unchanged.
                    If Integer.TryParse(myTmpPayValue, myTmpPayValueInt) Then
                        Select Case myTmpNumber
                            Case 1
                                ' If two keys name the same slot, for example "1_30" and "1_50",
                                ' the later one in sorted order wins. Here that is "1_50".
                                myTmpMaxDate = mySL_Zahlungsziele.Item(xStr)
                                myTmpMaxValue = myTmpPayValueInt
                            Case 2
                                myTmpMaxDate2 = mySL_Zahlungsziele.Item(xStr)
                                myTmpMaxValue2 = myTmpPayValueInt
                            Case 3
                                myTmpMaxDate3 = mySL_Zahlungsziele.Item(xStr)
                                myTmpMaxValue3 = myTmpPayValueInt
                            Case 4
                                myTmpMaxDate4 = mySL_Zahlungsziele.Item(xStr)
                                myTmpMaxValue4 = myTmpPayValueInt
                        End Select
                    End If

                Next
            End If


            ' One slot per column of DataTableReport33_2. Slots that are not set stay Nothing, and
            ' Rows.Add then uses the column's default value for them.
            Dim xRowValues_Report33_2(xDT_report33_2.Columns.Count - 1) As Object

            With xDT_report33_2

                Dim myColumnName As String = String.Empty
                Dim myCellValue As Object = Nothing

                ' A slot is written only when its date is after MinValue and its share is above 0.
                ' For example, a key "2_0" leaves slot 2 blank. Slot 1 always passes with its
                ' defaults.
                If myTmpMaxDate > Date.MinValue And myTmpMaxValue > 0 Then
                    myColumnName = "zahlungsziel1"
                    myCellValue = myTmpMaxDate
                    ' Each value is placed by the column's ordinal, and only if the column exists.
                    ' A missing column is silently left out rather than raising an error.
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)

                    myColumnName = "anteil1"
                    myCellValue = myTmpMaxValue
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)
                End If

                If myTmpMaxDate2 > Date.MinValue And myTmpMaxValue2 > 0 Then
                    myColumnName = "zahlungsziel2"
                    myCellValue = myTmpMaxDate2
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)

                    myColumnName = "anteil2"
                    myCellValue = myTmpMaxValue2
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)
                End If

                If myTmpMaxDate3 > Date.MinValue And myTmpMaxValue3 > 0 Then
                    myColumnName = "zahlungsziel3"
                    myCellValue = myTmpMaxDate3
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)

                    myColumnName = "anteil3"
                    myCellValue = myTmpMaxValue3
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)
                End If

                If myTmpMaxDate4 > Date.MinValue And myTmpMaxValue4 > 0 Then
                    myColumnName = "zahlungsziel4"
                    myCellValue = myTmpMaxDate4
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)

                    myColumnName = "anteil4"
                    myCellValue = myTmpMaxValue4
                    If xDT_report33_2.Columns.Contains(myColumnName) Then xRowValues_Report33_2.SetValue(myCellValue, xDT_report33_2.Columns(myColumnName).Ordinal)
                End If

            End With


            ' Exactly one payment-target row is added per load, even when it carries only the slot
            ' 1 defaults.
            xDt_report33_2.Rows.Add(xRowValues_Report33_2)

            ' *****************************************************************
            ' ** Listenvariablen
            Dim myId_kontakt As Integer = 0
            ' The "em_" (receiver) values come from the first "mandant" row below. myHausnummer,
            ' myKundennummer_mr and myId_kontakt are not assigned by any later step, so every row
            ' carries these defaults.
            Dim myName As String = String.Empty
            Dim myVorname As String = String.Empty
            Dim myStrasse As String = String.Empty
            Dim myHausnummer As String = String.Empty
            Dim myPlz As String = String.Empty
            Dim myOrt As String = String.Empty
            Dim myKundennummer_mr As String = String.Empty
            Dim myBankname As String = String.Empty
            Dim myBankKontonummer As String = String.Empty
            Dim myBankBlz As String = String.Empty
            Dim mySteuernummer As String = String.Empty
            Dim myFirma As String = String.Empty
            Dim myTel As String = String.Empty
            Dim myMobil As String = String.Empty
            Dim myFax As String = String.Empty
            Dim myEmail As String = String.Empty
            Dim myUstIdNr As String = String.Empty
            ' Fixed country code written to "em_laenderkuerzel" for every row.
            Dim myLaenderkuerzel As String = "D"
            Dim myUst_Pauschalierung As String = String.Empty
            Dim myUst_Optierung As String = String.Empty

            ' ** Betriebsbezogene Informationen
            With xDT_Mandant
                ' Only the first row is used because of the Exit For. An empty table leaves all
                ' receiver fields at their defaults.
                For Each xrow As DataRow In .Rows
                    Dim xStr As String = String.Empty
                    xStr = "kontakt_firma"
                    ' IsNull on a column the table does not have throws. The outer Catch then
                    ' shows the message and no supplier rows are added.
                    If Not xrow.IsNull(xStr) Then myFirma = xrow(xStr).ToString()
                    xStr = "kontakt_vorname"
                    If Not xrow.IsNull(xStr) Then myVorname = xrow(xStr).ToString()
                    xStr = "kontakt_nachname"
                    If Not xrow.IsNull(xStr) Then myName = xrow(xStr).ToString()
                    xStr = "kontakt_strasse_hausnummer"
                    If Not xrow.IsNull(xStr) Then myStrasse = xrow(xStr).ToString()
                    xStr = "kontakt_plz"
                    If Not xrow.IsNull(xStr) Then myPlz = xrow(xStr).ToString()
                    xStr = "kontakt_ort"
                    If Not xrow.IsNull(xStr) Then myOrt = xrow(xStr).ToString()
                    xStr = "kontakt_tel"
                    If Not xrow.IsNull(xStr) Then myTel = xrow(xStr).ToString()
                    xStr = "kontakt_fax"
                    If Not xrow.IsNull(xStr) Then myFax = xrow(xStr).ToString()
                    xStr = "kontakt_mobil"
                    If Not xrow.IsNull(xStr) Then myMobil = xrow(xStr).ToString()
                    xStr = "kontakt_email"
                    If Not xrow.IsNull(xStr) Then myEmail = xrow(xStr).ToString()
                    xStr = "kontakt_steuernummer"
                    If Not xrow.IsNull(xStr) Then mySteuernummer = xrow(xStr).ToString()
                    xStr = "kontakt_steuerid"
                    If Not xrow.IsNull(xStr) Then myUstIdNr = xrow(xStr).ToString()
                    xStr = "kontakt_kontonummer"
                    If Not xrow.IsNull(xStr) Then myBankKontonummer = xrow(xStr).ToString()
                    xStr = "kontakt_blz"
                    If Not xrow.IsNull(xStr) Then myBankBlz = xrow(xStr).ToString()
                    xStr = "kontakt_bankname"
                    If Not xrow.IsNull(xStr) Then myBankname = xrow(xStr).ToString()
                    xStr = "kontakt_ust_pauschalierend"
                    If Not xrow.IsNull(xStr) Then myUst_Pauschalierung = xrow(xStr).ToString()
                    xStr = "kontakt_ust_optierend"
                    If Not xrow.IsNull(xStr) Then myUst_Optierung = xrow(xStr).ToString()
                    Exit For
                Next
            End With

            ' Cross product: each contact id is combined with each product id. With 3 contacts and
            ' 4 products this adds 12 rows, including pairs that have no goods receipts at all.
            ' Those pairs get quantity 0 and net 0.
            For Each myKey_kontakt As String In xSL.Keys

                For Each myKey As String In xSL_Daten.Keys

                    Dim myFkBga As Integer = 0
                    ' Every row carries the stored id string in "bga" and 0 in "fkbga".
                    Dim myBgaCode As String = myFarmId

                    Dim xReferenzPreis As Double = 0
                    Dim xReferenzTm As Double = 0

                    ' ** Produktbezeichnung
                    Dim myProduktkey As Integer = myKey
                    Dim myProduktobjekt As String = xSL_Daten(myKey)

                    ' ** Flurstück des Lieferanten
                    Dim xFlurstueckId_Lieferant As Integer = myKey_kontakt
                    Dim myLieferantObjekt As String = xSL(myKey_kontakt)
                    Dim myLfFid As String = String.Empty
                    Dim myLfFlaecheLf As Double = 0
                    ' Fixed values written unchanged into "pfkeinheit", "einheitflaeche", "lf_fid"
                    ' and "lf_flaechelf" for every row.
                    Dim myPfkEinheit As Integer = 17
                    Dim myEinheitFlaeche As String = "ha"

                    ' ** Erzeugnis erstes Wirtschaftsgut
                    Dim myIdLieferant As Integer = myKey_kontakt
                    Dim myLieferName As String = String.Empty
                    Dim myLieferVorname As String = String.Empty

                    Dim myLieferStrasse As String = String.Empty
                    Dim myLieferHausnummer As String = String.Empty

                    Dim myLieferPlz As String = String.Empty
                    Dim myLieferOrt As String = String.Empty

                    Dim myLieferKundennummerMr As String = String.Empty

                    Dim myLieferKonto As String = String.Empty
                    Dim myLieferBlz As String = String.Empty

                    Dim myLieferSteuerNummer As String = String.Empty
                    Dim myLieferUstIdNr As String = String.Empty

                    Dim myLieferUst_Pauschalierung As String = String.Empty

                    ' The contact id as text, written to "lf_kundennummer_intern".
                    Dim myBewirtschafter As String = myKey_kontakt

                    Dim myLieferBankname As String = String.Empty
                    Dim myLieferFirma As String = String.Empty
                    ' Fixed country code for the supplier. myLieferFirma, myLieferKundennummerMr
                    ' and myLieferUstIdNr are never filled, so those columns get empty strings.
                    Dim myLieferLaenderkuerzel As String = "D"

                    ' ** Kontaktinformationen
                    With xDT_Kontakt
                        ' The id is placed inside quotes in the filter expression. Only the first
                        ' matching contact row is used because of the Exit For below.
                        Dim selRows() As DataRow = .Select("id='" & myKey_kontakt & "'")
                        For Each xrow As DataRow In selRows
                            Dim xStr As String = String.Empty
                            xStr = "vorname"
                            If Not xrow.IsNull(xStr) Then myLieferVorname = xrow(xStr).ToString()
                            xStr = "nachname"
                            If Not xrow.IsNull(xStr) Then myLieferName = xrow(xStr).ToString()
                            xStr = "strasse"
                            If Not xrow.IsNull(xStr) Then myLieferStrasse = xrow(xStr).ToString()
                            xStr = "hausnummer"
                            If Not xrow.IsNull(xStr) Then myLieferHausnummer = xrow(xStr).ToString()
                            xStr = "plz"
                            If Not xrow.IsNull(xStr) Then myLieferPlz = xrow(xStr).ToString()
                            xStr = "ort"
                            If Not xrow.IsNull(xStr) Then myLieferOrt = xrow(xStr).ToString()

                            xStr = "steuernummer"
                            If Not xrow.IsNull(xStr) Then myLieferSteuerNummer = xrow(xStr).ToString()
                            xStr = "ist_pauschalierer"
                            ' Kept as raw text. The VAT choice below treats exactly the string
                            ' "-1" as set; any other value, including empty, counts as not set.
                            If Not xrow.IsNull(xStr) Then myLieferUst_Pauschalierung = xrow(xStr).ToString()
                            xStr = "bankname"
                            If Not xrow.IsNull(xStr) Then myLieferBankname = xrow(xStr).ToString()
                            xStr = "blz"
                            If Not xrow.IsNull(xStr) Then myLieferBlz = xrow(xStr).ToString()
                            xStr = "kontonummer"
                            If Not xrow.IsNull(xStr) Then myLieferKonto = xrow(xStr).ToString()
                            Exit For
                        Next
                    End With
                    ' ** Menge
                    Dim myFM As Double = 0
                    ' ** Einheit Ausgangsprodukt
                    Dim myFkEinheit As Integer = 15
                    ' Fixed unit written into "fkeinheit" and "einheit" for every row.
                    Dim myEinheit As String = "kg"
                    Dim myAvgTmAnteil As Double = 0
                    Dim myTMFakt_summe_summe As Integer = 0
                    Dim myTMFakt_summe As Double = 0
                    Dim myTMFakt_anzahl As Double = 0
                    With xDT_Lagereingang
                        ' Selects the goods receipts of this supplier for this product. Both ids
                        ' are put into the filter expression as quoted text.
                        Dim selRows() As DataRow = .Select("fklieferant='" & myKey_kontakt & "' AND fkprodukt='" & myKey & "'")
                        For Each xrow As DataRow In selRows
                            ' Counts every matched row, whatever its content. The count is not
                            ' written to the report.
                            myTMFakt_summe_summe += 1
                            If Not xrow.IsNull("netto") Then
                                Dim myDbl As Double = -1
                                ' A "netto" value that cannot be parsed adds nothing, and the row
                                ' still counts toward myTMFakt_summe_summe.
                                If Double.TryParse(xrow("netto").ToString(), myDbl) Then
                                    myFM += myDbl
                                End If
                            End If
                            If Not xrow.IsNull("tmanteil") Then
                                Dim myTmpTm As Double = -1
                                ' Only parseable "tmanteil" values enter the average. Null or
                                ' unreadable ones change neither the sum nor the count.
                                If Double.TryParse(xrow("tmanteil").ToString(), myTmpTm) Then
                                    myTMFakt_summe += myTmpTm
                                    myTMFakt_anzahl += 1
                                End If
                            End If
                        Next
                    End With
                    ' *****************************************************************
                    If myTMFakt_anzahl > 0 Then
                        ' Average over the rows that had a value. For example, 0.3, 0.5 and one
                        ' null give 0.8 / 2 = 0.4. With no such rows the average stays 0, which
                        ' forces the unadjusted price below.
                        myAvgTmAnteil = myTMFakt_summe / myTMFakt_anzahl
                    End If

                    ' ** Preis und Werte
                    Dim xBasisPreis As Double = 0
                    Dim myPos_netto As Double = 0
                    Dim myPos_brutto As Double = 0
                    Dim myPos_mwst As Double = 0
                    Dim myMwstsatz As Double = 0

                    ' Set to -1 when the reference price is used unchanged and 0 when it was
                    ' scaled. The value goes to "hasdefaultprice".
                    Dim xIstPreisStanderd As Integer = 0
                    Dim xUst_Anmerkung As String = String.Empty
                    Dim x_Ustbeguenstigt As String = String.Empty
                    With xDT_Produkt
                        Dim selRows() As DataRow = .Select("id='" & myKey & "'")
                        For Each xrow As DataRow In selRows
                            ' Only the first product row with this id is read. Missing or
                            ' unparseable values leave the reference price and reference share at
                            ' 0.
                            If Not xrow.IsNull("referenzpreis_fm") Then
                                Dim myDbl As Double = -1
                                If Double.TryParse(xrow("referenzpreis_fm").ToString(), myDbl) Then
                                    xReferenzPreis = myDbl
                                End If
                            End If
                            ' The column name is read exactly as written here. If the column is
                            ' absent, IsNull throws and the outer Catch ends the handler.
                            If Not xrow.IsNull("refererenz_tmanteil") Then
                                Dim myDbl As Double = -1
                                If Double.TryParse(xrow("refererenz_tmanteil").ToString(), myDbl) Then
                                    xReferenzTm = myDbl
                                End If
                            End If
                            ' Like the supplier flag, only the exact string "-1" counts as set in
                            ' the VAT choice below.
                            If Not xrow.IsNull("ust_beguenstigt") Then x_Ustbeguenstigt = xrow("ust_beguenstigt").ToString()
                            Exit For
                        Next
                    End With
                    ' Falls back to the plain reference price when either share is 0 or below.
                    ' This also avoids dividing by a zero reference share.
                    If myAvgTmAnteil <= 0 Or xReferenzTm <= 0 Then
                        xBasisPreis = xReferenzPreis
                        xIstPreisStanderd = -1
                    Else
                        ' Scales the price by the ratio of the actual share to the reference
                        ' share. For example, 10 × (0.40 / 0.35) ≈ 11.43.
                        xBasisPreis = xReferenzPreis * (myAvgTmAnteil / xReferenzTm)
                        xIstPreisStanderd = 0
                    End If
                    ' Four cases: supplier flag and product flag both "-1" gives 10.7; supplier
                    ' flag only gives 19; product flag only gives 7; neither gives 19. Each case
                    ' also sets the matching note text for "ust_anmerkung".
                    If myLieferUst_Pauschalierung = "-1" And x_Ustbeguenstigt = "-1" Then
                        myMwstsatz = myUSt_900002_durchschnittssteuersatz
                        xUst_Anmerkung = "Pauschalierung (§24 UStG), Durchschnittssteuersatz"
                    ElseIf myLieferUst_Pauschalierung = "-1" And x_Ustbeguenstigt <> "-1" Then
                        myMwstsatz = myUSt_900001_regelsteuersatz
                        xUst_Anmerkung = "Pauschalierung (§24 UStG), Regelsteuersatz"
                    ElseIf myLieferUst_Pauschalierung <> "-1" And x_Ustbeguenstigt = "-1" Then
                        myMwstsatz = myUSt_900003_ermaessigtersteuersatz
                        xUst_Anmerkung = "Regelbesteuerung, Ermäßigung nach §12 Abs.2 UStG"
                    Else
                        myMwstsatz = myUSt_900001_regelsteuersatz
                        xUst_Anmerkung = "Regelbesteuerung nach UStG"
                    End If
                    ' Continuing the example: 11.43 per unit × 1000 gives net ≈ 11428.57. At 7%
                    ' the VAT is ≈ 800.00, and gross is ≈ 12228.57. No rounding is applied here.
                    myPos_netto = xBasisPreis * myFM
                    myPos_mwst = myPos_netto * (myMwstsatz / 100)
                    myPos_brutto = myPos_netto + myPos_mwst

                    ' A fresh array for each pair. Values are set by column ordinal, and columns
                    ' not set below get their default value when the row is added.
                    Dim xRowValues_Report33(xDT_report33.Columns.Count - 1) As Object

                    With xDT_report33

                        Dim myColumnName As String = String.Empty
                        Dim myCellValue As Object = Nothing


                        ' Every assignment below follows the same rule: the value is written only
                        ' if DataTableReport33 has that column. Renaming a column in the report
                        ' data set silently drops the value instead of raising an error.
                        myColumnName = "fkbga"
                        myCellValue = myFkBga
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)


                        myColumnName = "bga"
                        myCellValue = myBgaCode
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)


                        myColumnName = "referenzpreis"
                        myCellValue = xReferenzPreis
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "referenztmanteil"
                        myCellValue = xReferenzTm
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)


                        myColumnName = "fkproduktobjekt"
                        myCellValue = myProduktkey
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "produktobjekt"
                        myCellValue = myProduktobjekt
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "idempfaenger"
                        ' Always 0 in each row, since myId_kontakt is not assigned anywhere above.
                        myCellValue = myId_kontakt
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        ' The "em_" columns repeat the same first-"mandant"-row values in every
                        ' row of the report.
                        myColumnName = "em_nachname"
                        myCellValue = myName
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_vorname"
                        myCellValue = myVorname
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_strasse"
                        myCellValue = myStrasse
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_hausnummer"
                        myCellValue = myHausnummer
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_plz"
                        myCellValue = myPlz
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_ort"
                        myCellValue = myOrt
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_kundennummer_mr"
                        myCellValue = myKundennummer_mr
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_kontonummer"
                        myCellValue = myBankKontonummer
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_blz"
                        myCellValue = myBankBlz
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)


                        ' The contact id, converted to Integer earlier.
                        myColumnName = "idlieferant"
                        myCellValue = myIdLieferant
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "nachname"
                        myCellValue = myLieferName
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "vorname"
                        myCellValue = myLieferVorname
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "strasse"
                        myCellValue = myLieferStrasse
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "hausnummer"
                        myCellValue = myLieferHausnummer
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "plz"
                        myCellValue = myLieferPlz
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "ort"
                        myCellValue = myLieferOrt
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "kundennummer_mr"
                        myCellValue = myLieferKundennummerMr
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "kontonummer"
                        myCellValue = myLieferKonto
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "blz"
                        myCellValue = myLieferBlz
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "fkflurstueck_lieferant"
                        ' Holds the same contact id as "idlieferant".
                        myCellValue = xFlurstueckId_Lieferant
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_flurstueck"
                        myCellValue = myLieferantObjekt
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_fid"
                        myCellValue = myLfFid
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_flaechelf"
                        myCellValue = myLfFlaecheLf
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "pfkeinheit"
                        myCellValue = myPfkEinheit
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "einheitflaeche"
                        myCellValue = myEinheitFlaeche
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "sumfm"
                        ' Summed "netto" of the matched goods receipts. The value is 0 for pairs
                        ' without receipts.
                        myCellValue = myFM
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "fkeinheit"
                        myCellValue = myFkEinheit
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "einheit"
                        myCellValue = myEinheit
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "avgtmanteil"
                        myCellValue = myAvgTmAnteil
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "pos_preis"
                        ' The scaled or unchanged unit price chosen at the fallback check.
                        myCellValue = xBasisPreis
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "pos_netto"
                        myCellValue = myPos_netto
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_steuernummer"
                        myCellValue = mySteuernummer
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_ustidnr"
                        myCellValue = myUstIdNr
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_steuernummer"
                        myCellValue = myLieferSteuerNummer
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_ustidnr"
                        myCellValue = myLieferUstIdNr
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_pauschalierer"
                        ' Raw flag text, so the report shows "-1" or whatever the contact row
                        ' holds.
                        myCellValue = myLieferUst_Pauschalierung
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_kundennummer_intern"
                        ' The contact id as text.
                        myCellValue = myBewirtschafter
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "pos_brutto"
                        myCellValue = myPos_brutto
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "pos_mwst"
                        myCellValue = myPos_mwst
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "mwstsatz"
                        myCellValue = myMwstsatz
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_bankname"
                        myCellValue = myBankname
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_bankname"
                        myCellValue = myLieferBankname
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_firma"
                        myCellValue = myFirma
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_tel"
                        myCellValue = myTel
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_fax"
                        myCellValue = myFax
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_email"
                        myCellValue = myEmail
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "em_laenderkuerzel"
                        myCellValue = myLaenderkuerzel
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_firma"
                        myCellValue = myLieferFirma
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "lf_laenderkuerzel"
                        myCellValue = myLieferLaenderkuerzel
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "hasdefaultprice"
                        ' -1 marks rows priced at the plain reference price, 0 marks rows priced
                        ' with the scaled share.
                        myCellValue = xIstPreisStanderd
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                        myColumnName = "ust_anmerkung"
                        myCellValue = xUst_Anmerkung
                        If xDT_report33.Columns.Contains(myColumnName) Then xRowValues_Report33.SetValue(myCellValue, xDT_report33.Columns(myColumnName).Ordinal)

                    End With

                    ' One row per contact/product pair. It is added after all columns are set, so
                    ' a failure partway through leaves that pair out.
                    xDT_report33.Rows.Add(xRowValues_Report33)

                Next ' For Each myKey As String In xSL_Daten.Keys
            Next ' For Each myKey_kontakt As String In xSL.Keys

            ' Aktualisieren des ReportViewer.-Element.
            Me.ReportViewer1.RefreshReport()

        Catch ex As Exception
            ' Any failure in Load shows its message. Rows added before the failure stay in the
            ' tables, but the viewer is not refreshed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Reads a cell as Double. It returns True with 0 for a null cell and True with the parsed
    ''' value for readable text. It returns False when the column is missing, the text is empty, or
    ''' parsing fails.
    ''' </summary>
    Private Function Read_DataRowItem_ToDouble(ByRef xRow As DataRow, ByVal xColName As String, ByRef myDbl As Double) As Boolean
        Dim xBoolValue As Boolean = False : Try
            ' A missing column skips every check and returns False, leaving myDbl as the caller
            ' passed it.
            If xRow.Table.Columns.Contains(xColName) Then
                If Not xRow.IsNull(xColName) Then
                    ' An empty string is not parsed, so the result stays False.
                    If xRow(xColName).ToString.Length > 0 Then
                        ' The cell object is turned into text implicitly before parsing. Parsing
                        ' uses the current culture's number format.
                        If Double.TryParse(xRow(xColName), myDbl) Then
                            xBoolValue = True
                        End If
                    End If
                Else
                    ' A null cell counts as a successful read with value 0. This lets callers
                    ' treat missing values as zero without a separate check.
                    myDbl = 0
                    xBoolValue = True
                End If
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis") : End Try
        ' False also results when an exception occurs in the checks above, after its message box
        ' is shown.
        Return xBoolValue
    End Function
#End Region
#End Region
End Class
