' Sets up the main form's configuration: defaults for tax rates and auto-start values, working
' folders for data and list files, a data connection chosen by name, and the creation of a new
' client workspace. The constructor runs first and fills mySL_DataDefinition, which the new-row
' handlers and Save_Configuration read to get table layouts by key. Action_CreateMandant builds a
' folder tree under the startup path, refreshes list files, the config file and the executable
' from the startup folder, writes a key file, and saves the first data file. Errors are shown in a
' message box and never passed back to the caller.
Imports System.IO
Imports TorveTro.myTools.functions
Imports myConn.myConnFunctions
Imports TorveTro.TalviRio_SQL
Imports TorveTro.myStringTools
Imports TorveTro.myData
Imports TorveTro.myData.functions
Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "Configureation-Option for Default"
    ''' <summary>
    ''' Gewerbetrieb des Rechnungsstellers.
    ''' Rechnungssteller ist Gewerbetrieb.
    ''' Rechnungen müssen als Brutto ausgewiesen werden.
    ''' </summary>
    Private xDefault_USt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean = False

    ''' <summary>
    ''' Default rates are held as Double so fractional values such as 10.7 fit without rounding.
    ''' </summary>
    Private xDefault_USt_900001_regelsteuersatz As Double = 19.0
    Private xDefault_USt_900002_durchschnittssteuersatz As Double = 10.7
    Private xDefault_USt_900003_ermaessigtersteuersatz As Double = 7.0
    Private xDefault_USt_900004_forstguetersteuersatz As Double = 5.5
#End Region

#Region "GUI Configuration"
    ''' <summary>
    ''' Starts as False, so the data source display stays hidden unless code sets this flag.
    ''' </summary>
    Private xGUI_DataSourceAnzeige_IsVisible As Boolean = False

    ''' <summary>
    ''' Server messages are kept in a list sorted by string key, so a lookup by key is ordered and
    ''' keys must be unique.
    ''' </summary>
    Private xSL_ServerMessage As New SortedList(Of String, TalviRio_ServerMessage.servermessage)
    Private xAutoStart_AllowWithoutLogin_AndUserRigthsMandant As Boolean = True


    ''' <summary>
    ''' These auto-start values are typed Object, so any value can be assigned and reading them back
    ''' needs a conversion.
    ''' </summary>
    Private xAutoStart_UserRight As Object = "0"
    Private xAutoStart_UserName As Object = "testuser"
    Private xAutoStart_UserPW As Object = "test"
    Private xAutoStart_KeyBerater As Object = "demoberater"
    Private xAutoStart_KeyFile_Aussteller As Object = "demoberater"
    Private xAutoStart_MandantenEinschraenkung As Object = String.Empty
    ''' <summary>
    ''' A field initializer, so it takes the clock time at the moment the form instance is
    ''' constructed, not when it is read later.
    ''' </summary>
    Private xAutoStart_KeyFile_Ausstellungsdatum As Date = Now
    ''' <summary>
    ''' Uses the same name constant that Load_DataConnection_TorveTro matches to return an XML file
    ''' connection.
    ''' </summary>
    Private xAutoStart_DataConn_ListOfAllowed As Object = myConn.DCO_xmlfile.xName_de
#End Region

#Region "Datasets for Tables loaded from BriteLor-IXSATRA-Database"
    ''' <summary>
    ''' The dataset is named with a shared key constant, so XML written from it uses that name as
    ''' its root element.
    ''' </summary>
    Private xDS_Data As New DataSet(TorveTro_data.myDataSetKeys.BriteLor_BEL)
    Private xDS_List As New DataSet
    Private xDS_Help As New DataSet
#End Region


    Private xSqlParamColl As New SqlParamColl
    Private xDataConnection_ListofAllowed As String = String.Empty
    ''' <summary>
    ''' Only the file name is stored here; Load_DataConnection_TorveTro joins it to the startup
    ''' path's Daten folder.
    ''' </summary>
    Private xDataConnection_MDB_FileName As String = "LfLBEL.mdb"
    Private xSortedList_DataTableDefinition As New SortedList(Of String, myDataTableDefinition)

    Private xWorkingPath_Data As String = String.Empty
    Private xWorkingPath_List As String = String.Empty

    ''' <summary>
    ''' Adds a new grid row using the table definition stored under the key "maschine"; any failure
    ''' shows as a message instead of escaping the click event.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Maschine_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Call DGV_New_Row(mySL_DataDefinition, "maschine")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the machine handler, using the definition key "produkt".
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Produkt_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Call DGV_New_Row(mySL_DataDefinition, "produkt")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the machine handler, using the definition key "kontakt".
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Kontakt_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Call DGV_New_Row(mySL_DataDefinition, "kontakt")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private xMandantNummer As String = String.Empty
    Private xErntemassnahme_ID As Integer = 0
    Private xErntemassnahme_Name As String = String.Empty
    Private xExitApplication As Boolean = False
    Private xUserRight As String = String.Empty
    Private xKeyBerater As String = String.Empty
    Private xUserName As String = String.Empty
    Private xUserPW As String = String.Empty
    Private xMandantenEinschraenkung As String = String.Empty
    Private xFileName_Open As String = String.Empty
    Private xKeyFile_Aussteller As String = String.Empty
    Private xKeyFile_Ausstellungsdatum As String = String.Empty

    ''' <summary>
    ''' Points the data and list working paths at the Daten and Listen subfolders of the startup
    ''' path, e.g. &lt;startup&gt;\Daten and &lt;startup&gt;\Listen; no folder is created here.
    ''' </summary>
    Private Sub Load_Configuration()
        Try
            myWorkingPathData = GetApplicationStartupPath & Path.DirectorySeparatorChar & "Daten"
            myWorkingPathList = GetApplicationStartupPath & Path.DirectorySeparatorChar & "Listen"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the two working paths as a one-row XML file and returns the file path on success; on
    ''' any exception it shows a message and returns the empty string set on entry.
    ''' </summary>
    Private Function Save_Configuration(ByVal myconfig_pathandfile As String) As String
        Save_Configuration = String.Empty
        Try
            Dim myds As New DataSet("lflbel_configuration")
            ' Builds the config_common table from the stored definition, so the column names
            ' looked up below must exist in that definition or Columns(...) returns Nothing and
            ' reading Ordinal throws.
            Call Add_DataTable(mySL_DataDefinition, "config_common", myds, True, False, True)
            Dim mydt_conf_common As DataTable
            mydt_conf_common = myds.Tables("config_common")
            Dim myColNo_workingpath_data As Integer = mydt_conf_common.Columns("workingpath_data").Ordinal
            Dim myColNo_workingpath_list As Integer = mydt_conf_common.Columns("workingpath_list").Ordinal

            ' VB array bounds are upper limits, so Count - 1 gives exactly one slot per column;
            ' e.g. 5 columns give slots 0 to 4.
            Dim myvalues(mydt_conf_common.Columns.Count - 1) As Object
            With myvalues
                ' Values go into slots by column ordinal, so the row matches the table layout
                ' whatever the column order; every slot not set stays Nothing.
                .SetValue(myWorkingPathData, myColNo_workingpath_data)
                .SetValue(myWorkingPathList, myColNo_workingpath_list)
            End With
            myds.Tables("config_common").Rows.Add(myvalues)

            ' WriteXml replaces any existing file at this path.
            myds.WriteXml(myconfig_pathandfile)
            Save_Configuration = myconfig_pathandfile
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#Region "myTorveTro-EXE"
    ''' <summary>
    ''' Creates a workspace for a new client number and fills it with list files, a key file, the
    ''' config file, the executable and a first data file; nothing is done unless the number check
    ''' below passes.
    ''' </summary>
    Friend Sub Action_CreateMandant(ByVal FileEncryptionKey As String,
                                        ByVal old_UserName As String,
                                        ByVal new_UserName As String,
                                        ByVal new_UserPW As String,
                                        ByVal old_Berater As String,
                                        ByVal old_MandantenNr As String,
                                        ByVal new_MandantenNr As String,
                                        ByVal old_MandantenEinschraenkung As String,
                                        ByVal new_MandantenEinschraenkung As String,
                                        ByVal new_Startdatum As DateTime,
                                        ByVal old_UserRight As String,
                                        ByVal new_UserRight As String,
                                        ByVal yBGA_Firma As String,
                                        ByVal yBGA_Strasse_Hausnummer As String,
                                        ByVal yBGA_PLZ As String,
                                        ByVal yBGA_Ort As String,
                                        ByVal yBGA_Telefon As String,
                                        ByVal yBGA_Fax As String,
                                        ByVal yKontakt_Firma As String,
                                        ByVal yKontakt_Vorname As String,
                                        ByVal yKontakt_Nachname As String,
                                        ByVal yKontakt_Strasse_Hausnr As String,
                                        ByVal yKontakt_PLZ As String,
                                        ByVal yKontakt_Ort As String,
                                        ByVal yKontakt_Tel As String,
                                        ByVal yKontakt_Fax As String,
                                        ByVal yKontakt_Mobil As String,
                                        ByVal yAnmerkung As String,
                                        ByVal yUeberschusseinspeisung As Boolean,
                                        ByVal yErstinbetriebnahme As Date,
                                        ByVal new_Ausstellungsdatum As String)

        Try
            Dim myFolder As String = String.Empty
            Dim myFolder_SourceListen As String = String.Empty
            Dim myFolder_SourceDaten As String = String.Empty

            ' The new number must begin with the old restriction prefix and have exactly the
            ' required digit count; And evaluates both sides. E.g. prefix "12" and number "1234"
            ' pass only if the required count is 4.
            Dim myResult As Boolean = new_MandantenNr.StartsWith(old_MandantenEinschraenkung) And new_MandantenNr.Length = TorveTro_data.myConst_MandantenSchluessel_Pflichtstellenzahl

            If myResult = True Then
                myFolder_SourceListen = GetApplicationStartupPath & Path.DirectorySeparatorChar
                ' The workspace path is startup path, then Mandant_ plus the number, then
                ' TorveTro. For example, number 123456789012345 gives
                ' <startup>\Mandant_123456789012345\TorveTro.
                myFolder = GetApplicationStartupPath & Path.DirectorySeparatorChar & "Mandant_" & new_MandantenNr & "\TorveTro"

                ' Each folder is created only if missing, so running again for the same number
                ' keeps the folders and any other files in them.
                If My.Computer.FileSystem.DirectoryExists(myFolder) = False Then
                    My.Computer.FileSystem.CreateDirectory(myFolder)
                End If
                If My.Computer.FileSystem.DirectoryExists(myFolder & "\Listen") = False Then
                    My.Computer.FileSystem.CreateDirectory(myFolder & "\Listen")
                End If
                If My.Computer.FileSystem.DirectoryExists(myFolder & "\Daten") = False Then
                    My.Computer.FileSystem.CreateDirectory(myFolder & "\Daten")
                End If

                ' The list files are refreshed only when both Listen folders exist; otherwise the
                ' workspace lists are left untouched.
                If My.Computer.FileSystem.DirectoryExists(myFolder_SourceListen & "\Listen") = True And My.Computer.FileSystem.DirectoryExists(myFolder & "\Listen") = True Then
                    ' Each target file is deleted before copying because CopyFile without the
                    ' overwrite flag throws when the destination exists; if the source is missing,
                    ' the target ends up absent rather than stale.
                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbel_list_substrat.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbel_list_substrat.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbel_list_substrat.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbel_list_substrat.xml", myFolder & "\Listen\lflbel_list_substrat.xml")
                    End If

                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbel_list_ka.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbel_list_ka.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbel_list_ka.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbel_list_ka.xml", myFolder & "\Listen\lflbel_list_ka.xml")
                    End If

                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbel_list_ka_gr.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbel_list_ka_gr.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbel_list_ka_gr.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbel_list_ka_gr.xml", myFolder & "\Listen\lflbel_list_ka_gr.xml")
                    End If

                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbel_list_einheit.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbel_list_einheit.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbel_list_einheit.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbel_list_einheit.xml", myFolder & "\Listen\lflbel_list_einheit.xml")
                    End If

                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbja_help.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbja_help.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbja_help.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbja_help.xml", myFolder & "\Listen\lflbja_help.xml")
                    End If

                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbel_list_afasatz.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbel_list_afasatz.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbel_list_afasatz.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbel_list_afasatz.xml", myFolder & "\Listen\lflbel_list_afasatz.xml")
                    End If

                    If My.Computer.FileSystem.FileExists(myFolder & "\Listen\lflbel_list_bgabereich.xml") = True Then
                        My.Computer.FileSystem.DeleteFile(myFolder & "\Listen\lflbel_list_bgabereich.xml")
                    End If
                    If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\Listen\lflbel_list_bgabereich.xml") = True Then
                        My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\Listen\lflbel_list_bgabereich.xml", myFolder & "\Listen\lflbel_list_bgabereich.xml")
                    End If
                End If


                Dim myErrorString As String = String.Empty
                Dim myValues As String = Nothing
                Dim myDateValueString As String = String.Empty
                ' Passes the issue date string through the date parser; myDateValueString is what
                ' goes to the key file as its date argument.
                Call myData.Parser.Date_To_String(new_Ausstellungsdatum, myDateValueString)
                Dim myOwnerName As String = myConn.DCO_xmlfile.xName_de

                ' The key file is written into the new workspace using the shared adviser key, the
                ' new user data and the XML connection name as owner; errors come back through
                ' myErrorString.
                myValues = TalviRio_keytool.CreateKeyFile_DLGBJA(FileEncryptionKey, myErrorString, myFolder, xWorkingPath_Data, _
                                                                    new_UserRight, new_UserName, new_UserPW, _
                                                                    xKeyBerater, new_MandantenEinschraenkung, myDateValueString, _
                                                                    old_UserName, myOwnerName)
                ' A reported error only shows a message; the config, executable and data steps
                ' below still run.
                If myErrorString.Length > 0 Then
                    MsgBox(myErrorString, MsgBoxStyle.Exclamation, "Fehler")
                Else

                End If

                ' The config file and executable follow the same delete-then-copy rule as the list
                ' files, so the workspace gets fresh copies taken from the startup folder.
                If My.Computer.FileSystem.FileExists(myFolder & "\talvirio_config.xml") = True Then
                    My.Computer.FileSystem.DeleteFile(myFolder & "\talvirio_config.xml")
                End If
                If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\talvirio_config.xml") = True Then
                    My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\talvirio_config.xml", myFolder & "\talvirio_config.xml")
                End If
                If My.Computer.FileSystem.FileExists(myFolder & "\TorveTro.exe") = True Then
                    My.Computer.FileSystem.DeleteFile(myFolder & "\TorveTro.exe")
                End If
                If My.Computer.FileSystem.FileExists(myFolder_SourceListen & "\TorveTro.exe") = True Then
                    My.Computer.FileSystem.CopyFile(myFolder_SourceListen & "\TorveTro.exe", myFolder & "\TorveTro.exe")
                End If

                ' The data file path is built from the client number and start date; an existing
                ' file is deleted so SaveData_byXMLFile writes a fresh file with the given contact
                ' and plant values.
                myFolder_SourceDaten = myFolder & "\Daten\" & GetFileName_Data(new_MandantenNr, new_Startdatum)
                If My.Computer.FileSystem.FileExists(myFolder_SourceDaten) = True Then
                    My.Computer.FileSystem.DeleteFile(myFolder_SourceDaten)
                End If
                Call SaveData_byXMLFile(myFolder_SourceDaten, new_MandantenNr, new_Startdatum,
                                        yBGA_Firma, yBGA_Strasse_Hausnummer, yBGA_PLZ, yBGA_Ort, yBGA_Telefon, yBGA_Fax, _
                                        yKontakt_Firma, yKontakt_Vorname, yKontakt_Nachname, yKontakt_Strasse_Hausnr, _
                                        yKontakt_PLZ, yKontakt_Ort, yKontakt_Tel, yKontakt_Fax, yKontakt_Mobil, yAnmerkung, _
                                        yUeberschusseinspeisung, yErstinbetriebnahme)

            End If

        Catch ex As Exception
            ' Any file or key error ends the whole step here; work already done, such as created
            ' folders or copied files, stays in place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns a new connection object chosen by matching the given name against each connection
    ''' class's name constant; an unknown name or an exception yields Nothing, so callers must check
    ''' for it.
    ''' </summary>
    Friend Function Load_DataConnection_TorveTro(ByVal myConnectionTypeName As String) As myConn.DCO
        Load_DataConnection_TorveTro = Nothing
        Try
            Dim myMDBFileName As String
            Select Case myConnectionTypeName
                Case myConn.DCO_xmlfile.xName_de
                    Load_DataConnection_TorveTro = New myConn.DCO_xmlfile
                Case myConn.DCO_access_mdb.xName_de
                    ' The Access file is expected in the startup path's Daten folder, e.g.
                    ' <startup>\Daten\LfLBEL.mdb.
                    myMDBFileName = GetApplicationStartupPath & Path.DirectorySeparatorChar & "Daten\" & xDataConnection_MDB_FileName
                    Load_DataConnection_TorveTro = New myConn.DCO_access_mdb(myMDBFileName)
                Case myConn.DCO_pgSQL.xName_de
                    Load_DataConnection_TorveTro = New myConn.DCO_pgSQL
                Case Else
                    MsgBox("Es wurde ein unbekannter ConnectionTyp angefordert. Die bisherige Verbindung zur Datenquelle wurde abgebrochen! Dies kann zu Fehlern führen.", MsgBoxStyle.Exclamation, "Hinweis")
                    Load_DataConnection_TorveTro = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#Region "Konstruktor"
    ''' <summary>
    ''' If an end date is set and has already passed, the user is told and End stops the process
    ''' before any controls exist; otherwise the form is built and the data definitions are loaded,
    ''' which later calls rely on. Any exception during construction ends the application without a
    ''' message.
    ''' </summary>
    Public Sub New()
        Try
            If GetEndDateOfTestVersion > Nothing Then
                If GetEndDateOfTestVersion < Now Then
                    MsgBox("Die Testversion ist abgelaufen! Bitte melden Sie sich beim Administrator!", MsgBoxStyle.Exclamation, "Lizenz abgelaufen")
                    End
                Else
                    InitializeComponent()
                    Call Load_DataDefinition_TorveTro(mySL_DataDefinition)
                End If
            Else
                InitializeComponent()
                Call Load_DataDefinition_TorveTro(mySL_DataDefinition)
            End If

        Catch ex As Exception
            End
        End Try
    End Sub
#End Region
End Class
