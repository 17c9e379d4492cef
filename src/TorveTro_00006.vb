''' <summary>
''' Shows an about and license dialog. The constructor takes an application version date, a
''' data-model version date, an optional time limit and a text for the toolbar text box, and stores
''' the dates in private fields that read-only properties expose. When the form loads, those
''' properties fill the version labels and decide whether a blue time-limit notice appears. A
''' zero-padded sorted list of license paragraphs is then joined into the rich text box. The toolbar
''' exit button closes the dialog with an OK result, and the Load, exit and Disposed handlers each
''' report any exception in a message box instead of passing it on.
''' </summary>
Public Class TorveTro_00006

    ''' <summary>
    ''' Assigning Nothing to a Date gives the default Date value, not a null reference, and Load
    ''' treats that default as meaning there is no time limit.
    ''' </summary>
    Private xVersionTimeLimit As Date = Nothing
    Friend ReadOnly Property GetVersionTimeLimit() As Date
        Get
            ' Assigning to the property name sets the Get result, so this returns the field that
            ' the constructor set.
            GetVersionTimeLimit = xVersionTimeLimit
        End Get
    End Property

    Private xVersionDate_Application As Date = Nothing
    Friend ReadOnly Property GetVersionDate_Application() As Date
        Get
            GetVersionDate_Application = xVersionDate_Application
        End Get
    End Property

    Private xVersionDate_DataModel As Date = Nothing
    Friend ReadOnly Property GetVersionDate_DataModel() As Date
        Get
            GetVersionDate_DataModel = xVersionDate_DataModel
        End Get
    End Property

    '########################################################################################
    Private Sub Eventhandler_ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
        Try
            ' Setting OK first lets a caller that opened the form with ShowDialog read a normal
            ' result once Close ends the dialog.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub TorveTro_00006_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Detaches the delegate that Load attached with AddHandler, so the button no longer
            ' refers to it once the form is disposed.
            RemoveHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    '########################################################################################
    'Laden des Formulars
    Private Sub TorveTro_00006_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler ToolStripButton_Exit.Click, AddressOf Eventhandler_ToolStripButton_Exit_Click

            ' Both version dates use the day.month.four-digit-year pattern, followed by a suffix
            ' that tells the two labels apart.
            Label_Version_Application.Text = Format(GetVersionDate_Application, "dd.MM.yyyy") & " (Anwendung)"
            Label_Version_DataModel.Text = Format(GetVersionDate_DataModel, "dd.MM.yyyy") & " (Datenmodell)"

            ' The comparison with Nothing is a comparison with the default Date, so any date the
            ' constructor received other than that default shows the notice.
            If GetVersionTimeLimit <> Nothing Then
                With Label_VersionTimeLimit_Info
                    .Visible = True
                    ' The notice uses the year-month-day pattern, which differs from the dotted
                    ' pattern used for the version labels.
                    .Text = "(Betaversion mit zeitlicher Begrenzung: " & Format(GetVersionTimeLimit, "yyyy-MM-dd") & ")"
                    .ForeColor = Color.Blue
                End With
            Else
                ' The label is hidden explicitly, so a designer setting that left it visible
                ' cannot show an empty or stale notice.
                Label_VersionTimeLimit_Info.Visible = False
            End If

            Label_Copyright.Text = "" & Chr(169) & " 2009-" & Now.Year.ToString & ", " & "Max Mustermann, BriteLor-Agrarökonomie. Alle Rechte vorbehalten."

            '-----------------------------------------------------------------------------------------------------------------------------------------
            Dim d As New SortedList(Of String, String)
            ' Each key is the entry count before the Add, padded to five digits, so the keys run
            ' 00000, 00001 and so on, and no key repeats. The padding keeps the sorted order equal
            ' to the insertion order: unpadded, the eleventh key "10" would sort before "2". Empty
            ' strings become blank spacer lines between the headings and the paragraphs.
            With d
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Hinweis")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Bitte lesen Sie die folgenden Abschnitte sorgfältig durch. Mit der Installation der Software erklären Sie Ihr ausdrückliches Einverständnis, an die Bestimmungen des Lizenzvertrages gebunden zu sein. Wenn Sie mit den folgenden Bestimmungen nicht einverstanden sind, dürfen Sie die Software nicht verwenden.")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Inhaber von Rechten")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Das Programm unterliegt dem nationalen und internationalen Schutz des Urheberrechts. Alle aus dem Urheberrecht resultierenden Rechte stehen dem Programmierer des Instituts für Agrarökonomie der Musterländischen Agrarforschungsanstalt (im Folgenden Lizenzgeber genannt) zu. Das Urheberrecht umfasst insbesondere den Programmcode, die Dokumentation, das Erscheinungsbild, die Struktur und Organisation der Programmdateien, die Programmnamen, Logos und andere Darstellungsformen innerhalb der Software.")
                .Add(.Count.ToString.PadLeft(5, "0"), "Alle Rechte vorbehalten, einschließlich Rechten an geistigem Eigentum. Der Anwender der Software (im Folgenden Lizenznehmer genannt) erhält nur das individuelle, private Nutzungsrecht an der Software. Ein Erwerb von Rechten an der Software selbst ist damit nicht verbunden. Der Lizenzgeber behält sich alle Veröffentlichungs-, Vervielfältigungs-, Bearbeitungs- und Verwertungsrechte an der Software vor.")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Umfang der Benutzung")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Der Lizenzgeber gewährt dem Lizenznehmer, insofern die Nutzung dem vereinbarten Gebrauch entspricht (d.h. es werden die Ziele des bundesweiten Gruppenvergleichs unterstützt), das einfache, nicht ausschließliche und persönliche Recht,")
                ' vbTab after the dash indents each list item's text to the next tab stop in the
                ' rich text box.
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software und die damit erstellten Berichte unentgeltlich zu nutzen,")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software und die damit erstellten Berichte auf unbestimmte Zeit zu nutzen,")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software und die damit erstellten Berichte kommerziell zu nutzen,")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software und die damit erstellten Berichte zu vervielfältigen, um die Kopie an Mandanten des Gruppenvergleichs weiterzugeben.")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software und die damit erstellten Berichte in einem Netzwerk zu nutzen")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Eine Kopie der Software zu Archivierungszwecken anzufertigen oder die Software auf die Festplatte des Computers zu kopieren und die Originaldatenträger zu archivieren.")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Besondere Beschränkungen")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Der Lizenznehmer hat keinen Anspruch auf:")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Ersatz von entstandenen Schäden jeglicher Art (vgl. Kapitel 'Haftungsausschluss'),")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Technischen Support jeglicher Art, Aktualisierungen oder Updates der Software, selbst wenn der Hersteller der Software von der Möglichkeit von Programmfehlern unterrichtet wurde.")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Dem Lizenznehmer ist es insbesondere untersagt,")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Über den im Abschnitt 'Umfang der Benutzung' (s. Kapitel 'Umfang der Benutzung') genannten Rahmen hinaus Kopien der Software, ganz oder auszugsweise, auf anderen Datenträgern zu fertigen,")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software ganz oder teilweise entgeltlich zu verwerten, insbesondere diese ganz oder teilweise zu vermieten oder entgeltlich zu verleihen oder entgeltlich Unterlizenzen zu vergeben,")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software dauerhaft oder für eine verbleibende Lizenzlaufzeit einem Dritten zu überlassen")
                .Add(.Count.ToString.PadLeft(5, "0"), "-" & vbTab & "Die Software zurückzuentwickeln, zu entkompilieren, zu dissamblieren oder auf andere Weise zu versuchen, den Quellcode der Software zugänglich zu machen, die Software zu ändern, zu übersetzen oder davon abgeleitete Produkte zu erstellen,")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Haftungsausschluss")
                .Add(.Count.ToString.PadLeft(5, "0"), String.Empty)
                .Add(.Count.ToString.PadLeft(5, "0"), "Unabhängig davon, ob eines der hierin dargelegten Rechtsmittel seinen wesentlichen Zweck nicht erfüllt, sind der Hersteller der Software oder dessen Lieferanten in keinem Fall ersatzpflichtig für irgendwelche direkten oder indirekten Folge- oder ähnlichen Schäden (eingeschlossen sind Schäden aus entgangenem Gewinn oder Verlust von Daten), die aufgrund der Benutzung der Software oder der Unfähigkeit, die Software zu verwenden, entstehen, selbst wenn der Hersteller der Software von der Möglichkeit solcher Schäden unterrichtet wurde.")
                .Add(.Count.ToString.PadLeft(5, "0"), "Der Lizenznehmer wird ausdrücklich darauf hingewiesen, dass er von den auf seinen Computer befindlichen Daten regelmäßig in ausreichenden Zeitabständen (in der Regel wöchentlich) Sicherungskopien anzufertigen hat. Des weiteren soll er keine Datei aus dem Programmverzeichnis ohne vorherige Sicherung löschen. Tut er dies nicht, verstößt er gegen seine Schadensminderungsobliegenheit. Der Lizenzgeber haftet nicht für infolge dieser Verstöße entstandene Schäden.")
            End With
            ' SortedList enumerates its keys in ascending string order, which the padded keys make
            ' equal to the order in which the paragraphs were added.
            For Each k As String In d.Keys
                ' Each value is appended with a CRLF, so the text ends with a line break after the
                ' last paragraph. Because the text is only appended to and never cleared, a second
                ' Load would repeat the whole text.
                RichTextBox_Lizenz.Text &= d.Item(k) & vbCrLf
            Next

        Catch ex As Exception
            ' A failure anywhere in Load stops the remaining steps, so labels or license text set
            ' after the failing step stay at their designer values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    '########################################################################################

    Sub New(ByVal yVersionDate_Application As Date, ByVal yVersionDate_DataModel As Date, ByVal yVersionTimeLimit As Date, Optional ByVal LocalBetriebsnummer As String = "unbekannt")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ToolStripTextBox_Betriebsnummer.Text = LocalBetriebsnummer

        ' The two version dates are stored here and read back only through the properties when
        ' Load runs, so the labels show the values passed to the constructor.
        xVersionDate_Application = yVersionDate_Application
        xVersionDate_DataModel = yVersionDate_DataModel

        ' A caller that passes Nothing or the default Date here hides the time-limit notice, and
        ' any other value is shown as the end of a time-limited beta.
        xVersionTimeLimit = yVersionTimeLimit

        '---------------------
        ToolStripButton_Exit.Select()

    End Sub
End Class
