' Keeps the application's fixed names and values as compile-time constants, grouped by kind into
' Friend classes. The groups cover mandant key rules, server download locations, directory and
' file names, desktop shortcuts, and the names of data sets, tables, columns and configuration
' items. There are no methods or shared state. Because Friend constants are compiled into each
' place that uses them, changing a value here changes every reference in the assembly. Several
' groups repeat the same name in different forms, so related entries must be kept in step.
Option Strict On
Option Explicit On

Imports System.Xml

Namespace EVLAREL_Basics
    Friend Class myMandant
        ''' <summary>
        ''' Works together with the required prefix below. The mandant segment in the example data
        ''' file name is "DE-" followed by twelve zeros, which is 3 + 12 = 15 characters, so it
        ''' meets both rules.
        ''' </summary>
        Friend Const myConst_MandantenSchluessel_Pflichtstellenzahl As Integer = 15
        Friend Const myConst_MandantenSchluessel_Pflichtbeginn As String = "DE-"
    End Class
    Friend Class myURI
        ''' <summary>
        ''' Several server addresses end in names that also appear in myFileKeys. The version XML
        ''' and RTF entries match VersionInformation_Server_xml and VersionInformation_Server_rtf.
        ''' The two system downloads match the DLL_ executable names, and the start entry matches
        ''' BJA_ApplicationFile_StartAssistent. Renaming a file therefore means changing both
        ''' classes.
        ''' </summary>
        Friend Const BJA_URI_Server_Files_default As String = "http://www.farmtools.example/mirror/bja/"
        Friend Const BJA_URI_Server_VersionFile_xml As String = "http://www.farmtools.example/mirror/bja/update/lflbja_version_server.xml"
        Friend Const BJA_URI_Server_VersionFile_rtf As String = "http://www.farmtools.example/mirror/bja/update/lflbja_message_server.rtf"
        Friend Const BJA_URI_Server_ReportViewer_exe As String = "http://www.farmtools.example/mirror/system/ReportViewer.exe"
        Friend Const BJA_URI_Server_DotNetFx_exe As String = "http://www.farmtools.example/mirror/system/dotnetfx.exe"
        ''' <summary>
        ''' Holds only a folder address and ends with a slash, like the default files location
        ''' above.
        ''' </summary>
        Friend Const BJA_URI_Server_KeyFile_base As String = "http://www.farmtools.example/mirror/bja/user/"
        Friend Const BJA_URI_Server_StartApplication As String = "http://www.farmtools.example/mirror/bja/TalviRio_BJA_start.exe"
        Friend Const BJA_URI_InternetInformationLink As String = "http:\\www.farmtools.example"
    End Class
    Friend Class myDirectoryKeys
        Friend Const BJA_ApplicationDirectory_Name As String = "TalviRio_BJA"
        Friend Const BJA_WorkingSubdirectory_Berater_Name_Prefix As String = "Mandant_"
        Friend Const BJA_DownloadSubDirectory As String = "Update"
        Friend Const BJA_DataSubDirectory As String = "Daten"
        Friend Const BJA_ListSubDirectory As String = "Listen"
        Friend Const BJA_VorlageSubDirectory As String = "Vorlagen"
    End Class
    Friend Class myDesktopLinkFiles
        ''' <summary>
        ''' Each shortcut name ends in ".lnk" and is paired with a description text for the same
        ''' shortcut.
        ''' </summary>
        Friend Const BEL_DesktopLinkFile As String = "Biomasse-Ernte-Logistik (BEL).lnk"
        Friend Const BEL_DesktopLinkFile_Description As String = "Starten Sie die Anwendung BriteLor-Biomasse-Ernte-Logistik (BriteLor-BEL). Weitere Infos unter: http:\\www.farmtools.example"
        Friend Const BJA_DesktopLinkFile As String = "LANNETOR-BZA Biogas.lnk"
        Friend Const BJA_DesktopLinkFile_Description As String = "Starten Sie die BriteLor-Anwendung BZA Biogas (nach LANNETOR-Standard). Weitere Infos unter: http:\\www.farmtools.example"

    End Class
    Friend Class myIconFiles
        Friend Const BJA_ApplicationIcon As String = "TalviRio_BJA.ico"
    End Class
    Friend Class myFileKeys
        Friend Const BJA_ApplicationFile As String = "TalviRio_BJA.exe"
        Friend Const BEL_ApplicationFile As String = "TorveTro.exe"
        Friend Const BJA_ApplicationFile_StartAssistent As String = "TalviRio_BJA_start.exe"
        Friend Const BJA_UpdateBatchFile As String = "update_bja.bat"
        ''' <summary>
        ''' The key file name is split into a prefix and a suffix instead of being stored as one
        ''' full name.
        ''' </summary>
        Friend Const BJA_KeyFile_praefix As String = "lflbja_keyfile"
        Friend Const BJA_KeyFile_suffix As String = ".xml"
        Friend Const BJA_Lizenzdatei_rtf As String = "TalviRio_BJA_Lizenztext.rtf"
        Friend Const BJA_ReadMe_rtf As String = "TalviRio_BJA_ReadMe.rtf"
        Friend Const BJA_Data_MDB_DataBaseFile As String = "LfLBJA.mdb"
        ''' <summary>
        ''' Its name contains a mandant segment in the format set by myMandant, and it uses its own
        ''' extension rather than ".xml".
        ''' </summary>
        Friend Const BJA_Data_ExampleXMLFile As String = "BZABiogas_DE-000000000000_20100101.britelor"
        Friend Const DLL_ReportViewer_Exe_Name As String = "ReportViewer.exe"
        Friend Const DLL_DotNetFx_Exe_Name As String = "dotnetfx.exe"
        Friend Const DLL_Shell32_COM_Interop As String = "Interop.Shell32.dll"

        ''' <summary>
        ''' The client names match the server names except that "client" replaces "server".
        ''' </summary>
        Friend Const VersionInformation_Client As String = "lflbja_version_client.xml"
        Friend Const VersionInformation_Client_rtf As String = "lflbja_message_client.rtf"
        Friend Const VersionInformation_Server_xml As String = "lflbja_version_server.xml"
        Friend Const VersionInformation_Server_rtf As String = "lflbja_message_server.rtf"

        Friend Const BJA_HelpInformation As String = "lflbja_help.xml"

        ''' <summary>
        ''' Both applications use the same value, but these are separate constants, so editing one
        ''' leaves the other unchanged.
        ''' </summary>
        Friend Const Configuration_BJA As String = "config.xml"
        Friend Const Configuration_BEL As String = "config.xml"

        ''' <summary>
        ''' Each list file name is the matching data set name in myDataSetKeys plus ".xml". The two
        ''' cost and revenue lists are the exceptions: their file names use the short "ka" form,
        ''' while their data set names spell out "kostenleistungen".
        ''' </summary>
        Friend Const List_Substrat As String = "lflbja_list_substrat.xml"
        Friend Const List_Berater As String = "lflbja_list_berater.xml"
        Friend Const List_Einheit As String = "lflbja_list_einheit.xml"
        Friend Const List_AfaSatz As String = "lflbja_list_afasatz.xml"
        Friend Const List_BgaBereich As String = "lflbja_list_bgabereich.xml"
        Friend Const List_Kosten_Leistungen As String = "lflbja_list_ka.xml"
        Friend Const List_Kosten_Leistungen_Gruppe As String = "lflbja_list_ka_gr.xml"

        Friend Const BJA_Info_Handbuch As String = "TalviRio_BJA_Handbuch.pdf"
        Friend Const BJA_Info_Installation As String = "TalviRio_BJA_Installation.pdf"
        Friend Const BJA_Info_InventarZuordnung As String = "TalviRio_BJA_Info_InventarZuordnung.pdf"
        Friend Const BJA_Info_DatenEingabe As String = "TalviRio_BJA_Info_Dateneingabe.pdf"

    End Class
    Friend Class myDataSetKeys
        Friend Const BriteLor_BEL As String = "LfLBEL"
        Friend Const BriteLor_BJA As String = "LfLBJA"
        Friend Const BriteLorBayern_BZABiogas As String = "lflbayern_bzabiogas"
        Friend Const BriteLor_BJA_version As String = "lflbja_version"
        Friend Const BriteLor_BJA_HelpInformation As String = "lflbja_help"

        ''' <summary>
        ''' Both applications use the same data set name, just as both configuration file names in
        ''' myFileKeys are equal.
        ''' </summary>
        Friend Const Configuration_BJA As String = "configuration"
        Friend Const Configuration_BEL As String = "configuration"

        Friend Const List_Substrat As String = "lflbja_list_substrat"
        Friend Const List_Berater As String = "lflbja_list_berater"
        Friend Const List_Einheit As String = "lflbja_list_einheit"
        Friend Const List_AfaSatz As String = "lflbja_list_afasatz"
        Friend Const List_BgaBereich As String = "lflbja_list_bgabereich"
        Friend Const List_Kosten_Leistungen As String = "lflbja_list_kostenleistungen"
        Friend Const List_Kosten_Leistungen_Gruppe As String = "lflbja_list_kostenleistungen_gr"
    End Class
    Friend Class myDataColumnKeys
        ''' <summary>
        ''' The server and application column names are identical, so the same column name reads
        ''' either version table.
        ''' </summary>
        Friend Const BJA_VersionFile_Server_DataColumnName_Application As String = "application"
        Friend Const BJA_VersionFile_Server_DataColumnName_List As String = "list"
        Friend Const BJA_VersionFile_Application_DataColumnName_Application As String = "application"
        Friend Const BJA_VersionFile_Application_DataColumnName_List As String = "list"
    End Class
    Friend Class myDataTableKeys
        ''' <summary>
        ''' Unlike the column names, the server and current version tables have different names.
        ''' </summary>
        Friend Const BJA_VersionFile_Server_DataTableName As String = "lflbja_serverversion"
        Friend Const BJA_VersionFile_Application_DataTableName As String = "lflbja_currentversion"
        Friend Const List_HelpInformation As String = "list_help"
        Friend Const List_Anmerkung As String = "list_anmerkung"
        Friend Const Configuration As String = "config_common"
        Friend Const System_Parameter As String = "systemparam"
        Friend Const Mandant As String = "mandant"
        ''' <summary>
        ''' Holds the same value as GruppenDefinition further down, so both constants name one
        ''' table.
        ''' </summary>
        Friend Const Gruppe As String = "gruppe"
        ' --- Daten_Eingabe_Stoffstrom
        Friend Const KeyFigureValue As String = "kennwert"

        Friend Const BearbeitungStatus As String = "bearbeitungstatus"
        ' Bunker
        Friend Const Lagereingang As String = "lagereingang"
        ' Verfahrensübersicht
        Friend Const MaschinenEinsatzProtokoll As String = "maschineneinsatz"
        Friend Const Produkte As String = "produkt"
        Friend Const Maschinen As String = "maschine"
        Friend Const Kontakt As String = "kontakt"
        ' Anlageninfo
        Friend Const Allgemein As String = "allgemein"
        Friend Const Behaelter As String = "behaelter"
        Friend Const BHKW As String = "bhkw"
        ' Daten_Eingabe
        ' Stoffstrom
        Friend Const Substrat As String = "substrateinsatz"
        ' Daten_Eingabe
        ' Finanzen
        Friend Const Anschaffungskosten As String = "anschaffungskosten"
        Friend Const Zahlungsstrom As String = "zahlungsstrom"
        Friend Const Leistungen As String = "leistungen"
        Friend Const Betriebskosten As String = "betriebskosten"
        Friend Const Finanzierung As String = "finanzierung"
        Friend Const Inventar As String = "inventar"
        Friend Const Personal As String = "personal"

        Friend Const Ergaenzungsdaten As String = "ergaenzungsdaten"

        Friend Const GruppenZugehoerigkeit As String = "gruppenzugehoerigkeit"
        Friend Const GruppenDefinition As String = "gruppe"

        Friend Const List_Kostenarten As String = "list_kostenart"
        ''' <summary>
        ''' This table name is not the same as List_Kosten_Leistungen_Gruppe in myDataSetKeys or
        ''' myFileKeys, so each key must be looked up in its own class.
        ''' </summary>
        Friend Const List_Kosten_Leistungen_Gruppe As String = "list_kostenart_e1"

        ''' <summary>
        ''' These table names are the matching myDataSetKeys names with the "lflbja_" prefix
        ''' removed.
        ''' </summary>
        Friend Const List_Substrat As String = "list_substrat"
        Friend Const List_Berater As String = "list_berater"
        Friend Const List_Einheit As String = "list_einheit"
        Friend Const List_AfaSatz As String = "list_afasatz"
        Friend Const List_BgaBereich As String = "list_bgabereich"
    End Class
    Friend Class myDataItemKeys
        ''' <summary>
        ''' The two configuration item keys differ only in their final part, data versus list.
        ''' </summary>
        Friend Const config_path_workingdirectory_data As String = "path_workingdirectory_data"
        Friend Const config_path_workingdirectory_list As String = "path_workingdirectory_list"
    End Class
End Namespace
