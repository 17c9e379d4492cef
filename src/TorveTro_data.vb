' Central name registry for the application: nested Friend classes group string constants for
' folders, desktop shortcuts, icon and program files, database and XML file names, dataset keys,
' table names and column names. Nothing is computed at run time. Other code looks objects up by
' these exact strings, so changing a value here changes which file, table or column is found.
' Several groups mirror each other: the MDB file names are dataset keys plus an extension, and
' some constant names appear in both myDataSetKeys and myDataTableKeys with different values.
Option Explicit On
Option Strict On

''' <summary>
''' Holds no instance state; every member is a constant or a nested class reached through the type
''' name.
''' </summary>
Public Class TorveTro_data

    'HINWEISE zu "Option Compare Binary": genauso heissen Objekte!!! --> ansonsten knallts....
    'Programm: Dim.... .Columns<"...."> {...}
    'Datenbank: table_name: ..., columns: {"..."}

    '************************************************************************************************************
    'ACHTUNG - ACHTUNG - wenn der Tabellen-Key des Textfiles hier bei Namespace - Class myData veraendert wird, MUSS das Makro so wie 
    '          das Form zur Handhabung von DGVs für TextFiles angepasst werden!!! (trifft nur für die Listen zu)
    '************************************************************************************************************

    Friend Const myConst_MandantenSchluessel_Pflichtstellenzahl As Integer = 15
    ''' <summary>
    ''' Pairs with the count of 15 above. Both are plain literals, so code that checks a key must
    ''' decide for itself whether the three-character prefix is part of that count.
    ''' </summary>
    Friend Const myConst_MandantenSchluessel_Pflichtbeginn As String = "DE-"

#Region "myDirectoryKeys"
    ''' <summary>
    ''' Bare folder names without separators or drive roots, so each must be joined to a base path
    ''' before use.
    ''' </summary>
    Friend Class myDirectoryKeys
        Friend Const BEL_ApplicationDirectory_Name As String = "TorveTro"
        ''' <summary>
        ''' Ends in an underscore because it is a prefix; the full folder name needs something
        ''' appended to it.
        ''' </summary>
        Friend Const BEL_WorkingSubdirectory_Berater_Name_Prefix As String = "Mandant_"
        Friend Const BEL_DownloadSubDirectory As String = "Update"
        Friend Const BEL_DataSubDirectory As String = "Daten"
        Friend Const BEL_MessageSubDirectory As String = "Nachricht"
        Friend Const BEL_ListSubDirectory As String = "Listen"
        Friend Const BEL_VorlagenSubDirectory As String = "Vorlagen"
    End Class
#End Region

#Region "myDesktopLinkFiles"
    Friend Class myDesktopLinkFiles
        ''' <summary>
        ''' Shortcut file names include the .lnk extension, and each has a description text next to
        ''' it for the same program.
        ''' </summary>
        Friend Const BEL_DesktopLinkFile As String = "Biomasse-Ernte-Logistik (BEL).lnk"
        Friend Const BEL_DesktopLinkFile_Description As String = "Starten Sie die BriteLor-Anwendung Biomasse-Ernte-Logistik (BriteLor-BEL). Weitere Infos unter: http:\\www.produkt-info.example"
        Friend Const BJA_DesktopLinkFile As String = "Biogas-Jahres-Abschluss (BJA).lnk"
        Friend Const BJA_DesktopLinkFile_Description As String = "Starten Sie die Anwendung BriteLor-Biogas-Jahres-Abschluss (BriteLor-BJA). Weitere Infos unter: http:\\www.produkt-info.example"
    End Class
#End Region

#Region "myIconFiles"
    Friend Class myIconFiles
        Friend Const BEL_ApplicationIcon As String = "TorveTro.ico"
    End Class
#End Region

#Region "myFileKeys"
    Friend Class myFileKeys
        Friend Const DLL_Shell32_COM_Interop As String = "Interop.Shell32.dll"
        Friend Const DLL_Microsoft_ReportViewer_WinForms_NET As String = "Microsoft.ReportViewer.WinForms.dll"

        ''' <summary>
        ''' Each program has a main executable and a separate starter, whose name adds _start before
        ''' the extension.
        ''' </summary>
        Friend Const BEL_ApplicationFile As String = "TorveTro.exe"
        Friend Const BJA_ApplicationFile As String = "TalviRio_BJA.exe"
        Friend Const BJA_ApplicationFile_StartAssistent As String = "TalviRio_BJA_start.exe"
        Friend Const BEL_ApplicationFile_StartAssistent As String = "TorveTro_start.exe"

        ''' <summary>
        ''' The base names equal the dataset names myDataSetKeys.BriteLor_BJA and BriteLor_BEL. Only
        ''' the .mdb extension is added.
        ''' </summary>
        Friend Const TalviRio_BJA_MDB_File As String = "LfLBJA.mdb"
        Friend Const TorveTro_MDB_File As String = "LfLBEL.mdb"
        ''' <summary>
        ''' Sample data file with its own extension rather than .xml or .mdb.
        ''' </summary>
        Friend Const TorveTro_XML_File_Beispiel As String = "BriteLor_BEL_Beispiel.britelor"

        Friend Const DLL_ReportViewer_Exe_Name As String = "ReportViewer.exe"
        Friend Const DLL_DotNetFx_Exe_Name As String = "dotnetfx.exe"


        '*********************************************************************************************
        'Versionsinformationen
        Friend Const VersionInformation_Client As String = "lflbel_version_client.xml"
        ''' <summary>
        ''' Client and server files share the stem of myDataSetKeys.BriteLor_BEL_version and differ
        ''' only in the _client or _server suffix.
        ''' </summary>
        Friend Const VersionInformation_Server As String = "lflbel_version_server.xml"
        'Infofile - die Datei wird aktuell vom Server gelesen
        'ACHTUNG - Userdaten verbleiben beim Benutzer - d.h. dieses File lädt eigentlich LEER auf den Server
        Friend Const BJA_HelpInformation As String = "lflbja_help.xml"
        'Userdaten: password_encrypted, password_remember, use_images, use_behaelter,
        'use_bhkw, standardreports und andere (siehe Konfigurationfile)
        Friend Const BJA_Configuration As String = "lflbel_config.xml"
        'ACHTUNG - Userdaten verbleiben beim Benutzer 
        '*********************************************************************************************
        Friend Const BEL_ServerMessage As String = "lflbel_servermessage.xml"
        ''' <summary>
        ''' Same file name as BJA_HelpInformation, so both constants refer to one help file.
        ''' </summary>
        Friend Const BEL_HelpInformation As String = "lflbja_help.xml"
        ''' <summary>
        ''' Its stem differs from BJA_Configuration's, so the two configuration constants name
        ''' separate files.
        ''' </summary>
        Friend Const BEL_Configuration As String = "talvirio_config.xml"

        ''' <summary>
        ''' List file names use the lflbel_ stem, while the matching myDataSetKeys.List_* keys use
        ''' lflbja_. A list file name therefore cannot be built from its dataset key.
        ''' </summary>
        Friend Const BEL_List_Substrat As String = "lflbel_list_substrat.xml"
        Friend Const BEL_List_Berater As String = "lflbel_list_berater.xml"
        Friend Const BEL_List_Einheit As String = "lflbel_list_einheit.xml"
        Friend Const BEL_List_AfaSatz As String = "lflbel_list_afasatz.xml"
        Friend Const BEL_List_BgaBereich As String = "lflbel_list_bgabereich.xml"
        ''' <summary>
        ''' The cost/revenue list and its group list share the ka stem and differ only by the _gr
        ''' suffix.
        ''' </summary>
        Friend Const BEL_List_Kosten_Leistungen As String = "lflbel_list_ka.xml"
        Friend Const BEL_List_Kosten_Leistungen_Gruppe As String = "lflbel_list_ka_gr.xml"
        '*********************************************************************************************
        'Vorlagen
        Friend Const BEL_Vorlage_MaschinenProtokoll As String = "TorveTro_MaschinenProtokoll.pdf"
        ''' <summary>
        ''' Template names carry the .pdf extension and share a prefix with the main program file
        ''' name.
        ''' </summary>
        Friend Const BEL_Vorlage_TankProtokoll As String = "TorveTro_TankProtokoll.pdf"
        Friend Const BEL_Vorlage_Wiegeprotokoll As String = "TorveTro_WiegeProtokoll.pdf"
        Friend Const BEL_Vorlage_Handbuch As String = "TorveTro_Handbuch.pdf"
        '*********************************************************************************************

    End Class
#End Region

#Region "myDataSetKeys: Qualifizierung von DataSets"
    'Keys = Tablenames - DataSets == st_database_....

    Friend Class myDataSetKeys
        '"BriteLor-IXSATRA-Datenbank für die Produktionssteuerung (BEL/BJA)
        Friend Const BriteLor_BEL As String = "LfLBEL"
        Friend Const BriteLor_BJA As String = "LfLBJA"
        '*********************************************************************************************
        'ServerMessage - BEL
        Friend Const BriteLor_BEL_ServerMessage As String = "lflbel_servermessage"
        '*********************************************************************************************
        'Updating - BEL
        Friend Const BriteLor_BEL_version As String = "lflbel_version"
        ''' <summary>
        ''' Same value as BriteLor_BJA_HelpInformation, so both keys name one dataset.
        ''' </summary>
        Friend Const BriteLor_BEL_HelpInformation As String = "lflbja_help"
        '*********************************************************************************************
        Friend Const BriteLor_BJA_HelpInformation As String = "lflbja_help"
        ''' <summary>
        ''' Configuration dataset keys differ from the configuration file names, whose stems are
        ''' lflbel_config and talvirio_config.
        ''' </summary>
        Friend Const Configuration_BJA As String = "lflbja_configuration"
        Friend Const Configuration_BEL As String = "lflbel_configuration"

        ''' <summary>
        ''' The same constant names exist in myDataTableKeys with other values. Here they are
        ''' dataset keys, there they are table names, so always qualify them with the class.
        ''' </summary>
        Friend Const List_Substrat As String = "lflbja_list_substrat"
        Friend Const List_Berater As String = "lflbja_list_berater"
        Friend Const List_Einheit As String = "lflbja_list_einheit"
        Friend Const List_AfaSatz As String = "lflbja_list_afasatz"
        Friend Const List_BgaBereich As String = "lflbja_list_bgabereich"
        Friend Const List_Kosten_Leistungen As String = "lflbja_list_kostenleistungen"
        ''' <summary>
        ''' Ends in _gr like the list file name, whereas the matching table name in myDataTableKeys
        ''' ends in _e1.
        ''' </summary>
        Friend Const List_Kosten_Leistungen_Gruppe As String = "lflbja_list_kostenleistungen_gr"
    End Class
#End Region

#Region "myDataColumnKeys: Qualifizierung von DataColumns"

    ''' <summary>
    ''' Column names used inside the version and server message tables. The values are the names
    ''' found in the data, not the constant names.
    ''' </summary>
    Friend Class myDataColumnKeys
#Region "BJA"
        '*********************************************************************************************
        'Updating - BJA
#Region "Version_File - Server"
        ''' <summary>
        ''' BJA and BEL use the same two column names in their server and application version
        ''' tables. All four tables therefore share one column layout and differ only by the table
        ''' names in myDataTableKeys.
        ''' </summary>
        Friend Const BJA_VersionFile_Server_DataColumnName_Application As String = "application"
        Friend Const BJA_VersionFile_Server_DataColumnName_List As String = "list"
#End Region
#Region "Version_File - Application"
        Friend Const BJA_VersionFile_Application_DataColumnName_Application As String = "application"
        Friend Const BJA_VersionFile_Application_DataColumnName_List As String = "list"
#End Region
        '*********************************************************************************************
#End Region


#Region "BEL"
        '*********************************************************************************************
        'Updating - BEL
#Region "Version_File - Server"
        Friend Const BEL_VersionFile_Server_DataColumnName_Application As String = "application"
        Friend Const BEL_VersionFile_Server_DataColumnName_List As String = "list"
#End Region
#Region "Version_File - Application"
        Friend Const BEL_VersionFile_Application_DataColumnName_Application As String = "application"
        Friend Const BEL_VersionFile_Application_DataColumnName_List As String = "list"
#End Region
        '*********************************************************************************************
#End Region

        '*********************************************************************************************
        'ServerMessage - BEL
#Region "ServerMessage"
        ''' <summary>
        ''' The constant names are English, but most values are German column names; for example,
        ''' title maps to titel and priority to prioritaet. The date and user columns use English
        ''' values.
        ''' </summary>
        Friend Const BEL_ServerMessage_kennung As String = "kennung"
        Friend Const BEL_ServerMessage_title As String = "titel"
        Friend Const BEL_ServerMessage_priority As String = "prioritaet"
        Friend Const BEL_ServerMessage_message As String = "nachricht"
        Friend Const BEL_ServerMessage_weblink As String = "weblink"
        Friend Const BEL_ServerMessage_veroeffentlicht_datum As String = "date"
        Friend Const BEL_ServerMessage_veroeffentlicht_user As String = "user"
        Friend Const BEL_ServerMessage_bild As String = "picturelink"
#End Region
    End Class

#End Region

#Region "myDataTableKeys: Qualifizierung von DataTables"

    ''' <summary>
    ''' Table names inside datasets. All values are lower case except WiegenFunkAutoKey_Definition,
    ''' and the spelling must match the data exactly.
    ''' </summary>
    Friend Class myDataTableKeys
#Region "BJA"
        'Keys = Tablenames
        '*********************************************************************************************
        'Updating - BJA
#Region "Version_File - Server"
        ''' <summary>
        ''' Server and current version tables carry the program prefix, unlike the shared column
        ''' names.
        ''' </summary>
        Friend Const BJA_VersionFile_Server_DataTableName As String = "lflbja_serverversion"
#End Region
#Region "Version_File - Application"
        Friend Const BJA_VersionFile_Application_DataTableName As String = "lflbja_currentversion"
#End Region
        '*********************************************************************************************
#End Region

#Region "BEL"
        'Keys = Tablenames
        '*********************************************************************************************
        'Updating - BEL
#Region "Version_File - Server"
        Friend Const BEL_VersionFile_Server_DataTableName As String = "lflbel_serverversion"
#End Region
#Region "Version_File - Application"
        Friend Const BEL_VersionFile_Application_DataTableName As String = "lflbel_currentversion"
#End Region
        '*********************************************************************************************
#End Region

        '*********************************************************************************************
        'ServerMessage - BEL
#Region "ServerMessage - BEL"
        Friend Const BEL_ServerMessage_DataTableName As String = "message"
#End Region
        Friend Const List_HelpInformation As String = "list_help"
        Friend Const List_Anmerkung As String = "list_anmerkung"
        Friend Const Configuration As String = "config_common"

        Friend Const System_Parameter As String = "systemparam"

        ''' <summary>
        ''' Core production tables use plain lower-case German nouns with no program prefix.
        ''' </summary>
        Friend Const Mandant As String = "mandant"
        Friend Const BearbeitungStatus As String = "bearbeitungstatus"
        Friend Const Lagereingang As String = "lagereingang"
        Friend Const MaschinenEinsatzProtokoll As String = "maschineneinsatz"
        Friend Const Produkte As String = "produkt"
        Friend Const Maschinen As String = "maschine"
        Friend Const Kontakt As String = "kontakt"
        Friend Const Flurstueck As String = "flurstueck"

        ''' <summary>
        ''' The only table name in mixed case; exact comparisons must use this spelling.
        ''' </summary>
        Friend Const WiegenFunkAutoKey_Definition As String = "WiegenFunkAutoKeyDefinition"

        Friend Const Allgemein As String = "allgemein"
        Friend Const Behaelter As String = "behaelter"
        Friend Const BHKW As String = "bhkw"
        Friend Const Substrat As String = "substrateinsatz"

        Friend Const Anschaffungskosten As String = "anschaffungskosten"
        Friend Const Zahlungsstrom As String = "zahlungsstrom"
        Friend Const Leistungen As String = "leistungen"
        Friend Const Betriebskosten As String = "betriebskosten"
        Friend Const Finanzierung As String = "finanzierung"

        Friend Const Inventar As String = "inventar"
        Friend Const Ergaenzungsdaten As String = "ergaenzungsdaten"

        Friend Const GruppenZugehoerigkeit As String = "gruppenzugehoerigkeit"
        Friend Const GruppenDetails As String = "gruppendetails"

        Friend Const List_Kostenarten As String = "list_kostenart"
        ''' <summary>
        ''' The value ends in _e1, so it does not match the _gr suffix of the file name and dataset
        ''' key for the same list.
        ''' </summary>
        Friend Const List_Kosten_Leistungen_Gruppe As String = "list_kostenart_e1"
        Friend Const List_Substrat As String = "list_substrat"
        Friend Const List_Berater As String = "list_berater"
        Friend Const List_Einheit As String = "list_einheit"
        Friend Const List_AfaSatz As String = "list_afasatz"
        Friend Const List_BgaBereich As String = "list_bgabereich"
    End Class


#End Region

End Class
