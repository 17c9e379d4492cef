' Lets the user edit, reorder and save the key members that make up an automatically built key,
' stored in the "WiegenFunkAutoKeyDefinition" table of a DataSet passed in by the caller. The
' constructor reads that table into a sorted list and adds defaults for "kontakt", "maschine" and
' "produkt" if they are missing. Load fills the grid from the list and draws a preview of up to
' sixteen key positions. Every later change, whether a moved row or an edited cell, is copied back
' from the grid into the list by LoadList_ReOrder_KeyMembers, after which the preview is redrawn.
' Saving runs that same sync first and then rewrites the table rows from the list.
Imports TorveTro.TorveTro_AutoKey

Public Class TorveTro_00025

#Region "Declarations"
    ''' <summary>
    ''' Holds the caller's DataSet reference itself, so saving changes the caller's table in place
    ''' rather than a copy.
    ''' </summary>
    Private xDS_Data As DataSet
    Private ReadOnly Property GetDS_Data() As DataSet
        Get
            Return xDS_Data
        End Get
    End Property

    Private xDataTableKey As String = String.Empty
    Private ReadOnly Property GetDataTableKey() As String
        Get
            Return xDataTableKey
        End Get
    End Property

    ''' <summary>
    ''' Members are keyed by their order number padded to three digits, so string order matches
    ''' numeric order for 0 to 999. For example, "002" sorts before "010", whereas "2" would sort
    ''' after "10". The grid rows and the key preview both follow this key order.
    ''' </summary>
    Private xKeys_AutoKeyMember As New SortedList(Of String, AutoKeyMember)
    Private ReadOnly Property GetKeys_AutoKeyMember() As SortedList(Of String, AutoKeyMember)
        Get
            Return xKeys_AutoKeyMember
        End Get
    End Property
#End Region

#Region "Eventhandler"
    'Buttons
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        ' DialogResult is set to OK on every exit, whether or not anything was saved, so the
        ' caller cannot tell from it that a save happened.
        Try
            'Return
            Me.DialogResult = DialogResult.OK

            'Exit
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Detaches the handlers that Load attached by hand, including the CellValueChanged handler
    ''' that the move buttons detach and reattach.
    ''' </summary>
    Private Sub TorveTro_00025_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            'Events entfernen
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler ToolStripButton_SchluesselSpeichern.Click, AddressOf Me.Eventhandler_ToolStripButton_SchluesselSpeichern_Click
            RemoveHandler Button_Verschiebe_nachunten.Click, AddressOf Me.Eventhandler_Button_Verschiebe_nachunten_Click
            RemoveHandler Button_Verschiebe_nachoben.Click, AddressOf Me.Eventhandler_Button_Verschiebe_nachoben_Click
            RemoveHandler DataGridView_Codierung.CellValueChanged, AddressOf Eventhandler_DataGridView_Codierung_CellValueChanged
            RemoveHandler DataGridView_Codierung.DataError, AddressOf Eventhandler_DataGridView_Codierung_DataError

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    'Form
    Private Sub TorveTro_00025_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The handlers are attached here rather than with Handles, so that CellValueChanged can be
        ' attached only after the grid has been filled.
        Try
            'Events hinzufügen
            AddHandler ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_SchluesselSpeichern.Click, AddressOf Me.Eventhandler_ToolStripButton_SchluesselSpeichern_Click
            AddHandler Button_Verschiebe_nachunten.Click, AddressOf Me.Eventhandler_Button_Verschiebe_nachunten_Click
            AddHandler Button_Verschiebe_nachoben.Click, AddressOf Me.Eventhandler_Button_Verschiebe_nachoben_Click
            AddHandler DataGridView_Codierung.DataError, AddressOf Me.Eventhandler_DataGridView_Codierung_DataError

            Me.LoadDGV_KeyMembers(Me.DataGridView_Codierung, Me.GetKeys_AutoKeyMember)
            ' Attached only after LoadDGV_KeyMembers, so that adding the initial rows does not
            ' trigger a reorder and redraw for every cell.
            AddHandler DataGridView_Codierung.CellValueChanged, AddressOf Me.Eventhandler_DataGridView_Codierung_CellValueChanged

            ' Draws the first preview straight from the list as it was loaded, before any sync
            ' from the grid.
            Me.GUI_ShowIndividualKey(Me.GetKeys_AutoKeyMember)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

#Region "Subs"
    ''' <summary>
    ''' The list is filled here, before Load runs, so it is ready when Load builds the grid and the
    ''' preview from it.
    ''' </summary>
    Friend Sub New(ByRef yDS_Data As DataSet)
        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.xDS_Data = yDS_Data

        Me.LoadList_KeyMembers(Me.GetKeys_AutoKeyMember, Me.GetDS_Data)
    End Sub
    ''' <summary>
    ''' Rebuilds the member list from the definition table and then tops it up with the three
    ''' default members. All failures are shown in a message box, so the list may be left partly
    ''' filled.
    ''' </summary>
    Private Sub LoadList_KeyMembers(ByRef yAutoKeyMember As SortedList(Of String, AutoKeyMember), ByRef yDataSet As DataSet)

        Try
            ' The list is cleared first, so calling this again replaces the members rather than
            ' adding to them.
            yAutoKeyMember.Clear()

            Dim xDataTableKey_Definitions As String = "WiegenFunkAutoKeyDefinition"
            If yDataSet.Tables.Contains(xDataTableKey_Definitions) Then
                Dim xDataTable As DataTable = yDataSet.Tables(xDataTableKey_Definitions)

                ' Rows are read only when all eight columns exist. If any one is missing, no rows
                ' are read and only the default members end up in the list.
                If xDataTable.Columns.Contains("aktiv") And xDataTable.Columns.Contains("valuemember") And xDataTable.Columns.Contains("displaymember") And xDataTable.Columns.Contains("displaymember_short") And xDataTable.Columns.Contains("digits") And xDataTable.Columns.Contains("ordinal") And xDataTable.Columns.Contains("colorname") And xDataTable.Columns.Contains("anmerkung") Then
                    For Each xDataRow As DataRow In xDataTable.Rows
                        'Init
                        Dim xAktiv As Boolean = False
                        Dim xVM As String = String.Empty
                        Dim xDM As String = String.Empty
                        Dim xDM_Short As String = String.Empty
                        ' These are the fallbacks for null cells: 2 digits, order 0, light gray,
                        ' not active.
                        Dim xNrDigits As Integer = 2
                        Dim xMemberOrder As Integer = 0
                        Dim xMemberColorName As String = String.Empty
                        Dim xMemberColor As Color = Color.LightGray
                        Dim xNote As String = String.Empty

                        If Not xDataRow.IsNull("aktiv") Then
                            ' Only the text "-1" counts as active; "1", "True" or any other value
                            ' leaves the member inactive.
                            If xDataRow.Item("aktiv").ToString() = "-1" Then
                                xAktiv = True
                            End If
                        End If
                        If Not xDataRow.IsNull("valuemember") Then
                            xVM = xDataRow.Item("valuemember").ToString()
                        End If
                        If Not xDataRow.IsNull("displaymember") Then
                            xDM = xDataRow.Item("displaymember").ToString()
                        End If
                        If Not xDataRow.IsNull("displaymember_short") Then
                            xDM_Short = xDataRow.Item("displaymember_short").ToString()
                        End If
                        If Not xDataRow.IsNull("digits") Then
                            ' TryParse writes 0 to its output when parsing fails, so a non-numeric
                            ' digits text gives 0 digits rather than the default 2, and a
                            ' non-numeric ordinal gives 0.
                            If Integer.TryParse(xDataRow.Item("digits").ToString(), xNrDigits) Then
                            End If
                        End If
                        If Not xDataRow.IsNull("ordinal") Then
                            If Integer.TryParse(xDataRow.Item("ordinal").ToString(), xMemberOrder) Then
                            End If
                        End If
                        If Not xDataRow.IsNull("colorname") Then
                            xMemberColorName = xDataRow.Item("colorname").ToString()
                        End If
                        ' A colour is taken from the name only when one is given; an empty or null
                        ' name keeps LightGray.
                        If xMemberColorName.Length > 0 Then
                            xMemberColor = Color.FromName(xMemberColorName)
                        End If
                        If Not xDataRow.IsNull("anmerkung") Then
                            xNote = xDataRow.Item("anmerkung").ToString()
                        End If

                        ' When two rows share an ordinal, the first row read wins and the later
                        ' ones are dropped. For example, two rows with ordinal 5 both map to
                        ' "005", and only one of them is kept.
                        If Not yAutoKeyMember.ContainsKey(xMemberOrder.ToString().PadLeft(3, "0"c)) Then
                            yAutoKeyMember.Add(xMemberOrder.ToString().PadLeft(3, "0"c), New AutoKeyMember(xVM, xDM_Short, xDM, xMemberColor, xMemberOrder, xNrDigits, xAktiv))
                        End If
                    Next
                End If
            End If

            'Vorhandene Standardeinträge ermitteln
            Dim xKontaktMemberExists As Boolean = False
            Dim xMaschineMemberExists As Boolean = False
            Dim xProduktMemberExists As Boolean = False
            ' The defaults are matched by value member, not by key, so a loaded member called
            ' "kontakt" at any position stops the default "kontakt" from being added.
            For Each xKey As String In yAutoKeyMember.Keys
                If yAutoKeyMember(xKey).GetValueMember = "kontakt" Then
                    xKontaktMemberExists = True
                End If
                If yAutoKeyMember(xKey).GetValueMember = "maschine" Then
                    xMaschineMemberExists = True
                End If
                If yAutoKeyMember(xKey).GetValueMember = "produkt" Then
                    xProduktMemberExists = True
                End If
            Next

            'Standardeinträge anfügen
            Dim xStdMemberOrder As Integer = 1

            With yAutoKeyMember
                ' The defaults use the fixed keys "020", "021" and "022". If a loaded member
                ' already has ordinal 20, 21 or 22, Add throws, the catch shows the message, and
                ' the remaining defaults are not added.
                xStdMemberOrder = 20
                If Not xKontaktMemberExists Then
                    .Add(xStdMemberOrder.ToString().PadLeft(3, "0"c), New AutoKeyMember("kontakt", "L", "Lieferant", Color.LightGreen, xStdMemberOrder, 2, True))
                End If
                xStdMemberOrder = 21
                If Not xMaschineMemberExists Then
                    .Add(xStdMemberOrder.ToString().PadLeft(3, "0"c), New AutoKeyMember("maschine", "F", "Fahrzeug", Color.LightSalmon, xStdMemberOrder, 2, True))
                End If
                xStdMemberOrder = 22
                If Not xProduktMemberExists Then
                    ' The "produkt" default is added inactive, so it shows in the grid but takes
                    ' up no positions in the preview until it is checked.
                    .Add(xStdMemberOrder.ToString().PadLeft(3, "0"c), New AutoKeyMember("produkt", "P", "Produkt", Color.LightYellow, xStdMemberOrder, 2, False))
                End If

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces every row of the table with one row per list member, in key order. Only columns
    ''' that exist in the table are written.
    ''' </summary>
    Private Sub SaveList_KeyMembers(ByRef yAutoKeyMember As SortedList(Of String, AutoKeyMember), ByRef yDataTable As DataTable)
        Try
            ' The notes are not part of AutoKeyMember, so they are collected by value member
            ' before the rows are cleared and put back afterwards. When value members repeat, the
            ' note from the first row is used.
            Dim xNotes As New Dictionary(Of String, Object)
            If yDataTable.Columns.Contains("valuemember") And yDataTable.Columns.Contains("anmerkung") Then
                For Each xRow As DataRow In yDataTable.Rows
                    If Not xNotes.ContainsKey(xRow.Item("valuemember").ToString()) Then
                        xNotes.Add(xRow.Item("valuemember").ToString(), xRow.Item("anmerkung"))
                    End If
                Next
            End If
            ' Clearing removes every row, including rows whose value member is no longer in the
            ' list, so those rows and their notes are lost.
            yDataTable.Rows.Clear()

            For Each xKey As String In yAutoKeyMember.Keys
                ' The array is sized to the table's columns and filled by each column's ordinal,
                ' so the order of the table's columns does not matter. Columns that are not set
                ' stay Nothing.
                Dim xValues(yDataTable.Columns.Count - 1) As Object
                With xValues
                    If yDataTable.Columns.Contains("aktiv") Then
                        If yAutoKeyMember.Item(xKey).GetAktiv() Then
                            ' Active state is written as "-1" or "0", the same text that
                            ' LoadList_KeyMembers and the grid checkbox column test for.
                            .SetValue("-1", yDataTable.Columns("aktiv").Ordinal)
                        Else
                            .SetValue("0", yDataTable.Columns("aktiv").Ordinal)
                        End If
                    End If

                    If yDataTable.Columns.Contains("valuemember") Then .SetValue(yAutoKeyMember.Item(xKey).GetValueMember(), yDataTable.Columns("valuemember").Ordinal)
                    If yDataTable.Columns.Contains("displaymember") Then .SetValue(yAutoKeyMember.Item(xKey).GetDisplayMember(), yDataTable.Columns("displaymember").Ordinal)
                    If yDataTable.Columns.Contains("displaymember_short") Then .SetValue(yAutoKeyMember.Item(xKey).GetDisplayMember_shortcut(), yDataTable.Columns("displaymember_short").Ordinal)
                    ' The order written here is the grid row index that
                    ' LoadList_ReOrder_KeyMembers assigned, not the "+2" key. For example, the top
                    ' row is saved with ordinal 0 and reloads under the key "000".
                    If yDataTable.Columns.Contains("ordinal") Then .SetValue(yAutoKeyMember.Item(xKey).GetMemberOrder(), yDataTable.Columns("ordinal").Ordinal)
                    If yDataTable.Columns.Contains("digits") Then .SetValue(yAutoKeyMember.Item(xKey).GetNumberDigits(), yDataTable.Columns("digits").Ordinal)
                    ' Color.Name gives the known colour name for named colours such as LightGreen,
                    ' and Color.FromName reads that name back on the next load.
                    If yDataTable.Columns.Contains("colorname") Then .SetValue(yAutoKeyMember.Item(xKey).GetMemberColor().Name, yDataTable.Columns("colorname").Ordinal)
                    ' A member that had no earlier row, such as a newly added default, gets no
                    ' note written.
                    If yDataTable.Columns.Contains("anmerkung") AndAlso xNotes.ContainsKey(yAutoKeyMember.Item(xKey).GetValueMember()) Then .SetValue(xNotes(yAutoKeyMember.Item(xKey).GetValueMember()), yDataTable.Columns("anmerkung").Ordinal)

                End With

                yDataTable.Rows.Add(xValues)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the grid's row order, digits and active state back into the members, then rebuilds
    ''' the list so its keys follow the new order. Both the move buttons and the cell edit handler
    ''' rely on this to keep the list and the grid in step.
    ''' </summary>
    Private Sub LoadList_ReOrder_KeyMembers(ByRef yDGV As DataGridView, ByRef yAutoKeyMember As SortedList(Of String, AutoKeyMember))
        'Init
        Dim xOrder As Integer = 0
        Dim xValue_Member As String = String.Empty
        Dim xDigits As Integer = -1
        Dim xAktiv As Boolean = False

        Dim xDataGridViewRow As DataGridViewRow
        Try
            ' The grid columns are matched by their Name, so these names must stay the same as the
            ' ones set in LoadDGV_KeyMembers. If any is missing, the sync is skipped but the list
            ' is still re-keyed.
            If yDGV.Columns.Contains("valuemember") And yDGV.Columns.Contains("digits") And yDGV.Columns.Contains("aktiv") Then
                'Die aktuelle Anzeige der Rows nehmen und die Reihenfolge im Array bearbeiten
                For Each xDataGridViewRow In yDGV.Rows

                    'Nun ist die Reihenfolge interessant, es spiegelt sich in der Auto-ID des Arrays entsprechnd wieder
                    'und kann somit per Index ausgelesen werden
                    xOrder = xDataGridViewRow.Index
                    ' The row's position in the grid becomes the member's order; the top row gets
                    ' 0.
                    xValue_Member = String.Empty
                    If xDataGridViewRow.Cells("valuemember").Value IsNot Nothing Then
                        xValue_Member = xDataGridViewRow.Cells("valuemember").Value.ToString()
                    End If
                    xDigits = -1
                    If xDataGridViewRow.Cells("digits").Value IsNot Nothing Then
                        ' An empty cell keeps -1, while text that cannot be parsed becomes 0
                        ' because TryParse zeroes its output. Either value makes the preview give
                        ' the member no positions.
                        If Not Integer.TryParse(xDataGridViewRow.Cells("digits").Value.ToString(), xDigits) Then
                        End If
                    End If
                    xAktiv = False
                    If xDataGridViewRow.Cells("aktiv").Value IsNot Nothing Then
                        ' The checkbox column stores "-1" as its TrueValue, which is why the same
                        ' text test is used here as in the loader.
                        If xDataGridViewRow.Cells("aktiv").Value.ToString() = "-1" Then
                            xAktiv = True
                        End If
                    End If

                    'über die Membernamen finden wir die Key
                    For Each xKey As String In yAutoKeyMember.Keys
                        ' The hidden valuemember column is the only link between a grid row and a
                        ' list member. If two members share a value member, only the first one is
                        ' updated.
                        If yAutoKeyMember.Item(xKey).GetValueMember = xValue_Member Then
                            'und bingo - den Rest eintragen
                            yAutoKeyMember.Item(xKey).SetMemberOrder = xOrder
                            yAutoKeyMember.Item(xKey).SetNumberDigits = xDigits
                            yAutoKeyMember.Item(xKey).SetAktiv = xAktiv
                            ' The loop stops after the first match, because the list is not
                            ' changed while its keys are being enumerated.
                            Exit For
                        End If
                    Next
                Next
            End If

            'nun temp-sortedlist erzeugen...
            Dim xTMP_AutoKeyMember As New SortedList(Of String, AutoKeyMember)
            Dim xMemberOrder As Integer
            For Each xKey As String In yAutoKeyMember.Keys
                ' The new key is the order plus 2. For example, row index 0 gets "002" and row
                ' index 3 gets "005". Members that had no matching grid row keep their old order.
                xMemberOrder = yAutoKeyMember.Item(xKey).GetMemberOrder + 2
                ' Add throws if two members end up with the same order. The catch shows the
                ' message, and the list is left as it was, because Clear has not run yet.
                xTMP_AutoKeyMember.Add(xMemberOrder.ToString().PadLeft(3, "0"c), yAutoKeyMember.Item(xKey))
            Next
            'Origininale Liste leeren
            yAutoKeyMember.Clear()
            'Tempcontent übertragen
            For Each xKey As String In xTMP_AutoKeyMember.Keys
                yAutoKeyMember.Add(xKey, xTMP_AutoKeyMember.Item(xKey))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the grid's four columns by hand and adds one row per list member in key order, so the
    ''' grid's row index matches the list order.
    ''' </summary>
    Private Sub LoadDGV_KeyMembers(ByRef yDGV As DataGridView, ByRef yAutoKeyMember As SortedList(Of String, AutoKeyMember))
        Try
            With yDGV
                ' Rows cannot be added or deleted in the grid, so the list's members stay fixed
                ' while the form is open. Only their order, digits and active state can change.
                .Columns.Clear()
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .ReadOnly = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeRows = False
                .RowHeadersVisible = False
            End With

            'Checkboxspalte erstellen
            Dim xDGVCBC_aktiv As New DataGridViewCheckBoxColumn
            With xDGVCBC_aktiv
                .HeaderText = "aktiv"
                .DataPropertyName = "aktiv"
                .Name = "aktiv"
                .MinimumWidth = 50
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = False
                ' The true and false values are the same "-1" and "0" texts used in the table and
                ' in the reorder sync.
                .TrueValue = "-1"
                .FalseValue = "0"
                .ThreeState = False
                .Visible = True
            End With

            'Members anzeigen
            Dim xDGVTBC_ValueMember As New DataGridViewTextBoxColumn
            With xDGVTBC_ValueMember
                .HeaderText = "valuemember"
                .DataPropertyName = "valuemember"
                .Name = "valuemember"
                .MinimumWidth = 60
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
                ' The value member is hidden but must be present, because
                ' LoadList_ReOrder_KeyMembers uses it to find each row's member.
                .Visible = False
            End With


            Dim xDGVTBC_DisplayMember As New DataGridViewTextBoxColumn
            With xDGVTBC_DisplayMember
                .HeaderText = "Bezeichnung"
                .DataPropertyName = "displaymember"
                .Name = "displaymember"
                .MinimumWidth = 60
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
                .Visible = True
            End With

            'MemberDigits bearbeiten lassen
            Dim xDGVTBC_MemberDigits As New DataGridViewTextBoxColumn
            With xDGVTBC_MemberDigits
                .HeaderText = "Stellen im Code"
                .DataPropertyName = "digits"
                .Name = "digits"
                .MinimumWidth = 80
                ' The digits column fills the rest of the grid's width and is the only editable
                ' text column.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = False
                .Visible = True
            End With

            'Spalten anfügen
            With yDGV.Columns
                .Add(xDGVTBC_ValueMember)
                .Add(xDGVCBC_aktiv)
                .Add(xDGVTBC_DisplayMember)
                .Add(xDGVTBC_MemberDigits)
            End With
            ' Called after the columns are added and before any rows are filled.
            myData.functions.Attach_DGV_MonoCellMapping(yDGV)

            'Werte laden
            For Each xKey As String In yAutoKeyMember.Keys
                ' Values are placed by each column's Index, so the order in which the columns are
                ' added does not matter.
                Dim xValues(yDGV.Columns.Count - 1) As Object
                Dim xAktiv As String = "0"
                If yAutoKeyMember(xKey).GetAktiv Then xAktiv = "-1"
                With xValues
                    'Values immer an die richtige Stelle schreiben
                    .SetValue(yAutoKeyMember(xKey).GetValueMember(), yDGV.Columns("valuemember").Index)
                    .SetValue(xAktiv, yDGV.Columns("aktiv").Index)
                    ' The display text is a label only, for example "[L] Lieferant". It is
                    ' read-only and never parsed back.
                    .SetValue("[" & yAutoKeyMember(xKey).GetDisplayMember_shortcut() & "] " & yAutoKeyMember(xKey).GetDisplayMember(), yDGV.Columns("displaymember").Index)
                    .SetValue(yAutoKeyMember(xKey).GetNumberDigits(), yDGV.Columns("digits").Index)
                End With
                ' The row's back colour is set to the member's colour, matching the colour that
                ' member gets in the preview.
                Dim xRowIndex As Integer = yDGV.Rows.Add(xValues)
                If xRowIndex <> -1 Then
                    'Hintergrundfarbe setzen
                    yDGV.Rows(xRowIndex).DefaultCellStyle.BackColor = yAutoKeyMember(xKey).GetMemberColor
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Draws the key as a row of up to sixteen text boxes. Each active member, in key order, fills
    ''' as many boxes as its digit count, coloured with its colour and showing its shortcut.
    ''' </summary>
    Private Sub GUI_ShowIndividualKey(ByRef yAutoKeyMember As SortedList(Of String, AutoKeyMember))
        Try
            ' Every box is hidden first, so positions left from an earlier, longer key disappear.
            TextBox1.Visible = False
            TextBox2.Visible = False
            TextBox3.Visible = False
            TextBox4.Visible = False
            TextBox5.Visible = False
            TextBox6.Visible = False
            TextBox7.Visible = False
            TextBox8.Visible = False
            TextBox9.Visible = False
            TextBox10.Visible = False
            TextBox11.Visible = False
            TextBox12.Visible = False
            TextBox13.Visible = False
            TextBox14.Visible = False
            TextBox15.Visible = False
            TextBox16.Visible = False

            ' xCurrentPos is the next free box number and carries over from one member to the
            ' next.
            Dim xCurrentPos As Integer = 1
            For Each xKey As String In yAutoKeyMember.Keys
                ' Inactive members take up no positions, so the members after them move left.
                If yAutoKeyMember.Item(xKey).GetAktiv Then
                    Dim xMemberColor As Color = yAutoKeyMember(xKey).GetMemberColor
                    Dim xShortcut As String = yAutoKeyMember(xKey).GetDisplayMember_shortcut
                    ' The For loop below reuses xCurrentPos as its counter, and after the loop it
                    ' stays one past the last box used. For example, "kontakt" with 2 digits fills
                    ' boxes 1 and 2 and leaves xCurrentPos at 3, so "maschine" with 2 digits fills
                    ' boxes 3 and 4. A digit count of 0 or less skips the loop and uses no boxes.
                    Dim xDigits As Integer = yAutoKeyMember(xKey).GetNumberDigits
                    'in Abhängigkeit von der Postionsnummer und den Nr-Digits bestimmen wir die Textboxes
                    For xCurrentPos = xCurrentPos To xCurrentPos + xDigits - 1
                        Select Case xCurrentPos
                            Case 1
                                With TextBox1
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 2
                                With TextBox2
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 3
                                With TextBox3
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 4
                                With TextBox4
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 5
                                With TextBox5
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 6
                                With TextBox6
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 7
                                With TextBox7
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 8
                                With TextBox8
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 9
                                With TextBox9
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 10
                                With TextBox10
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 11
                                With TextBox11
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 12
                                With TextBox12
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 13
                                With TextBox13
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 14
                                With TextBox14
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 15
                                With TextBox15
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case 16
                                With TextBox16
                                    .Visible = True
                                    .BackColor = xMemberColor
                                    .Text = xShortcut
                                End With
                            Case Else
                                ' This message is shown once for each position beyond 16, so a key
                                ' that runs several positions past the limit shows it several
                                ' times.
                                MsgBox("Sie haben eine unbekannte Stellenzahl angefordert. Der Schlüssel wird eventuell nicht richtig dargestellt!", MsgBoxStyle.Exclamation, "Hinweis")
                        End Select
                    Next
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "Eventhandler"

    'Buttons
    Private Sub Eventhandler_Button_Verschiebe_nachoben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' CellValueChanged is detached while the row is moved and reattached at the end, so the
        ' sync and the redraw run exactly once, after the move is complete.
        Try
            'Event temporär entfernen
            RemoveHandler DataGridView_Codierung.CellValueChanged, AddressOf Me.Eventhandler_DataGridView_Codierung_CellValueChanged

            'Datensätze tauschen
            Dim xDGV As DataGridView = Me.DataGridView_Codierung
            ' The flag picks the direction for the shared move code: True moves the row up.
            Dim xNachOben As Boolean = True
            ' Only the row of the first selected cell is moved, because of the Exit For below,
            ' even when cells in several rows are selected.
            For Each xCell As DataGridViewCell In xDGV.SelectedCells
                Dim xRow As DataGridViewRow = xCell.OwningRow
                Dim xOldIndex As Integer = -1
                Dim xNewIndex As Integer = -1
                If xNachOben Then
                    xOldIndex = xRow.Index
                    ' GetPreviousRow returns -1 for the top row, so the check below leaves the top
                    ' row where it is.
                    xNewIndex = xDGV.Rows.GetPreviousRow(xRow.Index, DataGridViewElementStates.None)
                Else
                    xOldIndex = xRow.Index
                    xNewIndex = xDGV.Rows.GetNextRow(xRow.Index, DataGridViewElementStates.None)
                End If
                If xNewIndex >= 0 And xOldIndex >= 0 Then
                    ' The row is removed and then inserted at the index of its neighbour. For
                    ' example, moving row 2 up inserts it at 1, in front of the old row 1.
                    xDGV.Rows.RemoveAt(xOldIndex)
                    xDGV.Rows.Insert(xNewIndex, xRow)
                End If
                Exit For
            Next

            'Die aktuelle Datenquelle neu mit der Anzeige abgleichen....
            Me.LoadList_ReOrder_KeyMembers(xDGV, Me.GetKeys_AutoKeyMember)

            'GUI updaten
            Me.GUI_ShowIndividualKey(Me.GetKeys_AutoKeyMember)

            'Event wieder hinzufügen
            AddHandler DataGridView_Codierung.CellValueChanged, AddressOf Me.Eventhandler_DataGridView_Codierung_CellValueChanged

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as moving up, but with the flag set to False so the row moves down.
    ''' </summary>
    Private Sub Eventhandler_Button_Verschiebe_nachunten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            'Event temporär entfernen
            RemoveHandler DataGridView_Codierung.CellValueChanged, AddressOf Me.Eventhandler_DataGridView_Codierung_CellValueChanged

            'Datensätze tauschen
            Dim xDGV As DataGridView = Me.DataGridView_Codierung
            Dim xNachOben As Boolean = False
            For Each xCell As DataGridViewCell In xDGV.SelectedCells
                Dim xRow As DataGridViewRow = xCell.OwningRow
                Dim xOldIndex As Integer = -1
                Dim xNewIndex As Integer = -1
                If xNachOben Then
                    xOldIndex = xRow.Index
                    xNewIndex = xDGV.Rows.GetPreviousRow(xRow.Index, DataGridViewElementStates.None)
                Else
                    xOldIndex = xRow.Index
                    ' GetNextRow returns -1 for the last row, so the last row stays where it is.
                    xNewIndex = xDGV.Rows.GetNextRow(xRow.Index, DataGridViewElementStates.None)
                End If
                If xNewIndex >= 0 And xOldIndex >= 0 Then
                    ' After RemoveAt, the next row has shifted into the old index, so inserting at
                    ' the old next index puts the row after it. For example, moving row 2 down
                    ' with next row 3: the old row 3 becomes 2, and the moved row is inserted at
                    ' 3.
                    xDGV.Rows.RemoveAt(xOldIndex)
                    xDGV.Rows.Insert(xNewIndex, xRow)
                End If
                Exit For
            Next

            'Die aktuelle Datenquelle neu mit der Anzeige abgleichen....
            Me.LoadList_ReOrder_KeyMembers(xDGV, Me.GetKeys_AutoKeyMember)

            'GUI updaten
            Me.GUI_ShowIndividualKey(Me.GetKeys_AutoKeyMember)

            'Event wieder hinzufügen
            AddHandler DataGridView_Codierung.CellValueChanged, AddressOf Me.Eventhandler_DataGridView_Codierung_CellValueChanged

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the edited member list to the definition table of the caller's DataSet. The table is
    ''' changed in place; this method does not store it anywhere else.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_SchluesselSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xDataTable_key As String = "WiegenFunkAutoKeyDefinition"
            ' If the table does not exist, nothing is saved and no message is shown.
            If GetDS_Data().Tables.Contains(xDataTable_key) Then
                Dim xDataTable As DataTable = GetDS_Data().Tables(xDataTable_key)
                ' The grid is synced into the list first, so that edits made since the last
                ' CellValueChanged are included before the rows are rewritten.
                Me.LoadList_ReOrder_KeyMembers(Me.DataGridView_Codierung, Me.GetKeys_AutoKeyMember)
                Me.SaveList_KeyMembers(Me.GetKeys_AutoKeyMember, xDataTable)
                MsgBox("Schlüssel erfolgreich gespeichert..", MsgBoxStyle.Information, "Hinweis")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Because this handler is attached and its body is empty, the grid does not show its default
    ''' data-error dialog, and such errors pass without a message.
    ''' </summary>
    Private Sub Eventhandler_DataGridView_Codierung_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub
    ''' <summary>
    ''' Fires for every committed cell edit, including the digits and active columns. It syncs the
    ''' whole grid into the list and then redraws the preview.
    ''' </summary>
    Private Sub Eventhandler_DataGridView_Codierung_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try

            'Die aktuelle Datenquelle neu mit der Anzeige abgleichen....
            Me.LoadList_ReOrder_KeyMembers(Me.DataGridView_Codierung, Me.GetKeys_AutoKeyMember)

            'GUI updaten
            Me.GUI_ShowIndividualKey(Me.GetKeys_AutoKeyMember)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region


End Class
