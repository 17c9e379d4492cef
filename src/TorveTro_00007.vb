' Declares the designer-managed part of a Windows Forms form and releases its component container
' when the form is disposed. The controls include a list view, a date picker, toolbar buttons, ten
' numbered check boxes with ten matching text boxes, and three radio buttons. These controls are
' declared as WithEvents fields so that handlers can attach through Handles clauses. Next to the
' controls sit private fields for an MDB connection, a SQL parameter collection, two sets of user
' fields (xold_ and xnew_) and a working path. None of these fields is initialized here, so until
' they are assigned the strings are Nothing and the integers are 0.
Imports System.IO.Directory
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports SQL = TorveTro.TalviRio_SQL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TorveTro_00007
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, when disposing is True,
        ' because during finalization they may already be collected. The container is Nothing when
        ' no designer component needed it, hence the null check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both paths so the Form always frees its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents means that assigning a new control to any of these fields moves every
    ''' Handles-bound handler onto the new instance.
    ''' </summary>
    Friend WithEvents ListView_Bezugsjahr As System.Windows.Forms.ListView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Mandantendaten_uebernehmen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_MandantAnfuegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_MandantEntfernen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Laden_MDB As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage_Gruppierung As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The group check boxes are numbered 01 to 10, the same numbers used by the
    ''' TextBox_GruppenName fields, so adding or removing a group means changing both sets.
    ''' </summary>
    Friend WithEvents CheckBox_Gruppe10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe09 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe08 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe07 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe06 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe05 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe04 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe03 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe02 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppe01 As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Gruppierung_Speichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox_Verschluesselung As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Paket_Verschluesselung_DES As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Paket_Verschluesselung_AES As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Paket_Verschluesselung_Keine As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_GruppenName10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName09 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName08 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName07 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName06 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName05 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName04 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName02 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GruppenName01 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Gruppierung_Namen_speichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Mandant_NeuesMassnahmeAnfuegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Paket_MassnahmeId As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The MDB connection, myConn.DCO_access_mdb.
    ''' </summary>
    Private xMdbConn As myConn.DCO_access_mdb
    ''' <summary>
    ''' Parameter collection type taken through the SQL alias for TalviRio_SQL.
    ''' </summary>
    Private xSqlParamColl As SQL.SqlParamColl

    'Berater-Benutzer, Mandanteneinschränkung, Mandantennummer der Programmpaketdatei 
    'MandantenNummer des ausgewählten Listviewitems
    Private xDialogMandantenNummer As String
    ''' <summary>
    ''' As an Integer this field starts at 0 rather than Nothing, so an unset value cannot be told
    ''' apart from an assigned 0.
    ''' </summary>
    Private xDialogMassnahmenId As Integer

    'Berater-Benutzer, Mandanteneinschränkung
    Private xold_MandantenEinschraenkung As String
    ''' <summary>
    ''' The xold_ set has nine fields: a restriction, name, password, right, client number, an
    ''' integer id, one key field and two Sicherheitscode fields.
    ''' </summary>
    Private xold_UserName As String
    Private xold_UserPW As String
    Private xold_MassnahmeId As Integer
    Private xold_UserRight As String
    ''' <summary>
    ''' The key field and the two Sicherheitscode fields have no xnew_ counterparts, so any copy
    ''' from one set to the other must handle them on their own.
    ''' </summary>
    Private xold_KeyBerater As String
    Private xold_Sicherheitscode1 As String
    Private xold_Sicherheitscode2 As String
    Private xold_MandantenNummer As String

    'Mandant-Benutzer, Mandanteneinschränkung
    Private xnew_UserName As String
    ''' <summary>
    ''' The xnew_ set mirrors six of the xold_ fields under the same suffixes, and its
    ''' xnew_MassnahmeId likewise starts at 0.
    ''' </summary>
    Private xnew_UserPW As String
    Private xnew_MandantenEinschraenkung As String
    Private xnew_UserRight As String
    Private xnew_MandantenNummer As String
    Private xnew_MassnahmeId As Integer

    ''' <summary>
    ''' This path string is Nothing until it is assigned, so it must be set before use.
    ''' </summary>
    Private xWorkingPath_data As String
End Class
