Namespace EVLAREL_KeyFigure
''' <summary>
''' Keeps constraints in insertion order and merges another list in without adding constraints it
''' already holds. Each change raises its event before the list is touched, so handlers still see
''' the old items.
''' </summary>
Class keyfigureConstraintList
    Private xSL_KeyfigureConstraint As SortedList(Of String, keyfigureConstraint)
    Public Event ItemsClearing()
    Public Event ItemsAdding()
    Public Event ItemsMerging()

    Friend ReadOnly Property GetConstraints_SL() As SortedList(Of String, keyfigureConstraint)
        Get
            Return xSL_KeyfigureConstraint
        End Get
    End Property
    Friend Sub AddConstraint(ByVal ykeyFigureConstraint As keyfigureConstraint)
        Try
            RaiseEvent ItemsAdding()
            With xSL_KeyfigureConstraint
                ' The key is the current count padded to five digits, for example "00000", then
                ' "00001", so sorted order equals insertion order. Past 99999 the width grows and
                ' "100000" sorts before "99999".
                .Add(.Count.ToString.PadLeft(5, "0"c), ykeyFigureConstraint)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    Friend Sub ClearAllConstraints()
        Try
            RaiseEvent ItemsClearing()
            xSL_KeyfigureConstraint.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

    Friend Sub MergeWithOtherConstraint(ByVal yKeyfigureConstraintList As keyfigureConstraintList)
        Try
            ' Raised once per merge. AddConstraint then raises ItemsAdding for each constraint
            ' actually added.
            RaiseEvent ItemsMerging()
            For Each ykeyFigureConstraintSource As keyfigureConstraint In yKeyfigureConstraintList.GetConstraints_SL.Values
                Dim xConstrainExists As Boolean = False

                For Each ykeyFigureConstraint As keyfigureConstraint In xSL_KeyfigureConstraint.Values
                    If ykeyFigureConstraint.ConstraintColumnName = ykeyFigureConstraintSource.ConstraintColumnName Then
                        If ykeyFigureConstraint.ConstraintOperator = ykeyFigureConstraintSource.ConstraintOperator Then
                            ' Keys are checked one way only: every key of the existing constraint
                            ' must occur among the source keys. With repeated values, {"a","a"}
                            ' matches {"a","b"}.
                            If ykeyFigureConstraint.ConstraintKeys.Count = ykeyFigureConstraintSource.ConstraintKeys.Count Then
                                Dim keysMatch As Boolean = True
                                For Each xKey As String In ykeyFigureConstraint.ConstraintKeys.Values
                                    If Not ykeyFigureConstraintSource.ConstraintKeys.ContainsValue(xKey) Then
                                        keysMatch = False
                                    End If
                                Next
                                xConstrainExists = keysMatch
                            End If
                        End If
                    End If
                Next
                If Not xConstrainExists Then
                    AddConstraint(ykeyFigureConstraintSource)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub
    Sub New()
        xSL_KeyfigureConstraint = New SortedList(Of String, keyfigureConstraint)
    End Sub

End Class
End Namespace
