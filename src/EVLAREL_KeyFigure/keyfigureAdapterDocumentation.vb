' Collects the messages produced while a key figure value is worked out, keeps them in arrival
' order, and reports them as per-kind counts, per-kind filtered lists, a numbered RichTextBox
' listing and DataGridView summary rows. Value adapters feed it through Add_Message. ClearMessages
' empties the log. Every reader walks the shared xMessages list, so results cover all messages
' added since the last clear.
Imports TorveTro.EVLAREL_Module
Imports TorveTro.BaseClasses


Namespace EVLAREL_KeyFigure
	Friend Class keyfigureAdapterDocumentation
		Inherits keyfigureAdapter

#Region "Klassenvariablen"
		''' <summary>
		''' Keys are the insertion index padded to ten digits, so the list's sorted order equals the
		''' order in which messages arrived.
		''' </summary>
		Private xMessages As New SortedList(Of String, keyfigureMessage)
		''' <summary>
		''' Running total raised by Add_SourceValueCount; ClearMessages does not reset it.
		''' </summary>
		Private xSourceValueCount As Integer = 0
#End Region

#Region "Klasseneigenschaften"
		Friend Overrides ReadOnly Property GetAdapterTypeKey() As String
			Get
				Return vAdapterTypeKey
			End Get
		End Property
		Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_Documentation"

		''' <summary>
		''' Counts by runtime type, so subclasses of the message type count too. Each of the four
		''' counters scans the whole list on every read.
		''' </summary>
		Friend ReadOnly Property GetAnzahl_Error() As Integer
			Get
				Dim xCount As Integer = 0
				For Each xDocMsg As keyfigureMessage In xMessages.Values
					If TypeOf xDocMsg Is keyfigureMessage_Error Then
						xCount += 1
					End If
				Next
				Return xCount
			End Get
		End Property

		Friend ReadOnly Property GetAnzahl_Warning() As Integer
			Get
				Dim xCount As Integer = 0
				For Each xDocMsg As keyfigureMessage In xMessages.Values
					If TypeOf xDocMsg Is keyfigureMessage_Warning Then
						xCount += 1
					End If
				Next
				Return xCount
			End Get
		End Property

		Friend ReadOnly Property GetAnzahl_Hinweise() As Integer
			Get
				Dim xCount As Integer = 0
				For Each xDocMsg As keyfigureMessage In xMessages.Values
					If TypeOf xDocMsg Is keyfigureMessage_Hinweis Then
						xCount += 1
					End If
				Next
				Return xCount
			End Get
		End Property

		Friend ReadOnly Property GetAnzahl_SQL_Zugriff() As Integer
			Get
				Dim xCount As Integer = 0
				For Each xDocMsg As keyfigureMessage In xMessages.Values
					If TypeOf xDocMsg Is keyfigureMessage_SQL_Zugriff Then
						xCount += 1
					End If
				Next
				Return xCount
			End Get
		End Property

		''' <summary>
		''' Builds a new list on each read that keeps the original keys: errors added first and
		''' third come back under 0000000000 and 0000000002.
		''' </summary>
		Friend ReadOnly Property GetMessages_Error() As SortedList(Of String, keyfigureMessage)
			Get
				Dim xList_Error As New SortedList(Of String, keyfigureMessage)
				For Each xDocMsg_Key As String In xMessages.Keys
					If TypeOf xMessages(xDocMsg_Key) Is keyfigureMessage_Error Then
						xList_Error.Add(xDocMsg_Key, xMessages(xDocMsg_Key))
					End If
				Next
				Return xList_Error
			End Get
		End Property

		Friend ReadOnly Property GetMessages_Warning() As SortedList(Of String, keyfigureMessage)
			Get
				Dim xList_Warning As New SortedList(Of String, keyfigureMessage)
				For Each xDocMsg_Key As String In xMessages.Keys
					If TypeOf xMessages(xDocMsg_Key) Is keyfigureMessage_Warning Then
						xList_Warning.Add(xDocMsg_Key, xMessages(xDocMsg_Key))
					End If
				Next
				Return xList_Warning
			End Get
		End Property

		Friend ReadOnly Property GetMessages_Hinweis() As SortedList(Of String, keyfigureMessage)
			Get
				Dim xList_Hinweis As New SortedList(Of String, keyfigureMessage)
				For Each xDocMsg_Key As String In xMessages.Keys
					If TypeOf xMessages(xDocMsg_Key) Is keyfigureMessage_Hinweis Then
						xList_Hinweis.Add(xDocMsg_Key, xMessages(xDocMsg_Key))
					End If
				Next
				Return xList_Hinweis
			End Get
		End Property

		Friend ReadOnly Property GetMessages_SQL_Zugriff() As SortedList(Of String, keyfigureMessage)
			Get
				Dim xList_SQL As New SortedList(Of String, keyfigureMessage)
				For Each xDocMsg_Key As String In xMessages.Keys
					If TypeOf xMessages(xDocMsg_Key) Is keyfigureMessage_SQL_Zugriff Then
						xList_SQL.Add(xDocMsg_Key, xMessages(xDocMsg_Key))
					End If
				Next
				Return xList_SQL
			End Get
		End Property
#End Region

#Region "Funktionen und Methoden.. "
		Friend Sub Add_SourceValueCount(Optional ByVal yIncrement As Integer = 1)

			xSourceValueCount += yIncrement

		End Sub
		Friend Sub Add_Message(ByRef yMessage As keyfigureMessage)

			With xMessages
				' The key is the count before adding, so after three messages the next key is
				' 0000000003. Padding keeps string order numeric, since an unpadded 10 would sort
				' before 9.
				.Add(.Count.ToString.PadLeft(10, CChar("0")), yMessage)
			End With

		End Sub
		Friend Sub ClearMessages()

			' Emptying the list also restarts key numbering at 0000000000.
			xMessages.Clear()

		End Sub
		''' <summary>
		''' Matches messages by their GetErrorTypeName string rather than by type, numbering the
		''' matches from 1 in insertion order. Each entry starts with a line break, so the text
		''' begins with an empty line.
		''' </summary>
		Friend Sub Load_KeyfigureMessages_RichTextBox(ByRef yRTB As RichTextBox, ByVal yKFAD_ErrorTypeName As String)

			Try
				Dim iRead As Integer = 0, iMsg As Integer = 0, iMax As Integer = 100
				With yRTB
					.Clear()
					For Each xKey As String In xMessages.Keys
						iMsg += 1
						Dim xMsg As keyfigureMessage = xMessages(xKey)
						If xMsg.GetErrorTypeName = yKFAD_ErrorTypeName Then
							iRead += 1
							.Text += ControlChars.NewLine & "{" & iRead & "} " & xMsg.GetErrorMessage
						End If
						' After the 100th match a marker is appended and the loop ends. Otherwise
						' it stops silently once 501 messages have been examined, even if more
						' matches follow.
						If iMax <= iRead Then
							.Text += ControlChars.NewLine & ControlChars.NewLine & "{" & iRead & "} ..max. Einträge erreicht.."
							Exit For
						ElseIf iMsg > 500 Then
							Exit For
						End If
					Next
				End With
			Catch ex As Exception
				' Failures are shown to the user instead of propagating; text already written
				' stays in the box.
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
			End Try

		End Sub

		Friend Overrides Sub GetAdapterBeschreibung(ByRef yDGV As DataGridView)
			Try
				' A spacer row and a heading row come first, then one row per message kind, each
				' count being a separate full pass over the log.
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Dokumentation der Werteberechnung", String.Empty, yDGV, True)
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Aktuelle Anzahl Hinweise", GetAnzahl_Hinweise.ToString, yDGV, False)
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Aktuelle Anzahl Warnungen", GetAnzahl_Warning.ToString, yDGV, False)
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Aktuelle Anzahl Fehler", GetAnzahl_Error.ToString, yDGV, False)
				keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Aktuelle Anzahl SQL-Zugriffe", GetAnzahl_SQL_Zugriff.ToString, yDGV, False)
			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
			End Try
		End Sub

#End Region

	End Class
End Namespace
