Option Explicit On

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms

Namespace EVLAREL_Module
Partial Friend Class EVLAREL_Module_BZABiogas
    Inherits EVLAREL_Module

    '########################################################################################################
    ' ----------- Categorie (1) -- Modul-Eigenschaften                                                  ########
    '########################################################################################################
    Friend Shared vAutoStart_AllowWithoutLogin_AndUserRigthsMandant As Boolean = True '== neu, damit Aufruf im Katalog-Modus ohne Login und und ohne Mandanten- und anwenderbezogene Info's

    ''' <summary>
    ''' Each encryption setting must be one of the two literals named in its comment, spelled
    ''' exactly as written there. List files are AES-encrypted.
    ''' </summary>
    Friend Shared vListFileEncryption As String = "FileEndocing_AES" '== "FileEndocing_AES" oder "FileEncoding_No" 
    ''' <summary>
    ''' Default data files stay unencrypted, while optional data files below use AES.
    ''' </summary>
    Friend Shared vDefaultDataFileEncryption As String = "FileEncoding_No" '== "FileEndocing_AES" oder "FileEncoding_No" 
    Friend Shared vOptionalDataFileEncryption As String = "FileEndocing_AES" '== "FileEndocing_AES" oder "FileEncoding_No" 
    ''' <summary>
    ''' Group files use AES both by default and optionally.
    ''' </summary>
    Friend Shared vDefaultGroupFileEncryption As String = "FileEndocing_AES" '== "FileEndocing_AES" oder "FileEncoding_No" 
    Friend Shared vOptionalGroupFileEncryption As String = "FileEndocing_AES" '== "FileEndocing_AES" oder "FileEncoding_No" 

    '########################################################################################################
    ' ----------- Categorie (2) -- Versionierung des Programmcodes, der Datenmodelle und des Sprachmodells  ######
    '########################################################################################################
    'VersionStart soll die erste Verion dieses Programmcodes repräsentieren
    Private Shared vKey As String = "EVLAREL_Module_BZABiogas"
    ''' <summary>
    ''' These dates are written as Date literals (month/day/year), which do not depend on the
    ''' current culture's date format.
    ''' </summary>
    Friend Shared vVersion As Date = #8/18/2011#
    'Auf Grund von Versions+änderungen zu ändernde ausgewählte Dates zum Steuern von Abläufen bzw Anpassungen 
    Private Shared vVersionCurrent_Application As Date = #11/1/2011# '== Current Version des Programmcodes
    ''' <summary>
    ''' This date goes to the base class separately from the application date. Per the note above,
    ''' change it when the data model changes.
    ''' </summary>
    Private Shared vVersionCurrent_DataModel As Date = #11/5/2011# '== Current Version des Datenmodells
    ''' <summary>
    ''' The texts have their own version date, so it can stay at the start date while the program
    ''' and data model move on.
    ''' </summary>
    Private Shared vVersionCurrent_KeyFigures As Date = #8/18/2011# '== Current Version der Key-Figures für Framework-Texte und Lable-Texte

    '########################################################################################################
    ' ----------- Categorie (3) -- Testversionen  #############################################################
    '########################################################################################################
    Private Shared vEndDateOfTestVersion As Date = "31.12.2011" '== Datum nur bei TestModule vorhanden, Ansonsten '== Year 1900 und davor 
    Private Shared vIs_CD_ROM_VERSION As Boolean = False

    '########################################################################################################
    ' ----------- Categorie (4) -- Mandanten, Navigationsleiste und Hauptmenü- bzw Bildschirmkopf -- ###########
    '########################################################################################################
    Private Shared vApplicationName_Label As String = "LANNETOR-Standard" & vbNewLine & "BZA Biogas"
    ''' <summary>
    ''' The two leading spaces are part of the title text.
    ''' </summary>
    Private Shared vApplicationName_Title As String = "  Musterinstitut Beispielstadt (MIB)  -  BZA Biogas (nach LANNETOR-Standard)"
    ''' <summary>
    ''' Must match an existing primary key in the data_sets table. Changing it points this module at
    ''' a different data set.
    ''' </summary>
    Private Shared vApplication_DataSetKey As String = "lflbayern_bzabiogas" '== primary key in tabelle "data_sets"

    Public Sub New()
        ' Must stay the first statement. The ten values are passed by position, so their order has
        ' to match the base constructor's parameter list.
        MyBase.New(vKey, vVersion, vVersionCurrent_Application, vVersionCurrent_DataModel, vVersionCurrent_KeyFigures, vEndDateOfTestVersion, vIs_CD_ROM_VERSION, vApplicationName_Label, vApplicationName_Title, vApplication_DataSetKey)
        Try
            '####################################################
            ' write shared variables to shared properties

            xAutoStart_AllowWithoutLogin_AndUserRigthsMandant = vAutoStart_AllowWithoutLogin_AndUserRigthsMandant  '== EVLAREL_Module_BZABiogas
            ' The encryption choices are copied only after the base constructor has returned, so
            ' code run inside that constructor does not get them from here.
            xListFileEncryption = vListFileEncryption
            xDefaultDataFileEncryption = vDefaultDataFileEncryption
            xOptionalDataFileEncryption = vOptionalDataFileEncryption
            xDefaultGroupFileEncryption = vDefaultGroupFileEncryption
            xOptionalGroupFileEncryption = vOptionalGroupFileEncryption

            '####################################################
        Catch ex As Exception
            '== nothing
        End Try
    End Sub


End Class
End Namespace
