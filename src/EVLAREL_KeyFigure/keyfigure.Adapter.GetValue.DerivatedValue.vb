' Computes a derived key figure by evaluating a formula whose operands are names of other key
' figures wrapped in ###ilb_ and _ilb### markers. GetRequiredKeyFigures extracts those names.
' TryGetValue looks each name up in the module under the calculation's valuation key and fetches
' its value. It then substitutes that value's text for the marker and hands the resulting text to
' Term.Split for evaluation. A key figure that cannot be found ends the calculation with Nothing.
Imports TorveTro.EVLAREL_Math.Parser


Namespace EVLAREL_KeyFigure
    Class keyfigureAdapterGetValue_DerivatedValue
        Inherits keyfigureAdapterGetValue
        Private xFormula As String = String.Empty

        Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_CalculatedKeyFigures"
        Friend Overrides ReadOnly Property GetAdapterTypeKey As String
            Get
                Return vAdapterTypeKey
            End Get
        End Property

        Friend ReadOnly Property GetFormula As String
            Get
                Return xFormula
            End Get
        End Property
        ''' <summary>
        ''' Turns each marker into a space, so "###ilb_A_ilb###*2" reads " A *2" in messages and the
        ''' grid.
        ''' </summary>
        Friend ReadOnly Property GetFormula_PlainText As String
            Get
                Dim vReturn As String = xFormula
                vReturn = vReturn.Replace("###ilb_", " ")
                vReturn = vReturn.Replace("_ilb###", " ")
                Return vReturn
            End Get
        End Property


        Public Sub New(ByVal yFormula As String)
            xFormula = yFormula
        End Sub

        ''' <summary>
        ''' Splitting on the opening marker puts each name at the start of a later segment, which is
        ''' cut at the closing marker. For example, "###ilb_A_ilb### + ###ilb_B_ilb###" splits into
        ''' "", "A_ilb### + " and "B_ilb###", giving keys A and B. Repeated names are kept once.
        ''' </summary>
        Friend Function GetRequiredKeyFigures() As SortedList(Of String, String)
            Dim vReturn As New SortedList(Of String, String)
            Try
                If GetFormula.Length > 0 Then

                    Dim vSplitString() As String = Split(Me.GetFormula, "###ilb_")
                    For i = 0 To vSplitString.Length - 1
                        Dim vSplitString_Item = vSplitString(i)
                        If vSplitString_Item.Contains("_ilb###") Then

                            Dim vFirstIndex As Integer = -1
                            vFirstIndex = vSplitString_Item.IndexOf("_ilb###")
                            ' An index of 0 means an empty name between the markers, which is
                            ' skipped.
                            If vFirstIndex > 0 Then
                                Dim vSubstring = vSplitString_Item.Substring(0, vFirstIndex)
                                If Not vReturn.ContainsKey(vSubstring) Then
                                    vReturn.Add(vSubstring, String.Empty)
                                End If
                            End If

                        End If
                    Next

                End If
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
            End Try
            Return vReturn
        End Function

        Protected Overrides Function TryGetValue(ByVal yKeyFigureKey As String, ByRef yEVLAREL_ModuleObject As TorveTro.EVLAREL_Module.EVLAREL_Module, ByRef yCalcDetails As keyfigure_CalculationDetails, ByRef yCalcConstraints As keyfigureConstraintList, Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object

            Dim vReturn As Object = Nothing
            'Hier Formel verarbeiten..
            Try
                Dim vValue As String = String.Empty
                If Not yAdapterDocumentation Is Nothing Then
                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] Wertabfrage - Berechnung mit Formel: " & Me.GetFormula_PlainText & " - Kennwerte werden angefordert.."))
                End If
                Dim vFormula = GetFormula

                Dim vRequiredKeyFigures As SortedList(Of String, String)
                vRequiredKeyFigures = Me.GetRequiredKeyFigures
                ' Names are processed in sorted key order, not formula order; the first failed
                ' lookup logs a hint and an error and returns Nothing.
                For Each vRequiredKeyFigures_Item In vRequiredKeyFigures.Keys
                    Dim vKeyFigureObject As keyfigure
                    vKeyFigureObject = yEVLAREL_ModuleObject.GetKeyFigure(vRequiredKeyFigures_Item, yCalcDetails.GetBewertungsAnsatzKey)
                    If vKeyFigureObject Is Nothing Then
                        If Not yAdapterDocumentation Is Nothing Then
                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] Wertabfrage - Berechnung mit Formel - Vorausgesetzte Kenngröße: [" & vRequiredKeyFigures_Item & "].. ..Kenngröße nicht gefunden! - Abbruch"))
                        End If
                        If Not yAdapterDocumentation Is Nothing Then
                            yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Wertabfrage - Berechnung mit Formel - Vorausgesetzte Kenngröße: [" & vRequiredKeyFigures_Item & "].. ..Kenngröße nicht gefunden! - Abbruch"))
                        End If
                        Return Nothing
                    End If
                    Dim vValue_1 As Object
                    ' The required figure gets the same calculation details, constraints and
                    ' documentation as this call.
                    vValue_1 = vKeyFigureObject.GetValue(yCalcDetails,
                                                         yCalcConstraints,
                                                         yEVLAREL_ModuleObject,
                                                         yAdapterDocumentation)

                    ' A Nothing value leaves its marker in the text. Otherwise every occurrence is
                    ' replaced, so with A = 2 and B = 3 the example becomes "2 + 3".
                    If Not vValue_1 Is Nothing Then
                        Dim vKeyString As String = "###ilb_" & vRequiredKeyFigures_Item & "_ilb###"
                        If GetFormula.Contains(vKeyString) Then
                            vFormula = vFormula.Replace(vKeyString, vValue_1.ToString)

                        End If
                        vValue = vValue_1.ToString
                    End If
                Next
                ' The substituted text is parsed here; its Value is both logged and returned.
                Dim vFomulaTerm = Term.Split(vFormula)

                If Not yAdapterDocumentation Is Nothing Then
                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] Wertabfrage - Berechnung mit Formel.. ..Kennwerte erhalten.. ..Ergebnis: " & vFomulaTerm.Value.ToString))
                End If
                vReturn = vFomulaTerm.Value()
            Catch ex As Exception
                ' Lookup or parser exceptions end in Nothing and are only recorded when
                ' documentation was supplied.
                If Not yAdapterDocumentation Is Nothing Then yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] Abbruch.. ..Fehlermeldung vom System: " & ex.Message))
            End Try
            Return vReturn


        End Function


        Protected Overrides Sub GetAdapterBeschreibung_(ByRef yDGV As System.Windows.Forms.DataGridView)
            Try
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Schnittstelle zur Wertermittlung (Berechnete Kenngröße)", String.Empty, yDGV, True)
                keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Formel", GetFormula_PlainText, yDGV)
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
            End Try
        End Sub

    End Class
End Namespace
