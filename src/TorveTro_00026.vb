' Shows a sorted list of server messages in a read-only grid, with the selected message's details
' beside it and an optional web link that opens in the browser. The caller passes the message list
' to the constructor, which keeps that same reference. Load then wires the exit and link handlers,
' fills the grid from the list's keys and titles, and shows the first selection. Each selection
' change reads the key from the row's "kennung" cell and looks it up in the list again to fill the
' detail fields. Disposed removes the handlers that Load added.
Imports TorveTro.TalviRio_ServerMessage


Partial Public Class TorveTro_00026

    '************************************************************************
    ' Klassenvariable:
    '************************************************************************
    Private xSL_ServerMessage As SortedList(Of String, servermessage)

    '************************************************************************
    ' Klasseneigenschaften:
    '************************************************************************
    Friend ReadOnly Property GetSL_ServerMessage() As SortedList(Of String, servermessage)
        Get
            ' Returns the list object passed to the constructor, so the caller and the form work
            ' on the same list.
            Return xSL_ServerMessage
        End Get
    End Property

    '************************************************************************
    ' Form "TorveTro_00026"
    ' --------------------
    ' - Event Disposed
    ' - Event Load
    '************************************************************************
    Private Sub TorveTro_00026_Disposed(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles MyBase.Disposed

        ' Detaches the two handlers attached in Load; the grid's SelectionChanged handler is wired
        ' by its Handles clause and is not removed here.
        Try
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler LinkLabel_Link1.LinkClicked, AddressOf Eventhandler_LinkLabel_LinkClicked
        Catch ex As Exception
            ' Each handler in this form shows an exception's message in a box instead of passing
            ' the exception on.
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "Hinweis")
        End Try

    End Sub

    Private Sub TorveTro_00026_Load(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles MyBase.Load

        Try
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler LinkLabel_Link1.LinkClicked, AddressOf Eventhandler_LinkLabel_LinkClicked

            ' Rebuilds the columns and adds one row per key, so the "kennung" column that the
            ' selection handler needs exists before it is called below.
            Load_Dgv_MessageList(DataGridView_Nachrichtenliste, GetSL_ServerMessage)
            ' The first row is selected while it is added, before its key is set, so the selected
            ' message is shown here once the rows are complete.
            Eventhandler_DataGridView_Nachrichtenliste_SelectionChanged(DataGridView_Nachrichtenliste, EventArgs.Empty)
            ActiveControl = DataGridView_Nachrichtenliste

        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "Hinweis")
        End Try

    End Sub

    '************************************************************************
    ' Funktionen:
    '************************************************************************
    Private Shared Sub Load_Dgv_MessageList(ByRef yDGV As DataGridView, _
                                            ByRef ySL_ServerMessage As SortedList(Of String, servermessage))
        Try
            ' If the grid is Nothing, nothing is set up; an exception, such as one from a list
            ' that is Nothing, ends in the message box and keeps any rows already added.
            If Not yDGV Is Nothing Then
                With yDGV
                    ' Clearing the columns first also removes their rows, so calling this again
                    ' rebuilds the grid instead of appending to it.
                    .Columns.Clear()
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = True
                    .AllowUserToResizeColumns = False
                    ' Full-row selection with MultiSelect off leaves at most one selected row,
                    ' which is the row the selection handler reads.
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .ReadOnly = True
                    .RowHeadersVisible = False
                    .ColumnHeadersVisible = False
                    .MultiSelect = False
                End With

                Dim dgvTextSpalte_kennung As New DataGridViewTextBoxColumn
                With dgvTextSpalte_kennung
                    .DataPropertyName = "kennung"
                    .HeaderText = "kennung"
                    .Name = "kennung"
                    .Width = 60
                    ' AllCells sizes the column to its widest value, so the width of 60 is only a
                    ' starting value.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                Dim dgvTextSpalte_datum As New DataGridViewTextBoxColumn
                With dgvTextSpalte_datum
                    .DataPropertyName = "datum"
                    .HeaderText = "Datum"
                    .Name = "datum"
                    .MinimumWidth = 100
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                Dim dgvTextSpalte_titel As New DataGridViewTextBoxColumn
                With dgvTextSpalte_titel
                    .DataPropertyName = "titel"
                    .HeaderText = "Titel"
                    .Name = "titel"
                    .MinimumWidth = 100
                    ' Fill gives the title column the remaining width, but never less than 100.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With
                ' Only the key and title columns are added, in this order; the row arrays below
                ' fill positions 0 and 1 to match.
                With yDGV.Columns
                    .Add(dgvTextSpalte_kennung)
                    .Add(dgvTextSpalte_titel)
                End With

                ' SortedList returns its keys in ascending order, so the rows appear sorted by
                ' key, e.g. "A2" before "B1".
                For Each key As String In ySL_ServerMessage.Keys

                    ' The array has one slot per column, two here, indexed 0 to Columns.Count - 1.
                    Dim objArray(yDGV.Columns.Count - 1) As Object
                    With objArray
                        .SetValue(key, 0)
                        .SetValue(ySL_ServerMessage.Item(key).GetTitel, 1)
                    End With
                    yDGV.Rows.Add(objArray)
                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "Hinweis")
        End Try

    End Sub

    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, _
                                                        ByVal e As System.EventArgs)

        ' Setting DialogResult before Close lets a caller that used ShowDialog receive OK.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Friend Sub New(ByRef ySL_ServerMessage As SortedList(Of String, servermessage))
        InitializeComponent()

        ' Load and the selection handler read this list, so the grid stays empty if it is Nothing.
        xSL_ServerMessage = ySL_ServerMessage
    End Sub

    Private Sub Eventhandler_LinkLabel_LinkClicked(ByVal sender As Object, _
                                                   ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            If TypeOf (sender) Is LinkLabel Then
                ' Marks the clicked link as visited so that it is drawn in the visited colour.
                CType(sender, LinkLabel).Links(CType(sender, LinkLabel).Links.IndexOf(e.Link)).Visited = True
                Dim xWebUri As Uri = Nothing
                ' LinkData holds the weblink text set in Load_GUI_Message; only addresses that
                ' resolve to http or https are started, and any other value is ignored without a
                ' message.
                If TryGetWebUri(e.Link.LinkData.ToString(), xWebUri) Then
                    System.Diagnostics.Process.Start(xWebUri.AbsoluteUri)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "Hinweis")
        End Try

    End Sub

    Private Shared Function TryGetWebUri(ByVal yLink As String, ByRef yUri As Uri) As Boolean
        Dim xLink As String = yLink.Trim()
        If Not Uri.TryCreate(xLink, UriKind.Absolute, yUri) OrElse yUri.IsFile Then
            If Not Uri.TryCreate("http://" & xLink, UriKind.Absolute, yUri) Then
                Return False
            End If
        End If
        Return yUri.Scheme = Uri.UriSchemeHttp OrElse yUri.Scheme = Uri.UriSchemeHttps
    End Function

    Private Sub Eventhandler_DataGridView_Nachrichtenliste_SelectionChanged(ByVal sender As Object, _
                                                                            ByVal e As System.EventArgs) _
                                                                            Handles DataGridView_Nachrichtenliste.SelectionChanged
        Try
            ' Remains empty when no row is selected or the key cell has no value; the lookup in
            ' Load_GUI_Message then decides whether anything changes.
            Dim xActiveMessage As String = String.Empty

            With DataGridView_Nachrichtenliste
                Dim yColumnIndexName As String = "kennung"
                ' SelectionChanged also fires while the grid is rebuilt, before the key column
                ' exists; this check skips those calls.
                If .Columns.Contains(yColumnIndexName) Then
                    Dim oRow As DataGridViewRow
                    For Each oRow In .SelectedRows
                        If Not oRow.Cells(yColumnIndexName).Value Is Nothing Then
                            xActiveMessage = oRow.Cells(yColumnIndexName).Value.ToString
                        End If
                        ' Only the first selected row is read, and with MultiSelect off there is
                        ' at most one.
                        Exit For
                    Next
                    Load_GUI_Message(xActiveMessage, GetSL_ServerMessage)
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "Hinweis")
        End Try

    End Sub

    Private Sub Load_GUI_Message(ByVal ySearchKey As String, _
                                 ByRef ySL_ServerMessage As SortedList(Of String, servermessage))
        Try
            ' A key that is not in the list leaves every detail field as it was, still showing the
            ' previous message.
            If ySL_ServerMessage.ContainsKey(ySearchKey) Then
                Dim yServerMessage As servermessage = ySL_ServerMessage.Item(ySearchKey)

                PictureBox_Nachrichtenbild.Visible = False
                TextBox_Titel.Clear()
                TextBox_date_user.Clear()
                TextBox_Nachricht.Clear()
                LinkLabel_Link1.Text = String.Empty

                TextBox_Titel.ReadOnly = True
                TextBox_date_user.ReadOnly = True
                TextBox_Nachricht.ReadOnly = True

                ' For example, key "A1" and title "Wartung" give "[A1] Wartung".
                TextBox_Titel.Text = "[" & yServerMessage.GetKennung & "] " & yServerMessage.GetTitel
                ' Publication date, user and priority are joined as "date (user) - priority".
                TextBox_date_user.Text = yServerMessage.GetVeroeffentlicht_Date & " (" & yServerMessage.GetVeroeffentlicht_User & ") - " & yServerMessage.GetPrioritaet
                TextBox_Nachricht.Text = yServerMessage.GetNachricht

                ' An empty weblink hides both link labels. Otherwise the whole text becomes one
                ' link whose LinkData is the weblink, which the click handler reads back.
                If yServerMessage.GetWeblink.Length > 0 Then
                    With LinkLabel_Link1
                        .Links.Clear()
                        .Links.Add(0, yServerMessage.GetWeblink.Length, yServerMessage.GetWeblink)
                        .Text = yServerMessage.GetWeblink
                    End With
                    Label_Link1.Visible = True
                    LinkLabel_Link1.Visible = True
                Else
                    Label_Link1.Visible = False
                    LinkLabel_Link1.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "Hinweis")
        End Try

    End Sub
End Class
