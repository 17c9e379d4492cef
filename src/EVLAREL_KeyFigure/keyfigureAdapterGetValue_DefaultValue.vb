' Value adapter that ignores the module object, calculation details and constraints and always
' hands back the value given to its constructor. When a documentation adapter is passed, each
' lookup logs a hint naming the key figure and the returned value.
Imports TorveTro.EVLAREL_Module
Imports TorveTro.EVLAREL_Module.EVLAREL_Module
Imports TorveTro.BaseClasses


Namespace EVLAREL_KeyFigure
	Friend Class keyfigureAdapterGetValue_DefaultValue
		Inherits keyfigureAdapterGetValue

#Region "Klassenvariablen"
		''' <summary>
		''' May be Nothing; the log text and the description then show a placeholder instead of
		''' calling ToString.
		''' </summary>
		Private xDefaultValue As Object = Nothing
#End Region

#Region "Klasseneigenschaften"
		Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_GetValue_DefaultValue"
		Friend Overrides ReadOnly Property GetAdapterTypeKey() As String
			Get
				Return vAdapterTypeKey
			End Get
		End Property
#End Region

#Region "Funktionen und Methoden.. "
		Sub New(ByVal yDefaultValue As Object)

			xDefaultValue = yDefaultValue

		End Sub
		Protected Overrides Function TryGetValue(ByVal yKeyFigureKey As String,
																								ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module,
																								ByRef yCalcDetails As keyfigure_CalculationDetails,
																								ByRef yCalcConstraints As keyfigureConstraintList,
																								Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object

			Dim xReturnValue As Object = Nothing
			Try
				If Not yAdapterDocumentation Is Nothing Then
					Dim xDV As String = String.Empty
					' ToString is only called on a non-Nothing value, so an absent default logs an
					' empty result text.
					If Not xDefaultValue Is Nothing Then xDV = xDefaultValue.ToString
					yAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] " &
																																				 "Wertabfrage - Rückgabe eines Standardwerts.. " &
																																				 "..Ergebnis: " & xDV))
				End If

				' Assigned after logging, so if building the log message fails, the catch below
				' tries to log an error and Nothing is returned.
				xReturnValue = xDefaultValue

			Catch ex As Exception
				' Errors are recorded only when a documentation adapter was supplied; without one
				' the failure is silent and Nothing comes back.
				If Not yAdapterDocumentation Is Nothing Then
					yAdapterDocumentation.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] " &
																																			 "Abbruch.. " &
																																			 "..Fehlermeldung vom System: " & ex.Message))
				End If
			End Try

			Return xReturnValue

		End Function
		Protected Overrides Sub GetAdapterBeschreibung_(ByRef yDGV As DataGridView)
			Try
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Schnittstelle zur Wertermittlung (Standardwert)", String.Empty, yDGV, True)
				' A missing default is shown as "-" in the value column.
				If xDefaultValue Is Nothing Then
					keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Gespeicherter Standardwert", "-", yDGV, False)
				Else
					keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Gespeicherter Standardwert", xDefaultValue.ToString, yDGV, False)
				End If
			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
			End Try
		End Sub

#End Region

	End Class
End Namespace
