' Serves as the shared base for an application module. It holds version and naming data, the
' current farm and user, several data connections, a DataSet with its table definitions, and key
' figure lists split by valuation standard. Farm and user events are raised again as module
' events, so forms can subscribe to the module instead of each object. Group maintenance builds
' SQL text for the gruppe and gruppenzugehoerigkeit tables and runs it through the MDB connection,
' wrapping changes in transaction statements. Key figure values are looked up by key and valuation
' standard, can be divided by a cost unit figure, and are used to filter farms by comparison or
' quartile. Methods with a Try block show exceptions in a message box instead of passing them on,
' so callers receive default results on failure.
Option Strict On
Option Explicit On

Imports TorveTro.EVLAREL_Math
Imports TorveTro.EVLAREL_Data
Imports TorveTro.EVLAREL_KeyFigure
Imports TorveTro.EVLAREL_Farm
Imports TorveTro.EVLAREL_User
Imports TorveTro.EVLAREL_SQL
Imports TorveTro.EVLAREL_Conn

Namespace EVLAREL_Module
    ''' <summary>
    ''' Declared MustInherit, so an application derives from it and passes its versions, names and
    ''' DataSet key to the constructor. Subclasses may also replace the protected encryption keys
    ''' and the auto-start flag.
    ''' </summary>
    Friend MustInherit Class EVLAREL_Module

        ''' <summary>
        ''' Module key. The constructor overwrites it with its vKey argument, which also names the
        ''' DataSet.
        ''' </summary>
        Private xKey As String = "EVLAREL_Module"
        Private xVersion As Date
        Private xVersion_Application As Date
        Private xVersion_DataModel As Date
        Private xVersion_KeyFigure As Date
        Private xEndDateOfTestVersion As Date
        Private xIs_CD_ROM_VERSION As Boolean
        Private xApplicationName_Label As String
        Private xApplicationName_Title As String
        Private xApplication_DataSetKey As String
        ''' <summary>
        ''' Defaults to True and is exposed through
        ''' GetAutoStart_AllowWithoutLogin_AndUserRigthsMandant. Because it is Protected, a subclass
        ''' can set it differently.
        ''' </summary>
        Protected xAutoStart_AllowWithoutLogin_AndUserRigthsMandant As Boolean = True

        ''' <summary>
        ''' Table definitions keyed by their Key. Clear_Bewegungsdaten matches these keys against
        ''' DataSet table names, so both must use the same text.
        ''' </summary>
        Private xSL_DataTableDefinition As New SortedList(Of String, DataTableDefinition)
        ''' <summary>
        ''' Key figures of the standard valuation, keyed by key figure key. Add_KeyFigure puts a
        ''' figure here when its valuation standard is empty or the standard key. GetKeyFigure falls
        ''' back to this list when a special list has no entry.
        ''' </summary>
        Private xSL_KeyFigure As New SortedList(Of String, keyfigure)
        ''' <summary>
        ''' The outer key is a valuation standard key and the inner key a key figure key. The
        ''' constructor creates entries for Standard, BriteLor and LANNETOR; any other standard is added
        ''' by Add_KeyFigure when first used.
        ''' </summary>
        Private xSL_KeyFigure_Spezialbewertungen As New SortedList(Of String, SortedList(Of String, keyfigure))
        ''' <summary>
        ''' The encryption settings are plain text keys handed out by the Get properties below. They
        ''' are Protected so a subclass can choose other keys. This class only returns them and
        ''' never interprets them.
        ''' </summary>
        Protected xListFileEncryption As String = "FileEndocing_AES"
        Protected xDefaultDataFileEncryption As String = "FileEncoding_No"
        Protected xOptionalDataFileEncryption As String = "FileEndocing_AES"
        Protected xDefaultGroupFileEncryption As String = "FileEndocing_AES"
        Protected xOptionalGroupFileEncryption As String = "FileEndocing_AES"

        ''' <summary>
        ''' Created in the constructor and named after the module key. The getter returns this same
        ''' instance on every read, so all callers share its tables.
        ''' </summary>
        Private xDataSet As DataSet

        Friend ReadOnly Property GetListFileEncryption() As String
            Get
                Return xListFileEncryption
            End Get
        End Property
        Friend ReadOnly Property GetDefaultDataFileEncryption() As String
            Get
                Return xDefaultDataFileEncryption
            End Get
        End Property
        Friend ReadOnly Property GetOptionalDataFileEncryption() As String
            Get
                Return xOptionalDataFileEncryption
            End Get
        End Property
        Friend ReadOnly Property GetDefaultGroupFileEncryption() As String
            Get
                Return xDefaultGroupFileEncryption
            End Get
        End Property
        Friend ReadOnly Property GetOptionalGroupFileEncryption() As String
            Get
                Return xOptionalGroupFileEncryption
            End Get
        End Property

        ''' <summary>
        ''' Declared WithEvents so the handlers below forward this farm's events. Assigning a new
        ''' Farm detaches the handlers from the old object and attaches them to the new one.
        ''' </summary>
        Private WithEvents xCurrentFarm As Farm
        Private WithEvents xCurrentUser As User

        Friend ReadOnly Property GetCurrentUser() As User
            Get
                Return xCurrentUser
            End Get
        End Property

        ''' <summary>
        ''' Changed_CurrentFarmKey is raised by ChangeCurrentFarm. The two year events are forwarded
        ''' from the current farm's own events.
        ''' </summary>
        Public Event Changed_CurrentFarmKey(ByVal eNewKey As String)
        Public Event Changed_CurrentBezugsjahr(ByVal eNewYear As Integer)
        Public Event Changed_CurrentBezugsjahr_StartDatum(ByVal eNewDate As Date)

        ''' <summary>
        ''' Raised by the matching Change setters after the field has been stored, with the value
        ''' passed in, which may be Nothing.
        ''' </summary>
        Public Event Changed_DataConnectionObject(ByVal eNewDCO As DCO)
        Public Event Changed_DataConnection_XML(ByVal eNewDCO As DCO_xmlfile)
        Public Event Changed_DataConnection_MDB(ByVal eNewDCO As DCO_access_mdb)
        Public Event Changed_DataConnection_pgSQL(ByVal eNewDCO As DCO_pgSQL)

        Public Event Changed_CurrentUser(ByVal eNewUser As User)
        Public Event Changed_CurrentUser_Changed_DataConn_ListOfAllowed(ByVal eNewList As String)

        ''' <summary>
        ''' Forwards the farm's start-date change to module listeners. An exception thrown by a
        ''' listener lands in this Catch and is shown as a message, so it does not reach the farm
        ''' that raised the original event.
        ''' </summary>
        Private Sub xCurrentFarm_Changed_BilanzZeitraum_StartDatum(yNewDate As Date) Handles xCurrentFarm.Changed_BilanzZeitraum_StartDatum
            Try
                RaiseEvent Changed_CurrentBezugsjahr_StartDatum(yNewDate)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Same forwarding for the reference year, with listener exceptions caught and shown here.
        ''' </summary>
        Private Sub xCurrentFarm_Changed_CurrentBezugsjahr(eNewYear As Integer) Handles xCurrentFarm.Changed_CurrentBezugsjahr
            Try
                RaiseEvent Changed_CurrentBezugsjahr(eNewYear)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Forwards the user's change of allowed data connections under a module event name.
        ''' </summary>
        Private Sub xCurrentUser_Changed_DataConn_ListOfAllowed(eNewList As String) Handles xCurrentUser.Changed_DataConn_ListOfAllowed
            Try
                RaiseEvent Changed_CurrentUser_Changed_DataConn_ListOfAllowed(eNewList)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Replaces the current farm with a new Farm object and then announces its key. The new
        ''' farm gets an empty second argument, the current time and -1 as its remaining arguments.
        ''' </summary>
        Friend Sub ChangeCurrentFarm(ByVal yFarmKey As String, ByVal yBezugsjahrStartDatum As Date)
            ' yFarmKey must not be Nothing: its Length is read outside any Try block, so Nothing
            ' throws to the caller.
            If (yFarmKey.Length = 0) Then
                yFarmKey = Farm.vAutoStart_FarmKey
            End If
            ' An unset Date compares equal to Nothing. It is replaced by the first of January of
            ' the current year, made by CDate from the text 01.01. plus the year and parsed under
            ' the current culture.
            If (yBezugsjahrStartDatum = Nothing) Then
                yBezugsjahrStartDatum = CDate("01.01." & Now.Year.ToString)
            End If
            ' Assigning the WithEvents field rewires the forwarding handlers. The event reports
            ' xCurrentFarm.GetKey rather than the argument text.
            xCurrentFarm = New Farm(yFarmKey, String.Empty, yBezugsjahrStartDatum, Now, -1)
            RaiseEvent Changed_CurrentFarmKey(xCurrentFarm.GetKey)
        End Sub
        ''' <summary>
        ''' Changed_CurrentUser is raised once, after GetCurrentUser already returns the new user.
        ''' Passing the same user raises it once as well.
        ''' </summary>
        Friend Sub ChangeCurrentUser(ByVal yUser As User)
            xCurrentUser = yUser
            RaiseEvent Changed_CurrentUser(xCurrentUser)
        End Sub

        Friend ReadOnly Property GetCurrentFarm() As Farm
            Get
                Return xCurrentFarm
            End Get
        End Property
        ''' <summary>
        ''' Without a current farm these getters return a neutral value instead of throwing: empty
        ''' text here, -1 for the year and Nothing for the two period strings.
        ''' </summary>
        Friend ReadOnly Property GetCurrentFarmKey() As String
            Get
                If (Me.GetCurrentFarm Is Nothing) Then
                    Return String.Empty
                End If
                Return Me.GetCurrentFarm.GetKey
            End Get
        End Property
        ''' <summary>
        ''' GetCurrentSqlParamCollection treats -1 as no year and then leaves out the year
        ''' parameter.
        ''' </summary>
        Friend ReadOnly Property GetCurrentBezugsjahr() As Integer
            Get
                If (Me.GetCurrentFarm Is Nothing) Then
                    Return -1
                End If
                Return Me.GetCurrentFarm.GetCurrentBezugsjahr
            End Get
        End Property
        Friend ReadOnly Property GetCurrentBilanzZeitraumAsShortString() As String
            Get
                If (Me.GetCurrentFarm Is Nothing) Then
                    Return Nothing
                End If
                Return Me.GetCurrentFarm.GetBilanzZeitraumAsShortString
            End Get
        End Property
        Friend ReadOnly Property GetCurrentBilanzZeitraumAsLongString() As String
            Get
                If (Me.GetCurrentFarm Is Nothing) Then
                    Return Nothing
                End If
                Return Me.GetCurrentFarm.GetBilanzZeitraumAsLongString
            End Get
        End Property


        Friend ReadOnly Property GetKey() As String
            Get
                Return xKey
            End Get
        End Property
        Friend ReadOnly Property GetAutoStart_AllowWithoutLogin_AndUserRigthsMandant() As Boolean
            Get
                Return xAutoStart_AllowWithoutLogin_AndUserRigthsMandant
            End Get
        End Property
        Friend ReadOnly Property GetVersion_EVLAREL_Module() As Date
            Get
                Return xVersion
            End Get
        End Property
        Friend ReadOnly Property GetVersion_Application() As Date
            Get
                Return xVersion_Application
            End Get
        End Property
        Friend ReadOnly Property GetVersion_DataModel() As Date
            Get
                Return xVersion_DataModel
            End Get
        End Property
        Friend ReadOnly Property GetVersion_KeyFigure() As Date
            Get
                Return xVersion_KeyFigure
            End Get
        End Property
        Friend ReadOnly Property GetEndDateOfTestVersion() As Date
            Get
                Return xEndDateOfTestVersion
            End Get
        End Property
        Friend ReadOnly Property GetIs_CD_ROM_VERSION() As Boolean
            Get
                Return xIs_CD_ROM_VERSION
            End Get
        End Property
        Friend ReadOnly Property GetApplicationName_Label() As String
            Get
                Return xApplicationName_Label
            End Get
        End Property
        Friend ReadOnly Property GetApplicationName_Title() As String
            Get
                Return xApplicationName_Title
            End Get
        End Property
        Friend ReadOnly Property GetApplication_DataSetKey() As String
            Get
                Return xApplication_DataSetKey
            End Get
        End Property

        ''' <summary>
        ''' Connections of three concrete kinds plus a generic one. The generic field and the MDB
        ''' field can be set separately, but ChangeDataConnectionObject also writes the MDB field
        ''' when it receives an MDB connection or Nothing.
        ''' </summary>
        Private xDataConnectionObject As DCO
        Private xDataConnection_XML As DCO_xmlfile
        Private xDataConnection_MDB As DCO_access_mdb
        Private xDataConnection_pgSQL As DCO_pgSQL

        ''' <summary>
        ''' Returns the generic connection when one is set, otherwise the MDB connection. A module
        ''' that only had ChangeDataConnection_MDB called therefore still returns a connection here.
        ''' </summary>
        Friend ReadOnly Property GetDataConnectionObject() As DCO
            Get
                If xDataConnectionObject Is Nothing Then
                    Return xDataConnection_MDB
                Else
                    Return xDataConnectionObject
                End If
            End Get
        End Property
        Friend ReadOnly Property GetDataConnection_XML() As DCO_xmlfile
            Get
                Return xDataConnection_XML
            End Get
        End Property
        Friend ReadOnly Property GetDataConnection_MDB() As DCO_access_mdb
            Get
                Return xDataConnection_MDB
            End Get
        End Property
        Friend ReadOnly Property GetDataConnection_pgSQL() As DCO_pgSQL
            Get
                Return xDataConnection_pgSQL
            End Get
        End Property
        ''' <summary>
        ''' Each Change setter stores the value and raises its event with it, even when the value
        ''' equals the current one or is Nothing.
        ''' </summary>
        Friend WriteOnly Property ChangeDataConnection_XML() As DCO_xmlfile
            Set(ByVal value As DCO_xmlfile)
                xDataConnection_XML = value
                RaiseEvent Changed_DataConnection_XML(value)
            End Set
        End Property
        Friend WriteOnly Property ChangeDataConnection_MDB() As DCO_access_mdb
            Set(ByVal value As DCO_access_mdb)
                xDataConnection_MDB = value
                RaiseEvent Changed_DataConnection_MDB(value)
            End Set
        End Property
        Friend WriteOnly Property ChangeDataConnection_pgSQL() As DCO_pgSQL
            Set(ByVal value As DCO_pgSQL)
                xDataConnection_pgSQL = value
                RaiseEvent Changed_DataConnection_pgSQL(value)
            End Set
        End Property
        Friend WriteOnly Property ChangeDataConnectionObject() As DCO
            Set(ByVal value As DCO)
                ' The value is stored as the generic connection. An MDB value or Nothing is also
                ' stored as the MDB connection.
                xDataConnectionObject = value
                ' DirectCast of Nothing yields Nothing, so setting Nothing clears the MDB field as
                ' well. A value of any other type leaves the MDB field as it was.
                If (value Is Nothing) OrElse (TypeOf value Is DCO_access_mdb) Then
                    xDataConnection_MDB = DirectCast(value, DCO_access_mdb)
                End If
                RaiseEvent Changed_DataConnectionObject(value)
            End Set
        End Property
        ''' <summary>
        ''' Each IsAvailable property only tests its field for Nothing. It does not open or check
        ''' the connection.
        ''' </summary>
        Friend ReadOnly Property GetDataConnection_XML_IsAvailable() As Boolean
            Get
                If (xDataConnection_XML IsNot Nothing) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Friend ReadOnly Property GetDataConnection_MDB_IsAvailable() As Boolean
            Get
                If (xDataConnection_MDB IsNot Nothing) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Friend ReadOnly Property GetDataConnection_pgSQL_IsAvailable() As Boolean
            Get
                If (xDataConnection_pgSQL IsNot Nothing) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Friend ReadOnly Property GetDataConnectionObject_IsAvailable() As Boolean
            Get
                If (xDataConnectionObject IsNot Nothing) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property


        Friend ReadOnly Property GetDataSet() As DataSet
            Get
                Return xDataSet
            End Get
        End Property
        Friend ReadOnly Property GetDataTableDefinition() As SortedList(Of String, DataTableDefinition)
            Get
                Return xSL_DataTableDefinition
            End Get
        End Property
        Friend ReadOnly Property GetKeyFigures() As SortedList(Of String, keyfigure)
            Get
                Return xSL_KeyFigure
            End Get
        End Property
        Friend ReadOnly Property GetKeyFigures_SpezialBewertungen() As SortedList(Of String, SortedList(Of String, keyfigure))
            Get
                Return xSL_KeyFigure_Spezialbewertungen
            End Get
        End Property

        ''' <summary>
        ''' Doubles each single quote so that a value can sit inside a quoted SQL literal: a'b
        ''' becomes a''b. Nothing is returned unchanged, and concatenating it with &amp; adds empty
        ''' text.
        ''' </summary>
        Private Shared Function SqlEscape(ByVal yValue As String) As String
            If (yValue Is Nothing) Then
                Return yValue
            End If
            Return yValue.Replace("'", "''")
        End Function

        ''' <summary>
        ''' Creates a group row and returns its new id as text. The new id is the highest numeric id
        ''' found plus one. Ids that are null or do not parse as Integer are ignored: ids "3", "7"
        ''' and "x" give 8. An empty table gives id 1. An empty string is returned when the insert
        ''' does not affect exactly one row, or on an exception.
        ''' </summary>
        Friend Function GetGroup_AddNewGroup(ByVal yDefaultGroupName As String, Optional ByVal yGroupRegion As String = "", Optional ByVal yGroupAnmerkung As String = "") As String
            ' mReturnValue is returned only after an exception. Every other path returns directly.
            Dim mReturnValue As String = String.Empty
            Try
                Dim xSql As String
                Dim xDataTable As DataTable
                Dim xMaxId As Integer = 0
                Dim xNewId As String = String.Empty
                ' Reads every id rather than MAX(id), so the largest value is found in code, where
                ' ids that are not numeric can be skipped.
                xSql = "SELECT id as maxid FROM  gruppe;"
                xDataTable = New DataTable
                Me.GetDataConnection_MDB.FillDataTable(xDataTable, xSql, False, False)

                If (xDataTable Is Nothing) Then
                    Return String.Empty
                Else
                        Dim xI As Integer = 0
                        ' xI is reused across rows, and TryParse sets it to 0 on failure. A parsed
                        ' value counts only when it exceeds the current maximum, so ids that are
                        ' all zero or negative still lead to 1.
                        For Each xR As DataRow In xDataTable.Rows
                            If Not (xR.IsNull("maxid")) Then
                                If Integer.TryParse(xR("maxid").ToString, xI) Then
                                    If (xI > xMaxId) Then
                                        xMaxId = xI
                                    End If
                                End If
                            End If
                        Next
                        xMaxId = xMaxId + 1
                        xNewId = xMaxId.ToString
                        xSql = "INSERT INTO gruppe"
                        xSql += " (id, bezeichnung"
                        ' Optional columns are named only when their text is not empty. The VALUES
                        ' part below tests the same conditions in the same order, which keeps
                        ' columns and values aligned. A Nothing argument throws on Length and ends
                        ' in the Catch with an empty result.
                        If (yGroupRegion.Length > 0) Then
                            xSql += ", region"
                        End If
                        If (yGroupAnmerkung.Length > 0) Then
                            xSql += ", anmerkung"
                        End If
                        xSql += ", sys_insertuser"
                        xSql += ", sys_inserttime"
                        xSql += ", sys_updateuser"
                        xSql += ", sys_updatetime)"
                        ' The new id is written as a quoted literal, like every other value in
                        ' this statement.
                        xSql += " VALUES ('" & xNewId & "', '" & SqlEscape(yDefaultGroupName) & "'"
                        If (yGroupRegion.Length > 0) Then
                            xSql += ", '" & SqlEscape(yGroupRegion) & "'"
                        End If
                        If (yGroupAnmerkung.Length > 0) Then
                            xSql += ", '" & SqlEscape(yGroupAnmerkung) & "'"
                        End If
                        ' Creator and last updater are both set to the current user's
                        ' GetKeyBerater. GetCurrentUser must be set, or this throws and the Catch
                        ' returns an empty id.
                        xSql += ", '" & SqlEscape(Me.GetCurrentUser.GetKeyBerater) & "'"
                        ' Timestamps are text in day.month.year hour:minute:second form on a
                        ' 24-hour clock. Date.Now is read twice, so the two stamps can differ when
                        ' a second passes between the reads.
                        xSql += ", '" & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & "'"
                        xSql += ", '" & SqlEscape(Me.GetCurrentUser.GetKeyBerater) & "'"
                        xSql += ", '" & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & "');"
                        ' No transaction statements surround this insert, unlike the delete and
                        ' update methods. The second argument is True here, where those methods
                        ' pass False.
                        Dim xRowCount As Long = Me.GetDataConnection_MDB.ExecuteNonQuery(xSql, True)
                        If (xRowCount = 1) Then
                            Return CStr(xMaxId)
                        Else
                            MsgBox("Beim Erstellen der Gruppe ist ein Fehler aufgetreten!", MsgBoxStyle.Exclamation, "Hinweis")
                            Return String.Empty
                        End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Creates a group marked as produced by a selection rule, then fills ySL_FarmKeys with the
        ''' farms that match the filters. Only the group row is written to the database here; the
        ''' matched keys come back through ySL_FarmKeys. The group id is returned even when it is
        ''' empty after a failed insert, and the filter still runs in that case.
        ''' </summary>
        Friend Function GetGroup_AddNewGroup_byFilterKriteria(ByVal yGroupName As String, ByVal yGroupRegion As String, ByVal yGroupAnmerkung As String, ByRef ySL_KeyfigureFilterObjects As SortedList(Of String, keyfigureFilterObject), ByRef ySL_FarmKeys As SortedList(Of String, String), ByVal yTrueIsAND_FalseIsOR As Boolean) As String
            Dim myReturnValue As String = String.Empty

            Try
                If (yGroupName.Length = 0) Then
                    ' An empty name becomes a default text followed by a 14-digit stamp of year,
                    ' month, day, hour, minute and second.
                    yGroupName = "Gruppe nach Auswahlregel - " & Format(Date.Now, "yyyyMMddHHmmss")
                End If
                ' The note always receives the marker text and a stamp of the same form. It is
                ' therefore never empty, and the anmerkung column is always part of the insert.
                yGroupAnmerkung = yGroupAnmerkung & " (automatisch mit Auswahlregel generiert) [" & Format(Date.Now, "yyyyMMddHHmmss") & "]"
                Dim xGrupId As String = Me.GetGroup_AddNewGroup(yGroupName, yGroupRegion, yGroupAnmerkung)
                ' The selected keys are merged into the caller's list as described at
                ' Get_Farmkeys_byFilterKriteria, so entries already in it can remain.
                Me.Get_Farmkeys_byFilterKriteria(ySL_KeyfigureFilterObjects, ySL_FarmKeys, yTrueIsAND_FalseIsOR)
                myReturnValue = xGrupId
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return myReturnValue
        End Function
        ''' <summary>
        ''' Shows the import dialog modally, passing this module to it, and disposes the form once
        ''' the dialog closes.
        ''' </summary>
        Friend Function GetXmlFile_Import(ByVal yDefaultWorkingPath As String, ByVal yDefaultXmlFilePathAndName As String, ByVal ySL_DataTableFilter As SortedList(Of String, String), Optional ByVal yFileEncryption As String = "") As Boolean
            Dim mReturnValue As Boolean = False
            Dim xForm As EVLAREL_Module_GUI_00001
            Try
                xForm = New EVLAREL_Module_GUI_00001(Me)
                Dim xDialogResult As DialogResult = xForm.ShowDialog()
                xForm.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Evaluates each filter against every farm, then merges the hits of each filter into
        ''' ySL_SelectedFarmKeys. Filters are visited in the sorted order of their keys, and the
        ''' first one sets the starting set. The output list is not cleared first, so keys already
        ''' in it survive the first union and can be removed only by a later AND filter.
        ''' </summary>
        Friend Sub Get_Farmkeys_byFilterKriteria(ByRef ySL_KeyfigureFilterObjects As SortedList(Of String, keyfigureFilterObject), ByRef ySL_SelectedFarmKeys As SortedList(Of String, String), ByVal yTrueIsAND_FalseIsOR As Boolean)
            Try
                For Each xFilterObject As keyfigureFilterObject In ySL_KeyfigureFilterObjects.Values
                    Dim xKeyFigureKey As String = xFilterObject.GetKeyFigureKey
                    Dim xBezugsjahrEnddatum As Date = xFilterObject.GetBezugsjahrEnddatum
                    Dim xOperatorKey As String = xFilterObject.GetOperatorKey
                    Dim xValue As String = xFilterObject.GetValue
                    ' Each filter keeps its own temporary hit list. It is emptied before
                    ' evaluation so hits from an earlier call do not carry over.
                    xFilterObject.Clear_TMP_FarmKeys()
                    ' Quartile operators become ordinary comparisons. Upper quartile turns into
                    ' greater-or-equal against the upper quartile, and lower quartile into
                    ' less-or-equal against the lower quartile, both computed over all farms for
                    ' the filter's year. If the quartile method fails it returns -1, which is then
                    ' used as the threshold.
                    Select Case xFilterObject.GetOperatorKey
                        Case keyfigureFilter.vOperator_OberesQuartil
                            xOperatorKey = keyfigureFilter.vOperator_groessergleich
                            xValue = CStr(Me.Get_Farmkeys_byFilterKriteria_SearchForQuartil(xKeyFigureKey, xBezugsjahrEnddatum, True))
                        Case keyfigureFilter.vOperator_UnteresQuartil
                            xOperatorKey = keyfigureFilter.vOperator_kleinergleich
                            xValue = CStr(Me.Get_Farmkeys_byFilterKriteria_SearchForQuartil(xKeyFigureKey, xBezugsjahrEnddatum, False))
                        Case Else
                    End Select

                    Dim xCount As Integer = 0
                    Dim xSL_FarmKeys As New SortedList(Of String, String)
                    ' The full farm list is fetched again for every filter.
                    EVLAREL_Farm.functions.Get_FarmKeys(xSL_FarmKeys, Me, xCount)
                    ' One details object and one constraint list are reused for all farms. The
                    ' constraints are cleared and refilled for each farm, so every value is
                    ' limited to that farm and the filter's year.
                    Dim xCalcDetails As New keyfigure_CalculationDetails(False, True, True, True, False, False, String.Empty)
                    Dim xCalcConstraints As New keyfigureConstraintList
                    For Each xFarmKey As String In xSL_FarmKeys.Keys
                        xCalcConstraints.ClearAllConstraints()
                        xCalcConstraints.AddConstraint(New keyfigureConstraint_Bezugsjahr(xBezugsjahrEnddatum, "="))
                        xCalcConstraints.AddConstraint(New keyfigureConstraint_Farm(xFarmKey))
                        Dim xResult As Object = Me.GetKeyFigureValue(xKeyFigureKey, xCalcDetails, xCalcConstraints)
                        If (xResult IsNot Nothing) Then
                            Dim xDouble As Double = 0
                            ' Farms without a value, or with a value that is not numeric, are
                            ' skipped and never match, not even for the NOT operator.
                            If Double.TryParse(xResult.ToString, xDouble) Then
                                Dim xTreffer As Boolean = False
                                Select Case xOperatorKey
                                    Case keyfigureFilter.vOperator_gleich
                                        ' xValue is converted with CDbl for each farm under the
                                        ' current culture. Text that does not convert throws and
                                        ' ends the whole method in the Catch. The hits gathered so
                                        ' far stay in the filter objects, and nothing is merged.
                                        If (xDouble = CDbl(xValue)) Then
                                            xTreffer = True
                                        End If
                                    Case keyfigureFilter.vOperator_groessergleich
                                        If (xDouble >= CDbl(xValue)) Then
                                            xTreffer = True
                                        End If
                                    Case keyfigureFilter.vOperator_kleinergleich
                                        If (xDouble <= CDbl(xValue)) Then
                                            xTreffer = True
                                        End If
                                    Case keyfigureFilter.vOperator_NOT
                                        If Not (xDouble = CDbl(xValue)) Then
                                            xTreffer = True
                                        End If
                                    ' An unknown operator shows a message for each farm that has a
                                    ' numeric value, and that farm does not count as a hit.
                                    Case Else
                                        MsgBox("Ungültiger Operator '" & xOperatorKey & "' bei Filteranwendung angefordert!", MsgBoxStyle.Exclamation, "Hinweis")
                                End Select
                                If (xTreffer) Then
                                    xFilterObject.Add_TMP_Farmkey(xFarmKey)
                                End If
                            End If
                        End If
                    Next
                Next

                ' Merging step. Example with filters A and B visited in that order, where A hits
                ' f1, f2 and f3 and B hits f2 and f4: AND leaves f2, while OR gives f1, f2, f3 and
                ' f4.
                Dim xCounter As Integer = 0
                For Each xFilterObject As keyfigureFilterObject In ySL_KeyfigureFilterObjects.Values
                    xCounter = xCounter + 1
                    ' The first filter's hits are always added as a union, whatever the AND/OR
                    ' flag says.
                    If (xCounter <= 1) Then
                        For Each xFarmKey As String In xFilterObject.GetSL_TMP_Farmkeys.Keys
                            If Not (ySL_SelectedFarmKeys.ContainsKey(xFarmKey)) Then
                                ySL_SelectedFarmKeys.Add(xFarmKey, String.Empty)
                            End If
                        Next
                    Else
                        If (yTrueIsAND_FalseIsOR) Then
                            ' Keys to remove are gathered first and removed afterwards, because a
                            ' SortedList cannot be changed while its Keys are being enumerated.
                            Dim xSL_Remove As New SortedList(Of String, String)
                            For Each xFarmKey As String In ySL_SelectedFarmKeys.Keys
                                If Not (xFilterObject.GetSL_TMP_Farmkeys.ContainsKey(xFarmKey)) Then
                                    If Not (xSL_Remove.ContainsKey(xFarmKey)) Then
                                        xSL_Remove.Add(xFarmKey, String.Empty)
                                    End If
                                End If
                            Next
                            For Each xFarmKey As String In xSL_Remove.Keys
                                ySL_SelectedFarmKeys.Remove(xFarmKey)
                            Next
                        Else
                            ' OR adds the keys of this filter that are missing; the ContainsKey
                            ' test prevents the exception that a duplicate Add would throw.
                            For Each xFarmKey As String In xFilterObject.GetSL_TMP_Farmkeys.Keys
                                If Not (ySL_SelectedFarmKeys.ContainsKey(xFarmKey)) Then
                                    ySL_SelectedFarmKeys.Add(xFarmKey, String.Empty)
                                End If
                            Next
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Computes the upper or lower quartile of a key figure over all farms for the given year.
        ''' Each farm with a numeric value adds one row to a two-column table that the Aggregat
        ''' classes read through the column name value. Returns -1 when an exception occurs. A
        ''' non-empty error message from Calc is shown, but its result is still returned.
        ''' </summary>
        Friend Function Get_Farmkeys_byFilterKriteria_SearchForQuartil(ByVal yKeyFigureKey As String, ByVal yBezugsjahrEndDatum As Date, ByVal yTrueIsUpperQuartil_FalseIsLowerQuartil As Boolean) As Double
            Dim mReturnValue As Double = -1
            Try
                Dim xSL_FarmKeys As New SortedList(Of String, String)
                Dim xCount As Integer = 0
                EVLAREL_Farm.functions.Get_FarmKeys(xSL_FarmKeys, Me, xCount)
                Dim xCalcDetails As New keyfigure_CalculationDetails(False, True, True, True, False, False, String.Empty)
                Dim xCalcConstraints As New keyfigureConstraintList
                ' Column fkfarm holds the farm key and column value the number. Row arrays are
                ' filled by column ordinal, so the order of the Add calls does not matter.
                Dim xDataTable As New DataTable
                With xDataTable
                    .Columns.Add("fkfarm", GetType(String), String.Empty)
                    .Columns.Add("value", GetType(Double), String.Empty)
                End With
                For Each xFarmKey As String In xSL_FarmKeys.Keys
                    xCalcConstraints.ClearAllConstraints()
                    xCalcConstraints.AddConstraint(New keyfigureConstraint_Bezugsjahr(yBezugsjahrEndDatum, "="))
                    xCalcConstraints.AddConstraint(New keyfigureConstraint_Farm(xFarmKey))
                    Dim xResult As Object = Me.GetKeyFigureValue(yKeyFigureKey, xCalcDetails, xCalcConstraints)
                    ' Farms with Nothing, or with text that does not parse as Double, get no row,
                    ' so they do not affect the quartile.
                    If (xResult IsNot Nothing) Then
                        Dim xDouble As Double = 0
                        If Double.TryParse(xResult.ToString, xDouble) Then
                            Dim xData(xDataTable.Columns.Count - 1) As Object
                            xData.SetValue(xFarmKey, xDataTable.Columns("fkfarm").Ordinal)
                            xData.SetValue(xDouble, xDataTable.Columns("value").Ordinal)
                            xDataTable.Rows.Add(xData)
                        End If
                    End If
                Next

                Dim xErrorMessage As String = String.Empty
                Dim xQuartil As Double = -1
                ' Only the chosen aggregate is created. Both receive empty strings for their other
                ' text arguments and the same error message variable.
                If (yTrueIsUpperQuartil_FalseIsLowerQuartil) Then
                    Dim xQuartil_oberes As New Aggregat.Aggregat_Quartil_oberes
                    xQuartil = xQuartil_oberes.Calc(xDataTable, String.Empty, "value", String.Empty, xErrorMessage)
                Else
                    Dim xQuartil_unteres As New Aggregat.Aggregat_Quartil_unteres
                    xQuartil = xQuartil_unteres.Calc(xDataTable, String.Empty, "value", String.Empty, xErrorMessage)
                End If
                If (xErrorMessage.Length > 0) Then
                    MsgBox("Bei der Berechnung des Quartils ist ein Fehler aufgetreten: " & xErrorMessage, MsgBoxStyle.Exclamation, "Hinweis")
                End If
                mReturnValue = xQuartil
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Deletes one group row and, when exactly one row was deleted, its memberships as well.
        ''' Returns the number of group rows deleted and reports the membership count through
        ''' yDeletedRows_GroupHasFarm. That output is left as it was when the group is not found.
        ''' </summary>
        Friend Function GetGroup_DeleteGroup(ByVal yGroupId As String, ByRef yDeletedRows_GroupHasFarm As Long) As Long
            Dim xReturnValue As Long = 0
            Try
                Dim xSql As String
                xSql = "DELETE FROM gruppe"
                xSql += " WHERE id"
                xSql += "='" & SqlEscape(yGroupId) & "';"

                ' Transaction statements are sent as plain commands over the MDB connection; what
                ' they do depends on that connection.
                Me.GetDataConnection_MDB.ExecuteNonQuery("BEGIN TRANSACTION", False)

                xReturnValue = Me.GetDataConnection_MDB.ExecuteNonQuery(xSql, False)
                ' Zero or more than one deleted row leads to ROLLBACK TRANSACTION. The count is
                ' still returned, so a caller has to check it for 1.
                Select Case xReturnValue
                    Case 1
                        ' GetGroup_DeleteGroupHasFarm sends its own BEGIN and COMMIT or ROLLBACK
                        ' statements before the COMMIT sent here. When the group has no
                        ' memberships, it sends ROLLBACK TRANSACTION.
                        yDeletedRows_GroupHasFarm = Me.GetGroup_DeleteGroupHasFarm(yGroupId)
                        Me.GetDataConnection_MDB.ExecuteNonQuery("COMMIT TRANSACTION", False)
                    Case Else
                        Me.GetDataConnection_MDB.ExecuteNonQuery("ROLLBACK TRANSACTION", False)
                End Select
                Return xReturnValue
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return xReturnValue
        End Function
        ''' <summary>
        ''' Deletes every membership row of a group and returns how many were deleted. A count above
        ''' zero is followed by COMMIT TRANSACTION, and zero by ROLLBACK TRANSACTION; the count is
        ''' returned in both cases.
        ''' </summary>
        Friend Function GetGroup_DeleteGroupHasFarm(ByVal yGroupId As String) As Long
            Dim xReturnValue As Long = 0
            Try
                Dim xSql As String

                xSql = "DELETE FROM gruppenzugehoerigkeit"
                xSql += " WHERE fkgruppe"
                xSql += "='" & SqlEscape(yGroupId) & "';"

                Me.GetDataConnection_MDB.ExecuteNonQuery("BEGIN TRANSACTION", False)

                xReturnValue = Me.GetDataConnection_MDB.ExecuteNonQuery(xSql, False)
                If (xReturnValue > 0) Then
                    Me.GetDataConnection_MDB.ExecuteNonQuery("COMMIT TRANSACTION", False)
                Else
                    Me.GetDataConnection_MDB.ExecuteNonQuery("ROLLBACK TRANSACTION", False)
                End If
                Return xReturnValue
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return xReturnValue
        End Function
        ''' <summary>
        ''' Shared, so it needs no module instance. It clears any existing columns and adds ten text
        ''' columns whose Name and DataPropertyName match the gruppe column names.
        ''' GetGroup_Load_DGV_Data looks up cells by these names, so the two methods must stay in
        ''' step.
        ''' </summary>
        Friend Shared Sub GetGroup_Load_DGV_Schema(ByRef yDGV As DataGridView)
            Try
                With yDGV
                    ' The grid is read-only with single full-row selection. Rows are added by
                    ' code, not by the user.
                    .Columns.Clear()
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .ReadOnly = True
                    .RowHeadersVisible = False
                    .MultiSelect = False
                End With

                ' Hidden columns still hold their values, so id and vorauswahl can be read from a
                ' row even though the user does not see them.
                Dim xCol_Key As New DataGridViewTextBoxColumn
                With xCol_Key
                    .Name = "id"
                    .HeaderText = "Code"
                    .DataPropertyName = "id"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                Dim xCol_PreSelection As New DataGridViewTextBoxColumn
                With xCol_PreSelection
                    .Name = "vorauswahl"
                    .HeaderText = "Vorauswahl"
                    .DataPropertyName = "vorauswahl"
                    .MinimumWidth = 20
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                Dim xCol_Name As New DataGridViewTextBoxColumn
                With xCol_Name
                    .Name = "bezeichnung"
                    .HeaderText = "Gruppe"
                    .DataPropertyName = "bezeichnung"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim xCol_Type As New DataGridViewTextBoxColumn
                With xCol_Type
                    .Name = "gruppentyp"
                    .HeaderText = "Typ"
                    .DataPropertyName = "gruppentyp"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim xCol_Region As New DataGridViewTextBoxColumn
                With xCol_Region
                    .Name = "region"
                    .HeaderText = "Region"
                    .DataPropertyName = "region"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim xCol_Anmerkung As New DataGridViewTextBoxColumn
                With xCol_Anmerkung
                    .Name = "anmerkung"
                    .HeaderText = "Anmerkung"
                    .DataPropertyName = "anmerkung"
                    .MinimumWidth = 40
                    ' Only anmerkung fills the remaining width. The other visible columns size
                    ' themselves to their content.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .SortMode = DataGridViewColumnSortMode.Automatic
                End With

                Dim xCol_sys_InsertUser As New DataGridViewTextBoxColumn
                With xCol_sys_InsertUser
                    .Name = "sys_insertuser"
                    .HeaderText = "sys_insertuser"
                    .DataPropertyName = "sys_insertuser"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                Dim xCol_sys_InsertTime As New DataGridViewTextBoxColumn
                With xCol_sys_InsertTime
                    .Name = "sys_inserttime"
                    .HeaderText = "sys_inserttime"
                    .DataPropertyName = "sys_inserttime"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                Dim xCol_sys_UpdateUser As New DataGridViewTextBoxColumn
                With xCol_sys_UpdateUser
                    .Name = "sys_updateuser"
                    .HeaderText = "sys_updateuser"
                    .DataPropertyName = "sys_updateuser"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                Dim xCol_sys_UpdateTime As New DataGridViewTextBoxColumn
                With xCol_sys_UpdateTime
                    .Name = "sys_updatetime"
                    .HeaderText = "sys_updatetime"
                    .DataPropertyName = "sys_updatetime"
                    .MinimumWidth = 40
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .Visible = False
                End With

                ' The order here is the display order. Cell positions used elsewhere come from
                ' each column's Index, which follows this order.
                With yDGV.Columns
                    .Add(xCol_Key)
                    .Add(xCol_PreSelection)
                    .Add(xCol_Name)
                    .Add(xCol_Type)
                    .Add(xCol_Region)
                    .Add(xCol_Anmerkung)
                    .Add(xCol_sys_InsertUser)
                    .Add(xCol_sys_InsertTime)
                    .Add(xCol_sys_UpdateUser)
                    .Add(xCol_sys_UpdateTime)
                End With

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Fills the grid from all gruppe rows ordered by id and selects the row whose id equals
        ''' yDefaultGroupId. The grid needs the columns from GetGroup_Load_DGV_Schema. A missing
        ''' column name throws and stops loading at that row, and the rows added before it are kept.
        ''' </summary>
        Friend Sub GetGroup_Load_DGV_Data(ByRef yDGV As DataGridView, Optional ByVal yDefaultGroupId As String = "")
            Try
                ' Rows are cleared first, so a reload replaces the previous contents.
                yDGV.Rows.Clear()

                Dim xSql As String
                Dim xDataTable As DataTable

                ' Reads all columns. The fields used below must be present in the result, or the
                ' IsNull lookups throw.
                xSql = "SELECT * FROM gruppe ORDER BY id;"
                xDataTable = New DataTable
                Me.GetDataConnection_MDB.FillDataTable(xDataTable, xSql, False, False)
                For Each xDR As DataRow In xDataTable.Rows
                    ' One cell value per grid column, placed by each column's Index. Cells for
                    ' null fields stay Nothing.
                    Dim xData(yDGV.Columns.Count - 1) As Object
                    Dim xKey As String = String.Empty
                    'Groupid
                    xKey = "id"
                    ' Rows with a null id are skipped entirely and get no grid row.
                    If Not (xDR.IsNull(xKey)) Then
                        Dim xValue As String = xDR(xKey).ToString
                        xData.SetValue(xValue, yDGV.Columns(xKey).Index)

                        'Gruppenart (default = individuell)
                        Dim xGroupType As String = "Individuell"
                        ' The type starts as Individuell and is overwritten by each flag whose
                        ' text is -1, checked in the order individuell, importiert, auswahlregel.
                        ' A row with both importiert and auswahlregel set therefore shows
                        ' Auswahl-Regel.
                        xKey = "typ_individuell"
                        If Not (xDR.IsNull(xKey)) Then
                            If (xDR(xKey).ToString = "-1") Then
                                xGroupType = "Individuell"
                            End If
                        End If

                        xKey = "typ_importiert"
                        If Not (xDR.IsNull(xKey)) Then
                            If (xDR(xKey).ToString = "-1") Then
                                xGroupType = "Importiert"
                            End If
                        End If

                        xKey = "typ_auswahlregel"
                        If Not (xDR.IsNull(xKey)) Then
                            If (xDR(xKey).ToString = "-1") Then
                                xGroupType = "Auswahl-Regel"
                            End If
                        End If


                        ' The displayed type is one of three texts that GetGroup_Update_byID maps
                        ' back to the flags.
                        xData.SetValue(xGroupType, yDGV.Columns("gruppentyp").Index)


                        'Bezeichnung
                        xKey = "bezeichnung"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'Vorauswahl
                        xKey = "vorauswahl"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'Region
                        xKey = "region"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'Anmerkung
                        xKey = "anmerkung"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'sys_insertuser
                        xKey = "sys_insertuser"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'sys_inserttime
                        xKey = "sys_inserttime"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'sys_updateuser
                        xKey = "sys_updateuser"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'sys_updatetime
                        xKey = "sys_updatetime"
                        If Not (xDR.IsNull(xKey)) Then
                            xData.SetValue(xDR(xKey).ToString, yDGV.Columns(xKey).Index)
                        End If

                        'Zeile hinzufügen
                        Dim xIdx As Integer = yDGV.Rows.Add(xData)

                        'Gruppenschlüssel mit dem vorselektierten Schlüssel vergleichen
                        'und ggf. die Zeile markieren
                        If (xValue = yDefaultGroupId) Then
                            ' The match is exact text equality. With the default empty
                            ' yDefaultGroupId, a row is selected only if its id text is empty.
                            yDGV.Rows(xIdx).Selected = True
                        End If
                    End If
                Next

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Reads one group by id into the ByRef outputs. Only the first returned row is used. An
        ''' output keeps its incoming value when no row is found or when its column is null.
        ''' yGroupType is reset to Individuell only when a row with a non-null id exists, and is
        ''' then set using the same flag order as the grid loader.
        ''' </summary>
        Friend Sub GetGroup_Details_byID(ByVal yGroupId As String, ByRef yGroupName As String, ByRef yGroupType As String, ByRef yGroupRegion As String, ByRef yGroupAnmerkung As String, ByRef ySys_InsertUser As String, ByRef ySys_InsertTime As String, ByRef ySys_UpdateUser As String, ByRef ySys_UpdateTime As String)
            Try
                Dim xSql As String
                Dim xDataTable As DataTable

                xSql = "SELECT * FROM gruppe"
                xSql += " WHERE id = '" & SqlEscape(yGroupId) & "';"
                xDataTable = New DataTable
                Me.GetDataConnection_MDB.FillDataTable(xDataTable, xSql, False, False)
                For Each xDR As DataRow In xDataTable.Rows
                    Dim xKey As String
                    Dim xValue As String
                    'Groupid
                    If Not (xDR.IsNull("id")) Then
                        xValue = xDR("id").ToString

                        'Gruppenart (default = individuell)
                        yGroupType = "Individuell"
                        ' Later flags override earlier ones, so with several flags set to -1 the
                        ' last in this order decides.
                        xKey = "typ_individuell"
                        If Not (xDR.IsNull(xKey)) Then
                            If (xDR(xKey).ToString = "-1") Then
                                yGroupType = "Individuell"
                            End If
                        End If

                        xKey = "typ_importiert"
                        If Not (xDR.IsNull(xKey)) Then
                            If (xDR(xKey).ToString = "-1") Then
                                yGroupType = "Importiert"
                            End If
                        End If

                        xKey = "typ_auswahlregel"
                        If Not (xDR.IsNull(xKey)) Then
                            If (xDR(xKey).ToString = "-1") Then
                                yGroupType = "Auswahl-Regel"
                            End If
                        End If

                        'Bezeichnung
                        xKey = "bezeichnung"
                        If Not (xDR.IsNull(xKey)) Then
                            yGroupName = xDR(xKey).ToString
                        End If

                        'Region
                        xKey = "region"
                        If Not (xDR.IsNull(xKey)) Then
                            yGroupRegion = xDR(xKey).ToString
                        End If

                        'Anmerkung
                        xKey = "anmerkung"
                        If Not (xDR.IsNull(xKey)) Then
                            yGroupAnmerkung = xDR(xKey).ToString
                        End If

                        'sys_insertuser
                        xKey = "sys_insertuser"
                        If Not (xDR.IsNull(xKey)) Then
                            ySys_InsertUser = xDR(xKey).ToString
                        End If

                        'sys_inserttime
                        xKey = "sys_inserttime"
                        If Not (xDR.IsNull(xKey)) Then
                            ySys_InsertTime = xDR(xKey).ToString
                        End If

                        'sys_updateuser
                        xKey = "sys_updateuser"
                        If Not (xDR.IsNull(xKey)) Then
                            ySys_UpdateUser = xDR(xKey).ToString
                        End If

                        'sys_updatetime
                        xKey = "sys_updatetime"
                        If Not (xDR.IsNull(xKey)) Then
                            ySys_UpdateTime = xDR(xKey).ToString
                        End If
                    End If
                    ' Leaves after the first row, whether or not its id was null.
                    Exit For
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Updates name, region, note and type flags of one group and stamps the current user and
        ''' time. Returns True only when exactly one row changed, after COMMIT TRANSACTION.
        ''' Otherwise a message is shown, ROLLBACK TRANSACTION is sent and False is returned;
        ''' exceptions also give False.
        ''' </summary>
        Friend Function GetGroup_Update_byID(ByVal yGroupId As String, ByVal yGroupName As String, ByVal yGroupType As String, ByVal yGroupRegion As String, ByVal yGroupAnmerkung As String) As Boolean
            Dim mReturnValue As Boolean = False

            Try
                Dim xSql As String

                xSql = "UPDATE gruppe"
                xSql += " SET "
                xSql += "bezeichnung='" & SqlEscape(yGroupName) & "'"
                xSql += ", region='" & SqlEscape(yGroupRegion) & "'"
                xSql += ", anmerkung='" & SqlEscape(yGroupAnmerkung) & "'"

                ' Each of the three flags becomes -1 when yGroupType equals its text, and 0
                ' otherwise. A type text that matches none of them sets all three to 0, which the
                ' loaders show as Individuell.
                If (yGroupType = "Individuell") Then
                    xSql += ", typ_individuell='-1'"
                Else
                    xSql += ", typ_individuell='0'"
                End If

                If (yGroupType = "Importiert") Then
                    xSql += ", typ_importiert='-1'"
                Else
                    xSql += ", typ_importiert='0'"
                End If

                If (yGroupType = "Auswahl-Regel") Then
                    xSql += ", typ_auswahlregel='-1'"
                Else
                    xSql += ", typ_auswahlregel='0'"
                End If

                ' GetCurrentUser must be set. Otherwise this throws before any transaction
                ' statement is sent.
                xSql += ", sys_updateuser='" & SqlEscape(Me.GetCurrentUser.GetKeyBerater) & "'"
                xSql += ", sys_updatetime='" & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & "'"

                xSql += " WHERE id = '" & SqlEscape(yGroupId) & "';"

                Me.GetDataConnection_MDB.ExecuteNonQuery("BEGIN TRANSACTION", False)

                Dim xRowCount As Long = Me.GetDataConnection_MDB.ExecuteNonQuery(xSql, False)
                If (xRowCount = 1) Then
                    Me.GetDataConnection_MDB.ExecuteNonQuery("COMMIT TRANSACTION", False)
                    mReturnValue = True
                Else
                    MsgBox("Beim Ändern der Gruppe ist ein Fehler aufgetreten! Die Änderung wird nicht umgesetzt!", MsgBoxStyle.Exclamation, "Hinweis")
                    Me.GetDataConnection_MDB.ExecuteNonQuery("ROLLBACK TRANSACTION", False)
                    mReturnValue = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return mReturnValue
        End Function
        ''' <summary>
        ''' Replaces the membership of a group with exactly the keys in ySL_FarmKeys. All existing
        ''' rows for the group are deleted, then one row is inserted per key. COMMIT TRANSACTION
        ''' follows when the inserted count equals the number of keys, and ROLLBACK TRANSACTION
        ''' otherwise. An empty list gives 0 equal to 0, so it commits and leaves the group without
        ''' members.
        ''' </summary>
        Friend Function GetGroup_Update_GroupHasFarm_byID(ByVal yGroupId As String, ByVal ySL_FarmKeys As SortedList(Of String, String)) As Boolean
            Dim mReturnValue As Boolean = False

            Try
                Dim xRowCount As Long = 0
                Dim xDeleteSQL As String
                xDeleteSQL = "DELETE FROM gruppenzugehoerigkeit"
                xDeleteSQL += " WHERE fkgruppe='" & SqlEscape(yGroupId) & "';"
                Me.GetDataConnection_MDB.ExecuteNonQuery("BEGIN TRANSACTION", False)
                ' The delete count is not part of the check; only inserts are counted.
                Me.GetDataConnection_MDB.ExecuteNonQuery(xDeleteSQL, False)


                Dim xSql As String
                ' Each insert adds the row count it reports. Inserts pass True as the second
                ' argument, as the group insert does, while the delete and transaction statements
                ' pass False.
                For Each xFarmKey As String In ySL_FarmKeys.Keys
                    xSql = "INSERT INTO gruppenzugehoerigkeit"
                    xSql += " (fkgruppe, fkfarm) "
                    xSql += " VALUES ('" & SqlEscape(yGroupId) & "', '" & SqlEscape(xFarmKey) & "');"
                    xRowCount = xRowCount + Me.GetDataConnection_MDB.ExecuteNonQuery(xSql, True)
                Next

                ' Example: three keys, each insert reporting one row, gives 3 and commits. If one
                ' insert reports 0, the total is 2 and ROLLBACK TRANSACTION is sent.
                If (xRowCount = ySL_FarmKeys.Count) Then
                    Me.GetDataConnection_MDB.ExecuteNonQuery("COMMIT TRANSACTION", False)
                    mReturnValue = True
                Else
                    MsgBox("Beim Speichern der Mandantenzuordnung der Gruppe ist ein Fehler aufgetreten! Die Änderung wird nicht umgesetzt!", MsgBoxStyle.Exclamation, "Hinweis")
                    Me.GetDataConnection_MDB.ExecuteNonQuery("ROLLBACK TRANSACTION", False)
                    mReturnValue = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return mReturnValue
        End Function
        ''' <summary>
        ''' Loads two farm grids for a group: members into yDGV_GroupHasFarm and non-members into
        ''' yDGV_GroupHasFarm_NOT. A grid that is Nothing is skipped. Both use the current user's
        ''' Mandanten restriction, so GetCurrentUser must be set.
        ''' </summary>
        Friend Sub GetGroup_LoadGroupHasFarm_DGV_Data(ByRef yDGV_GroupHasFarm As DataGridView, ByRef yDGV_GroupHasFarm_NOT As DataGridView, ByVal yGroupId As String)
            Try
                If Not (yDGV_GroupHasFarm Is Nothing) Then
                    Dim yRowCount As Integer = 0
                    Dim yCb_nurAktiveMandanten As Boolean = True
                    ' The farm schema is built only for a grid that has no columns yet, so
                    ' repeated loads keep the existing columns. The active-only flag is always
                    ' True here.
                    If (yDGV_GroupHasFarm.Columns.Count = 0) Then
                        EVLAREL_Farm.functions.Load_DGV_FarmList_Schema(yDGV_GroupHasFarm, yCb_nurAktiveMandanten)
                    End If
                    EVLAREL_Farm.functions.Load_DGV_FarmList_GroupHasFarm(yDGV_GroupHasFarm, Me.GetDataConnection_MDB, Me.GetCurrentUser.GetMandantenEinschraenkung, yRowCount, yCb_nurAktiveMandanten, yGroupId)
                End If

                If Not (yDGV_GroupHasFarm_NOT Is Nothing) Then
                    Dim yRowCount_NOT As Integer = 0
                    Dim yCb_nurAktiveMandanten_NOT As Boolean = True
                    If (yDGV_GroupHasFarm_NOT.Columns.Count = 0) Then
                        EVLAREL_Farm.functions.Load_DGV_FarmList_Schema(yDGV_GroupHasFarm_NOT, yCb_nurAktiveMandanten_NOT)
                    End If
                    EVLAREL_Farm.functions.Load_DGV_FarmList_GroupHasFarm_NOT(yDGV_GroupHasFarm_NOT, Me.GetDataConnection_MDB, Me.GetCurrentUser.GetMandantenEinschraenkung, yRowCount_NOT, yCb_nurAktiveMandanten_NOT, yGroupId)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Builds the list for a filter selection. Element 0 is the no-filter entry, followed by
        ''' one entry per key figure marked as a filter criterion: first from the standard list,
        ''' then from each special list in key order. Entries read [key] (valuation standard) name,
        ''' so key K1, standard S and name N give [K1] (S) N. A figure stored in several lists
        ''' appears once per list.
        ''' </summary>
        Friend Function GetKeyFigureFilter_ListeKFKeys() As String()
            Dim mReturnValue(0) As String
            mReturnValue(0) = "keinen Filter anwenden!"
            Try
                For Each xKey As String In Me.GetKeyFigures.Keys
                    Dim xKeyFigure As keyfigure = Me.GetKeyFigures.Item(xKey)
                    If (xKeyFigure.GetFilterKriterium_ist = True) Then
                        Array.Resize(mReturnValue, mReturnValue.Length + 1)
                        mReturnValue.SetValue("[" & xKeyFigure.GetKey & "] (" & xKeyFigure.GetBewertungsansatz_Key & ") " & xKeyFigure.GetName, mReturnValue.Length - 1)
                    End If
                Next
                For Each xSubKey As String In Me.GetKeyFigures_SpezialBewertungen.Keys
                    For Each xKey As String In Me.GetKeyFigures_SpezialBewertungen(xSubKey).Keys
                        Dim xKeyFigure As keyfigure = Me.GetKeyFigures_SpezialBewertungen(xSubKey).Item(xKey)
                        If (xKeyFigure.GetFilterKriterium_ist = True) Then
                            Array.Resize(mReturnValue, mReturnValue.Length + 1)
                            mReturnValue.SetValue("[" & xKeyFigure.GetKey & "] (" & xKeyFigure.GetBewertungsansatz_Key & ") " & xKeyFigure.GetName, mReturnValue.Length - 1)
                        End If
                    Next
                Next
                If (mReturnValue.Length = 0) Then
                    mReturnValue.SetValue("kein Filterkriterium verfügbar!", 0)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Replaces the combo box items with the list from GetKeyFigureFilter_ListeKFKeys,
        ''' placeholder first. A box that is Nothing is ignored.
        ''' </summary>
        Friend Sub GetKeyFigureFilter_List_KeyFigure_LoadComboBox(ByRef yComboBox As ComboBox)
            Try
                If Not (yComboBox Is Nothing) Then
                    With yComboBox
                        .Items.Clear()
                        For Each x As String In Me.GetKeyFigureFilter_ListeKFKeys
                            .Items.Add(x)
                        Next
                    End With
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Fills the box with the operator keys of a new keyfigureFilterOperatoren, in the order of
        ''' its sorted list.
        ''' </summary>
        Friend Sub GetKeyFigureFilter_List_Operator_LoadComboBox(ByRef yComboBox As ComboBox)
            Try
                If Not (yComboBox Is Nothing) Then
                    With yComboBox
                        .Items.Clear()
                        Dim xOperatorList As New keyfigureFilterOperatoren
                        For Each xString As String In xOperatorList.GetSL_Operatoren.Keys
                            .Items.Add(xString)
                        Next
                    End With
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' The standard valuation is always the first entry. The special list also holds the
        ''' standard key, since the constructor adds it there, so that key is skipped to avoid a
        ''' second entry. Every key other than LANNETOR and BriteLor shows a message and adds nothing.
        ''' </summary>
        Friend Function GetKeyFigureBewertungStandards_ListeKeys() As String()
            Dim mReturnValue(0) As String
            mReturnValue(0) = Bewertungsansatz.Bewertungsansatz_Standard.vKey & " (" & Bewertungsansatz.Bewertungsansatz_Standard.vName & ")"
            Try
                ' Iterates in the sorted order of the special list keys, so entries after the
                ' standard follow that order rather than the order of the Case branches.
                For Each xKey As String In Me.GetKeyFigures_SpezialBewertungen.Keys
                    Select Case xKey
                        Case Bewertungsansatz.Bewertungsansatz_Standard.vKey
                            'Nochmals als Standardbewertung anlegen: NOT NEEDED
                        Case Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey
                            Array.Resize(mReturnValue, mReturnValue.Length + 1)
                            mReturnValue.SetValue(Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey & " (" & Bewertungsansatz.Bewertungsansatz_LANNETOR.vName & ")", mReturnValue.Length - 1)
                        Case Bewertungsansatz.Bewertungsansatz_BriteLor.vKey
                            Array.Resize(mReturnValue, mReturnValue.Length + 1)
                            mReturnValue.SetValue(Bewertungsansatz.Bewertungsansatz_BriteLor.vKey & " (" & Bewertungsansatz.Bewertungsansatz_BriteLor.vName & ")", mReturnValue.Length - 1)
                        ' Add_KeyFigure can create lists for further standards. Each such key
                        ' triggers this message on every call.
                        Case Else
                            MsgBox("Unbekannter BewrtungsAnsatz-Schlüssel!", MsgBoxStyle.Exclamation, "Hinweis")
                    End Select
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Loads the valuation standards unchecked. CheckOnClick is off, so checking is left to
        ''' code such as the SetCheckboxes method. The item that starts with the standard key is
        ''' selected; if several do, the last one wins.
        ''' </summary>
        Friend Sub GetKeyFigureBewertungStandards_ListeKeys_CheckedListBox_Load(ByRef yCLB As CheckedListBox)
            Try
                With yCLB
                    .CheckOnClick = False
                    .Enabled = True
                    .SelectionMode = SelectionMode.One
                    .Items.Clear()
                    Dim xItem As String
                    Dim xIdx As Integer
                    For Each xItem In Me.GetKeyFigureBewertungStandards_ListeKeys
                        xIdx = .Items.Add(xItem, False)
                        ' Item texts start with their standard key followed by a space and the
                        ' name, so StartsWith picks the standard entry.
                        If (xItem.StartsWith(Bewertungsansatz.Bewertungsansatz_Standard.vKey)) Then
                            .SelectedItem = .Items.Item(xIdx)
                        End If
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Combo box version of the same list, selecting the standard entry in the same way.
        ''' </summary>
        Friend Sub GetKeyFigureBewertungStandards_ListeKeys_ComboBox_Load(ByRef yCB As ComboBox)
            Try
                With yCB
                    .Items.Clear()
                    Dim xItem As String
                    Dim xIdx As Integer
                    For Each xItem In Me.GetKeyFigureBewertungStandards_ListeKeys
                        xIdx = .Items.Add(xItem)
                        If (xItem.StartsWith(Bewertungsansatz.Bewertungsansatz_Standard.vKey)) Then
                            .SelectedItem = .Items.Item(xIdx)
                        End If
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Unchecks all items, then checks one item for each list that holds yKeyFigureKey: the
        ''' standard item when the main list has the figure, and the matching item for each special
        ''' list that has it. FindString matches a case-insensitive prefix and returns the first
        ''' match, so the first item whose text begins with that list key is checked.
        ''' </summary>
        Friend Sub GetKeyFigureBewertungStandards_ListeKeys_CheckedListBox_SetCheckboxes(ByVal yKeyFigureKey As String, ByRef yCLB As CheckedListBox)
            Try
                For i As Integer = 0 To yCLB.Items.Count - 1 Step 1
                    yCLB.SetItemChecked(i, False)
                Next
                If (Me.GetKeyFigures.ContainsKey(yKeyFigureKey) = True) Then
                    Dim xIdx As Integer = yCLB.FindString(Bewertungsansatz.Bewertungsansatz_Standard.vKey)
                    If Not (xIdx = ListBox.NoMatches) Then
                        yCLB.SetItemChecked(xIdx, True)
                    End If
                End If
                ' The special lists include one under the standard key, so a figure stored there
                ' also checks the standard item.
                For Each xKey As String In Me.GetKeyFigures_SpezialBewertungen.Keys
                    If (Me.GetKeyFigures_SpezialBewertungen(xKey).ContainsKey(yKeyFigureKey) = True) Then
                        Dim xIdx As Integer = yCLB.FindString(xKey)
                        If Not (xIdx = ListBox.NoMatches) Then
                            yCLB.SetItemChecked(xIdx, True)
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Same construction as the filter list, with the no-cost-unit entry first and then only
        ''' figures marked as cost units.
        ''' </summary>
        Friend Function GetKeyFigureKostentraeger_ListeKeys() As String()
            Dim mReturnValue(0) As String
            mReturnValue(0) = "keinen Kostenträger verwenden!"
            Try
                For Each xKey As String In Me.GetKeyFigures.Keys
                    Dim xKeyFigure As keyfigure = Me.GetKeyFigures.Item(xKey)
                    If (xKeyFigure.GetKostentraeger_ist = True) Then
                        Array.Resize(mReturnValue, mReturnValue.Length + 1)
                        mReturnValue.SetValue("[" & xKeyFigure.GetKey & "] (" & xKeyFigure.GetBewertungsansatz_Key & ") " & xKeyFigure.GetName, mReturnValue.Length - 1)
                    End If
                Next
                For Each xSubKey As String In Me.GetKeyFigures_SpezialBewertungen.Keys
                    For Each xKey As String In Me.GetKeyFigures_SpezialBewertungen(xSubKey).Keys
                        Dim xKeyFigure As keyfigure = Me.GetKeyFigures_SpezialBewertungen(xSubKey).Item(xKey)
                        If (xKeyFigure.GetKostentraeger_ist = True) Then
                            Array.Resize(mReturnValue, mReturnValue.Length + 1)
                            mReturnValue.SetValue("[" & xKeyFigure.GetKey & "] (" & xKeyFigure.GetBewertungsansatz_Key & ") " & xKeyFigure.GetName, mReturnValue.Length - 1)
                        End If
                    Next
                Next
                If (mReturnValue.Length = 0) Then
                    mReturnValue.SetValue("kein Kostenträger verfügbar!", 0)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Clears the items before setting the options and adds every entry unchecked, placeholder
        ''' first.
        ''' </summary>
        Friend Sub GetKeyFigureKostentraeger_ListeKeys_CheckedListBox_Load(ByRef yCLB As CheckedListBox)
            Try
                With yCLB
                    .Items.Clear()
                    .CheckOnClick = False
                    .Enabled = True
                    .SelectionMode = SelectionMode.One
                    Dim xItem As String
                    For Each xItem In Me.GetKeyFigureKostentraeger_ListeKeys
                        .Items.Add(xItem, False)
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Clears the selection and unchecks every item.
        ''' </summary>
        Friend Sub GetKeyFigureKostentraeger_ListeKeys_CheckedListBox_SetCheckboxes(ByVal yKeyFigureKey As String, ByRef yCLB As CheckedListBox)
            Try
                yCLB.ClearSelected()
                For i As Integer = 0 To yCLB.Items.Count - 1 Step 1
                    yCLB.SetItemChecked(i, False)
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Finds a key figure for a valuation standard. An empty standard or the standard key reads
        ''' the main list directly. Another standard reads its special list, and when that list or
        ''' the key is missing the main list is used instead. Returns Nothing when the key is in
        ''' neither. Example: K stored in the BriteLor list is returned from there, while K stored
        ''' only in the main list comes from the main list even when BriteLor is requested.
        ''' </summary>
        Friend Function GetKeyFigure(ByVal yKeyFigureKey As String, ByVal yBewertungsStandard As String) As keyfigure
            Dim mReturnValue As keyfigure = Nothing
            Try
                Dim xKeyFigure As keyfigure = Nothing
                ' Or evaluates both sides. A Nothing standard throws on Length and ends in the
                ' Catch, which returns Nothing.
                If ((yBewertungsStandard.Length = 0) Or (yBewertungsStandard = Bewertungsansatz.Bewertungsansatz_Standard.vKey)) Then
                    'Return Key for Standardbewertungsansatz
                Else
                    'Return Key for SpezialBewertungsansatz
                    If (Me.GetKeyFigures_SpezialBewertungen.ContainsKey(yBewertungsStandard) = True) Then
                        If (Me.GetKeyFigures_SpezialBewertungen(yBewertungsStandard).ContainsKey(yKeyFigureKey) = True) Then
                            xKeyFigure = Me.GetKeyFigures_SpezialBewertungen(yBewertungsStandard).Item(yKeyFigureKey)
                        End If
                    End If
                End If

                If (xKeyFigure IsNot Nothing) Then
                    'KeyFigure from SpezialBewertungsansatz
                    mReturnValue = xKeyFigure
                    Return xKeyFigure
                Else
                    'KeyFigure from Standardbewertungsansatz
                    If (Me.GetKeyFigures.ContainsKey(yKeyFigureKey) = False) Then
                        mReturnValue = Nothing
                        Return Nothing
                    Else
                        ' The main list is the last resort, so a missing special entry is not
                        ' reported.
                        mReturnValue = Me.GetKeyFigures.Item(yKeyFigureKey)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Stores a definition under its Key. With yOverrideOldEntry True an existing entry is
        ''' replaced; with False an existing entry stays and the argument is ignored.
        ''' </summary>
        Friend Sub Add_DataTableDefinition(ByRef yDataTableDefinition As DataTableDefinition, Optional ByVal yOverrideOldEntry As Boolean = True)
            Try
                If (yOverrideOldEntry = True) And (xSL_DataTableDefinition.ContainsKey(yDataTableDefinition.Key) = True) Then
                    xSL_DataTableDefinition.Remove(yDataTableDefinition.Key)
                End If
                If (xSL_DataTableDefinition.ContainsKey(yDataTableDefinition.Key) = False) Then
                    xSL_DataTableDefinition.Add(yDataTableDefinition.Key, yDataTableDefinition)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Creates a definition from key and source flag and stores it under the same override
        ''' rule.
        ''' </summary>
        Friend Function Add_DataTableDefinition(ByVal yKey As String, ByVal ySrcIsDGV As Boolean, Optional ByVal yOverrideOldEntry As Boolean = True) As DataTableDefinition
            Dim mReturnValue As DataTableDefinition = Nothing
            Try
                Dim xDTD As New DataTableDefinition(yKey, ySrcIsDGV)
                If (yOverrideOldEntry = True) And (xSL_DataTableDefinition.ContainsKey(yKey) = True) Then
                    xSL_DataTableDefinition.Remove(yKey)
                End If
                If (xSL_DataTableDefinition.ContainsKey(yKey) = False) Then
                    xSL_DataTableDefinition.Add(yKey, xDTD)
                End If
                ' The new object is returned even when an existing entry was kept, so in that case
                ' it is not the object held in the list.
                mReturnValue = xDTD
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Adds a key figure to the list of its valuation standard. An empty standard or the
        ''' standard key uses the main list, not the Standard entry of the special lists. Any other
        ''' standard gets its special list created on first use and is written into the figure
        ''' through SetKeyBewertungsStandard. The override rule matches Add_DataTableDefinition, and
        ''' the argument is returned even when an existing figure was kept.
        ''' </summary>
        Friend Function Add_KeyFigure(ByVal yKeyFigure As keyfigure, Optional ByVal yOverrideOldEntry As Boolean = True, Optional ByVal yBewertungsStandard As String = "") As keyfigure
            Dim mReturnValue As keyfigure = Nothing
            Try
                Dim xKeyList As SortedList(Of String, keyfigure) = Me.GetKeyFigures
                If Not ((yBewertungsStandard.Length = 0) Or (yBewertungsStandard = Bewertungsansatz.Bewertungsansatz_Standard.vKey)) Then
                    If (Me.GetKeyFigures_SpezialBewertungen.ContainsKey(yBewertungsStandard) = False) Then
                        Me.GetKeyFigures_SpezialBewertungen.Add(yBewertungsStandard, New SortedList(Of String, keyfigure))
                    End If
                    xKeyList = Me.GetKeyFigures_SpezialBewertungen.Item(yBewertungsStandard)
                    If (xKeyList IsNot Nothing) Then
                        yKeyFigure.SetKeyBewertungsStandard = yBewertungsStandard
                    Else
                        xKeyList = Me.GetKeyFigures
                        yOverrideOldEntry = False
                        MsgBox("Die Kennzahl '" & yKeyFigure.GetKey & "' konnte nicht der Liste mit Bewertungsstandard '" & yBewertungsStandard & "' angefügt werden! Soweit noch nicht vorhanden, wird sie der Standardliste angefügt.", MsgBoxStyle.Information, "Hinweis")
                    End If
                End If
                ' Replacement removes by the figure's own key within the chosen list only, so a
                ' figure with the same key in another valuation list is untouched.
                If (yOverrideOldEntry = True) And (xKeyList.ContainsKey(yKeyFigure.GetKey) = True) Then
                    xKeyList.Remove(yKeyFigure.GetKey)
                End If
                If (xKeyList.ContainsKey(yKeyFigure.GetKey) = False) Then
                    xKeyList.Add(yKeyFigure.GetKey, yKeyFigure)
                End If
                mReturnValue = yKeyFigure
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Builds a keyfigure with a valuation adapter for the given standard and stores it through
        ''' the other overload. An empty standard is first replaced by the standard key, so the
        ''' adapter receives that key and the figure lands in the main list.
        ''' </summary>
        Friend Function Add_KeyFigure(ByVal yKey As String, ByVal yName As String, ByVal yUnit As String, ByVal yDataTypeName As String, ByVal yDefinition As String, Optional ByVal yOverrideOldEntry As Boolean = True, Optional ByVal yBewertungsStandard As String = "") As keyfigure
            Dim mReturnValue As keyfigure = Nothing
            Try
                If (yBewertungsStandard.Length = 0) Then
                    yBewertungsStandard = Bewertungsansatz.Bewertungsansatz_Standard.vKey
                End If
                Dim xKeyFigure As New keyfigure(yKey, yName, yUnit, yDataTypeName, yDefinition, New keyfigureAdapterBewertung(yBewertungsStandard))
                mReturnValue = Me.Add_KeyFigure(xKeyFigure, yOverrideOldEntry, yBewertungsStandard)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Shorthand without a cost unit. It passes an empty cost unit key, so no division takes
        ''' place, and the unit text output is discarded.
        ''' </summary>
        Friend Function GetKeyFigureValue(ByVal yKeyFigureKey As String, ByRef yCalcDetails As keyfigure_CalculationDetails, ByRef yCalcConstraints As keyfigureConstraintList, Optional ByRef yRechenZeit_ms As Double = 0) As Object
            Dim mReturnValue As Object = Nothing
            Try
                mReturnValue = GetKeyFigureValue(yKeyFigureKey, yCalcDetails, yCalcConstraints, String.Empty, String.Empty, yRechenZeit_ms)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function
        ''' <summary>
        ''' Computes a key figure's value under the given constraints and can divide it by a cost
        ''' unit figure. The figure is looked up with the valuation standard from yCalcDetails.
        ''' yEinheitText receives the unit and yRechenZeit_ms the time of the main calculation.
        ''' Returns Nothing when the figure is unknown or an exception occurs.
        ''' </summary>
        Friend Function GetKeyFigureValue(ByVal yKeyFigureKey As String, ByRef yCalcDetails As keyfigure_CalculationDetails, ByRef yCalcConstraints As keyfigureConstraintList, ByVal yCostUnitKeyFigureKey As String, ByRef yEinheitText As String, Optional ByRef yRechenZeit_ms As Double = 0) As Object
            Dim mReturnValue As Object = Nothing

            Try
                Dim yKeyFigure As keyfigure = Me.GetKeyFigure(yKeyFigureKey, yCalcDetails.GetBewertungsAnsatzKey)
                Dim xResult As Object = Nothing
                If (yKeyFigure Is Nothing) Then
                    mReturnValue = Nothing
                    Return mReturnValue
                Else
                    Dim xStartTime As Date = Date.Now
                    yEinheitText = yKeyFigure.GetUnit
                    ' The documentation messages are cleared at the start of each query, so after
                    ' the call they describe only this query, including any cost unit step.
                    yKeyFigure.GetAdapterDocumentation.ClearMessages()
                    yKeyFigure.GetAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] ## Wertabfrage gestartet.." & vbNewLine))
                    xResult = yKeyFigure.GetValue(yCalcDetails, yCalcConstraints, Me, yKeyFigure.GetAdapterDocumentation)
                    Dim xEndTime As Date = Date.Now
                    Dim xDeltaTime As TimeSpan = xEndTime - xStartTime
                    Dim xResultIsDummy As String = String.Empty
                    If (xResult IsNot Nothing) Then
                        xResultIsDummy = xResult.ToString
                    End If
                    yKeyFigure.GetAdapterDocumentation.Add_Message(New keyfigureMessage_Hinweis("[" & yKeyFigureKey & "] ## Wertabfrage beendet.. ..Ermittelter Wert: " & xResultIsDummy & "  (Rechenzeit: " & xDeltaTime.TotalMilliseconds & " ms)" & vbNewLine))
                    ' Set before the cost unit step, so the time of that step is not included.
                    yRechenZeit_ms = xDeltaTime.TotalMilliseconds

                    ' yCostUnitKeyFigureKey must not be Nothing, as its Length is read here.
                    If (yCostUnitKeyFigureKey.Length > 0) Then
                        Dim yCostUnit_KeyFigure As keyfigure = Me.GetKeyFigure(yCostUnitKeyFigureKey, yCalcDetails.GetBewertungsAnsatzKey)
                        If (yCostUnit_KeyFigure Is Nothing) Then
                            yKeyFigure.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] ## Verrechnung mit Kostenträger '" & yCostUnitKeyFigureKey & "'..fehlgeschlagen, da der Kostenträger nicht in der Kenngrößenliste gefunden werdne konnte.." & vbNewLine))
                        Else
                            ' The cost unit is computed with the same details and constraints, and
                            ' it logs into the main figure's documentation rather than its own.
                            Dim xResultCostUnit As Object = yCostUnit_KeyFigure.GetValue(yCalcDetails, yCalcConstraints, Me, yKeyFigure.GetAdapterDocumentation)
                            ' A cost unit value of Nothing keeps the absolute value as the result
                            ' and records an error message.
                            If (xResultCostUnit Is Nothing) Then
                                yKeyFigure.Add_Message(New keyfigureMessage_Error("[" & yKeyFigureKey & "] ## Verrechnung mit Kostenträger '" & yCostUnitKeyFigureKey & "'..fehlgeschlagen, da bei der Wertermittlung des Kostenträgers ein Fehler auftrat. Konsequenz: der absolute Wert wird zurückgegeben.." & vbNewLine))
                            Else
                                Dim xProduktionsleistung As Double = 0
                                Dim xKostenProduktionsleistung As Double = 0
                                Dim yMessage As String = "[" & yKeyFigureKey & "] ## Verrechnung mit Kostenträger '" & yCostUnitKeyFigureKey & "'"

                                ' Both values must parse as Double; the result is then value times
                                ' factor divided by cost value. Example: 1200 with unit EUR over a
                                ' cost unit of 400 kg with factor 1 gives 3 in EUR / kg. With
                                ' factor 1000 and adapter unit text T it gives 3000 in T / kg.
                                ' Double division does not throw, so a cost value of 0 yields
                                ' infinity, or NaN when the value is 0 as well.
                                If (Double.TryParse(xResult.ToString, xProduktionsleistung) = True) And (Double.TryParse(xResultCostUnit.ToString, xKostenProduktionsleistung) = True) Then
                                    Dim xFaktor As Double = 1  'Faktor für die Werterentarttung steht in den Bewertunssätzen des Kostenträgers. Kg in tkg dazwischen umzurechnen erfolgt derzeit nicht.
                                    Dim xEinheitText As String = yKeyFigure.GetUnit 'Einheit für die Werterentartung steht in den Bewertunssätzen des Kostenträgers. Kg in tkg dazwischen umzurechnen erfolgt derzeit nicht.
                                    ' Without a valuation adapter on the cost unit, the factor
                                    ' stays 1 and the main figure's unit is used.
                                    If (yCostUnit_KeyFigure.GetAdapterBewertung Is Nothing = False) Then
                                        xFaktor = yCostUnit_KeyFigure.GetAdapterBewertung.GetKostentraeger_EUR_WerteFaktor
                                        xEinheitText = yCostUnit_KeyFigure.GetAdapterBewertung.GetKostentraeger_EUR_EinheitenText
                                    End If
                                    xResult = xProduktionsleistung * xFaktor / xKostenProduktionsleistung
                                    ' The adapter's unit text replaces the main unit only when the
                                    ' factor is not 1 and the main unit is € or EUR. Otherwise the
                                    ' text is main unit / cost unit unit.
                                    If (xFaktor <> 1) And ((yKeyFigure.GetUnit = "€") Or (yKeyFigure.GetUnit = "EUR")) Then
                                        yEinheitText = xEinheitText & " / " & yCostUnit_KeyFigure.GetUnit
                                    Else
                                        yEinheitText = yKeyFigure.GetUnit & " / " & yCostUnit_KeyFigure.GetUnit
                                    End If
                                    Dim xDummy As String = "-"
                                    If (xResult Is Nothing = False) Then
                                        xDummy = xResult.ToString
                                    End If
                                    yMessage += "..erfolgreich! Neuer Wert: " & xDummy & " " & yEinheitText & "  (" & xProduktionsleistung.ToString & " " & yKeyFigure.GetUnit & " / " & xKostenProduktionsleistung.ToString & " " & yCostUnit_KeyFigure.GetUnit & ")."
                                    If (xFaktor <> 1) Then
                                        yMessage += vbNewLine & "Hinweis: Ergebnisumrechnung mit Faktor " & xFaktor.ToString & " (" & yKeyFigure.GetUnit & " => " & xEinheitText & ")"
                                    End If
                                    yKeyFigure.Add_Message(New keyfigureMessage_Hinweis(yMessage & vbNewLine))
                                Else
                                    ' If either value is not numeric, the absolute value is kept
                                    ' and the same text is logged both as a note and as an error.
                                    Dim xDummy As String = "-"
                                    If (xResult Is Nothing = False) Then
                                        xDummy = xResult.ToString
                                    End If
                                    yMessage += "..fehlgeschlagen, da der Wert des Kostenträgers nicht ermittelt werden konnte! Der absolute Wert wird zurückgegeben: " & xDummy
                                    yKeyFigure.Add_Message(New keyfigureMessage_Hinweis(yMessage & vbNewLine))
                                    yKeyFigure.Add_Message(New keyfigureMessage_Error(yMessage & vbNewLine))
                                End If
                            End If
                        End If
                    End If
                    mReturnValue = xResult
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
            Return mReturnValue
        End Function

        ''' <summary>
        ''' Empties the rows of each DataSet table whose name has a definition of type
        ''' Bewegungsdaten. Tables without a definition, or with another type, keep their rows, and
        ''' DataTable.Clear leaves columns and constraints in place.
        ''' </summary>
        Friend Sub Clear_Bewegungsdaten()
            Try
                For Each xDT As DataTable In Me.GetDataSet.Tables
                    If Me.GetDataTableDefinition.ContainsKey(xDT.TableName) Then
                        If Me.GetDataTableDefinition.Item(xDT.TableName).DataTableDefinitionType = DataTableDefinitionTypes.Bewegungsdaten Then
                            xDT.Clear()
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
        ''' <summary>
        ''' Asks every table definition, in key order, to set its default import column keys.
        ''' </summary>
        Friend Sub Set_FileImportObject_DefaultImportColumnKeys_by_DTD()
            Try
                If Not Me.GetDataTableDefinition Is Nothing Then
                    For Each xDTD As DataTableDefinition In Me.GetDataTableDefinition.Values
                        xDTD.Set_FileImportObject_DefaultImportColumnKeys_by_DTD()
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub


        ''' <summary>
        ''' Builds a new parameter collection on each read. The farm key is added under fkfarm with
        ''' placeholder ###fkfarm### only when a farm key is set. The year is added under bezugsjahr
        ''' with ###bezugsjahr### only when it is neither -1, the no-farm value, nor
        ''' Integer.MinValue. Without a current farm the collection comes back empty.
        ''' </summary>
        Friend ReadOnly Property GetCurrentSqlParamCollection() As SqlParamColl
            Get
                Dim xCol As New SqlParamColl
                Try
                    If (Me.GetCurrentFarmKey.Length > 0) Then
                        xCol.Add("fkfarm", New SqlParameter("###fkfarm###", Me.GetCurrentFarmKey))
                    End If
                    If (Me.GetCurrentBezugsjahr <> -1) And (Me.GetCurrentBezugsjahr <> Integer.MinValue) Then
                        xCol.Add("bezugsjahr", New SqlParameter("###bezugsjahr###", Me.GetCurrentBezugsjahr.ToString))
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                End Try
                Return xCol
            End Get
        End Property

        ''' <summary>
        ''' Stores the versions and names given by the subclass, empties the three lists and creates
        ''' the DataSet. Because the Standard entry is added to the special lists,
        ''' GetKeyFigureBewertungStandards_ListeKeys meets that key and skips it. A failure is shown
        ''' as a message and leaves the remaining steps undone.
        ''' </summary>
        Public Sub New(ByVal vKey As String, ByVal yVersion_Module As Date, ByVal yVersion_Application As Date, ByVal yVersion_DataModel As Date, ByVal yVersion_KeyFigures As Date, ByVal yEndDateOfTestVersion As Date, ByVal yIs_CD_ROM_VERSION As Boolean, ByVal yApplicationName_Label As String, ByVal yApplicationName_Title As String, ByVal yApplication_DataSetKey As String)
            Try
                Me.xKey = vKey
                Me.xVersion = yVersion_Module
                Me.xVersion_Application = yVersion_Application
                Me.xVersion_DataModel = yVersion_DataModel
                Me.xVersion_KeyFigure = yVersion_KeyFigures
                Me.xEndDateOfTestVersion = yEndDateOfTestVersion
                Me.xIs_CD_ROM_VERSION = yIs_CD_ROM_VERSION
                Me.xApplicationName_Label = yApplicationName_Label
                Me.xApplicationName_Title = yApplicationName_Title
                Me.xApplication_DataSetKey = yApplication_DataSetKey

                Me.xSL_DataTableDefinition.Clear()
                Me.xSL_KeyFigure.Clear()
                Me.xSL_KeyFigure_Spezialbewertungen.Clear()

                ' The DataSet takes its name from vKey; no tables are added here.
                Me.xDataSet = New DataSet(vKey)

                ' The keys are added in the order Standard, BriteLor, LANNETOR, but the SortedList
                ' keeps them sorted by key text.
                Me.GetKeyFigures_SpezialBewertungen.Add(Bewertungsansatz.Bewertungsansatz_Standard.vKey, New SortedList(Of String, keyfigure))
                Me.GetKeyFigures_SpezialBewertungen.Add(Bewertungsansatz.Bewertungsansatz_BriteLor.vKey, New SortedList(Of String, keyfigure))
                Me.GetKeyFigures_SpezialBewertungen.Add(Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey, New SortedList(Of String, keyfigure))

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

    End Class
End Namespace
