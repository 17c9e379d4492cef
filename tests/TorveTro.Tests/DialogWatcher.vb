Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a job opens (message boxes, file dialogs, the program's own
''' dialogs) from a timer on the test's thread, so that a job runs as a user runs it. Message box
''' texts are recorded; a message box that no handler takes is closed.
''' </summary>
Friend Class DialogWatcher
    Implements IDisposable

    Private WithEvents xTimer As New Timer With {.Interval = 100}
    Private ReadOnly xHandler As Func(Of Form, Boolean)
    Private ReadOnly xSeen As New HashSet(Of Form)
    Friend ReadOnly Messages As New List(Of String)

    Friend Sub New(Optional ByVal yHandler As Func(Of Form, Boolean) = Nothing)
        xHandler = yHandler
        xTimer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles xTimer.Tick
        For Each xForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If xForm.Modal AndAlso xSeen.Add(xForm) Then xForm.BeginInvoke(New Action(Sub() Handle(xForm)))
        Next
    End Sub

    ' Runs after the tick has returned, so that a dialog which the answer opens is answered too.
    Private Sub Handle(ByVal yForm As Form)
        Dim xText As String = MessageText(yForm)
        If xText IsNot Nothing Then Messages.Add(xText)
        If xHandler IsNot Nothing AndAlso xHandler(yForm) Then Return
        ' A form that no one took yet is looked at again on a later tick.
        If xText IsNot Nothing Then Answer(yForm, DialogResult.OK) Else xSeen.Remove(yForm)
    End Sub

    ''' <summary>The text of a message box, or Nothing for any other form.</summary>
    Friend Shared Function MessageText(ByVal yForm As Form) As String
        Dim xField As FieldInfo = yForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(xField Is Nothing, Nothing, CStr(xField.GetValue(yForm)))
    End Function

    ''' <summary>Clicks the message box button with the result, else closes the form with it.</summary>
    Friend Shared Function Answer(ByVal yForm As Form, ByVal yResult As DialogResult) As Boolean
        Dim xButtons = yForm.Controls.OfType(Of Button)().Where(Function(b) b.DialogResult = yResult).ToList()
        If xButtons.Count > 0 Then
            xButtons(0).PerformClick()
        Else
            yForm.DialogResult = yResult
        End If
        Return True
    End Function

    ''' <summary>Types the path into an open or save file dialog and confirms it.</summary>
    Friend Shared Function ChooseFile(ByVal yForm As Form, ByVal yPath As String) As Boolean
        Dim xOwnerField As FieldInfo = yForm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim xDialog As FileDialog = If(xOwnerField Is Nothing, Nothing, TryCast(xOwnerField.GetValue(yForm), FileDialog))
        If xDialog Is Nothing Then Return False
        Dim xFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", xFlags).GetValue(xDialog), ComboBox).Text = yPath
        CType(GetType(FileDialog).GetField("openSaveButton", xFlags).GetValue(xDialog), Button).PerformClick()
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        xTimer.Stop()
        xTimer.Dispose()
    End Sub
End Class
