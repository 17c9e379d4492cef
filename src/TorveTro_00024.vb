' Shows a dialog in which the user picks one import key for a given column. The constructor stores
' the key list, the existing assignments and the column name. Load then builds two one-column
' grids: keys that already appear in the assignment list go into the assigned grid, and the rest
' go into the open grid. Selecting a row in the open grid records its shown value and the matching
' key, which the caller reads through the Get properties after the dialog closes. The pressed
' button sets the result to OK, Cancel or Ignore, and the handlers added in Load are removed again
' in Disposed.
Option Strict On
Option Explicit On

Imports System.Collections.Generic

Public Class TorveTro_00024

#Region "Interne Definitionen"
#End Region

#Region "Übergabe Parameter"
    ''' <summary>
    ''' Maps each import key to the text shown in the grids; the grids hold only these values, so
    ''' the key has to be found again from the value.
    ''' </summary>
    Private xImportKeys As SortedList(Of String, String)
    ''' <summary>
    ''' Only its keys are consulted here: a key contained in it counts as already assigned, and the
    ''' Integer values are not read.
    ''' </summary>
    Private xImportZuordnung As SortedList(Of String, Integer)
    Private xBetroffeneSpalte As String = String.Empty
    ''' <summary>
    ''' Keeps the last non-empty value read from the open grid; it stays empty until a row is
    ''' selected.
    ''' </summary>
    Private xSelectedValue As String = String.Empty
    ''' <summary>
    ''' Set only when the selected value is found among the import key values; otherwise it keeps
    ''' its previous content.
    ''' </summary>
    Private xSelectedKey As String = String.Empty

    Friend ReadOnly Property GetImportKeys() As SortedList(Of String, String)
        Get
            Return Me.xImportKeys
        End Get
    End Property
    Friend ReadOnly Property GetImportZuordnung() As SortedList(Of String, Integer)
        Get
            Return Me.xImportZuordnung
        End Get
    End Property
    Friend ReadOnly Property GetBetroffeneSpalte() As String
        Get
            Return Me.xBetroffeneSpalte
        End Get
    End Property
    Friend ReadOnly Property GetSelectedValue() As String
        Get
            Return Me.xSelectedValue
        End Get
    End Property
    Friend ReadOnly Property GetSelectedKey() As String
        Get
            Return Me.xSelectedKey
        End Get
    End Property
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Disposed die Form
    ''' </summary>
    Private Sub TorveTro_00024_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try

            ' Removes exactly the four handlers that Load added, one for each control.
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler ToolStripButton_AuswahlUebernehmen.Click, AddressOf Eventhandler_ToolStripButton_Uebernehmen_Click
            RemoveHandler DataGridView_nochoffen.SelectionChanged, AddressOf Eventhandler_DataGridView_nochoffen_SelectionChanged
            RemoveHandler ToolStripButton_Zuordnung_Loeschen.Click, AddressOf Eventhandler_ToolStripButton_Zuordnung_Loeschen_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Die Form wird geladen
    ''' </summary>
    Private Sub TorveTro_00024_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            '#######################################
            '   Formsteuerung
            '#######################################
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_AuswahlUebernehmen.Click, AddressOf Eventhandler_ToolStripButton_Uebernehmen_Click
            AddHandler DataGridView_nochoffen.SelectionChanged, AddressOf Eventhandler_DataGridView_nochoffen_SelectionChanged
            AddHandler ToolStripButton_Zuordnung_Loeschen.Click, AddressOf Eventhandler_ToolStripButton_Zuordnung_Loeschen_Click

            ' Each grid is passed into the ByRef parameter through a local variable and then
            ' written back to its field.
            Dim xDummy As DataGridView
            xDummy = DataGridView_nochoffen
            LoadDgv_Schema(xDummy)
            DataGridView_nochoffen = xDummy

            xDummy = DataGridView_bereitsvergeben
            LoadDgv_Schema(xDummy)
            DataGridView_bereitsvergeben = xDummy

            ' Data is loaded only after both schemas exist, because LoadDgv_Data adds no rows
            ' unless both grids have at least one column.
            xDummy = DataGridView_nochoffen
            LoadDgv_Data(xDummy, DataGridView_bereitsvergeben, Me.GetImportKeys, Me.GetImportZuordnung)
            DataGridView_nochoffen = xDummy

            Me.TextBox_BetroffeneSpalte.Text = Me.GetBetroffeneSpalte
            ' After loading, Übernehmen follows the selection the grid already holds.
            Me.ToolStripButton_AuswahlUebernehmen.Enabled = Me.DataGridView_nochoffen.SelectedRows.Count > 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Sorgt für die Spaltenstruktur im Gridview
    ''' </summary>
    ''' <param name="yDGV">Gridview</param>
    Private Shared Sub LoadDgv_Schema(ByRef yDGV As DataGridView)
        Try
            ' Das DataGridView kann von der Größe her nicht mit der Bite (0,5) 
            ' der MDI Form standhalten. Aus Performance Gründen (Repainting) sollen 
            ' so wenige Spalten wie möglich angezeigt werden.
            ' nur für die Anzeige werden die Spalten benötigt	
            ' die Databoundcolumns 	

            Dim xColumn As New DataGridViewTextBoxColumn
            ' The column name "key" is what the selection handler uses to read the cell; the cell
            ' receives the shown value, not the import key itself.
            With xColumn
                .Name = "key"
                .HeaderText = "Spalte"
                .DataPropertyName = "key"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With yDGV
                ' Clearing first means a repeated call still leaves exactly one column.
                .Columns.Clear()
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .Columns.Add(xColumn)
                ' With single selection and full-row select, at most one row is selected, which
                ' the selection handler's single pass relies on.
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .ClearSelection()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Shared Sub LoadDgv_Data(ByRef yDGV_nochoffen As DataGridView, _
                                    ByRef yDGV_vergeben As DataGridView, _
                                    ByRef yImportKeys As SortedList(Of String, String), _
                                    ByRef yImportZuordnung As SortedList(Of String, Integer))
        Try
            ' Both grids need a column because each row array is sized from the column count and
            ' its first slot is filled; And evaluates both counts.
            If yDGV_vergeben.Columns.Count >= 1 And yDGV_nochoffen.Columns.Count >= 1 Then
                ' SortedList yields its keys in sorted order, so the rows in each grid appear in
                ' key order.
                For Each xKey As String In yImportKeys.Keys
                    If yImportZuordnung.ContainsKey(xKey) Then
                        ' Schon zugeordnete Keys verteilen
                        Dim obj(yDGV_vergeben.Columns.Count - 1) As Object
                        ' Example: key "B" with value "Ort" and an entry for "B" in the assignment
                        ' list becomes the row "Ort" in the assigned grid.
                        obj.SetValue(yImportKeys.Item(xKey), 0)
                        yDGV_vergeben.Rows.Add((obj))

                    Else
                        ' n.n. zugeordnete Keys verteilen
                        Dim obj(yDGV_nochoffen.Columns.Count - 1) As Object
                        ' Without an assignment entry the same value lands in the open grid, the
                        ' only grid the user can pick from.
                        obj.SetValue(yImportKeys.Item(xKey), 0)
                        yDGV_nochoffen.Rows.Add((obj))
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Initialisiert die Form
    ''' </summary>
    ''' <param name="yImportKeys">Sorted List Importdateikeys (if needed)</param>
    ''' <param name="yImportZuordnung">Sorted List vergebene Importdateikeys (if needed)</param>
    Friend Sub New(ByRef yImportKeys As SortedList(Of String, String), _
                   ByRef yImportZuordnung As SortedList(Of String, Integer), _
                   ByVal yBetroffeneSpalte As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.xImportKeys = yImportKeys
        Me.xImportZuordnung = yImportZuordnung
        Me.xBetroffeneSpalte = yBetroffeneSpalte
    End Sub
#End Region

#Region "Eventhandler"
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Cancel tells the caller that nothing was chosen; the Get properties may still hold a
            ' value from an earlier selection.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Uebernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' OK is the result on which the caller is expected to read GetSelectedKey and
            ' GetSelectedValue.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Zuordnung_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Ignore is a third result, separate from OK and Cancel, for the delete-assignment
            ' button.
            Me.DialogResult = Windows.Forms.DialogResult.Ignore
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Wenn der Auswahlvorgang geändert wird
    ''' </summary>
    Private Sub Eventhandler_DataGridView_nochoffen_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Recomputed on every selection change, so the accept button is disabled whenever no
            ' row is selected.
            Me.ToolStripButton_AuswahlUebernehmen.Enabled = Me.DataGridView_nochoffen.SelectedRows.Count > 0
            ' Rest steht erst nach Bestaetigung fest!?

            For Each xRow As DataGridViewRow In Me.DataGridView_nochoffen.SelectedRows
                ' If the cell is empty, the value from the previous selection is kept.
                If xRow.Cells("key").Value IsNot Nothing Then
                    Me.xSelectedValue = xRow.Cells("key").Value.ToString
                End If

                If Me.xSelectedValue.Length > 0 Then
                    If Me.GetImportKeys.ContainsValue(Me.xSelectedValue) Then
                        ' Reverse lookup by value: with keys "A"→"Name" and "B"→"Ort", selecting
                        ' "Ort" gives index 1 and thus key "B"; for duplicate values the first key
                        ' in sort order wins.
                        Me.xSelectedKey = Me.GetImportKeys.Keys.Item(Me.GetImportKeys.IndexOfValue(Me.xSelectedValue))
                    End If
                End If

                ' Only the first selected row is processed.
                Exit For
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

End Class
