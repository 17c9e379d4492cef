' Base for value adapters. Callers use GetValue, which forwards to the subclass's TryGetValue and
' turns any exception into a Nothing result. GetAdapterBeschreibung forwards to
' GetAdapterBeschreibung_ and reports failures in a message box.
Imports TorveTro.EVLAREL_Module
Imports TorveTro.EVLAREL_Module.EVLAREL_Module
Imports TorveTro.BaseClasses


Namespace EVLAREL_KeyFigure
	Friend MustInherit Class keyfigureAdapterGetValue
		Inherits keyfigureAdapter

#Region "Klassenvariablen"
#End Region

#Region "Klasseneigenschaften"
		''' <summary>
		''' Each subclass declares its own shared key and overrides GetAdapterTypeKey to return it,
		''' so this value is reported only for types that do not override.
		''' </summary>
		Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_GetValue"
		Friend Overrides ReadOnly Property GetAdapterTypeKey() As String
			Get
				Return vAdapterTypeKey
			End Get
		End Property

#End Region

#Region "Funktionen und Methoden.. "
		Friend Function GetValue(ByVal yKeyFigureKey As String,
														 ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module,
														 ByRef yCalcDetails As keyfigure_CalculationDetails,
														 ByRef yCalcConstraints As keyfigureConstraintList,
														 Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object

			Dim xReturnValue As Object = Nothing

			' A thrown exception yields Nothing, the same as a subclass that returns Nothing, so
			' callers cannot tell the two apart. Nothing is logged here.
			Try
				xReturnValue = TryGetValue(yKeyFigureKey, yEVLAREL_ModuleObject, yCalcDetails, yCalcConstraints, yAdapterDocumentation)
			Catch ex As Exception

			End Try

			Return xReturnValue

		End Function

		Protected MustOverride Function TryGetValue(ByVal yKeyFigureKey As String,
																								ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module,
																								ByRef yCalcDetails As keyfigure_CalculationDetails,
																								ByRef yCalcConstraints As keyfigureConstraintList,
																								Optional ByRef yAdapterDocumentation As keyfigureAdapterDocumentation = Nothing) As Object

		Protected MustOverride Sub GetAdapterBeschreibung_(ByRef yDGV As DataGridView)
		Friend Overrides Sub GetAdapterBeschreibung(ByRef yDGV As DataGridView)

			Try
				GetAdapterBeschreibung_(yDGV)
			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
			End Try

		End Sub

#End Region

	End Class
End Namespace
