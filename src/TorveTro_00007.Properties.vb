' Holds the form's state accessors and cleanup. Two read-only properties hand out the database
' connection and the SQL parameter collection held in backing fields. The client-number setter
' stores its value and keeps the form in step with it: it fills the package text boxes and
' switches the client-dependent toolbar buttons on or off. Its empty-value case falls back to the
' saved restriction kept by old_MandantenEinschraenkung. When the form is disposed, its control
' event handlers are detached.
Option Explicit On
Option Strict On

Imports TorveTro.TalviRio_SQL

Partial Public Class TorveTro_00007
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the backing field xMdbConn; with no setter, callers cannot replace the connection
    ''' through this property.
    ''' </summary>
    Friend ReadOnly Property myMdbConn As myConn.DCO_access_mdb
        Get
            Return xMdbConn
        End Get
    End Property
    Friend ReadOnly Property mySqlParamColl As SQLParamColl
        Get
            Return xSqlParamColl
        End Get
    End Property

    'Mandanten
    Friend Property DialogMandantenNummer As String
        Get
            Return xDialogMandantenNummer
        End Get
        Set(ByVal Value As String)
            ' Stores the value, then mirrors it into the package client-number text box so that
            ' the field and the display agree.
            xDialogMandantenNummer = Value
            TextBox_Paket_Mandantennummer.Text = Value
            Dim int_userright As Integer = 0
            ' A user right that does not parse as a whole number counts as 0, so it still takes
            ' the branch below. For example, "abc" becomes 0, while "-1" parses to -1 and leaves
            ' the restriction box unchanged.
            If Integer.TryParse(xold_UserRight, int_userright) = False Then int_userright = 0
            ' For any non-negative right, a non-empty number becomes the restriction, and an empty
            ' one restores the saved restriction. For example, right 0 with value "" makes the box
            ' show xold_MandantenEinschraenkung.
            If int_userright >= 0 Then
                If Value.Length > 0 Then
                    TextBox_Paket_Mandanteneinschränkung.Text = Value
                Else
                    TextBox_Paket_Mandanteneinschränkung.Text = xold_MandantenEinschraenkung
                End If
            End If
            ' A right of 10 or more passes both checks, and each check writes the same text.
            If int_userright >= 10 Then
                If Value.Length > 0 Then
                    TextBox_Paket_Mandanteneinschränkung.Text = Value
                Else
                    TextBox_Paket_Mandanteneinschränkung.Text = xold_MandantenEinschraenkung
                End If
            End If
            ' The six client-dependent actions (loading the MDB, removing the client, adding a
            ' measure, taking over client data, saving group names and saving group assignments)
            ' are enabled only while a client number is set. An empty string disables all of them.
            If Value.Length > 0 Then
                ToolStripButton_Laden_MDB.Enabled = True
                ToolStripButton_MandantEntfernen.Enabled = True
                ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Enabled = True
                ToolStripButton_Mandantendaten_uebernehmen.Enabled = True
                ToolStripButton_Gruppierung_Namen_speichern.Enabled = True
                ToolStripButton_Gruppierung_Speichern.Enabled = True
            Else
                ToolStripButton_Laden_MDB.Enabled = False
                ToolStripButton_MandantEntfernen.Enabled = False
                ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Enabled = False
                ToolStripButton_Mandantendaten_uebernehmen.Enabled = False
                ToolStripButton_Gruppierung_Namen_speichern.Enabled = False
                ToolStripButton_Gruppierung_Speichern.Enabled = False
            End If
        End Set
    End Property

    'Massnahme
    Friend Property DialogMassnahmenId As Integer
        Get
            Return xDialogMassnahmenId
        End Get
        Set(ByVal Value As Integer)
            ' Only stores the id; unlike the client-number setter, it updates no control.
            xDialogMassnahmenId = Value
        End Set
    End Property
    Friend Property old_MandantenEinschraenkung As String
        Get
            Return xold_MandantenEinschraenkung
        End Get
        Set(ByVal Value As String)
            ' Besides storing the value, shows it in the client tab's restriction box. The
            ' client-number setter reads this field back when it is given an empty number.
            xold_MandantenEinschraenkung = Value
            TextBox_Mandant_Einschraenkung.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs once the form is disposed and detaches the click, validating and selection-change
    ''' handlers from the toolbar buttons, buttons, text box and both list views.
    ''' </summary>
    Private Sub TorveTro_00007_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            RemoveHandler Me.ToolStripButton_Exit.Click, AddressOf Me.Eventhandler_ToolStripButton_Exit_Click
            RemoveHandler Me.ToolStripButton_Mandantenpaket_erstellen.Click, AddressOf Me.Eventhandler_ToolStripButton_Mandantenpaket_Speichern_Click

            'Mandant-TAB
            '-------------------------------------
            RemoveHandler Me.Button_Mandant_Kalenderjahr.Click, AddressOf Me.Eventhandler_Button_Mandant_Kalenderjahr_Click
            RemoveHandler Me.Button_Mandant_Betriebsnummer.Click, AddressOf Me.Eventhandler_Button_Mandant_Betriebsnummer_Click
            RemoveHandler Me.ToolStripButton_MandantAnfuegen.Click, AddressOf Me.Eventhandler_Button_Mandant_Anfuegen_Click
            RemoveHandler Me.ToolStripButton_Mandant_NeuesMassnahmeAnfuegen.Click, AddressOf Me.Eventhandler_Button_Mandant_Massnahme_Anfuegen_Click
            RemoveHandler Me.ToolStripButton_Laden_MDB.Click, AddressOf Me.Eventhandler_Button_Mandant_Oeffnen_Click
            RemoveHandler Me.ToolStripButton_MandantEntfernen.Click, AddressOf Me.Eventhandler_ToolStripButton_MandantEntfernen_Click
            RemoveHandler Me.ToolStripButton_Mandantendaten_uebernehmen.Click, AddressOf Me.Eventhandler_ToolStripButton_Mandantendaten_Uebernehmen_MDB_Click
            'GRUPPIERUNGS Tab buttons
            '-------------------------------------
            RemoveHandler Me.ToolStripButton_Gruppierung_Speichern.Click, AddressOf Me.Eventhandler_ToolStripButton_GruppenZuordnung_Speichern_Click
            RemoveHandler Me.ToolStripButton_Gruppierung_Namen_speichern.Click, AddressOf Me.Eventhandler_ToolStripButton_GruppenNamen_Speichern_Click

            'TEXTBOXE
            '-------------------------------------
            RemoveHandler Me.TextBox_Paket_Mandanteneinschränkung.Validating, AddressOf Me.Eventhandler_TextBox_Paket_Mandanteneinschränkung_Validating

            'ITEMS Auswahl
            '-------------------------------------
            RemoveHandler Me.ListView_Mandanten.ItemSelectionChanged, AddressOf Me.Eventhandler_ListView_Mandanten_ItemSelectionChanged
            RemoveHandler Me.ListView_Bezugsjahr.ItemSelectionChanged, AddressOf Me.Eventhandler_ListView_MassnahmeId_ItemSelectionChanged
        Catch ex As Exception
            ' Any exception raised while detaching is shown as a warning box titled "Hinweis"
            ' rather than escaping the disposal handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
End Class
