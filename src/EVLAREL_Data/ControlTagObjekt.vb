' Holds the four strings stored in a Windows Forms control's Tag: the GUI data type name, helping
' id, owning table key and key. Code that handles the control can read them from there.
' Set_ControlTagObjekt_by_DTD fills these tags in one pass over all data table definitions and
' their data value objects.
Namespace EVLAREL_Data
Friend Class ControlTagObjekt

    Private xDataType_GUI As String = String.Empty
    Friend Property DataType_GUI As String
        Get
            Return xDataType_GUI
        End Get
        Set(ByVal value As String)
            xDataType_GUI = value
        End Set
    End Property

    Private xHelpingId As String = String.Empty
    Friend Property HelpingId As String
        Get
            Return xHelpingId
        End Get
        Set(ByVal value As String)
            xHelpingId = value
        End Set
    End Property

    Private xOwningTableKey As String = String.Empty
    Friend Property OwningTableKey As String
        Get
            Return xOwningTableKey
        End Get
        Set(ByVal value As String)
            xOwningTableKey = value
        End Set
    End Property

    Private xKey As String = String.Empty
    Friend Property Key As String
        Get
            Return xKey
        End Get
        Set(ByVal value As String)
            xKey = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter order is GUI type name, helping id, owning table key, key.
    ''' Set_ControlTagObjekt_by_DTD passes the DVO's HelpingKey as the helping id.
    ''' </summary>
    Public Sub New(ByVal myDataTypeGUI As String, ByVal myHelpingId As String, ByVal myOwningTableKey As String, ByVal mykey As String)
        xDataType_GUI = myDataTypeGUI
        xHelpingId = myHelpingId
        xOwningTableKey = myOwningTableKey
        xKey = mykey
    End Sub

    ''' <summary>
    ''' Only DVO_Control entries with a non-Nothing Control are tagged, and any earlier Tag on such
    ''' a control is replaced. One Try surrounds both loops, so a single exception stops tagging for
    ''' every remaining entry and shows one message.
    ''' </summary>
    Friend Shared Sub Set_ControlTagObjekt_by_DTD(ByRef myDTD_List As SortedList(Of String, DataTableDefinition))
        Try
            For Each kvp In myDTD_List

                Dim myDTD As DataTableDefinition = kvp.Value

                For Each kvpDVO In myDTD.DataValueObjects

                    Dim myDVO As DataValueObject = kvpDVO.Value
                    If TypeOf myDVO Is DVO_Control Then
                        Dim myDVO_Control As DVO_Control = CType(myDVO, DVO_Control)
                        If myDVO_Control.Control IsNot Nothing Then

                            ' A DVO_Control without a GUI type gets an empty GUI type name, so
                            ' the remaining controls are still tagged.
                            myDVO_Control.Control.Tag = New ControlTagObjekt(If(myDVO_Control.DataType_GUI Is Nothing, String.Empty, myDVO_Control.DataType_GUI.FullName), myDVO_Control.HelpingKey, myDVO_Control.OwningTableKey, myDVO_Control.Key)

                        End If
                        ' This only clears the local variable; the control keeps its new tag.
                        myDVO_Control = Nothing
                    End If

                Next
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

End Class
End Namespace
