' Handles the main form's help requests, toolbar buttons, input checks and memory display. Help
' requests from text boxes and grid cells read a help id from the control's or column's
' ControlTagObjekt tag and open the modal help dialog through Action_LoadHelpAssistent; the
' toolbar help button passes id "0". The per-tab edit toggles keep their on/off state only in the
' toolbar button's BackColor and copy that color onto the matching tab button. The Validating
' handlers check entered text against the tag's DataType_GUI through ValidateText_by_DataType and
' show the result as a background color. Most handlers catch their own exceptions and show the
' message in a box so nothing escapes to the form.
Option Strict On
Option Explicit On
Imports TorveTro.myData.Konstanten
Imports TorveTro.myData.TabActivation
Imports System.ComponentModel
Imports TorveTro.myData.functions
Imports TorveTro.TalviRio_SQL
Imports TorveTro.myData.Konstanten.StartFensterGr888e
Imports TorveTro.myData.Konstanten.DefaultValues
Imports TorveTro.myData.Konstanten.Pfadangaben
Imports TorveTro.myData.Konstanten.anhaengig
Imports TorveTro.myData.Konstanten.MinimaleFensterGroesse
Imports System.IO
Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes a price per kWh from an amount and an energy text box and writes it into a target
    ''' box. For example, EUR "12.5" and kWh "40" give 0.3125, which Math.Round to 3 places turns
    ''' into 0.312. Both values are parsed with the current culture, so the decimal separator must
    ''' match the user's locale.
    ''' </summary>
    Private Sub Eventhandler_TextBox_L_Strom_TextChanged_Funktion(ByRef myTB_Target As TextBox, ByRef myTB_EUR As TextBox, ByRef myTB_kWh As TextBox)
        Try
            ' The target is cleared first, so that any missing or unparsable input leaves it empty
            ' and no stale result remains.
            myTB_Target.Clear()
            ' Both lengths are checked with And, not AndAlso, so both sides are always evaluated;
            ' this is harmless here because Length on a Text string has no side effects.
            If myTB_EUR.Text.Length > 0 And myTB_kWh.Text.Length > 0 Then
                Dim myEUR As Double = 0.0, mykWh As Double = 0.0
                ' Both TryParse calls run even if the first fails. A kWh value of 0 does not
                ' throw, because Double division gives Infinity, or NaN when both values are 0,
                ' and that text is what gets shown.
                If Double.TryParse(myTB_EUR.Text, myEUR) And Double.TryParse(myTB_kWh.Text, mykWh) Then
                    myTB_Target.Text = Math.Round(myEUR / mykWh, 3).ToString
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Opens context help for a text box. It does so only when the box's Tag holds a
    ''' ControlTagObjekt; a box without such a tag ignores the help request silently.
    ''' </summary>
    Private Sub Eventhandler_HelpRequested_Textbox(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs)
        Try
            If TypeOf (sender) Is TextBox Then
                Dim myTB As TextBox = CType(sender, TextBox)
                If TypeOf (myTB.Tag) Is ControlTagObjekt Then
                    Dim myTagInfo As ControlTagObjekt = CType(myTB.Tag, ControlTagObjekt)
                    ' The tag's HelpingId chooses which help entry the dialog opens with.
                    Action_LoadHelpAssistent(myTagInfo.HelpingId)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Friend Sub Eventhandler_Error_DGV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
    End Sub
    ''' <summary>
    ''' Opens context help for a grid. The help id comes from the Tag of the column that owns a
    ''' selected cell, not from the cell itself.
    ''' </summary>
    Friend Sub Eventhandler_HelpRequested_DGVCell(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs)
        Try
            If TypeOf (sender) Is DataGridView Then
                Dim myDGV As DataGridView = CType(sender, DataGridView)
                ' If no cell is selected, the loop body never runs and no help is shown.
                For Each myDGVCell As DataGridViewCell In myDGV.SelectedCells()
                    If TypeOf myDGVCell.OwningColumn.Tag Is ControlTagObjekt Then
                        Dim myTagInfo As ControlTagObjekt = CType(myDGVCell.OwningColumn.Tag, ControlTagObjekt)
                        Action_LoadHelpAssistent(myTagInfo.HelpingId)
                    End If
                    ' The loop always stops after the first selected cell, whether or not its
                    ' column had a tag, so a multi-cell selection uses only the first cell in
                    ' SelectedCells order.
                    Exit For
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Every help path ends up here: the id and the shared help data set myDS_Help go to the help
    ''' form, which is shown modally.
    ''' </summary>
    Private Sub Action_LoadHelpAssistent(ByVal myHelpingId As String)
        Try

            Dim myHelpAssi As New TorveTro_00008(myHelpingId, myDS_Help)

            ' ShowDialog blocks until the help form closes. Its result is not used, and the form
            ' is disposed right after it closes because a dialog shown with ShowDialog is not
            ' disposed on close.
            Dim myDr As DialogResult = myHelpAssi.ShowDialog
            myHelpAssi.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' "0" is the id used when help is requested from the toolbar rather than from a specific
        ' field.
        Action_LoadHelpAssistent("0")
    End Sub
    ''' <summary>
    ''' Opens the PDF manual from the Vorlagen folder under the application startup path.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Handbuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myFileName As String = "TorveTro_Handbuch.pdf"
            Dim myPath As String = GetApplicationStartupPath & Path.DirectorySeparatorChar & "Vorlagen"
            Dim myPrintTemplate As String = myPath & "\" & myFileName
            ' The existence check comes before Process.Start so a missing file produces a readable
            ' message rather than an exception from the shell.
            If My.Computer.FileSystem.FileExists(myPrintTemplate) = False Then
                MsgBox("Die gewünschte Vorlage konnte nicht auf Ihrem System gefunden werden. Weitere Infos finden Sie unter www.handbuch.example", MsgBoxStyle.Exclamation, "Vorlage nicht gefunden")
                Exit Sub
            Else
                ' Process.Start with a file path hands the document to the program associated with
                ' .pdf on the machine.
                System.Diagnostics.Process.Start(myPrintTemplate)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Reports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Eventhandler_ToolStripButton_KeyFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Clicking the main part of the split button reloads data via LoadData_byMDBFile; its errors
    ''' are reported in the same message-box style.
    ''' </summary>
    Private Sub Eventhandler_ToolStripSplitButton_Mandantenverwaltung_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            LoadData_byMDBFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Berater_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CType to myConn.DCO_access_mdb throws if myDataConn_MDB holds a different connection
            ' type, and the Catch below then reports it.
            Dim myBerater As New TorveTro_00017(UserName, CType(myDataConn_MDB, myConn.DCO_access_mdb), GetSqlParamColl)
            Dim myDr As DialogResult = myBerater.ShowDialog
            ' The dialog result is read but nothing follows on OK; the form is disposed in both
            ' cases.
            If myDr = Windows.Forms.DialogResult.OK Then
            End If
            myBerater.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The info dialog receives the application and data model versions, the test version
            ' end date and the current client number, all as they are when the button is clicked.
            Dim myInfoDialog As New TorveTro_00006(GetVersionCurrent_Application, GetVersionCurrent_DataModel, GetEndDateOfTestVersion, myMandantNummer)
            Dim myDr As DialogResult = myInfoDialog.ShowDialog
            If myDr = Windows.Forms.DialogResult.OK Then
            End If
            myInfoDialog.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Called on a timer tick to refresh the memory figure in the status bar from the process
    ''' working set.
    ''' </summary>
    Private Sub Eventhandler_TimerProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs)
        Try
            ' CLng rounds the quotient to the nearest whole number before it is shown.
            ToolStripStatusLabel_Arbeitsspeicher.Text = "      Arbeitsspeicher: " & CLng(My.Application.Info.WorkingSet / 1048000).ToString & " MB"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_Button_Detailliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Toggles edit mode for the incoming-stock tab. The toolbar button's BackColor is the only
    ''' stored state: red means off, so a click on a red button switches it on. Any other color,
    ''' including the starting color if it is not red, switches it to red.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Lagereingang_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            With ToolStripButton_Tab_Lagereingang_Bearbeitung
                Dim myButton As Button = Button_Tab_Lagereingang
                Dim myTemp_Status As Boolean = False
                If .BackColor = Color.Red Then myTemp_Status = True
                ' Checked gets the new state before the colors change, so Checked and color always
                ' agree once the handler finishes.
                .Checked = myTemp_Status
                If myTemp_Status = True Then
                    With ToolStripButton_Tab_Lagereingang_Bearbeitung
                        .BackColor = Color.Green
                        .Text = "Ja"
                    End With
                    ' The tab button on the form gets the same color, so the edit state shows in
                    ' both places.
                    myButton.BackColor = Color.Green
                Else
                    With ToolStripButton_Tab_Lagereingang_Bearbeitung
                        .BackColor = Color.Red
                        .Text = "Nein"
                    End With
                    myButton.BackColor = Color.Red
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same red/green toggle for the supplementary machine data tab, mirrored onto
    ''' Button_Tab_Ergaenzungsdaten.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Ergaenzungsdaten_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            With ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung
                Dim myButton As Button = Button_Tab_Ergaenzungsdaten
                Dim myTemp_Status As Boolean = False
                If .BackColor = Color.Red Then myTemp_Status = True
                .Checked = myTemp_Status
                If myTemp_Status = True Then
                    With ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung
                        .BackColor = Color.Green
                        .Text = "Ja"
                    End With
                    myButton.BackColor = Color.Green
                Else
                    With ToolStripButton_Tab_MaschinenErgaenzungsdaten_Bearbeitung
                        .BackColor = Color.Red
                        .Text = "Nein"
                    End With
                    myButton.BackColor = Color.Red
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same red/green toggle for the machine usage tab, mirrored onto Button_Tab_MaschinenEinsatz.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_maschineneinsatz_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            With ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung
                Dim myButton As Button = Button_Tab_MaschinenEinsatz
                Dim myTemp_Status As Boolean = False
                If .BackColor = Color.Red Then myTemp_Status = True
                .Checked = myTemp_Status
                If myTemp_Status = True Then
                    With ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung
                        .BackColor = Color.Green
                        .Text = "Ja"
                    End With
                    myButton.BackColor = Color.Green
                Else
                    With ToolStripButton_Tab_MaschinenEinsatz_Bearbeitung
                        .BackColor = Color.Red
                        .Text = "Nein"
                    End With
                    myButton.BackColor = Color.Red
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same red/green toggle for the machine tab, mirrored onto Button_Tab_Maschine.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Maschine_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            With ToolStripButton_Tab_Maschinen_Bearbeitung
                Dim myButton As Button = Button_Tab_Maschine
                Dim myTemp_Status As Boolean = False
                If .BackColor = Color.Red Then myTemp_Status = True
                .Checked = myTemp_Status
                If myTemp_Status = True Then
                    With ToolStripButton_Tab_Maschinen_Bearbeitung
                        .BackColor = Color.Green
                        .Text = "Ja"
                    End With
                    myButton.BackColor = Color.Green
                Else
                    With ToolStripButton_Tab_Maschinen_Bearbeitung
                        .BackColor = Color.Red
                        .Text = "Nein"
                    End With
                    myButton.BackColor = Color.Red
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same red/green toggle for the product tab, mirrored onto Button_Tab_Produkte.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Produkt_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            With ToolStripButton_Tab_Produkt_Bearbeitung
                Dim myButton As Button = Button_Tab_Produkte
                Dim myTemp_Status As Boolean = False
                If .BackColor = Color.Red Then myTemp_Status = True
                .Checked = myTemp_Status
                If myTemp_Status = True Then
                    With ToolStripButton_Tab_Produkt_Bearbeitung
                        .BackColor = Color.Green
                        .Text = "Ja"
                    End With
                    myButton.BackColor = Color.Green
                Else
                    With ToolStripButton_Tab_Produkt_Bearbeitung
                        .BackColor = Color.Red
                        .Text = "Nein"
                    End With
                    myButton.BackColor = Color.Red
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Red/green toggle that reads and writes ToolStripButton_Tab_Kontakt_Bearbeitung and mirrors
    ''' the result onto Button_Tab_Flurstueck.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Flurstueck_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            With ToolStripButton_Tab_Kontakt_Bearbeitung
                Dim myButton As Button = Button_Tab_Flurstueck
                Dim myTemp_Status As Boolean = False
                If .BackColor = Color.Red Then myTemp_Status = True
                .Checked = myTemp_Status
                If myTemp_Status = True Then
                    With ToolStripButton_Tab_Kontakt_Bearbeitung
                        .BackColor = Color.Green
                        .Text = "Ja"
                    End With
                    myButton.BackColor = Color.Green
                Else
                    With ToolStripButton_Tab_Kontakt_Bearbeitung
                        .BackColor = Color.Red
                        .Text = "Nein"
                    End With
                    myButton.BackColor = Color.Red
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Validates a grid cell's edited text against the DataType_GUI of its column's
    ''' ControlTagObjekt. Unlike the text box version, it never sets e.Cancel, so an invalid cell is
    ''' marked but the user can still leave it.
    ''' </summary>
    Friend Sub Eventhandler_Validating_DGVCell(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        Try
            Dim myDGVCell As DataGridViewCell
            Dim myMsg As String
            Dim myTag As myData.ControlTagObjekt
            Dim myEditedRightValue As String, myMsgValue As String
            If TypeOf (sender) Is DataGridView Then
                ' The cell is looked up from the row and column indexes in the event arguments,
                ' because sender is the grid, not the cell.
                myDGVCell = CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex)
                If TypeOf (myDGVCell.OwningColumn.Tag) Is myData.ControlTagObjekt Then
                    myTag = CType(myDGVCell.OwningColumn.Tag, myData.ControlTagObjekt)
                    ' EditedFormattedValue is used instead of Value because during validation the
                    ' new text has not yet been committed to Value.
                    If myDGVCell.EditedFormattedValue IsNot Nothing Then
                        myEditedRightValue = myDGVCell.EditedFormattedValue.ToString
                        ' An empty cell counts as valid: its error text is cleared and it gets the
                        ' normal background.
                        If myEditedRightValue.Length = 0 Then
                            myDGVCell.ErrorText = String.Empty
                            myDGVCell.Style.BackColor = myData.Konstanten.Colors.Validation_TB_Background_Cancel_False
                        Else
                            myMsgValue = String.Empty
                            ' ValidateText_by_DataType returns False on failure and fills
                            ' myMsgValue with the message shown to the user.
                            If ValidateText_by_DataType(myEditedRightValue, myTag.DataType_GUI, myMsgValue) = False Then
                                myDGVCell.Style.BackColor = Konstanten.Colors.Validation_TB_Background_Cancel_True
                                ' ErrorText makes the grid show its error icon on the cell in
                                ' addition to the red background.
                                myDGVCell.ErrorText = myMsgValue
                                MsgBox(myMsgValue, MsgBoxStyle.Information, "Eingabe ungültig")
                            Else
                                'For Uhrzeit only
                                myDGVCell.Style.BackColor = Konstanten.Colors.Validation_TB_Background_Cancel_False
                                myDGVCell.ErrorText = String.Empty
                                ' Columns are matched by the full type name string, so only
                                ' columns whose tag stores exactly "System.UInt16" take this path.
                                If myTag.DataType_GUI = GetType(UInt16).FullName Then
                                    'Uhrzeiten
                                    Dim myT As Date = Date.MinValue
                                    ' If the text parses as a time it is written back in the
                                    ' grid's standard time format; text that does not parse is
                                    ' left as typed.
                                    If Parser.String_To_Time(myEditedRightValue, myT) = True Then myDGVCell.Value = Parser.Time_To_String_DGVCell(myT)
                                End If
                            End If

                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Validates a text box on leaving it. An empty box is always accepted, and a tagged box with
    ''' invalid text keeps focus because e.Cancel is set to True.
    ''' </summary>
    Private Sub Eventhandler_Validating_TextBox(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            If TypeOf sender Is TextBox Then
                Dim myTB As TextBox = CType(sender, TextBox)
                If myTB.Text.Length = 0 Then

                    myTB.BackColor = myData.Konstanten.Colors.Validation_TB_Background_Cancel_False
                    ' Setting Cancel to False explicitly lets focus move on even if an earlier
                    ' handler of this event had set it.
                    e.Cancel = False
                ElseIf TypeOf myTB.Tag Is ControlTagObjekt Then
                    Dim msg As String = String.Empty
                    If ValidateText_by_DataType(myTB.Text, CType(myTB.Tag, ControlTagObjekt).DataType_GUI, msg) = False Then
                        MsgBox(msg, MsgBoxStyle.Information, "Eingabe ungültig")
                        myTB.BackColor = myData.Konstanten.Colors.Validation_TB_Background_Cancel_True
                        ' Cancelling the Validating event keeps focus in the box until the text is
                        ' fixed or cleared.
                        e.Cancel = True
                    Else
                        myTB.BackColor = myData.Konstanten.Colors.Validation_TB_Background_Cancel_False
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the settings dialog with the working directory name and the current data and list
    ''' paths filled in before it is shown.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myBRITELOR_Config As New TorveTro_00002

            With myBRITELOR_Config
                .myConstWorkingDirectoryName = "TorveTro"
                .mySelectedWorkingPath_Data = myWorkingPathData
                .mySelectedWorkingPath_List = myWorkingPathList
            End With
            ' On OK the chosen data path is taken over and the configuration is saved to
            ' talvirio_config.xml in the startup folder; Cancel changes nothing.
            Select Case myBRITELOR_Config.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    myWorkingPathData = myBRITELOR_Config.mySelectedWorkingPath_Data
                    Save_Configuration(GetApplicationStartupPath & Path.DirectorySeparatorChar & "talvirio_config.xml")
                Case Windows.Forms.DialogResult.Cancel
            End Select
            myBRITELOR_Config.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Same red/green toggle as the other tabs for the general tab, written without the outer With
    ''' block; the state is again read from the toolbar button's BackColor.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Allgemein_Bearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myTemp_Status As Boolean = False
            If ToolStripButton_Tab_Allgemein_Bearbeitung.BackColor = Color.Red Then myTemp_Status = True
            ToolStripButton_Tab_Allgemein_Bearbeitung.Checked = myTemp_Status
            If myTemp_Status = True Then
                With ToolStripButton_Tab_Allgemein_Bearbeitung
                    .BackColor = Color.Green
                    .Text = "Ja"
                End With
                Button_Tab_Allgemein.BackColor = Color.Green
            Else
                With ToolStripButton_Tab_Allgemein_Bearbeitung
                    .BackColor = Color.Red
                    .Text = "Nein"
                End With
                Button_Tab_Allgemein.BackColor = Color.Red
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Each Entfernen handler passes its own grid to DGV_RemoveRow_Selected, which acts on that
    ''' grid's selected rows.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Lagereingang_Entfernen_Click(sender As System.Object, e As System.EventArgs)
        Try
            DGV_RemoveRow_Selected(DataGridView_Lagereingang)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Tab_MaschinenEinsatz_Entfernen_Click(sender As System.Object, e As System.EventArgs)
        Try
            DGV_RemoveRow_Selected(DataGridView_MaschinenEinsatz)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Tab_Maschine_Entfernen_Click(sender As System.Object, e As System.EventArgs)
        Try
            DGV_RemoveRow_Selected(DataGridView_Maschinen)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Tab_Produkt_Entfernen_Click(sender As System.Object, e As System.EventArgs)
        Try
            DGV_RemoveRow_Selected(DataGridView_Produkt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' The supplier/staff remove button works on the contact grid DataGridView_Kontakt.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Lieferant_Mitarbeiter_Entfernen_Click(sender As System.Object, e As System.EventArgs)
        Try
            DGV_RemoveRow_Selected(DataGridView_Kontakt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    ''' <summary>
    ''' Adds a row for the table key "lagereingang", using the data definitions held in
    ''' mySL_DataDefinition.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Tab_Lagereingang_Neu_Click(sender As System.Object, e As System.EventArgs)
        Try
            DGV_New_Row(mySL_DataDefinition, "lagereingang")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
    Private Sub Eventhandler_ToolStripButton_Tab_MaschinenEinsatz_Neu_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Same as the incoming-stock case, but with the table key "maschineneinsatz".
            DGV_New_Row(mySL_DataDefinition, "maschineneinsatz")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
End Class
