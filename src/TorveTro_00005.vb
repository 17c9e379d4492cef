' Implements a confirm-or-cancel dialog whose two buttons close the form and report the choice
' through DialogResult. Their click handlers are attached when the form loads and detached when it
' is disposed, so the buttons do nothing until Load has run.
#Region "Imports"

Imports System

#End Region ' Imports

''' <summary>
''' TorveTro_00005 
''' Datum: 11.05.2012
''' </summary>
''' <remarks></remarks>
Public Class TorveTro_00005

#Region "Eventhandler Button_Uebernehmen"

    Private Sub Eventhandler_Button_Uebernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' DialogResult is set before Close so that a caller using ShowDialog reads OK once the
            ' form closes.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Any error is shown to the user in a message box rather than passed on to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_Button_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' This mirrors the accept handler but reports Cancel to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region ' Eventhandler Button_Uebernehmen

#Region "EventHandler Form"

    Private Sub TorveTro_00005_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' These remove exactly the two handlers added in Load, keeping the attach and detach
            ' calls paired.
            RemoveHandler Me.Button_Abbrechen.Click, AddressOf Eventhandler_Button_Abbrechen_Click
            RemoveHandler Me.Button_Uebernehmen.Click, AddressOf Eventhandler_Button_Uebernehmen_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub TorveTro_00005_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.Button_Abbrechen.Click, AddressOf Eventhandler_Button_Abbrechen_Click
            AddHandler Me.Button_Uebernehmen.Click, AddressOf Eventhandler_Button_Uebernehmen_Click
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region ' EventHandler_Form

End Class
