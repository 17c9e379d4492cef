' Handles the goods-receipt grid and the import, export and help actions of the main form. The
' auto-key handler builds an ordered key layout from the user-defined key table in myDS_Data. It
' then slices each grid row's key string and passes each slice to
' Aktion_Verbuche_AutoKey_GetListId and Aktion_Verbuche_AutoKey_SetValue. The import handlers call
' SaveData_Load_DataSet_by_GUI before opening their dialog, and they reload the GUI only when the
' dialog reports imported data. Action_Download_File fetches a file from local folders first or
' from the network, and each event handler reports exceptions in a message box.
Imports System.Management
Imports System.Security.Cryptography
Imports System.IO
Imports TorveTro.TorveTro_AutoKey

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "Declaration of Variables"

#End Region

#Region "Formhandlers"


    ''' <summary>
    ''' Assigns vehicle, supplier and product to each weigh-ticket row by cutting fixed-width
    ''' segments out of the row's auto key. The segment positions come from the user-defined key
    ''' table.
    ''' </summary>
    Private Sub Eventhandler_ToolStripMenuItem_WS_zuordnen_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Try
            ' Keys are the ordinal padded to three digits, so string sorting matches numeric
            ' order. Ordinal 2 becomes "002" and sorts before 10 as "010", where unpadded "10"
            ' would come first. The ordering holds for ordinals 0 to 999.
            Dim xSortedList_AutoKey_Definition As New System.Collections.Generic.SortedList(Of String, AutoKeyMember)
            Dim _TableName_AutoKey As String = "WiegenFunkAutoKeyDefinition"

            With Me.DataGridView_Lagereingang
                ' An empty grid or a dataset without tables ends the handler silently, without any
                ' message.
                If .Rows.Count <= 0 Or Me.myDS_Data.Tables.Count <= 0 Then
                    Return
                Else
                    ' If the key table is absent, or any of the eight columns below is missing,
                    ' the layout stays empty. No segment flag is then set, so the row loop still
                    ' runs and reports zero reassignments.
                    If Me.myDS_Data.Tables.Contains(_TableName_AutoKey) Then
                        Dim xuserDefinedAutoKey As System.Data.DataTable = Me.myDS_Data.Tables(_TableName_AutoKey)
                        If xuserDefinedAutoKey.Rows.Count <= 0 Then
                            MsgBox("Es ist kein benutzerdefinierter Schlüsssel zum verbuchen der Wiegescheine bekannt. Keine Aktion.", MsgBoxStyle.Exclamation, "Hinweis")
                            Return
                        Else
                            If xuserDefinedAutoKey.Columns.Contains("aktiv") And xuserDefinedAutoKey.Columns.Contains("valuemember") And xuserDefinedAutoKey.Columns.Contains("displaymember") And xuserDefinedAutoKey.Columns.Contains("displaymember_short") And xuserDefinedAutoKey.Columns.Contains("digits") And xuserDefinedAutoKey.Columns.Contains("ordinal") And xuserDefinedAutoKey.Columns.Contains("colorname") And xuserDefinedAutoKey.Columns.Contains("anmerkung") Then
                                For Each xUserDefinedAutoKeyRow As DataRow In xuserDefinedAutoKey.Rows
                                    ' These are the defaults for a row: inactive, two digits,
                                    ' ordinal 0 and light gray. Each one is replaced only by a
                                    ' non-null cell.
                                    Dim xActive As Boolean = False
                                    Dim xValueMember As String = String.Empty
                                    Dim xDisplayMember As String = String.Empty
                                    Dim xDisplayMemberShort As String = String.Empty
                                    Dim xDigits As Integer = 2
                                    Dim xOrdinal As Integer = 0
                                    Dim xColorName As String = String.Empty
                                    Dim xColor As System.Drawing.Color = System.Drawing.Color.LightGray
                                    Dim xAnmerkung As String = String.Empty

                                    If Not xUserDefinedAutoKeyRow.IsNull("aktiv") Then
                                        ' A row is active only when the cell's text is exactly
                                        ' "-1". A Boolean True would give "True" and stay
                                        ' inactive.
                                        If xUserDefinedAutoKeyRow.Item("aktiv").ToString = "-1" Then
                                            xActive = True
                                        End If
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("valuemember") Then
                                        xValueMember = xUserDefinedAutoKeyRow.Item("valuemember").ToString
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("displaymember") Then
                                        xDisplayMember = xUserDefinedAutoKeyRow.Item("displaymember").ToString
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("displaymember_short") Then
                                        xDisplayMemberShort = xUserDefinedAutoKeyRow.Item("displaymember_short").ToString
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("digits") Then
                                        ' Integer.TryParse sets the result to 0 on failure. A
                                        ' non-numeric digits cell therefore gives a zero-length
                                        ' segment instead of keeping the default of 2.
                                        If Integer.TryParse(xUserDefinedAutoKeyRow.Item("digits").ToString, xDigits) Then

                                        End If
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("ordinal") Then
                                        ' A non-numeric ordinal also becomes 0, so it competes for
                                        ' key "000" with real ordinal-0 rows.
                                        If Integer.TryParse(xUserDefinedAutoKeyRow.Item("ordinal").ToString, xOrdinal) Then

                                        End If
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("colorname") Then
                                        xColorName = xUserDefinedAutoKeyRow.Item("colorname").ToString
                                    End If
                                    ' Color.FromName does not throw for an unrecognised name. It
                                    ' returns a color that is not a known color.
                                    If xColorName.Length > 0 Then
                                        xColor = System.Drawing.Color.FromName(xColorName)
                                    End If

                                    If Not xUserDefinedAutoKeyRow.IsNull("anmerkung") Then
                                        xAnmerkung = xUserDefinedAutoKeyRow.Item("anmerkung").ToString
                                    End If

                                    ' When ordinals repeat, only the first row with that ordinal
                                    ' is kept. Later rows with the same padded key are dropped
                                    ' without notice.
                                    If Not xSortedList_AutoKey_Definition.ContainsKey(xOrdinal.ToString.PadLeft(3, "0"c)) Then
                                        xSortedList_AutoKey_Definition.Add(xOrdinal.ToString.PadLeft(3, "0"c), New AutoKeyMember(xValueMember, xDisplayMemberShort, xDisplayMember, xColor, xOrdinal, xDigits, xActive))
                                    End If
                                Next
                            End If
                        End If
                    End If

                    ' A start and length of -1 mean the segment is not configured. Its flag stays
                    ' False, so the matching lookup is skipped.
                    Dim xAction_Kontakt As Boolean = False
                    Dim xStart_Kontakt As Integer = -1
                    Dim xLength_Kontakt As Integer = -1
                    Dim xAction_Maschine As Boolean = False
                    Dim xStart_Maschine As Integer = -1
                    Dim xLength_Maschine As Integer = -1
                    Dim xAction_Produkt As Boolean = False
                    Dim xStart_Produkt As Integer = -1
                    Dim xLength_Produkt As Integer = -1
                    Dim xCursorPosition As Integer = 0

                    ' Walks the segments in ordinal order and lays them end to end, starting at
                    ' position 0. Only entries whose value member is kontakt, maschine or produkt
                    ' take up width. For example, kontakt with 4 digits, maschine with 3 and
                    ' produkt with 5 start at 0, 4 and 7, covering 12 characters. If two entries
                    ' share a value member, the later one overwrites start and length, but both
                    ' still advance the cursor.
                    For Each xAKey As String In xSortedList_AutoKey_Definition.Keys
                        If xSortedList_AutoKey_Definition.Item(xAKey).GetValueMember = "kontakt" Then
                            xAction_Kontakt = True
                            xStart_Kontakt = xCursorPosition
                            xLength_Kontakt = xSortedList_AutoKey_Definition.Item(xAKey).GetNumberDigits
                            xCursorPosition += xSortedList_AutoKey_Definition.Item(xAKey).GetNumberDigits
                        End If
                        If xSortedList_AutoKey_Definition.Item(xAKey).GetValueMember = "maschine" Then
                            xAction_Maschine = True
                            xStart_Maschine = xCursorPosition
                            xLength_Maschine = xSortedList_AutoKey_Definition.Item(xAKey).GetNumberDigits
                            xCursorPosition += xSortedList_AutoKey_Definition.Item(xAKey).GetNumberDigits
                        End If
                        If xSortedList_AutoKey_Definition.Item(xAKey).GetValueMember = "produkt" Then
                            xAction_Produkt = True
                            xStart_Produkt = xCursorPosition
                            xLength_Produkt = xSortedList_AutoKey_Definition.Item(xAKey).GetNumberDigits
                            xCursorPosition += xSortedList_AutoKey_Definition.Item(xAKey).GetNumberDigits
                        End If
                    Next


                    Dim iActionNumberAll As Integer = 0
                    Dim iActionNumberChange As Integer = 0
                    ' Grid columns are named as the grid name plus a suffix, so the key column is
                    ' "<gridname>_autokey".
                    Dim xTargetAutoKeyColumnname As String = Me.DataGridView_Lagereingang.Name & "_autokey"
                    If Not .Columns.Contains(xTargetAutoKeyColumnname) Then
                        MsgBox("Fehler beim Lesen der Tabelle 'Lagereingang'!", MsgBoxStyle.Exclamation, "Hinweis")
                        Return
                    Else
                        For Each xChangeWS_Row As DataGridViewRow In .Rows
                            iActionNumberAll += 1
                            Dim wiegeAutoKey As String = String.Empty
                            ' A null cell stays empty. DBNull.Value is not Nothing, but its
                            ' ToString gives an empty string, so it is also treated as having no
                            ' key.
                            If xChangeWS_Row.Cells.Item(xTargetAutoKeyColumnname).Value IsNot Nothing Then
                                wiegeAutoKey = xChangeWS_Row.Cells.Item(xTargetAutoKeyColumnname).Value.ToString
                            End If

                            ' These two flags are fresh for each row and are shared by the up to
                            ' three SetValue calls made for that row.
                            Dim xPreserveEntry As Boolean = False
                            Dim xDBUpdateOK As Boolean = False

                            ' Rows without a key count toward the total but are never changed.
                            If wiegeAutoKey.Length > 0 Then

                                Dim xver As String
                                If xAction_Maschine Then

                                    ' The whole key, the dataset, the list name and the segment's
                                    ' start and length go to GetListId. The resulting id is
                                    ' written into the row's fkfahrzeug column.
                                    xver = Aktion_Verbuche_AutoKey_GetListId(wiegeAutoKey, Me.myDS_Data, "maschine", xStart_Maschine, xLength_Maschine)

                                    ' The change count adds up what each SetValue call returns, so
                                    ' one row can add to it up to three times.
                                    iActionNumberChange += Aktion_Verbuche_AutoKey_SetValue(xChangeWS_Row, "fkfahrzeug", xver, xPreserveEntry, xDBUpdateOK)
                                End If

                                If xAction_Kontakt Then

                                    ' The kontakt segment is handled second and fills fklieferant.
                                    xver = Aktion_Verbuche_AutoKey_GetListId(wiegeAutoKey, Me.myDS_Data, "kontakt", xStart_Kontakt, xLength_Kontakt)

                                    iActionNumberChange += Aktion_Verbuche_AutoKey_SetValue(xChangeWS_Row, "fklieferant", xver, xPreserveEntry, xDBUpdateOK)
                                End If

                                If xAction_Produkt Then
                                    ' The produkt segment is handled last and fills fkprodukt.
                                    xver = Aktion_Verbuche_AutoKey_GetListId(wiegeAutoKey, Me.myDS_Data, "produkt", xStart_Produkt, xLength_Produkt)

                                    iActionNumberChange += Aktion_Verbuche_AutoKey_SetValue(xChangeWS_Row, "fkprodukt", xver, xPreserveEntry, xDBUpdateOK)
                                End If

                            End If
                        Next


                        ' Reports the number of rows walked and the summed change count.
                        MsgBox("Aktion beendet!" & vbNewLine & "Es wurden " & iActionNumberAll & " Einträge bearbeitet." & vbNewLine & "Es wurden " & iActionNumberChange & " Einträge neu zugeordnet.", MsgBoxStyle.Information, "Hinweis")
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when the target file exists at the end, whether it was already there, copied
    ''' locally or downloaded. Download errors are appended to yErrorMessage. Other errors are shown
    ''' in a message box and leave the result False.
    ''' </summary>
    Private Function Action_Download_File(ByVal yPreferLokalSourceBeforeInternet As Boolean, ByVal ySourceURI As System.Uri, ByVal yTargetFolderFileName As String, ByVal yOverwrite As Boolean, ByVal yConnectionTimeOut As Integer, ByRef yErrorMessage As String) As Boolean
        Dim xReturn As Boolean = False
        Try

            ' Without overwrite, an existing target counts as success at once. Nothing is copied
            ' or downloaded and the content is not checked.
            If Not yOverwrite And My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                xReturn = True
                'ok
            Else
                ' The existing target is deleted first because File.Copy without an overwrite
                ' argument throws when the destination exists.
                If yOverwrite And My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                    My.Computer.FileSystem.DeleteFile(yTargetFolderFileName)
                End If

                Dim xAction As Boolean = True
                ' Local copies are tried in a fixed order: the current directory, then TorveTro,
                ' src and install below it. The first hit wins. A successful copy clears xAction,
                ' so the network is not used.
                If yPreferLokalSourceBeforeInternet Then
                    Dim _SourceCurDir As String = My.Computer.FileSystem.CurrentDirectory
                    Dim _Index As Integer = -1
                    Dim _FileName As String = String.Empty
                    ' The file name is taken from the last slash of the URI path and keeps that
                    ' slash. For AbsolutePath "/files/data.xml" this gives "/data.xml", which is
                    ' appended to each local folder. The backslash search runs only when the path
                    ' has no forward slash.
                    _Index = ySourceURI.AbsolutePath.LastIndexOf("/")
                    If _Index = -1 Then
                        _Index = ySourceURI.AbsolutePath.LastIndexOf("\")
                    End If
                    If Not _Index = -1 Then
                        _FileName = ySourceURI.AbsolutePath.Substring(_Index)
                        If File.Exists(_SourceCurDir & "/" & _FileName) Then
                            File.Copy(_SourceCurDir & "/" & _FileName, yTargetFolderFileName)
                            ' A local copy counts as done only if the target file exists
                            ' afterwards.
                            If File.Exists(yTargetFolderFileName) Then
                                xAction = False
                            End If
                        ElseIf File.Exists(_SourceCurDir & "/TorveTro/" & _FileName) Then
                            File.Copy(_SourceCurDir & "/TorveTro/" & _FileName, yTargetFolderFileName)
                            If File.Exists(yTargetFolderFileName) Then
                                xAction = False
                            End If

                        ElseIf File.Exists(_SourceCurDir & "/src/" & _FileName) Then
                            '  Lokale Daten werden gesucht unter Programm_Root/src
                            '  Case Debug
                            File.Copy(_SourceCurDir & "/src/" & _FileName, yTargetFolderFileName)
                            If File.Exists(yTargetFolderFileName) Then
                                xAction = False
                            End If

                        ElseIf File.Exists(_SourceCurDir & "/install/" & _FileName) Then
                            '  Lokale Daten werden gesucht unter Programm_Root/install
                            '  Case Release
                            File.Copy(_SourceCurDir & "/install/" & _FileName, yTargetFolderFileName)
                            If File.Exists(yTargetFolderFileName) Then
                                xAction = False
                            End If
                        End If
                    End If
                End If

                ' The network is used only when no local copy succeeded and a network is
                ' available. Without a network and without a local copy, the function falls
                ' through and returns False, with yErrorMessage unchanged.
                If xAction And My.Computer.Network.IsAvailable Then

                    If yOverwrite And My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                        My.Computer.FileSystem.DeleteFile(yTargetFolderFileName)
                    End If
                    Try
                        ' Download file.
                        My.Computer.Network.DownloadFile(ySourceURI, yTargetFolderFileName, String.Empty, String.Empty, False, yConnectionTimeOut, yOverwrite)
                    Catch ex As Exception
                        xReturn = False
                        ' The message is appended rather than assigned, so the caller decides the
                        ' starting text. The function then returns False at once.
                        yErrorMessage &= ex.Message
                        Exit Function
                    End Try
                End If
            End If

            If My.Computer.FileSystem.FileExists(yTargetFolderFileName) Then
                xReturn = True
            End If

        Catch ex As Exception
            ' Errors from deleting or copying end up here. The message box is shown, and the
            ' function still returns the current result, which is False at that point.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
        Return xReturn

    End Function

    Private Sub ToolStripStatusLabel_Gruppenvergleich_Hinweis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel_Gruppenvergleich_Hinweis.Click
        Try
            ' Opens the dialog modally, ignores its result and disposes it after it closes.
            Dim xForm As New TorveTro_00029

            Dim _DialogResult As System.Windows.Forms.DialogResult = xForm.ShowDialog
            xForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Codierung_Fernbedienung_ButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Clicking the button body opens the same drop-down as its arrow. The other split
            ' buttons below do the same.
            Me.ToolStripSplitButton_Codierung_Fernbedienung.ShowDropDown()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Ansicht_ButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.ToolStripSplitButton_Ansicht.ShowDropDown()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Hinweis_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripSplitButton_Hinweis.ButtonClick
        Try
            ' The dialog receives the value of GetSL_ServerMessage when it is constructed.
            Dim xForm As New TorveTro_00026(GetSL_ServerMessage)

            Dim _DialogResult As System.Windows.Forms.DialogResult = xForm.ShowDialog
            xForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripSplitButton_Import_ButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.ToolStripSplitButton_Import.ShowDropDown()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripMenuItem_Import_Wiegedaten_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The dataset is refreshed from the GUI before the import dialog gets xDS_Data, so the
            ' dialog works on current edits.
            SaveData_Load_DataSet_by_GUI()

            Dim xForm As New TorveTro_00023(xSortedList_DataTableDefinition, xDS_Data, "unbekannt")

            ' Only OK has an effect. The GUI is reloaded only when the dialog reports imported
            ' data, but the tab switches on any OK. Abort, Cancel and all other results do
            ' nothing.
            Select Case xForm.ShowDialog
                Case System.Windows.Forms.DialogResult.OK
                    If xForm.GetDataImported Then
                        LoadGUI_AfterLoadingData()
                    End If
                    Me.TabControl_Kontakt.SelectedTab = Me.TabPage_Lagereingang
                Case System.Windows.Forms.DialogResult.Abort
            End Select
            xForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripMenuItem_Import_Kontakt_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            SaveData_Load_DataSet_by_GUI()

            ' Follows the same pattern as the weigh-data import and switches to the supplier and
            ' staff tab on OK.
            Dim xForm As New TorveTro_00027(xSortedList_DataTableDefinition, xDS_Data, "unbekannt")

            Select Case xForm.ShowDialog
                Case System.Windows.Forms.DialogResult.OK
                    If xForm.GetDataImported Then
                        LoadGUI_AfterLoadingData()
                    End If
                    Me.TabControl_Kontakt.SelectedTab = Me.TabPage_Lieferant_Mitarbeiter
                Case System.Windows.Forms.DialogResult.Abort
            End Select
            xForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripMenuItem_ImportMaschinen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            SaveData_Load_DataSet_by_GUI()

            ' Follows the same pattern for machines and switches to the machines tab on OK.
            Dim xForm As New TorveTro_00028(xSortedList_DataTableDefinition, xDS_Data, "unbekannt")

            Select Case xForm.ShowDialog
                Case System.Windows.Forms.DialogResult.OK
                    If xForm.GetDataImported Then
                        LoadGUI_AfterLoadingData()
                    End If
                    Me.TabControl_Kontakt.SelectedTab = Me.TabPage_Maschinen
                Case System.Windows.Forms.DialogResult.Abort
            End Select
            xForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

#Region "Exportieren DataGridView"
    Private Sub Eventhandler_ToolStripButton_Kontakt_Export_DGV_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The same export call serves all five grids: an empty string as the path argument, a
            ' semicolon as separator and the flag True.
            myData.functions.Action_DGV_ExportToFile(Me.DataGridView_Kontakt, String.Empty, ";"c, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Maschineneinsatz_Export_DGV_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            myData.functions.Action_DGV_ExportToFile(Me.DataGridView_MaschinenEinsatz, String.Empty, ";"c, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Lagereingang_Export_DGV_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            myData.functions.Action_DGV_ExportToFile(Me.DataGridView_Lagereingang, String.Empty, ";"c, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Maschine_Export_DGV_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            myData.functions.Action_DGV_ExportToFile(Me.DataGridView_Maschinen, String.Empty, ";"c, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Sub Eventhandler_ToolStripButton_Produkt_Export_DGV_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            myData.functions.Action_DGV_ExportToFile(Me.DataGridView_Produkt, String.Empty, ";"c, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Fills in net weight as gross minus tare in the grid cells. A stored net is replaced only
    ''' when it is empty or parses to zero. For example, gross 12500 and tara 4300 with an empty net
    ''' writes "8200". A net of "0" is overwritten, while "7000" or non-numeric text is kept.
    ''' </summary>
    Private Sub Eventhandler_ToolStripButton_Lagereingang_Netto_verbuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            With Me.DataGridView_Lagereingang
                If .Rows.Count <= 0 Or Me.myDS_Data.Tables.Count <= 0 Then
                    Return
                Else
                    Dim _ActionNumber As Integer = 0
                    Dim _ActionNumber_Change As Integer = 0
                    Dim _BruttoColumnname As String = .Name & "_brutto"
                    Dim _TaraColumnname As String = .Name & "_tara"
                    Dim _NettoColumnname As String = .Name & "_netto"

                    ' All three weight columns must exist. Otherwise the error message is shown
                    ' and nothing is changed.
                    If Not .Columns.Contains(_BruttoColumnname) Or Not .Columns.Contains(_TaraColumnname) Or Not .Columns.Contains(_NettoColumnname) Then
                        MsgBox("Fehler beim Lesen der Tabelle 'Lagereingang'!", MsgBoxStyle.Exclamation, "Hinweis")
                        Return
                    Else
                        For Each xChangeWS_Row As DataGridViewRow In .Rows
                            _ActionNumber += 1
                            Dim xBruttoX As String = String.Empty
                            Dim xTaraX As String = String.Empty
                            Dim xNettoX As String = String.Empty

                            ' DBNull cells turn into empty text, so they count as missing values.
                            If Not (xChangeWS_Row.Cells.Item(_BruttoColumnname).Value Is Nothing) Then
                                xBruttoX = xChangeWS_Row.Cells.Item(_BruttoColumnname).Value.ToString
                            End If

                            If Not (xChangeWS_Row.Cells.Item(_TaraColumnname).Value Is Nothing) Then
                                xTaraX = xChangeWS_Row.Cells.Item(_TaraColumnname).Value.ToString
                            End If

                            If Not (xChangeWS_Row.Cells.Item(_NettoColumnname).Value Is Nothing) Then
                                xNettoX = xChangeWS_Row.Cells.Item(_NettoColumnname).Value.ToString
                            End If

                            ' Rows missing gross or tare are counted in the total but skipped.
                            ' Parsing uses the current culture, so under German settings "12,5"
                            ' reads as 12.5.
                            If xBruttoX.Length > 0 And xTaraX.Length > 0 Then

                                Dim xCheckOK As Boolean = True

                                Dim xBrutto As Double = 0.0
                                Dim xTara As Double = 0.0
                                Dim xNetto As Double = 0.0

                                If Not Double.TryParse(xBruttoX, xBrutto) Then
                                    xCheckOK = False
                                End If

                                If Not Double.TryParse(xTaraX, xTara) Then
                                    xCheckOK = False
                                End If

                                If xCheckOK Then
                                    ' A tare larger than the gross gives a negative net, which is
                                    ' written like any other value.
                                    xNetto = xBrutto - xTara
                                End If

                                If xCheckOK Then
                                    Dim xChangeNetto_OK As Boolean = False
                                    If xNettoX.Length > 0 Then
                                        Dim xThisNetto As Double = 0.0
                                        If Double.TryParse(xNettoX, xThisNetto) Then
                                            If xThisNetto = 0 Then
                                                xChangeNetto_OK = True
                                            End If
                                        End If
                                    Else
                                        xChangeNetto_OK = True
                                    End If

                                    If xChangeNetto_OK Then
                                        ' The result is written as text in the current culture's
                                        ' number format, matching how the cells were parsed.
                                        xChangeWS_Row.Cells.Item(_NettoColumnname).Value = xNetto.ToString
                                        _ActionNumber_Change += 1
                                    End If

                                End If
                            End If

                        Next

                        ' The second count is the number of net cells written, shown with the same
                        ' wording as the key assignment.
                        MsgBox("Aktion beendet!" & vbNewLine & "Es wurden " & _ActionNumber & " Einträge bearbeitet." & vbNewLine & "Es wurden " & _ActionNumber_Change & " Einträge neu zugeordnet.", MsgBoxStyle.Information, "Hinweis")
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

End Class
