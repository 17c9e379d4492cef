''' <summary>
''' A modal dialog for entering a harvest measure: the constructor seeds four values, Load shows
''' them or generated defaults in the controls, and OK copies the edited controls back into the
''' private fields. The caller reads the results through the read-only Friend properties after the
''' dialog closes, and only after an OK result do they hold edited text. Cancel leaves the seeded
''' values untouched. Button handlers are attached in Load and detached in Disposed, so each click
''' is handled once per form instance.
''' </summary>
Public Class TorveTro_00009

#Region "Public Properties"
    Private xMandantNummer As String = String.Empty
    Friend ReadOnly Property myMandantNummer As String
        Get
            Return xMandantNummer
        End Get
    End Property

    Private xErntemassnahme_ID As Integer = 0
    Friend ReadOnly Property myErntemassnahme_ID As Integer
        Get
            Return xErntemassnahme_ID
        End Get
    End Property

    Private xErntemassnahme_Date As Date = Date.MinValue
    Friend ReadOnly Property myErntemassnahme_Date As Date
        Get
            Return xErntemassnahme_Date
        End Get
    End Property

    Private xErntemassnahme_Name As String = String.Empty
    Friend ReadOnly Property myErntemassnahme_Name As String
        Get
            Return xErntemassnahme_Name
        End Get
    End Property
#End Region

    Private Sub TorveTro_00009_Disposed(sender As System.Object, e As System.EventArgs) Handles MyBase.Disposed
        ' Detaches the handlers that Load attached.
        RemoveHandler ToolStripButton_Abbrechen.Click, AddressOf Eventhandler_ToolStripButton_Abbrechen_Click
        RemoveHandler ToolStripButton_OK.Click, AddressOf Eventhandler_ToolStripButton_OK_Click
    End Sub
    Private Sub TorveTro_00009_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler ToolStripButton_OK.Click, AddressOf Eventhandler_ToolStripButton_OK_Click
            AddHandler ToolStripButton_Abbrechen.Click, AddressOf Eventhandler_ToolStripButton_Abbrechen_Click

            ' Date.MinValue counts as "no date given", so the picker falls back to the current
            ' time.
            If myErntemassnahme_Date > Date.MinValue Then
                DateTimePicker_Massnahme_Datum.Value = myErntemassnahme_Date
            Else
                DateTimePicker_Massnahme_Datum.Value = Now
            End If

            ' Zero, the field default, still counts as a given number; only negative IDs get the
            ' eight-digit day stamp.
            If myErntemassnahme_ID > -1 Then
                TextBox_Massnahmen_Nr.Text = myErntemassnahme_ID.ToString
            Else
                TextBox_Massnahmen_Nr.Text = Format(Now, "yyyyMMdd")
            End If

            If myErntemassnahme_Name.Length > 0 Then
                TextBox_Massnahmen_Name.Text = myErntemassnahme_Name
            Else
                TextBox_Massnahmen_Name.Text = Format(Now, "yyyyMMdd") & " - Erntemassnahme"
            End If

            ' The Mandant number is shown and edited in the business-name box.
            If myMandantNummer.Length > 0 Then
                TextBox_Betriebsname.Text = myMandantNummer
            Else
                TextBox_Betriebsname.Text = "Betrieb - Eingabe " & Format(Now, "dd.MM.yyyy")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Setting OK tells a ShowDialog caller to read the properties.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            xErntemassnahme_Date = DateTimePicker_Massnahme_Datum.Value
            ' An eight-digit day stamp, at most 99991231, fits in Integer and parses. Non-numeric
            ' or overflowing text stores 0.
            If Integer.TryParse(TextBox_Massnahmen_Nr.Text, xErntemassnahme_ID) = False Then xErntemassnahme_ID = 0
            xErntemassnahme_Name = TextBox_Massnahmen_Name.Text
            xMandantNummer = TextBox_Betriebsname.Text
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Public Sub New(ByRef yMandantNummer As String, _
                   ByRef yErntemassnahme_ID As Integer, _
                   ByRef yErntemassnahme_Date As Date, _
                   ByRef yErntemassnahme_Name As String)
        ' The ByRef arguments are only read here and never written back. The caller receives edits
        ' through the properties, not through its own variables.
        xMandantNummer = yMandantNummer
        xErntemassnahme_ID = yErntemassnahme_ID
        xErntemassnahme_Date = yErntemassnahme_Date
        xErntemassnahme_Name = yErntemassnahme_Name

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub
End Class
