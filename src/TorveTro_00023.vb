Imports TorveTro.myData
''' <summary>
''' Import dialog for the "lagereingang" table (weigh slips). It is the machine import
''' TorveTro_00028 with the table, the title and the column lists of the weigh slips.
''' </summary>
Public Class TorveTro_00023
	Inherits TorveTro_00028

	''' <summary>
	''' The base constructor runs first; the title and the table key are set only after it has
	''' returned.
	''' </summary>
	Friend Sub New(ByRef ySL_DataDefinition As SortedList(Of String, myDataTableDefinition), ByRef yDS_Data As DataSet, Optional LocalBetriebsnummer As String = "unbekannt")
		MyBase.New(ySL_DataDefinition, yDS_Data, LocalBetriebsnummer)
		xDialogTitle = "Import Wiegedatei"
		xDataTableKey = "lagereingang"
	End Sub

	Protected Overrides Sub LoadSynonyms(ByRef ySynonyms As SortedList(Of String, String))
		Try
			With ySynonyms
				.Clear()
				' Each target column first maps to itself, so headers already spelled like the
				' table match. The default comparer tells case apart, so "Datum" below does not
				' collide with "datum".
				For Each xKey As String In {"id", "datum", "uhrzeit", "lfdnr", "brutto", "tara", "netto", "autokey", "tmanteil", "otmanteil", "anmerkung"}
					.Add(xKey, xKey)
				Next
				.Add("Datum", "datum")
				.Add("Uhrzeit", "uhrzeit")
				' Several header spellings may share one target, e.g. "Zeit" and "Uhrzeit" both
				' give "uhrzeit".
				.Add("Zeit", "uhrzeit")
				.Add("WS-Nr", "lfdnr")
				.Add("Wiegeschein", "lfdnr")
				.Add("LfdNr", "lfdnr")
				.Add("Brutto", "brutto")
				.Add("Tara", "tara")
				.Add("Netto", "netto")
				.Add("AutoKey", "autokey")
				.Add("FunkNummer", "autokey")
				.Add("FunkNr", "autokey")
				.Add("TM", "tmanteil")
				.Add("oTM", "otmanteil")
				.Add("Anmerkung", "anmerkung")
				.Add("notiz", "anmerkung")
			End With
		Catch ex As Exception
			' A repeated key makes Add throw; the list then keeps only the entries added before
			' it.
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
		End Try
	End Sub

	Protected Overrides Sub LoadRequiredColumns(ByRef yRequiredColumns As SortedList(Of String, String))
		yRequiredColumns.Clear()
		' Only the keys are set; the values stay empty.
		yRequiredColumns.Add("datum", String.Empty)
		yRequiredColumns.Add("lfdnr", String.Empty)
	End Sub

	Protected Overrides Sub LoadUniqueColumns(ByRef yUniqueColumns As SortedList(Of String, String))
		yUniqueColumns.Clear()
		' The slip number alone is the unique column.
		yUniqueColumns.Add("lfdnr", String.Empty)
	End Sub
End Class
