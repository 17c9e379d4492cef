' Base class describing one column of a data table. It holds the owning table key, key, column
' order, source and GUI data types, NOT NULL and auto-increment flags, a helping key and three
' assistant flags. All values come from the constructor; only the key (through SetKey) and
' HelpingKey can change later. DVO_Control builds on this class, and DataTableDefinition stores
' instances by key.
Namespace EVLAREL_Data
Friend MustInherit Class DataValueObject

    Private xKey As String = String.Empty
    Friend ReadOnly Property Key As String
        Get
            Return xKey
        End Get
    End Property
    ''' <summary>
    ''' Write-only counterpart to the read-only Key, so the key can be assigned after construction.
    ''' DVO_Control relies on this because it passes String.Empty as the key.
    ''' </summary>
    Friend WriteOnly Property SetKey As String
        Set(value As String)
            xKey = value
        End Set
    End Property


    Private xDataColumnOrder As Integer = 0
    ''' <summary>
    ''' Both types stay Nothing if the constructor receives Nothing.
    ''' ControlTagObjekt.Set_ControlTagObjekt_by_DTD then uses an empty GUI type name.
    ''' </summary>
    Private xDataType_Source As System.Type
    Private xDataType_GUI As System.Type
    Private xNotNull As Boolean = False
    Private xAutoIncrement As Boolean = False
    Private xHelpingKey As String = String.Empty
    Private xOwningTableKey As String = String.Empty

    Private xHas_Assistent_Help As Boolean = False
    Private xHas_Assistent_Note As Boolean = False
    Private xHas_Assistent_Validate As Boolean = False

    Friend ReadOnly Property OwningTableKey As String
        Get
            Return xOwningTableKey
        End Get
    End Property

#Region "Assistenten"
    Friend ReadOnly Property Has_Assistent_Help As Boolean
        Get
            Return xHas_Assistent_Help
        End Get
    End Property
    Friend ReadOnly Property Has_Assistent_Note As Boolean
        Get
            Return xHas_Assistent_Note
        End Get
    End Property
    Friend ReadOnly Property Has_Assistent_Validate As Boolean
        Get
            Return xHas_Assistent_Validate
        End Get
    End Property

#End Region

    Friend ReadOnly Property DataColumnOrder As Integer
        Get
            Return xDataColumnOrder
        End Get
    End Property

    Friend ReadOnly Property DataType_Source As System.Type
        Get
            Return xDataType_Source
        End Get
    End Property

    Friend ReadOnly Property DataType_GUI As System.Type
        Get
            Return xDataType_GUI
        End Get
    End Property
    Friend ReadOnly Property NotNull As Boolean
        Get
            Return xNotNull
        End Get
    End Property
    Friend ReadOnly Property AutoIncrement As Boolean
        Get
            Return xAutoIncrement
        End Get
    End Property

    Friend Property HelpingKey As String
        Get
            Return xHelpingKey
        End Get
        Set(value As String)
            xHelpingKey = value
        End Set
    End Property

    ''' <summary>
    ''' The parameters put Validating before Note, while the fields are declared as Help, Note,
    ''' Validate. Callers passing the flags by position must follow the parameter order.
    ''' </summary>
    Public Sub New(ByVal myOwningTableKey As String, ByVal myKey As String, ByVal myHasAssistent_Help As Boolean, ByVal myHasAssistent_Validating As Boolean, ByVal myHasAssistent_Note As Boolean, ByVal myDataColumnOrder As Integer, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)

        xOwningTableKey = myOwningTableKey

        xHas_Assistent_Help = myHasAssistent_Help
        xHas_Assistent_Validate = myHasAssistent_Validating
        xHas_Assistent_Note = myHasAssistent_Note

        xKey = myKey
        xDataColumnOrder = myDataColumnOrder
        xDataType_Source = myDatatype_Source
        xDataType_GUI = myDatatype_GUI
        xNotNull = myNotNull
        xAutoIncrement = myAutoIncrement
        xHelpingKey = myHelpingKey

    End Sub


End Class
End Namespace
