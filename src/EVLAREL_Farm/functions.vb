' Loads farm lists, group lists and reference years from the Access tables mandant,
' gruppenzugehoerigkeit, bearbeitungstatus and gruppe into DataGridViews, a CheckedListBox, a
' ListView or a sorted key list. Each method runs a SQL string through FillDataTable on a
' DCO_access_mdb connection and copies the rows into the control by column index, so the grid
' layouts built here and the SetValue indices must stay in step. The farm loaders share
' Load_DGV_FarmList_Schema and drop every key carrying the group prefix. They add rows refused by
' Check_MandantenNr to the caller's ByRef counter, which is never reset here. The group grid does
' the opposite and keeps only the prefixed keys. Every method catches its own exceptions and shows
' them in a message box, so callers get no error and may be left with a partly filled control.
Imports System.Data.OleDb
Imports TorveTro.EVLAREL_Data

Namespace EVLAREL_Farm

    ''' <summary>
    ''' Fills grids and lists from the Access data. Keys starting with "dravovo_bzabiogas_gruppe_"
    ''' mark groups, which are stored as mandant rows alongside real farms.
    ''' </summary>
    Friend Class functions

        ''' <summary>
        ''' Ladet die Schema-Definition für eine Mandantenliste in ein DGV
        ''' </summary>
        ''' <param name="yDGV"></param>
        ''' <remarks>Wird fest getypt geführt, wegen der unterschiedlichen Attribute in den aufrufenden Metoden</remarks>
        Friend Shared Sub Load_DGV_FarmList_Schema(ByRef yDGV As DataGridView, ByVal yMultiSelect As Boolean)
            ' Builds the four-column layout used by the three farm-list loaders, which call it
            ' only when the grid has no columns. The grid is read-only with whole-row selection,
            ' so rows can be picked but not edited, and yMultiSelect decides whether several farms
            ' can be picked at once.
            Try
                With yDGV
                    ' Removing all columns also removes any rows the grid held, so calling this on
                    ' a filled grid empties it.
                    .Columns.Clear()
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .ReadOnly = True
                    .RowHeadersVisible = False
                    .MultiSelect = yMultiSelect

                End With

                '
                ' Spalten 
                '          
                Dim c_idfarm As New DataGridViewTextBoxColumn
                With c_idfarm
                    .Name = "idfarm"
                    .HeaderText = "Mandant"
                    .DataPropertyName = "idfarm"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                ' The loaders put the bga_firma field into this column at index 1; the column name
                ' does not match the source field.
                Dim c_bezeichnung As New DataGridViewTextBoxColumn
                With c_bezeichnung
                    .Name = "bezeichnung"
                    .HeaderText = "Details"
                    .DataPropertyName = "bezeichnung"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                Dim c_plz As New DataGridViewTextBoxColumn
                With c_plz
                    .Name = "plz"
                    .HeaderText = "PLZ"
                    .DataPropertyName = "plz"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                Dim c_ort As New DataGridViewTextBoxColumn
                With c_ort
                    .Name = "ort"
                    .HeaderText = "Ort"
                    .DataPropertyName = "ort"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With


                ' The Add order fixes the indices 0 to 3 that the loaders' SetValue calls rely on:
                ' idfarm, firm, plz, ort. Rows are added unbound from arrays, so position, not
                ' DataPropertyName, decides which cell gets a value, and reordering these lines
                ' alone moves values under the wrong headers.
                With yDGV.Columns
                    .Add(c_idfarm)
                    .Add(c_bezeichnung)
                    .Add(c_plz)
                    .Add(c_ort)
                End With

            Catch ex As Exception
                ' Any failure is shown to the user and swallowed, so the caller gets no exception
                ' and the grid may be only partly built.
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Liefert die PrimaerSchlüssel aller existierender Betriebe in die übergebene Sortedlist
        ''' </summary>
        ''' <param name="ySL_FarmKeys"></param>
        ''' <remarks></remarks>
        Friend Shared Sub Get_FarmKeys(ByRef ySL_FarmKeys As SortedList(Of String, String), ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, ByRef yAnzForbiddenMandanten As Integer)
            Dim sSql As String
            Dim iDT As DataTable

            Try

                ' All mandant rows are read; the group-prefix and access filtering happens in code
                ' below, not in SQL.
                sSql = "SELECT idfarm, bilanzjahrstartdatum, bga_firma, bga_plz, bga_ort FROM mandant ORDER BY idfarm;"

                iDT = New DataTable
                yEVLAREL_ModuleObject.GetDataConnection_MDB.FillDataTable(iDT, sSql, False, False)

                ' The list is emptied first, but yAnzForbiddenMandanten is not reset, so a caller
                ' reusing one counter over several calls sees the sum.
                ySL_FarmKeys.Clear()

                For Each iRow As DataRow In iDT.Rows

                    ' Rows with a null key are skipped without a trace and count neither as
                    ' allowed nor as forbidden.
                    If Not iRow.IsNull("idfarm") Then

                        Dim mNr As String = iRow.Item("idfarm").ToString
                        ' Keys with this prefix are groups stored in the mandant table; they are
                        ' neither listed nor counted as forbidden.
                        If mNr.StartsWith("dravovo_bzabiogas_gruppe_") Then Continue For
                        ' The current user's restriction is fetched again for each row. Example:
                        ' five farm rows of which two fail the check leave three keys in the list
                        ' and add 2 to the counter.
                        If TorveTro.EVLAREL_Data.functions.Check_MandantenNr(mNr, yEVLAREL_ModuleObject.GetCurrentUser.GetMandantenEinschraenkung, False) Then
                            ' Keys get empty strings as values, so only the keys carry meaning.
                            ' SortedList.Add throws on a repeated key; the catch then shows the
                            ' message, and the list keeps only the keys added before it.
                            ySL_FarmKeys.Add(mNr, String.Empty)
                        Else
                            yAnzForbiddenMandanten += 1
                        End If
                    End If

                Next

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub


        ''' <summary>
        ''' Ladet alle Mandanten auf die der aktuelle User Zugriff hat, bei Angabe von ySL_PreSelectedFarmKeys nur die darin enthaltenen
        ''' </summary>
        ''' <param name="yDGV">Ziel-DGV</param>
        ''' <param name="yMDBConn">Dateiname</param>
        ''' <param name="yMandantenEinschraenkung">Kommaseparierte Liste oder '*'</param>
        ''' <param name="yAnzForbiddenMandanten"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <param name="ySL_PreSelectedFarmKeys"></param>
        ''' <remarks>Ruft die Schemadefinition auf</remarks>
        Friend Shared Sub Load_DGV_FarmList(ByRef yDGV As DataGridView, ByRef yMDBConn As TorveTro.EVLAREL_Conn.DCO_access_mdb _
                                             , ByVal yMandantenEinschraenkung As String, ByRef yAnzForbiddenMandanten As Integer, _
                                               ByVal yMultiSelect As Boolean, Optional ByVal ySL_PreSelectedFarmKeys As SortedList(Of String, String) = Nothing)

            Try
                ' The schema is built only on a grid with no columns, so whenever columns already
                ' exist the four-column index layout is assumed; a grid with fewer columns makes
                ' SetValue below throw into the catch.
                If yDGV.Columns.Count = 0 Then

                    Load_DGV_FarmList_Schema(yDGV, yMultiSelect)

                End If

                ' Turns the optional preselection into a WHERE clause. Nothing means no clause,
                ' and all rows are read; an empty list gives WHERE 1=0, which returns no rows.
                ' Example: keys A and O'B become WHERE idfarm IN ('A','O''B'), with the quote
                ' doubled to stay inside the Access string literal and the trailing comma trimmed.
                Dim SlFarmsKeys As String = String.Empty
                If Not ySL_PreSelectedFarmKeys Is Nothing Then
                    For Each mNr As String In ySL_PreSelectedFarmKeys.Keys
                        SlFarmsKeys &= "'" & Replace(mNr, "'", "''") & "',"
                    Next
                    SlFarmsKeys = SlFarmsKeys.TrimEnd(CChar(","))
                    If SlFarmsKeys.Length = 0 Then
                        SlFarmsKeys = "WHERE 1=0"
                    Else
                        SlFarmsKeys = "WHERE idfarm IN (" & SlFarmsKeys & ")"
                    End If
                End If

                Dim sSql As String
                Dim iDT As DataTable

                sSql = "SELECT idfarm, bilanzjahrstartdatum, bga_firma, bga_plz, bga_ort "
                sSql &= " FROM mandant "
                ' With no preselection this appends only a blank, leaving a plain SELECT with
                ' ORDER BY.
                sSql &= " " & SlFarmsKeys
                sSql &= " ORDER BY idfarm;"

                iDT = New DataTable
                yMDBConn.FillDataTable(iDT, sSql, False, False)

                ' Rows are appended after whatever the grid already shows; this method removes no
                ' existing rows before filling.
                For Each iRow As DataRow In iDT.Rows
                    ' A fresh array sized to the grid's column count is built for each row, so
                    ' cells for null fields stay Nothing and show empty.
                    Dim arr_Mandanten_Info(yDGV.Columns.Count - 1) As Object
                    If Not iRow.IsNull("idfarm") Then

                        Dim mNr As String = iRow.Item("idfarm").ToString
                        If mNr.StartsWith("dravovo_bzabiogas_gruppe_") Then Continue For

                        ' Each row is checked against the passed restriction string rather than
                        ' the module's current user, so the caller decides whose restriction
                        ' applies; rejected rows only raise the counter.
                        If TorveTro.EVLAREL_Data.functions.Check_MandantenNr(mNr, yMandantenEinschraenkung, False) Then
                            With arr_Mandanten_Info
                                .SetValue(mNr, 0)
                                If Not iRow.IsNull("bga_firma") Then .SetValue(iRow.Item("bga_firma"), 1)
                                If Not iRow.IsNull("bga_plz") Then .SetValue(iRow.Item("bga_plz"), 2)
                                If Not iRow.IsNull("bga_ort") Then .SetValue(iRow.Item("bga_ort"), 3)
                            End With

                            yDGV.Rows.Add(arr_Mandanten_Info)
                        Else
                            yAnzForbiddenMandanten += 1
                        End If

                    End If
                Next

                ' Leaves no row selected after filling, so nothing counts as picked until the user
                ' clicks.
                yDGV.ClearSelection()

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Ladet alle Mandanten auf die der aktuelle User Zugriff hat, und die Gruppenmitglied sind
        ''' </summary>
        ''' <param name="yDGV">Ziel-DGV</param>
        ''' <param name="yMDBConn">Dateiname</param>
        ''' <param name="yMandantenEinschraenkung">Kommaseparierte Liste oder '*'</param>
        ''' <param name="yAnzForbiddenMandanten"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <remarks>Ruft die Schemadefinition auf</remarks>
        Friend Shared Sub Load_DGV_FarmList_GroupHasFarm(ByRef yDGV As DataGridView, ByRef yMDBConn As TorveTro.EVLAREL_Conn.DCO_access_mdb _
                                             , ByVal yMandantenEinschraenkung As String, ByRef yAnzForbiddenMandanten As Integer, _
                                               ByVal yMultiSelect As Boolean, ByVal yConstraintGroupId As String)
            Try
                If yDGV.Columns.Count = 0 Then

                    Load_DGV_FarmList_Schema(yDGV, yMultiSelect)

                End If


                Dim sSql As String
                Dim iDT As DataTable

                sSql = "SELECT idfarm, bilanzjahrstartdatum, bga_firma, bga_plz, bga_ort "
                sSql &= " FROM mandant "
                ' Membership is resolved in the database by a subquery on fkgruppe, with quotes in
                ' the group id doubled so it stays one literal.
                sSql &= " WHERE idfarm IN (SELECT fkfarm FROM gruppenzugehoerigkeit WHERE fkgruppe='" & Replace(yConstraintGroupId, "'", "''") & "')"
                sSql &= " ORDER BY idfarm;"

                iDT = New DataTable
                yMDBConn.FillDataTable(iDT, sSql, False, False)

                ' Existing rows are removed here, so each call shows only the members of the given
                ' group.
                yDGV.Rows.Clear()
                For Each iRow As DataRow In iDT.Rows
                    Dim arr_Mandanten_Info(yDGV.Columns.Count - 1) As Object
                    If Not iRow.IsNull("idfarm") Then

                        Dim mNr As String = iRow.Item("idfarm").ToString
                        ' Group keys are skipped even when they are listed as members, so a group
                        ' never appears as a member row here.
                        If mNr.StartsWith("dravovo_bzabiogas_gruppe_") Then Continue For

                        ' As in the other farm loaders, rows refused by the check are counted into
                        ' the caller's counter instead of being shown.
                        If TorveTro.EVLAREL_Data.functions.Check_MandantenNr(mNr, yMandantenEinschraenkung, False) Then
                            With arr_Mandanten_Info
                                .SetValue(mNr, 0)
                                If Not iRow.IsNull("bga_firma") Then .SetValue(iRow.Item("bga_firma"), 1)
                                If Not iRow.IsNull("bga_plz") Then .SetValue(iRow.Item("bga_plz"), 2)
                                If Not iRow.IsNull("bga_ort") Then .SetValue(iRow.Item("bga_ort"), 3)
                            End With

                            yDGV.Rows.Add(arr_Mandanten_Info)
                        Else
                            yAnzForbiddenMandanten += 1
                        End If

                    End If
                Next

                yDGV.ClearSelection()

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Ladet alle Mandanten auf die der aktuelle User Zugriff hat, und die NICHT Gruppenmitglied sind
        ''' </summary>
        ''' <param name="yDGV">Ziel-DGV</param>
        ''' <param name="yMDBConn">Dateiname</param>
        ''' <param name="yMandantenEinschraenkung">Kommaseparierte Liste oder '*'</param>
        ''' <param name="yAnzForbiddenMandanten"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <remarks>Ruft die Schemadefinition auf</remarks>
        Friend Shared Sub Load_DGV_FarmList_GroupHasFarm_NOT(ByRef yDGV As DataGridView, ByRef yMDBConn As TorveTro.EVLAREL_Conn.DCO_access_mdb _
                                             , ByVal yMandantenEinschraenkung As String, ByRef yAnzForbiddenMandanten As Integer, _
                                               ByVal yMultiSelect As Boolean, ByVal yConstraintGroupId As String)
            Try
                If yDGV.Columns.Count = 0 Then

                    Load_DGV_FarmList_Schema(yDGV, yMultiSelect)

                End If

                Dim sSql As String
                Dim iDT As DataTable

                sSql = "SELECT idfarm, bilanzjahrstartdatum, bga_firma, bga_plz, bga_ort "
                sSql &= " FROM mandant "
                ' This is the complement of Load_DGV_FarmList_GroupHasFarm: farms with no
                ' membership row for this group, whether they belong to other groups or to none.
                sSql &= " WHERE NOT idfarm IN (SELECT fkfarm FROM gruppenzugehoerigkeit WHERE fkgruppe='" & Replace(yConstraintGroupId, "'", "''") & "')"
                sSql &= " ORDER BY idfarm;"


                iDT = New DataTable
                yMDBConn.FillDataTable(iDT, sSql, False, False)

                ' Clearing rows first makes repeated calls replace the list instead of appending
                ' to it.
                yDGV.Rows.Clear()
                For Each iRow As DataRow In iDT.Rows
                    Dim arr_Mandanten_Info(yDGV.Columns.Count - 1) As Object
                    If Not iRow.IsNull("idfarm") Then

                        Dim mNr As String = iRow.Item("idfarm").ToString
                        If mNr.StartsWith("dravovo_bzabiogas_gruppe_") Then Continue For

                        ' Rows this check refuses raise yAnzForbiddenMandanten, which accumulates
                        ' across calls like in the other loaders.
                        If TorveTro.EVLAREL_Data.functions.Check_MandantenNr(mNr, yMandantenEinschraenkung, False) Then
                            With arr_Mandanten_Info
                                .SetValue(mNr, 0)
                                If Not iRow.IsNull("bga_firma") Then .SetValue(iRow.Item("bga_firma"), 1)
                                If Not iRow.IsNull("bga_plz") Then .SetValue(iRow.Item("bga_plz"), 2)
                                If Not iRow.IsNull("bga_ort") Then .SetValue(iRow.Item("bga_ort"), 3)
                            End With

                            yDGV.Rows.Add(arr_Mandanten_Info)
                        Else
                            yAnzForbiddenMandanten += 1
                        End If

                    End If
                Next

                yDGV.ClearSelection()

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Ladet die Bezugsjahre für einen Mandanten
        ''' </summary>
        ''' <param name="yDGV"></param>
        ''' <param name="yMandantenId"></param>
        ''' <param name="yMDBConn"></param>
        ''' <param name="yAutoSelectFirstItem"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <remarks></remarks>
        Friend Shared Sub Load_DGV_Bezugsjahr_by_Mandant(ByRef yDGV As DataGridView, ByVal yMandantenId As String, _
                                                         ByRef yMDBConn As TorveTro.EVLAREL_Conn.DCO_access_mdb, _
                                                         ByVal yAutoSelectFirstItem As Boolean, ByVal yMultiSelect As Boolean)

            ' Rebuilds a single year column on every call, so no earlier layout is assumed, and
            ' old rows go away with the cleared columns.
            Try
                With yDGV
                    .Columns.Clear()
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .ReadOnly = True
                    .RowHeadersVisible = False
                    .MultiSelect = yMultiSelect

                End With

                Dim c_bezugsjahr As New DataGridViewTextBoxColumn
                With c_bezugsjahr
                    .Name = "jahr"
                    .HeaderText = "Jahr"
                    .DataPropertyName = "jahr"
                    .MinimumWidth = 40
                    ' Fill lets the only column take the whole grid width.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With


                With yDGV.Columns
                    .Add(c_bezugsjahr)
                End With

                Dim sSql As String
                Dim iDT As DataTable

                ' Produces one grid row per bearbeitungstatus row of this farm, so a year stored
                ' twice appears twice.
                sSql = "SELECT fkfarm, bezugsjahr from bearbeitungstatus WHERE fkfarm='" & Replace(yMandantenId, "'", "''") & "' ORDER BY bezugsjahr;"

                iDT = New DataTable
                yMDBConn.FillDataTable(iDT, sSql, False, False)

                For Each iRow As DataRow In iDT.Rows
                    Dim arr_Bezugsjahr_Info(yDGV.Columns.Count - 1) As Object
                    If Not iRow.IsNull("bezugsjahr") Then

                        ' The year is stored in its string form, so the grid's automatic sort
                        ' compares text; for years of equal digit count this matches numeric
                        ' order.
                        Dim iBezJahr As String = iRow.Item("bezugsjahr").ToString

                        With arr_Bezugsjahr_Info
                            .SetValue(iBezJahr, 0)
                        End With

                        yDGV.Rows.Add(arr_Bezugsjahr_Info)

                    End If
                Next

                yDGV.ClearSelection()
                ' Auto-select happens only after ClearSelection and only when a row exists; with
                ' an empty result the grid stays without a selection.
                If yAutoSelectFirstItem And yDGV.Rows.Count > 0 Then
                    yDGV.Rows(0).Selected = True
                End If

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Ladet die Gruppenliste für einen Mandanten
        ''' </summary>
        ''' <param name="yDGV"></param>
        ''' <param name="yBeraterKey"></param>
        ''' <param name="yMDBConn"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <remarks></remarks>
        Friend Shared Sub Load_DGV_Grouplist_by_BeraterKey(ByRef yDGV As DataGridView, ByVal yBeraterKey As String, _
                                                         ByRef yMDBConn As TorveTro.EVLAREL_Conn.DCO_access_mdb, _
                                                         ByVal yMultiSelect As Boolean)

            ' Builds a five-column group grid whose hidden first column holds the full group key,
            ' so callers read the key from cell 0 while users see name, type, area and note.
            Try
                With yDGV
                    .Columns.Clear()
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .ReadOnly = True
                    .RowHeadersVisible = False
                    .MultiSelect = yMultiSelect

                End With

                Dim c_idGruppe As New DataGridViewTextBoxColumn
                With c_idGruppe
                    .Name = "idgruppe"
                    .HeaderText = "Code"
                    .DataPropertyName = "idgruppe"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                Dim c_gruppenname As New DataGridViewTextBoxColumn
                With c_gruppenname
                    .Name = "gruppenname"
                    .HeaderText = "Gruppe"
                    .DataPropertyName = "gruppenname"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim c_gruppentyp As New DataGridViewTextBoxColumn
                With c_gruppentyp
                    .Name = "gruppentyp"
                    .HeaderText = "Typ"
                    .DataPropertyName = "gruppentyp"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim c_gebiet As New DataGridViewTextBoxColumn
                With c_gebiet
                    .Name = "gebiet"
                    .HeaderText = "Gebiet"
                    .DataPropertyName = "gebiet"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim c_anmerkung As New DataGridViewTextBoxColumn
                With c_anmerkung
                    .Name = "anmerkung"
                    .HeaderText = "Anmerkung"
                    .DataPropertyName = "anmerkung"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                With yDGV.Columns
                    .Add(c_idGruppe)
                    .Add(c_gruppenname)
                    .Add(c_gruppentyp)
                    .Add(c_gebiet)
                    .Add(c_anmerkung)
                End With

                'First Round: Get real farms of current berater
                'Second Round: Fill group up to 10 with placeholder-items for group creation
                'Placeholderfarms are identified by a string found by yBeraterKey
                Dim sSql As String
                Dim iDT As DataTable
                ' Groups are read from the mandant table, not from gruppe: every row whose key
                ' starts with the group prefix is a group, and its bga_firma, bga_ort and
                ' anmerkung fields serve as name, area and note.
                sSql = "SELECT idfarm, bilanzjahrstartdatum, bga_firma, bga_ort, anmerkung FROM mandant ORDER BY idfarm;"
                iDT = New DataTable
                yMDBConn.FillDataTable(iDT, sSql, False, False)

                ' Collects the slot numbers already taken by this yBeraterKey, so the second round
                ' offers only the free slots among 1 to 10.
                Dim UsedGroupIds As New SortedList(Of String, String)

                For Each iRow As DataRow In iDT.Rows
                    Dim arr_Gruppen_Info(yDGV.Columns.Count - 1) As Object
                    If Not iRow.IsNull("idfarm") Then

                        Dim mNr As String = iRow.Item("idfarm").ToString

                        'Maybe a group
                        If Not mNr.StartsWith("dravovo_bzabiogas_gruppe_") Then Continue For

                        Dim CounterPart As String = "unbekannt"
                        Dim iGroupId As Integer = 0
                        ' A second underscore right after the prefix marks an imported group; such
                        ' groups never reserve a slot.
                        If mNr.StartsWith("dravovo_bzabiogas_gruppe_" & "_") Then
                            CounterPart = "Importiert"
                        ElseIf mNr.StartsWith("dravovo_bzabiogas_gruppe_") And mNr.EndsWith(yBeraterKey) Then
                            CounterPart = "Individuell"
                            'Does this group have a forcedId?
                            If mNr.Length >= "dravovo_bzabiogas_gruppe_".Length + 3 Then
                                Dim iGroupStr As String = mNr.Substring("dravovo_bzabiogas_gruppe_".Length, 3)
                                If Not Integer.TryParse(iGroupStr, iGroupId) Then
                                    iGroupId = -1
                                End If
                            End If

                            ' The check avoids the exception SortedList.Add would throw when two
                            ' groups share a slot number.
                            If Not UsedGroupIds.ContainsKey(iGroupId.ToString) Then
                                UsedGroupIds.Add(iGroupId.ToString, String.Empty)
                            End If

                        End If

                        ' Cell 2 always gets the computed type, while the other cells stay empty
                        ' for null fields.
                        With arr_Gruppen_Info
                            .SetValue(mNr, 0)
                            If Not iRow.IsNull("bga_firma") Then .SetValue(iRow.Item("bga_firma"), 1)
                            .SetValue(CounterPart, 2)
                            If Not iRow.IsNull("bga_ort") Then .SetValue(iRow.Item("bga_ort"), 3)
                            If Not iRow.IsNull("anmerkung") Then .SetValue(iRow.Item("anmerkung"), 4)

                        End With

                        yDGV.Rows.Add(arr_Gruppen_Info)

                    End If
                Next

                'Second Round: Fill group up to 10 with placeholder-items for group creation
                Dim iGroup As Integer = -1
                ' Adds a placeholder row for each slot from 1 to 10 not yet taken. Example: if
                ' slots 2 and 7 are taken, eight placeholders appear, for 1, 3 to 6 and 8 to 10.
                For iGroup = 1 To 10

                    If Not UsedGroupIds.ContainsKey(iGroup.ToString) Then
                        Dim arr_NewGroup(yDGV.Columns.Count - 1) As Object
                        With arr_NewGroup
                            ' The new key mirrors the parsing above: PadLeft turns 3 into 003,
                            ' giving prefix & 003 & yBeraterKey. Once a mandant row with that key
                            ' exists, a later call parses it back to slot 3 and no longer offers a
                            ' placeholder for it.
                            .SetValue("dravovo_bzabiogas_gruppe_" & iGroup.ToString.PadLeft(3, "0"c) & yBeraterKey, 0) 'New Key
                            ' Placeholders get a default name with the slot number and an empty
                            ' area and note; nothing is written to the database here.
                            .SetValue("Berechnete Gruppe " & iGroup.ToString, 1)
                            .SetValue("Individuell", 2)
                            .SetValue(String.Empty, 3)
                            .SetValue(String.Empty, 4)
                        End With
                        yDGV.Rows.Add(arr_NewGroup)
                    End If
                Next

                yDGV.ClearSelection()

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' LADET die Gruppenliste für einen Mandanten die Liste der Gruppen in eine Checklistbox
        ''' </summary>
        ''' <param name="yCLB"></param>
        ''' <param name="yEVLAREL_ModuleObject"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <remarks></remarks>
        Friend Shared Sub Get_Grouplist_by_BeraterKey_CheckedListBox_Load(ByRef yCLB As CheckedListBox, ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                                                          ByVal yMultiSelect As Boolean)

            ' Unlike Load_DGV_Grouplist_by_BeraterKey, this reads the gruppe table and takes no
            ' key filter, so every gruppe row with a non-null id is listed.
            Try
                With yCLB
                    ' Clearing the items also drops all check states, so callers must re-apply
                    ' checks after each load.
                    .Items.Clear()
                    If yMultiSelect Then
                        .SelectionMode = SelectionMode.MultiExtended
                    Else
                        .SelectionMode = SelectionMode.One
                    End If
                End With

                Dim sSql As String
                Dim iDT As DataTable

                ' SELECT * returns whatever columns gruppe has, which is why the column check
                ' below is needed; if id or bezeichnung is missing, the list simply stays empty.
                sSql = "SELECT * FROM gruppe ORDER BY id;"

                iDT = New DataTable
                yEVLAREL_ModuleObject.GetDataConnection_MDB.FillDataTable(iDT, sSql, False, False)

                If iDT.Columns.Contains("id") And iDT.Columns.Contains("bezeichnung") Then
                    For Each iRow As DataRow In iDT.Rows

                        If Not iRow.IsNull("id") Then

                            Dim iId As String = iRow.Item("id").ToString
                            Dim iLbl As String = String.Empty
                            ' Each item is a plain string such as [12] Nord, so the id is
                            ' available afterwards only by reading it back out of the brackets.
                            iLbl &= "[" & iId & "] "

                            ' A null bezeichnung leaves just the bracketed id followed by a
                            ' trailing space.
                            If Not iRow.IsNull("bezeichnung") Then iLbl &= iRow.Item("bezeichnung")

                            yCLB.Items.Add(iLbl)

                        End If
                    Next

                End If

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub



        ''' <summary>
        ''' Ladet die Bezugsjahre für einen Mandanten
        ''' </summary>
        ''' <param name="yLV"></param>
        ''' <param name="yMandantenId"></param>
        ''' <param name="yMDBConn"></param>
        ''' <param name="yAutoSelectFirstItem"></param>
        ''' <param name="yMultiSelect"></param>
        ''' <remarks></remarks>
        Friend Shared Sub Load_LV_Bezugsjahr_by_Mandant(ByRef yLV As ListView, ByVal yMandantenId As String, ByRef yMDBConn As TorveTro.EVLAREL_Conn.DCO_access_mdb _
                                          , ByVal yAutoSelectFirstItem As Boolean, ByVal yMultiSelect As Boolean)
            ' This is the ListView counterpart of Load_DGV_Bezugsjahr_by_Mandant, with the same
            ' query and ordering.
            Try

                With yLV
                    .View = View.List
                    .MultiSelect = yMultiSelect
                    ' Turning HideSelection off keeps the picked year highlighted when focus moves
                    ' to another control.
                    .HideSelection = False
                    .Items.Clear()

                End With

                Dim sSql As String
                Dim iDT As DataTable

                sSql = "SELECT fkfarm, bezugsjahr from bearbeitungstatus WHERE fkfarm='" & Replace(yMandantenId, "'", "''") & "' ORDER BY bezugsjahr;"

                iDT = New DataTable
                yMDBConn.FillDataTable(iDT, sSql, False, False)

                For Each iRow As DataRow In iDT.Rows
                    If Not iRow.IsNull("bezugsjahr") Then

                        ' The year string serves as both item key and text, with an empty image
                        ' key; a year stored twice yields two items with the same key.
                        yLV.Items.Add(CStr(iRow("bezugsjahr")), CStr(iRow("bezugsjahr")), String.Empty)

                    End If
                Next

                ' No selection needs clearing first, since the items were all removed at the
                ' start; the first year is selected only when asked for and present.
                If yAutoSelectFirstItem And yLV.Items.Count > 0 Then
                    yLV.Items(0).Selected = True
                End If

            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

    End Class
End Namespace
