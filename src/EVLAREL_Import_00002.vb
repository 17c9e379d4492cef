''' <summary>
''' A modal dialog that sorts import keys into two read-only, one-column grids. Keys that already
''' appear in the assignment map go to the already-assigned grid, and the rest go to the still-open
''' grid. The constructor must supply the key list, the assignment map and the affected column name
''' before Load, because Load builds both grids from them. Selecting a row in the open grid records
''' its shown text and the matching key, which the caller reads through the properties after
''' closing. The three toolbar buttons close the form with Cancel, OK or Ignore.
''' </summary>
Public Class EVLAREL_Import_00002


    Friend ReadOnly Property GetImportKeys() As SortedList(Of String, String)
        Get
            Return xImportKeys
        End Get
    End Property
    ''' <summary>
    ''' Keys are import identifiers and values are the texts shown in the grids. The selection
    ''' handler maps a shown text back to its key through this list.
    ''' </summary>
    Private xImportKeys As SortedList(Of String, String)
    Friend ReadOnly Property GetImportZuordnung() As SortedList(Of String, Integer)
        Get
            Return xImportZuordnung
        End Get
    End Property
    ''' <summary>
    ''' Only key membership is checked in this form; the Integer values are never read here.
    ''' </summary>
    Private xImportZuordnung As SortedList(Of String, Integer)
    Friend ReadOnly Property GetBetroffeneSpalte() As String
        Get
            Return xBetroffeneSpalte
        End Get
    End Property
    Private xBetroffeneSpalte As String = String.Empty

    ''' <summary>
    ''' Stays empty until a row in the open grid is selected. If a later selected cell holds
    ''' Nothing, the previous text is kept.
    ''' </summary>
    Private xSelectedValue As String = String.Empty
    Friend ReadOnly Property GetSelectedValue() As String
        Get
            Return xSelectedValue
        End Get
    End Property

    ''' <summary>
    ''' Stays at its last value when the selected text is not among the import values.
    ''' </summary>
    Private xSelectedKey As String = String.Empty
    Friend ReadOnly Property GetSelectedKey() As String
        Get
            Return xSelectedKey
        End Get
    End Property

    ''' <summary>
    ''' Detaches the same four handlers that Load attaches.
    ''' </summary>
    Private Sub EVLAREL_Import_00002_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler ToolStripButton_AuswahlUebernehmen.Click, AddressOf Eventhandler_ToolStripButton_Uebernehmen_Click
            RemoveHandler DataGridView_nochoffen.SelectionChanged, AddressOf Eventhandler_DataGridView_nochoffen_SelectionChanged
            RemoveHandler ToolStripButton_Zuordnung_Loeschen.Click, AddressOf Eventhandler_ToolStripButton_Zuordnung_Loeschen_Click


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub EVLAREL_Import_00002_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_AuswahlUebernehmen.Click, AddressOf Eventhandler_ToolStripButton_Uebernehmen_Click
            AddHandler DataGridView_nochoffen.SelectionChanged, AddressOf Eventhandler_DataGridView_nochoffen_SelectionChanged
            AddHandler ToolStripButton_Zuordnung_Loeschen.Click, AddressOf Eventhandler_ToolStripButton_Zuordnung_Loeschen_Click

            ' The schemas must be built first, because LoadDgv_Data only adds rows when both grids
            ' have at least one column.
            LoadDgv_Schema(DataGridView_nochoffen)
            LoadDgv_Schema(DataGridView_bereitsvergeben)
            LoadDgv_Data(DataGridView_nochoffen, DataGridView_bereitsvergeben, GetImportKeys, GetImportZuordnung)
            TextBox_BetroffeneSpalte.Text = GetBetroffeneSpalte
            ' With an empty open grid no row can be selected, so accepting stays disabled.
            ToolStripButton_AuswahlUebernehmen.Enabled = DataGridView_nochoffen.SelectedRows.Count >= 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Sub
    ''' <summary>
    ''' Gives a grid one "key" column and makes it read-only with single full-row selection. Calling
    ''' it again replaces the column instead of adding a second one.
    ''' </summary>
    Private Shared Sub LoadDgv_Schema(ByRef yDGV As DataGridView)
        Try
            Dim NeueSpalte As New DataGridViewTextBoxColumn
            With NeueSpalte
                .Name = "key"
                .HeaderText = "Spalte"
                .DataPropertyName = "key"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' Disabling sorting keeps the rows in the key order of the SortedList.
                .SortMode = DataGridViewColumnSortMode.NotSortable

            End With

            With yDGV
                .Columns.Clear()
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .Columns.Add(NeueSpalte)
                ' Single selection means the SelectionChanged loop sees at most one row.
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .ClearSelection()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Sub

    Private Sub LoadDgv_Data(ByRef yDGV_nochoffen As DataGridView, ByRef yDGV_vergeben As DataGridView, ByRef yImportKeys As SortedList(Of String, String), ByRef yImportZuordnung As SortedList(Of String, Integer))
        Try

            ' If either grid has no columns, nothing is added.
            If yDGV_vergeben.Columns.Count >= 1 And yDGV_nochoffen.Columns.Count >= 1 Then
                For Each s As String In yImportKeys.Keys
                    ' Example: with keys {"K1"->"Datum", "K2"->"Betrag"} and a map containing
                    ' "K2", "Betrag" goes to the assigned grid and "Datum" to the open grid.
                    If yImportZuordnung.ContainsKey(s) = True Then
                        ' The row array is sized to the column count, and only slot 0 receives the
                        ' shown text.
                        Dim newrow(yDGV_vergeben.Columns.Count - 1) As Object
                        newrow.SetValue(yImportKeys(s), 0)
                        yDGV_vergeben.Rows.Add(newrow)
                    Else
                        Dim newrow(yDGV_nochoffen.Columns.Count - 1) As Object
                        newrow.SetValue(yImportKeys(s), 0)
                        yDGV_nochoffen.Rows.Add(newrow)
                    End If
                Next
            End If

            If yDGV_nochoffen.SelectedRows.Count >= 1 Then
                ToolStripButton_AuswahlUebernehmen.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Sub
    ''' <summary>
    ''' Keeps the caller's list objects themselves, so the getters return the same instances.
    ''' </summary>
    Friend Sub New(ByRef yImportKeys As SortedList(Of String, String), ByRef yImportZuordnung As SortedList(Of String, Integer), ByVal yBetroffeneSpalte As String)
        InitializeComponent()
        xImportKeys = yImportKeys
        xImportZuordnung = yImportZuordnung
        xBetroffeneSpalte = yBetroffeneSpalte
    End Sub

    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Cancel tells the caller to disregard any selection made.
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' OK tells the caller to use GetSelectedKey and GetSelectedValue.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Sub
    Private Sub Eventhandler_ToolStripButton_Zuordnung_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Ignore gives the caller a third outcome, separate from accepting or cancelling.
            DialogResult = Windows.Forms.DialogResult.Ignore
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Sub
    Private Sub Eventhandler_DataGridView_nochoffen_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ToolStripButton_AuswahlUebernehmen.Enabled = DataGridView_nochoffen.SelectedRows.Count > 0
            For Each r As DataGridViewRow In DataGridView_nochoffen.SelectedRows
                If Not r.Cells("key").Value Is Nothing Then
                    xSelectedValue = r.Cells("key").Value.ToString
                End If
                If xSelectedValue.Length > 0 Then
                    ' IndexOfValue returns the first match in key order. With {"A"->"Name",
                    ' "B"->"Name"}, selecting "Name" yields key "A".
                    If GetImportKeys.ContainsValue(xSelectedValue) = True Then
                        xSelectedKey = GetImportKeys.Keys(GetImportKeys.IndexOfValue(xSelectedValue))
                    End If

                End If
                ' Only the first selected row is processed.
                Exit For
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
End Class
