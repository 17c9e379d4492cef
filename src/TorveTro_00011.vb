' Collects report choices and payment terms on a form, then opens the chosen report forms or PDF
' templates when the load button is clicked. The constructor stores the company number, both
' DataSets, the SQL parameter collection, the user key, a rights string, a flag and four rates.
' The click handler reads these back through the read-only properties and passes them on to each
' form it opens. The Load handler sets default payment values, chooses which controls are visible
' and attaches the event handlers, and the Disposed handler detaches the same set. A helper
' downloads a file from a URI to a local path when the network is available.
Imports System.IO
Imports TorveTro.TalviRio_SQL
Public Class TorveTro_00011

#Region " Code zur Berichtsauswahl "

#Region " Private Funktions-Variablen (Member Vars) "
    ' Local form parameters
    Private xBeraterKey As String = "unbekannt"
    Private xUserRight As String = String.Empty
    Private xMandantNummer As String = String.Empty
    ''' <summary>
    ''' Only the references are stored, so the same DataSet objects the caller passed in are handed
    ''' on to each report form opened from this form.
    ''' </summary>
    Private xDS_Data, xDS_List As DataSet

    ''' <summary>
    ''' The constructor always overwrites the flag and the four rates below, so these initial values
    ''' matter only before construction ends. The click handler forwards them unchanged to
    ''' TorveTro_00020 and TorveTro_00021.
    ''' </summary>
    Private xUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean = False
    Private xUSt_900001_regelsteuersatz As Double = 19.0
    Private xUSt_900002_durchschnittssteuersatz As Double = 10.7
    Private xUSt_900003_ermaessigtersteuersatz As Double = 7.0
    Private xUSt_900004_forstguetersteuersatz As Double = 5.0
#End Region

#Region " Read-Only Zugriff auf die Form-Parameter "
    ''' <summary>
    ''' These read-only accessors, like the my… properties below, have no setters, so every value is
    ''' fixed once the constructor has run.
    ''' </summary>
    Friend ReadOnly Property GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb() As Boolean
        Get
            Return xUSt_Rechnungsersteller_Ist_Gewerbebetrieb
        End Get
    End Property

    Friend ReadOnly Property GetUSt_900001_regelsteuersatz() As Double
        Get
            Return xUSt_900001_regelsteuersatz
        End Get
    End Property
    Friend ReadOnly Property GetUSt_900002_durchschnittssteuersatz() As Double
        Get
            Return xUSt_900002_durchschnittssteuersatz
        End Get
    End Property
    Friend ReadOnly Property GetUSt_900003_ermaessigtersteuersatz() As Double
        Get
            Return xUSt_900003_ermaessigtersteuersatz
        End Get
    End Property
    Friend ReadOnly Property GetUSt_900004_forstguetersteuersatz() As Double
        Get
            Return xUSt_900004_forstguetersteuersatz
        End Get
    End Property


    ''' <summary>Returns the SQL Parameter Collection of this form.</summary>
    ''' <value>SqlParamColl as SqlParamColl.</value>
    Friend ReadOnly Property mySqlParamColl() As SqlParamColl
        Get
            mySqlParamColl = xSqlParamColl
        End Get
    End Property
    ''' <summary>
    ''' Backing field for mySqlParamColl. It is assigned only in the constructor and is then passed
    ''' on unchanged to every report form.
    ''' </summary>
    Private xSqlParamColl As SqlParamColl

    ''' <summary>Returns the company number of this master data record.</summary>
    ''' <value>MandantNummer as String.</value>
    Friend ReadOnly Property myMandantNummer() As String
        Get
            myMandantNummer = xMandantNummer
        End Get
    End Property

    ''' <summary>Returns the data reference of the underlying Ressource master data record (= company).</summary>
    ''' <value>RessourcenNummer as DataSet.</value>
    Friend ReadOnly Property myDS_Data() As DataSet
        Get
            myDS_Data = xDS_Data
        End Get
    End Property

    ''' <summary>Returns the data reference of the Ressourcen (company-) list.</summary>
    ''' <value>RessourcenList as Dataset.</value>
    Friend ReadOnly Property myDS_List() As DataSet
        Get
            myDS_List = xDS_List
        End Get
    End Property

    ''' <summary>Returns the Role assignment of the User</summary>
    ''' <value>UserRight as String.</value>
    Friend ReadOnly Property myUserRight() As String
        Get
            myUserRight = xUserRight
        End Get
    End Property

    ''' <summary>Returns the key of the Berater</summary>
    ''' <value>BeraterKey as String.</value>
    Friend ReadOnly Property myBeraterKey() As String
        Get
            myBeraterKey = xBeraterKey
        End Get
    End Property
#End Region

#Region " Konstruktor (New) "

    ''' <summary>Initializes a new instance of the Class.</summary>
    Friend Sub New(ByVal yMandantNummer As String, _
                   ByRef yDS_Data As DataSet, ByRef yDS_List As DataSet, _
                   ByRef SqlParamColl As SqlParamColl, ByVal myBeraterKey As String, _
                    ByVal yUserRight As String, _
                   ByVal yUSt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean, _
                   ByVal yUSt_900001_regelsteuersatz As Double, _
                   ByVal yUSt_900002_durchschnittssteuersatz As Double, _
                   ByVal yUSt_900003_ermaessigtersteuersatz As Double, _
                   ByVal yUSt_900004_forstguetersteuersatz As Double)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ' CHECK: Local instance variables
        xSqlParamColl = SqlParamColl
        ' The ByRef parameters are only read, never reassigned, so the fields hold the caller's
        ' references. All values are stored before Load runs, so the properties already return
        ' them when the click handler reads them.
        Me.xBeraterKey = myBeraterKey
        xUserRight = yUserRight
        xMandantNummer = yMandantNummer
        xDS_Data = yDS_Data
        xDS_List = yDS_List


        ' CHECK: Beraterrolle überprüfen
        Dim AllowEditRessource As Boolean = True
        ' yMandantNummer must not be Nothing, because its Length is read directly. An empty
        ' company number disables both group boxes, so neither single evaluations nor billing can
        ' be started without a company.
        If (yMandantNummer.Length = 0) Then
            AllowEditRessource = False
        End If
        ' Load later sets only Visible on these group boxes, never Enabled, so the choice made
        ' here holds for the life of the form.
        GroupBox_Einzelauswertung.Enabled = AllowEditRessource
        GroupBox_Abrechnung.Enabled = AllowEditRessource


        ' CHECK: Globale Parameter für die Rechnungsdruckfunktion
        xUSt_Rechnungsersteller_Ist_Gewerbebetrieb = yUSt_Rechnungsersteller_Ist_Gewerbebetrieb

        ' Stored as passed, without range checks; a value of zero would be forwarded to the
        ' billing forms as it is.
        xUSt_900001_regelsteuersatz = yUSt_900001_regelsteuersatz

        xUSt_900002_durchschnittssteuersatz = yUSt_900002_durchschnittssteuersatz

        xUSt_900003_ermaessigtersteuersatz = yUSt_900003_ermaessigtersteuersatz

        xUSt_900004_forstguetersteuersatz = yUSt_900004_forstguetersteuersatz


    End Sub
#End Region

#Region " Manuelle Ereignis-Behandlung (Subs) "

    ''' <summary>
    ''' DialogResult is set to OK before Close, so a caller that opened this form with ShowDialog
    ''' receives OK.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Removes the same twelve handlers that Load adds with AddHandler, one for one. RemoveHandler
    ''' does nothing for a handler that was never attached, so this is harmless even if Load stopped
    ''' early.
    ''' </summary>
    Private Sub TorveTro_00011_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' CHECK: Eventhandler löschen
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler Me.ToolStripButton_BerichteLaden.Click, AddressOf Eventhandler_ToolStripButton_BerichteLaden_Click


            RemoveHandler Me.CheckBox_Report_BEL_Lieferantenabrechnung.CheckedChanged, AddressOf EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged
            RemoveHandler Me.CheckBox_Abrechnung_Maschinen.CheckedChanged, AddressOf EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged
            RemoveHandler Me.CheckBox_Abrechnung_Mitarbeiter.CheckedChanged, AddressOf EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged

            RemoveHandler Me.CheckBox_Abrechnung_Zahlungsziel2.CheckedChanged, AddressOf EventHandler_CheckBox_Abrechnung_Zahlungsziel2_CheckedChanged
            RemoveHandler Me.CheckBox_Abrechnung_Zahlungsziel3.CheckedChanged, AddressOf EventHandler_CheckBox_Abrechnung_Zahlungsziel3_CheckedChanged
            RemoveHandler Me.CheckBox_Abrechnung_Zahlungsziel4.CheckedChanged, AddressOf EventHandler_CheckBox_Abrechnung_Zahlungsziel4_CheckedChanged

            RemoveHandler Me.TextBox_Abrechnung_Zahlungsziel1.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating
            RemoveHandler Me.TextBox_Abrechnung_Zahlungsziel2.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating
            RemoveHandler Me.TextBox_Abrechnung_Zahlungsziel3.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating
            RemoveHandler Me.TextBox_Abrechnung_Zahlungsziel4.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub


    ''' <summary>
    ''' Defaults and visibility are set before the handlers are attached. The Checked assignments
    ''' below therefore raise no CheckedChanged handlers, which is why the matching fields are
    ''' hidden explicitly here.
    ''' </summary>
    Private Sub TorveTro_00011_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' The integer is converted to the string "100" implicitly. The first target defaults
            ' to 100 percent, due 14 days from now; targets 2 to 4 default to 90, 180 and 270
            ' days. Now includes the time of day, so each date also carries the current time.
            Me.TextBox_Abrechnung_Zahlungsziel1.Text = 100
            Me.DateTimePicker_Abrechung_Zahlungsziel1.Value = Now.AddDays(14)
            Me.DateTimePicker_Abrechnung_Zahlungsziel2.Value = Now.AddDays(90)
            Me.DateTimePicker_Abrechnung_Zahlungsziel3.Value = Now.AddDays(180)
            Me.DateTimePicker_Abrechnung_Zahlungsziel4.Value = Now.AddDays(270)


            ' CHECK: Beraterrolle überprüfen: aktuell unterstützte Rollen und zugeordnete Freischaltungen
            Dim UserRightNumber As Integer = 0
            ' TryParse sets UserRightNumber to 0 when it fails. An empty or non-numeric rights
            ' string therefore takes the >= 0 branch. A negative number such as "-1" takes no
            ' branch, and the controls keep their designer visibility.
            If Integer.TryParse(Me.xUserRight, UserRightNumber) Then
            End If

            ' Biomasselieferantenmanagement
            If UserRightNumber >= 0 Then

                Me.GroupBox_Einzelauswertung.Visible = True
                Me.GroupBox_Abrechnung.Visible = True

                Me.CheckBox_Report_BEL_Lieferantenabrechnung.Visible = True
                Me.CheckBox_Abrechnung_Maschinen.Visible = True
                Me.CheckBox_Abrechnung_Mitarbeiter.Visible = True
                ' The details box stays hidden until one of the three billing boxes is checked.
                ' EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged then shows it.
                Me.GroupBox_Abrechnungsdetails.Visible = False


                Me.DateTimePicker_Abrechung_Zahlungsziel1.Visible = True
                Me.TextBox_Abrechnung_Zahlungsziel1.Visible = True
                Me.Label_Abrechnung_Zahlungsziel1.Visible = True
                ' The first payment target is always included. Its box is checked and disabled so
                ' the user cannot drop it, and its fields stay visible.
                With Me.CheckBox_Abrechnung_Zahlungsziel1
                    .Visible = True : .Enabled = False : .Checked = True
                End With

                ' Targets 2 to 4 start unchecked with their fields hidden. Their own
                ' CheckedChanged handlers show the fields once the user checks the box.
                Me.DateTimePicker_Abrechnung_Zahlungsziel2.Visible = False
                Me.TextBox_Abrechnung_Zahlungsziel2.Visible = False
                Me.Label_Abrechnung_Zahlungsziel2.Visible = False
                With Me.CheckBox_Abrechnung_Zahlungsziel2
                    .Visible = True : .Enabled = True : .Checked = False
                End With

                Me.DateTimePicker_Abrechnung_Zahlungsziel3.Visible = False
                Me.TextBox_Abrechnung_Zahlungsziel3.Visible = False
                Me.Label_Abrechnung_Zahlungsziel3.Visible = False
                With Me.CheckBox_Abrechnung_Zahlungsziel3
                    .Visible = True : .Enabled = True : .Checked = False
                End With

                Me.DateTimePicker_Abrechnung_Zahlungsziel4.Visible = False
                Me.TextBox_Abrechnung_Zahlungsziel4.Visible = False
                Me.Label_Abrechnung_Zahlungsziel4.Visible = False
                With Me.CheckBox_Abrechnung_Zahlungsziel4
                    .Visible = True : .Enabled = True : .Checked = False
                End With



                'BELTransport
                Me.CheckBox_Report_BEL_Transportbericht.Visible = True

            End If

            ' Referenzbetrieb Tier- und Pflanzenproduktion
            If UserRightNumber >= 10 Then


            End If

            ' Demonstrationsbetrieb Forst
            If UserRightNumber >= 20 Then


            End If

            ' CHECK: Toolstrip - Button aktivieren
            ' Haupt-Toolstrip - Button für das Laden der Berichte
            AddHandler Me.ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
            ' The Exit and load buttons only act through these handlers, so nothing can be
            ' triggered before the defaults above are in place.
            AddHandler Me.ToolStripButton_BerichteLaden.Click, AddressOf Eventhandler_ToolStripButton_BerichteLaden_Click

            ' CHECK: CheckBox_changed
            AddHandler Me.CheckBox_Report_BEL_Lieferantenabrechnung.CheckedChanged, AddressOf EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged
            AddHandler Me.CheckBox_Abrechnung_Maschinen.CheckedChanged, AddressOf EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged
            AddHandler Me.CheckBox_Abrechnung_Mitarbeiter.CheckedChanged, AddressOf EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged

            AddHandler Me.CheckBox_Abrechnung_Zahlungsziel2.CheckedChanged, AddressOf EventHandler_CheckBox_Abrechnung_Zahlungsziel2_CheckedChanged
            AddHandler Me.CheckBox_Abrechnung_Zahlungsziel3.CheckedChanged, AddressOf EventHandler_CheckBox_Abrechnung_Zahlungsziel3_CheckedChanged
            AddHandler Me.CheckBox_Abrechnung_Zahlungsziel4.CheckedChanged, AddressOf EventHandler_CheckBox_Abrechnung_Zahlungsziel4_CheckedChanged

            AddHandler Me.TextBox_Abrechnung_Zahlungsziel1.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating
            AddHandler Me.TextBox_Abrechnung_Zahlungsziel2.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating
            AddHandler Me.TextBox_Abrechnung_Zahlungsziel3.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating
            AddHandler Me.TextBox_Abrechnung_Zahlungsziel4.Validating, AddressOf EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating

            ' CHECK: List RessourcenGruppen
            Load_GruppenDetails(Me.xBeraterKey)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Called at the end of Load with the stored key. The parameter has the same name as the field
    ''' and hides it inside this method.
    ''' </summary>
    Private Sub Load_GruppenDetails(ByVal xBeraterKey As String)

        Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Each checked box opens its own form with Show, not ShowDialog. One click can therefore open
    ''' several windows, and this form stays usable. The order is: transport and product reports,
    ''' then the payment list is built, then the billing forms, then the PDF templates.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_BerichteLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            'BELTransport
            If Me.CheckBox_Report_BEL_Transportbericht.Checked() = True Then
                Dim yForm As New TorveTro_00018(Me.myMandantNummer, Me.myDS_Data, Me.myDS_List, Me.mySqlParamColl, Me.myBeraterKey)
                yForm.Show()
            End If

            If Me.CheckBox_Report_BEL_Uebersicht_Produkt.Checked() = True Then
                Dim yForm As New TorveTro_00030(Me.myMandantNummer, Me.myDS_Data, Me.myDS_List, Me.mySqlParamColl, Me.myBeraterKey)
                yForm.Show()
            End If


            '================================================================
            'Abrechnungs-Details
            Dim AbrechnungsDetails_SortedList As New SortedList(Of String, DateTime)
            ' The variable is reused for every target because each TryParse overwrites it. Keys
            ' are "index_percent". For example, target 1 at 100 gives "1_100" and target 2 at 30
            ' gives "2_30". The SortedList orders by key string, so the index prefix keeps the
            ' targets in order 1 to 4, and no two keys can be the same.
            Dim AbrechnungsZielValue As Integer = 0
            ' A target is added only if its box is checked and its text parses as an integer.
            ' Empty text passes Validating but is skipped here without a message. Target 1's box
            ' is always checked, so target 1 depends only on its text.
            If Me.CheckBox_Abrechnung_Zahlungsziel1.Checked _
            And Integer.TryParse(Me.TextBox_Abrechnung_Zahlungsziel1.Text, AbrechnungsZielValue) Then
                AbrechnungsDetails_SortedList.Add("1_" & AbrechnungsZielValue.ToString, Me.DateTimePicker_Abrechung_Zahlungsziel1.Value)
            End If
            If Me.CheckBox_Abrechnung_Zahlungsziel2.Checked _
            And Integer.TryParse(Me.TextBox_Abrechnung_Zahlungsziel2.Text, AbrechnungsZielValue) Then
                AbrechnungsDetails_SortedList.Add("2_" & AbrechnungsZielValue.ToString, Me.DateTimePicker_Abrechnung_Zahlungsziel2.Value)
            End If
            If Me.CheckBox_Abrechnung_Zahlungsziel3.Checked _
            And Integer.TryParse(Me.TextBox_Abrechnung_Zahlungsziel3.Text, AbrechnungsZielValue) Then
                AbrechnungsDetails_SortedList.Add("3_" & AbrechnungsZielValue.ToString, Me.DateTimePicker_Abrechnung_Zahlungsziel3.Value)
            End If
            If Me.CheckBox_Abrechnung_Zahlungsziel4.Checked _
            And Integer.TryParse(Me.TextBox_Abrechnung_Zahlungsziel4.Text, AbrechnungsZielValue) Then
                AbrechnungsDetails_SortedList.Add("4_" & AbrechnungsZielValue.ToString, Me.DateTimePicker_Abrechnung_Zahlungsziel4.Value)
            End If


            'BEL Lieferanten-Abrechnung
            If Me.CheckBox_Report_BEL_Lieferantenabrechnung.Checked() = True Then
                ' The same SortedList instance is passed to every billing form opened in this
                ' click, together with the flag and the four rates.
                Dim yForm As New TorveTro_00020(Me.myMandantNummer, Me.myDS_Data, Me.myDS_List, Me.mySqlParamColl, Me.myBeraterKey, AbrechnungsDetails_SortedList, _
                                                               Me.GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb, Me.GetUSt_900001_regelsteuersatz, Me.GetUSt_900002_durchschnittssteuersatz, Me.GetUSt_900003_ermaessigtersteuersatz, Me.GetUSt_900004_forstguetersteuersatz)
                yForm.Show()
            End If

            'BEL Abrechnung "Mitarbeiter"
            If Me.CheckBox_Abrechnung_Mitarbeiter.Checked() = True Then
                ' TorveTro_00021 is opened once per resource type. If both Mitarbeiter and
                ' Maschinen are checked, two separate windows open.
                Dim yForm As New TorveTro_00021(Me.myMandantNummer, Me.myDS_Data, Me.myDS_List, Me.mySqlParamColl, Me.myBeraterKey, AbrechnungsDetails_SortedList, _
                                                               TorveTro_00021.RessourcenTyp.Mitarbeiter, _
                                                               Me.GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb, Me.GetUSt_900001_regelsteuersatz, Me.GetUSt_900002_durchschnittssteuersatz, Me.GetUSt_900003_ermaessigtersteuersatz, Me.GetUSt_900004_forstguetersteuersatz)
                yForm.Show()
            End If

            'BEL Abrechnung "Maschinen"
            If Me.CheckBox_Abrechnung_Maschinen.Checked() = True Then
                Dim yForm As New TorveTro_00021(Me.myMandantNummer, Me.myDS_Data, Me.myDS_List, Me.mySqlParamColl, Me.myBeraterKey, AbrechnungsDetails_SortedList, _
                                                               TorveTro_00021.RessourcenTyp.Maschine, _
                                                               Me.GetUSt_Rechnungsersteller_Ist_Gewerbebetrieb, Me.GetUSt_900001_regelsteuersatz, Me.GetUSt_900002_durchschnittssteuersatz, Me.GetUSt_900003_ermaessigtersteuersatz, Me.GetUSt_900004_forstguetersteuersatz)
                yForm.Show()
            End If



            'Vorlage "BEL Maschinen-Protokoll"


            If Me.CheckBox_Report_Vorlage_Maschine.Checked() = True Then

                ' Each template has its own Try, so an error opening one template is shown and the
                ' remaining templates are still processed.
                Try
                    ' The path is StartupPath, the platform separator, "Vorlagen", a backslash and
                    ' the file name. For a StartupPath of C:\App this gives
                    ' C:\App\Vorlagen\TorveTro_MaschinenProtokoll.pdf.
                    Dim MasterDataTemplate As String = "TorveTro_MaschinenProtokoll.pdf"
                    Dim MasterDataTemplateFolder As String = Application.StartupPath & Path.DirectorySeparatorChar & "Vorlagen"
                    Dim MasterDataTemplateDocumentPath As String = MasterDataTemplateFolder & "\" & MasterDataTemplate

                    Dim BufferSize As Integer = 5000
                    If My.Computer.FileSystem.FileExists(MasterDataTemplateDocumentPath) = False Then


                        MsgBox("Die gewünschte Vorlage konnte nicht auf Ihrem System gefunden werden. Weitere Infos finden Sie unter www.vorlagen-service.example", MsgBoxStyle.Exclamation, _
                       "Vorlage nicht gefunden")
                    Else
                        ' Process.Start on a file path hands the file to the program the shell
                        ' associates with .pdf. If that fails, the inner Catch reports the error.
                        Process.Start(MasterDataTemplateDocumentPath)
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
                End Try

            End If




            'Vorlage "BEL Tank-Protokoll"


            If Me.CheckBox_Report_Vorlage_Tankliste.Checked() = True Then

                Try
                    ' Same steps as the machine template, with a different file name.
                    Dim MasterDataTemplate As String = "TorveTro_TankProtokoll.pdf"
                    Dim MasterDataTemplateFolder As String = Application.StartupPath & Path.DirectorySeparatorChar & "Vorlagen"
                    Dim MasterDataTemplateDocumentPath As String = MasterDataTemplateFolder & "\" & MasterDataTemplate

                    Dim BufferSize As Integer = 5000
                    If My.Computer.FileSystem.FileExists(MasterDataTemplateDocumentPath) = False Then
                    End If

                    If My.Computer.FileSystem.FileExists(MasterDataTemplateDocumentPath) = False Then
                        MsgBox("Die gewünschte Vorlage konnte nicht auf Ihrem System gefunden werden. Weitere Infos finden Sie unter www.vorlagen-service.example", MsgBoxStyle.Exclamation, _
                       "Vorlage nicht gefunden")
                    Else
                        Process.Start(MasterDataTemplateDocumentPath)
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
                End Try

            End If



            'Vorlage "BEL Wiege-Protokoll"


            If Me.CheckBox_Report_Vorlage_Wiegeprotokoll.Checked() = True Then

                Try
                    ' Same steps as the machine template, with a different file name.
                    Dim MasterDataTemplate As String = "TorveTro_WiegeProtokoll.pdf"
                    Dim MasterDataTemplateFolder As String = Application.StartupPath & Path.DirectorySeparatorChar & "Vorlagen"
                    Dim MasterDataTemplateDocumentPath As String = MasterDataTemplateFolder & "\" & MasterDataTemplate

                    Dim BufferSize As Integer = 5000
                    If My.Computer.FileSystem.FileExists(MasterDataTemplateDocumentPath) = False Then
                    End If

                    If My.Computer.FileSystem.FileExists(MasterDataTemplateDocumentPath) = False Then
                        MsgBox("Die gewünschte Vorlage konnte nicht auf Ihrem System gefunden werden. Weitere Infos finden Sie unter www.vorlagen-service.example", MsgBoxStyle.Exclamation, _
                       "Vorlage nicht gefunden")
                    Else
                        Process.Start(MasterDataTemplateDocumentPath)
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
                End Try

            End If

            '================================================================

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the three billing boxes. It checks all three each time, so unchecking one box
    ''' keeps the details visible while another is still checked.
    ''' </summary>
    Private Sub EventHandler_CheckBox_Report_BEL_Abrechnung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            'BEL Abrechnung
            Dim AbrechnungChecked As Boolean = False

            If Me.CheckBox_Report_BEL_Lieferantenabrechnung.Checked Then
                AbrechnungChecked = True
            End If
            If Me.CheckBox_Abrechnung_Maschinen.Checked Then
                AbrechnungChecked = True
            End If
            If Me.CheckBox_Abrechnung_Mitarbeiter.Checked Then
                AbrechnungChecked = True
            End If

            Me.GroupBox_Abrechnungsdetails.Visible = AbrechnungChecked


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Only visibility follows the box; the text and date keep their values. The click handler
    ''' reads Checked as well, so values left in hidden fields are not used.
    ''' </summary>
    Private Sub EventHandler_CheckBox_Abrechnung_Zahlungsziel2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xChecked As Boolean = Me.CheckBox_Abrechnung_Zahlungsziel2.Checked
            Me.DateTimePicker_Abrechnung_Zahlungsziel2.Visible = xChecked
            Me.TextBox_Abrechnung_Zahlungsziel2.Visible = xChecked
            Me.Label_Abrechnung_Zahlungsziel2.Visible = xChecked
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    Private Sub EventHandler_CheckBox_Abrechnung_Zahlungsziel3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xChecked As Boolean = Me.CheckBox_Abrechnung_Zahlungsziel3.Checked
            Me.DateTimePicker_Abrechnung_Zahlungsziel3.Visible = xChecked
            Me.TextBox_Abrechnung_Zahlungsziel3.Visible = xChecked
            Me.Label_Abrechnung_Zahlungsziel3.Visible = xChecked
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    Private Sub EventHandler_CheckBox_Abrechnung_Zahlungsziel4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xChecked As Boolean = Me.CheckBox_Abrechnung_Zahlungsziel4.Checked
            Me.DateTimePicker_Abrechnung_Zahlungsziel4.Visible = xChecked
            Me.TextBox_Abrechnung_Zahlungsziel4.Visible = xChecked
            Me.Label_Abrechnung_Zahlungsziel4.Visible = xChecked
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel starts as True and is cleared only for empty text or an integer from 0 to 100
    ''' inclusive. For example, "50" and "" pass, while "101", "abc" and "12.5" fail, since
    ''' Integer.TryParse rejects decimals. A cancelled Validating keeps focus in the box until the
    ''' input is accepted.
    ''' </summary>
    Private Sub EventHandler_TextBox_Abrechnung_Zahlungsziel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Try
            e.Cancel = True
            If TypeOf sender Is TextBox Then
                Dim ZahlungsZielValue As Integer = 0

                ' Non-TextBox senders keep Cancel True and get the message. All four targets share
                ' this handler, and it reads the text from sender.
                If DirectCast(sender, TextBox).Text.Length = 0 Then
                    e.Cancel = False
                Else
                    If Integer.TryParse(DirectCast(sender, TextBox).Text, ZahlungsZielValue) Then
                        If (ZahlungsZielValue >= 0 And ZahlungsZielValue <= 100) Then
                            e.Cancel = False
                        End If
                    End If
                End If
            End If

            If (e.Cancel) Then
                MsgBox("Bitte geben Sie eine gültige Ganzzahl zwischen 0 und 100 ein!", MsgBoxStyle.Exclamation, "Falsche Eingabe")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
#End Region

#Region " Dokumenten Download im laufenden Betrieb nachladen "

#Region " Dokument vom Server downloaden "
    ''' <summary>
    ''' Returns True only if the target file exists at the end. If the network is unavailable, it
    ''' returns False and leaves yErrorMessage unchanged. If overwrite is off and the file exists,
    ''' it returns True without downloading. If overwrite is on, any existing file is deleted first,
    ''' and yConnectionTimeOut is passed on as the download timeout in milliseconds.
    ''' </summary>
    Private Function Action_Download_File(ByVal ySourceURI As System.Uri, ByVal yTargetFolderFileName As String, ByVal yOverwrite As Boolean, ByVal yConnectionTimeOut As Integer, ByRef yErrorMessage As String) As Boolean
        Dim returnValue As Boolean = False

        Try

            If My.Computer.Network.IsAvailable Then
                ' And evaluates both sides, so FileExists is called even when yOverwrite is True.
                If yOverwrite = False And My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                    returnValue = True

                Else
                    If yOverwrite = True And My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                        ' Delete File
                        My.Computer.FileSystem.DeleteFile(yTargetFolderFileName)
                    End If

                    ' Download errors are handled here so they can be returned to the caller
                    ' through yErrorMessage instead of a message box. Errors elsewhere, such as a
                    ' failed delete, reach the outer Catch and are shown to the user.
                    Try
                        ' Download File
                        My.Computer.Network.DownloadFile(ySourceURI, yTargetFolderFileName, yOverwrite, yConnectionTimeOut)

                    Catch ex As Exception
                        returnValue = False
                        ' The message is appended with no separator. VB treats Nothing as an empty
                        ' string in &, so a caller may pass Nothing or its earlier messages.
                        yErrorMessage = yErrorMessage & ex.Message
                        GoTo ExitHandler
                    End Try

                    ' Success is judged by the file being present after the call, not by
                    ' DownloadFile itself.
                    If My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                        returnValue = True
                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try

' Reached both by falling through and by the GoTo from the download Catch. This is the single
' place where the function result is assigned, so returnValue must hold the final outcome by this
' point.
ExitHandler:
        Action_Download_File = returnValue
    End Function

#End Region

#End Region

#End Region


End Class
