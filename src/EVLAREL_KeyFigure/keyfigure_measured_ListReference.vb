' Holds four names that describe one list reference: a key column in the source table, a list
' name, and the key and value columns of that list. The constructor sets all four once, and
' afterwards they can only be read. keyfigure_measured_DataRowCalculationFormula collects such
' objects by name.
Namespace EVLAREL_KeyFigure
    Friend Class keyfigure_measured_ListReference
        'Klasse zur Definition eines Listenbezug zur Formelaufbereitung

        Private xLR_SrcTable_KeyColumnName As String = String.Empty
        Private xLR_List_Name As String = String.Empty

        Private xLR_List_KeyColumnName As String = String.Empty
        Private xLR_List_ValueColumnName As String = String.Empty

        'Eigenschaften'
        Friend ReadOnly Property GetLR_SrcTable_KeyColumnName() As String
            Get
                Return xLR_SrcTable_KeyColumnName
            End Get
        End Property

        Friend ReadOnly Property GetLR_List_Name() As String
            Get
                Return xLR_List_Name
            End Get
        End Property

        Friend ReadOnly Property GetLR_List_KeyColumnName() As String
            Get
                Return xLR_List_KeyColumnName
            End Get
        End Property

        Friend ReadOnly Property GetLR_List_ValueColumnName() As String
            Get
                Return xLR_List_ValueColumnName
            End Get
        End Property

        ''' <summary>
        ''' The values are taken as passed, so Nothing or empty names are accepted without checks.
        ''' </summary>
        Public Sub New(ByVal yLR_SrcTable_KeyColumnName As String, ByVal yLR_List_Name As String, ByVal yLR_List_KeyColumnName As String, ByVal yLR_List_ValueColumnName As String)

            xLR_SrcTable_KeyColumnName = yLR_SrcTable_KeyColumnName
            xLR_List_Name = yLR_List_Name
            xLR_List_KeyColumnName = yLR_List_KeyColumnName
            xLR_List_ValueColumnName = yLR_List_ValueColumnName

        End Sub

    End Class

End Namespace
