' Describes one data table of the application. It holds the table key, the data value objects that
' form its columns (keyed by name), a primary-key column list, further constraints, an optional
' DataGridView, flags for loading, saving and file import, and a type tag from
' DataTableDefinitionTypes. The constructor creates a FileImport object for the same key.
' Add_DataValueObject keeps that object in step by registering each column key as a synonym along
' with its header text. Add_DataValueObject and the import wrappers show exceptions in a message
' box instead of passing them on.
Namespace EVLAREL_Data


Friend Class DataTableDefinition

    Private xKey As String = String.Empty
    Friend ReadOnly Property Key As String
        Get
            Return xKey
        End Get
    End Property

    'Speichert die den Datentabellen zugehörigen DataValueObjects
    Private xSL_DataValueObject As New SortedList(Of String, DataValueObject)
    Friend ReadOnly Property DataValueObjects As SortedList(Of String, DataValueObject)
        Get
            Return xSL_DataValueObject
        End Get
    End Property
    ''' <summary>
    ''' With OverrideOldEntry True (the default), an existing entry under yKey is replaced. With
    ''' False, the old entry stays, and the new DVO is neither stored nor given the key. In both
    ''' cases the key is registered as its own import synonym. A non-Nothing yDVO is still passed to
    ''' Add_ColumnKey_HeaderText_byDVO even when it was not stored.
    ''' </summary>
    Friend Sub Add_DataValueObject(ByVal yKey As String, ByVal yDVO As DataValueObject, Optional ByVal OverrideOldEntry As Boolean = True)

        Try

            'Bei Bedarf ist möglicherweise ein vorhandener alter Eintrag zu löschen 
            If xSL_DataValueObject.ContainsKey(yKey) And OverrideOldEntry = True Then
                xSL_DataValueObject.Remove(yKey)
            End If

            If xSL_DataValueObject.ContainsKey(yKey) = False Then
                'Add DataValueObjekt
                xSL_DataValueObject.Add(yKey, yDVO)
                'Key < EVLAREL.DataValueObject > setzen / überschreiben
                functions.SetDVOKey(yDVO, yKey)
            End If

            'Add Import-Key als Synonym
            'ACHTUNG: Die DVO-Key zu FileImportColumn übertragen /überschreiben
            Add_FileImportObject_Synonym(yKey, yKey)

            'Add FileImportColumnHeaderText 
            If yDVO IsNot Nothing Then
                xFileImportObject.Add_ColumnKey_HeaderText_byDVO(yKey, yDVO)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub
    ''' <summary>
    ''' Only the list entry is removed. The synonym and header text registered in the FileImport
    ''' object stay in place, and the same holds for Clear_DataValueObjects.
    ''' </summary>
    Friend Sub Remove_DataValueObject(ByVal myKey As String)
        If xSL_DataValueObject.ContainsKey(myKey) = True Then
            xSL_DataValueObject.Remove(myKey)
        End If
    End Sub
    Friend Sub Clear_DataValueObjects()
        xSL_DataValueObject.Clear()
    End Sub

    'Speichert Infos über die Objekte in der Datatable (Primary Key und Unique Constraints)
    Private xPrimaryKeyColumnList As String = String.Empty
    Friend ReadOnly Property PrimaryKeyColumnList As String
        Get
            Return xPrimaryKeyColumnList
        End Get
    End Property
    ''' <summary>
    ''' The string is stored as given and is kept separately from DataTableConstraints.
    ''' </summary>
    Friend Sub Set_PrimaryKeyColumnList(ByVal yColumnKeyList As String)
        xPrimaryKeyColumnList = yColumnKeyList
    End Sub

    'Hinweis: Für eine Datatable kann es mehrere Unique-Restraints geben
    Private xSL_DataTableConstraint As New SortedList(Of String, DataTableConstraint)
    Friend ReadOnly Property DataTableConstraints As SortedList(Of String, DataTableConstraint)
        Get
            Return xSL_DataTableConstraint
        End Get
    End Property
    ''' <summary>
    ''' Follows the same replace-or-keep rule as Add_DataValueObject: with OverrideOldEntry False,
    ''' an existing constraint under myKey wins. The list key is independent of the constraint's own
    ''' Key.
    ''' </summary>
    Friend Sub Add_DataTableConstraint(ByVal myKey As String, ByVal myDTS As DataTableConstraint, Optional ByVal OverrideOldEntry As Boolean = True)
        'Bei Bedarf ist möglicherweise ein vorhandener alter Eintrag zu löschen 
        If xSL_DataTableConstraint.ContainsKey(myKey) And OverrideOldEntry = True Then
            xSL_DataTableConstraint.Remove(myKey)
        End If

        If xSL_DataTableConstraint.ContainsKey(myKey) = False Then
            xSL_DataTableConstraint.Add(myKey, myDTS)
        End If
    End Sub
    Friend Sub Remove_DataTableConstraint(ByVal myKey As String)
        If xSL_DataTableConstraint.ContainsKey(myKey) = True Then
            xSL_DataTableConstraint.Remove(myKey)
        End If
    End Sub
    Friend Sub Clear_DataTableConstraint()
        xSL_DataTableConstraint.Clear()
    End Sub
    Private xAllowFileImport As Boolean = False

    Friend Property AllowFileImport As Boolean
        Get
            Return xAllowFileImport
        End Get
        Set(ByVal value As Boolean)
            xAllowFileImport = value
        End Set
    End Property
    Private xFileImportObject As EVLAREL_Import.FileImport
    Friend ReadOnly Property FileImportObject As EVLAREL_Import.FileImport
        Get
            Return xFileImportObject
        End Get
    End Property

    Friend Sub Add_FileImportObject_Synonym(ByVal yColumnName As String, ByVal ySynonym As String)
        Try
            xFileImportObject.AddSynonym(yColumnName, ySynonym)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Friend Sub Add_FileImportObject_RequiredColumn(ByVal yColumnName As String)
        Try
            xFileImportObject.AddRequiredColumn(yColumnName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Friend Sub Add_FileImportObject_UniqueColumn(ByVal yColumnName As String)
        Try
            xFileImportObject.AddUniqueColumn(yColumnName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing unless AllowFileImport is True. It passes the whole definition, so the
    ''' FileImport object sees the columns added up to this call.
    ''' </summary>
    Friend Sub Set_FileImportObject_DefaultImportColumnKeys_by_DTD()
        Try
            If Me.AllowFileImport = True Then
                xFileImportObject.Aktion_SetDefaultImportColumnKeys_by_DTD(Me)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Fixed in the constructor. Add_DGV and Clear_DGV only change xDGV, so SrcIsDGV can be True
    ''' while DGV is Nothing.
    ''' </summary>
    Private xSrcIsDGV As Boolean = False
    Private xDGV As System.Windows.Forms.DataGridView
    Friend ReadOnly Property DGV As System.Windows.Forms.DataGridView
        Get
            Return xDGV
        End Get
    End Property
    Friend ReadOnly Property SrcIsDGV As Boolean
        Get
            Return xSrcIsDGV
        End Get
    End Property

    Friend Sub Add_DGV(ByVal myDGV As System.Windows.Forms.DataGridView)
        xDGV = myDGV
    End Sub

    Friend Sub Clear_DGV()
        xDGV = Nothing
    End Sub

    Private xActiveDataLoading As Boolean = True
    Friend Property ActiveDataLoading As Boolean
        Get
            Return xActiveDataLoading
        End Get
        Set(value As Boolean)
            xActiveDataLoading = value
        End Set
    End Property

    Private xActiveDataSaving As Boolean = True

    Friend Property ActiveDataSaving As Boolean
        Get
            Return xActiveDataSaving
        End Get
        Set(value As Boolean)
            xActiveDataSaving = value
        End Set
    End Property

    Friend Property DataTableDefinitionType As String
        Get
            Return xDataTableDefinitionType
        End Get
        Set(ByVal value As String)
            xDataTableDefinitionType = value
        End Set
    End Property

    ''' <summary>
    ''' Field initializers run before the constructor body wherever they appear in the source, so
    ''' every new definition starts as Bewegungsdaten.
    ''' </summary>
    Private xDataTableDefinitionType As String = DataTableDefinitionTypes.Bewegungsdaten

    ''' <summary>
    ''' The FileImport object is created here with the table key. It therefore exists before
    ''' Add_DataValueObject or any import wrapper uses it.
    ''' </summary>
    Public Sub New(ByVal myKey As String, ByVal mySrcIsDGV As Boolean)
        xKey = myKey
        xSrcIsDGV = mySrcIsDGV
        xFileImportObject = New EVLAREL_Import.FileImport(myKey)
    End Sub


End Class
End Namespace
