' Defines the metadata that ties screen elements to data tables. A myDataTableDefinition holds,
' under a table key, a sorted list of DataValueObject entries, plus an optional grid and
' constraint list. Each entry records source and GUI types, column order, null and auto-increment
' flags and a helping key. Subclasses add the source of the value: a control, a toolbar button, a
' single value, an SQL parameter name or a grid column layout. Set_ControlTagObjekt_by_DTD walks a
' set of definitions and writes a ControlTagObjekt into each bound control's Tag, so code can get
' from a control back to its table and key. Konstanten supplies shared column names, checkbox
' values, grid defaults and colours.
Imports TorveTro.TorveTro_data

Namespace myData
#Region "Konstanten"
    Friend Class Konstanten

        ''' <summary>
        ''' These are names of columns, not values; use them exactly as written when reading or
        ''' filtering rows.
        ''' </summary>
        Friend Const myConst_System_DataColumnName_farm As String = "fkfarm"
        Friend Const myConst_System_DataColumnName_erntemassnahme_id As String = "id_bel"
        Friend Const myConst_System_DataColumnName_erntemassnahme_date As String = "date_bel"
        Friend Const myConst_System_DataColumnName_erntemassnahme_name As String = "name_bel"

        ''' <summary>
        ''' Standard column names for list tables bound to combo boxes: id is the value, bezeichnung
        ''' the display text, and vorauswahl marks a preselection.
        ''' </summary>
        Friend Const myConst_ComboBox_ValueMemberName As String = "id"
        Friend Const myConst_BEL_AutoKeyColumnName As String = "autokey"
        Friend Const myConst_ComboBox_DisplayMemberName As String = "bezeichnung"
        Friend Const myConst_ComboBox_VorauswahlName As String = "vorauswahl"

        ''' <summary>
        ''' Checkbox states are stored as strings. -1 follows the VB convention that True converts
        ''' to -1, and 0 stands for False.
        ''' </summary>
        Friend Const myConst_CheckBox_TrueValue As String = "-1"
        Friend Const myConst_CheckBox_FalseValue As String = "0"
        Friend Const myConst_CheckBox_ThreeState As Boolean = False

        ''' <summary>
        ''' Default grid behaviour: users cannot add, delete or reorder columns and rows, but they
        ''' can resize rows.
        ''' </summary>
        Friend Const myConst_DGV_AllowUserToAddRows As Boolean = False
        Friend Const myConst_DGV_AllowUserToDeleteRows As Boolean = False
        Friend Const myConst_DGV_AllowUserToOrderColumns As Boolean = False
        Friend Const myConst_DGV_AllowUserToResizeRows As Boolean = True

        Friend Const myConst_DGV_SelectionMode As DataGridViewSelectionMode = DataGridViewSelectionMode.CellSelect
        Friend Const myConst_DGV_MultiSelect As Boolean = False
        Friend Const myConst_DGV_ColumnHeadersVisible As Boolean = True
        Friend Const myConst_DGV_RowHeadersVisible As Boolean = False


        ''' <summary>
        ''' These are Shared fields rather than constants because Color is a structure and cannot be
        ''' Const. They are writable, so a change affects every reader.
        ''' </summary>
        Friend Class Colors
            Friend Shared StatusStrip_neutral As Color = Color.Gainsboro
            Friend Shared StatusStrip_selected As Color = Color.Orange

            ''' <summary>
            ''' Text box backgrounds after validation: white when Cancel is False, orange when
            ''' Cancel is True.
            ''' </summary>
            Friend Shared Validation_TB_Background_Cancel_False As Color = Color.White
            Friend Shared Validation_TB_Background_Cancel_True As Color = Color.Orange
        End Class

        ''' <summary>
        ''' String tags for file, Access MDB and pgSQL sources; a source kind is identified by these
        ''' exact values.
        ''' </summary>
        Friend Class DataSourceType
            Friend Const File As String = "datasourcetype_file"
            Friend Const AccessMDB As String = "datasourcetype_mdb_accessfile"
            Friend Const pgSQL As String = "datasourcetype_pgsql_database"
        End Class


    End Class
#End Region

#Region "myDataTableDefinitions"
    ''' <summary>
    ''' Fixed description of one table constraint: a key, a column list kept as a single string, and
    ''' primary-key and unique flags, all set by the constructor.
    ''' </summary>
    Friend Class myDataTableConstraint
        Private xKey As String = String.Empty
        Private xDataColumnList As String = String.Empty
        Private xIsPrimaryKey As Boolean = False
        Private xIsUnique As Boolean = False

        Friend ReadOnly Property Key() As String
            Get
                Return xKey
            End Get
        End Property

        ''' <summary>
        ''' Has no As clause, so the property is typed Object and returns the stored String boxed;
        ''' cast it before using it as a string.
        ''' </summary>
        Friend ReadOnly Property DataColumnList
            Get
                Return xDataColumnList
            End Get
        End Property

        ''' <summary>
        ''' Also typed Object; it returns the Boolean flag boxed.
        ''' </summary>
        Friend ReadOnly Property IsPrimaryKey
            Get
                Return xIsPrimaryKey
            End Get
        End Property

        Friend ReadOnly Property IsUnique As Boolean
            Get
                Return xIsUnique
            End Get
        End Property

        Sub New(ByVal myKey As String, ByVal myDataColumnList As String, ByVal myIsPrimaryKey As Boolean, ByVal myIsUnique As Boolean)
            xKey = myKey
            xDataColumnList = myDataColumnList
            xIsPrimaryKey = myIsPrimaryKey
            xIsUnique = myIsUnique

        End Sub

    End Class

    'xSrcIsDGV = True: die Struktur bilden die in diesem Objekt enthaltenen Columns (siehe unten)
    'xSrcIsDGV = False: die Struktur bilden die ID (Controls) --> d.h. die Definition wird auf den jeweiligen Sub-/Funktionsbereich angewendet (Load/Get/Update)

    Friend Class myDataTableDefinition
        ''' <summary>
        ''' Names the table this definition describes; fixed by the constructor.
        ''' </summary>
        Private xKey As String = String.Empty
        ''' <summary>
        ''' SortedList orders entries by key with the default string comparer, not by insertion or
        ''' DataColumnOrder. Loops over Values therefore see keys in sorted order, and keys must be
        ''' unique.
        ''' </summary>
        Private xDataValueObjects As New SortedList(Of String, DataValueObject)
        ''' <summary>
        ''' Stays Nothing until Add_DGV is called and is reset by Clear_DGV.
        ''' </summary>
        Private xDGV As DataGridView
        Private xSrcIsDGV As Boolean = False
        ''' <summary>
        ''' Primary key columns kept as one string; the only scalar that can change after
        ''' construction.
        ''' </summary>
        Private xPrimaryKeyColumnList As String = String.Empty
        ''' <summary>
        ''' The property exposes this list itself, so callers add or remove constraints on it
        ''' directly.
        ''' </summary>
        Private xContraints As New SortedList(Of String, myDataTableConstraint)

        Friend ReadOnly Property Key() As String
            Get
                Return xKey
            End Get
        End Property

        ''' <summary>
        ''' Returns the live list, so changes made through it bypass the replace rule in
        ''' Add_DataValueObject.
        ''' </summary>
        Friend ReadOnly Property DataValueObjects As SortedList(Of String, DataValueObject)
            Get
                Return xDataValueObjects
            End Get
        End Property

        Friend ReadOnly Property DGV As DataGridView
            Get
                Return xDGV
            End Get
        End Property

        Friend ReadOnly Property SrcIsDGV() As Boolean
            Get
                Return xSrcIsDGV
            End Get
        End Property

        Friend Property PrimaryKeyColumnList As String
            Get
                Return xPrimaryKeyColumnList
            End Get
            Set(ByVal value As String)
                xPrimaryKeyColumnList = value
            End Set
        End Property

        Friend ReadOnly Property Contraints As SortedList(Of String, myDataTableConstraint)
            Get
                Return xContraints
            End Get
        End Property

        Friend Sub Add_DGV(ByVal myDGV As DataGridView)
            xDGV = myDGV
        End Sub

        Friend Sub Clear_DGV()
            xDGV = Nothing
        End Sub

        ''' <summary>
        ''' With OverrideOldEntry False and an existing key, nothing is removed, and the second
        ''' check skips the Add. The old object stays and the new one is dropped without notice. For
        ''' example, with key "a" present, Add_DataValueObject("a", x, False) leaves the old "a" in
        ''' place.
        ''' </summary>
        Friend Sub Add_DataValueObject(ByVal myKey As String, ByVal myDVO As DataValueObject, Optional ByVal OverrideOldEntry As Boolean = True)
            'wenn OverrideOldEntry auf True gesetzt ist dann wird ein alter Eintrag ersetzt (und gelöscht)
            If xDataValueObjects.ContainsKey(myKey) And OverrideOldEntry = True Then
                xDataValueObjects.Remove(myKey)
            End If
            ' This second check makes the False mode a no-op for existing keys and turns the True
            ' mode into a replace.
            If Not xDataValueObjects.ContainsKey(myKey) Then
                xDataValueObjects.Add(myKey, myDVO)
            End If
        End Sub

        ''' <summary>
        ''' Removing an absent key does nothing.
        ''' </summary>
        Friend Sub Remove_DataValueObject(ByVal myKey As String)
            If xDataValueObjects.ContainsKey(myKey) Then
                xDataValueObjects.Remove(myKey)
            End If
        End Sub

        Friend Sub Clear_DataValueObjects()
            xDataValueObjects.Clear()
        End Sub

        ''' <summary>
        ''' Only the key and the source mode are set here; the grid, primary key list and entries
        ''' are added afterwards.
        ''' </summary>
        Sub New(ByVal myKey As String, ByVal mySrcIsDGV As Boolean)
            xKey = myKey
            xSrcIsDGV = mySrcIsDGV
        End Sub

    End Class
#End Region

#Region "ControlTagObjekt"
    ''' <summary>
    ''' Placed in a control's Tag so that the table key, column key, helping id and GUI type name
    ''' can be read from the control itself.
    ''' </summary>
    Friend Class ControlTagObjekt
        ''' <summary>
        ''' Holds the GUI type's full name as text; compare it with Type.FullName, not with a Type.
        ''' </summary>
        Private xDataType_GUI As String = String.Empty
        Private xHelpingId As String = String.Empty
        Private xOwningTableKey As String = String.Empty
        Private xKey As String = String.Empty

        Friend Property DataType_GUI() As String
            Get
                Return xDataType_GUI
            End Get
            Set(ByVal value As String)
                xDataType_GUI = value
            End Set
        End Property

        Friend Property HelpingId() As String
            Get
                Return xHelpingId
            End Get
            Set(ByVal value As String)
                xHelpingId = value
            End Set
        End Property

        Friend Property OwningTableKey() As String
            Get
                Return xOwningTableKey
            End Get
            Set(ByVal value As String)
                xOwningTableKey = value
            End Set
        End Property

        Friend Property Key() As String
            Get
                Return xKey
            End Get
            Set(ByVal value As String)
                xKey = value
            End Set
        End Property

        Sub New(ByVal myDataTypeGUI As String, ByVal myHelpingId As String, ByVal myOwningTableKey As String, ByVal mykey As String)
            xDataType_GUI = myDataTypeGUI
            xHelpingId = myHelpingId
            xOwningTableKey = myOwningTableKey
            xKey = mykey
        End Sub

        ''' <summary>
        ''' Overwrites every Tag it reaches. Entries that are not DVO_Control, and those whose
        ''' control is Nothing, are skipped. A DVO_Control without a GUI type gets an empty GUI
        ''' type name, so the remaining controls are still tagged.
        ''' </summary>
        Friend Shared Sub Set_ControlTagObjekt_by_DTD(ByRef myDTD_List As SortedList(Of String, myDataTableDefinition))
            ' Any exception ends both loops and shows a message box, so controls later in the
            ' iteration keep their old Tag.
            Try
                ' The visiting order follows the sorted keys of the outer and inner lists.
                For Each ele_DTD As myDataTableDefinition In myDTD_List.Values
                    For Each ele_dvo As DataValueObject In ele_DTD.DataValueObjects.Values
                        ' Other DataValueObject kinds, including DVO_ToolStripButton, are left
                        ' alone; a ToolStripButton is not a Control.
                        If TypeOf (ele_dvo) Is DVO_Control Then
                            Dim ele_DVO_control As DVO_Control = CType(ele_dvo, DVO_Control)
                            If Not ele_DVO_control.Control Is Nothing Then
                                ' The key comes from the entry, and the DVO subclass constructors
                                ' create entries with an empty key. Unless SetKey ran before this
                                ' call, the tag's Key is empty. HelpingKey becomes the tag's
                                ' HelpingId.
                                ele_DVO_control.Control.Tag = New ControlTagObjekt(If(ele_DVO_control.DataType_GUI Is Nothing, String.Empty, ele_DVO_control.DataType_GUI.FullName), ele_DVO_control.HelpingKey, ele_DVO_control.OwningTableKey, ele_DVO_control.Key)
                            End If
                            ele_DVO_control = Nothing
                        End If
                    Next
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
    End Class
#End Region

#Region "DataValueObject"
    ''' <summary>
    ''' Base description of one value in a table: owning table key, column key, column order, source
    ''' and GUI types, null and auto-increment flags, and a helping key. Only Key and HelpingKey can
    ''' change after construction.
    ''' </summary>
    Friend Class DataValueObject
        Private xKey As String = String.Empty
        Private xDataColumnOrder As Integer = 0
        Private xDataType_Source As System.Type
        Private xDataType_GUI As System.Type
        Private xNotNull As Boolean = False
        Private xAutoIncrement As Boolean = False
        Private xHelpingKey As String = String.Empty
        Private xOwningTableKey As String = String.Empty

        Friend ReadOnly Property Key As String
            Get
                Return xKey
            End Get
        End Property

        ''' <summary>
        ''' The subclasses pass an empty key to the base constructor, so this setter is the only way
        ''' they get a key.
        ''' </summary>
        Friend WriteOnly Property SetKey As String
            Set(ByVal value As String)
                xKey = value
            End Set
        End Property

        Friend ReadOnly Property OwningTableKey As String
            Get
                Return xOwningTableKey
            End Get
        End Property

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
            Set(ByVal value As String)
                xHelpingKey = value
            End Set
        End Property

        Public Sub New(ByVal myOwningTableKey As String, ByVal myKey As String, ByVal myDataColumnOrder As Integer, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)
            xOwningTableKey = myOwningTableKey
            xKey = myKey
            xDataColumnOrder = myDataColumnOrder
            xDataType_Source = myDatatype_Source
            xDataType_GUI = myDatatype_GUI
            xNotNull = myNotNull
            xAutoIncrement = myAutoIncrement
            xHelpingKey = myHelpingKey
        End Sub

    End Class

    ''' <summary>
    ''' Binds the value to a Windows Forms control; only this kind is tagged by
    ''' Set_ControlTagObjekt_by_DTD.
    ''' </summary>
    Friend Class DVO_Control
        Inherits DataValueObject

        Private xControl As Windows.Forms.Control = Nothing
        Friend ReadOnly Property Control As Windows.Forms.Control
            Get
                Return xControl
            End Get
        End Property

        ''' <summary>
        ''' ByRef only passes the variable; the object reference is stored, so the entry and the
        ''' form share one control.
        ''' </summary>
        Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByRef myControl As Windows.Forms.Control, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)

            ' The key is left empty; assign it with SetKey before the object is used to tag its
            ' control.
            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)
            xControl = myControl
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as DVO_Control, but for a toolbar button, which is not a Control and so needs its
    ''' own type.
    ''' </summary>
    Friend Class DVO_ToolStripButton
        Inherits DataValueObject

        Private xControl As Windows.Forms.ToolStripButton = Nothing
        Friend ReadOnly Property Control As Windows.Forms.ToolStripButton
            Get
                Return xControl
            End Get
        End Property

        Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByRef myControl As Windows.Forms.ToolStripButton, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)

            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)
            xControl = myControl
        End Sub
    End Class

    ''' <summary>
    ''' Holds a fixed value object in place of a control.
    ''' </summary>
    Friend Class DVO_SingleValue
        Inherits DataValueObject

        Private xValueObject As Object = Nothing
        Friend ReadOnly Property ValueObject As Object
            Get
                Return xValueObject
            End Get
        End Property

        Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByRef myValueObject As Object, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)
            xValueObject = myValueObject
        End Sub
    End Class

    ''' <summary>
    ''' Stores only the name of an SQL parameter, not its value.
    ''' </summary>
    Friend Class DVO_SqlParam
        Inherits DataValueObject

        Private xSqlParamKey As String = String.Empty
        Friend ReadOnly Property SqlParamKey As String
            Get
                Return xSqlParamKey
            End Get
        End Property

        Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByRef mySqlParamKey As String, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)
            xSqlParamKey = mySqlParamKey
        End Sub
    End Class

    ''' <summary>
    ''' Adds a grid column layout to the base entry. Only the longest constructor fills the
    ''' combo-box settings; the others leave them at their defaults.
    ''' </summary>
    Friend Class DVO_Column
        Inherits DataValueObject

#Region "Deklaration - Eigenschaften DataGridViewColumn"
        Private x_DgvColumnType As String = String.Empty

        Private x_Name As String = String.Empty
        Private x_HeaderText As String = String.Empty
        Private x_DataPropertyName As String = String.Empty

        ''' <summary>
        ''' Defaults: width 150, hidden, editable, up to 10 drop-down items. SortMode and
        ''' AutoSizeMode default to their zero values, NotSortable and NotSet.
        ''' </summary>
        Private x_Width As Integer = 150
        Private x_Visible As Boolean = False
        Private x_ReadOnly As Boolean = False
        Private x_AutoComplete As Boolean = False

        Private x_SortMode As DataGridViewColumnSortMode
        Private x_AutoSizeMode As DataGridViewAutoSizeColumnMode
        Private x_DisplayIndex As Integer = 0

        'spezielle Eigenschaften für DataGridViewComboBoxColumn
        Private x_DataSource_DT_Name As String = String.Empty

        Private x_ValueMember As String = String.Empty
        Private x_DisplayMember As String = String.Empty

        Private x_MaxDropDownItems As Integer = 10

        ''' <summary>
        ''' Typed as Object, but every constructor passes a String or leaves it Nothing.
        ''' </summary>
        Private x_DefaultValue As Object = Nothing
#End Region

        Friend ReadOnly Property xDgvColumnType As String
            Get
                Return x_DgvColumnType
            End Get
        End Property
        Friend ReadOnly Property xHeaderText As String
            Get
                Return x_HeaderText
            End Get
        End Property
        Friend ReadOnly Property xWidth As Integer
            Get
                Return x_Width
            End Get
        End Property

        Friend ReadOnly Property xVisible As Boolean
            Get
                Return x_Visible
            End Get
        End Property
        Friend ReadOnly Property xReadOnly As Boolean
            Get
                Return x_ReadOnly
            End Get
        End Property
        Friend ReadOnly Property xAutoComplete As Boolean
            Get
                Return x_AutoComplete
            End Get
        End Property

        Friend ReadOnly Property xSortMode As DataGridViewColumnSortMode
            Get
                Return x_SortMode
            End Get
        End Property
        Friend ReadOnly Property xAutoSizeMode As DataGridViewAutoSizeColumnMode
            Get
                Return x_AutoSizeMode
            End Get
        End Property
        Friend ReadOnly Property xDataSource_DT_Name As String
            Get
                Return x_DataSource_DT_Name
            End Get
        End Property
        Friend ReadOnly Property xValueMember As String
            Get
                Return x_ValueMember
            End Get
        End Property
        Friend ReadOnly Property xDisplayMember As String
            Get
                Return x_DisplayMember
            End Get
        End Property

        Friend ReadOnly Property xMaxDropDownItems As Integer
            Get
                Return x_MaxDropDownItems
            End Get
        End Property

        Friend ReadOnly Property xDisplayIndex As Integer
            Get
                Return x_DisplayIndex
            End Get
        End Property

        Friend ReadOnly Property xDefaultValue As Object
            Get
                Return x_DefaultValue
            End Get
        End Property


        ''' <summary>
        ''' Base data only: all column properties keep their field defaults, so such a column is
        ''' hidden and 150 wide.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)
        End Sub

        ''' <summary>
        ''' Full form: sets every column property, including the data source table name, value and
        ''' display members, drop-down count and autocomplete.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal _DisplayIndex As Integer, _
                                                                ByVal _DgvColumnType As String, ByVal _HeaderText As String, ByVal _DefaultValue As String, _
                                                                ByVal _Width As Integer, ByVal _Visible As Boolean, ByVal _ReadOnly As Boolean, ByVal _SortMode As DataGridViewColumnSortMode, _
                                                                ByVal _AutoSizeMode As DataGridViewAutoSizeColumnMode, ByVal _DataSource_DT_Name As String, _
                                                                ByVal _ValueMember As String, ByVal _DisplayMember As String, ByVal _MaxDropDownItems As Integer, _
                                                                ByVal _AutoComplete As Boolean, ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)

            Try
                x_DgvColumnType = _DgvColumnType
                x_DisplayIndex = _DisplayIndex
                x_HeaderText = _HeaderText
                ' The string is stored unconverted; it is not checked against DataType_Source.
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
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Same as the full form but without combo-box settings: data source name, value and
        ''' display members stay empty, MaxDropDownItems stays 10 and AutoComplete stays False.
        ''' </summary>
        Public Sub New(ByVal myOwningTableKey As String, ByVal myDataColumnOrder As Integer, ByVal myDatatype_Source As System.Type, ByVal myDatatype_GUI As System.Type, ByVal myNotNull As Boolean, ByVal myAutoIncrement As Boolean, ByVal _DisplayIndex As Integer, _
                                                             ByVal _DgvColumnType As String, ByVal _HeaderText As String, ByVal _DefaultValue As String, _
                                                             ByVal _Width As Integer, ByVal _Visible As Boolean, ByVal _ReadOnly As Boolean, ByVal _SortMode As DataGridViewColumnSortMode, _
                                                             ByVal _AutoSizeMode As DataGridViewAutoSizeColumnMode, _
                                                             ByVal myHelpingKey As String)
            MyBase.New(myOwningTableKey, String.Empty, myDataColumnOrder, myDatatype_Source, myDatatype_GUI, myNotNull, myAutoIncrement, myHelpingKey)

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
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

    End Class

#End Region

End Namespace
