' Models a key figure: its identity (key, name, unit, definition, data type name) is fixed in the
' constructor, while evaluation, GUI, documentation and help settings live in attached adapter
' objects, and values come from an ordered list of value-source adapters. GetValue tries those
' sources in insertion order, keeps the first result that ends the search and caches it until a
' recalculation is enforced. Shared helpers copy a value into an object array at the index of a
' named DataTable column, and GetBeschreibung_ToDGV writes a description of the figure and all its
' adapters into a DataGridView. Most methods catch their own exceptions and show them in a message
' box instead of passing them on.
Namespace EVLAREL_KeyFigure

    Friend Class keyfigure


        ''' <summary>
        ''' Identity fields; they are assigned only in the constructor and have no setter, so they
        ''' stay fixed for the object's lifetime.
        ''' </summary>
        Private xkey As String = String.Empty
        Private xname As String = String.Empty
        Private xunit As String = String.Empty
        Private xdefinition As String = String.Empty
        Private xDataTypeName As String = String.Empty

        ''' <summary>
        ''' Cached result of GetValue. While it is not Nothing, GetValue returns it without asking
        ''' the value-source adapters unless the calculation details enforce a new calculation;
        ''' subclasses can preset it through SetValue.
        ''' </summary>
        Private xValue As Object = Nothing
        ''' <summary>
        ''' Evaluation standard key shown in the description grid. It is kept apart from the
        ''' evaluation adapter's own approach key (GetBewertungsansatz_Key), and nothing here copies
        ''' one into the other, so the two can differ.
        ''' </summary>
        Private xKeyBewertungsStandard As String = Bewertungsansatz.Bewertungsansatz_Standard.vKey

        ''' <summary>
        ''' Value-source adapters keyed by the list count at insertion, padded to five digits
        ''' ("00000", "00001", ...). Because the padded strings sort like the numbers, key order
        ''' equals insertion order, which GetValue relies on for precedence; this holds while fewer
        ''' than 100000 entries exist, since a six-digit key no longer sorts after the five-digit
        ''' ones.
        ''' </summary>
        Private xSL_AdapterGetValue As SortedList(Of String, keyfigureAdapterGetValue) = New SortedList(Of String, keyfigureAdapterGetValue)

        ''' <summary>
        ''' Single adapters; the constructor fills each of them, but the ByRef setter overloads
        ''' accept Nothing as well, which is why every pass-through property below checks for
        ''' Nothing first.
        ''' </summary>
        Private xAdapterBewertung As keyfigureAdapterBewertung
        Private xAdapterGUI As keyfigureAdapterGUI
        Private xAdapterDocumentation As keyfigureAdapterDocumentation
        Private xAdapterSupport As keyfigureAdapterSupport

        ''' <summary>
        ''' Allgemein  
        ''' liefert den KeyFigure-Key
        ''' </summary>
        Friend ReadOnly Property GetKey() As String
            Get
                Return xkey
            End Get
        End Property

        ''' <summary>
        ''' Allgemein  
        ''' liefert den KeyFigure-Namen
        ''' </summary>
        Friend ReadOnly Property GetName() As String
            Get
                Return xname
            End Get
        End Property

        ''' <summary>
        ''' Allgemein  
        ''' liefert die KeyFigure-Einheit
        ''' </summary>
        Friend ReadOnly Property GetUnit() As String
            Get
                Return xunit
            End Get
        End Property

        ''' <summary>
        ''' Allgemein  
        ''' liefert die KeyFigure-Definition
        ''' </summary>
        Friend ReadOnly Property GetDefinition() As String
            Get
                Return xdefinition
            End Get
        End Property

        ''' <summary>
        ''' Allgemein  
        ''' liefert den KeyFigure-DataTypeName
        ''' </summary>
        Friend ReadOnly Property GetDataTypeName() As String
            Get
                Return xDataTypeName
            End Get
        End Property

        ''' <summary>
        ''' Allgemein  
        ''' liefert den zugewiesenen KeyFigureBewertungsStandardKey 
        ''' </summary>
        Friend ReadOnly Property GetKeyBewertungsStandard() As String
            Get
                Return xKeyBewertungsStandard
            End Get
        End Property

        ''' <summary>
        ''' Allgemein
        ''' setzt den zugewiesenen KeyFigureBewertungsStandardKey
        ''' </summary>
        Friend WriteOnly Property SetKeyBewertungsStandard() As String
            Set(ByVal value As String)
                ' Changes only the key shown in the description; the evaluation adapter's approach
                ' is set separately through SetAdapterBewertung.
                Me.xKeyBewertungsStandard = value
            End Set
        End Property


        ''' <summary>
        ''' Adapter-Property (Collection)
        ''' </summary>
        Friend ReadOnly Property GetAdapterGetValue() As SortedList(Of String, keyfigureAdapterGetValue)
            Get
                ' Returns the live list, not a copy, so callers can enumerate or change it
                ' directly; keys stay unique only while entries are appended, because removing one
                ' lets a later Add compute a key that already exists, and SortedList.Add then
                ' throws ArgumentException.
                Return xSL_AdapterGetValue
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAdapterBewertung() As keyfigureAdapterBewertung
            Get
                Return xAdapterBewertung
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAdapterGUI() As keyfigureAdapterGUI
            Get
                Return xAdapterGUI
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAdapterDocumentation() As keyfigureAdapterDocumentation
            Get
                Return xAdapterDocumentation
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAdapterSupport() As keyfigureAdapterSupport
            Get
                Return xAdapterSupport
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Private WriteOnly Property SetAdapterGUI() As keyfigureAdapterGUI
            Set(ByVal value As keyfigureAdapterGUI)
                ' These setters are private: outside code changes the GUI and support adapters
                ' only through the constructor and the Add_Adapter_GUI and Add_Adapter_Support
                ' overloads.
                Me.xAdapterGUI = value
            End Set
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Private WriteOnly Property SetAdapterDocumentation() As keyfigureAdapterDocumentation
            Set(ByVal value As keyfigureAdapterDocumentation)
                ' Called only from the constructor, so the documentation adapter is never replaced
                ' after construction.
                Me.xAdapterDocumentation = value
            End Set
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Private WriteOnly Property SetAdapterSupport() As keyfigureAdapterSupport
            Set(ByVal value As keyfigureAdapterSupport)
                Me.xAdapterSupport = value
            End Set
        End Property


        ''' <summary>
        ''' erzeugt ein Bewertungs-Adapter-Object =&gt; Adapter / Übergabeparameter ist ein keyfigureAdapterBewertung-Object
        ''' </summary>
        Friend Sub SetAdapterBewertung(ByRef ykeyfigureAdapterBewertung As keyfigureAdapterBewertung)
            ' Stores the given reference as is, including Nothing; the adapter object is shared
            ' with the caller, so later changes made through either reference affect this key
            ' figure.
            Me.xAdapterBewertung = ykeyfigureAdapterBewertung
        End Sub

        ''' <summary>
        ''' erzeugt/ändert den Bewertungs-Adapter  =&gt; Adapter / Übergabeparameter ist der Wert eines KeyFigureBewertungsStandardKeys
        ''' </summary>
        Friend Sub SetAdapterBewertung(ByVal yBewertungsAnsatz As String)
            Try

                ' Creates a default adapter on first use, so the approach can be set even when
                ' construction failed early or Nothing was assigned through the ByRef overload.
                If Me.GetAdapterBewertung Is Nothing = True Then
                    Me.xAdapterBewertung = New keyfigureAdapterBewertung()
                End If

                ' This check is always true after the step above; only the approach key is
                ' changed, so the cost-unit and filter settings of an existing adapter are kept.
                If Me.GetAdapterBewertung Is Nothing = False Then
                    Me.GetAdapterBewertung.SetBewertungsAnsatz = yBewertungsAnsatz
                End If

            Catch ex As Exception
                ' Errors from the adapter's setters are shown to the user and swallowed; the
                ' caller is not told that the update failed.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' erzeugt/ändert den Bewertungs-Adapter
        ''' </summary>
        Friend Sub SetAdapterBewertung(ByVal yBewertungsAnsatz As String, _
                                       ByVal yIstKostentraeger As Boolean, _
                                       ByVal yKostentraeger_EUR_WerteFaktor As Double, _
                                       ByVal yKostentraeger_EUR_EinheitenText As String)

            Try

                If Me.GetAdapterBewertung Is Nothing = True Then
                    Me.xAdapterBewertung = New keyfigureAdapterBewertung()
                End If

                If Me.GetAdapterBewertung Is Nothing = False Then
                    ' Sets the approach and three cost-unit settings but leaves the permission and
                    ' filter flags of an existing adapter as they were; a newly created adapter
                    ' keeps its own defaults for those.
                    Me.GetAdapterBewertung.SetBewertungsAnsatz = yBewertungsAnsatz
                    Me.GetAdapterBewertung.SetKostentraeger_ist = yIstKostentraeger
                    Me.GetAdapterBewertung.SetKostentraeger_EUR_WerteFaktor = yKostentraeger_EUR_WerteFaktor
                    Me.GetAdapterBewertung.SetKostentraeger_EUR_EinheitenText = yKostentraeger_EUR_EinheitenText
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' erzeugt/ändert den Bewertungs-Adapter
        ''' </summary>
        Friend Sub SetAdapterBewertung(ByVal yErlaubtKostentraeger As Boolean, _
                                       ByVal yIstKostentraeger As Boolean, _
                                       ByVal yKostentraeger_EUR_WerteFaktor As Double, _
                                       ByVal yKostentraeger_EUR_EinheitenText As String)

            ' Forwards to the five-argument overload with the filter flag False; the named
            ' arguments select that overload, so calling this one always resets the adapter's
            ' filter flag and never touches its approach key.
            SetAdapterBewertung(yErlaubtKostentraeger:=yErlaubtKostentraeger, _
                                yIstKostentraeger:=yIstKostentraeger, _
                                yKostentraeger_EUR_WerteFaktor:=yKostentraeger_EUR_WerteFaktor, _
                                yKostentraeger_EUR_EinheitenText:=yKostentraeger_EUR_EinheitenText, _
                                yIstFilterKriterium:=False)


        End Sub

        ''' <summary>
        ''' erzeugt/ändert den Bewertungs-Adapter
        ''' </summary>
        Friend Sub SetAdapterBewertung(ByVal yErlaubtKostentraeger As Boolean, _
                                       ByVal yIstKostentraeger As Boolean, _
                                       ByVal yKostentraeger_EUR_WerteFaktor As Double, _
                                       ByVal yKostentraeger_EUR_EinheitenText As String, _
                                       ByVal yIstFilterKriterium As Boolean)
            Try

                If Me.GetAdapterBewertung Is Nothing = True Then
                    Me.xAdapterBewertung = New keyfigureAdapterBewertung()
                End If

                If Me.GetAdapterBewertung Is Nothing = False Then
                    ' Sets permission, cost-unit and filter settings but not the approach key,
                    ' which only the string-first overloads set; to change everything, both kinds
                    ' of overload have to be called.
                    Me.GetAdapterBewertung.SetKostentraeger_erlaubt = yErlaubtKostentraeger
                    Me.GetAdapterBewertung.SetKostentraeger_ist = yIstKostentraeger
                    Me.GetAdapterBewertung.SetKostentraeger_EUR_WerteFaktor = yKostentraeger_EUR_WerteFaktor
                    Me.GetAdapterBewertung.SetKostentraeger_EUR_EinheitenText = yKostentraeger_EUR_EinheitenText
                    Me.GetAdapterBewertung.SetFilterKriterium_ist = yIstFilterKriterium
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub


        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetReferenceGroupName() As String
            Get
                ' Returns an empty string when no GUI adapter is attached, so display code never
                ' gets Nothing from this property.
                If Me.GetAdapterGUI Is Nothing = False Then
                    Return Me.GetAdapterGUI.GetReferenceGroupName
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetReferenceProjectName() As String
            Get
                If Me.GetAdapterGUI Is Nothing = False Then
                    Return Me.GetAdapterGUI.GetReferenceProjectName
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetKeyFigureDialog_visible() As Boolean
            Get
                If Me.GetAdapterGUI Is Nothing = False Then
                    Return Me.GetAdapterGUI.GetKeyFigureDialog_Visible
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetKeyFigureDialog_GroupName() As String
            Get
                If Me.GetAdapterGUI Is Nothing = False Then
                    Return Me.GetAdapterGUI.GetKeyFigureDialog_GroupName
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetNachkommastellen() As Integer
            Get
                If Me.GetAdapterGUI Is Nothing = False Then
                    ' Falls back to 0 decimal places without a GUI adapter, while the
                    ' constructor's default GUI adapter uses 2, so the result depends on whether
                    ' an adapter exists at all.
                    Return Me.GetAdapterGUI.GetNachkommastellen
                Else
                    Return 0
                End If
            End Get
        End Property


        ''' <summary>
        ''' Adapter-Property
        ''' gibt den KeyFigureBewertungsStandardKey des Bewertungsadapters zurück
        ''' </summary>
        Friend ReadOnly Property GetBewertungsansatz_Key() As String
            Get
                ' Reads the approach from the evaluation adapter, not from xKeyBewertungsStandard;
                ' an empty string here means no evaluation adapter is attached.
                If Me.GetAdapterBewertung Is Nothing = False Then
                    Return Me.GetAdapterBewertung.GetBewertungsAnsatz
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetKostentraeger_ist() As Boolean
            Get
                If Me.GetAdapterBewertung Is Nothing = False Then
                    Return Me.GetAdapterBewertung.GetKostentraeger_ist
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetKostentraeger_EUR_WerteFaktor() As Double
            Get
                If Me.GetAdapterBewertung Is Nothing = False Then
                    ' Returns 0 when no evaluation adapter is attached, so a product with this
                    ' factor becomes 0 rather than raising an error.
                    Return Me.GetAdapterBewertung.GetKostentraeger_EUR_WerteFaktor
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetKostentraeger_EUR_EinheitenText() As String
            Get
                If Me.GetAdapterBewertung Is Nothing = False Then
                    Return Me.GetAdapterBewertung.GetKostentraeger_EUR_EinheitenText
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetFilterKriterium_ist() As Boolean
            Get
                If Me.GetAdapterBewertung Is Nothing = False Then
                    Return Me.GetAdapterBewertung.GetFilterKriterium_ist
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAnzahl_Error() As Integer
            Get
                ' Counters fall back to 0 without a documentation adapter; once the constructor
                ' has created that adapter this branch is not taken, since nothing else replaces
                ' it.
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetAnzahl_Error
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAnzahl_Hinweise() As Integer
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetAnzahl_Hinweise
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAnzahl_SQL_Zugriff() As Integer
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetAnzahl_SQL_Zugriff
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetAnzahl_Warning() As Integer
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetAnzahl_Warning
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetMessages_Hinweis() As SortedList(Of String, keyfigureMessage)
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    ' Unlike the counters, the message lists fall back to Nothing rather than an
                    ' empty list, so callers must check before enumerating.
                    Return Me.GetAdapterDocumentation.GetMessages_Hinweis
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetMessages_SQL_Zugriff() As SortedList(Of String, keyfigureMessage)
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetMessages_SQL_Zugriff
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetMessages_Error() As SortedList(Of String, keyfigureMessage)
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetMessages_Error
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Property
        ''' </summary>
        Friend ReadOnly Property GetMessages_Warning() As SortedList(Of String, keyfigureMessage)
            Get
                If Me.GetAdapterDocumentation Is Nothing = False Then
                    Return Me.GetAdapterDocumentation.GetMessages_Warning
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_CountMeasuredValues(Optional ByVal yIncrement As Integer = 1)
            If Me.GetAdapterDocumentation Is Nothing = False Then
                ' The increment defaults to 1; without a documentation adapter the call does
                ' nothing and the count is dropped silently.
                Me.GetAdapterDocumentation.Add_SourceValueCount(yIncrement)
            End If
        End Sub

        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Message(ByRef yMessage As keyfigureMessage)
            If Me.GetAdapterDocumentation Is Nothing = False Then
                ' Messages go to this figure's own documentation adapter, whereas GetValue may
                ' write to an adapter the caller passes in.
                Me.GetAdapterDocumentation.Add_Message(yMessage)
            End If
        End Sub

        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Clear_Messages()
            If Me.GetAdapterDocumentation Is Nothing = False Then
                ' Does not touch xValue, so a cached value survives clearing the messages.
                Me.GetAdapterDocumentation.ClearMessages()
            End If
        End Sub

        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Protected WriteOnly Property SetValue() As Object
            Set(ByVal value As Object)
                ' Lets subclasses preset the cached value; once it is anything but Nothing,
                ' GetValue returns it without consulting the value-source adapters unless
                ' EnforceNewCalculation is True.
                xValue = value
            End Set
        End Property


        ''' <summary>
        ''' ermittelt einen PrgKF-DatensatzCode zu einer KeyFigure-Definition 
        ''' (Hinweis: die Funktion dient als Helfer bei der Erstellung der KeyFigure-Keys)
        ''' </summary>
        Friend Shared Function DefineKeyFigureKey(ByVal yKeyFigurePraefix As String, _
                                                  ByVal yAfaSatzKey As String, _
                                                  ByVal yBgaBereichKey As String) As String

            Dim aPrgKF_DSc As String = String.Empty

            Try
                ' Concatenates prefix, area key and rate key, each key left-padded with "0" to two
                ' characters; e.g. prefix "KF", yBgaBereichKey "3", yAfaSatzKey "12" gives "KF" &
                ' "03" & "12" = "KF0312". The area key comes first although it is the last
                ' parameter, and PadLeft never shortens, so "123" stays three characters and
                ' lengthens the code.
                aPrgKF_DSc = yKeyFigurePraefix & yBgaBereichKey.PadLeft(2, "0") & yAfaSatzKey.PadLeft(2, "0")

            Catch ex As Exception
                ' A Nothing key makes PadLeft throw; the message is shown and the empty string set
                ' above is returned.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return aPrgKF_DSc
        End Function


        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Adapter_GetValue(ByRef yAdapterGetValue As keyfigureAdapterGetValue)

            ' Appends under the next padded count key; with two entries present the new key is
            ' "00002", so each later addition gets lower precedence in GetValue.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), yAdapterGetValue)

        End Sub


        ''' <summary>
        ''' Adapter-Operation ( EVLAREL_DefaultValue vom Typ keyfigureAdapterGetValue_DefaultValue )
        ''' </summary>
        ''' <param name="yDefaultValue">Wert als String (siehe keyfigureAdapterGetValue_DefaultValue)</param>
        Friend Sub Add_Adapter_GetValue_DefaultValue(ByVal yDefaultValue As Object)
            ' Wraps the given object in a default-value adapter; being appended like any other
            ' source, it only takes effect if all earlier sources end without a value.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), New keyfigureAdapterGetValue_DefaultValue(yDefaultValue))
        End Sub

        ''' <summary>
        ''' Adapter-Operation ( DerivatedValue vom Typ keyfigureAdapterGetValue_DerivatedValue )
        ''' </summary>
        ''' <param name="yFormula">Formel</param>
        Friend Sub Add_Adapter_GetValue_DerivatedValue(ByVal yFormula As String)
            ' The formula string is handed to the derived-value adapter; how it is evaluated is
            ' decided by that adapter.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), New keyfigureAdapterGetValue_DerivatedValue(yFormula))
        End Sub


        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Adapter_GetValue_MeasuredValue(ByVal yEntityKey As String, _
                                                     ByVal yParameterKey As String, _
                                                     ByVal yParameterKeyColumnName As String, _
                                                     ByVal yAggregationWerteVerrechnung As String, _
                                                     ByVal yKeyFigureConstraintList As keyfigureConstraintList)

            ' Passes Nothing for both the calculation formula and the row function; the following
            ' overloads differ only in which of these two they supply.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), _
                                    New keyfigureAdapterGetValue_MeasuredValue_Template(yEntityKey, _
                                                                                        yParameterKey, _
                                                                                        yParameterKeyColumnName, _
                                                                                        yAggregationWerteVerrechnung, _
                                                                                        yKeyFigureConstraintList, _
                                                                                        Nothing, _
                                                                                        Nothing))
        End Sub


        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Adapter_GetValue_MeasuredValue(ByVal yEntityKey As String, _
                                                      ByVal yParameterKey As String, _
                                                      ByVal yParameterKeyColumnName As String, _
                                                      ByVal yAggregationWerteVerrechnung As String, _
                                                      ByVal yKeyFigureConstraintList As keyfigureConstraintList, _
                                                      ByRef yDataRowFunction As keyfigure_measured_DataRowFunction)

            ' Supplies only the row function, as the template's last argument, with Nothing in the
            ' formula slot.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), _
                                    New keyfigureAdapterGetValue_MeasuredValue_Template(yEntityKey, _
                                                                                        yParameterKey, _
                                                                                        yParameterKeyColumnName, _
                                                                                        yAggregationWerteVerrechnung, _
                                                                                        yKeyFigureConstraintList, _
                                                                                        Nothing, _
                                                                                        yDataRowFunction))
        End Sub


        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Adapter_GetValue_MeasuredValue(ByVal yEntityKey As String, _
                                                           ByVal yParameterKey As String, _
                                                           ByVal yParameterKeyColumnName As String, _
                                                           ByVal yAggregationWerteVerrechnung As String, _
                                                           ByVal yKeyFigureConstraintList As keyfigureConstraintList, _
                                                           ByRef yParameterCalculationFormula As keyfigure_measured_DataRowCalculationFormula)

            ' Supplies only the calculation formula, with Nothing in the row-function slot.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), _
                                    New keyfigureAdapterGetValue_MeasuredValue_Template(yEntityKey, _
                                                                                        yParameterKey, _
                                                                                        yParameterKeyColumnName, _
                                                                                        yAggregationWerteVerrechnung, _
                                                                                        yKeyFigureConstraintList, _
                                                                                        yParameterCalculationFormula, _
                                                                                        Nothing))
        End Sub


        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Adapter_GetValue_MeasuredValue(ByVal yEntityKey As String, _
                                                     ByVal yParameterKey As String, _
                                                     ByVal yParameterKeyColumnName As String, _
                                                     ByVal yAggregationWerteVerrechnung As String, _
                                                     ByVal yKeyFigureConstraintList As keyfigureConstraintList, _
                                                     ByRef yParameterCalculationFormula As keyfigure_measured_DataRowCalculationFormula, _
                                                     ByRef yDataRowFunction As keyfigure_measured_DataRowFunction)

            ' Supplies both formula and row function; the ByRef parameters are passed on without
            ' being reassigned, so the caller's variables keep their objects.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), _
                                    New keyfigureAdapterGetValue_MeasuredValue_Template(yEntityKey, _
                                                                                        yParameterKey, _
                                                                                        yParameterKeyColumnName, _
                                                                                        yAggregationWerteVerrechnung, _
                                                                                        yKeyFigureConstraintList, _
                                                                                        yParameterCalculationFormula, _
                                                                                        yDataRowFunction))
        End Sub


        ''' <summary>
        ''' Adapter-Operation
        ''' </summary>
        Friend Sub Add_Adapter_GetValue_MeasuredValue(ByRef ykeyfigureAdapterGetValue_MeasuredValue_Template As keyfigureAdapterGetValue_MeasuredValue_Template, _
                                                      ByRef ykeyfigure_constraints As keyfigureConstraintList)

            ' Unlike the other overloads this stores a keyfigureAdapterGetValue_MeasuredValue
            ' built from an existing template plus a separate constraint list, so one template
            ' object can be combined with different constraint lists across calls.
            xSL_AdapterGetValue.Add(xSL_AdapterGetValue.Count.ToString.PadLeft(5, "0"), _
                                    New keyfigureAdapterGetValue_MeasuredValue(ykeyfigureAdapterGetValue_MeasuredValue_Template, _
                                                                               ykeyfigure_constraints))
        End Sub


        ''' <summary>
        ''' erzeugt/ändert den GUI-Adapter =&gt; Adapter / Übergabeparameter ist ein keyfigureAdapterGUI-Object
        ''' </summary>
        Friend Sub Add_Adapter_GUI(ByRef yAdapterGUI As keyfigureAdapterGUI)
            ' Assigns the reference as given, Nothing included, replacing any existing GUI
            ' adapter.
            Me.SetAdapterGUI = yAdapterGUI
        End Sub

        ''' <summary>
        ''' erzeugt/ändert den GUI-Adapter 
        ''' </summary>
        Friend Sub Add_Adapter_GUI(ByVal yKeyFigureDialog_Visible As Boolean, _
                                   ByVal yKeyFigureDialog_GroupName As String, _
                                   ByVal yNachkommastellen As Integer, _
                                   ByVal yReferenceProjectName As String, _
                                   ByVal yReferenceGroupName As String)

            Try

                ' If building the adapter throws, the empty Catch below swallows the error without
                ' a message and the previous GUI adapter stays in place.
                Dim myAdapterGUI As New keyfigureAdapterGUI(yKeyFigureDialog_Visible, _
                                                            yKeyFigureDialog_GroupName, _
                                                            yNachkommastellen, _
                                                            yReferenceProjectName, _
                                                            yReferenceGroupName)
                Me.SetAdapterGUI = myAdapterGUI

            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' erzeugt/ändert den GUI-Adapter 
        ''' </summary>
        Friend Sub Add_Adapter_GUI(ByVal yKeyFigureDialog_Visible As Boolean, _
                                   ByVal yKeyFigureDialog_GroupName As String, _
                                   ByVal yNachkommastellen As Integer, _
                                   ByVal yReferenceProjectName As String, _
                                   ByVal yReferenceGroupName As String, _
                                   ByVal yAlign_Horizontal As String, _
                                   ByVal yAlign_Vertical As String, _
                                   ByVal yFormatcode As String)

            Try

                ' Adds alignment and format code to the five-argument variant; unlike that one, a
                ' failure here is reported in a message box.
                Dim myAdapterGUI As New keyfigureAdapterGUI(yKeyFigureDialog_Visible, _
                                                            yKeyFigureDialog_GroupName, _
                                                            yNachkommastellen, _
                                                            yReferenceProjectName, _
                                                            yReferenceGroupName, _
                                                            yAlign_Horizontal, _
                                                            yAlign_Vertical, _
                                                            yFormatcode)
                Me.SetAdapterGUI = myAdapterGUI

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' erzeugt/ändert den Help-Support-Adapter =&gt; Adapter / Übergabeparameter ist ein keyfigureAdapterSupport-Object
        ''' </summary>
        Friend Sub Add_Adapter_Support(ByRef yAdapterSupport As keyfigureAdapterSupport)
            ' Assigns the reference as given, Nothing included, replacing any existing support
            ' adapter.
            Me.SetAdapterSupport = yAdapterSupport
        End Sub

        ''' <summary>
        ''' erzeugt/ändert den Help-Support-Adapter
        ''' </summary>
        Friend Sub Add_Adapter_Support(ByVal yHelpId As String)

            Try

                ' On failure the assignment is skipped, the message is shown and the old support
                ' adapter is kept.
                Dim myAdapterSupport As New keyfigureAdapterSupport(yHelpId)
                Me.SetAdapterSupport = myAdapterSupport

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' erzeugt ein KeyFigure-Objekt 
        ''' </summary>
        ''' <param name="yKey">Key</param>
        ''' <param name="yName">Bezeichnung</param>
        ''' <param name="yUnit">Einheit</param>
        ''' <param name="yDataTypeName">Datentyp</param>
        ''' <param name="yDefinition">Defintion</param>
        ''' <param name="yKeyfigureAdapterBewertung">Bewertungsadapter</param>
        ''' <param name="yKeyfigureAdapterGUI">GUI-Adapter</param>
        ''' <param name="yKeyfigureAdapterSupport">Support-Adapter</param>
        Public Sub New(ByVal yKey As String, _
                        ByVal yName As String, _
                        ByVal yUnit As String, _
                        ByVal yDataTypeName As String, _
                        ByVal yDefinition As String, _
                        ByRef yKeyfigureAdapterBewertung As keyfigureAdapterBewertung, _
                        Optional ByRef yKeyfigureAdapterGUI As keyfigureAdapterGUI = Nothing, _
                        Optional ByRef yKeyfigureAdapterSupport As keyfigureAdapterSupport = Nothing)

            ' Identity fields are set before the Try, so they hold even if creating an adapter
            ' below fails.
            Me.xkey = yKey
            Me.xname = yName
            Me.xunit = yUnit
            Me.xDataTypeName = yDataTypeName
            Me.xdefinition = yDefinition

            ' The documentation adapter is created first; an exception in any later step leaves
            ' the remaining adapters Nothing, which the pass-through properties turn into empty,
            ' zero or False defaults.
            Try : Me.SetAdapterDocumentation = New keyfigureAdapterDocumentation()

                ' A Nothing evaluation adapter is replaced by a default one, so after successful
                ' construction the figure always has one.
                If yKeyfigureAdapterBewertung Is Nothing = False Then
                    Me.SetAdapterBewertung(yKeyfigureAdapterBewertung)
                Else
                    Me.SetAdapterBewertung(New keyfigureAdapterBewertung())
                End If

                If yKeyfigureAdapterGUI Is Nothing = False Then
                    Me.SetAdapterGUI = yKeyfigureAdapterGUI
                Else
                    ' Default GUI adapter: dialog not visible, empty group name, 2 decimal places,
                    ' empty project and group references.
                    Me.SetAdapterGUI = New keyfigureAdapterGUI(False, _
                                                           String.Empty, _
                                                           2, _
                                                           String.Empty, _
                                                           String.Empty)
                End If

                If yKeyfigureAdapterSupport Is Nothing = False Then
                    Me.SetAdapterSupport = yKeyfigureAdapterSupport
                Else
                    ' Default support adapter with an empty help id.
                    Me.SetAdapterSupport = New keyfigureAdapterSupport(String.Empty)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' ermittelt die Wertinformationen zu einem Key  
        ''' (Diese Funktion dient lediglich als Schnittstelle für den Entwickler, um bei Bedarf auf die Werte zuzugreifen)
        ''' </summary>
        ''' <remarks>YCalcConstraints enthält bereits die implizite Voreinstellung des Bewertungsstandards!<br></br>
        ''' =&gt; yCalcConstraints ( keyfigureConstraintList ) is called by reference, - be  cautios !<br></br></remarks>
        Friend Function GetValue(ByRef yCalcDetails As keyfigure_CalculationDetails, _
                                 ByRef yCalcConstraints As keyfigureConstraintList, _
                                 ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                 Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object

            Dim myValue As Object = Nothing
            Dim aPosCount As Integer

            ' A missing documentation adapter argument is replaced by this figure's own; because
            ' the parameter is ByRef, the caller's variable refers to that adapter after the call.
            If yAdapterDocumentation Is Nothing = True Then
                yAdapterDocumentation = Me.GetAdapterDocumentation
            End If

            Try

                ' And evaluates both sides; the cached value is reused only when it is not Nothing
                ' and no new calculation is enforced, and the reuse is logged as a hint carrying
                ' the cached value's text.
                If xValue Is Nothing = False And yCalcDetails.EnforceNewCalculation = False Then

                    'Hinweis: für diesen Fall ist immer yCalcDetails.EnforceNewCalculation = false ein zwingende Voraussetzung !!!

                    yAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & Me.GetKey & "] " & _
                                                                       "Wertabfrage - " & _
                                                                       "Rückgabe des bereits verrechneten Wertes.. ." & _
                                                                       ".Ergebnis: " & xValue.ToString))

                Else

                    aPosCount = 0

                    ' Sources are tried in key order, which is insertion order. With no sources
                    ' the loop is skipped and xValue keeps its previous content, Nothing on a
                    ' first call or the old value when recalculation was enforced.
                    For Each aPosID As String In Me.GetAdapterGetValue.Keys

                        aPosCount += 1

                        ' Each source gets this figure's key, the module, the calculation details,
                        ' the constraints and the documentation adapter chosen above; every result
                        ' overwrites xValue, so after the loop it holds the value that ended the
                        ' search or the last source's result.
                        xValue = Me.GetAdapterGetValue(aPosID).GetValue(Me.GetKey, yEVLAREL_ModuleObject, yCalcDetails, yCalcConstraints, yAdapterDocumentation)

                        'Test: wurde ein Wert verrechnet ?
                        If Not (xValue = Nothing) Then
                            ' The test uses VB's late-bound = rather than Is, and there Nothing
                            ' equals 0, False and the empty string; e.g. a source returning 0 does
                            ' not end the search, the next source is asked, and if every source
                            ' returns 0 the result is the last source's 0.
                            Exit For
                        End If

                    Next

                End If

                ' Reached only without an exception; if a source throws, the message is shown and
                ' Nothing is returned, yet xValue keeps whatever it last held and a later call may
                ' return that from the cache.
                myValue = xValue

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

            End Try

            Return myValue

        End Function

        ''' <summary>
        ''' Aktion FillReportDataTable_byValue (Wert eingegeben) 
        ''' </summary>
        ''' <param name="myValue"> (Typ des Wertevektors ist ein Object-Vektor)</param>
        ''' <remarks>(Typ des Wertevektors ist ein Object-Vektor)</remarks>
        Friend Shared Function Aktion_FillReportDataTable_byValue(ByVal yReportDataColumnName As String, _
                                                         ByRef yValueArray() As Object, _
                                                         ByRef yDT_Report As DataTable, _
                                                         ByRef myValue As Object _
                                                         ) As Boolean

            Dim ok As Boolean = False
            Dim myReportDataColumnIndex As Integer

            Try

                ' Returns True only when the table exists and has a column with the given name;
                ' the value then goes to the array slot with that column's index, so the array
                ' lines up with the table's column order.
                If yDT_Report Is Nothing = False Then

                    myReportDataColumnIndex = -1
                    ' IndexOf yields -1 for an unknown name, which leads to False with the array
                    ' untouched.
                    myReportDataColumnIndex = yDT_Report.Columns.IndexOf(yReportDataColumnName)

                    If myReportDataColumnIndex >= 0 Then
                        ' The array needs at least index+1 elements; a shorter or Nothing array
                        ' makes SetValue throw, the message is shown and False is returned because
                        ' ok is still False. A Nothing value is stored like any other.
                        yValueArray.SetValue(myValue, myReportDataColumnIndex)
                        ok = True
                        ok = True
                    Else
                        ok = False
                    End If

                Else
                    ok = False
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

            Finally

            End Try

            Return ok

        End Function

        ''' <summary>
        ''' Aktion FillReportDataTable_byValue (Accesspath angegeben )  (Typ des Wertevektors ist ein Object-Vektor)
        ''' </summary>
        ''' <remarks>(Typ des Wertevektors ist ein Object-Vektor)</remarks>
        Friend Shared Function Aktion_FillReportDataTable_byValue(ByVal yReportDataColumnName As String, _
                                                         ByRef yValueArray() As Object, _
                                                         ByRef yDT_Report As DataTable, _
                                                         ByVal yKeyKigureKey As String, _
                                                         ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                                         ByVal yCalcDetails As keyfigure_CalculationDetails, _
                                                         ByVal yCalcConstraints As keyfigureConstraintList, _
                                                         ByVal yCostUnitKeyFigureKey As String _
                                                         ) As Boolean

            Dim ok As Boolean = False
            Dim myValue As Object

            Try

                ' The module computes the value for the given key; the cost-unit key, the empty
                ' string and 0 are passed through to it. A Nothing module makes the call throw,
                ' which ends in a message and False.
                myValue = yEVLAREL_ModuleObject.GetKeyFigureValue(yKeyKigureKey, _
                                                              yCalcDetails, _
                                                              yCalcConstraints, _
                                                              yCostUnitKeyFigureKey, _
                                                              String.Empty, _
                                                              0)


                ' A Nothing result returns False with the array untouched; otherwise the value
                ' overload does the column lookup and its result is returned.
                If myValue Is Nothing = True Then
                    ok = False
                Else
                    ok = Aktion_FillReportDataTable_byValue(yReportDataColumnName:=yReportDataColumnName, _
                                                            yValueArray:=yValueArray, _
                                                            yDT_Report:=yDT_Report, _
                                                            myValue:=myValue)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

            Finally

            End Try

            Return ok

        End Function

        ''' <summary>
        ''' Aktion FillReportDataTable_byValue (Accesspath angegeben )  (Typ des Wertevektors ist ein Object-Vektor)
        ''' </summary>
        ''' <remarks>(Typ des Wertevektors ist ein Object-Vektor)</remarks>
        Friend Shared Function Aktion_FillReportDataTable_byValue(ByVal yReportDataColumnName As String, _
                                                         ByRef yValueArray() As Object, _
                                                         ByRef yDT_Report As DataTable, _
                                                         ByVal yKeyKigureKey As String, _
                                                         ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module, _
                                                         ByVal yCalcDetails As keyfigure_CalculationDetails, _
                                                         ByVal yCalcConstraints As keyfigureConstraintList _
                                                         ) As Boolean

            Dim ok As Boolean = False
            Dim myValue As Object

            Try

                ' Same as the overload above but using the module's shorter lookup without a
                ' cost-unit key.
                myValue = yEVLAREL_ModuleObject.GetKeyFigureValue(yKeyKigureKey, _
                                                              yCalcDetails, _
                                                              yCalcConstraints, _
                                                              0)


                If myValue Is Nothing = True Then
                    ok = False
                Else
                    ok = Aktion_FillReportDataTable_byValue(yReportDataColumnName:=yReportDataColumnName, _
                                                            yValueArray:=yValueArray, _
                                                            yDT_Report:=yDT_Report, _
                                                            myValue:=myValue)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

            Finally

            End Try

            Return ok

        End Function


        ''' <summary>
        ''' liefert die keyfigureAdapterGetValue Description in ein angegebenes Datagridview
        ''' </summary>
        Friend Sub GetBeschreibung_ToDGV(ByRef yDGV As DataGridView)

            Dim myAdapterGetValue As keyfigureAdapterGetValue

            Try

                ' With no grid there is nothing to write to; the method returns without a message.
                If yDGV Is Nothing = True Then Exit Sub

                ' The schema is built only for a grid without columns; a grid whose existing
                ' columns are not named "parameter" and "details" makes each row insertion fail
                ' and show a message.
                If yDGV.Columns.Count = 0 Then GetBeschreibung_ToDGV_Load_Schema_DGV(yDGV)

                ' Rows are appended, never cleared, so repeated calls stack descriptions in one
                ' grid; this empty first row separates them and is painted white by the row
                ' helper.
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, yHeaderRow:=False)
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Allgemein", String.Empty, yDGV, yHeaderRow:=True)
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Code", Me.GetKey, yDGV, yHeaderRow:=False)
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Bezeichnung", Me.GetName, yDGV, yHeaderRow:=False)
                ' Shows xKeyBewertungsStandard, not the evaluation adapter's approach key.
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Bewertungsansatz", Me.GetKeyBewertungsStandard, yDGV, yHeaderRow:=False)
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Einheit", Me.GetUnit, yDGV, yHeaderRow:=False)
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Projekt-Zugehörigkeit", Me.GetReferenceProjectName, yDGV, yHeaderRow:=False)
                GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Gruppen-Zugehörigkeit", Me.GetReferenceGroupName, yDGV, yHeaderRow:=False)

                ' Each attached adapter appends its own rows, in the order evaluation, GUI,
                ' support, then the value sources in key order.
                If Me.GetAdapterBewertung Is Nothing = False Then
                    Me.GetAdapterBewertung.GetAdapterBeschreibung(yDGV)
                End If

                If Me.GetAdapterGUI Is Nothing = False Then
                    Me.GetAdapterGUI.GetAdapterBeschreibung(yDGV)
                End If

                If Me.GetAdapterSupport Is Nothing = False Then
                    Me.GetAdapterSupport.GetAdapterBeschreibung(yDGV)
                End If

                For Each aKey As String In Me.GetAdapterGetValue.Keys
                    ' Entries are read by key and Nothing entries are skipped, since the ByRef add
                    ' overload accepts Nothing.
                    myAdapterGetValue = Me.GetAdapterGetValue(aKey)
                    If myAdapterGetValue Is Nothing = False Then
                        myAdapterGetValue.GetAdapterBeschreibung(yDGV)
                    End If
                Next

                ' Resizes the details column once after all rows are in; the check avoids an index
                ' error on a grid with fewer than two columns.
                If yDGV.Columns.Count >= 2 Then
                    yDGV.AutoResizeColumn(1, DataGridViewAutoSizeColumnMode.AllCells)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Load Schema-Template zur Beschreibungs-View
        ''' </summary>
        Private Shared Sub GetBeschreibung_ToDGV_Load_Schema_DGV(ByRef yDGV As DataGridView)

            Dim tbcDe_Column01 As DataGridViewTextBoxColumn
            Dim tbcDe_Column02 As DataGridViewTextBoxColumn

            Try

                If yDGV Is Nothing = False Then

                    ' ===========================================================================================================================
                    tbcDe_Column01 = New DataGridViewTextBoxColumn()
                    With tbcDe_Column01
                        ' The names "parameter" and "details" are what the row helper looks up;
                        ' renaming either column breaks row insertion.
                        .Name = "parameter"
                        .HeaderText = "Parameter"
                        .DataPropertyName = "Parameter"
                        .Visible = True
                        .MinimumWidth = 40
                        .SortMode = DataGridViewColumnSortMode.Automatic
                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        .ReadOnly = True
                    End With

                    tbcDe_Column02 = New DataGridViewTextBoxColumn()
                    With tbcDe_Column02
                        .Name = "details"
                        .HeaderText = "Details"
                        .DataPropertyName = "Details"
                        .Visible = True
                        .MinimumWidth = 120
                        .SortMode = DataGridViewColumnSortMode.Automatic
                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ' MinimumWidth is set twice; the later value, 200, is the one that
                        ' applies.
                        .MinimumWidth = 200
                        .ReadOnly = True
                    End With

                    ' ===========================================================================================================================
                    With yDGV

                        ' Clears any columns first so the grid ends with exactly these two.
                        .Columns.Clear()
                        .Columns.Add(tbcDe_Column01)
                        .Columns.Add(tbcDe_Column02)

                        ' Both header bars are hidden, so the header rows added by the row helper
                        ' serve as section titles.
                        .RowHeadersVisible = False
                        .ColumnHeadersVisible = False

                        .ScrollBars = ScrollBars.Both
                        .AllowUserToResizeColumns = True
                        .AllowUserToResizeRows = False

                        .MultiSelect = False
                        .Enabled = True
                        .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                        ' Read-only with single full-row selection, so the grid only displays the
                        ' description.
                        .ReadOnly = True

                    End With

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' Standard-Formatierung der Zeilen-Textattribute (DefaultCellStyle) für die Beschreibungs-View
        ''' </summary>
        Friend Shared Sub GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(ByVal yParameter As String, _
                                                                        ByVal yDetail As Object, _
                                                                        ByRef yDGV As DataGridView, _
                                                                        Optional ByVal yHeaderRow As Boolean = False _
                                                                        )

            Dim myDetailInhalt As String
            Dim myFont_Header As Font
            Dim myFont_Normal As Font
            Dim myBackColor_Header As Color
            Dim myBackColor_Normal As Color
            Dim myBackColor_Disabled As Color

            Dim aDGVRowIndex As Integer
            Dim aDGVRowValues() As Object

            Try

                ' -----------------------------------------------------------------
                ' Detailinhalt '
                myDetailInhalt = "-"
                ' Nothing becomes "-", while an empty string stays empty; only an empty detail
                ' lets a row count as a blank separator below.
                If yDetail Is Nothing = False Then
                    myDetailInhalt = yDetail.ToString
                End If

                ' -----------------------------------------------------------------
                ' Defaultzellengestaltung eines Zeilenbereichs '
                myFont_Header = New Font(FontFamily.GenericMonospace, 10, FontStyle.Bold, GraphicsUnit.Point)

                ' New fonts are created on every call; header rows use 10-point bold and other
                ' rows 8-point regular, both in the generic monospace family.
                myFont_Normal = New Font(FontFamily.GenericMonospace, 8, FontStyle.Regular, GraphicsUnit.Point)

                myBackColor_Normal = Color.White

                myBackColor_Header = Color.GreenYellow

                myBackColor_Disabled = Color.Honeydew

                ' -----------------------------------------------------------------
                ' Datagridview: Datenbereich '
                ReDim aDGVRowValues(0 To yDGV.Columns.Count)
                ' ReDim 0 To Count gives Count+1 slots; each value goes to its column's index
                ' found by name, so the grid's column order does not matter.
                With aDGVRowValues
                    .SetValue(yParameter, yDGV.Columns("parameter").Index)
                    .SetValue(myDetailInhalt, yDGV.Columns("details").Index)
                End With

                ' -----------------------------------------------------------------
                ' Datagridview: Datenbereich einer Zeile wird hinzugefügt '
                aDGVRowIndex = yDGV.Rows.Add(aDGVRowValues)
                ' Styles are chosen in this order: empty parameter and empty detail give a white
                ' row even when yHeaderRow is True; otherwise a header row gets green-yellow and
                ' the bold font; any other row gets honeydew and the regular font. E.g.
                ' ("Allgemein", "", header) is a header row, while ("", Nothing) shows "-" and
                ' becomes a normal honeydew row.
                If aDGVRowIndex <> -1 Then
                    If (yParameter.Length = 0) And myDetailInhalt.Length = 0 Then
                        'disabled
                        With yDGV.Rows(aDGVRowIndex).DefaultCellStyle
                            .BackColor = myBackColor_Normal
                        End With
                    ElseIf yHeaderRow = True Then
                        'enabled
                        With yDGV.Rows(aDGVRowIndex).DefaultCellStyle
                            .BackColor = myBackColor_Header
                            .Font = myFont_Header
                        End With
                    Else
                        'enabled
                        With yDGV.Rows(aDGVRowIndex).DefaultCellStyle
                            .BackColor = myBackColor_Disabled
                            .Font = myFont_Normal
                        End With
                    End If
                End If

            Catch ex As Exception
                ' A missing column name makes the Columns lookup yield Nothing, so the index
                ' access throws, no row is added and the message is shown.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try


        End Sub


    End Class

End Namespace
