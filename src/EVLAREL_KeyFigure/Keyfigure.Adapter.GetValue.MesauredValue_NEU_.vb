' Reads the value of a recorded key figure by delegating to a template object, and describes that
' setup in a grid. The constructor sets two references: the template that does the lookup, and a
' constraint list belonging to the key figure. On each value request, TryGetValue combines the
' stored constraints with the caller's and passes the combined list to the template's
' TryGetValue_2. Without a template, it returns Nothing. GetAdapterBeschreibung_ lists the stored
' constraints, then lets the template append its own description rows.
Namespace EVLAREL_KeyFigure
    Class keyfigureAdapterGetValue_MeasuredValue
        Inherits keyfigureAdapterGetValue
        ''' <summary>
        ''' Template that performs the lookup; when it is Nothing, value requests return Nothing and
        ''' the description reports that no definition was found.
        ''' </summary>
        Private xkeyfigureAdapterGetValue_MeasuredValue_Template As keyfigureAdapterGetValue_MeasuredValue_Template

        ''' <summary>
        ''' Declared WithEvents so the handlers at the end of the class receive this list's
        ''' ItemsAdding, ItemsClearing and ItemsMerging events.
        ''' </summary>
        Private WithEvents xkeyfigure_constraints As TorveTro.EVLAREL_KeyFigure.keyfigureConstraintList
        Friend ReadOnly Property GetKeyfigureConstraintList As keyfigureConstraintList
            Get
                Return xkeyfigure_constraints
            End Get
        End Property

        Friend ReadOnly Property GetkeyfigureAdapterGetValue_MeasuredValue_Template As keyfigureAdapterGetValue_MeasuredValue_Template
            Get
                Return xkeyfigureAdapterGetValue_MeasuredValue_Template
            End Get
        End Property

        ''' <summary>
        ''' Shared, so every instance reports the same key through GetAdapterTypeKey, and the
        ''' clearing handler shows it.
        ''' </summary>
        Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_GetValue_MesauredValue"
        Friend Overrides ReadOnly Property GetAdapterTypeKey As String
            Get
                Return vAdapterTypeKey
            End Get
        End Property

        ''' <summary>
        ''' Only stores the two references without checking them, so Nothing is accepted here and
        ''' handled later by the Nothing checks in TryGetValue and GetAdapterBeschreibung_.
        ''' </summary>
        Public Sub New(ByRef ykeyfigureAdapterGetValue_MeasuredValue_Template As keyfigureAdapterGetValue_MeasuredValue_Template,
                       ByVal ykeyfigure_constraints As keyfigureConstraintList)
            Try
                xkeyfigureAdapterGetValue_MeasuredValue_Template = ykeyfigureAdapterGetValue_MeasuredValue_Template
                xkeyfigure_constraints = ykeyfigure_constraints
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
            End Try
        End Sub

        Protected Overrides Function TryGetValue(ByVal yKeyFigureKey As String, ByRef yEVLAREL_ModuleObject As TorveTro.EVLAREL_Module.EVLAREL_Module, ByRef yCalcDetails As keyfigure_CalculationDetails, ByRef yCalcConstraints As keyfigureConstraintList, Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object
            'Zurückgegebenes Objekt
            Dim vReturn As Object = Nothing
            Try

                If xkeyfigureAdapterGetValue_MeasuredValue_Template Is Nothing Then
                    vReturn = Nothing
                    Exit Try
                End If

                'Kombinierter Constraint aus 1. Constraints der Kenngröße  2. übergebenen Constraints
                Dim vConstraint As New keyfigureConstraintList
                ' The merge target is a new list, not the stored one. The key figure's own
                ' constraints go in first and the caller's second, and if both are Nothing the
                ' combined list stays empty.
                With vConstraint
                    If Not Me.GetKeyfigureConstraintList Is Nothing Then
                        .MergeWithOtherConstraint(Me.GetKeyfigureConstraintList)
                    End If
                    If Not yCalcConstraints Is Nothing Then
                        .MergeWithOtherConstraint(yCalcConstraints)
                    End If
                End With

                ' Only the constraints are replaced by the combined list; the key, module,
                ' calculation details and documentation are passed through as received.
                vReturn = xkeyfigureAdapterGetValue_MeasuredValue_Template.TryGetValue_2(yKeyFigureKey,
                                                                                         yEVLAREL_ModuleObject,
                                                                                         yCalcDetails,
                                                                                         vConstraint, yAdapterDocumentation)
            Catch ex As Exception
                ' The error is only recorded when documentation was supplied; either way vReturn
                ' stays Nothing, because the assignment never completed.
                If Not yAdapterDocumentation Is Nothing Then yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Fehlermeldung vom System: " & ex.Message))
            End Try
            Return vReturn

        End Function


        ''' <summary>
        ''' Both branches start with a blank spacer row and the section heading passed with True;
        ''' the constraint block and the template's rows appear only when a template exists.
        ''' </summary>
        Protected Overrides Sub GetAdapterBeschreibung_(ByRef yDGV As System.Windows.Forms.DataGridView)
            Try
                If Me.GetkeyfigureAdapterGetValue_MeasuredValue_Template Is Nothing Then
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Schnittstelle zur Wertermittlung (Erfasste Kenngröße)", String.Empty, yDGV, True)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Template", "..keine Definition gefunden!", yDGV)
                Else

                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)
                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Schnittstelle zur Wertermittlung (Erfasste Kenngröße)", String.Empty, yDGV, True)
                    ' A Nothing list and an empty list both produce the same "-" row.
                    If Me.GetKeyfigureConstraintList Is Nothing Then
                        keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Einschränkungen (Constraints)", "-", yDGV)
                    Else
                        If Me.GetKeyfigureConstraintList.GetConstraints_SL.Count = 0 Then
                            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Einschränkungen (Constraints)", "-", yDGV)
                        Else
                            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)
                            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Einschränkungen (Constraints)", "Definition vorhanden!", yDGV)

                            ' Each constraint yields four rows (code, type, parameter, operator)
                            ' plus one row per ConstraintKeys entry, showing the entry's value. A
                            ' constraint with two keys therefore gives six rows, and a blank row
                            ' closes the whole block.
                            For Each vKey In Me.GetKeyfigureConstraintList.GetConstraints_SL.Keys
                                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Code", vKey, yDGV)
                                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Typ", Me.GetKeyfigureConstraintList.GetConstraints_SL.Item(vKey).ConstraintTypeName, yDGV)
                                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Parameter", Me.GetKeyfigureConstraintList.GetConstraints_SL.Item(vKey).ConstraintColumnName, yDGV)
                                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Operator", Me.GetKeyfigureConstraintList.GetConstraints_SL.Item(vKey).ConstraintOperator, yDGV)

                                For Each vSchlüssel In Me.GetKeyfigureConstraintList.GetConstraints_SL.Item(vKey).ConstraintKeys.Keys
                                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Constraint: Schlüssel", Me.GetKeyfigureConstraintList.GetConstraints_SL.Item(vKey).ConstraintKeys.Item(vSchlüssel), yDGV)
                                Next
                            Next

                            keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)

                        End If
                    End If


                    keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Template", "Definition vorhanden!", yDGV)

                    ' The template writes its rows into the same grid, after the "Template" row.
                    GetkeyfigureAdapterGetValue_MeasuredValue_Template.GetAdapterBeschreibung(yDGV)

                End If
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
            End Try
        End Sub

        Private Sub xkeyfigure_constraints_ItemsAdding() Handles xkeyfigure_constraints.ItemsAdding

        End Sub

        Private Sub xkeyfigure_constraints_ItemsClearing() Handles xkeyfigure_constraints.ItemsClearing
            ' Shows a message box with this adapter's type key whenever the stored constraint list
            ' raises ItemsClearing.
            MsgBox("clearing ConstraintItems: " & vAdapterTypeKey)
        End Sub

        Private Sub xkeyfigure_constraints_ItemsMerging() Handles xkeyfigure_constraints.ItemsMerging

        End Sub


    End Class
End Namespace
