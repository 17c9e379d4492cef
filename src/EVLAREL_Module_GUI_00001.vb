' Drives a Windows Forms dialog that loads an XML file chosen by the user into a DataSet, lists
' its tables, clients, groups and years, and saves the tables through the module's MDB connection.
' Load wires the handlers and calls Aktion_XmlFile_Import. That method reads the file, checks its
' root element, fills the combo boxes through Aktion_Read_DS_Farms_Groups_Years and ends with
' Aktion_CheckImportRegel. Three sets of client fields hold the program's current client, the
' client picked from the file and the effective choice; the setters push values into the effective
' set and its result text boxes according to the radio buttons. The start button runs
' Aktion_CheckImportRegel again before Aktion_ImportFarm saves each registered table.
Imports System.Collections.Generic
Imports System.Windows.Forms

''' <summary>
''' Receives the module object in its constructor and reads every data connection, the current user,
''' the current client and the table definitions through it.
''' </summary>
Public Class EVLAREL_Module_GUI_00001

    ''' <summary>
    ''' Detaches the exit button handler that Load attached, so the disposed form's button no longer
    ''' calls into it.
    ''' </summary>
    Private Sub EVLAREL_Module_GUI_00001_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Const F_NAME As String = "EVLAREL_Module_GUI_00001_Disposed"

        Try
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the initial control state, attaches the handlers and then loads a file at once, so the
    ''' file dialog opens as soon as the form loads.
    ''' </summary>
    Private Sub EVLAREL_Module_GUI_00001_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Const F_NAME As String = "EVLAREL_Module_GUI_00001_Load"

        Try

            ' Removing before the AddHandler further down keeps the exit button at a single
            ' subscription.
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            ' Setting Checked raises the CheckedChanged handler bound with Handles, which shows
            ' Panel_ImportRegel; disabling the box stops the user from switching the rule panel
            ' off.
            CheckBox_Importregel.Checked = True
            CheckBox_Importregel.Enabled = False
            Panel_ImportRegel.Visible = True
            AddHandler ToolStripButton_XMLDateineuladen.Click, AddressOf Eventhandler_ToolStripButton_DateiNeuLaden_Click


            ToolStripButton_Datenvorschau.Checked = False
            TableLayoutPanel_Vorschau.Visible = False
            DataGridView_Vorschau.Columns.Clear()
            AddHandler ToolStripButton_Datenvorschau.Click, AddressOf Eventhandler_ToolStripButton_Datenvorschau_Click

            Button_ImportStarten.Enabled = False
            AddHandler Button_ImportStarten.Click, AddressOf Eventhandler_Button_ImportStarten_Click

            ComboBox_KompletterInhalt_AusgewaehlterMandant.Visible = False
            ' The content-selection combo boxes stay hidden until their check boxes are ticked.
            ComboBox_KompletterInhalt_AusgewaehltesJahr.Visible = False

            ' With CheckOnClick off, the direct call below sees Checked as False and runs the
            ' collapsing branch: detail panels and tool strips are hidden, radio defaults are set,
            ' and Panel_ImportRegel is hidden again although it was shown above. CheckOnClick is
            ' switched on afterwards so later clicks toggle Checked before the Click handler reads
            ' it.
            ToolStripButton_Importdetails.Checked = False
            ToolStripButton_Importdetails.CheckOnClick = False
            Call Eventhandler_ToolStripButton_Importdetails_Click(Nothing, Nothing)
            ToolStripButton_Importdetails.CheckOnClick = True
            AddHandler ToolStripButton_Importdetails.Click, AddressOf Eventhandler_ToolStripButton_Importdetails_Click

            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            ' Validating runs when focus leaves the year text box; setting e.Cancel there keeps
            ' focus in the box.
            AddHandler TextBox_regel_jahr_auswahl.Validating, AddressOf Eventhandler_TextBox_regel_jahr_auswahl_Validating

            ' All five rule radio buttons share one handler, which ignores the event raised for
            ' the button being unchecked.
            AddHandler RadioButton_regel_mandant_aktuell.CheckedChanged, AddressOf Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged
            AddHandler RadioButton_regel_mandant_importdatei.CheckedChanged, AddressOf Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged
            AddHandler RadioButton_regel_jahr_aktuell.CheckedChanged, AddressOf Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged
            AddHandler RadioButton_regel_jahr_importdatei.CheckedChanged, AddressOf Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged
            AddHandler RadioButton_regel_jahr_auswahl.CheckedChanged, AddressOf Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged

            ' CheckedChanged fires only on a real change, so clearing the two buttons first makes
            ' checking them below run SetGUI_RadioButton even if they were already checked.
            RadioButton_regel_mandant_importdatei.Checked = False
            RadioButton_regel_jahr_importdatei.Checked = False

            RadioButton_regel_mandant_importdatei.Checked = True
            RadioButton_regel_jahr_importdatei.Checked = True

            ' Shows the program's client and year in the rule fields; the constructor has already
            ' filled the Programm fields from the module object.
            Call Aktion_LoadGUI_Importregel_Start()

            ' Importdatei laden
            Call Aktion_XmlFile_Import(String.Empty, String.Empty, Nothing, String.Empty)

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel tells the caller of ShowDialog that nothing was confirmed.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Drops the grid's binding to a table of the current DataSet before Aktion_XmlFile_Import
    ''' replaces that DataSet; the empty path makes the import open the file dialog again.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_DateiNeuLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_ToolStripButton_DateiNeuLaden_Click"

        Try

            DataGridView_Vorschau.DataSource = Nothing
            Call Aktion_XmlFile_Import(String.Empty, String.Empty, Nothing, String.Empty)

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the text boxes of the "current client" and "current year" options from the Programm
    ''' fields. The name is appended in brackets only when present, so number 1001 with name Hof
    ''' gives "1001 (Hof)"; the year box stays unchanged while no start date is known
    ''' (Date.MinValue).
    ''' </summary>
    Private Sub Aktion_LoadGUI_Importregel_Start()

        Const F_NAME As String = "Aktion_LoadGUI_Importregel_Start"

        Try

            TextBox_regel_mandant_aktuell.Text = GetMandant_Programm_Nummer
            If GetMandant_Programm_Name.Length > 0 Then
                TextBox_regel_mandant_aktuell.Text &= " (" & GetMandant_Programm_Name & ")"
            End If

            If GetMandant_Programm_BilanzjahrStartDatum > Date.MinValue Then
                TextBox_regel_jahr_aktuell.Text = GetMandant_Programm_BilanzjahrStartDatum.Year.ToString()
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try


    End Sub

#Region "Variablen auslesen"

    ''' <summary>
    ''' Module object handed to the constructor; all connections, table definitions, the current
    ''' user and the current client are read through it.
    ''' </summary>
    Private xEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module
    Private xFilterText As String = String.Empty
    ''' <summary>
    ''' Replaced by a new DataSet on every load, so a reference taken through GetDataSet before a
    ''' reload still points at the old data.
    ''' </summary>
    Private xDataSet As DataSet = New DataSet
    ''' <summary>
    ''' Table names of the loaded DataSet, each registered with True at load; Aktion_ImportFarm
    ''' saves the tables whose flag is True.
    ''' </summary>
    Private xSL_DataTableNames As SortedList(Of String, Boolean) = New SortedList(Of String, Boolean)
    ''' <summary>
    ''' Client keys, group ids and year strings found in the loaded file, filled by
    ''' Aktion_Read_DS_Farms_Groups_Years, which stores True as every value.
    ''' </summary>
    Private xSL_Farms As SortedList(Of String, Boolean) = New SortedList(Of String, Boolean)
    Private xSL_groups As SortedList(Of String, Boolean) = New SortedList(Of String, Boolean)
    Private xSL_years As SortedList(Of String, Boolean) = New SortedList(Of String, Boolean)

    ''' <summary>
    ''' Number, name and start date of the program's current client, set from the module object in
    ''' the constructor.
    ''' </summary>
    Private xMandant_Programm_Nummer As String = String.Empty
    Private xMandant_Programm_Name As String = String.Empty
    Private xMandant_Programm_BilanzjahrStartDatum As Date = Date.MinValue

    ''' <summary>
    ''' Client and year picked from the loaded file through the two Importdatei combo boxes.
    ''' </summary>
    Private xMandant_Importdatei_Nummer As String = String.Empty
    Private xMandant_Importdatei_Name As String = String.Empty
    Private xMandant_Importdatei_BilanzjahrStartDatum As Date = Date.MinValue

    ''' <summary>
    ''' Effective client and year the rule resolves to; their setters mirror them into the result
    ''' text boxes.
    ''' </summary>
    Private xMandant_Auswahl_Nummer As String = String.Empty
    Private xMandant_Auswahl_Name As String = String.Empty
    Private xMandant_Auswahl_BilanzjahrStartDatum As Date = Date.MinValue

    Friend ReadOnly Property EVLAREL_ModuleObject() As EVLAREL_Module.EVLAREL_Module
        Get
            Return xEVLAREL_ModuleObject
        End Get
    End Property
    Friend ReadOnly Property GetFilterText() As String
        Get
            Return Me.xFilterText
        End Get
    End Property
    Friend ReadOnly Property GetDataSet() As DataSet
        Get
            Return Me.xDataSet
        End Get
    End Property
    Friend ReadOnly Property GetSortedList_Farms() As SortedList(Of String, Boolean)
        Get
            Return Me.xSL_Farms
        End Get
    End Property
    Friend ReadOnly Property GetSortedList_Groups() As SortedList(Of String, Boolean)
        Get
            Return Me.xSL_groups
        End Get
    End Property
    Friend ReadOnly Property GetSortedList_Years() As SortedList(Of String, Boolean)
        Get
            Return Me.xSL_years
        End Get
    End Property

    Friend ReadOnly Property GetSortedList_DataTableNames() As SortedList(Of String, Boolean)
        Get
            Return Me.xSL_DataTableNames
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Programm_Nummer() As String
        Get
            Return xMandant_Programm_Nummer
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Programm_Name() As String
        Get
            Return xMandant_Programm_Name
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Programm_BilanzjahrStartDatum() As Date
        Get
            Return xMandant_Programm_BilanzjahrStartDatum
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Importdatei_Nummer() As String
        Get
            Return xMandant_Importdatei_Nummer
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Importdatei_Name() As String
        Get
            Return xMandant_Importdatei_Name
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Importdatei_BilanzjahrStartDatum() As Date
        Get
            Return xMandant_Importdatei_BilanzjahrStartDatum
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Auswahl_Nummer() As String
        Get
            Return xMandant_Auswahl_Nummer
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Auswahl_Name() As String
        Get
            Return xMandant_Auswahl_Name
        End Get
    End Property

    Friend ReadOnly Property GetMandant_Auswahl_BilanzjahrStartDatum() As Date
        Get
            Return xMandant_Auswahl_BilanzjahrStartDatum
        End Get
    End Property

    ''' <summary>
    ''' Stores the program client number; a non-empty value also becomes the effective number while
    ''' the "current client" option is checked. An empty value is stored but does not clear the
    ''' effective number.
    ''' </summary>
    Friend WriteOnly Property SetMandant_Programm_Nummer() As String
        Set(ByVal value As String)
            xMandant_Programm_Nummer = value
            If value.Length <> 0 Then
                If RadioButton_regel_mandant_aktuell.Checked = True Then SetMandant_Auswahl_Nummer = value
            End If
        End Set
    End Property

    Friend WriteOnly Property SetMandant_Programm_Name() As String
        Set(ByVal value As String)
            xMandant_Programm_Name = value
        End Set
    End Property

    ''' <summary>
    ''' A real date (not Date.MinValue) is forwarded as the effective start date only while
    ''' RadioButton_regel_mandant_aktuell is checked. Aktion_CheckImportRegel later sets the
    ''' effective date again from the year options.
    ''' </summary>
    Friend WriteOnly Property SetMandant_Programm_BilanzjahrStartDatum() As Date
        Set(ByVal value As Date)
            xMandant_Programm_BilanzjahrStartDatum = value
            If value <> Date.MinValue Then
                If RadioButton_regel_mandant_aktuell.Checked = True Then SetMandant_Auswahl_BilanzjahrStartDatum = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the program number: non-empty values go to the effective number while the
    ''' "client from file" option is checked.
    ''' </summary>
    Friend WriteOnly Property SetMandant_Importdatei_Nummer() As String
        Set(ByVal value As String)
            xMandant_Importdatei_Nummer = value
            If value.Length <> 0 Then
                If RadioButton_regel_mandant_importdatei.Checked = True Then SetMandant_Auswahl_Nummer = value
            End If
        End Set
    End Property

    Friend WriteOnly Property SetMandant_Importdatei_Name() As String
        Set(ByVal value As String)
            xMandant_Importdatei_Name = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards a real date to the effective start date while RadioButton_regel_mandant_importdatei
    ''' is checked; Date.MinValue is stored without forwarding.
    ''' </summary>
    Friend WriteOnly Property SetMandant_Importdatei_BilanzjahrStartDatum() As Date
        Set(ByVal value As Date)
            xMandant_Importdatei_BilanzjahrStartDatum = value
            If value <> Date.MinValue Then
                If RadioButton_regel_mandant_importdatei.Checked = True Then SetMandant_Auswahl_BilanzjahrStartDatum = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' An empty number shows "-" in the result box, so the box is not left blank.
    ''' </summary>
    Friend WriteOnly Property SetMandant_Auswahl_Nummer() As String
        Set(ByVal value As String)
            xMandant_Auswahl_Nummer = value
            If value.Length = 0 Then
                TextBox_importergebnis_mandant.Text = "-"
            Else
                TextBox_importergebnis_mandant.Text = value
            End If
        End Set
    End Property

    Friend WriteOnly Property SetMandant_Auswahl_Name() As String
        Set(ByVal value As String)
            xMandant_Auswahl_Name = value
        End Set
    End Property

    ''' <summary>
    ''' Only the year is shown: 31.12.2016 displays as 2016, and Date.MinValue, meaning no date,
    ''' shows "-".
    ''' </summary>
    Friend WriteOnly Property SetMandant_Auswahl_BilanzjahrStartDatum() As Date
        Set(ByVal value As Date)
            xMandant_Auswahl_BilanzjahrStartDatum = value
            If value = Date.MinValue Then
                TextBox_importergebnis_jahr.Text = "-"
            Else
                TextBox_importergebnis_jahr.Text = value.Year.ToString()
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Takes the module object and, when it has a current client, copies that client's key, its
    ''' name and the date from GetBilanzZeitraum_EndDatum(-1) into the Programm fields. Without a
    ''' module object or a current client the Programm fields keep their empty defaults, which later
    ''' makes the "current" options invalid in Aktion_CheckImportRegel.
    ''' </summary>
    Friend Sub New(ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module)
        InitializeComponent()

        Const F_NAME As String = "EVLAREL_Module_GUI_00001.new"

        Try
            xEVLAREL_ModuleObject = yEVLAREL_ModuleObject
            If Me.EVLAREL_ModuleObject IsNot Nothing Then
                If Me.EVLAREL_ModuleObject.GetCurrentFarm Is Nothing Then
                Else
                    ' These setters run before Load sets any radio button, so forwarding to the
                    ' effective fields depends on the radio state the form starts with.
                    SetMandant_Programm_Nummer = Me.EVLAREL_ModuleObject.GetCurrentFarmKey
                    SetMandant_Programm_Name = Me.EVLAREL_ModuleObject.GetCurrentFarm.GetBezeichnung
                    SetMandant_Programm_BilanzjahrStartDatum = Me.EVLAREL_ModuleObject.GetCurrentFarm.GetBilanzZeitraum_EndDatum(-1)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Reads an XML file into a fresh DataSet and rebuilds the lists and combo boxes from it. An
    ''' empty path opens a file dialog. A cancelled dialog, an unavailable XML connection or a
    ''' foreign root element stop the method after part of the old data has already been cleared.
    ''' Filter entries make it create those tables in advance and read with IgnoreSchema. Errors are
    ''' shown in a message box and are not rethrown.
    ''' </summary>
    Friend Function Aktion_XmlFile_Import(ByVal yDefaultWorkingPath As String, _
                                          ByVal yDefaultXmlFilePathAndName As String, _
                                          ByVal ySL_DataTableFilter As SortedList(Of String, String), _
                                          Optional ByVal yFileEncryption As String = "") As Boolean

        ' The result starts as False, since Nothing converts to False for a Boolean.
        Aktion_XmlFile_Import = Nothing

        Const F_NAME As String = "Aktion_XmlFile_Import"

        Try

            ' The clearing happens before any check, so a failed or cancelled load leaves the
            ' table list, the preview columns and the path box empty, while the combo boxes and
            ' the farm, group and year lists keep their earlier entries.
            xDataSet = New DataSet
            Me.GetSortedList_DataTableNames.Clear()
            CheckedListBox_DataTables.Items.Clear()
            DataGridView_Vorschau.Columns.Clear()
            TextBox_XML_FileAndPath.Clear()

            ToolStripStatusLabel_DataSetName.Text = "-"

            If False = Me.EVLAREL_ModuleObject.GetDataConnection_XML_IsAvailable Then
                MsgBox("Die XML-Verbindung steht nicht zur Verfügung! Abbruch.", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Function
            End If

            ' Both callers in this class pass an empty path, so for them the dialog is shown.
            If yDefaultXmlFilePathAndName.Length = 0 Then

                ' Leaving the Using block through GoTo Ende still disposes the dialog.
                Using xOpenFileDialog As OpenFileDialog = New OpenFileDialog
                With xOpenFileDialog
                    .Multiselect = False
                    .CheckFileExists = True
                    .CheckPathExists = True
                    .DefaultExt = "britelor"
                    .Filter = "BZA Biogas (*.britelor)|*.britelor"
                    .InitialDirectory = yDefaultWorkingPath
                    .ReadOnlyChecked = True
                    .ShowReadOnly = True
                End With

                If System.Windows.Forms.DialogResult.OK = xOpenFileDialog.ShowDialog() Then
                    ' Length is converted to Boolean, so any non-zero length counts as a chosen
                    ' file.
                    If xOpenFileDialog.FileName.Length Then
                        yDefaultXmlFilePathAndName = xOpenFileDialog.FileName
                    Else
                        GoTo Ende
                    End If
                Else
                    GoTo Ende
                End If

                End Using

            End If


            ' With no filter, which both callers here pass as Nothing, the read infers the tables
            ' from the XML itself. With filter entries, only the tables that have a definition are
            ' created in advance and IgnoreSchema is used, so ADO.NET reads the file's data into
            ' that existing table layout.
            Dim xLoadTables_Filter As Boolean = False
            Dim xMode As System.Data.XmlReadMode = Data.XmlReadMode.InferSchema

            If Not ySL_DataTableFilter Is Nothing Then
                If ySL_DataTableFilter.Count > 0 Then
                    xLoadTables_Filter = True

                    Dim xTableName As String
                    For Each xTableName In ySL_DataTableFilter.Keys

                        ' Filter keys without a table definition are skipped without notice.
                        If Me.EVLAREL_ModuleObject.GetDataTableDefinition.ContainsKey(xTableName) Then
                            EVLAREL_Data.functions.Add_DataTable(Me.EVLAREL_ModuleObject.GetDataTableDefinition, xTableName, Me.GetDataSet, True, True, True)
                        End If

                    Next

                End If
            End If

            If xLoadTables_Filter Then
                xMode = Data.XmlReadMode.IgnoreSchema
            Else
                xMode = Data.XmlReadMode.InferSchema
            End If

            TextBox_XML_FileAndPath.Text = yDefaultXmlFilePathAndName
            ' Loads into the DataSet created above; the read mode and the optional encryption
            ' string are passed on to the XML connection.
            Me.EVLAREL_ModuleObject.GetDataConnection_XML.Load_XML_File(Me.GetDataSet, yDefaultXmlFilePathAndName, yFileEncryption, xMode)

            ' The root element, which becomes DataSetName, must equal the module's data set key or
            ' the literal LfLBJA; anything else aborts before the combo boxes and the table list
            ' are rebuilt.
            If Not Me.GetDataSet.DataSetName = Me.EVLAREL_ModuleObject.GetApplication_DataSetKey And Not Me.GetDataSet.DataSetName = "LfLBJA" Then
                MsgBox("Die zu importierende Datei " & vbCrLf & _
                       "'" & yDefaultXmlFilePathAndName & "'" & vbCrLf & _
                       " scheint keine offizielle '" & Me.EVLAREL_ModuleObject.GetApplicationName_Title & "'-Datei zu sein." & vbCrLf & vbCrLf & _
                       "Gefordertes XML-Rootelement: " & Me.EVLAREL_ModuleObject.GetApplication_DataSetKey & vbCrLf & _
                       ", erkanntes XML-Rootelement: " & Me.GetDataSet.DataSetName & vbCrLf & vbCrLf & _
                       "Der Import wird daher abgebrochen.", _
                       MsgBoxStyle.Exclamation, "Hinweis")
                Exit Function
            Else
                ' The accepted root is shown in the status bar, for example "XML-Rootelement:
                ' <LfLBJA>".
                ToolStripStatusLabel_DataSetName.Text = "XML-Rootelement: <" & Me.GetDataSet.DataSetName & ">"
            End If


            ' Detached while the combo boxes are emptied and refilled, so clearing and adding
            ' items cannot push half-built values into the Importdatei fields; they are attached
            ' again before index 0 is selected.
            RemoveHandler ComboBox_Regel_Mandant_Importdatei.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Regel_Mandant_Importdatei_SelectedIndexChanged
            RemoveHandler ComboBox_Regel_Jahr_Importdatei.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Regel_Jahr_Importdatei_SelectedIndexChanged

            ' Receives, by reference, how many client rows the user's restriction rejected.
            Dim xAnzahl_Forbidden_Farms As Integer = 0

            ' Without a logged-in user the restriction is empty, so every client in the file is
            ' accepted.
            If Me.EVLAREL_ModuleObject.GetCurrentUser Is Nothing Then
                Aktion_Read_DS_Farms_Groups_Years(Me.GetDataSet, Me.GetSortedList_Farms, Me.GetSortedList_Groups, Me.GetSortedList_Years, _
                                                  String.Empty, xAnzahl_Forbidden_Farms)
            Else
                Aktion_Read_DS_Farms_Groups_Years(Me.GetDataSet, Me.GetSortedList_Farms, Me.GetSortedList_Groups, Me.GetSortedList_Years, _
                                                  Me.EVLAREL_ModuleObject.GetCurrentUser.GetMandantenEinschraenkung, xAnzahl_Forbidden_Farms)
            End If

            ' For example, 5 tables, 2 clients, 1 group and 3 years give "Hinweis: Die Datei
            ' enthält 5 Tabellen mit Daten zu 2 Mandant(en), zu 1 Gruppe(n) und zu 3
            ' Abrechnungsjahr(e)!".
            Label_Hinweis_Inhalt.Text = "Hinweis: Die Datei enthält " & Me.GetDataSet.Tables.Count.ToString() & " Tabellen mit Daten zu " & Me.GetSortedList_Farms.Count.ToString() & " Mandant(en), zu " & Me.GetSortedList_Groups.Count.ToString() & " Gruppe(n) und zu " & Me.GetSortedList_Years.Count.ToString() & " Abrechnungsjahr(e)!"

            ComboBox_Regel_Mandant_Importdatei.Items.Clear()
            ComboBox_Regel_Jahr_Importdatei.Items.Clear()

            ComboBox_KompletterInhalt_AusgewaehlterMandant.Items.Clear()
            ComboBox_KompletterInhalt_AusgewaehltesJahr.Items.Clear()

            Dim xKey As String

            ' The client combo boxes list the farm keys first and then the group ids, each in the
            ' sorted order of its list. Farms 1001 and 1002 with group 7 give 1001, 1002, 7, so
            ' index 0 is a farm unless the file has none.
            For Each xKey In Me.GetSortedList_Farms.Keys
                ComboBox_Regel_Mandant_Importdatei.Items.Add(xKey)
                ComboBox_KompletterInhalt_AusgewaehlterMandant.Items.Add(xKey)
            Next

            For Each xKey In Me.GetSortedList_Groups.Keys
                ComboBox_Regel_Mandant_Importdatei.Items.Add(xKey)
                ComboBox_KompletterInhalt_AusgewaehlterMandant.Items.Add(xKey)
            Next

            ' For four-digit years the string order matches the calendar order, so index 0,
            ' selected below, is the earliest year.
            For Each xKey In Me.GetSortedList_Years.Keys
                ComboBox_Regel_Jahr_Importdatei.Items.Add(xKey)
                ComboBox_KompletterInhalt_AusgewaehltesJahr.Items.Add(xKey)
            Next

            AddHandler ComboBox_Regel_Mandant_Importdatei.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Regel_Mandant_Importdatei_SelectedIndexChanged
            AddHandler ComboBox_Regel_Jahr_Importdatei.SelectedIndexChanged, AddressOf Eventhandler_ComboBox_Regel_Jahr_Importdatei_SelectedIndexChanged

            ' Selecting index 0 raises SelectedIndexChanged and sets the Importdatei number. When
            ' the client list is empty, no event fires and the Importdatei number is cleared here.
            ' When the year list is empty, the Importdatei year is left as it was.
            If Me.ComboBox_Regel_Mandant_Importdatei.Items.Count > 0 Then ComboBox_Regel_Mandant_Importdatei.SelectedIndex = 0 Else SetMandant_Importdatei_Nummer = String.Empty
            If Me.ComboBox_Regel_Jahr_Importdatei.Items.Count > 0 Then ComboBox_Regel_Jahr_Importdatei.SelectedIndex = 0

            Me.ComboBox_Regel_Mandant_Importdatei.Enabled = True
            Me.ComboBox_Regel_Jahr_Importdatei.Enabled = True
            Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.Enabled = True
            Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.Enabled = True

            ' DropDownList stops free typing, so the selection handlers only see listed keys; the
            ' year handler relies on that for its CInt.
            Me.ComboBox_Regel_Mandant_Importdatei.DropDownStyle = ComboBoxStyle.DropDownList
            Me.ComboBox_Regel_Jahr_Importdatei.DropDownStyle = ComboBoxStyle.DropDownList
            Me.ComboBox_KompletterInhalt_AusgewaehlterMandant.DropDownStyle = ComboBoxStyle.DropDownList
            Me.ComboBox_KompletterInhalt_AusgewaehltesJahr.DropDownStyle = ComboBoxStyle.DropDownList


            ' Each table appears unchecked as "name (rows)", for example "mandant (3)", and its
            ' name is registered with True for Aktion_ImportFarm.
            For Each xTable As DataTable In Me.GetDataSet.Tables

                Dim xListBoxLastIndex As Long = CheckedListBox_DataTables.Items.Add(xTable.TableName & " (" & xTable.Rows.Count.ToString() & ")", False)
                Me.GetSortedList_DataTableNames.Add(xTable.TableName, True)

            Next

            MsgBox("DataTableFilter noch beachten")

            ' Selecting the first entry raises SelectedIndexChanged, which binds that table to the
            ' preview grid.
            If CheckedListBox_DataTables.Items.Count > 0 Then CheckedListBox_DataTables.SelectedIndex = 0

            ' Evaluates the rule again with the newly selected file client and year, and enables
            ' or disables the start button.
            Call Aktion_CheckImportRegel()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

Ende:
    End Function
    ''' <summary>
    ''' Binds the table selected in the list to the read-only preview grid. The table name is
    ''' recovered by cutting the text at " (", so "mandant (3)" yields "mandant"; an item without "
    ''' (" makes Substring throw and ends in the message box.
    ''' </summary>
    Private Sub Eventhandler_CheckedListBox_DataTables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox_DataTables.SelectedIndexChanged

        Const F_NAME As String = "Eventhandler_CheckedListBox_DataTables_SelectedIndexChanged"

        Try

            With DataGridView_Vorschau
                ' Old columns are removed first so the columns of the previously shown table do
                ' not remain beside the new ones.
                .Columns.Clear()
                .Enabled = True
                .ScrollBars = Windows.Forms.ScrollBars.Both
            End With

            If TypeOf sender Is CheckedListBox Then

                Dim xItem As CheckedListBox = CType(sender, CheckedListBox)

                If Not xItem.SelectedItem Is Nothing Then

                    Dim xSelectedItem As String = xItem.SelectedItem.ToString()
                    xSelectedItem = xSelectedItem.Substring(0, xSelectedItem.IndexOf(" ("))

                    If Me.GetDataSet.Tables.Contains(xSelectedItem) Then

                        Dim xDt As DataTable = Me.GetDataSet.Tables(xSelectedItem)

                        With DataGridView_Vorschau
                            .DataSource = xDt
                        End With

                    End If

                End If

            End If

            ' Applied whether or not a table was bound, so the grid stays read-only in every case.
            With DataGridView_Vorschau
                .ReadOnly = True
                .Enabled = True
                .RowHeadersVisible = False
            End With

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Collects distinct client keys and years from table "mandant" (columns idfarm and
    ''' bilanzjahrstartdatum) and distinct group ids from table "gruppe" (column id) into the three
    ''' given lists, which are cleared first. Missing tables, missing columns and null cells add
    ''' nothing. With a non-empty restriction each client key is tested by Check_MandantenNr;
    ''' rejected rows are counted once per row and left out.
    ''' </summary>
    Private Shared Sub Aktion_Read_DS_Farms_Groups_Years(ByRef yDS As DataSet, _
                                                         ByRef ySL_Farms As SortedList(Of String, Boolean), _
                                                         ByRef ySL_Groups As SortedList(Of String, Boolean), _
                                                         ByRef ySL_years As SortedList(Of String, Boolean), _
                                                         Optional ByVal yMandantenEinschraenkung As String = "", _
                                                         Optional ByRef yAnzahl_Forbidden_Farms As Integer = 0)

        Const F_NAME As String = "Aktion_Read_DS_Farms_Groups_Years"

        Try

            ' A null DataSet returns before the lists are cleared, so they keep their previous
            ' contents.
            If yDS Is Nothing Then
                MsgBox("Leeres DS erhalten. Abbruch!", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If

            ' The rejected-client counter starts again at zero on each call.
            yAnzahl_Forbidden_Farms = 0
            ySL_Farms.Clear()
            ySL_Groups.Clear()
            ySL_years.Clear()

            Dim xTableName As String = "mandant"
            Dim xColumnName As String = String.Empty

            If yDS.Tables.Contains(xTableName) Then
                Dim dr As DataRow

                For Each dr In yDS.Tables(xTableName).Rows

                    xColumnName = "idfarm"
                    If yDS.Tables(xTableName).Columns.Contains(xColumnName) Then
                        If Not dr.IsNull(xColumnName) Then
                            Dim xKey As String = String.Empty
                            xKey = dr(xColumnName).ToString()

                            If yMandantenEinschraenkung.Length = 0 Then
                                If Not ySL_Farms.ContainsKey(xKey) Then
                                    ySL_Farms.Add(xKey, True)
                                End If
                            Else

                                If EVLAREL_Data.functions.Check_MandantenNr(xKey, yMandantenEinschraenkung, True) = False Then
                                    yAnzahl_Forbidden_Farms += 1
                                Else
                                    If Not ySL_Farms.ContainsKey(xKey) Then
                                        ySL_Farms.Add(xKey, True)
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Years are taken from every row with a parsable start date, including rows
                    ' whose client the restriction rejected; a start date parsed as 01.07.2016
                    ' adds the key "2016" once.
                    xColumnName = "bilanzjahrstartdatum"
                    If yDS.Tables(xTableName).Columns.Contains(xColumnName) Then
                        If Not dr.IsNull(xColumnName) Then
                            Dim xStartDatum As Date
                            If EVLAREL_Data.Parser.String_To_Date(dr(xColumnName).ToString(), xStartDatum) Then
                                If Not (ySL_years.ContainsKey(xStartDatum.Year.ToString())) Then
                                    Call ySL_years.Add(xStartDatum.Year.ToString(), True)
                                End If
                            End If
                        End If
                    End If

                Next
            End If

            ' Groups get no restriction check; every non-null id is listed once.
            xTableName = "gruppe"
            xColumnName = "id"

            If yDS.Tables.Contains(xTableName) Then
                Dim dr As DataRow

                For Each dr In yDS.Tables(xTableName).Rows

                    If yDS.Tables(xTableName).Columns.Contains(xColumnName) Then
                        If Not dr.IsNull(xColumnName) Then
                            Dim xKey As String = String.Empty
                            xKey = dr(xColumnName).ToString()

                            If Not (ySL_Groups.ContainsKey(xKey)) Then
                                Call ySL_Groups.Add(xKey, True)
                            End If
                        End If
                    End If

                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Maps a rule option's checked state to a field colour: light green for the chosen source,
    ''' white otherwise.
    ''' </summary>
    Private Shared Function SetGUI_RadioButton_GetBackColor(ByVal ychecked As Boolean) As System.Drawing.Color

        Const F_NAME As String = "SetGUI_RadioButton_GetBackColor"

        Try
            If ychecked Then
                Return Drawing.Color.LightGreen
            Else
                Return Drawing.Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Function

    ''' <summary>
    ''' Colours each rule source field by its radio button and enables the free year box only while
    ''' "year from input" is chosen. It then checks the rule again so the start button follows the
    ''' new choice.
    ''' </summary>
    Private Sub SetGUI_RadioButton()

        Const F_NAME As String = "SetGUI_RadioButton"

        Try
            TextBox_regel_mandant_aktuell.BackColor = SetGUI_RadioButton_GetBackColor(RadioButton_regel_mandant_aktuell.Checked)
            ComboBox_Regel_Mandant_Importdatei.BackColor = SetGUI_RadioButton_GetBackColor(RadioButton_regel_mandant_importdatei.Checked)

            TextBox_regel_jahr_aktuell.BackColor = SetGUI_RadioButton_GetBackColor(RadioButton_regel_jahr_aktuell.Checked)
            ComboBox_Regel_Jahr_Importdatei.BackColor = SetGUI_RadioButton_GetBackColor(RadioButton_regel_jahr_importdatei.Checked)
            TextBox_regel_jahr_auswahl.BackColor = SetGUI_RadioButton_GetBackColor(RadioButton_regel_jahr_auswahl.Checked)
            TextBox_regel_jahr_auswahl.Enabled = RadioButton_regel_jahr_auswahl.Checked

            Call Aktion_CheckImportRegel()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Empties whichever TextBox raised the event; other sender types are ignored.
    ''' </summary>
    Private Sub Eventhandler_TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Const F_NAME As String = "Eventhandler_TextBox_GotFocus"

        Try
            If TypeOf sender Is TextBox Then DirectCast(sender, TextBox).Clear()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the free year entry when focus leaves the box. Empty text is accepted and means no
    ''' year. A whole number from 1991 to 2099 is normalised, so " 2017" becomes "2017" and the date
    ''' 31.12.2017. Anything else shows a message and cancels, keeping focus in the box.
    ''' </summary>
    Private Sub Eventhandler_TextBox_regel_jahr_auswahl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Const F_NAME As String = "Eventhandler_TextBox_regel_jahr_auswahl_Validating"

        Try
            Dim xDate As Date = Date.MinValue

            If TextBox_regel_jahr_auswahl.Text.Length > 0 Then
                Dim xYear As Integer = 0
                If Integer.TryParse(TextBox_regel_jahr_auswahl.Text, xYear) Then
                    If xYear > 1990 And xYear < 2100 Then
                        TextBox_regel_jahr_auswahl.Text = xYear.ToString()
                        xDate = New Date(xYear, 12, 31)

                        e.Cancel = False
                    Else
                        MsgBox("Bitte geben Sie eine gültige Ganzzahl größer 1990 und kleiner 2100 im Eingabefeld 'Importregel - Abweichendes Jahr' ein!", MsgBoxStyle.Exclamation, "Hinweis")
                        e.Cancel = True
                    End If
                Else
                    MsgBox("Bitte geben Sie eine gültige Ganzzahl größer 1990 im Eingabefeld 'Importregel - Abweichendes Jahr' ein!", MsgBoxStyle.Exclamation, "Hinweis")
                    e.Cancel = True
                End If
            End If

            ' Runs even after a rejected entry, then with Date.MinValue, so the result box shows
            ' "-". Aktion_CheckImportRegel afterwards overwrites the date only when the text is a
            ' valid year.
            If Me.RadioButton_regel_jahr_auswahl.Checked = True Then
                Me.SetMandant_Auswahl_BilanzjahrStartDatum = xDate
                Call Aktion_CheckImportRegel()
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Acts only for the button that became checked, so one switch between two buttons runs
    ''' SetGUI_RadioButton once rather than twice.
    ''' </summary>
    Private Sub Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Const F_NAME As String = "Eventhandler_RadioButton_regel_mandant_aktuell_CheckedChanged"

        Try
            If TypeOf sender Is RadioButton Then
                If DirectCast(sender, RadioButton).Checked Then
                    Call SetGUI_RadioButton()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the rule again right before importing, so Aktion_ImportFarm runs only on a rule that
    ''' is valid at that moment.
    ''' </summary>
    Private Sub Eventhandler_Button_ImportStarten_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Const F_NAME As String = "Eventhandler_Button_ImportStarten_Click"
        Try

            If Me.Aktion_CheckImportRegel Then
                Call Aktion_ImportFarm()
            Else
                MsgBox("Die angegebene Importregel ist nicht gültig. Bitte kontrollieren Sie diese erneut!" & vbCrLf & vbCrLf, MsgBoxStyle.OkOnly, "Importregeln nicht gültig")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Saves each registered table whose flag is True and which has a table definition, with one
    ''' SaveFarm call per table. Each call gets the whole loaded DataSet and the module's current
    ''' SQL parameters. The key, count and append arguments start fresh for every table. An
    ''' exception ends the loop at that table and is shown in a message box.
    ''' </summary>
    Private Sub Aktion_ImportFarm()

        Const F_NAME As String = "Aktion_ImportFarm"

        Try

            Dim xKey As String

            For Each xKey In Me.GetSortedList_DataTableNames.Keys

                If Me.GetSortedList_DataTableNames.Item(xKey) = True Then

                    If Me.EVLAREL_ModuleObject.GetDataTableDefinition.ContainsKey(xKey) Then

                        Dim xLastInsertKey As String = String.Empty
                        Dim xSaveCount As Long = 0
                        Dim xAppend As Boolean = True

                        Me.EVLAREL_ModuleObject.GetDataConnection_MDB.SaveFarm(Me.EVLAREL_ModuleObject.GetDataTableDefinition.Item(xKey), _
                                                                           Me.GetDataSet, _
                                                                           Me.EVLAREL_ModuleObject.GetCurrentSqlParamCollection, _
                                                                           xLastInsertKey, _
                                                                           xSaveCount, _
                                                                           xAppend)
                    End If

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Derives the effective client and year from the selected rule options and enables the start
    ''' button only when both are known, returning that result. An exception leaves the result
    ''' False.
    ''' </summary>
    Private Function Aktion_CheckImportRegel() As Boolean
        Aktion_CheckImportRegel = False

        Const F_NAME As String = "Aktion_CheckImportRegel"

        Try
            Dim xImportRegelIsValid As Boolean = True
            ' The chosen source's number is copied to the effective number even when it is empty;
            ' the result box then shows "-" and the rule is invalid.
            If RadioButton_regel_mandant_aktuell.Checked Then
                If Me.GetMandant_Programm_Nummer.Length = 0 Then
                    xImportRegelIsValid = False
                End If
                Me.SetMandant_Auswahl_Nummer = Me.GetMandant_Programm_Nummer
            ElseIf RadioButton_regel_mandant_importdatei.Checked Then
                If Me.GetMandant_Importdatei_Nummer.Length = 0 Then
                    xImportRegelIsValid = False
                End If
                Me.SetMandant_Auswahl_Nummer = Me.GetMandant_Importdatei_Nummer
            End If

            If RadioButton_regel_jahr_aktuell.Checked Then
                If Me.GetMandant_Programm_BilanzjahrStartDatum = Date.MinValue Then
                    xImportRegelIsValid = False
                End If
                Me.SetMandant_Auswahl_BilanzjahrStartDatum = Me.GetMandant_Programm_BilanzjahrStartDatum
            ElseIf RadioButton_regel_jahr_importdatei.Checked Then
                If Me.GetMandant_Importdatei_BilanzjahrStartDatum = Date.MinValue Then
                    xImportRegelIsValid = False
                End If
                Me.SetMandant_Auswahl_BilanzjahrStartDatum = Me.GetMandant_Importdatei_BilanzjahrStartDatum
            ElseIf RadioButton_regel_jahr_auswahl.Checked Then
                Dim xAuswahlYear As Integer = 0
                If Not Integer.TryParse(TextBox_regel_jahr_auswahl.Text, xAuswahlYear) Then
                    xImportRegelIsValid = False
                Else
                    ' Same bounds as the Validating handler: 1991 to 2099 inclusive.
                    If xAuswahlYear <= 1990 Or xAuswahlYear >= 2100 Then
                        xImportRegelIsValid = False
                    Else
                        ' The effective date is the file's start date moved to the typed year:
                        ' file date 31.12.2016 with input 2018 gives AddYears(2), that is
                        ' 31.12.2018. With no file date (Date.MinValue, year 1) the result is 1
                        ' January of the typed year.
                        Me.SetMandant_Auswahl_BilanzjahrStartDatum = Me.xMandant_Importdatei_BilanzjahrStartDatum.AddYears(xAuswahlYear - Me.xMandant_Importdatei_BilanzjahrStartDatum.Year)
                    End If
                End If
            End If

            Button_ImportStarten.Enabled = xImportRegelIsValid

            If xImportRegelIsValid Then
                Aktion_CheckImportRegel = True
            Else
                Aktion_CheckImportRegel = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Function

    ''' <summary>
    ''' Shows the rule panel while the check box is ticked; Load ticks it and then disables it.
    ''' </summary>
    Private Sub Eventhandler_CheckBox_Importregel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Importregel.CheckedChanged

        Const F_NAME As String = "Eventhandler_CheckBox_Importregel_CheckedChanged"

        Try

            Panel_ImportRegel.Visible = CheckBox_Importregel.Checked

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Takes the selected client key from the file as the Importdatei number, which also becomes
    ''' the effective number while "client from file" is chosen. A cleared selection (null item)
    ''' leaves the number unchanged.
    ''' </summary>
    Private Sub Eventhandler_ComboBox_Regel_Mandant_Importdatei_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Const F_NAME As String = "Eventhandler_ComboBox_Regel_Mandant_Importdatei_SelectedIndexChanged"
        Try
            If TypeOf sender Is ComboBox Then
                With DirectCast(sender, ComboBox)
                    If Not .SelectedItem Is Nothing Then
                        SetMandant_Importdatei_Nummer = .SelectedItem.ToString()
                    End If
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' A cleared selection leaves the file year unchanged; CInt relies on the list holding only
    ''' year strings.
    ''' </summary>
    Private Sub Eventhandler_ComboBox_Regel_Jahr_Importdatei_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Const F_NAME As String = "Eventhandler_ComboBox_Regel_Jahr_Importdatei_SelectedIndexChanged"
        Try
            If TypeOf sender Is ComboBox Then
                With DirectCast(sender, ComboBox)
                    If Not .SelectedItem Is Nothing Then
                        ' The chosen year becomes 31 December of that year. For example, "2016"
                        ' becomes 31.12.2016.
                        SetMandant_Importdatei_BilanzjahrStartDatum = New Date(CInt(.SelectedItem.ToString()), 12, 31)
                    End If
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the preview area according to the button's Checked state.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Datenvorschau_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_ToolStripButton_Datenvorschau_Click"

        Try

            TableLayoutPanel_Vorschau.Visible = ToolStripButton_Datenvorschau.Checked

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the content-selection panel only when "complete content: no" is chosen; this handler
    ''' is attached only while the import details are expanded.
    ''' </summary>
    Private Sub Eventhandler_RadioButton_KompletterInhalt_Nein_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_RadioButton_KompletterInhalt_Nein_CheckedChanged"

        Try

            Panel_Inhaltsauswahl.Visible = RadioButton_KompletterInhalt_Nein.Checked

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the rule panel while recoding is chosen. The CheckBox_Importregel handler drives the
    ''' same panel, so whichever fires last decides.
    ''' </summary>
    Private Sub Eventhandler_RadioButton_Umcodieren_Ja_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_RadioButton_Umcodieren_Ja_CheckedChanged"

        Try

            Panel_ImportRegel.Visible = RadioButton_Umcodieren_Ja.Checked

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Expands or collapses the import detail area. Both branches first reset the options to
    ''' "complete content" and "no recoding", with their sub-panels hidden. When expanding, the
    ''' handlers for those options are attached after the reset; when collapsing, they are detached
    ''' before it, so the reset itself does not trigger them. Alternating clicks keep each handler
    ''' at one subscription.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Importdetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_ToolStripButton_Importdetails_Click"

        Try

            If ToolStripButton_Importdetails.Checked Then

                RadioButton_KompletterInhalt_ja.Checked = True
                RadioButton_KompletterInhalt_Nein.Checked = False
                Panel_Inhaltsauswahl.Visible = False

                Panel_KompletterInhalt.Visible = True
                ToolStrip_KompletterInhalt.Visible = True

                RadioButton_Umcodieren_Nein.Checked = True
                RadioButton_Umcodieren_Ja.Checked = False
                Panel_ImportRegel.Visible = False
                Panel_Umcodieren.Visible = True
                ToolStrip_Umcodieren.Visible = True


                AddHandler RadioButton_KompletterInhalt_Nein.CheckedChanged, AddressOf Eventhandler_RadioButton_KompletterInhalt_Nein_CheckedChanged
                AddHandler RadioButton_Umcodieren_Ja.CheckedChanged, AddressOf Eventhandler_RadioButton_Umcodieren_Ja_CheckedChanged

                AddHandler CheckBox_KompletterInhalt_AusgewaehlterMandant.CheckedChanged, AddressOf Eventhandler_CheckBox_KompletterInhalt_AusgewaehlterMandant_CheckedChanged
                AddHandler CheckBox_KompletterInhalt_AusgewaehltesJahr.CheckedChanged, AddressOf Eventhandler_CheckBox_KompletterInhalt_AusgewaehltesJahr_CheckedChanged

            Else

                RemoveHandler RadioButton_KompletterInhalt_Nein.CheckedChanged, AddressOf Eventhandler_RadioButton_KompletterInhalt_Nein_CheckedChanged
                RemoveHandler RadioButton_Umcodieren_Ja.CheckedChanged, AddressOf Eventhandler_RadioButton_Umcodieren_Ja_CheckedChanged

                RemoveHandler CheckBox_KompletterInhalt_AusgewaehlterMandant.CheckedChanged, AddressOf Eventhandler_CheckBox_KompletterInhalt_AusgewaehlterMandant_CheckedChanged
                RemoveHandler CheckBox_KompletterInhalt_AusgewaehltesJahr.CheckedChanged, AddressOf Eventhandler_CheckBox_KompletterInhalt_AusgewaehltesJahr_CheckedChanged


                RadioButton_KompletterInhalt_ja.Checked = True
                RadioButton_KompletterInhalt_Nein.Checked = False
                Panel_Inhaltsauswahl.Visible = False

                Panel_KompletterInhalt.Visible = False
                ToolStrip_KompletterInhalt.Visible = False

                RadioButton_Umcodieren_Nein.Checked = True
                RadioButton_Umcodieren_Ja.Checked = False
                Panel_ImportRegel.Visible = False
                Panel_Umcodieren.Visible = False
                ToolStrip_Umcodieren.Visible = False

            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the client combo box only while the matching check box is ticked.
    ''' </summary>
    Private Sub Eventhandler_CheckBox_KompletterInhalt_AusgewaehlterMandant_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_CheckBox_KompletterInhalt_AusgewaehlterMandant_CheckedChanged"

        Try

            ComboBox_KompletterInhalt_AusgewaehlterMandant.Visible = CheckBox_KompletterInhalt_AusgewaehlterMandant.Checked

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the year combo box only while the matching check box is ticked.
    ''' </summary>
    Private Sub Eventhandler_CheckBox_KompletterInhalt_AusgewaehltesJahr_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Const F_NAME As String = "Eventhandler_CheckBox_KompletterInhalt_AusgewaehltesJahr_CheckedChanged"

        Try

            ComboBox_KompletterInhalt_AusgewaehltesJahr.Visible = CheckBox_KompletterInhalt_AusgewaehltesJahr.Checked

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

End Class
