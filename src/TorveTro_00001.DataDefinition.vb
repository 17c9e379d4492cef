Option Explicit On
Option Infer Off

Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Microsoft.Reporting.WinForms
Imports System.Management
Imports System.Data.Common


Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the given list with one definition per table, keyed by the table name. The list must
    ''' not already hold any of these names: SortedList.Add throws on a duplicate key, so a second
    ''' call on the same list fails at the first table and adds nothing new. A null list fails the
    ''' same way at the first Add. Every exception ends in the Catch below and is not rethrown, so
    ''' the caller always returns normally, possibly with only part of the tables registered.
    ''' </summary>
    Friend Sub Load_DataDefinition_TorveTro(ByRef mySL_DataDefinition As SortedList(Of String, myData.myDataTableDefinition))
        ' The parameter has the same name as the form's own list and hides it, so every reference
        ' below reaches the list the caller hands in. ByRef changes nothing here, because the
        ' method never assigns the parameter and only adds to the list it points to. The
        ' constructor calls this method right after InitializeComponent. That order matters: the
        ' grids, text boxes and tool strip buttons passed to Add_DGV and to the control entries
        ' below are form fields, and they hold Nothing until InitializeComponent has created them.
        Try
            ' Reassigned at the top of every block. It serves both as the list key and as the
            ' first argument of every value object in that block. A block that skipped the
            ' assignment would reuse the previous name and throw on the duplicate key in Add,
            ' which aborts all later tables.
            Dim TableName As String = String.Empty

            '########################
            '### config_common
            '########################
            TableName = "config_common"
            ' Each block follows the same order: register the definition under its table name,
            ' fetch it back with Item, clear its entries, add the entries, then set
            ' PrimaryKeyColumnList. Save_Configuration asks for a table by this exact name,
            ' config_common, and then reads its columns as workingpath_data and workingpath_list.
            ' These three names therefore have to change together with that method.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            ' Item looks the definition up by the key that was just added, so the With block works
            ' on the entry stored in the list. If Add has thrown, control never reaches this
            ' lookup, and the next statement run is the MsgBox in the Catch.
            With mySL_DataDefinition.Item(TableName)
                ' Every block calls this once on a definition created a line earlier. In the grid
                ' tables it comes after Add_DGV, and in all blocks it comes before the first
                ' Add_DataValueObject.
                .Clear_DataValueObjects()
                ' The sixth argument of DVO_SqlParam is True for every fkfarm, idfarm and id_bel
                ' entry in this method and False for every other parameter, such as the two
                ' working paths below. It does not simply mirror the primary key: mandant passes
                ' True for id_bel, although its key is idfarm alone.
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                ' The third argument is the SQL parameter name, and it can differ from the entry
                ' key. Here the key is workingpath_data and the parameter is WorkingPathData.
                ' Save_Configuration reads the column under the key spelling, not the parameter
                ' spelling.
                .Add_DataValueObject("workingpath_data", New myData.DVO_SqlParam(TableName, 2, "WorkingPathData", GetType(String), GetType(String), False, False, "0"), True)
                ' Every DVO_SqlParam in this method passes False as its seventh argument and "0"
                ' as its last, so only the number, the names, the second type and the sixth flag
                ' vary between them.
                .Add_DataValueObject("workingpath_list", New myData.DVO_SqlParam(TableName, 3, "WorkingPathList", GetType(String), GetType(String), False, False, "0"), True)
                ' fkfarm alone is the key, so each farm has exactly one set of working paths.
                .PrimaryKeyColumnList = "fkfarm"
            End With

            '########################
            '### list_kostenart
            '########################
            TableName = "list_kostenart"
            ' In every lookup list, each DVO_ListItem passes False, False, True as its three flags
            ' after the types. Between entries, only the running number and the second type
            ' change.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                ' Lookup lists carry no fkfarm entry and are keyed by id alone. Their rows are
                ' therefore shared by all farms, unlike the grid tables below, which pair fkfarm
                ' with id.
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                ' Every lookup list in this method has id as number 1 and bezeichnung as number 2,
                ' both String, plus a vorauswahl entry. The entries beyond these three differ from
                ' list to list.
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                ' In the lookup lists vorauswahl is declared as Boolean. The grid tables below
                ' declare the same column as String with a checkbox cell, so code reading both
                ' must handle either form.
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(Boolean), False, False, True), True)
                ' fkgruppe, ebene1, einheit and code_bf are plain String entries. Nothing in this
                ' definition ties them to list_kostenart_e1 or list_einheit, which are registered
                ' further down. The combo-box columns of the grid tables, by contrast, name their
                ' lookup table explicitly.
                .Add_DataValueObject("fkgruppe", New myData.DVO_ListItem(TableName, 4, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("ebene1", New myData.DVO_ListItem(TableName, 5, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("einheit", New myData.DVO_ListItem(TableName, 6, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("code_bf", New myData.DVO_ListItem(TableName, 7, GetType(String), GetType(String), False, False, True), True)
                ' With id as the only key column, two rows with the same id in one list collide,
                ' even when their bezeichnung differs.
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### list_afasatz
            '########################
            TableName = "list_afasatz"
            ' The lookup lists do not refer to one another. Their order among themselves matters
            ' only when a block throws, because then just the lists above the failing block end up
            ' registered.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(Boolean), False, False, True), True)
                ' afa_jahre is the only lookup-list entry whose second type is Double. Apart from
                ' the Boolean vorauswahl, every other entry in the lists is String.
                .Add_DataValueObject("afa_jahre", New myData.DVO_ListItem(TableName, 4, GetType(String), GetType(Double), False, False, True), True)
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### list_bgabereich
            '########################
            TableName = "list_bgabereich"
            ' list_bgabereich, like list_einheit further down, carries only the three entries that
            ' all lookup lists share: id, bezeichnung and vorauswahl.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(Boolean), False, False, True), True)
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### list_substrat
            '########################
            TableName = "list_substrat"
            ' With thirteen entries, list_substrat is the largest lookup list. Besides the three
            ' shared entries, it adds a group entry, three further descriptive entries, five
            ' material figures and a data source.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(Boolean), False, False, True), True)
                .Add_DataValueObject("gruppe", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("nawarobonus", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("pflanznebenprodukt", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("abfallanlage", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)

                ' tm, otm, nl_kgotm, ncbm_tfm and ch4 are declared with String as their second
                ' type, unlike afa_jahre above, which is Double. This definition therefore does
                ' not type them as numbers.
                .Add_DataValueObject("tm", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("otm", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("nl_kgotm", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("ncbm_tfm", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("ch4", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)

                ' datenquelle is the last entry of the list and, like the figures above it, is a
                ' String.
                .Add_DataValueObject("datenquelle", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(String), False, False, True), True)
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### list_einheit
            '########################
            TableName = "list_einheit"
            ' list_einheit holds only the three shared entries. Its key is id alone, like every
            ' lookup list.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(Boolean), False, False, True), True)
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### list_kostenart_e1
            '########################
            TableName = "list_kostenart_e1"
            ' list_kostenart_e1 has an ebene1 entry of its own, in addition to the shared entries,
            ' much like list_kostenart. Both lists are keyed by id alone, and this definition does
            ' not link them.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 3, GetType(String), GetType(Boolean), False, False, True), True)
                .Add_DataValueObject("ebene1", New myData.DVO_ListItem(TableName, 4, GetType(String), GetType(String), False, False, True), True)
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### list_help
            '########################
            TableName = "list_help"
            ' list_help numbers its entries 1, 2 and then 4 to 10, so its vorauswahl is number 4,
            ' where the other lists use 3.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("id", New myData.DVO_ListItem(TableName, 1, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_ListItem(TableName, 2, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_ListItem(TableName, 4, GetType(String), GetType(Boolean), False, False, True), True)
                ' dialogtitel, definition, hinweise, einheit and the two link entries are all
                ' String.
                .Add_DataValueObject("dialogtitel", New myData.DVO_ListItem(TableName, 5, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("definition", New myData.DVO_ListItem(TableName, 6, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("hinweise", New myData.DVO_ListItem(TableName, 7, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("einheit", New myData.DVO_ListItem(TableName, 8, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("link1", New myData.DVO_ListItem(TableName, 9, GetType(String), GetType(String), False, False, True), True)
                .Add_DataValueObject("link2", New myData.DVO_ListItem(TableName, 10, GetType(String), GetType(String), False, False, True), True)
                .PrimaryKeyColumnList = "id"
            End With

            '########################
            '### Kontakt
            '########################
            TableName = "kontakt"
            ' The True passed here goes with the grid attached by Add_DGV two lines below. In this
            ' method, every table created with True gets a grid and every table created with False
            ' gets none.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, True))
            With mySL_DataDefinition.Item(TableName)
                ' Add_DGV receives the kontakt grid as InitializeComponent created it. The Neu
                ' click handler for the Kontakt tab passes the name kontakt to DGV_New_Row, and
                ' the Maschine and Produkt handlers pass maschine and produkt. These three table
                ' names must stay spelled exactly as they are registered here.
                .Add_DGV(DataGridView_Kontakt)
                .Clear_DataValueObjects()
                ' In the grid tables, fkfarm is registered as a DVO_SqlParam and not as a
                ' DVO_Column, although it is part of the primary key. The grid columns of this
                ' table start with id below.
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                ' id is the only Integer column of this grid, and the only one that passes True as
                ' both its sixth and its thirteenth argument; every other column passes False
                ' there. 02 is simply the integer 2. A leading zero does not change a Visual Basic
                ' integer literal, because octal needs the &O prefix.
                .Add_DataValueObject("id", New myData.DVO_Column(TableName, 02, GetType(String), GetType(Integer), False, True, 10, "dgvcol_textbox", "ID", String.Empty, 200, True, True, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_Column(TableName, 03, GetType(String), GetType(String), False, False, 11, "dgvcol_textbox", "Bezeichnung", String.Empty, 200, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' Checkbox columns are declared with String as their value type and "0" as their
                ' default, not as Boolean. The same holds for ist_pauschalierer, ust_beguenstigt
                ' and the other vorauswahl columns in the grid tables.
                .Add_DataValueObject("vorauswahl", New myData.DVO_Column(TableName, 04, GetType(String), GetType(String), False, False, 12, "dgvcol_checkbox", "Vorauswahl", "0", 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' autokey is the only kontakt column that passes False as its twelfth argument.
                ' The same holds in produkt and maschine, while in lagereingang otmanteil also
                ' passes False there.
                .Add_DataValueObject("autokey", New myData.DVO_Column(TableName, 05, GetType(String), GetType(String), False, False, 13, "dgvcol_textbox", "AutoKey", String.Empty, 60, False, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' flaechelf and stundensatz are the two Double columns of kontakt. All its other
                ' data columns are String, and id is Integer.
                .Add_DataValueObject("flaechelf", New myData.DVO_Column(TableName, 10, GetType(String), GetType(Double), False, False, 20, "dgvcol_textbox", "Fläche (LF) [ha]", String.Empty, 120, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("vorname", New myData.DVO_Column(TableName, 20, GetType(String), GetType(String), False, False, 30, "dgvcol_textbox", "Vorname", String.Empty, 120, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("nachname", New myData.DVO_Column(TableName, 21, GetType(String), GetType(String), False, False, 31, "dgvcol_textbox", "Nachname", String.Empty, 120, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("strasse", New myData.DVO_Column(TableName, 22, GetType(String), GetType(String), False, False, 32, "dgvcol_textbox", "Straße", String.Empty, 120, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("hausnummer", New myData.DVO_Column(TableName, 23, GetType(String), GetType(String), False, False, 33, "dgvcol_textbox", "Hausnummer", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("plz", New myData.DVO_Column(TableName, 24, GetType(String), GetType(String), False, False, 34, "dgvcol_textbox", "PLZ", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("ort", New myData.DVO_Column(TableName, 25, GetType(String), GetType(String), False, False, 35, "dgvcol_textbox", "Ort", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' The address, tax and bank columns here are String, with widths of 60 or 120. The
                ' mandant table further down holds the same kinds of data, but binds them to text
                ' boxes instead of grid cells.
                .Add_DataValueObject("steuernummer", New myData.DVO_Column(TableName, 26, GetType(String), GetType(String), False, False, 36, "dgvcol_textbox", "Steuernummer", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("ist_pauschalierer", New myData.DVO_Column(TableName, 27, GetType(String), GetType(String), False, False, 37, "dgvcol_checkbox", "Ist Pauschalierer?", "0", 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("bankname", New myData.DVO_Column(TableName, 28, GetType(String), GetType(String), False, False, 38, "dgvcol_textbox", "Bankname", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("blz", New myData.DVO_Column(TableName, 29, GetType(String), GetType(String), False, False, 39, "dgvcol_textbox", "BLZ", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("kontonummer", New myData.DVO_Column(TableName, 30, GetType(String), GetType(String), False, False, 40, "dgvcol_textbox", "Kontonummer", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' The kontakt and maschine tables both have a stundensatz column, with the same
                ' key and the same numbers 35 and 50. Only the header text differs between the
                ' two.
                .Add_DataValueObject("stundensatz", New myData.DVO_Column(TableName, 35, GetType(String), GetType(Double), False, False, 50, "dgvcol_textbox", "Stundensatz [€/AKh]", String.Empty, 120, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' Fill makes this column take whatever width the grid has left. The other columns
                ' size to their displayed cells, so only one Fill column per grid keeps the layout
                ' predictable.
                .Add_DataValueObject("anmerkung", New myData.DVO_Column(TableName, 40, GetType(String), GetType(String), False, False, 99, "dgvcol_textbox", "Anmerkung", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.Fill, "0"), True)
                ' The key pairs the farm with the integer id, so an id only has to be unique
                ' within one farm. The same id may appear under different farms.
                .PrimaryKeyColumnList = "fkfarm,id"
            End With

            '########################
            '### P r o d u k t
            '########################
            TableName = "produkt"
            ' produkt is built like kontakt: a grid, the fkfarm parameter, the id, bezeichnung,
            ' vorauswahl and autokey columns, a few typed columns and anmerkung as the Fill
            ' column. It uses the same fkfarm,id key.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, True))
            With mySL_DataDefinition.Item(TableName)
                .Add_DGV(DataGridView_Produkt)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                .Add_DataValueObject("id", New myData.DVO_Column(TableName, 2, GetType(String), GetType(Integer), False, True, 10, "dgvcol_textbox", "ID", String.Empty, 200, True, True, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_Column(TableName, 3, GetType(String), GetType(String), False, False, 11, "dgvcol_textbox", "Bezeichnung", String.Empty, 200, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_Column(TableName, 4, GetType(String), GetType(String), False, False, 12, "dgvcol_checkbox", "Vorauswahl", "0", 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("autokey", New myData.DVO_Column(TableName, 5, GetType(String), GetType(String), False, False, 13, "dgvcol_textbox", "AutoKey", String.Empty, 60, False, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' Both reference columns of produkt are Double, with a width of 80.
                .Add_DataValueObject("referenzpreis_fm", New myData.DVO_Column(TableName, 10, GetType(String), GetType(Double), False, False, 20, "dgvcol_textbox", "Referenz-Preis [€/t FM]", String.Empty, 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' The column key is spelled "refererenz_tmanteil". Lookups by name must use
                ' exactly that spelling.
                .Add_DataValueObject("refererenz_tmanteil", New myData.DVO_Column(TableName, 11, GetType(String), GetType(Double), False, False, 21, "dgvcol_textbox", "Referenz-TM-Anteil [%]", String.Empty, 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' ust_beguenstigt is a checkbox column with String type and "0" as its default,
                ' like vorauswahl. Its seventh argument, 22, continues the sequence 20, 21 of the
                ' two reference columns.
                .Add_DataValueObject("ust_beguenstigt", New myData.DVO_Column(TableName, 04, GetType(String), GetType(String), False, False, 22, "dgvcol_checkbox", "USt.-begünstigt", "0", 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("anmerkung", New myData.DVO_Column(TableName, 20, GetType(String), GetType(String), False, False, 99, "dgvcol_textbox", "Anmerkung", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.Fill, "0"), True)
                .PrimaryKeyColumnList = "fkfarm,id"
            End With

            '#########################################################################################################################
            '### Maschine -> kontakt
            '#########################################################################################################################
            TableName = "maschine"
            ' maschine is the lookup source of both fkfahrzeug combo columns further down, in
            ' lagereingang and maschineneinsatz. It is registered after kontakt, which its own
            ' Rechnungssteller column names.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, True))
            With mySL_DataDefinition.Item(TableName)
                .Add_DGV(DataGridView_Maschinen)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                .Add_DataValueObject("id", New myData.DVO_Column(TableName, 02, GetType(String), GetType(Integer), False, True, 10, "dgvcol_textbox", "ID", String.Empty, 200, True, True, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("bezeichnung", New myData.DVO_Column(TableName, 03, GetType(String), GetType(String), False, False, 11, "dgvcol_textbox", "Bezeichnung", String.Empty, 200, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("vorauswahl", New myData.DVO_Column(TableName, 04, GetType(String), GetType(String), False, False, 12, "dgvcol_checkbox", "Vorauswahl", "0", 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("autokey", New myData.DVO_Column(TableName, 05, GetType(String), GetType(String), False, False, 13, "dgvcol_textbox", "AutoKey", String.Empty, 60, False, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' leistung_kw, nutzvolumen_cbm and leergewicht_t are Double columns, numbered 10
                ' to 12 in the second argument and 20 to 22 in the seventh, the same pattern the
                ' typed columns of produkt follow.
                .Add_DataValueObject("leistung_kw", New myData.DVO_Column(TableName, 10, GetType(String), GetType(Double), False, False, 20, "dgvcol_textbox", "Leistung [kW]", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("nutzvolumen_cbm", New myData.DVO_Column(TableName, 11, GetType(String), GetType(Double), False, False, 21, "dgvcol_textbox", "Nutzvolumen [m³]", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("leergewicht_t", New myData.DVO_Column(TableName, 12, GetType(String), GetType(Double), False, False, 22, "dgvcol_textbox", "Leergewicht [t]", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("stundensatz", New myData.DVO_Column(TableName, 35, GetType(String), GetType(Double), False, False, 50, "dgvcol_textbox", "Stundensatz [€/Mh]", String.Empty, 120, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' Combo-box columns name a lookup table, its value column and its display column,
                ' here "kontakt", "id" and "bezeichnung". The table name has to match a key
                ' registered in this method exactly, including case, because the list uses the
                ' default case-sensitive string comparison.
                .Add_DataValueObject("fkrechnungssteller", New myData.DVO_Column(TableName, 36, GetType(String), GetType(String), False, False, 51, "dgvcol_combobox", "Rechnungssteller", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "kontakt", "id", "bezeichnung", 10, False, "0"), True)
                .Add_DataValueObject("anmerkung", New myData.DVO_Column(TableName, 40, GetType(String), GetType(String), False, False, 99, "dgvcol_textbox", "Anmerkung", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.Fill, "0"), True)
                .PrimaryKeyColumnList = "fkfarm,id"
            End With

            '########################
            '### Mandant-Tabelle
            '########################
            TableName = "mandant"
            ' mandant receives no Add_DGV call. Apart from its four parameter entries, its fields
            ' are DVO_Control entries, each tied to one control passed in at construction.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                ' The object key here is "idfarm", and PrimaryKeyColumnList below names that key,
                ' while the SQL parameter keeps the name "fkfarm". Renaming the key means changing
                ' the primary key list with it.
                .Add_DataValueObject("idfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                ' id_bel is Integer as its second type here and in the four tables further down
                ' that also carry it, while fkfarm stays String everywhere.
                .Add_DataValueObject("id_bel", New myData.DVO_SqlParam(TableName, 2, "id_bel", GetType(String), GetType(Integer), True, False, "0"), True)
                ' date_bel and name_bel are plain parameters, with False in the sixth position.
                ' date_bel is typed String, not Date, unlike the datum columns of the grid tables.
                .Add_DataValueObject("date_bel", New myData.DVO_SqlParam(TableName, 3, "date_bel", GetType(String), GetType(String), False, False, "0"), True)
                .Add_DataValueObject("name_bel", New myData.DVO_SqlParam(TableName, 4, "name_bel", GetType(String), GetType(String), False, False, "0"), True)
                ' The fields of this table are bound to single form controls: text boxes, two
                ' radio buttons and a check box. The table has no grid, so each farm edits exactly
                ' one record here.
                .Add_DataValueObject("kontakt_firma", New myData.DVO_Control(TableName, 09, TextBox_Allgemein_Kontakt_Firma, GetType(String), GetType(String), False, False, "22"), True)
                .Add_DataValueObject("kontakt_vorname", New myData.DVO_Control(TableName, 10, TextBox_Allgemein_Kontakt_Vorname, GetType(String), GetType(String), False, False, "20"), True)
                .Add_DataValueObject("kontakt_nachname", New myData.DVO_Control(TableName, 11, TextBox_Allgemein_Kontakt_Nachname, GetType(String), GetType(String), False, False, "21"), True)
                .Add_DataValueObject("kontakt_strasse_hausnummer", New myData.DVO_Control(TableName, 12, TextBox_Allgemein_Kontakt_Strasse_Hausnr, GetType(String), GetType(String), False, False, "23"), True)
                ' Among the control entries of this table, kontakt_plz is the only one typed
                ' Integer. The other contact fields are String.
                .Add_DataValueObject("kontakt_plz", New myData.DVO_Control(TableName, 13, TextBox_Allgemein_Kontakt_PLZ, GetType(String), GetType(Integer), False, False, "24"), True)
                .Add_DataValueObject("kontakt_ort", New myData.DVO_Control(TableName, 14, TextBox_Allgemein_Kontakt_Ort, GetType(String), GetType(String), False, False, "25"), True)
                .Add_DataValueObject("kontakt_tel", New myData.DVO_Control(TableName, 15, TextBox_Allgemein_Kontakt_Tel, GetType(String), GetType(String), False, False, "26"), True)
                .Add_DataValueObject("kontakt_fax", New myData.DVO_Control(TableName, 16, TextBox_Allgemein_Kontakt_Fax, GetType(String), GetType(String), False, False, "27"), True)
                .Add_DataValueObject("kontakt_mobil", New myData.DVO_Control(TableName, 17, TextBox_Allgemein_Kontakt_Mobil, GetType(String), GetType(String), False, False, "28"), True)
                .Add_DataValueObject("kontakt_email", New myData.DVO_Control(TableName, 20, TextBox_Allgemein_Kontakt_Email, GetType(String), GetType(String), False, False, "??"), True)
                .Add_DataValueObject("kontakt_steuernummer", New myData.DVO_Control(TableName, 21, TextBox_Allgemein_Steuernummer, GetType(String), GetType(String), False, False, "??"), True)
                .Add_DataValueObject("kontakt_steuerid", New myData.DVO_Control(TableName, 22, TextBox_Allgemein_SteuerID, GetType(String), GetType(String), False, False, "??"), True)
                .Add_DataValueObject("kontakt_kontonummer", New myData.DVO_Control(TableName, 23, TextBox_Allgemein_Kontonummer, GetType(String), GetType(String), False, False, "??"), True)
                .Add_DataValueObject("kontakt_blz", New myData.DVO_Control(TableName, 24, TextBox_Allgemein_BLZ, GetType(String), GetType(String), False, False, "??"), True)
                .Add_DataValueObject("kontakt_bankname", New myData.DVO_Control(TableName, 25, TextBox_Allgemein_Bankname, GetType(String), GetType(String), False, False, "??"), True)
                ' Each of the two radio buttons gets an entry of its own, so the choice is stored
                ' as two String values, one per button, and not as one field.
                .Add_DataValueObject("kontakt_ust_pauschalierend", New myData.DVO_Control(TableName, 26, RadioButton_Allgemein_USt_pauschalierend, GetType(String), GetType(String), False, False, "??"), True)
                .Add_DataValueObject("kontakt_ust_optierend", New myData.DVO_Control(TableName, 27, RadioButton_Allgemein_USt_optierend, GetType(String), GetType(String), False, False, "??"), True)
                ' The check box is bound with String as its second type, like the checkbox grid
                ' columns, and not with Boolean.
                .Add_DataValueObject("kontakt_gewerbebetrieb", New myData.DVO_Control(TableName, 28, CheckBox_Gewerbebetrieb, GetType(String), GetType(String), False, False, "??"), True)
                ' anmerkung is number 30, after the other control entries. As in the grid tables,
                ' it is String.
                .Add_DataValueObject("anmerkung", New myData.DVO_Control(TableName, 30, TextBox_Allgemein_Anmerkung, GetType(String), GetType(String), False, False, "29"), True)
                ' One row per farm. id_bel is passed as a parameter of this table but is not part
                ' of its key.
                .PrimaryKeyColumnList = "idfarm"
            End With

            '#########################################################################################################################
            '### Ergänzungsdaten
            '#########################################################################################################################
            TableName = "ergaenzungsdaten"
            ' ergaenzungsdaten has no grid either. Its five figures are DVO_Control entries typed
            ' Double, each bound to a single text box.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                .Add_DataValueObject("id_bel", New myData.DVO_SqlParam(TableName, 2, "id_bel", GetType(String), GetType(Integer), True, False, "0"), True)
                ' Each key carries the same number as its last argument, for example kg90001 with
                ' "90001". The keys and their control bindings are listed one to one.
                .Add_DataValueObject("kg13001", New myData.DVO_Control(TableName, 13, TextBox_Ergaenzungsdaten_DieselKraftstoff, GetType(String), GetType(Double), False, False, "13001"), True)
                ' The four 9000x entries take the numbers 20 to 23, one per text box, while
                ' kg13001 uses 13.
                .Add_DataValueObject("kg90001", New myData.DVO_Control(TableName, 20, TextBox_90001, GetType(String), GetType(Double), False, False, "90001"), True)
                .Add_DataValueObject("kg90002", New myData.DVO_Control(TableName, 21, TextBox_90002, GetType(String), GetType(Double), False, False, "90002"), True)
                .Add_DataValueObject("kg90003", New myData.DVO_Control(TableName, 22, TextBox_90003, GetType(String), GetType(Double), False, False, "90003"), True)
                .Add_DataValueObject("kg90004", New myData.DVO_Control(TableName, 23, TextBox_90004, GetType(String), GetType(Double), False, False, "90004"), True)
                ' One row of supplementary figures per farm and id_bel.
                .PrimaryKeyColumnList = "fkfarm,id_bel"
            End With

            '#########################################################################################################################
            '### Lagereingang -> kontakt, produkt, fahrzeug, maschine
            '#########################################################################################################################
            TableName = "lagereingang"
            ' lagereingang is the first grid table that carries id_bel besides fkfarm, both as
            ' parameters. Its combo columns name kontakt, maschine and produkt, and all three are
            ' registered above.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, True))
            With mySL_DataDefinition.Item(TableName)
                .Add_DGV(DataGridView_Lagereingang)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                .Add_DataValueObject("id_bel", New myData.DVO_SqlParam(TableName, 2, "id_bel", GetType(String), GetType(Integer), True, False, "0"), True)
                ' Here id uses 05 as its seventh argument, below datum's 10. In kontakt, produkt
                ' and maschine, id uses 10 there.
                .Add_DataValueObject("id", New myData.DVO_Column(TableName, 02, GetType(String), GetType(Integer), False, True, 05, "dgvcol_textbox", "ID", String.Empty, 200, True, True, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' datum is typed Date and passes "10003" as its last argument, as datum does in
                ' maschineneinsatz. Every other column of this grid passes "0" there, except the
                ' two dry-matter shares.
                .Add_DataValueObject("datum", New myData.DVO_Column(TableName, 4, GetType(String), GetType(Date), False, False, 10, "dgvcol_textbox", "Datum", String.Empty, 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "10003"), True)
                ' uhrzeit is a String here, while maschineneinsatz stores its start and end times
                ' as UShort.
                .Add_DataValueObject("uhrzeit", New myData.DVO_Column(TableName, 5, GetType(String), GetType(String), False, False, 11, "dgvcol_textbox", "Uhrzeit", String.Empty, 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("lfdnr", New myData.DVO_Column(TableName, 6, GetType(String), GetType(String), False, False, 12, "dgvcol_textbox", "WS-Nr", String.Empty, 50, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' brutto and tara are Double columns, like netto below.
                .Add_DataValueObject("brutto", New myData.DVO_Column(TableName, 7, GetType(String), GetType(Double), False, False, 13, "dgvcol_textbox", "Brutto", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("tara", New myData.DVO_Column(TableName, 8, GetType(String), GetType(Double), False, False, 14, "dgvcol_textbox", "Tara", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' netto is a column of its own. Nothing in this definition derives it from brutto
                ' and tara, so each of the three is stored as entered.
                .Add_DataValueObject("netto", New myData.DVO_Column(TableName, 9, GetType(String), GetType(Double), False, False, 15, "dgvcol_textbox", "Netto", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("autokey", New myData.DVO_Column(TableName, 10, GetType(String), GetType(String), False, False, 16, "dgvcol_textbox", "AutoKey", String.Empty, 60, False, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' Sorting is switched off for both dry-matter shares, and likewise for the
                ' operating-hour columns in maschineneinsatz. All other columns in these grids
                ' sort automatically.
                .Add_DataValueObject("tmanteil", New myData.DVO_Column(TableName, 11, GetType(String), GetType(Double), False, False, 17, "dgvcol_textbox", "TM-Anteil [%]", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, DataGridViewAutoSizeColumnMode.DisplayedCells, "10005"), True)
                ' Like autokey, otmanteil passes False as its twelfth argument, while tmanteil
                ' above passes True.
                .Add_DataValueObject("otmanteil", New myData.DVO_Column(TableName, 12, GetType(String), GetType(Double), False, False, 18, "dgvcol_textbox", "oTM-Anteil [%]", String.Empty, 60, False, False, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, DataGridViewAutoSizeColumnMode.DisplayedCells, "10007"), True)
                ' The combo columns in this grid all name id as their value column and bezeichnung
                ' as their display column, and each passes 10 and False after them.
                .Add_DataValueObject("fklieferant", New myData.DVO_Column(TableName, 13, GetType(String), GetType(String), False, False, 19, "dgvcol_combobox", "Lieferant", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "kontakt", "id", "bezeichnung", 10, False, "0"), True)
                ' The Fahrzeug column is filled from the maschine table. No table named fahrzeug
                ' is registered in this method.
                .Add_DataValueObject("fkfahrzeug", New myData.DVO_Column(TableName, 14, GetType(String), GetType(String), False, False, 20, "dgvcol_combobox", "Fahrzeug", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "maschine", "id", "bezeichnung", 10, False, "0"), True)
                ' fkprodukt draws on the produkt table, so the product choices in this grid come
                ' from the rows of that table.
                .Add_DataValueObject("fkprodukt", New myData.DVO_Column(TableName, 15, GetType(String), GetType(String), False, False, 21, "dgvcol_combobox", "Produkt", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "produkt", "id", "bezeichnung", 10, False, "0"), True)
                .Add_DataValueObject("anmerkung", New myData.DVO_Column(TableName, 16, GetType(String), GetType(String), False, False, 99, "dgvcol_textbox", "Anmerkung", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.Fill, "0"), True)
                ' The key is the farm, id_bel and the per-row id column shown in the grid.
                .PrimaryKeyColumnList = "fkfarm,id_bel,id"
            End With

            '#########################################################################################################################
            '### maschineneinsatz -> fahrzeug, mitarbeiter
            '#########################################################################################################################
            TableName = "maschineneinsatz"
            ' maschineneinsatz repeats the layout of lagereingang: fkfarm and id_bel as
            ' parameters, id with True as its sixth and thirteenth arguments, a Date column, combo
            ' columns and anmerkung as the Fill column.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, True))
            With mySL_DataDefinition.Item(TableName)
                .Add_DGV(DataGridView_MaschinenEinsatz)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                .Add_DataValueObject("id_bel", New myData.DVO_SqlParam(TableName, 2, "id_bel", GetType(String), GetType(Integer), True, False, "0"), True)
                ' Here id carries 9 as its second argument, while lagereingang uses 02 for its id.
                ' The seventh argument, 05, matches lagereingang.
                .Add_DataValueObject("id", New myData.DVO_Column(TableName, 9, GetType(String), GetType(Integer), False, True, 05, "dgvcol_textbox", "ID", String.Empty, 200, True, True, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("datum", New myData.DVO_Column(TableName, 10, GetType(String), GetType(Date), False, False, 10, "dgvcol_textbox", "Datum", String.Empty, 80, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "10003"), True)
                ' Vehicles come from the maschine table and drivers from kontakt, further down. No
                ' fahrzeug or mitarbeiter table is registered in this method.
                .Add_DataValueObject("fkfahrzeug", New myData.DVO_Column(TableName, 11, GetType(String), GetType(String), False, False, 11, "dgvcol_combobox", "Fahrzeug", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "maschine", "id", "bezeichnung", 25, False, "0"), True)
                ' The two combo columns that follow datum pass 25 after the display column.
                ' fkprodukt below and the combo columns of the other grids pass 10 there.
                .Add_DataValueObject("fkmitarbeiter", New myData.DVO_Column(TableName, 12, GetType(String), GetType(String), False, False, 12, "dgvcol_combobox", "Fahrzeugführer", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "kontakt", "id", "bezeichnung", 25, False, "0"), True)
                ' Start and end time are typed UShort, which holds only whole numbers from 0 to
                ' 65535. A negative or fractional value does not fit this type.
                .Add_DataValueObject("uhrzeit_start", New myData.DVO_Column(TableName, 13, GetType(String), GetType(UShort), False, False, 13, "dgvcol_textbox", "Beginn Uhrzeit", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("uhrzeit_ende", New myData.DVO_Column(TableName, 14, GetType(String), GetType(UShort), False, False, 14, "dgvcol_textbox", "Ende Uhrzeit", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' The two operating-hour columns pass "10005" and "10007" as their last arguments,
                ' the same values as tmanteil and otmanteil in lagereingang.
                .Add_DataValueObject("mh_beginn", New myData.DVO_Column(TableName, 15, GetType(String), GetType(Double), False, False, 15, "dgvcol_textbox", "Beginn Betriebsstunden", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, DataGridViewAutoSizeColumnMode.DisplayedCells, "10005"), True)
                .Add_DataValueObject("mh_ende", New myData.DVO_Column(TableName, 16, GetType(String), GetType(Double), False, False, 16, "dgvcol_textbox", "Ende Betriebsstunden", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, DataGridViewAutoSizeColumnMode.DisplayedCells, "10007"), True)
                ' kraftstoffverbrauch is a Double column and, unlike the two operating-hour
                ' columns, sorts automatically.
                .Add_DataValueObject("kraftstoffverbrauch", New myData.DVO_Column(TableName, 17, GetType(String), GetType(Double), False, False, 17, "dgvcol_textbox", "Kraftstoffverbrauch", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' fkprodukt is listed after kraftstoffverbrauch but carries 03 as its second
                ' argument. Its seventh argument, 19, places it between kraftstoffverbrauch with
                ' 17 and anmerkung with 99.
                .Add_DataValueObject("fkprodukt", New myData.DVO_Column(TableName, 03, GetType(String), GetType(String), False, False, 19, "dgvcol_combobox", "Produkt", String.Empty, 150, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "produkt", "id", "bezeichnung", 10, False, "0"), True)
                .Add_DataValueObject("anmerkung", New myData.DVO_Column(TableName, 18, GetType(String), GetType(String), False, False, 99, "dgvcol_textbox", "Anmerkung", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.Fill, "0"), True)
                ' As with lagereingang, the key is the farm, id_bel and the per-row id column.
                .PrimaryKeyColumnList = "fkfarm,id_bel,id"
            End With

            '#########################################################################################################################
            '#########################################################################################################################
            '### ab hier nur administrative Tabellen
            '#########################################################################################################################
            '#########################################################################################################################

            '########################
            '### bearbeitungsstatus
            '########################
            TableName = "bearbeitungstatus"
            ' The list key is spelled "bearbeitungstatus". Any lookup of this definition by name
            ' must use that exact spelling, since keys are compared exactly.
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                .Add_DataValueObject("id_bel", New myData.DVO_SqlParam(TableName, 2, "id_bel", GetType(String), GetType(Integer), True, False, "0"), True)
                ' Each status flag is declared Boolean and bound to the edit button of one tab. It
                ' is not bound to a grid column or text field.
                .Add_DataValueObject("bearbstat_allgemein", New myData.DVO_ToolStripButton(TableName, 3, ToolStripButton_Tab_Allgemein_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                ' The seven status entries each bind to one tab's edit button: Allgemein,
                ' Lagereingang, MaschinenEinsatz, Produkt, Kontakt, Maschinen and
                ' MaschinenErgaenzungsdaten.
                .Add_DataValueObject("bearbstat_lagereingang", New myData.DVO_ToolStripButton(TableName, 4, ToolStripButton_Tab_Lagereingang_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                .Add_DataValueObject("bearbstat_maschineneinsatz", New myData.DVO_ToolStripButton(TableName, 4, ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                .Add_DataValueObject("bearbstat_produkt", New myData.DVO_ToolStripButton(TableName, 4, ToolStripButton_Tab_Produkt_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                ' The bearbstat_flurstueck entry is bound to the Kontakt tab's edit button. Its
                ' key and its button name do not share a word, so look here before renaming
                ' either.
                .Add_DataValueObject("bearbstat_flurstueck", New myData.DVO_ToolStripButton(TableName, 4, ToolStripButton_Tab_Kontakt_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                .Add_DataValueObject("bearbstat_maschine", New myData.DVO_ToolStripButton(TableName, 4, ToolStripButton_Tab_Maschinen_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                ' bearbstat_ergaenzung is bound to the MaschinenErgaenzungsdaten edit button. The
                ' table that holds these figures is registered above as ergaenzungsdaten.
                .Add_DataValueObject("bearbstat_ergaenzung", New myData.DVO_ToolStripButton(TableName, 4, ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung, GetType(String), GetType(Boolean), False, False, "0"), True)
                ' One status row per farm and id_bel. It holds one Boolean per tab button listed
                ' above.
                .PrimaryKeyColumnList = "fkfarm,id_bel"
            End With

            ' Created with False and given no grid, even though its entries are grid-column
            ' objects. The key is fkfarm alone, so the table holds one row per farm.
            TableName = "WiegenFunkAutoKeyDefinition"
            mySL_DataDefinition.Add(TableName, New myData.myDataTableDefinition(TableName, False))
            With mySL_DataDefinition.Item(TableName)
                .Clear_DataValueObjects()
                .Add_DataValueObject("fkfarm", New myData.DVO_SqlParam(TableName, 1, "fkfarm", GetType(String), GetType(String), True, False, "0"), True)
                ' aktiv is the only entry in this table with True as its sixth argument, the same
                ' pattern as the id columns of the grid tables. Its type is UShort, so it holds
                ' whole numbers from 0 to 65535.
                .Add_DataValueObject("aktiv", New myData.DVO_Column(TableName, 10, GetType(String), GetType(UShort), False, True, 10, "dgvcol_textbox", "Nr.", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' valuemember and the entries after it are String columns.
                .Add_DataValueObject("valuemember", New myData.DVO_Column(TableName, 11, GetType(String), GetType(String), False, False, 11, "dgvcol_textbox", "Member", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("displaymember", New myData.DVO_Column(TableName, 12, GetType(String), GetType(String), False, False, 12, "dgvcol_textbox", "Anzahl Stellen", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("displaymember_short", New myData.DVO_Column(TableName, 13, GetType(String), GetType(String), False, False, 13, "dgvcol_textbox", "Anzahl Stellen", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("digits", New myData.DVO_Column(TableName, 14, GetType(String), GetType(String), False, False, 13, "dgvcol_textbox", "Anzahl Stellen", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("ordinal", New myData.DVO_Column(TableName, 15, GetType(String), GetType(String), False, False, 14, "dgvcol_textbox", "Anzahl Stellen", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                .Add_DataValueObject("colorname", New myData.DVO_Column(TableName, 16, GetType(String), GetType(String), False, False, 14, "dgvcol_textbox", "Anzahl Stellen", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.DisplayedCells, "0"), True)
                ' anmerkung is once more the only Fill column of the table and passes 99 as its
                ' seventh argument, as it does in every grid table.
                .Add_DataValueObject("anmerkung", New myData.DVO_Column(TableName, 20, GetType(String), GetType(String), False, False, 99, "dgvcol_textbox", "Anmerkung", String.Empty, 60, True, False, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, DataGridViewAutoSizeColumnMode.Fill, "0"), True)
                ' A single key column means a second row for the same farm collides with the
                ' first.
                .PrimaryKeyColumnList = "fkfarm"
            End With

            ' These two calls run only after every block above has completed. An exception in any
            ' block jumps straight to the Catch and skips both, so neither call sees a partial
            ' list. A new table has to be added above this point to be passed to them here.
            myData.functions.SetDVOKey_BySortedList_DataTables(mySL_DataDefinition)
            ' Both closing calls receive the list the caller passed in, after this method's
            ' seventeen tables have been added to it, five of them with a grid.
            TorveTro.myData.ControlTagObjekt.Set_ControlTagObjekt_by_DTD(mySL_DataDefinition)
        Catch ex As Exception
            ' Only the message text reaches the user, and the method then returns as if it had
            ' succeeded. Tables after the failing block stay unregistered, and the caller gets no
            ' signal of this.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

End Class
