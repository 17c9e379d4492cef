Imports TorveTro.TalviRio_SQL
Imports System.Data.OleDb
Imports System.Environment
Imports System.Math
Imports System.Management
Imports TorveTro.myConn
Imports myErrorHandling
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripButton_Maschine_Import As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabPage_Ergaenzungsdaten As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel_Tab_Ergaenzungsdaten As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip_Ergaenzungsdaten As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel_Ergaenzungsdaten As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Ergaenzungsdaten_DieselKraftstoff As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Tab_Ergaenzungsdaten As System.Windows.Forms.TextBox
    Friend WithEvents Button_Tab_Ergaenzungsdaten As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_Handbuch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Kontakt_Export_DGV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Produkt_Export_DGV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Maschine_Export_DGV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Lagereingang_Export_DGV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Maschineneinsatz_Export_DGV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox_90001 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox_90003 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_90002 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox_90004 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Gewerbebetrieb As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_Lagereingang_Netto_verbuchen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator


    ' Benutzerdefinierte Variablen / Strings  ###############################################################################################
    ' Variable zur Steuerung der GUI Anzeige der DatenQuelle im Statusstrip

    ' Erzeugt eine Sortierte List mit ServerMessage  ########################################################################################


    ' Globale Deklaration der SQLStruktur ###################################################################################################

    ' Globale Deklaration für die Listen ####################################################################################################

    ' Globale Deklaration in Hiflsvariablen ################################################################################################

    ' Objektvariable für die Datenverbindung
    Private xDataConnection_XML As DCO                                               ' Objektvariable für die XML Datenablage 
    ' Objektvariable für die Datenverbindung
    Private xDataConnection_MDB As DCO                                               ' Objektvariable für die AccessDB Datenablage
    ' Objektvariable für die Datenverbindung
    Private xDataConnection_pgSQL As DCO                                             ' Objektvariable für die postgreSQL Datenablage
    ' Definiert ein String, welcher angibt welche Datenablagevarinaten verfügbar sind 
    ' Definition des MDB DateiNames


    ' Global für alle sortierte List mit Informationen zum Tabellenaufbau der TrackingDB ####################################################

    ' String Variable globaler AppPath ####################################################################################################

    ' Deklaration für die Header informationen 

    ''' <summary>
    ''' Date starts at Date.MinValue until a value is assigned.
    ''' DateTimePicker_Erntemassnahme_Startdatum throws ArgumentOutOfRangeException for any value
    ''' below its MinDate, so this unset value must be checked before it is written to the picker.
    ''' </summary>
    Private xErntemassnahme_Date As Date

    ' Definiert ein Variable welche das beenden der Applikation kennzeichnet -> vorher abfrage / problem wegen closing im Programmteil LOGIN


    ' String Variablen für die angemeldeten Benutzer -> werden beim Login vergeben und für die Anmeldung und Abmeldung benötigt

    ' Erzeugt eine Globale Variable in welcher der OPen mit Dialog oder zuvor ausgwählte Dateiname gehalten wird

    ' Erzeugt die Globale Varibale welche den Lizenzgeber speichert. -> Die Datei welches nur gelesen werden kann

    ' Erzeugt die Globale Varibale welche das Ausstellungsdatum des Volkumpfangsscheines speichert. -> Die Datei welches nur gelesen werden kann


End Class
