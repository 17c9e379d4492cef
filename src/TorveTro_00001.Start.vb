' Prepares the main form at startup and keeps its grid edits and tab navigation in step.
' LoadGUI_Start fills the user fields either from autostart parameters or from the key file plus a
' login dialog. It then picks one of three role layouts from the user right and runs the per-area
' GuiSetStart routines. The shared xExitApplication flag gates each later stage and, if still set
' at the end, closes the application. When a master-data tab page is left, its grid rows are
' written back into the matching table of myDS_Data, and clicking a tab text box selects the
' related page of TabControl_Kontakt.
Imports TorveTro.myData

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration / Start Parameters from Autostart"

#End Region


#Region "Eventhandler - TabPage"
    ''' <summary>
    ''' Copies every row of a tab's grid into a DataSet table, matching the grid's "&lt;grid
    ''' name&gt;_id" cell against the table's id column. It has no Handles clause, so it runs only
    ''' where it is attached to a TabPage's Leave event. An unknown tab page only shows a notice and
    ''' changes nothing, because the grid stays Nothing and the check below fails.
    ''' </summary>
    Private Sub EventHandler_TabPage_Leave_AktualisierungStammdatenListe(sender As Object, e As EventArgs)
        Try
            If TypeOf sender Is TabPage Then
                Dim tempTP As TabPage = DirectCast(sender, TabPage)
                Dim tempDGV As DataGridView = Nothing
                Dim tempDS As DataSet = Nothing
                Dim tempTableName As String = String.Empty

                ' Each known page maps to one grid and one table of myDS_Data; for example,
                ' leaving TabPage_Produkte writes DataGridView_Produkt into "produkt".
                Select Case tempTP.Name
                    Case TabPage_Lieferant_Mitarbeiter.Name
                        tempDGV = DataGridView_Kontakt
                        tempDS = myDS_Data
                        tempTableName = "kontakt"
                    Case TabPage_Produkte.Name
                        tempDGV = DataGridView_Produkt
                        tempDS = myDS_Data
                        tempTableName = "produkt"
                    Case TabPage_Maschinen.Name
                        tempDGV = DataGridView_Maschinen
                        tempDS = myDS_Data
                        tempTableName = "maschine"
                    Case Else
                        MsgBox("Für diese TabPage '" & tempTP.Text & "' wurde der Delegat 'Leave' nicht implementiert. Keine Aktion.", vbExclamation + vbOKOnly, "Hinweis")
                End Select
                If tempDGV IsNot Nothing And tempDS IsNot Nothing And tempTableName.Length > 0 Then
                    ' The id column name is built from the grid's own name, so
                    ' DataGridView_Produkt needs a column named "DataGridView_Produkt_id"; without
                    ' it, or without the table, nothing is written.
                    If tempDS.Tables.Contains(tempTableName) And tempDGV.Columns.Contains(tempDGV.Name & "_id") Then
                        Dim tempDT As DataTable = tempDS.Tables(tempTableName)

                        For Each tempDGVRow As DataGridViewRow In tempDGV.Rows
                            ' Rows whose id cell holds Nothing are skipped entirely.
                            Dim tempID As Object = tempDGVRow.Cells(tempDGV.Name & "_id").Value
                            If tempID IsNot Nothing Then
                                ' Single quotes are doubled so the id stays a valid filter
                                ' literal: an id A'1 becomes the filter id='A''1'.
                                Dim tempDR() As DataRow = tempDT.Select("id='" & tempID.ToString.Replace("'", "''") & "'")
                                ' The array has one slot per table column, in Ordinal order, so it
                                ' fits ItemArray and Rows.Add. Cells are placed by their column's
                                ' DataPropertyName, and a slot with no matching non-empty cell
                                ' stays Nothing.
                                Dim tempValues(0 To tempDT.Columns.Count - 1) As Object
                                For Each tempItem As DataGridViewCell In tempDGVRow.Cells
                                    Dim tempDataColumnName As String = tempItem.OwningColumn.DataPropertyName
                                    If tempItem.Value IsNot Nothing And tempDT.Columns.Contains(tempDataColumnName) Then
                                        Dim tempColIndex As Integer = -1
                                        tempColIndex = tempDT.Columns(tempDataColumnName).Ordinal
                                        If tempColIndex <> -1 Then
                                            tempValues.SetValue(tempItem.Value, tempColIndex)
                                        End If
                                    End If
                                Next
                                ' If no row matches, or the table is empty, a new row is appended.
                                ' Otherwise every row with that id, duplicates included, is
                                ' overwritten with the same values.
                                If tempDR.Length = 0 Or tempDT.Rows.Count = 0 Then
                                    tempDT.Rows.Add(tempValues)
                                Else
                                    For Each tempDataRow As DataRow In tempDR
                                        tempDataRow.ItemArray = tempValues
                                    Next
                                End If
                            End If
                        Next


                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
        End Try

    End Sub
#End Region

#Region "Eventhandler - TextBox Tab"
    ''' <summary>
    ''' Lets text boxes act as tab headers: the name of the clicked box picks the page shown in
    ''' TabControl_Kontakt. Like the Leave handler, it has no Handles clause and must be attached at
    ''' run time.
    ''' </summary>
    Private Sub Eventhandler_TextBox_Tab_Click(sender As Object, e As EventArgs)
        Try
            If TypeOf sender Is TextBox Then
                Dim tempTB As TextBox = DirectCast(sender, TextBox)
                Select Case tempTB.Name
                    Case TextBox_Tab_Allgemein.Name
                        TabControl_Kontakt.SelectedTab = TabPage_Allgemein
                    Case TextBox_Tab_Lagereingang.Name
                        TabControl_Kontakt.SelectedTab = TabPage_Lagereingang
                    Case TextBox_Tab_MaschinenEinsatz.Name
                        TabControl_Kontakt.SelectedTab = TabPage_MaschinenEinsatz
                    Case TextBox_Tab_Maschine.Name
                        TabControl_Kontakt.SelectedTab = TabPage_Maschinen
                    Case TextBox_Tab_Produkte.Name
                        TabControl_Kontakt.SelectedTab = TabPage_Produkte
                    Case TextBox_Tab_Ergaenzungsdaten.Name
                        TabControl_Kontakt.SelectedTab = TabPage_Ergaenzungsdaten
                    Case TextBox_Tab_Flurstueck.Name
                        TabControl_Kontakt.SelectedTab = TabPage_Lieferant_Mitarbeiter
                    Case Else
                        MsgBox("Keine Aktion! Auswahl nicht erkannt. Bitte informieren Sie Ihren Administrator!", vbExclamation + vbOKOnly, "Hinweis")
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
        End Try
    End Sub
#End Region


#Region "Eventhandler - MenüLeisteAllgemein"
    ''' <summary>
    ''' Ends the application through the same AnwendungBeenden routine that the startup path uses
    ''' when the login or key file fails.
    ''' </summary>
    Private Sub ToolStripButton_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Exit.Click
        AnwendungBeenden()
    End Sub
#End Region


#Region "Gui - SetStart"
    ''' <summary>
    ''' Layout for user right "0": the general and XML toolbars are shown, the pgSQL toolbar is
    ''' hidden, the client number in the header is locked, and the second panel of the overview
    ''' split is collapsed.
    ''' </summary>
    Private Sub LoadGUI_Start_0()
        Try
            ToolStrip_Interface_Allgemein.Visible = True
            ToolStrip_Interface_XML.Visible = True
            ToolStrip_Interface_pgSQL.Visible = False

            Panel_Kopfzeile.Enabled = True
            TextBox_Header_Mandantennummer.ReadOnly = True
            TextBox_Header_Mandantennummer.Enabled = False

            ToolStripButton_Mandant_Berichte.Enabled = True
            ToolStripButton_Mandant_Berichte.Visible = True
            Panel_Allgemein1.Enabled = True
            ToolStripMenuItem_XML_Folgejahr.Enabled = True

            SplitContainer_Uebersicht.Panel2Collapsed = True
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
        End Try

    End Sub

    ''' <summary>
    ''' Layout for user right "10": the same as "0" except that the overview's second panel is
    ''' expanded and the Enabled state of the reports button is left unchanged.
    ''' </summary>
    Private Sub LoadGUI_Start_10()
        Try
            ToolStrip_Interface_Allgemein.Visible = True
            ToolStrip_Interface_XML.Visible = True
            ToolStrip_Interface_pgSQL.Visible = False

            Panel_Kopfzeile.Enabled = True
            TextBox_Header_Mandantennummer.ReadOnly = True
            TextBox_Header_Mandantennummer.Enabled = False

            ToolStripButton_Mandant_Berichte.Visible = True
            Panel_Allgemein1.Enabled = True
            ToolStripMenuItem_XML_Folgejahr.Enabled = True

            SplitContainer_Uebersicht.Panel2Collapsed = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Layout for user right "20": the same as "10" but the pgSQL toolbar is also shown.
    ''' </summary>
    Private Sub LoadGUI_Start_20()
        Try
            ToolStrip_Interface_Allgemein.Visible = True
            ToolStrip_Interface_XML.Visible = True
            ToolStrip_Interface_pgSQL.Visible = True

            Panel_Kopfzeile.Enabled = True
            TextBox_Header_Mandantennummer.ReadOnly = True
            TextBox_Header_Mandantennummer.Enabled = False

            ToolStripButton_Mandant_Berichte.Visible = True
            Panel_Allgemein1.Enabled = True
            ToolStripMenuItem_XML_Folgejahr.Enabled = True

            SplitContainer_Uebersicht.Panel2Collapsed = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Main startup sequence: resolve the user, check the login, apply the role layout and the area
    ''' setup, then reset the status and toolbar state. A failure sets xExitApplication instead of
    ''' returning, so later steps test the flag and the last line closes the application.
    ''' </summary>
    Private Sub LoadGUI_Start()
        Try
            ' Passed to Load_KeyFile_DLGBJA and then shown in the failure message when the key
            ' file cannot be loaded.
            Dim tempPW As String = String.Empty

            '//Gruppenvergleich
            With ToolStripStatusLabel_Gruppenvergleich_Hinweis
                .Text = "Sie haben Interesse an einem Gruppenvergleich?"

                .IsLink = True
                .LinkColor = Drawing.Color.Blue
                .LinkBehavior = LinkBehavior.AlwaysUnderline
            End With
            '//ENDE

            If Me.xAutoStart_AllowWithoutLogin_AndUserRigthsMandant And Not My.Computer.FileSystem.FileExists(Me.GetApplicationStartupPath & "\" & TalviRio_keytool.myConstFileName_KeyFile_dlgbja) Then
                ' Autostart path, taken only when autostart is allowed and no lflbja_keyfile.xml
                ' exists in the startup folder. The start parameters are used as they are and no
                ' login dialog is shown. If the key file is present, the normal login is used even
                ' when autostart is set.
                xUserRight = CStr(xAutoStart_UserRight)
                xUserName = CStr(xAutoStart_UserName)
                xUserPW = CStr(xAutoStart_UserPW)
                xKeyBerater = CStr(xAutoStart_KeyBerater)
                xKeyFile_Aussteller = CStr(xAutoStart_KeyFile_Aussteller)
                xMandantenEinschraenkung = CStr(xAutoStart_MandantenEinschraenkung)

                SetDataConn_ListOfAllowed = CStr(xAutoStart_DataConn_ListOfAllowed)
                Parser.Date_To_String(xAutoStart_KeyFile_Ausstellungsdatum, xKeyFile_Ausstellungsdatum)
            Else
                '//Benutzeranmeldung
                Dim tempDataConn As String = String.Empty
                ' On success, the data connection list returned in tempDataConn replaces
                ' SetDataConn_ListOfAllowed, just as the autostart branch sets it from its
                ' parameter.
                If Not TalviRio_keytool.Load_KeyFile_DLGBJA(tempPW, Me.GetApplicationStartupPath, xUserRight, xUserName, xUserPW, xKeyBerater, xMandantenEinschraenkung, xKeyFile_Ausstellungsdatum, xKeyFile_Aussteller, tempDataConn) Then
                    AnwendungBeenden()
                    MsgBox("Die Anwendung kann nicht gestartet werden!" & vbCrLf & vbCrLf & tempPW, vbExclamation + vbOKOnly, "Hinweis")
                Else
                    SetDataConn_ListOfAllowed = tempDataConn
                End If
                ' An empty right, name or password sets the exit flag, so the login dialog below
                ' is skipped.
                If Me.UserRight.Length = 0 Then xExitApplication = True
                If Me.UserName.Length = 0 Then xExitApplication = True
                If Me.UserPW.Length = 0 Then xExitApplication = True

                If Not Me.ExitApplication Then
                    With New TorveTro_00004(Me.GetEndDateOfTestVersion)
                        Dim tempOK As Boolean = False
                        .Top = 100
                        .Left = 100

                        .ShowInTaskbar = True
                        .ShowIcon = False

                        ' The dialog is shown again until the entered name and password equal the
                        ' stored ones, the user cancels, or the user answers No to a retry. Both
                        ' of the latter set the exit flag.
                        Do Until tempOK
                            Select Case .ShowDialog
                                Case DialogResult.OK
                                    If .TextBox_Username.Text = Me.UserName And .TextBox_UserPW.Text = Me.UserPW Then
                                        tempOK = True
                                        xExitApplication = False
                                    Else
                                        If MsgBox("Die Benutzeranmeldung ist fehlgeschlagen. Der Benutzername oder das Passwort ist ungültig. Anmeldung mit 'JA' wiederholen oder mit 'NEIN' beenden?", vbYesNo, "Achtung") = MsgBoxResult.No Then
                                            tempOK = True
                                            xExitApplication = True
                                        End If
                                    End If
                                Case DialogResult.Cancel
                                    tempOK = True
                                    xExitApplication = True
                            End Select
                        Loop

                        ' The dialog is disposed only after the loop, because each retry calls
                        ' ShowDialog again on the same instance.
                        .Dispose()
                    End With
                End If

                '//ENDE
            End If
            If Not Me.ExitApplication Then
                ' The user right is a string code: "0" is client, "10" is adviser and "20" is
                ' administrator. Any other value, for example "5", sets the exit flag, although
                ' the user labels below are still filled.
                Select Case Me.UserRight

                    Case "0"
                        '//Mandant
                        ToolStripStatusLabel_GUIModus.Text = "   Modus: Mandant (" & MandantenEinschraenkung & ")"
                        Call LoadGUI_Start_0()
                    Case "10"
                        '//Berater
                        ToolStripStatusLabel_GUIModus.Text = "   Modus: Berater (" & MandantenEinschraenkung & ")"
                        Call LoadGUI_Start_10()
                    Case "20"
                        '//Admin
                        ToolStripStatusLabel_GUIModus.Text = "   Modus: Administrator (" & MandantenEinschraenkung & ")"
                        Call LoadGUI_Start_20()
                    Case Else
                        xExitApplication = True
                End Select

                ToolStripStatusLabel_Benutzername.Text = "Benutzer: " & UserName
                ToolStripStatusLabel_Berater.Text = "Berater: " & KeyBerater
                ToolStripStatusLabel_Dateiname.Text = String.Empty
            End If

            ' The area setup runs only after a successful login with a recognised role; the
            ' general area is set up before the header and the other areas.
            If Not Me.ExitApplication Then
                GuiSetStart_Allgemein()

                GuiSetStart_Header()
                GuiSetStart_Produkt()
                GuiSetStart_Ergaenzungsdaten()
                GuiSetStart_Maschine()
                GuiSetStart_Flurstuecke()
                GuiSetStart_Kontakt()
                GuiSetStart_Lagereingang()
                GuiSetStart_MaschinenEinsatz()
            End If

            ' From here on, the steps run even on the exit path. The data source labels are reset
            ' to neutral, the save, import and remote-coding actions are disabled, and each tab's
            ' TableLayoutPanel is made visible but disabled.
            ToolStripStatusLabel_DataSourceType_Datei.BackColor = Konstanten.Colors.StatusStrip_neutral
            ToolStripStatusLabel_DataSourceType_MDB.BackColor = Konstanten.Colors.StatusStrip_neutral
            ToolStripStatusLabel_DataSourceType_pgSQL.BackColor = Konstanten.Colors.StatusStrip_neutral

            ' Collapses the overview's second panel for every role, which overrides the expanded
            ' state set by the "10" and "20" layouts.
            SplitContainer_Uebersicht.Panel2Collapsed = True

            ToolStripSplitButton_Speichern_XML.Enabled = False
            ' Enables the reports button for every role, including "10" and "20", whose layouts
            ' only make it visible.
            ToolStripButton_Mandant_Berichte.Enabled = True

            ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Enabled = False
            ToolStripSplitButton_Codierung_Fernbedienung.Enabled = False

            ToolStripSplitButton_Import.Enabled = False

            TabControl_Kontakt.Enabled = True

            TableLayoutPanel_Allgemein.Enabled = False
            TableLayoutPanel_Allgemein.Visible = True

            TableLayoutPanel_Lagereingang.Enabled = False
            TableLayoutPanel_Lagereingang.Visible = True

            TableLayoutPanel_Tab_MaschinenEinsatz.Enabled = False
            TableLayoutPanel_Tab_MaschinenEinsatz.Visible = True

            TableLayoutPanel_Maschine.Enabled = False
            TableLayoutPanel_Maschine.Visible = True

            TableLayoutPanel_Lieferant.Enabled = False
            TableLayoutPanel_Lieferant.Visible = True

            TableLayoutPanel_Produkt.Enabled = False
            TableLayoutPanel_Produkt.Visible = True

            TableLayoutPanel_Tab_Ergaenzungsdaten.Enabled = False
            TableLayoutPanel_Tab_Ergaenzungsdaten.Visible = True

            ' Closes the application, after the GUI reset above, when any earlier step set the
            ' exit flag.
            If Me.ExitApplication Then AnwendungBeenden()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Hinweis")
        End Try

    End Sub
#End Region


End Class
