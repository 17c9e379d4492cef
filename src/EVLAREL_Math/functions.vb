' Sorts an array ascending by bubble sort and returns it, or returns VariantType.Empty for
' non-array input or an error, appending a note to the ByRef report on error.
Imports System
Imports System.Math
Imports Microsoft.VisualBasic

Namespace EVLAREL_Math
Friend Class functions
#Region "Sortieren von Listen"
    Friend Shared Function BubbleSortArray(ByVal NumericArray As Object, ByRef yFehlerbericht As String) As Object
        Dim ArrayIn : Dim ArrayLow As Long : Dim ArrayHigh As Long : Dim ArrayCounter As Long : Dim bChanged As Boolean
        ArrayIn = NumericArray : If Not IsArray(ArrayIn) Then Return VariantType.Empty
        On Error GoTo ExitError
        ArrayLow = LBound(ArrayIn) : ArrayHigh = UBound(ArrayIn)
        bChanged = False
        ' Passes repeat until a full pass makes no swap: bChanged is set True at the start of each
        ' pass and cleared by any swap.
        Do Until bChanged = True
            bChanged = True
            Dim Swap
            ' Scanning downward carries the smallest remaining value to the low end each pass,
            ' e.g. {3,1,2} becomes {1,3,2} after one pass.
            For ArrayCounter = ArrayHigh - 1 To ArrayLow Step -1
                If ArrayIn(ArrayCounter + 1) < ArrayIn(ArrayCounter) Then
                    bChanged = False
                    Swap = ArrayIn(ArrayCounter)
                    ArrayIn(ArrayCounter) = ArrayIn(ArrayCounter + 1)
                    ArrayIn(ArrayCounter + 1) = Swap
                End If
            Next
        Loop
        BubbleSortArray = ArrayIn : Exit Function
ExitError:
        yFehlerbericht += vbNewLine & "Fehler beim BubbleSort aufgetreten!" : Return VariantType.Empty

    End Function
#End Region

End Class

End Namespace
