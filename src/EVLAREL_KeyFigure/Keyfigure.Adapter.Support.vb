' Describes a support entry for a key figure: it keeps a help ID given at construction and writes
' it, under a "Support" heading, into a description grid.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TorveTro.EVLAREL_Module

Namespace EVLAREL_KeyFigure
    Class keyfigureAdapterSupport
        Inherits keyfigureAdapter

        Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_Support"
        Friend Overrides ReadOnly Property GetAdapterTypeKey As String
            Get
                Return vAdapterTypeKey
            End Get
        End Property

        Private xHelpId As String = String.Empty
        Friend ReadOnly Property GetHelpId As String
            Get
                Return xHelpId
            End Get
        End Property

        Public Sub New(ByVal yHelpId As String)
            xHelpId = yHelpId
        End Sub

        ''' <summary>
        ''' Overrides GetAdapterBeschreibung itself rather than GetAdapterBeschreibung_, writing a
        ''' spacer row, the heading and the help ID; grid errors go to a message box.
        ''' </summary>
        Friend Overrides Sub GetAdapterBeschreibung(ByRef yDGV As System.Windows.Forms.DataGridView)
            Try
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Support", String.Empty, yDGV, True)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Hilfe-ID", GetHelpId, yDGV)
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
            End Try
        End Sub

    End Class
End Namespace
