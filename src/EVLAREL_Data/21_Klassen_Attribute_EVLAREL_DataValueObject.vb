' Defines small DataValueObject subclasses for values that are not plain table columns: a toolbar
' button, a single arbitrary object, a SQL parameter key, a grid column description and a list
' item. Every constructor forwards the shared metadata to the base constructor with String.Empty
' in the second position, then stores its own extra data. That metadata is the owning table key,
' the assistant flags, the column order, the source and GUI types, and the not-null and
' auto-increment flags. Each extra field is written only inside a constructor and read through a
' read-only property, so an instance cannot change after creation. Option Strict Off lets this
' file use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Namespace EVLAREL_Data

#Region "Hilfs-Klasse für einen SonderFall DataValueObject(NON Variable)"

    ''' <summary>
    ''' Carries the base metadata together with a ToolStripButton reference, which is read back
    ''' through Control.
    ''' </summary>
    Friend Class DVO_ToolStripButton
        Inherits DataValueObject

        ''' <summary>
        ''' Nothing else writes this field, so Control returns exactly the button passed to the
        ''' constructor, or Nothing if Nothing was passed.
        ''' </summary>
        Private xControl As ToolStripButton = Nothing

#Region "Property"

        Friend ReadOnly Property Control() As ToolStripButton
            Get
                Return xControl
            End Get
        End Property

#End Region

        ''' <summary>
        ''' myControl is declared ByRef but is only read, so the caller's variable is never changed.
        ''' The field keeps the object the variable pointed to at call time, even if the caller
        ''' later reassigns that variable.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, _
                       ByVal myHasAssistent_Help As Boolean, _
                       ByVal myHasAssistent_Validating As Boolean, _
                       ByVal myHasAssistent_Note As Boolean, _
                       ByVal myDataColumnOrder As Integer, _
                       ByRef myControl As ToolStripButton, _
                       ByVal myDatatype_Source As Type, _
                       ByVal myDatatype_GUI As Type, _
                       ByVal myNotNull As Boolean, _
                       ByVal myAutoIncrement As Boolean, _
                       ByVal myHelpingKey As String)
            ' The second base argument is String.Empty in every class of this file. All other
            ' arguments pass through unchanged and in the order received.
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, _
                       myAutoIncrement, _
                       myHelpingKey)

            ' Assigned after MyBase.New because Visual Basic requires the base constructor call to
            ' be the first statement of a derived constructor.
            xControl = myControl
        End Sub

    End Class

    ''' <summary>
    ''' Holds one arbitrary value next to the base metadata. The value is not checked here against
    ''' myDatatype_Source or myDatatype_GUI.
    ''' </summary>
    Friend Class DVO_SingleValue
        Inherits DataValueObject

        ''' <summary>
        ''' Typed Object, so it may hold a boxed value type, a reference or Nothing. ValueObject
        ''' returns it as stored.
        ''' </summary>
        Private xValueObject As Object = Nothing

#Region "Property"

        Friend ReadOnly Property ValueObject() As Object
            Get
                Return xValueObject
            End Get
        End Property

#End Region

        ''' <summary>
        ''' As with the button class, the ByRef argument is only read. ValueObject keeps what the
        ''' argument held at call time, and later reassignment of the caller's variable does not
        ''' change it.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, _
                       ByVal myHasAssistent_Help As Boolean, _
                       ByVal myHasAssistent_Validating As Boolean, _
                       ByVal myHasAssistent_Note As Boolean, _
                       ByVal myDataColumnOrder As Integer, _
                       ByRef myValueObject As Object, _
                       ByVal myDatatype_Source As Type, _
                       ByVal myDatatype_GUI As Type, _
                       ByVal myNotNull As Boolean, _
                       ByVal myAutoIncrement As Boolean, _
                       ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, _
                       myAutoIncrement, _
                       myHelpingKey)

            ' The only write to xValueObject, so the value is fixed for the lifetime of the
            ' instance.
            xValueObject = myValueObject

        End Sub

    End Class

    ''' <summary>
    ''' Stores only the key string of a SQL parameter next to the base metadata. No SqlParameter is
    ''' created or touched in this class.
    ''' </summary>
    Friend Class DVO_SqlParam
        Inherits DataValueObject

        ''' <summary>
        ''' The field starts empty, but the constructor overwrites it unconditionally. If Nothing is
        ''' passed, SqlParamKey therefore returns Nothing rather than an empty string.
        ''' </summary>
        Private xSqlParamKey As String = String.Empty

#Region "Property"
        Friend ReadOnly Property SqlParamKey() As String
            Get
                Return xSqlParamKey
            End Get
        End Property

#End Region

        Public Sub New(ByVal myOwningTableKey As String, _
                       ByVal myHasAssistent_Help As Boolean, _
                       ByVal myHasAssistent_Validating As Boolean, _
                       ByVal myHasAssistent_Note As Boolean, _
                       ByVal myDataColumnOrder As Integer, _
                       ByRef mySqlParamKey As String, _
                       ByVal myDatatype_Source As Type, _
                       ByVal myDatatype_GUI As Type, _
                       ByVal myNotNull As Boolean, _
                       ByVal myAutoIncrement As Boolean, _
                       ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, _
                       myAutoIncrement, _
                       myHelpingKey)

            ' The ByRef key is copied into the field and never written back, so the caller's
            ' string variable stays unchanged.
            xSqlParamKey = mySqlParamKey

        End Sub

    End Class

    ''' <summary>
    ''' Describes one DataGridView column. It holds grid settings (header, width, visibility,
    ''' read-only flag, sort and auto-size modes, display index) and combo-box settings (data source
    ''' table name, value and display members, drop-down item count, auto-complete). Three
    ''' constructors fill progressively more of these fields. Any field a constructor does not set
    ''' keeps its initializer value.
    ''' </summary>
    Friend Class DVO_Column
        Inherits DataValueObject

        Private x_DgvColumnType As String = String.Empty
        Private x_Name As String = String.Empty
        Private x_HeaderText As String = String.Empty
        Private x_DataPropertyName As String = String.Empty
        ''' <summary>
        ''' These initializers are what the shorter constructors leave in place. For example, a
        ''' column built with the first constructor reports xWidth 150, xVisible False and
        ''' xMaxDropDownItems 10.
        ''' </summary>
        Private x_Width As Integer = 150

        Private x_Visible As Boolean = False
        Private x_ReadOnly As Boolean = False
        Private x_AutoComplete As Boolean = False
        ''' <summary>
        ''' No initializer here, so until a constructor sets them these two hold their enum types'
        ''' default values.
        ''' </summary>
        Private x_SortMode As System.Windows.Forms.DataGridViewColumnSortMode
        Private x_AutoSizeMode As System.Windows.Forms.DataGridViewAutoSizeColumnMode
        Private x_DisplayIndex As Integer = 0
        Private x_DataSource_DT_Name As String = String.Empty

        Private x_ValueMember As String = String.Empty
        Private x_DisplayMember As String = String.Empty
        Private x_MaxDropDownItems As Integer = 10
        ''' <summary>
        ''' Typed Object, but both constructors that set it receive a String parameter. After
        ''' construction it therefore holds a String or Nothing.
        ''' </summary>
        Private x_DefaultValue As Object = Nothing


#Region "Property"

        ''' <summary>
        ''' Each x-prefixed property returns its backing field unchanged and has no setter. A
        ''' column's settings can only be chosen through a constructor.
        ''' </summary>
        Friend ReadOnly Property xDgvColumnType() As String
            Get
                Return x_DgvColumnType
            End Get
        End Property

        Friend ReadOnly Property xHeaderText() As String
            Get
                Return x_HeaderText
            End Get
        End Property

        Friend ReadOnly Property xWidth() As Integer
            Get
                Return x_Width
            End Get
        End Property

        Friend ReadOnly Property xVisible() As Boolean
            Get
                Return x_Visible
            End Get
        End Property

        Friend ReadOnly Property xReadOnly() As Boolean
            Get
                Return x_ReadOnly
            End Get
        End Property

        Friend ReadOnly Property xAutoComplete() As Boolean
            Get
                Return x_AutoComplete
            End Get
        End Property

        Friend ReadOnly Property xSortMode() As System.Windows.Forms.DataGridViewColumnSortMode
            Get
                Return x_SortMode
            End Get
        End Property

        Friend ReadOnly Property xAutoSizeMode() As System.Windows.Forms.DataGridViewAutoSizeColumnMode
            Get
                Return x_AutoSizeMode
            End Get
        End Property

        Friend ReadOnly Property xDataSource_DT_Name() As String
            Get
                Return x_DataSource_DT_Name
            End Get
        End Property

        Friend ReadOnly Property xValueMember() As String
            Get
                Return x_ValueMember
            End Get
        End Property

        Friend ReadOnly Property xDisplayMember() As String
            Get
                Return x_DisplayMember
            End Get
        End Property

        Friend ReadOnly Property xMaxDropDownItems() As Integer
            Get
                Return x_MaxDropDownItems
            End Get
        End Property

        Friend ReadOnly Property xDisplayIndex() As Integer
            Get
                Return x_DisplayIndex
            End Get
        End Property

        Friend ReadOnly Property xDefaultValue() As Object
            Get
                Return x_DefaultValue
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Sets only the base metadata. Every column field keeps its initializer: empty strings,
        ''' width 150, not visible, not read-only, no auto-complete, display index 0, ten drop-down
        ''' items and no default value.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, _
                       ByVal myHasAssistent_Help As Boolean, _
                       ByVal myHasAssistent_Validating As Boolean, _
                       ByVal myHasAssistent_Note As Boolean, _
                       ByVal myDataColumnOrder As Integer, _
                       ByVal myDatatype_Source As Type, _
                       ByVal myDatatype_GUI As Type, _
                       ByVal myNotNull As Boolean, _
                       ByVal myAutoIncrement As Boolean, _
                       ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, _
                       myAutoIncrement, _
                       myHelpingKey)

        End Sub

        ''' <summary>
        ''' Full form that also sets the combo-box data. The parameter order differs from the field
        ''' order: the display index comes before the column type, and myHelpingKey is last instead
        ''' of following myAutoIncrement. Callers must match this order, since most neighbouring
        ''' parameters share a type and a swap would compile silently.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, _
                       ByVal myHasAssistent_Help As Boolean, _
                       ByVal myHasAssistent_Validating As Boolean, _
                       ByVal myHasAssistent_Note As Boolean, _
                       ByVal myDataColumnOrder As Integer, _
                       ByVal myDatatype_Source As Type, _
                       ByVal myDatatype_GUI As Type, _
                       ByVal myNotNull As Boolean, _
                       ByVal myAutoIncrement As Boolean, _
                       ByVal _DisplayIndex As Integer, _
                       ByVal _DgvColumnType As String, _
                       ByVal _HeaderText As String, _
                       ByVal _DefaultValue As String, _
                       ByVal _Width As Integer, _
                       ByVal _Visible As Boolean, _
                       ByVal _ReadOnly As Boolean, _
                       ByVal _SortMode As System.Windows.Forms.DataGridViewColumnSortMode, _
                       ByVal _AutoSizeMode As System.Windows.Forms.DataGridViewAutoSizeColumnMode, _
                       ByVal _DataSource_DT_Name As String, _
                       ByVal _ValueMember As String, _
                       ByVal _DisplayMember As String, _
                       ByVal _MaxDropDownItems As Integer, _
                       ByVal _AutoComplete As Boolean, _
                       ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, _
                       myAutoIncrement, _
                       myHelpingKey)

            ' The assignments run inside Try. If one throws, the exception text appears in a
            ' message box and the constructor returns normally, leaving every later field at its
            ' initializer value.
            Try
                x_DgvColumnType = _DgvColumnType

                x_DisplayIndex = _DisplayIndex
                x_HeaderText = _HeaderText
                ' The String parameter is stored in an Object field without conversion, so
                ' xDefaultValue returns the same string the caller passed.
                x_DefaultValue = _DefaultValue
                x_Width = _Width

                x_Visible = _Visible
                x_ReadOnly = _ReadOnly
                x_AutoComplete = _AutoComplete
                x_SortMode = _SortMode
                x_AutoSizeMode = _AutoSizeMode
                x_DataSource_DT_Name = _DataSource_DT_Name

                x_ValueMember = _ValueMember
                x_DisplayMember = _DisplayMember
                x_MaxDropDownItems = _MaxDropDownItems

            Catch ex As Exception
                ' The error is shown to the user and not rethrown. The caller always receives an
                ' object and cannot tell from the call alone that setup stopped early.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Same as the full form without its last five parameters. With 19 parameters against 24,
        ''' the compiler chooses between the two overloads by argument count. x_AutoComplete,
        ''' x_DataSource_DT_Name, x_ValueMember, x_DisplayMember and x_MaxDropDownItems keep False,
        ''' empty, empty, empty and 10. For example, a column created here with width 80 and visible
        ''' True returns xWidth 80, while xMaxDropDownItems still returns 10.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, _
                      ByVal myHasAssistent_Help As Boolean, _
                      ByVal myHasAssistent_Validating As Boolean, _
                      ByVal myHasAssistent_Note As Boolean, _
                      ByVal myDataColumnOrder As Integer, _
                      ByVal myDatatype_Source As Type, _
                      ByVal myDatatype_GUI As Type, _
                      ByVal myNotNull As Boolean, _
                      ByVal myAutoIncrement As Boolean, _
                      ByVal _DisplayIndex As Integer, _
                      ByVal _DgvColumnType As String, _
                      ByVal _HeaderText As String, _
                      ByVal _DefaultValue As String, _
                      ByVal _Width As Integer, _
                      ByVal _Visible As Boolean, _
                      ByVal _ReadOnly As Boolean, _
                      ByVal _SortMode As System.Windows.Forms.DataGridViewColumnSortMode, _
                      ByVal _AutoSizeMode As System.Windows.Forms.DataGridViewAutoSizeColumnMode, _
                      ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, _
                       myAutoIncrement, _
                       myHelpingKey)

            ' Same guarded assignment pattern as the full constructor. An exception part-way
            ' through leaves the remaining grid fields at their initializers.
            Try
                x_DgvColumnType = _DgvColumnType

                x_DisplayIndex = _DisplayIndex
                x_HeaderText = _HeaderText
                x_DefaultValue = _DefaultValue
                x_Width = _Width

                x_Visible = _Visible
                x_ReadOnly = _ReadOnly

                x_SortMode = _SortMode
                x_AutoSizeMode = _AutoSizeMode

            Catch ex As Exception
                ' As above, the message box replaces propagation, so the partially filled column
                ' is still handed back to the caller.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

    End Class

    ''' <summary>
    ''' Adds no fields or properties. Its only difference from the base is the constructor's
    ''' parameter set and defaults.
    ''' </summary>
    Friend Class DVO_ListItem
        Inherits DataValueObject

        ''' <summary>
        ''' The last two parameters are Optional. An omitted myAutoIncrement means False and an
        ''' omitted mySaveInSingleFarmFile means True. Unlike the other classes, this constructor
        ''' takes no myHelpingKey.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, _
                       ByVal myHasAssistent_Help As Boolean, _
                       ByVal myHasAssistent_Validating As Boolean, _
                       ByVal myHasAssistent_Note As Boolean, _
                       ByVal myDataColumnOrder As Integer, _
                       ByVal myDatatype_Source As Type, _
                       ByVal myDatatype_GUI As Type, _
                       ByVal myNotNull As Boolean, _
                       Optional ByVal myAutoIncrement As Boolean = False, _
                       Optional ByVal mySaveInSingleFarmFile As Boolean = True)
            ' mySaveInSingleFarmFile occupies the last base argument, the position where every
            ' other class in this file passes myHelpingKey.
            MyBase.New(myOwningTableKey, _
                       String.Empty, _
                       myHasAssistent_Help, _
                       myHasAssistent_Validating, _
                       myHasAssistent_Note, _
                       myDataColumnOrder, _
                       myDatatype_Source, _
                       myDatatype_GUI, _
                       myNotNull, myAutoIncrement, _
                       mySaveInSingleFarmFile)

        End Sub

    End Class

#End Region


End Namespace
