' A login dialog whose constructor stores a test-version end date that Load later reads. Load
' clears the name and password boxes, attaches the button and key handlers, and shows the expiry
' notice when a date was given. Disposed detaches the same handlers. Pressing Enter in the
' password box takes the login button's path, which returns OK only once the license box is
' ticked. Cancel returns Cancel, and the event handlers swallow any exception.
Option Explicit On
Option Strict On

Public Class TorveTro_00004

    ''' <summary>
    ''' A Date set to Nothing holds Date.MinValue, which here means no end date.
    ''' </summary>
    Private xEndDateOfTestVersion As Date = Nothing

    Private Sub Eventhandler_Button_Anmelden_Click(sender As System.Object, e As System.EventArgs)
        Try

            '   Prüfen auf Häkchen bei Lizenzvereinbarung
            '   ---------------------------------------------------
            If Me.CheckBox_Lizenzvereinbarung.Checked = False Then
                MsgBox("Sie müssen mit den Lizenzvereinbarungen einverstanden sein, um die Anwendung nutzen zu können." & vbCrLf & vbCrLf & _
                       "Bitte beachten Sie das entsprechende Häkchen.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, _
                       "Hinweis zur Anmeldung")
                ' The dialog stays open and DialogResult stays unset.
                Exit Sub
            End If

            ' The caller reads this value as the result of ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Eventhandler_Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs)
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TorveTro_00004_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Detaches exactly the three handlers that Load attached.
            RemoveHandler Button_Abbrechen.Click, AddressOf Me.Eventhandler_Button_Abbrechen_Click
            RemoveHandler Button_Anmelden.Click, AddressOf Me.Eventhandler_Button_Anmelden_Click
            RemoveHandler TextBox_UserPW.KeyDown, AddressOf Me.Eventhandler_TextBox_UserPW_KeyDown
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TorveTro_00004_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            TextBox_Username.Clear()
            TextBox_UserPW.Clear()
            AddHandler Button_Abbrechen.Click, AddressOf Me.Eventhandler_Button_Abbrechen_Click
            AddHandler Button_Anmelden.Click, AddressOf Me.Eventhandler_Button_Anmelden_Click
            AddHandler TextBox_UserPW.KeyDown, AddressOf Me.Eventhandler_TextBox_UserPW_KeyDown

            Label_Hinweis.Visible = False
            ' Any date after Date.MinValue shows the notice, in dd.MM.yyyy form.
            If xEndDateOfTestVersion > Nothing Then
                Label_Hinweis.Visible = True
                Label_Hinweis.Text = "Prototyp-Version - verfügbar bis " & Format(xEndDateOfTestVersion, "dd.MM.yyyy") & "."
            End If

            Me.ActiveControl = TextBox_Username
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Eventhandler_TextBox_UserPW_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        Try
            ' KeyData includes modifier keys, so Shift+Enter does not match.
            If e.KeyData = Keys.Enter Then
                ' The login handler ignores sender and e, so passing Nothing is harmless.
                Me.Eventhandler_Button_Anmelden_Click(Nothing, Nothing)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New(myEndDateOfTestVersion As Date)
        InitializeComponent()

        ' Set before Load runs, so the notice can read it.
        xEndDateOfTestVersion = myEndDateOfTestVersion

    End Sub

End Class
