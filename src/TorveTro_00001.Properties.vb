' Part of a Windows Forms main form that exposes application settings, data-source connections,
' user rights and the current tenant and harvest measure through properties over x-prefixed
' backing fields. Most getters only return their field or a constant. The setters also keep the
' form in step: connection setters colour and enable status-strip items, and the path and header
' setters replace a keyed entry in the SqlParamColl from GetSqlParamColl. That collection is
' dereferenced without a check, so it must exist before any of those setters run.
Imports LF2SQL = TorveTro.TalviRio_SQL

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "Shared"
    ''' <summary>
    ''' Declared Shared, so every instance of this form uses the same timer object.
    ''' </summary>
    Private Shared myTimer As New System.Windows.Forms.Timer
#End Region

#Region "Parameter"

#Region "Eigenschaften zu Version und DataModel etc."

    ''' <summary>
    ''' Application.Startupath
    ''' </summary>
    ''' <value></value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Friend ReadOnly Property GetApplicationStartupPath As String
        Get
            ' Returns the folder of the running executable on each call rather than caching it.
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' Gets the Version of BEL-Application.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Date</returns>
    ''' <remarks>Update with every APP-version</remarks>
    Friend ReadOnly Property GetVersionCurrent_Application As Date
        Get
            ' A fixed literal that is not read from any data source, so it changes only when this
            ' code is edited.
            Return #8/24/2015#
        End Get
    End Property
    ''' <summary>
    ''' Gets the Version of the Data-Model.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Date</returns>
    ''' <remarks>Update with every change of Data-Model</remarks>
    Friend ReadOnly Property GetVersionCurrent_DataModel As Date
        Get
            ' Kept separate from the application version so the two values can differ.
            Return #8/24/2015#
        End Get
    End Property

    Friend ReadOnly Property GetEndDateOfTestVersion As Date
        Get

            ' Always returns Date.MinValue, the earliest value a Date can hold.
            Return Date.MinValue
        End Get
    End Property
#End Region

#Region "Eigenschaften Aufgabe"

#Region "Eigenschaften umsatzsteuer"

    Friend ReadOnly Property GetDefault_USt_Rechnungsersteller_Ist_Gewerbebetrieb As Boolean
        Get
            ' The tax defaults below all read backing fields, so their values come from wherever
            ' those fields are filled.
            Return xDefault_USt_Rechnungsersteller_Ist_Gewerbebetrieb
        End Get
    End Property

    Friend ReadOnly Property GetDefault_USt_900001_regelsteuersatz As Double
        Get
            Return xDefault_USt_900001_regelsteuersatz
        End Get
    End Property

    Friend ReadOnly Property GetDefault_USt_900002_durchschnittssteuersatz As Double
        Get
            Return xDefault_USt_900002_durchschnittssteuersatz
        End Get
    End Property

    Friend ReadOnly Property GetDefault_USt_900003_ermaessigtersteuersatz As Double
        Get
            Return xDefault_USt_900003_ermaessigtersteuersatz
        End Get
    End Property

    Friend ReadOnly Property GetDefault_USt_900004_forstguetersteuersatz As Double
        Get
            Return xDefault_USt_900004_forstguetersteuersatz
        End Get
    End Property

#End Region

#Region "Eigenschaften Energie"

    Friend ReadOnly Property GetDefault_Preis_Dieselkraftstoff As Double
        Get
            ' Unlike the tax defaults, this price is a hard-coded constant rather than a backing
            ' field.
            Return 0.8
        End Get
    End Property

#End Region


#End Region

#Region "Eigenschaften Server"

    Friend ReadOnly Property GetSL_ServerMessage As SortedList(Of String, TalviRio_ServerMessage.servermessage)
        Get
            ' Returns the live sorted list, not a copy, so callers that change it change the
            ' form's state.
            Return xSL_ServerMessage
        End Get
    End Property


#End Region

#Region "Eigenschaften Listfile encryption"
    ''' <summary>
    ''' Returns a fixed name string that selects the encryption variant for list files.
    ''' </summary>
    Private ReadOnly Property myListFileEncryption As String
        Get
            'Verschlüsselungs-Variante
            Return "FileEndocing_AES"
        End Get
    End Property
#End Region

#Region "Eigenschaften myData"

    Friend ReadOnly Property GetSqlParamColl As LF2SQL.SqlParamColl
        Get
            ' The working-path and header setters below all write into this one shared collection.
            Return xSqlParamColl
        End Get
    End Property

    Friend ReadOnly Property myDataConn_XML As myConn.DCO
        Get
            Return xDataConnection_XML
        End Get
    End Property

    Friend WriteOnly Property SetDataConn_XML As myConn.DCO
        Set(value As myConn.DCO)
            ' A Nothing value is ignored, so this setter can neither clear the XML connection nor
            ' reset a label's colour.
            If Not value Is Nothing Then
                xDataConnection_XML = value
                ' Only the label whose type matches the connection's Name_de is highlighted; the
                ' other labels keep whatever colour they had.
                Select Case value.Name_de
                    Case myConn.DCO_xmlfile.xName_de
                        ToolStripStatusLabel_DataSourceType_Datei.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                    Case myConn.DCO_access_mdb.xName_de
                        ToolStripStatusLabel_DataSourceType_MDB.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                    Case myConn.DCO_pgSQL.xName_de
                        ToolStripStatusLabel_DataSourceType_pgSQL.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                End Select
            End If
        End Set
    End Property

    Friend ReadOnly Property myDataConn_MDB As myConn.DCO
        Get
            Return xDataConnection_MDB
        End Get
    End Property

    Friend WriteOnly Property SetDataConn_MDB As myConn.DCO
        Set(value As myConn.DCO)
            If Not value Is Nothing Then
                ' Besides colouring the label, this setter enables the matching interface
                ' toolstrip for the XML and pgSQL types; the MDB type has no toolstrip here.
                xDataConnection_MDB = value
                Select Case value.Name_de
                    Case myConn.DCO_xmlfile.xName_de
                        ToolStripStatusLabel_DataSourceType_Datei.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                        ToolStrip_Interface_XML.Enabled = True
                    Case myConn.DCO_access_mdb.xName_de
                        ToolStripStatusLabel_DataSourceType_MDB.BackColor = myData.Konstanten.Colors.StatusStrip_selected

                    Case myConn.DCO_pgSQL.xName_de
                        ToolStripStatusLabel_DataSourceType_pgSQL.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                        ToolStrip_Interface_pgSQL.Enabled = True
                End Select
            Else
                ' The old connection's name is read before the field is cleared, because
                ' afterwards there is no connection left to tell which controls to reset.
                Dim oldName As String = String.Empty
                If xDataConnection_MDB IsNot Nothing Then oldName = xDataConnection_MDB.Name_de
                xDataConnection_MDB = Nothing
                ' Example: if the stored connection was pgSQL and Nothing is assigned, the pgSQL
                ' label returns to the neutral colour and ToolStrip_Interface_pgSQL is disabled.
                Select Case oldName
                    Case myConn.DCO_xmlfile.xName_de
                        ToolStripStatusLabel_DataSourceType_Datei.BackColor = myData.Konstanten.Colors.StatusStrip_neutral
                        ToolStrip_Interface_XML.Enabled = False
                    Case myConn.DCO_access_mdb.xName_de
                        ToolStripStatusLabel_DataSourceType_MDB.BackColor = myData.Konstanten.Colors.StatusStrip_neutral

                    Case myConn.DCO_pgSQL.xName_de
                        ToolStripStatusLabel_DataSourceType_pgSQL.BackColor = myData.Konstanten.Colors.StatusStrip_neutral
                        ToolStrip_Interface_pgSQL.Enabled = False
                End Select
            End If

        End Set
    End Property

    Friend ReadOnly Property myDataConn_pgSQL As myConn.DCO
        Get
            Return xDataConnection_pgSQL
        End Get
    End Property

    Friend WriteOnly Property SetDataConn_pgSQL As myConn.DCO
        Set(value As myConn.DCO)
            ' Works like SetDataConn_XML: it highlights only, and a Nothing value leaves both the
            ' field and the labels unchanged.
            If Not value Is Nothing Then
                xDataConnection_pgSQL = value
                Select Case value.Name_de
                    Case myConn.DCO_xmlfile.xName_de
                        ToolStripStatusLabel_DataSourceType_Datei.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                    Case myConn.DCO_access_mdb.xName_de
                        ToolStripStatusLabel_DataSourceType_MDB.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                    Case myConn.DCO_pgSQL.xName_de
                        ToolStripStatusLabel_DataSourceType_pgSQL.BackColor = myData.Konstanten.Colors.StatusStrip_selected
                End Select
            End If
        End Set
    End Property

    Friend ReadOnly Property myDataConn_ListOfAllowed As String
        Get
            Return xDataConnection_ListofAllowed
        End Get
    End Property

    Friend WriteOnly Property SetDataConn_ListOfAllowed As String
        Set(value As String)


            ' The value is a single string that is searched with Contains, not a parsed list, so
            ' it must not be Nothing.
            xDataConnection_ListofAllowed = value
            ' All three label texts are cleared first, so a type dropped from the list also loses
            ' its caption.
            ToolStripStatusLabel_DataSourceType_Datei.Text = String.Empty
            ToolStripStatusLabel_DataSourceType_MDB.Text = String.Empty
            ToolStripStatusLabel_DataSourceType_pgSQL.Text = String.Empty


            ' Example: a value that contains both the XML and pgSQL names shows "XML" and "pgSQL"
            ' and leaves the MDB label empty.
            If value.Contains(myConn.DCO_xmlfile.xName_de) Then
                ToolStripStatusLabel_DataSourceType_Datei.Text = "XML"
            End If
            If value.Contains(myConn.DCO_access_mdb.xName_de) Then
                ToolStripStatusLabel_DataSourceType_MDB.Text = "MDB"
            End If
            If value.Contains(myConn.DCO_pgSQL.xName_de) Then
                ToolStripStatusLabel_DataSourceType_pgSQL.Text = "pgSQL"
            End If
        End Set
    End Property

    Friend ReadOnly Property mySL_DataDefinition As SortedList(Of String, myData.myDataTableDefinition)
        Get
            Return xSortedList_DataTableDefinition
        End Get
    End Property
#End Region

#Region "Eigenschaften Anwendungsrechte"
    Private ReadOnly Property ExitApplication As Boolean
        Get
            Return xExitApplication
        End Get
    End Property

    Private ReadOnly Property MandantenEinschraenkung As String
        Get
            Return xMandantenEinschraenkung
        End Get
    End Property

    Private ReadOnly Property UserRight As String
        Get
            Return xUserRight
        End Get
    End Property

    Private WriteOnly Property ChangeUserRight As String
        Set(value As String)
            ' Only values that start with the "secure-" prefix are accepted. Example:
            ' "secure-admin" stores "admin", while "admin" or an empty string leaves the current
            ' right unchanged.
            If value.Length > 0 Then
                If value.StartsWith("secure-") Then
                    xUserRight = value.Substring("secure-".Length)
                End If
            End If

        End Set
    End Property

    Private ReadOnly Property UserName As String
        Get
            Return xUserName
        End Get
    End Property

    Private ReadOnly Property UserPW As String
        Get
            Return xUserPW
        End Get
    End Property

    Private ReadOnly Property KeyBerater As String
        Get
            Return xKeyBerater
        End Get
    End Property
#End Region

#Region "Eigenschaften DataSource"
    ''' <summary>
    ''' WorkingPathData
    ''' </summary>
    ''' <value></value>
    ''' <returns>String</returns>
    ''' <remarks>For Data- and XML-schema files</remarks>
    Private Property myWorkingPathData As String
        Get
            Return xWorkingPath_Data
        End Get
        Set(value As String)
            ' The path is also published as the token ###WorkingPathData###; removing before
            ' adding keeps a single current entry under the key.
            xWorkingPath_Data = value
            GetSqlParamColl.Remove("WorkingPathData")
            GetSqlParamColl.Add("WorkingPathData", New LF2SQL.SqlParameter("###WorkingPathData###", value))
        End Set
    End Property
    ''' <summary>
    ''' WorkingPathList
    ''' </summary>
    ''' <value></value>
    ''' <returns>String</returns>
    ''' <remarks>For List(ID) files</remarks>
    Private Property myWorkingPathList As String
        Get
            Return xWorkingPath_List
        End Get
        Set(value As String)
            ' Mirrors myWorkingPathData, but publishes the token ###WorkingPathList###.
            xWorkingPath_List = value
            GetSqlParamColl.Remove("WorkingPathList")
            GetSqlParamColl.Add("WorkingPathList", New LF2SQL.SqlParameter("###WorkingPathList###", value))
        End Set
    End Property

    Private ReadOnly Property myDS_Data As DataSet
        Get
            ' The three DataSet getters return the stored objects themselves, so edits made
            ' through them change the form's data.
            Return xDS_Data
        End Get
    End Property
    Private ReadOnly Property myDS_List As DataSet
        Get
            Return xDS_List
        End Get
    End Property
    Private ReadOnly Property myDS_Help As DataSet
        Get
            Return xDS_Help
        End Get
    End Property

    ''' <summary>
    ''' Property for the opened file
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Private Property FileName_Open As String
        Get
            Return xFileName_Open
        End Get
        Set(value As String)
            xFileName_Open = value
        End Set
    End Property

#End Region

#Region "Eigenschaften myData1"

    ''' <summary>
    ''' For Mandantennummer
    ''' </summary>
    ''' <value></value>
    ''' <returns>string</returns>
    ''' <remarks>Add and Remove the SqlPar</remarks>
    Private Property myMandantNummer As String
        Get
            Return xMandantNummer
        End Get
        Set(value As String)
            ' The fkfarm parameter is removed before the field changes and added back only as the
            ' last step, after the header and buttons are updated.
            TextBox_Header_Mandantennummer.Clear()
            GetSqlParamColl.Remove("fkfarm")
            xMandantNummer = value
            TextBox_Header_Mandantennummer.Text = value
            ' Setting any tenant number, even an empty one, turns on saving and the
            ' tenant-specific buttons and menu items; nothing in this setter turns them off again.
            ToolStripSplitButton_Speichern_XML.Enabled = True

            'Enable MandantenSpecific Button and MenuItems
            ToolStripButton_Mandant_Berichte.Enabled = True
            ToolStripMenuItem_Mandant_NeueMassnahme_StammdatenUebernahme.Enabled = True
            ToolStripSplitButton_Codierung_Fernbedienung.Enabled = True
            ToolStripSplitButton_Import.Enabled = True
            GetSqlParamColl.Add("fkfarm", New LF2SQL.SqlParameter("###fkfarm###", value))
        End Set
    End Property

    ''' <summary>
    ''' For Erntemassnahme_ID
    ''' </summary>
    ''' <value></value>
    ''' <returns>int</returns>
    ''' <remarks>Add and Remove the SqlPar</remarks>
    Private Property myErntemassnahme_ID As Integer
        Get
            Return xErntemassnahme_ID
        End Get
        Set(value As Integer)
            xErntemassnahme_ID = value
            ' The ID is held as an Integer but published as its string form. Example: 42 becomes
            ' "42" under ###id_bel###.
            TextBox_Header_Erntemassnahme_ID.Text = value.ToString()
            GetSqlParamColl.Remove("id_bel")
            GetSqlParamColl.Add("id_bel", New LF2SQL.SqlParameter("###id_bel###", value.ToString()))
        End Set
    End Property

    ''' <summary>
    ''' For Erntemassnahme_Date
    ''' </summary>
    ''' <value></value>
    ''' <returns>Date</returns>
    ''' <remarks>Add and Remove the SqlPar</remarks>
    Private Property myErntemassnahme_Date As Date
        Get
            Return xErntemassnahme_Date
        End Get
        Set(value As Date)
            xErntemassnahme_Date = value
            ' Assigning the picker's Value can raise its change events, so handlers may run before
            ' date_bel is rebuilt.
            DateTimePicker_Erntemassnahme_Startdatum.Value = value
            GetSqlParamColl.Remove("date_bel")
            Dim tmp As String = String.Empty
            ' If Date_To_String fails, date_bel stays removed, so no parameter for the old date
            ' remains.
            If TorveTro.myData.Parser.Date_To_String(value, tmp) Then
                GetSqlParamColl.Add("date_bel", New LF2SQL.SqlParameter("###date_bel###", tmp))
            End If

        End Set
    End Property

    ''' <summary>
    ''' For Erntemassnahme_Name
    ''' </summary>
    ''' <value></value>
    ''' <returns>string</returns>
    ''' <remarks>Add and Remove the SqlPar</remarks>
    Private Property myErntemassnahme_Name As String
        Get
            Return xErntemassnahme_Name
        End Get
        Set(value As String)
            xErntemassnahme_Name = value
            TextBox_Header_Erntemassnahme_Name.Text = value

            GetSqlParamColl.Remove("name_bel")
            ' The ToString call has no effect on a String; the name is passed as given.
            GetSqlParamColl.Add("name_bel", New LF2SQL.SqlParameter("###name_bel###", value.ToString()))
        End Set
    End Property

#End Region

#End Region

End Class
