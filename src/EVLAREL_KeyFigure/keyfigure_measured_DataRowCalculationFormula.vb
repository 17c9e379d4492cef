' Keeps a calculation formula text together with the list references it may use, and extracts from
' the text which column names and which list-reference names it contains. The constructors decide
' whether list references are in play: the one-argument form turns them off, and the others turn
' them on and collect up to three references by key. They skip references that are Nothing and,
' after the first, any key already present. GetRequiredColumns and GetLR_RequiredListReferences
' scan the formula for their own markers independently of each other, and GetFormula_PlainText
' strips all markers for display.
Namespace EVLAREL_KeyFigure

    ''' <summary>
    ''' Holds one calculation formula in which column names are wrapped as ###ixsatra_name_ixsatra###
    ''' and list references as ###lrilb_name_ilblr###, together with the list references it may use,
    ''' keyed by name.
    ''' </summary>
    Friend Class keyfigure_measured_DataRowCalculationFormula

        Private xFormula As String = String.Empty

        ''' <summary>
        ''' Set True by every constructor that takes list references, even when all of them are
        ''' Nothing. GetLR_RequiredListReferences returns names only while it is True.
        ''' </summary>
        Private xLR_UseListReference As Boolean = False
        ''' <summary>
        ''' Keyed by the names passed with each reference. Because it is a SortedList, enumeration
        ''' follows key order rather than argument order.
        ''' </summary>
        Private xLR_SL_ListReferences As New SortedList(Of String, keyfigure_measured_ListReference)

        Friend ReadOnly Property GetFormula() As String
            Get
                Return xFormula
            End Get
        End Property

        Friend ReadOnly Property GetFormula_PlainText() As String

            Get
                ' Each marker becomes one space so names stay apart from neighbouring operators;
                ' "###ixsatra_flaeche_ixsatra###*2" gives " flaeche *2".
                Dim xResult As String = xFormula
                xResult = xResult.Replace("###ixsatra_", " ")
                xResult = xResult.Replace("_ixsatra###", " ")
                xResult = xResult.Replace("###lrilb_", " ")
                xResult = xResult.Replace("_ilblr###", " ")

                Return xResult

            End Get
        End Property

        Friend ReadOnly Property GetLR_UseListReference() As Boolean
            Get
                Return xLR_UseListReference
            End Get
        End Property

        Friend ReadOnly Property GetLR_ListReferences() As SortedList(Of String, keyfigure_measured_ListReference)
            Get
                Return xLR_SL_ListReferences
            End Get
        End Property

        ''' <summary>
        ''' Leaves the list-reference collection empty and the flag off, so list markers in this
        ''' formula are not reported as required.
        ''' </summary>
        Public Sub New(ByVal yformula As String)
            xFormula = yformula
            xLR_UseListReference = False
        End Sub

        Public Sub New(ByVal yformula As String, _
                       ByVal yListReference1_Key As String, ByRef yListReference1 As keyfigure_measured_ListReference)
            xFormula = yformula
            xLR_UseListReference = True

            If yListReference1 IsNot Nothing Then
                ' The collection is still empty here, so the first reference needs no duplicate
                ' check. A Nothing key would make SortedList.Add throw.
                xLR_SL_ListReferences.Add(yListReference1_Key, yListReference1)
            End If

        End Sub

        Public Sub New(ByVal yformula As String, _
                        ByVal yListReference1_Key As String, ByRef yListReference1 As keyfigure_measured_ListReference, _
                        ByVal yListReference2_Key As String, ByRef yListReference2 As keyfigure_measured_ListReference)

            xFormula = yformula
            xLR_UseListReference = True

            If Not yListReference1 Is Nothing Then
                xLR_SL_ListReferences.Add(yListReference1_Key, yListReference1)
            End If

            If Not yListReference2 Is Nothing Then
                ' When the second key equals the first, the first reference is kept and the second
                ' is dropped without notice.
                If Not xLR_SL_ListReferences.ContainsKey(yListReference2_Key) Then
                    xLR_SL_ListReferences.Add(yListReference2_Key, yListReference2)
                End If
            End If

        End Sub

        Public Sub New(ByVal yformula As String, _
                       ByVal yListReference1_Key As String, ByRef yListReference1 As keyfigure_measured_ListReference, _
                        ByVal yListReference2_Key As String, ByRef yListReference2 As keyfigure_measured_ListReference, _
                        ByVal yListReference3_Key As String, ByRef yListReference3 As keyfigure_measured_ListReference)

            xFormula = yformula
            xLR_UseListReference = True

            If Not yListReference1 Is Nothing Then
                xLR_SL_ListReferences.Add(yListReference1_Key, yListReference1)
            End If

            If Not yListReference2 Is Nothing Then
                If Not xLR_SL_ListReferences.ContainsKey(yListReference2_Key) Then
                    xLR_SL_ListReferences.Add(yListReference2_Key, yListReference2)
                End If
            End If

            ' The third reference is checked against both earlier keys in the same way.
            If Not yListReference3 Is Nothing Then
                If Not xLR_SL_ListReferences.ContainsKey(yListReference3_Key) Then
                    xLR_SL_ListReferences.Add(yListReference3_Key, yListReference3)
                End If
            End If

        End Sub

        'Methoden'

        Friend Function GetRequiredColumns() As SortedList(Of String, String)

            ' The result keys are the distinct column names and the values stay empty. An empty
            ' formula gives an empty list. On an exception, a message box is shown and whatever
            ' was collected so far is returned.
            Dim xRequiredColumns As New SortedList(Of String, String)

            Try

                If Me.GetFormula.Length > 0 Then

                    Dim xColumnNames As String()
                    Dim xPosition As Integer = -1
                    Dim xColumnName As String = String.Empty

                    'Split fusst auf der 'teilender-char-in-der-Mitte' Eigenschaft...
                    xColumnNames = Split(Me.GetFormula, "###ixsatra_", -1, CompareMethod.Binary)

                    ' After splitting at the opening marker, every piece but the first starts with
                    ' a name that ends at the first closing marker.
                    ' "a+###ixsatra_x_ixsatra###*###ixsatra_y_ixsatra###" splits into "a+",
                    ' "x_ixsatra###*" and "y_ixsatra###", giving x and y.
                    For i As Integer = 0 To xColumnNames.Length - 1
                        xColumnName = xColumnNames(i)

                        If xColumnName.Contains("_ixsatra###") Then
                            xPosition = -1
                            xPosition = xColumnName.IndexOf("_ixsatra###")
                            ' Position 0 means an empty name, as in "###ixsatra__ixsatra###", and
                            ' it is skipped. A name used twice is added only once.
                            If xPosition > 0 Then
                                Dim xActColumnName As String = xColumnName.Substring(0, xPosition)
                                If Not xRequiredColumns.ContainsKey(xActColumnName) Then
                                    xRequiredColumns.Add(xActColumnName, String.Empty)

                                End If

                            End If
                        End If

                    Next

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xRequiredColumns

        End Function


        ''' <summary>
        ''' Works like GetRequiredColumns with the ###lrilb_ and _ilblr### markers:
        ''' "###lrilb_k1_ilblr###+###lrilb_k1_ilblr###" gives the single name k1.
        ''' </summary>
        Friend Function GetLR_RequiredListReferences() As SortedList(Of String, String)

            Dim xLR_RequiredListReferences As New SortedList(Of String, String)

            Try

                ' With the flag off, list markers in the formula are ignored and the result is
                ' empty.
                If xLR_UseListReference And Me.GetFormula.Length > 0 Then

                    Dim xColumnNames As String()
                    Dim xPosition As Integer = -1
                    Dim xColumnName As String = String.Empty

                    'Split fusst auf der 'teilender-char-in-der-Mitte' Eigenschaft...
                    xColumnNames = Split(Me.GetFormula, "###lrilb_", -1, CompareMethod.Binary)

                    For i As Integer = 0 To xColumnNames.Length - 1
                        xColumnName = xColumnNames(i)

                        If xColumnName.Contains("_ilblr###") Then
                            xPosition = -1
                            xPosition = xColumnName.IndexOf("_ilblr###")
                            ' As in the column scan, an empty name at position 0 is skipped.
                            If xPosition > 0 Then
                                Dim xActColumnName As String = xColumnName.Substring(0, xPosition)
                                If Not xLR_RequiredListReferences.ContainsKey(xActColumnName) Then
                                    xLR_RequiredListReferences.Add(xActColumnName, String.Empty)

                                End If

                            End If
                        End If

                    Next

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xLR_RequiredListReferences

        End Function


    End Class

End Namespace
