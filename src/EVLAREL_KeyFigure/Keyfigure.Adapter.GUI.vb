Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TorveTro.EVLAREL_Module

Namespace EVLAREL_KeyFigure
    ''' <summary>
    ''' Holds display settings for the key figure dialog and gets no value.
    ''' </summary>
    Class keyfigureAdapterGUI
        Inherits keyfigureAdapter

        ''' <summary>
        ''' The key is a shared field rather than a constant, so every instance returns the same
        ''' value through GetAdapterTypeKey, and reassigning it at run time changes the key for all
        ''' instances at once.
        ''' </summary>
        Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_GUI"
        Friend Overrides ReadOnly Property GetAdapterTypeKey As String
            Get
                Return vAdapterTypeKey
            End Get
        End Property

        ''' <summary>
        ''' Each private setting field is assigned only in the constructors and exposed through a
        ''' read-only property, so an instance's settings stay fixed after construction.
        ''' </summary>
        Private xKeyFigureDialog_Visible As Boolean
        Friend ReadOnly Property GetKeyFigureDialog_Visible As Boolean
            Get
                Return xKeyFigureDialog_Visible
            End Get
        End Property
        ''' <summary>
        ''' The group name may be Nothing; GetAdapterBeschreibung passes it to its row unchanged,
        ''' with no "-" fallback.
        ''' </summary>
        Private xKeyFigureDialog_GroupName As String
        Friend ReadOnly Property GetKeyFigureDialog_GroupName As String
            Get
                Return xKeyFigureDialog_GroupName
            End Get
        End Property
        ''' <summary>
        ''' Stored as passed, with no range check.
        ''' </summary>
        Private xNachkommastellen As Integer
        ''' <summary>
        ''' GetAdapterBeschreibung writes this value with ToString, so a negative count such as -1
        ''' shows as "-1".
        ''' </summary>
        Friend ReadOnly Property GetNachkommastellen As Integer
            Get
                Return xNachkommastellen
            End Get
        End Property

        ''' <summary>
        ''' The reference project and group names are stored and exposed but not written into the
        ''' description rows.
        ''' </summary>
        Private xReferenceProjectName As String
        Friend ReadOnly Property GetReferenceProjectName As String
            Get
                Return xReferenceProjectName
            End Get
        End Property

        Private xReferenceGroupName As String
        Friend ReadOnly Property GetReferenceGroupName As String
            Get
                Return xReferenceGroupName
            End Get
        End Property

        ''' <summary>
        ''' Both alignment strings are kept exactly as given, with no check against a set of allowed
        ''' values.
        ''' </summary>
        Private xAlign_Horizontal As String
        Friend ReadOnly Property GetAlign_Horizontal As String
            Get
                Return xAlign_Horizontal
            End Get
        End Property
        Private xAlign_Vertical As String
        Friend ReadOnly Property GetAlign_Vertical As String
            Get
                Return xAlign_Vertical
            End Get
        End Property

        ''' <summary>
        ''' The format code is an arbitrary string held as passed; the description prints it as is,
        ''' or "-" when it is Nothing.
        ''' </summary>
        Private xFormatcode As String
        Friend ReadOnly Property GetFormatcode As String
            Get
                Return xFormatcode
            End Get
        End Property

        ''' <summary>
        ''' This shorter constructor leaves the alignments and the format code as Nothing. The
        ''' description then shows "-" for each of them.
        ''' </summary>
        Public Sub New(ByVal yKeyFigureDialog_Visible As Boolean, _
                       ByVal yKeyFigureDialog_GroupName As String, _
                       ByVal yNachkommastellen As Integer, _
                       ByVal yReferenceProjectName As String, ByVal yReferenceGroupName As String)

            ' Only these five fields are assigned, so the two alignments and the format code keep
            ' their default of Nothing.
            xKeyFigureDialog_Visible = yKeyFigureDialog_Visible
            xKeyFigureDialog_GroupName = yKeyFigureDialog_GroupName
            xNachkommastellen = yNachkommastellen
            xReferenceProjectName = yReferenceProjectName
            xReferenceGroupName = yReferenceGroupName
        End Sub
        ''' <summary>
        ''' Sets every setting, including the alignments and the format code.
        ''' </summary>
        Public Sub New(ByVal yKeyFigureDialog_Visible As Boolean, _
                       ByVal yKeyFigureDialog_GroupName As String, _
                        ByVal yNachkommastellen As Integer, _
                        ByVal yReferenceProjectName As String, ByVal yReferenceGroupName As String, _
                        ByVal yAlign_Horizontal As String, ByVal yAlign_Vertical As String, _
                        ByVal yFormatcode As String)

            ' These five assignments match the shorter constructor one for one, so a new shared
            ' setting must be added to both constructors.
            xKeyFigureDialog_Visible = yKeyFigureDialog_Visible
            xKeyFigureDialog_GroupName = yKeyFigureDialog_GroupName
            xNachkommastellen = yNachkommastellen
            xReferenceProjectName = yReferenceProjectName
            xReferenceGroupName = yReferenceGroupName

            ' Passing Nothing for these three arguments gives the same description as the shorter
            ' constructor, while an empty string prints an empty cell instead of "-".
            xAlign_Horizontal = yAlign_Horizontal
            xAlign_Vertical = yAlign_Vertical
            xFormatcode = yFormatcode

        End Sub

        ''' <summary>
        ''' Group name, visibility and decimal places are always written as they are. Format code
        ''' and alignments fall back to "-" only when they are Nothing, so an empty string is
        ''' written as empty.
        ''' </summary>
        Friend Overrides Sub GetAdapterBeschreibung(ByRef yDGV As System.Windows.Forms.DataGridView)
            ' If any row call throws, the rows added so far stay in the grid, the remaining rows
            ' are skipped and the error becomes a message box.
            Try
                ' The first row has an empty label and value; the section header that follows is
                ' the only call here with a fifth argument, True.
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Dialog-Einstellungen", String.Empty, yDGV, True)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Gruppenname", GetKeyFigureDialog_GroupName, yDGV)
                ' Boolean.ToString writes "True" or "False", not a localized word.
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Sichtbar", GetKeyFigureDialog_Visible.ToString, yDGV)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Nachkommastellen", GetNachkommastellen.ToString, yDGV)
                ' The test is Is Nothing, not String.IsNullOrEmpty, which is why only a missing
                ' value falls back to "-".
                If GetFormatcode Is Nothing Then
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Format-Code", "-", yDGV)
                Else
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Format-Code", GetFormatcode.ToString, yDGV)
                End If
                If GetAlign_Horizontal Is Nothing Then
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Ausrichtung horizontal", "-", yDGV)
                Else
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Ausrichtung horizontal", GetAlign_Horizontal, yDGV)
                End If
                If GetAlign_Vertical Is Nothing Then
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Ausrichtung vertikal", "-", yDGV)
                Else
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Ausrichtung vertikal", GetAlign_Vertical, yDGV)
                End If
            Catch ex As Exception
                ' The exception is shown and not rethrown, so the caller gets a normal return with
                ' a partly filled grid.
                MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
            End Try
        End Sub

    End Class
End Namespace
