' Handlers for the form's toolbar and menu actions. They write grid contents back into the shared
' dataset, open the report, measure and coding-list dialogs, push data definitions into an MDB
' connection, toggle key columns and open PDF templates. They share the form fields myDS_Data,
' mySL_DataDefinition, myMandantNummer and the myErntemassnahme_* values. Starting a new measure
' runs in a fixed order: optional save, dialog, clearing of table rows, reload, then a GUI
' refresh. Each handler catches its own exceptions and shows the message in a box titled "Hinweis"
' instead of passing it on.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Management

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "Declarations of Global Variables"
    'Flag for User Access Rights
#End Region

#Region "Local Definitions for Interface Objects 'ToolStrip' and 'DataGridView'"

#End Region

#Region "SaveData to DataSet - GUI-DataGridViewss"
    ''' <summary>
    ''' Writes the current GUI state of eight table keys into myDS_Data, each with the same
    ''' definition list and SQL parameter collection. A single Try covers all eight calls, so an
    ''' exception in one table skips the tables after it. The message is shown and the caller
    ''' carries on.
    ''' </summary>
    Private Sub SaveData_Load_DataSet_by_GUI()
        Try
            'Save last Data on the open Form 
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "mandant", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "lagereingang", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "maschineneinsatz", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "bearbeitungstatus", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "maschine", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "produkt", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "kontakt", GetSqlParamColl)
            myData.functions.Fill_DataSet_by_GUI(mySL_DataDefinition, myDS_Data, "ergaenzungsdaten", GetSqlParamColl)
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' For each entry in mySL_DataDefinition, UpdateDataModel receives the whole definition list
    ''' plus that entry's Key. Nothing is touched unless an MDB connection object exists.
    ''' </summary>
    Private Sub ToolStripSplitButton_MDB_DatenstrukturErstellen_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If myDataConn_MDB IsNot Nothing Then
                For Each xMyDefinition In mySL_DataDefinition.Values
                    myDataConn_MDB.UpdateDataModel(mySL_DataDefinition, xMyDefinition.Key)
                Next
            Else
                MsgBox("Es konnte keine gültige MDB-Datenverbindung gefunden werden. Keine Aktion!", _
                       MsgBoxStyle.Exclamation, _
                       "Hinweis")
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    
    ''' <summary>
    ''' Copies grid edits into myDS_Data first, so the report selection dialog works on the current
    ''' data rather than on the last loaded state.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Mandant_Berichte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SaveData_Load_DataSet_by_GUI()
            ' Passes the client number, both datasets, the parameter collection, a fixed user name
            ' string, the access-right flag and the default VAT settings to the report selection
            ' form.
            Dim xFrmBerichtsauswahl As New TorveTro_00011(myMandantNummer, myDS_Data, myDS_List, GetSqlParamColl, "Max Mustermann", xUserRight, GetDefault_USt_Rechnungsersteller_Ist_Gewerbebetrieb, GetDefault_USt_900001_regelsteuersatz, GetDefault_USt_900002_durchschnittssteuersatz, GetDefault_USt_900003_ermaessigtersteuersatz, GetDefault_USt_900004_forstguetersteuersatz)
            Dim xDialogResult As DialogResult
            xDialogResult = xFrmBerichtsauswahl.ShowDialog()
            ' The OK branch is empty, so the dialog result changes nothing here. The dialog is
            ' disposed either way.
            If xDialogResult = Windows.Forms.DialogResult.OK Then

            End If
            xFrmBerichtsauswahl.Dispose()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new harvest measure with no carried-over data. The dialog gets an empty client
    ''' number and ID 0, and afterwards the client and master tables are cleared as well as the
    ''' transaction tables.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Mandant_NeueMassnahme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Offers to save only when the dataset already holds tables, i.e. something has been
            ' loaded before.
            If myDS_Data.Tables.Count > 0 Then
                If MsgBox("Die aktuell geöffneten Daten speichern, bevor sie eine neue Erntemassnahme einrichten?", _
                          MsgBoxStyle.YesNo, "Achtung - geöffnete Erntemaßnahme") = MsgBoxResult.Yes Then
                    ' Saving goes through the XML save button's own handler, called directly with
                    ' that button as sender, so it follows the same path as a user click.
                    Eventhandler_ToolStripSplitButton_Speichern_XML_ButtonClick(ToolStripSplitButton_Speichern_XML, Nothing)
                End If
            End If
            Dim xFrmErntemassnahme As New TorveTro_00009(String.Empty, _
                                                            0, _
                                                            Nothing, _
                                                            String.Empty)
            Dim xFrmResultat As DialogResult = xFrmErntemassnahme.ShowDialog()
            ' Only on OK are the four measure values taken from the dialog. On any other result
            ' the dialog is disposed and the method returns before any data is cleared.
            If xFrmResultat = Windows.Forms.DialogResult.OK Then
                myMandantNummer = xFrmErntemassnahme.myMandantNummer
                myErntemassnahme_ID = xFrmErntemassnahme.myErntemassnahme_ID
                myErntemassnahme_Date = xFrmErntemassnahme.myErntemassnahme_Date
                myErntemassnahme_Name = xFrmErntemassnahme.myErntemassnahme_Name
            Else
                xFrmErntemassnahme.Dispose()
                Return
            End If
            xFrmErntemassnahme.Dispose()

            'Achtung, diese Daten sollen bleiben!!!
            If myDS_Data.Tables.Contains("maschineneinsatz") Then
                ' Each Contains check lets a dataset that lacks one of these tables pass without
                ' an exception. Only rows are removed, so table structures remain for the reload.
                myDS_Data.Tables("maschineneinsatz").Rows.Clear()
            End If
            If myDS_Data.Tables.Contains("lagereingang") Then
                myDS_Data.Tables("lagereingang").Rows.Clear()
            End If
            ' The grids are cleared directly as well, so no rows from the previous measure stay
            ' visible before the refresh.
            DataGridView_Lagereingang.Rows.Clear()
            DataGridView_MaschinenEinsatz.Rows.Clear()

            If myDS_Data.Tables.Contains("mandant") Then
                myDS_Data.Tables("mandant").Rows.Clear()
            End If
            If myDS_Data.Tables.Contains("produkt") Then
                myDS_Data.Tables("produkt").Rows.Clear()
            End If
            If myDS_Data.Tables.Contains("maschine") Then
                myDS_Data.Tables("maschine").Rows.Clear()
            End If
            If myDS_Data.Tables.Contains("kontakt") Then
                myDS_Data.Tables("kontakt").Rows.Clear()
            End If

            'Load Mandantendaten zur gewählten Master-Daten 
            LoadData_DataSet_CreateDataTables_BEL(myDS_Data, _
                                                  mySL_DataDefinition, _
                                                  False, False, False)
            ' The GUI refresh must follow the reload so that the grids show the newly loaded
            ' tables.
            LoadGUI_AfterLoadingData()

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Variant of a new measure that keeps the master data. It proposes the current client number
    ''' and the next measure ID. For example, with myErntemassnahme_ID = 4 the dialog opens with 5.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Mandant_NeueMassnahme_StammdatenUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If myDS_Data.Tables.Count > 0 Then
                If MsgBox("Die aktuell geöffneten Daten speichern, bevor sie eine neue Erntemassnahme einrichten?", _
                          MsgBoxStyle.YesNo, "Achtung - geöffnete Erntemaßnahme") = MsgBoxResult.Yes Then
                    Eventhandler_ToolStripSplitButton_Speichern_XML_ButtonClick(ToolStripSplitButton_Speichern_XML, Nothing)
                End If
            End If
            Dim xFrmErntemassnahme As New TorveTro_00009(myMandantNummer, _
                                                            myErntemassnahme_ID + 1, _
                                                            Nothing, _
                                                            String.Empty)
            Dim xFrmResultat As DialogResult = xFrmErntemassnahme.ShowDialog()
            If xFrmResultat = Windows.Forms.DialogResult.OK Then
                myMandantNummer = xFrmErntemassnahme.myMandantNummer
                myErntemassnahme_ID = xFrmErntemassnahme.myErntemassnahme_ID
                myErntemassnahme_Date = xFrmErntemassnahme.myErntemassnahme_Date
                myErntemassnahme_Name = xFrmErntemassnahme.myErntemassnahme_Name
            Else
                xFrmErntemassnahme.Dispose()
                Return
            End If
            xFrmErntemassnahme.Dispose()

            'Achtung, diese Daten sollen bleiben nach Verlassen der Erntemassnahme!!!
            If myDS_Data.Tables.Contains("maschineneinsatz") Then
                myDS_Data.Tables("maschineneinsatz").Rows.Clear()
            End If
            If myDS_Data.Tables.Contains("lagereingang") Then
                myDS_Data.Tables("lagereingang").Rows.Clear()
            End If

            'Load Mandantendaten zur gewählten Master-Daten 
            LoadData_DataSet_CreateDataTables_BEL(myDS_Data, _
                                                  mySL_DataDefinition, _
                                                  False, False, False)
            LoadGUI_AfterLoadingData()

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub


#Region "Eventhandler Menu"
    ''' <summary>
    ''' The menu item's Checked state shows or hides the autokey-bound columns in the five grids at
    ''' once.
    ''' </summary>
    Private Sub ToolStripMenuItem_Ansicht_FunkNrAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Click
        Try
            Aktion_DGV_Column_Visibility(Me.DataGridView_Kontakt, "autokey", Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(Me.DataGridView_Maschinen, "autokey", Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(Me.DataGridView_Produkt, "autokey", Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(Me.DataGridView_MaschinenEinsatz, "autokey", Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)
            Aktion_DGV_Column_Visibility(Me.DataGridView_Lagereingang, "autokey", Me.ToolStripMenuItem_Ansicht_FunkNrAnzeigen.Checked)

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Shared helper that sets Visible on every column whose DataPropertyName matches, not its
    ''' Name, so renamed columns are still found. A Nothing grid is ignored. The grid reference
    ''' itself is never reassigned.
    ''' </summary>
    Private Shared Sub Aktion_DGV_Column_Visibility(ByRef yDGV As DataGridView, ByVal yColumnDataPropertyName As String, ByVal yIsVisible As Boolean)
        Try
            If yDGV IsNot Nothing Then
                For Each xDgvColumn As DataGridViewColumn In yDGV.Columns
                    If xDgvColumn.DataPropertyName = yColumnDataPropertyName Then
                        xDgvColumn.Visible = yIsVisible
                    End If
                Next
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Codierung_Definition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xFrmCodierungsListenAuswahl As New TorveTro_00025(myDS_Data)
            Dim xDiagResult As DialogResult = xFrmCodierungsListenAuswahl.ShowDialog()
            If xDiagResult = Windows.Forms.DialogResult.OK Then
            End If
            xFrmCodierungsListenAuswahl.Dispose()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#Region "Functions checking Data Validation -> Closing Data by set new Autokey"
    ''' <summary>
    ''' Writes yId into the row's combo cell, named "&lt;grid name&gt;_&lt;column&gt;". For example,
    ''' grid DataGridView_Lagereingang and column produkt give cell
    ''' DataGridView_Lagereingang_produkt. Returns 1 only when the cell was written and 0 in every
    ''' other case: empty yId, cell kept, or an exception such as a missing cell.
    ''' </summary>
    Private Shared Function Aktion_Verbuche_AutoKey_SetValue(ByRef yDgvRow As DataGridViewRow, _
                                                ByVal yColumnName_ComboBox As String, ByVal yId As String, _
                                                ByVal yOnlyNew As Boolean, ByVal yCorrect As Boolean) As Integer
        Dim xFktResult As Integer = 0
        Try
            If yId.Length > 0 Then
                Dim xOldId As String = String.Empty
                If yDgvRow.Cells(yDgvRow.DataGridView.Name & "_" & yColumnName_ComboBox).Value IsNot Nothing Then
                    xOldId = yDgvRow.Cells(yDgvRow.DataGridView.Name & "_" & yColumnName_ComboBox).Value.ToString
                    ' Decision on a non-empty existing value: with yOnlyNew it is kept. If it
                    ' differs, it is overwritten only when yCorrect is True. If it is equal,
                    ' nothing is written. A Nothing or empty cell is always filled.
                    If xOldId.Length > 0 Then
                        If yOnlyNew Then
                            'Do not overwrite Value
                            Exit Function
                        ElseIf xOldId <> yId Then
                            If Not yCorrect Then
                                'Do not overwrite Value
                                Exit Function
                            End If
                        ElseIf xOldId = yId Then
                            ' Exit Function returns the function's implicit Integer value, which
                            ' is 0, so a retained or unchanged value counts as "not posted".
                            Exit Function
                        End If
                    End If
                End If
                'Change Value only, if different AutoKey or Value was change before
                yDgvRow.Cells(yDgvRow.DataGridView.Name & "_" & yColumnName_ComboBox).Value = yId
                xFktResult = 1
            End If

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return xFktResult
    End Function

    ''' <summary>
    ''' Maps a compound autokey to a list id. The method cuts the key segment at yAutoKey_IndexStart
    ''' with yAutoKey_Length characters, removes leading zeros and looks up the row with that
    ''' autokey. For example, key "PR000420X", start 2, length 5 gives "00042", then "42", and
    ''' returns that row's id. An empty string is returned on any failure.
    ''' </summary>
    Private Shared Function Aktion_Verbuche_AutoKey_GetListId(ByVal yAutoKey As String, ByRef yDS_List As DataSet, ByVal yTableKey_list As String, ByVal yAutoKey_IndexStart As Integer, ByVal yAutoKey_Length As Integer) As String
        Dim xFktResult As String = String.Empty
        Try
            If yDS_List.Tables.Contains(yTableKey_list) = False Then
                MsgBox("Fehler beim Lesen der Tabelle '" & "Lagereingang" & "'!", MsgBoxStyle.Exclamation, "Hinweis")
                Return xFktResult
            End If
            Dim xDT_List As DataTable = yDS_List.Tables(yTableKey_list)
            If xDT_List.Columns.Contains("autokey") = False Then
                MsgBox("Fehler beim Lesen der Tabelle '" & yTableKey_list & "'! Der AutoKey wurde nicht gefunden.", MsgBoxStyle.Exclamation, "Hinweis")
                Return xFktResult
            End If
            ' A key shorter than start plus length is not looked at, and the result stays empty.
            If yAutoKey.Length >= yAutoKey_IndexStart + yAutoKey_Length Then
                Dim xAutoKey = yAutoKey.Substring(yAutoKey_IndexStart, yAutoKey_Length)
                Dim xResult_Id As String = String.Empty
                For xCounter As Integer = 1 To yAutoKey_Length
                    ' TrimStart removes all leading zeros on the first pass, so the further passes
                    ' change nothing.
                    xAutoKey = xAutoKey.TrimStart("0"c)
                Next
                Dim xDataRows() As DataRow = xDT_List.Select("autokey='" & xAutoKey & "'")
                ' Only the first matching row counts. If its id is null, the result stays empty
                ' even when later rows carry an id.
                For xCounter As Integer = 0 To xDataRows.Length - 1
                    Dim xDataRow As DataRow = xDataRows(xCounter)
                    If xDataRow.IsNull("id") = False Then
                        xResult_Id = xDataRow("id").ToString
                    End If
                    Exit For
                Next
                xFktResult = xResult_Id
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
        Return xFktResult
    End Function
#End Region

#Region "Programabläufe - Eventhandler für Textboxen (Click für Vorlagen)"
    ''' <summary>
    ''' Opens the machine protocol PDF from the Vorlagen folder under the startup path with the
    ''' shell's associated program. A missing file or viewer raises an exception, which ends in the
    ''' message box.
    ''' </summary>
    Private Sub Eventhandler_TextBox_Vorlage_Maschine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xVorlage_filename As String = "TorveTro_MaschinenProtokoll.pdf"
            System.Diagnostics.Process.Start(Me.GetApplicationStartupPath & Path.DirectorySeparatorChar & "Vorlagen\" & xVorlage_filename)
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Same procedure for the tank-list template.
    ''' </summary>
    Private Sub Eventhandler_TextBox_Vorlage_Tankliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xVorlage_filename As String = "TorveTro_TankProtokoll.pdf"
            System.Diagnostics.Process.Start(Me.GetApplicationStartupPath & Path.DirectorySeparatorChar & "Vorlagen\" & xVorlage_filename)
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Same procedure for the weighing-protocol template.
    ''' </summary>
    Private Sub Eventhandler_TextBox_Vorlage_Wiegeprotokoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim xVorlage_filename As String = "TorveTro_WiegeProtokoll.pdf"
            System.Diagnostics.Process.Start(Me.GetApplicationStartupPath & Path.DirectorySeparatorChar & "Vorlagen\" & xVorlage_filename)
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

End Class
