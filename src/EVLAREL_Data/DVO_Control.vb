' Ties a data value object to the Windows Forms control that edits it. All column metadata goes to
' DataValueObject, and this class keeps the control reference.
Namespace EVLAREL_Data
Friend Class DVO_Control
    Inherits DataValueObject

    ''' <summary>
    ''' Set only in the constructor. The read-only property returns this same control object.
    ''' </summary>
    Private xControl As System.Windows.Forms.Control = Nothing
    Friend ReadOnly Property Control As System.Windows.Forms.Control
        Get
            Return xControl
        End Get
    End Property

    Public Sub New(ByVal myOwningTableKey As String, ByVal myHasAssistent_Help As Boolean, ByVal myHasAssistent_Validating As Boolean, ByVal myHasAssistent_Note As Boolean, ByVal myDataColumnOrder As Integer, ByRef myControl As System.Windows.Forms.Control, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)

        ' Key starts as String.Empty and can be set afterwards through DataValueObject.SetKey.
        ' DataTableDefinition.Add_DataValueObject assigns the list key through
        ' functions.SetDVOKey.
        MyBase.New(myOwningTableKey, String.Empty, myHasAssistent_Help, myHasAssistent_Validating, myHasAssistent_Note, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)

        xControl = myControl

    End Sub


End Class
End Namespace
