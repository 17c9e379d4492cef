' Configures working directories and program paths in a dialog form. On load it fills text boxes
' with the startup folder and fixed relative paths, and its toolbar buttons close it with OK or
' Cancel for the caller to read. Folder-browser handlers store the user's chosen data or list
' directory through properties whose setters also refresh a text box. A separate routine rebuilds
' a grid of substrate rows from a named DataTable. A cell-change handler then tags edited rows and
' raises a changed flag that callers read through a read-only property.
Imports System.Windows.Forms
Imports System.Data
Imports System.ComponentModel
Public Class TorveTro_00002
    ''' <summary>
    ''' Set to True by the cell-change handler on any grid edit and never reset here; callers read
    ''' it as text through myState_SubstratListe_Changed.
    ''' </summary>
    Private xState_SubstratListe_Changed As Boolean = False
    ''' <summary>
    ''' Marker written into a DataGridViewRow.Tag so an edited row can be recognised by comparing
    ''' its Tag with this value.
    ''' </summary>
    Private xConst_DGV_Key_RowValueChanged As String = "CHANGED"
    ''' <summary>
    ''' Folder name appended under Program Files when a folder dialog has no earlier selection to
    ''' start from.
    ''' </summary>
    Private xConstWorkingPathConfiguration As String = String.Empty
    Private xSelectedWorkingPath_Data As String = String.Empty
    Private xSelectedWorkingPath_List As String = String.Empty
    Private xSelectedWorkingPath_Access As String = String.Empty

    ''' <summary>
    ''' Setting the value also writes it into the data-directory text box, so the display follows
    ''' each accepted dialog choice.
    ''' </summary>
    Friend Property mySelectedWorkingPath_Data() As String
        Get
            Return xSelectedWorkingPath_Data
        End Get
        Set(ByVal myVal As String)
            xSelectedWorkingPath_Data = myVal
            Me.TextBox_Arbeitsverzeichnis_Daten.Text = myVal
        End Set
    End Property
    ''' <summary>
    ''' Setting the value also writes it into the list-directory text box.
    ''' </summary>
    Friend Property mySelectedWorkingPath_List() As String
        Get
            Return xSelectedWorkingPath_List
        End Get
        Set(ByVal myVal As String)
            xSelectedWorkingPath_List = myVal
            Me.TextBox_Arbeitsverzeichnis_Listen.Text = myVal
        End Set
    End Property
    Friend Property mySelectedWorkingPath_Access() As String
        Get
            Return xSelectedWorkingPath_Access
        End Get
        Set(ByVal myVal As String)
            xSelectedWorkingPath_Access = myVal
            Me.TextBox_Arbeitsverzeichnis_Daten.Text = myVal
        End Set
    End Property
    Friend Property myConstWorkingDirectoryName() As String
        Get
            Return xConstWorkingPathConfiguration
        End Get
        Set(ByVal myVal As String)
            xConstWorkingPathConfiguration = myVal
        End Set
    End Property

    ''' <summary>
    ''' CStr turns the Boolean flag into the text "True" or "False", so callers receive a string
    ''' rather than a Boolean.
    ''' </summary>
    Friend ReadOnly Property myState_SubstratListe_Changed() As String
        Get
            Return CStr(xState_SubstratListe_Changed)
        End Get
    End Property
    Friend ReadOnly Property myConst_DGV_Key_RowValueChanged() As String
        Get
            Return xConst_DGV_Key_RowValueChanged
        End Get
    End Property

    ''' <summary>
    ''' Detaches the two toolbar click handlers attached in the Load event, pairing each AddHandler
    ''' with a RemoveHandler.
    ''' </summary>
    Private Sub TorveTro_00002_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler Me.ToolStripButton_Abbrechen.Click, AddressOf Eventhandler_ToolStripButton_Abbrechen_Click
        RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
    End Sub

    Private Sub TorveTro_00002_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Handlers are attached here instead of with a Handles clause, which is why the
            ' Disposed event removes them.
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_Abbrechen.Click, AddressOf Eventhandler_ToolStripButton_Abbrechen_Click
            TextBox_Anwendung_BJA.Text = "..\TorveTro.exe"
            TextBox_Anwendung_BJA_StartAssistent.Text = "..\TorveTro_start.exe"
            TextBox_Anwendung_Installation_DotNetFx.Text = "..\Update\dotnetfx.exe"
            TextBox_Anwendung_Installation_ReportViewer.Text = "..\Update\ReportViewer.exe"

            ' Only the root directory is absolute and ends in a separator; the other fields get
            ' fixed paths beginning with ..\.
            TextBox_Arbeitsverzeichnis_Stamm.Text = Application.StartupPath & System.IO.Path.DirectorySeparatorChar
            TextBox_Arbeitsverzeichnis_Daten.Text = "..\Daten"
            TextBox_Arbeitsverzeichnis_Listen.Text = "..\Listen"
            TextBox_Arbeitsverzeichnis_UpdateVersion.Text = "..\Update"
            TextBox_Arbeitsverzeichnis_Praefix_Mandantenpaket.Text = "..\Mandant_"
            TextBox_Sonstiges_DesktopVerknuepfung.Text = "..\Biomasse-Ernte-Logistik (BEL).lnk"

        Catch ex As Exception
            ' Any failure while filling the defaults is shown in a message box instead of stopping
            ' the form from loading.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A caller of ShowDialog reads OK from DialogResult; Close also ends the form when it
            ' was shown modelessly.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Same as Exit but reports Cancel, so the caller can tell an abort from a
            ' confirmation.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try

    End Sub

    Private Sub Eventhandler_Button_Arbeitsverzeichnis_Daten_aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim myFolderBrowserDialog As New FolderBrowserDialog()
            With myFolderBrowserDialog
                .Description = " Arbeitsordner für Daten-Dateien (*.britelor)"
                .RootFolder = Environment.SpecialFolder.Desktop
                .ShowNewFolderButton = True
                ' A previous choice seeds the dialog; with none it starts at the Program Files
                ' folder joined by a backslash with myConstWorkingDirectoryName.
                If mySelectedWorkingPath_Data.Length > 0 Then
                    .SelectedPath = mySelectedWorkingPath_Data
                Else
                    .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\" & myConstWorkingDirectoryName
                End If
            End With
            Dim mySelectResult As New DialogResult
            mySelectResult = myFolderBrowserDialog.ShowDialog()
            ' Only OK stores the path; cancelling keeps both the previous value and the text box
            ' unchanged.
            If mySelectResult = Windows.Forms.DialogResult.OK Then
                mySelectedWorkingPath_Data = myFolderBrowserDialog.SelectedPath
            Else

            End If
            ' A new dialog is created on each click, so it is released at the end of that click.
            myFolderBrowserDialog.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try
    End Sub


    Private Sub Eventhandler_Button_Arbeitsverzeichnis_Listen_aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim myFolderBrowserDialog As New FolderBrowserDialog()
            With myFolderBrowserDialog
                .Description = " Arbeitsordner für Listen-Dateien (*.britelor)"
                .RootFolder = Environment.SpecialFolder.Desktop
                .ShowNewFolderButton = True
                ' Same seeding rule as the data folder, but based on the stored list path.
                If mySelectedWorkingPath_List.Length > 0 Then
                    .SelectedPath = mySelectedWorkingPath_List
                Else
                    .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\" & myConstWorkingDirectoryName
                End If
            End With
            Dim mySelectResult As New DialogResult
            mySelectResult = myFolderBrowserDialog.ShowDialog()
            If mySelectResult = Windows.Forms.DialogResult.OK Then
                mySelectedWorkingPath_List = myFolderBrowserDialog.SelectedPath
            Else

            End If
            myFolderBrowserDialog.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try
    End Sub

    Private Sub Eventhandler_DataGridView_Substratliste_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            ' The flag is raised before the sender check, so any call marks the list as changed
            ' even when no row tag can be set.
            xState_SubstratListe_Changed = True
            If TypeOf (sender) Is DataGridView Then
                Dim mySender As DataGridView = CType(sender, DataGridView)
                ' Tags the row that holds the edited cell, marking it as changed.
                With mySender.Rows.Item(e.RowIndex)
                    .Tag = Me.myConst_DGV_Key_RowValueChanged
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Rows are copied one by one from the table into the grid with Rows.Add, so this code does not
    ''' write grid edits back to the DataTable.
    ''' </summary>
    Friend Sub Load_DGV_Schema_List_Substrat(ByVal myDataTableKey As String, ByRef myDS_List As DataSet, ByRef myDGV As DataGridView)
        Try
            ' A missing table leaves the grid untouched and only shows a notice.
            If myDS_List.Tables.Contains(myDataTableKey) = False Then
                MsgBox("Es trat ein Fehler beim Laden der Substratliste zur Veränderung der Vorauswahl auf..", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Hinweis")
                Exit Sub
            End If

            Dim myDT As DataTable

            myDT = myDS_List.Tables(myDataTableKey)
            With myDGV
                ' Existing columns are dropped so repeated calls rebuild the layout from scratch.
                If .Columns.Count > 0 Then .Columns.Clear()
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .AllowUserToResizeRows = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .ColumnHeadersVisible = True
                .RowHeadersVisible = False
            End With

            Dim columnid As New DataGridViewTextBoxColumn
            With columnid
                .Name = "id"
                .HeaderText = "id"
                .DataPropertyName = "id"
                .Visible = False
                .MinimumWidth = 30
                .Width = 30
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .SortMode = DataGridViewColumnSortMode.Automatic
                .ReadOnly = True
            End With

            Dim columnbez As New DataGridViewTextBoxColumn
            With columnbez
                .Name = "bezeichnung"
                .HeaderText = "Substrat"
                .DataPropertyName = "bezeichnung"
                .Visible = True
                .MinimumWidth = 200
                .Width = 200
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .SortMode = DataGridViewColumnSortMode.Automatic
                .ReadOnly = True
            End With

            Dim columnchkb As New DataGridViewCheckBoxColumn
            With columnchkb
                .Name = "vorauswahl"
                .HeaderText = "Vorauswahl"
                .DataPropertyName = "vorauswahl"
                .Visible = True
                .MinimumWidth = 80
                .Width = 80
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' The checkbox matches cell values against the strings "-1" and "0", the same text
                ' the row loop stores in the third column.
                .TrueValue = "-1"
                .FalseValue = "0"
                .ThreeState = False
                .ReadOnly = False
            End With

            With myDGV
                ' Cleared again so the grid holds exactly these three columns in this order, which
                ' the per-row value array relies on.
                .Columns.Clear()
                .Columns.Add(columnid)
                .Columns.Add(columnbez)
                .Columns.Add(columnchkb)

            End With

            ' Checked only after the grid columns are in place, so a table lacking any of the
            ' three fields leaves the new columns with no rows.
            Dim xColumnsComplete As Boolean = True
            If myDT.Columns.Contains("id") = False Then xColumnsComplete = False
            If myDT.Columns.Contains("bezeichnung") = False Then xColumnsComplete = False
            If myDT.Columns.Contains("vorauswahl") = False Then xColumnsComplete = False
            If xColumnsComplete = False Then
                MsgBox("Es trat ein Fehler beim Laden der Substratliste zur Veränderung der Vorauswahl auf..", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Hinweis")
                Exit Sub
            End If

            Dim myDR As DataRow
            Dim myValue() As Object
            Dim myDefaultSelection As String

            For Each myDR In myDT.Rows
                ' Rows missing an id or a name are skipped; a null preselection just counts as
                ' unchecked.
                If myDR.IsNull("id") = False And myDR.IsNull("bezeichnung") = False Then

                    myDefaultSelection = "0"
                    If myDR.IsNull("vorauswahl") = False Then
                        ' Only the exact text -1 checks the box; for example, a row with id 7,
                        ' name Mais and vorauswahl 1 is added as 7, Mais, 0.
                        If myDR.Item("vorauswahl").ToString() = "-1" Then
                            myDefaultSelection = "-1"
                        End If
                    End If

                    ' ReDim creates a new three-element array, indexes 0 to 2, for each row in the
                    ' grid's column order of id, name and preselection.
                    ReDim myValue(2)
                    With myValue
                        .SetValue(myDR.Item("id").ToString(), 0)
                        .SetValue(myDR.Item("bezeichnung").ToString(), 1)
                        .SetValue(myDefaultSelection, 2)
                    End With
                    myDGV.Rows.Add(myValue)
                End If
            Next
        Catch ex As Exception
            ' An error part way through the loop leaves the rows added so far in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Hinweis")
        Finally
        End Try
    End Sub
End Class
