' Holds the comparison operators offered for key figure filters and the object that records one
' filter condition. The abstract base keeps six operator strings as Shared fields. The operator
' class turns them into a sorted list. The filter object stores a key figure key, a reference end
' date, an operator key and a value, plus a separate set of farm keys that callers fill and clear.
Imports System.Data.SqlClient

Namespace EVLAREL_KeyFigure
    ''' <summary>
    ''' Both derived classes inherit these Friend Shared fields, so they read them without naming
    ''' this class.
    ''' </summary>
    Public MustInherit Class keyfigureFilter
        Friend Shared vOperator_groessergleich As String = ">="
        Friend Shared vOperator_kleinergleich As String = "<="
        Friend Shared vOperator_gleich As String = "="
        Friend Shared vOperator_NOT As String = "NOT"
        Friend Shared vOperator_OberesQuartil As String = "Beste 25%"
        Friend Shared vOperator_UnteresQuartil As String = "Schlechteste 25%"

    End Class
    Public Class keyfigureFilterOperatoren
        Inherits keyfigureFilter

        Dim xSL_Operatoren As SortedList(Of String, String)
        Friend ReadOnly Property GetSL_Operatoren As SortedList(Of String, String)
            Get
                ' Returns the list instance itself, so any change a caller makes to it is seen by
                ' every later reader of this object.
                GetSL_Operatoren = xSL_Operatoren
            End Get
        End Property

        ''' <summary>
        ''' The list is keyed by the operator text and its values are empty, so it acts as a set
        ''' ordered by the default string comparer rather than by insertion. A duplicate or Nothing
        ''' key makes Add throw; the empty Catch then keeps the entries added before the failure.
        ''' </summary>
        Sub New()
            xSL_Operatoren = New SortedList(Of String, String)
            Try
                With xSL_Operatoren
                    .Add(key:=vOperator_groessergleich, Value:=String.Empty)
                    .Add(key:=vOperator_kleinergleich, Value:=String.Empty)
                    .Add(key:=vOperator_gleich, Value:=String.Empty)
                    .Add(key:=vOperator_NOT, Value:=String.Empty)
                    .Add(key:=vOperator_OberesQuartil, Value:=String.Empty)
                    .Add(key:=vOperator_UnteresQuartil, Value:=String.Empty)
                End With
            Catch ex As Exception

            End Try
        End Sub

    End Class
    Public Class keyfigureFilterObject
        Inherits keyfigureFilter

        Dim xKeyFigureKey As String = String.Empty
        ''' <summary>
        ''' The default is 31 December of the current year, built from its year, month and day
        ''' parts. The constructor always replaces it.
        ''' </summary>
        Dim xBezugsjahrEnddatum As Date = New Date(Now.Year, 12, 31)
        Dim xOperatorKey As String = String.Empty
        Dim xValue As String = String.Empty

        ''' <summary>
        ''' Used as a set of distinct farm keys; Add_TMP_Farmkey stores each key with String.Empty
        ''' as its value.
        ''' </summary>
        Private xSL_TMP_Farmkeys As New SortedList(Of String, String)
        Friend ReadOnly Property GetKeyFigureKey As String
            Get
                GetKeyFigureKey = xKeyFigureKey
            End Get
        End Property
        Friend ReadOnly Property GetBezugsjahrEnddatum As Date
            Get
                GetBezugsjahrEnddatum = xBezugsjahrEnddatum
            End Get
        End Property
        Friend ReadOnly Property GetOperatorKey As String
            Get
                GetOperatorKey = xOperatorKey
            End Get
        End Property
        Friend ReadOnly Property GetValue As String
            Get
                GetValue = xValue
            End Get
        End Property

        Friend ReadOnly Property GetSL_TMP_Farmkeys As SortedList(Of String, String)
            Get
                GetSL_TMP_Farmkeys = xSL_TMP_Farmkeys
            End Get
        End Property

        Friend Sub Clear_TMP_FarmKeys()
            xSL_TMP_Farmkeys.Clear()
        End Sub
        ''' <summary>
        ''' Empty keys and keys already present are skipped. A Nothing key fails on Length and the
        ''' empty Catch ignores it, so it is dropped too. For example, adding A, A, an empty string
        ''' and Nothing leaves one entry.
        ''' </summary>
        Friend Sub Add_TMP_Farmkey(ByVal yFarmKey As String)
            Try
                If yFarmKey.Length > 0 Then
                    With xSL_TMP_Farmkeys
                        If Not .ContainsKey(key:=yFarmKey) Then
                            .Add(key:=yFarmKey, Value:=String.Empty)
                        End If
                    End With
                End If
            Catch ex As Exception

            End Try
        End Sub


        ''' <summary>
        ''' The operator key and value are stored as given; they are not checked against the
        ''' operator list, and the value is not parsed.
        ''' </summary>
        Sub New(ByVal yKeyFigureKey As String, ByVal yBezugsjahrEnddatum As Date, ByVal yOperatorKey As String, ByVal yValue As String)
            Try
                xKeyFigureKey = yKeyFigureKey
                xBezugsjahrEnddatum = yBezugsjahrEnddatum
                xOperatorKey = yOperatorKey
                xValue = yValue

            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
