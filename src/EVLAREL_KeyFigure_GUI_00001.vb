''' <summary>
''' Windows form that lets the user build up to three key-figure rules, each made of a key figure,
''' an operator and a threshold, joined by AND or OR, and then lists the farms that match them. Load
''' fills the six combo boxes through the module object, sets the initial hidden layout and only
''' then wires the change handlers, so each later edit rebuilds a readable summary through
''' Aktion_GenerateFilterText and setFilterText. The apply button turns the checked rules into
''' keyfigureFilterObject entries, asks the module for the matching farm keys and fills the result
''' grid with those farms. The two sorted lists are fields shared between these steps and are
''' cleared and refilled on each apply, so after a click they hold the last applied rule set and its
''' result.
''' </summary>
Public Class EVLAREL_KeyFigure_GUI_00001

#Region "Eigenschaften"
    ''' <summary>
    ''' Module object handed in through the constructor; it loads the combo boxes, runs the filter
    ''' and supplies the data connection and current user for the grid.
    ''' </summary>
    Private xEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module
    Friend ReadOnly Property EVLAREL_ModuleObject() As EVLAREL_Module.EVLAREL_Module
        Get
            Return xEVLAREL_ModuleObject
        End Get
    End Property
    '
    Private xSL_KeyfigureFilterObjects As New SortedList(Of String, EVLAREL_KeyFigure.keyfigureFilterObject)
    ''' <summary>
    ''' Returns the same list instance the apply button refills, not a copy, so a reader sees the
    ''' rules from the most recent apply.
    ''' </summary>
    Friend ReadOnly Property GetKeyfigureFilterObjects() As SortedList(Of String, EVLAREL_KeyFigure.keyfigureFilterObject)
        Get
            Return xSL_KeyfigureFilterObjects
        End Get
    End Property

    ''' <summary>
    ''' Farm keys returned by the module for the last applied rules; they are passed to
    ''' Load_DGV_FarmList to choose which farms the grid shows.
    ''' </summary>
    Private xSL_FarmKeys As New SortedList(Of String, String)
    Friend ReadOnly Property GetSelectedFarmKeys() As SortedList(Of String, String)
        Get
            Return xSL_FarmKeys
        End Get
    End Property
    ''' <summary>
    ''' Last generated rule summary; stays empty until a watched control changes after Load.
    ''' </summary>
    Private xFilterText As String = String.Empty
    Friend ReadOnly Property GetFilterText() As String
        Get
            Return xFilterText
        End Get
    End Property
    ''' <summary>
    ''' Write-only setter that keeps the stored summary and the result text box in step, so nothing
    ''' else needs to update the text box.
    ''' </summary>
    Friend WriteOnly Property setFilterText() As String
        Set(ByVal value As String)
            xFilterText = value
            'FilterBeschreibung aktualisieren
            TextBox_Gruppe_Auswahlregel_Ergebnis.Text = value
        End Set
    End Property

#End Region

#Region "Initialisierung"
    ''' <summary>
    ''' The module reference is only stored here; it is first used in Load, so it must be set before
    ''' the form is shown or Load fails and reports the error in a message box.
    ''' </summary>
    Friend Sub New(ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            xEVLAREL_ModuleObject = yEVLAREL_ModuleObject
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Detaches the exit button handler when the form is disposed; the other handlers attached in
    ''' Load are not removed here.
    ''' </summary>
    Private Sub EVLAREL_KeyFigure_GUI_00001_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")

        End Try
    End Sub
    ''' <summary>
    ''' Prepares the form each time Load runs: it clears both result lists, detaches every handler,
    ''' fills and resets the controls, then attaches the handlers again. Removing before adding
    ''' keeps each handler attached once even if Load runs twice, and the resets below run while no
    ''' handler is attached, so they neither rebuild the summary nor start the visibility cascade.
    ''' </summary>
    Private Sub EVLAREL_KeyFigure_GUI_00001_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            xSL_FarmKeys.Clear()
            xSL_KeyfigureFilterObjects.Clear()
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler ToolStripButton_RegelAnwenden.Click, AddressOf Eventhandler_ToolStripButton_RegelAnwenden_Click

            RemoveHandler CheckBox_Auswahlregel_1.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler CheckBox_Auswahlregel_2.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler CheckBox_Auswahlregel_3.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler ComboBox_Auswahlregel_1_Kenngroesse.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler ComboBox_Auswahlregel_2_Kenngroesse.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler ComboBox_Auswahlregel_3_Kenngroesse.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler ComboBox_Auswahlregel_1_Operator.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler ComboBox_Auswahlregel_2_Operator.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler ComboBox_Auswahlregel_3_Operator.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler TextBox_Auswahlregel_1_Grenzwert.TextChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler TextBox_Auswahlregel_2_Grenzwert.TextChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler TextBox_Auswahlregel_3_Grenzwert.TextChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler RadioButton_Gruppe_Auswahlregel_UND.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            RemoveHandler RadioButton_Gruppe_Auswahlregel_ODER.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed

            ' CheckBox 2 and 3 have a second handler for visibility, besides the summary handler
            ' detached above.
            RemoveHandler CheckBox_Auswahlregel_2.CheckedChanged, AddressOf Eventhandler_CheckBox_Auswahlregel_2_CheckedChanged
            RemoveHandler CheckBox_Auswahlregel_3.CheckedChanged, AddressOf Eventhandler_CheckBox_Auswahlregel_3_CheckedChanged

            ' Operator boxes also get a handler that hides the threshold box for quartile
            ' operators.
            RemoveHandler ComboBox_Auswahlregel_1_Operator.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged
            RemoveHandler ComboBox_Auswahlregel_2_Operator.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged
            RemoveHandler ComboBox_Auswahlregel_3_Operator.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged

            'Auswahlregel vorladen
            EVLAREL_ModuleObject.GetKeyFigureFilter_List_KeyFigure_LoadComboBox(ComboBox_Auswahlregel_1_Kenngroesse)
            EVLAREL_ModuleObject.GetKeyFigureFilter_List_Operator_LoadComboBox(ComboBox_Auswahlregel_1_Operator)
            EVLAREL_ModuleObject.GetKeyFigureFilter_List_KeyFigure_LoadComboBox(ComboBox_Auswahlregel_2_Kenngroesse)
            EVLAREL_ModuleObject.GetKeyFigureFilter_List_Operator_LoadComboBox(ComboBox_Auswahlregel_2_Operator)
            EVLAREL_ModuleObject.GetKeyFigureFilter_List_KeyFigure_LoadComboBox(ComboBox_Auswahlregel_3_Kenngroesse)
            EVLAREL_ModuleObject.GetKeyFigureFilter_List_Operator_LoadComboBox(ComboBox_Auswahlregel_3_Operator)
            '
            DataGridView_Ergebnisliste.Columns.Clear()
            ' The grid gets the farm list column layout before any rows are loaded; rows come only
            ' from the apply button.
            EVLAREL_Farm.functions.Load_DGV_FarmList_Schema(DataGridView_Ergebnisliste, True)
            ' The result panel stays collapsed until a rule is applied; the apply handler expands
            ' it.
            SplitContainer1.Panel2Collapsed = True
            ' Rules 2 and 3 start unchecked with their inputs hidden. Rule 3's checkbox appears
            ' only once rule 2 is checked, and the AND/OR choice appears only when a second rule
            ' is active.
            CheckBox_Auswahlregel_2.Checked = False
            CheckBox_Auswahlregel_3.Checked = False
            CheckBox_Auswahlregel_3.Visible = False
            ComboBox_Auswahlregel_2_Kenngroesse.Visible = False
            ComboBox_Auswahlregel_2_Operator.Visible = False
            TextBox_Auswahlregel_2_Grenzwert.Visible = False
            ComboBox_Auswahlregel_3_Kenngroesse.Visible = False
            ComboBox_Auswahlregel_3_Operator.Visible = False
            TextBox_Auswahlregel_3_Grenzwert.Visible = False
            CheckBox_Gruppe_Auswahlregel_Und_Oder.Visible = False
            GroupBox_Gruppe_Auswahlregel_Und_oder.Visible = False
            ' The reference date starts at 31 December of the current year.
            DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Value = New Date(Now.Date.Year, 12, 31)

            ' Handlers are attached in the same order as before. For CheckBox 2 the summary
            ' handler is added before the visibility handler, so on a change the summary is
            ' rebuilt first.
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            AddHandler ToolStripButton_RegelAnwenden.Click, AddressOf Eventhandler_ToolStripButton_RegelAnwenden_Click

            AddHandler CheckBox_Auswahlregel_1.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler CheckBox_Auswahlregel_2.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler CheckBox_Auswahlregel_3.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler ComboBox_Auswahlregel_1_Kenngroesse.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler ComboBox_Auswahlregel_2_Kenngroesse.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler ComboBox_Auswahlregel_3_Kenngroesse.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler ComboBox_Auswahlregel_1_Operator.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler ComboBox_Auswahlregel_2_Operator.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler ComboBox_Auswahlregel_3_Operator.SelectedIndexChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler TextBox_Auswahlregel_1_Grenzwert.TextChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler TextBox_Auswahlregel_2_Grenzwert.TextChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler TextBox_Auswahlregel_3_Grenzwert.TextChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler RadioButton_Gruppe_Auswahlregel_UND.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed
            AddHandler RadioButton_Gruppe_Auswahlregel_ODER.CheckedChanged, AddressOf Eventhandler_Filterkriterien_Changed

            AddHandler CheckBox_Auswahlregel_2.CheckedChanged, AddressOf Eventhandler_CheckBox_Auswahlregel_2_CheckedChanged
            AddHandler CheckBox_Auswahlregel_3.CheckedChanged, AddressOf Eventhandler_CheckBox_Auswahlregel_3_CheckedChanged

            AddHandler ComboBox_Auswahlregel_1_Operator.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged
            AddHandler ComboBox_Auswahlregel_2_Operator.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged
            AddHandler ComboBox_Auswahlregel_3_Operator.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
#End Region
#Region "Eventhandler"

    ''' <summary>
    ''' Closes the form with Cancel as the dialog result, so a caller waiting on the dialog can tell
    ''' the user left through the exit button.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Applies the rules in fixed order: clear both lists, read and encode the checked rules, ask
    ''' the module for matching farm keys, then reload the grid for those keys. An error in reading
    ''' or filtering lands in this Catch, so the grid keeps its previous rows.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_RegelAnwenden_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            'Werte auslesen in Liste
            GetKeyfigureFilterObjects.Clear()
            GetSelectedFarmKeys.Clear()
            Aktion_Auswahlregel_AuslesenUndCodieren(GetKeyfigureFilterObjects)
            'Get SortedList<string,farmkey>
            Aktion_Auswahlregel_Anwenden(GetKeyfigureFilterObjects, GetSelectedFarmKeys)

            ' Old rows are removed and the result panel is expanded before the grid is reloaded
            ' with the selected farm keys.
            DataGridView_Ergebnisliste.Rows.Clear()
            SplitContainer1.Panel2Collapsed = False
            ' Starts at zero and is read after Load_DGV_FarmList. A value above zero means that
            ' many farms were left out because of the current user's client restriction, and a
            ' notice is shown.
            Dim intDeniedCount As Integer = 0
            'Liste aktualisieren
            EVLAREL_Farm.functions.Load_DGV_FarmList(DataGridView_Ergebnisliste, EVLAREL_ModuleObject.GetDataConnection_MDB, EVLAREL_ModuleObject.GetCurrentUser.GetMandantenEinschraenkung, intDeniedCount, True, GetSelectedFarmKeys)
            If intDeniedCount > 0 Then
                MsgBox(intDeniedCount.ToString & " konnten aufgrund der Mandanteneinschränkung nicht geladen werden!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
#End Region

#Region "Aktionen"

    ''' <summary>
    ''' Builds the summary text from the three rule rows. A checked rule counts only if its key
    ''' figure and operator are set and either a threshold is entered or the operator is one of the
    ''' two quartile operators; otherwise an error line is appended for that rule. The joining word
    ''' goes only before the second and later counted rules. Example: rules 1 and 2 valid with UND
    ''' gives the intro, a line " 'K1' op 'v1'", then "  UND  " and a line " 'K2' op 'v2'", then "(2
    ''' Filterkriterien)" and the reference date line.
    ''' </summary>
    Private Function Aktion_GenerateFilterText() As String

        Dim xResult As String = String.Empty
        Try
            ' Defaults to UND and is switched to ODER only when that radio button is checked, so
            ' AND is used when neither button is checked.
            Dim bOperand As String = "  UND  "
            If RadioButton_Gruppe_Auswahlregel_UND.Checked = True Then
                bOperand = "  UND  "
            End If

            If RadioButton_Gruppe_Auswahlregel_ODER.Checked = True Then
                bOperand = "  ODER  "
            End If

            ' Counts only the valid rules. It decides whether a join word goes before a rule and
            ' the count shown in the final line.
            Dim iCountFilterkriterien As Integer = 0
            'Get CheckBox_Auswahlregel_1
            xResult = "Wähle alle Mandanten, die "
            If CheckBox_Auswahlregel_1.Checked = True Then
                If ComboBox_Auswahlregel_1_Kenngroesse.Text.Length > 0 And _
                    ComboBox_Auswahlregel_1_Operator.Text.Length > 0 Then
                    ' Quartile operators need no threshold, so an empty threshold is allowed for
                    ' them and shows as ''.
                    If TextBox_Auswahlregel_1_Grenzwert.Text.Length > 0 Or _
                        ComboBox_Auswahlregel_1_Operator.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Or _
                          ComboBox_Auswahlregel_1_Operator.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                        If iCountFilterkriterien > 0 Then
                            xResult &= bOperand
                        End If
                        xResult &= ControlChars.NewLine & " '" & ComboBox_Auswahlregel_1_Kenngroesse.Text & "'"
                        xResult &= " " & ComboBox_Auswahlregel_1_Operator.Text
                        xResult &= " '" & TextBox_Auswahlregel_1_Grenzwert.Text & "'"
                        iCountFilterkriterien += 1
                    Else
                        xResult &= ControlChars.NewLine & "Fehler bei Filterkriterium 1"
                    End If
                Else
                    xResult &= ControlChars.NewLine & "Fehler bei Filterkriterium 1"
                End If
            End If

            'Get CheckBox_Auswahlregel_2
            If CheckBox_Auswahlregel_2.Checked = True Then
                If ComboBox_Auswahlregel_2_Kenngroesse.Text.Length > 0 And _
                    ComboBox_Auswahlregel_2_Operator.Text.Length > 0 Then
                    If TextBox_Auswahlregel_2_Grenzwert.Text.Length > 0 Or _
                        ComboBox_Auswahlregel_2_Operator.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Or _
                       ComboBox_Auswahlregel_2_Operator.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                        If iCountFilterkriterien > 0 Then
                            xResult &= bOperand
                        End If
                        xResult &= ControlChars.NewLine & " '" & ComboBox_Auswahlregel_2_Kenngroesse.Text & "'"
                        xResult &= " " & ComboBox_Auswahlregel_2_Operator.Text
                        xResult &= " '" & TextBox_Auswahlregel_2_Grenzwert.Text & "'"
                        iCountFilterkriterien += 1
                    Else
                        xResult &= ControlChars.NewLine & "Fehler bei Filterkriterium 2"
                    End If
                Else
                    xResult &= ControlChars.NewLine & "Fehler bei Filterkriterium 2"
                End If
            End If

            'Get CheckBox_Auswahlregel_3
            If CheckBox_Auswahlregel_3.Checked = True Then
                If ComboBox_Auswahlregel_3_Kenngroesse.Text.Length > 0 And _
                    ComboBox_Auswahlregel_3_Operator.Text.Length > 0 Then
                    If TextBox_Auswahlregel_3_Grenzwert.Text.Length > 0 Or _
                          ComboBox_Auswahlregel_3_Operator.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Or _
                          ComboBox_Auswahlregel_3_Operator.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                        If iCountFilterkriterien > 0 Then
                            xResult &= bOperand
                        End If
                        xResult &= ControlChars.NewLine & " '" & ComboBox_Auswahlregel_3_Kenngroesse.Text & "'"
                        xResult &= " " & ComboBox_Auswahlregel_3_Operator.Text
                        xResult &= " '" & TextBox_Auswahlregel_3_Grenzwert.Text & "'"
                        iCountFilterkriterien += 1
                    Else
                        xResult &= ControlChars.NewLine & "Fehler bei Filterkriterium 3"
                    End If
                Else
                    xResult &= ControlChars.NewLine & "Fehler bei Filterkriterium 3"
                End If
            End If
            ' Singular wording for exactly one rule; zero and two or more use the plural, e.g. "(0
            ' Filterkriterien)".
            If iCountFilterkriterien = 1 Then
                xResult &= ControlChars.NewLine & "(" & iCountFilterkriterien.ToString & " Filterkriterium)"
            Else
                xResult &= ControlChars.NewLine & "(" & iCountFilterkriterien.ToString & " Filterkriterien)"
            End If
            ' The reference date is formatted as dd.MM.yyyy, e.g. 31.12 of the current year right
            ' after Load.
            xResult &= ControlChars.NewLine & "(Kennwerte werden zum Stichtag '" & Format(DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Value, "dd.MM.yyyy") & "' berechnet)"

            Return xResult
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Shows or hides rule 2's inputs, and shows the AND/OR choice while rule 2 or 3 is checked.
    ''' Then it always unchecks rule 3 and shows rule 3's checkbox only while rule 2 is checked, so
    ''' rule 3 is never active without rule 2. If rule 3 was checked, unchecking it raises rule 3's
    ''' handlers, which hide its inputs and rebuild the summary.
    ''' </summary>
    Private Sub Eventhandler_CheckBox_Auswahlregel_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ComboBox_Auswahlregel_2_Kenngroesse.Visible = CheckBox_Auswahlregel_2.Checked
            ComboBox_Auswahlregel_2_Operator.Visible = CheckBox_Auswahlregel_2.Checked
            TextBox_Auswahlregel_2_Grenzwert.Visible = CheckBox_Auswahlregel_2.Checked
            If CheckBox_Auswahlregel_2.Checked = True Or CheckBox_Auswahlregel_3.Checked = True Then
                CheckBox_Gruppe_Auswahlregel_Und_Oder.Visible = True
                GroupBox_Gruppe_Auswahlregel_Und_oder.Visible = True
            Else
                CheckBox_Gruppe_Auswahlregel_Und_Oder.Visible = False
                GroupBox_Gruppe_Auswahlregel_Und_oder.Visible = False
            End If
            CheckBox_Auswahlregel_3.Checked = False
            CheckBox_Auswahlregel_3.Visible = CheckBox_Auswahlregel_2.Checked
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same as the rule 2 handler for rule 3's inputs and the AND/OR choice, but it changes no
    ''' other checkbox, so it cannot start a further cascade.
    ''' </summary>
    Private Sub Eventhandler_CheckBox_Auswahlregel_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ComboBox_Auswahlregel_3_Kenngroesse.Visible = CheckBox_Auswahlregel_3.Checked
            ComboBox_Auswahlregel_3_Operator.Visible = CheckBox_Auswahlregel_3.Checked
            TextBox_Auswahlregel_3_Grenzwert.Visible = CheckBox_Auswahlregel_3.Checked
            If CheckBox_Auswahlregel_2.Checked = True Or CheckBox_Auswahlregel_3.Checked = True Then
                CheckBox_Gruppe_Auswahlregel_Und_Oder.Visible = True
                GroupBox_Gruppe_Auswahlregel_Und_oder.Visible = True
            Else
                CheckBox_Gruppe_Auswahlregel_Und_Oder.Visible = False
                GroupBox_Gruppe_Auswahlregel_Und_oder.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Shared by every rule control and both AND/OR buttons, so any edit rebuilds the summary and
    ''' writes it to the text box through setFilterText.
    ''' </summary>
    Private Sub Eventhandler_Filterkriterien_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            setFilterText = Aktion_GenerateFilterText()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub
    ''' <summary>
    ''' Turns each checked and complete rule into a keyfigureFilterObject in the passed list. All
    ''' rules share one reference date. Rules with a missing key figure, operator or threshold are
    ''' skipped without a message, unlike in the summary text.
    ''' </summary>
    Private Sub Aktion_Auswahlregel_AuslesenUndCodieren(ByRef ySL_KeyfigureFilterObjects As SortedList(Of String, EVLAREL_KeyFigure.keyfigureFilterObject))
        Try
            Dim xKeyFigure As String = String.Empty
            Dim xOperator As String = String.Empty
            Dim xGrenzwert As String = String.Empty
            ' Fallback reference date is 31 December of the current year. It is used only when the
            ' picker still holds the default DateTime value of midnight, 01.01.0001.
            Dim xBezugsjahrEnddatum As Date = New Date(Now.Year, 12, 31)
            If DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Value <> #12:00:00 AM# Then
                xBezugsjahrEnddatum = DateTimePicker_Gruppe_Auswahlregel_BezugsjahrEnddatum.Value

            End If
            ' Keys come from the current count padded to three digits, so the first stored rule is
            ' "000" and the next "001". Skipped rules leave no gap, and the SortedList keeps rules
            ' in reading order.
            With ySL_KeyfigureFilterObjects
                'Get CheckBox_Auswahlregel_1
                If CheckBox_Auswahlregel_1.Checked = True Then
                    xKeyFigure = String.Empty
                    xOperator = String.Empty
                    xGrenzwert = String.Empty

                    If ComboBox_Auswahlregel_1_Kenngroesse.Text.Length > 0 Then
                        'get betriebszweig_typ aus <vKeyFigure_TS_index>
                        xKeyFigure = ComboBox_Auswahlregel_1_Kenngroesse.Text
                        ' The key figure code is the text between a leading character and the
                        ' first ']'. For example "[ABC] Name" gives IndexOf 4, so Substring(1, 3)
                        ' returns "ABC". Text without a ']' makes the length -2, and Substring
                        ' throws into the Catch below.
                        xKeyFigure = xKeyFigure.Substring(1, xKeyFigure.IndexOf("]") - 1)
                    End If
                    If ComboBox_Auswahlregel_1_Operator.Text.Length > 0 Then
                        xOperator = ComboBox_Auswahlregel_1_Operator.Text
                    End If
                    If TextBox_Auswahlregel_1_Grenzwert.Text.Length > 0 Then
                        xGrenzwert = TextBox_Auswahlregel_1_Grenzwert.Text
                    Else
                        ' With no threshold entered, quartile operators get the placeholder
                        ' "quartil" so the completeness check below accepts the rule.
                        If xOperator = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Or _
                          xOperator = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                            xGrenzwert = "quartil"
                        End If
                    End If
                    ' Only complete rules are added; all three parts must be non-empty after the
                    ' steps above.
                    If xKeyFigure.Length > 0 And _
                        xOperator.Length > 0 And _
                         xGrenzwert.Length > 0 Then
                        .Add(.Count.ToString.PadLeft(3, CChar("0")), New EVLAREL_KeyFigure.keyfigureFilterObject(xKeyFigure, xBezugsjahrEnddatum, xOperator, xGrenzwert))
                    End If
                End If

                'Get CheckBox_Auswahlregel_2
                If CheckBox_Auswahlregel_2.Checked = True Then
                    xKeyFigure = String.Empty
                    xOperator = String.Empty
                    xGrenzwert = String.Empty
                    If ComboBox_Auswahlregel_2_Kenngroesse.Text.Length > 0 Then
                        'get betriebszweig_typ aus <vKeyFigure_TS_index>
                        xKeyFigure = ComboBox_Auswahlregel_2_Kenngroesse.Text
                        xKeyFigure = xKeyFigure.Substring(1, xKeyFigure.IndexOf("]") - 1)
                    End If
                    If ComboBox_Auswahlregel_2_Operator.Text.Length > 0 Then
                        xOperator = ComboBox_Auswahlregel_2_Operator.Text
                    End If
                    If TextBox_Auswahlregel_2_Grenzwert.Text.Length > 0 Then
                        xGrenzwert = TextBox_Auswahlregel_2_Grenzwert.Text
                    Else
                        If xOperator = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Or _
                          xOperator = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                            xGrenzwert = "quartil"
                        End If
                    End If
                    If xKeyFigure.Length > 0 And _
                        xOperator.Length > 0 And _
                         xGrenzwert.Length > 0 Then
                        .Add(.Count.ToString.PadLeft(3, CChar("0")), New EVLAREL_KeyFigure.keyfigureFilterObject(xKeyFigure, xBezugsjahrEnddatum, xOperator, xGrenzwert))
                    End If
                End If

                'Get CheckBox_Auswahlregel_3
                If CheckBox_Auswahlregel_3.Checked = True Then
                    xKeyFigure = String.Empty
                    xOperator = String.Empty
                    xGrenzwert = String.Empty
                    If ComboBox_Auswahlregel_3_Kenngroesse.Text.Length > 0 Then
                        'get betriebszweig_typ aus <vKeyFigure_TS_index>
                        xKeyFigure = ComboBox_Auswahlregel_3_Kenngroesse.Text
                        xKeyFigure = xKeyFigure.Substring(1, xKeyFigure.IndexOf("]") - 1)
                    End If
                    If ComboBox_Auswahlregel_3_Operator.Text.Length > 0 Then
                        xOperator = ComboBox_Auswahlregel_3_Operator.Text
                    End If
                    If TextBox_Auswahlregel_3_Grenzwert.Text.Length > 0 Then
                        xGrenzwert = TextBox_Auswahlregel_3_Grenzwert.Text
                    Else
                        If xOperator = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Or _
                             xOperator = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                            xGrenzwert = "quartil"
                        End If
                    End If
                    If xKeyFigure.Length > 0 And _
                        xOperator.Length > 0 And _
                         xGrenzwert.Length > 0 Then

                        .Add(.Count.ToString.PadLeft(3, CChar("0")), New EVLAREL_KeyFigure.keyfigureFilterObject(xKeyFigure, xBezugsjahrEnddatum, xOperator, xGrenzwert))
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Asks the module to fill the farm key list for the encoded rules. The UND radio button's
    ''' state is passed as the flag for joining the rules, so AND applies only when UND is checked.
    ''' </summary>
    Private Sub Aktion_Auswahlregel_Anwenden(ByRef ySL_KeyfigureFilterObjects As SortedList(Of String, EVLAREL_KeyFigure.keyfigureFilterObject), ByRef ySL_FarmKeys As SortedList(Of String, String))
        Try
            EVLAREL_ModuleObject.Get_Farmkeys_byFilterKriteria(ySL_KeyfigureFilterObjects, ySL_FarmKeys, RadioButton_Gruppe_Auswahlregel_UND.Checked)
        Catch ex As Exception
            ' Rethrows instead of showing a message, so the apply handler's Catch reports the
            ' error and skips reloading the grid.
            Throw
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Hides the threshold box that belongs to the changed operator box whenever a quartile
    ''' operator is chosen and shows it for any other operator. The box is found by comparing
    ''' control names.
    ''' </summary>
    Private Sub Eventhandler_ComboBox_Auswahlregel_Operator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            If TypeOf sender Is ComboBox Then
                Dim xsender As ComboBox = CType(sender, ComboBox)
                Dim xTextBox As TextBox = Nothing
                Select Case xsender.Name
                    Case ComboBox_Auswahlregel_1_Operator.Name
                        xTextBox = TextBox_Auswahlregel_1_Grenzwert
                    Case ComboBox_Auswahlregel_2_Operator.Name
                        xTextBox = TextBox_Auswahlregel_2_Grenzwert
                    Case ComboBox_Auswahlregel_3_Operator.Name
                        xTextBox = TextBox_Auswahlregel_3_Grenzwert
                    Case Else
                        ' A sender that is not one of the three operator boxes leaves every
                        ' threshold box unchanged.
                        Exit Sub
                End Select
                ' For either quartile operator the threshold box is hidden, but any text already
                ' entered stays in it. That text is still read by the encoder and shown in the
                ' summary, because both check the threshold length before the operator.
                If xsender.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_OberesQuartil Then
                    xTextBox.Visible = False
                Else
                    If xsender.Text = EVLAREL_KeyFigure.keyfigureFilter.vOperator_UnteresQuartil Then
                        xTextBox.Visible = False
                    Else
                        xTextBox.Visible = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
End Class
