' Shows a help entry, looked up by id in the "list_help" table of a DataSet handed to the
' constructor: a title, up to four text fields and up to two links. The constructor only stores
' the DataSet and the id. Load then runs the first lookup through SearchHelpId and wires the
' button, link and text-box handlers, which Disposed removes again. Pressing Enter or the search
' button in the tool strip assigns myHelpId, and its setter runs the lookup again. Clicking a link
' marks it visited and passes its link data to Process.Start.
Imports System.Security
Imports System.Management

Public Class TorveTro_00008
#Region "    Dim's"
    ''' <summary>
    ''' Same DataSet object the caller passed in, read through myDS_Help. When it is Nothing,
    ''' SearchHelpId only clears the form.
    ''' </summary>
    Dim xDS_Help As DataSet
    Dim xHelpId As String = String.Empty
#End Region
#Region "    Eigenschaft 'myHelpId' lesen bzw. schreiben"
    ''' <summary>
    ''' The setter stores the id and then refreshes the whole display. The constructor writes
    ''' xHelpId directly, so no lookup runs before Load.
    ''' </summary>
    Private Property myHelpId() As String
        Get
            Return xHelpId
        End Get
        Set(ByVal Value As String)
            xHelpId = Value
            'Fensterüberschrift holen
            SearchHelpId(Value)
        End Set
    End Property
#End Region
#Region "    Eigenschaft 'myDS_Help' lesen"
    ''' <summary>
    ''' Typed as Object, so calls such as .Tables on it are late-bound and are resolved at run time.
    ''' </summary>
    Private ReadOnly Property myDS_Help() As Object
        Get
            Return xDS_Help
        End Get
    End Property
#End Region
#Region "    Eventhandler 'TorveTro_00008_Disposed' in Disposed-Objekt lesen bzw. schreiben"
    ''' <summary>
    ''' Detaches the same five handler delegates that Load attached, one for one.
    ''' </summary>
    Private Sub TorveTro_00008_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'Eventhandler entfernen
        Try
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler Me.LinkLabel_Link1.LinkClicked, AddressOf Me.Eventhandler_LinkLabel_LinkClicked
            RemoveHandler Me.LinkLabel_Link2.LinkClicked, AddressOf Me.Eventhandler_LinkLabel_LinkClicked
            RemoveHandler Me.ToolStripButton_SucheStarten.Click, AddressOf Me.Eventhandler_ToolStripButton_SucheStarten_Click
            RemoveHandler Me.ToolStripTextBox_SuchId.KeyDown, AddressOf Me.Eventhandler_ToolStripTextBox_SuchId_KeyDown
        Catch exc As System.Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#Region "    Eventhandler 'TorveTro_00008_Load' in Load-Objekt lesen bzw. schreiben"
    ''' <summary>
    ''' The lookup runs before the handlers are attached, and focus goes to the first link once
    ''' setup is done.
    ''' </summary>
    Private Sub TorveTro_00008_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Fensterüberschrift holen
            SearchHelpId(myHelpId)

            'Eventhandler erzeugen
            AddHandler Me.ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click
            AddHandler Me.LinkLabel_Link1.LinkClicked, AddressOf Me.Eventhandler_LinkLabel_LinkClicked
            AddHandler Me.LinkLabel_Link2.LinkClicked, AddressOf Me.Eventhandler_LinkLabel_LinkClicked
            AddHandler Me.ToolStripButton_SucheStarten.Click, AddressOf Me.Eventhandler_ToolStripButton_SucheStarten_Click
            AddHandler Me.ToolStripTextBox_SuchId.KeyDown, AddressOf Me.Eventhandler_ToolStripTextBox_SuchId_KeyDown

            Me.ActiveControl = Me.LinkLabel_Link1

        Catch exc As System.Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#Region "    Methode 'SearchHelpId' in SearchHelpId lesen"
    ''' <summary>
    ''' Resets every field and status label first, so nothing from an earlier lookup stays visible.
    ''' It then fills the fields from the first matching row and shows only the parts that have
    ''' content.
    ''' </summary>
    Private Sub SearchHelpId(ByVal mySearchId As String)
        Try
            Me.TextBox_Bezeichnung.Clear()
            Me.TextBox_definition.Clear()
            Me.TextBox_Einheit.Clear()
            Me.TextBox_Hinweis.Clear()
            ' The boxes only display help text, so the user cannot edit them.
            Me.TextBox_Bezeichnung.ReadOnly = True
            Me.TextBox_definition.ReadOnly = True
            Me.TextBox_Einheit.ReadOnly = True
            Me.TextBox_Hinweis.ReadOnly = True
            Me.ToolStripStatusLabel_HilfeId.Text = String.Empty
            Me.ToolStripStatusLabel_GUIModus.Text = String.Empty
            Me.ToolStripStatusLabel_Berater.Text = String.Empty
            Me.LinkLabel_Link1.Text = String.Empty
            Me.LinkLabel_Link2.Text = String.Empty
            ' Or evaluates both operands, so an id of Nothing throws here even when the DataSet is
            ' missing; the Catch below reports that in a message box.
            If Me.myDS_Help Is Nothing Or mySearchId.Length = 0 Then Exit Sub

            ' If the table is absent, the fields stay cleared, but visibility set by an earlier
            ' lookup is left as it was.
            If Me.myDS_Help.Tables.Contains("list_help") Then
                Dim table_list_help As DataTable = CType(Me.myDS_Help.Tables("list_help"), DataTable)
                Dim Id As String = mySearchId
                Dim dialogtitel As String = String.Empty
                Dim bezeichnung As String = String.Empty
                Dim definition As String = String.Empty
                Dim einheit As String = String.Empty
                Dim hinweise As String = String.Empty
                Dim link1 As String = String.Empty
                Dim link2 As String = String.Empty
                ' Single quotes are doubled so the id stays a literal inside the Select filter:
                ' O'Neil becomes id='O''Neil'. Each variable starts empty, so += acts as a plain
                ' assignment for the one row read.
                For Each row As DataRow In table_list_help.Select("id='" & mySearchId.Replace("'", "''") & "'")
                    Dim column As String = "dialogtitel"
                    ' A missing column or a DBNull value leaves the variable empty, and that field
                    ' is hidden further down.
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            dialogtitel += row.Item(column).ToString
                        End If
                    End If
                    column = "definition"
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            definition += row.Item(column).ToString
                        End If
                    End If
                    column = "hinweise"
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            hinweise += row.Item(column).ToString
                        End If
                    End If
                    column = "einheit"
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            einheit += row.Item(column).ToString
                        End If
                    End If
                    column = "bezeichnung"
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            bezeichnung += row.Item(column).ToString
                        End If
                    End If
                    column = "link1"
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            link1 += row.Item(column).ToString
                        End If
                    End If
                    column = "link2"
                    If row.Table.Columns.Contains(column) = True Then
                        If row.IsNull(column) = False Then
                            link2 += row.Item(column).ToString
                        End If
                    End If
                    ' Only the first matching row is used; any further rows with the same id are
                    ' ignored.
                    Exit For
                Next
                ' Id copies mySearchId, and the check above already ruled out an empty id, so this
                ' branch always runs, even when no row matched. It keeps the search box in sync
                ' when the lookup came from Load or the property.
                If Id.Length > 0 Then
                    Me.ToolStripStatusLabel_HilfeId.Text = "Hilfe-ID: " & mySearchId
                    Me.ToolStripTextBox_SuchId.Text = mySearchId
                End If
                ' An empty title leaves the previous window caption in place.
                If dialogtitel.Length > 0 Then
                    Me.Text = dialogtitel
                End If
                ' Each label/text-box pair is shown only when its text is non-empty and hidden
                ' otherwise, so the layout follows the entry's content.
                If bezeichnung.Length > 0 Then
                    Me.TextBox_Bezeichnung.Text = bezeichnung
                    Me.Label_Bezeichnung.Visible = True
                    Me.TextBox_Bezeichnung.Visible = True
                Else
                    Me.Label_Bezeichnung.Visible = False
                    Me.TextBox_Bezeichnung.Visible = False
                End If
                If definition.Length > 0 Then
                    Me.TextBox_definition.Text = definition
                    Me.Label_Definition.Visible = True
                    Me.TextBox_definition.Visible = True
                Else
                    Me.Label_Definition.Visible = False
                    Me.TextBox_definition.Visible = False
                End If
                If einheit.Length > 0 Then
                    Me.TextBox_Einheit.Text = einheit
                    Me.Label_Einheit.Visible = True
                    Me.TextBox_Einheit.Visible = True
                Else
                    Me.Label_Einheit.Visible = False
                    Me.TextBox_Einheit.Visible = False
                End If
                If hinweise.Length > 0 Then
                    Me.TextBox_Hinweis.Text = hinweise
                    Me.Label_Hinweise.Visible = True
                    Me.TextBox_Hinweis.Visible = True
                Else
                    Me.Label_Hinweise.Visible = False
                    Me.TextBox_Hinweis.Visible = False
                End If
                If link1.Length > 0 Then
                    ' The old link is cleared before the new one is added. The new link covers the
                    ' whole text (start 0, length of link1) and stores the target as LinkData,
                    ' which the click handler reads.
                    Me.LinkLabel_Link1.Links.Clear()
                    Me.LinkLabel_Link1.Links.Add(0, link1.Length, link1)
                    Me.LinkLabel_Link1.Text = link1
                    Me.Label_Links.Visible = True
                    Me.LinkLabel_Link1.Visible = True
                Else
                    ' The shared links label is hidden here, but the link2 branch below can show
                    ' it again. This order makes the label visible whenever either link exists.
                    Me.Label_Links.Visible = False
                    Me.LinkLabel_Link1.Visible = False
                End If
                If link2.Length > 0 Then
                    Me.LinkLabel_Link2.Links.Clear()
                    Me.LinkLabel_Link2.Links.Add(0, link2.Length, link2)
                    Me.LinkLabel_Link2.Text = link2
                    Me.Label_Links.Visible = True
                    Me.LinkLabel_Link2.Visible = True
                Else
                    ' Label_Links is not touched here, so it keeps whatever the link1 branch
                    ' decided.
                    Me.LinkLabel_Link2.Visible = False
                End If
            End If
        Catch exc As System.Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#Region "    Eventhandler 'Eventhandler_ToolStripButton_Exit_Click' in Click-Objekt lesen bzw. schreiben"
    ''' <summary>
    ''' Closes with DialogResult OK, so a ShowDialog caller sees OK when the dialog is left this
    ''' way.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
#End Region
    ''' <summary>
    ''' DS_Help is kept as a reference and nothing is read from it yet. The first lookup waits until
    ''' Load, when the controls exist.
    ''' </summary>
    Friend Sub New(ByVal Helpid As String, ByRef DS_Help As DataSet)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        'Übergabepara in Klassengültigkeit setzen.
        xDS_Help = DS_Help
        xHelpId = Helpid
    End Sub
#Region "    Eventhandler 'Eventhandler_LinkLabel_LinkClicked' in LinkClicked-Objekt lesen bzw. schreiben"
    Private Sub Eventhandler_LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            If TypeOf sender Is LinkLabel = True Then
                ' Finds the clicked link in the sender's Links collection and flags it visited, so
                ' it is drawn in the visited color.
                CType(sender, LinkLabel).Links.Item(CType(sender, LinkLabel).Links.IndexOf(e.Link)).Visited = True
                ' Starts the link text through the shell. Any failure to start it, for example a
                ' target that cannot be opened, is caught and shown below.
                System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
            End If
        Catch exc As System.Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#Region "    Eventhandler 'Eventhandler_ToolStripButton_SucheStarten_Click' in Click-Objekt lesen bzw. schreiben"
    Private Sub Eventhandler_ToolStripButton_SucheStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Only an empty box is rejected. Whitespace is passed on and simply finds no matching
            ' row.
            If Me.ToolStripTextBox_SuchId.Text.Length = 0 Then
                MsgBox("Sie haben keine Hilfe-ID eingegeben.", MsgBoxStyle.Information, "Hinweis")
            Else
                ' Assigning the property, rather than the field, is what triggers the new lookup.
                myHelpId = Me.ToolStripTextBox_SuchId.Text
            End If
        Catch exc As System.Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
#Region "    Eventhandler 'Eventhandler_ToolStripTextBox_SuchId_KeyDown' in KeyDown-Objekt lesen bzw. schreiben"
    Private Sub Eventhandler_ToolStripTextBox_SuchId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter reuses the search button's logic; that handler ignores its sender and e,
                ' so Nothing is passed for both.
                Eventhandler_ToolStripButton_SucheStarten_Click(Nothing, Nothing)
            End If
        Catch exc As System.Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region
End Class
