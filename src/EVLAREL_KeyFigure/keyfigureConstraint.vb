' Describes filter conditions for key figure calculations: each constraint carries a type name,
' the database column it applies to, one or more key values and a comparison operator. The
' abstract base stores these four parts. Each subclass fixes the type name and also a default
' column, which an individual column name can replace. Subclass constructors that take a single
' key or a SortedList(Of String, String) all reach the base constructor taking Object, which turns
' its input into numbered entries of ConstraintKeys. Constraint_IsHot then tells callers whether
' all the parts needed to apply the constraint are present.
Namespace EVLAREL_KeyFigure

    ''' <summary>
    ''' The fields are set only by the two constructors here and are read-only through the
    ''' properties. ConstraintKeys hands out the list itself, so callers can still change its
    ''' entries.
    ''' </summary>
    Friend MustInherit Class keyfigureConstraint
        Protected xConstraintTypeName As String = String.Empty
        Protected xConstraintColumnName As String = String.Empty
        ''' <summary>
        ''' The Object-key constructor fills this list under zero-padded counters ("00000", "00001",
        ''' ...), so the sorted order of the list matches the order in which keys were added.
        ''' </summary>
        Protected xConstraintKeys As New SortedList(Of String, Object)
        Protected xConstraintOperator As String = "="

#Region "Eigenschaften" '################################################################################
        Friend ReadOnly Property ConstraintTypeName() As String
            Get
                Return xConstraintTypeName
            End Get
        End Property

        Friend ReadOnly Property ConstraintColumnName() As String
            Get
                Return xConstraintColumnName
            End Get

        End Property

        Friend ReadOnly Property ConstraintKeys() As SortedList(Of String, Object)
            Get
                Return xConstraintKeys
            End Get
        End Property

        Friend ReadOnly Property ConstraintOperator() As String
            Get
                Return xConstraintOperator
            End Get
        End Property
#End Region '############################################################################################


#Region "Methoden" '###################################################################################
        'Constraints sind ' HOT ' wenn:
        '- mindestens ein Schlüssel vorliegt
        '- der zugehörige Datenbankfeldname bestimmt ist und
        '- der Operator entsprechend angegeben wurde
        Friend Function Constraint_IsHot() As Boolean
            ' And evaluates all three operands, so a Nothing operator or column name throws here
            ' instead of returning False. An empty string in either, or no keys, gives False.
            If xConstraintKeys.Count > 0 And xConstraintOperator.Length > 0 And xConstraintColumnName.Length > 0 Then
                Return True
            Else
                Return False
            End If
        End Function

#End Region '############################################################################################

        'Konstruktoren'
        Public Sub New(ByVal yConstraintTypeName As String, _
                       ByVal yConstraintColumnName As String, _
                       ByVal yConstraintKeys As SortedList(Of String, Object), _
                       ByVal yConstraintOperator As String)

            MyBase.New()

            xConstraintTypeName = yConstraintTypeName
            xConstraintColumnName = yConstraintColumnName

            ' The passed list is stored as it is, not copied, so later changes by the caller show
            ' up in ConstraintKeys. Passing Nothing leaves no list, and Constraint_IsHot then
            ' throws on Count.
            xConstraintKeys = yConstraintKeys


            xConstraintOperator = yConstraintOperator

        End Sub

        Public Sub New(ByVal yConstraintTypeName As String, _
                       ByVal yConstraintColumnName As String, _
                       ByVal yConstraintKey As Object, _
                       ByVal yConstraintOperator As String)

            MyBase.New()

            xConstraintTypeName = yConstraintTypeName
            xConstraintColumnName = yConstraintColumnName

            Dim xKey As String
            ' A SortedList(Of String, String) is not a SortedList(Of String, Object), so subclass
            ' overloads that pass such a list land in this constructor and are unpacked here. Any
            ' other value, including a String or Nothing, becomes a single key.
            If TypeOf yConstraintKey Is SortedList(Of String, String) Then
                For Each xKey In DirectCast(yConstraintKey, SortedList(Of String, String)).Keys
                    ' Only the Keys of the passed list are taken and its values are dropped: keys
                    ' "A" and "B" become "00000" -> "A" and "00001" -> "B".
                    xConstraintKeys.Add(xConstraintKeys.Count.ToString.PadLeft(5, "0"c), xKey)
                Next
            Else
                ' The field starts empty, so a single key is always stored under "00000".
                xConstraintKeys.Add(xConstraintKeys.Count.ToString.PadLeft(5, "0"c), yConstraintKey)

            End If

            xConstraintOperator = yConstraintOperator
        End Sub

    End Class

    ''' <summary>
    ''' Filters on column fkfarm by default. The list overload holds several keys, the String
    ''' overloads hold one, and "=" is the default operator.
    ''' </summary>
    Friend Class keyfigureConstraint_Farm
        Inherits keyfigureConstraint

        Friend Shared vTypeName As String = "keyfigure_constraint_farm"
        Friend Shared vDefConstraintColumnName As String = "fkfarm"

        Public Sub New(ByVal yFarmKeys As SortedList(Of String, String), ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yFarmKeys, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yFarmKey As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yFarmKey, "=")
        End Sub

        Public Sub New(ByVal yFarmKey As String, ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yFarmKey, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yFarmKey As String, ByVal yConstraintOperator As String, ByVal yIndividualConstraintColumnName As String)
            ' An individual column name replaces fkfarm while the type name stays the farm type.
            MyBase.New(vTypeName, yIndividualConstraintColumnName, yFarmKey, yConstraintOperator)
        End Sub

    End Class

    ''' <summary>
    ''' Unlike the farm, BgaBereich and AfaKategorie constraints, this one has no list overload, so
    ''' it always carries exactly one key, compared on column id by default.
    ''' </summary>
    Friend Class keyfigureConstraint_Berater
        Inherits keyfigureConstraint

        Friend Shared vTypeName As String = "keyfigure_constraint_berater"
        Friend Shared vDefConstraintColumnName As String = "id"

        Public Sub New(ByVal yBeraterKey As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yBeraterKey, "=")
        End Sub

        Public Sub New(ByVal yBeraterKey As String, ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yBeraterKey, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yBeraterKey As String, ByVal yConstraintOperator As String, ByVal yIndividualConstraintColumnName As String)
            MyBase.New(vTypeName, yIndividualConstraintColumnName, yBeraterKey, yConstraintOperator)
        End Sub
    End Class

    Friend Class keyfigureConstraint_BgaBereich
        Inherits keyfigureConstraint
        Friend Shared vTypeName As String = "keyfigure_constraint_bgabereich"
        Friend Shared vDefConstraintColumnName As String = "fkbgabereich"

        Public Sub New(ByVal yBgaBereichKeys As SortedList(Of String, String), ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yBgaBereichKeys, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yBgaBereichKey As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yBgaBereichKey, "=")
        End Sub

        Public Sub New(ByVal yBgaBereichKey As String, ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yBgaBereichKey, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yBgaBereichKey As String, ByVal yConstraintOperator As String, ByVal yIndividualConstraintColumnName As String)
            MyBase.New(vTypeName, yIndividualConstraintColumnName, yBgaBereichKey, yConstraintOperator)
        End Sub
    End Class

    Friend Class keyfigureConstraint_AfaKategorie
        Inherits keyfigureConstraint

        Friend Shared vTypeName As String = "keyfigure_constraint_afakategorie"
        Friend Shared vDefConstraintColumnName As String = "fkafasatz"

        Public Sub New(ByVal yAfaKategorieKeys As SortedList(Of String, String), ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yAfaKategorieKeys, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yAfaKategorieKey As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yAfaKategorieKey, "=")
        End Sub

        Public Sub New(ByVal yAfaKategorieKey As String, ByVal yConstraintOperator As String)
            MyBase.New(vTypeName, vDefConstraintColumnName, yAfaKategorieKey, yConstraintOperator)
        End Sub

        Public Sub New(ByVal yAfaKategorieKey As String, ByVal yConstraintOperator As String, ByVal yIndividualConstraintColumnName As String)
            MyBase.New(vTypeName, yIndividualConstraintColumnName, yAfaKategorieKey, yConstraintOperator)
        End Sub
    End Class

    Friend Class keyfigureConstraint_Individuell
        Inherits keyfigureConstraint
        ''' <summary>
        ''' This type has no default column, so the caller must always name one.
        ''' </summary>
        Friend Shared vTypeName As String = "keyfigure_constraint_individuell"

        Public Sub New(ByVal yConstraintOperator As String, ByVal yIndividualConstraintColumnName As String, ByVal yConstraintKey As String)
            ' The parameters arrive in the order operator, column, key and are rearranged into the
            ' base order type, column, key, operator.
            MyBase.New(vTypeName, yIndividualConstraintColumnName, yConstraintKey, yConstraintOperator)
        End Sub

    End Class

    ''' <summary>
    ''' Keys on the year of a period end date, while the full date stays available through
    ''' GetBewertungsZeitraumEnddatum.
    ''' </summary>
    Friend Class keyfigureConstraint_Bezugsjahr
        Inherits keyfigureConstraint


        Friend Shared vTypeName As String = "keyfigure_constraint_bezugsjahr"
        Friend Shared vDefConstraintColumnName As String = "bezugsjahr"

        ''' <summary>
        ''' Both constructors always overwrite this initial default value.
        ''' </summary>
        Private xBewertungsZeitraumEnddatum As Date = Nothing
        Friend ReadOnly Property GetBewertungsZeitraumEnddatum() As Date
            Get
                Return xBewertungsZeitraumEnddatum
            End Get
        End Property


        Public Sub New(ByVal yBewertungsZeitraumEnddatum As Date, ByVal yConstraintOperator As String)
            ' The key is the year as text, for example Year 2010 gives the single key "2010" under
            ' "00000", so the comparison on column bezugsjahr uses the year only.
            MyBase.New(vTypeName, vDefConstraintColumnName, yBewertungsZeitraumEnddatum.Year.ToString, yConstraintOperator)
            xBewertungsZeitraumEnddatum = yBewertungsZeitraumEnddatum
        End Sub
        Public Sub New(ByVal yBewertungsZeitraumEnddatum As Date, ByVal yConstraintOperator As String, ByVal yIndividualConstraintColumnName As String)
            MyBase.New(vTypeName, yIndividualConstraintColumnName, yBewertungsZeitraumEnddatum.Year.ToString, yConstraintOperator)
            xBewertungsZeitraumEnddatum = yBewertungsZeitraumEnddatum
        End Sub

    End Class

End Namespace
