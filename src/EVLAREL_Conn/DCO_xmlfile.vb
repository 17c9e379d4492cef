' Implements the connection variant that keeps the whole data set in a single XML file instead of
' a database. Loading reads the file set in PathAndFileName into a DataSet, optionally through AES
' or DES decryption. Saving writes a sibling .tmp file first and then moves it over the target,
' which is either the given path or one chosen in a save dialog. Connect, DisConnect and the
' data-model members have empty bodies, and the type reports itself as not a SQL database.
Imports System.IO
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports TorveTro.EVLAREL_Data
Imports TorveTro.EVLAREL_Security

Namespace EVLAREL_Conn
    Friend Class DCO_xmlfile
        Inherits DCO

        ''' <summary>
        ''' Display name returned by Name_de.
        ''' </summary>
        Friend Shared xName_de As String = "XML-File"
        Private Shared vIsSqlDataBase As Boolean = False

        Friend Overrides Sub Connect()

        End Sub
        Friend Overrides Sub DisConnect()

        End Sub
        ''' <summary>
        ''' Always loads without decryption and ignores any inline schema, so data is read into the
        ''' tables already defined in myDS_Data.
        ''' </summary>
        Friend Overrides Sub LoadFarm(ByRef myDS_Data As DataSet)
            Try
                Load_XML_File(myDS_Data, xPathAndFileName, "FileEncoding_No", XmlReadMode.IgnoreSchema)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Sub

        ''' <summary>
        ''' An empty path only shows a notice and leaves the DataSet unchanged, and errors are shown
        ''' to the user instead of being thrown. The encryption string selects the reader, and any
        ''' unrecognised value falls back to plain ReadXml.
        ''' </summary>
        Friend Sub Load_XML_File(ByRef yDS_Data As DataSet, ByVal yPathAndFileName As String, ByVal yFileEncryption As String, ByVal yXmlReadMode As XmlReadMode)
            Try
                If yPathAndFileName.Length = 0 Then
                    MsgBox("Für das Laden eines Mandanten ist die Angabe eines Dateinamens notwendig. Dieser wurde bisher noch nicht angegeben.", _
                        MsgBoxStyle.Information, "Hinweis")
                Else
                    Select Case yFileEncryption
                        Case "FileEndocing_AES"
                            Encryption.Decrypt_AES_XMLFile(yPathAndFileName, yDS_Data, yXmlReadMode, False)
                        Case "FileEncoding_DES"
                            Encryption.Decrypt_DES_XMLFile(yPathAndFileName, yDS_Data, yXmlReadMode, False)
                        Case "FileEncoding_No"
                            yDS_Data.ReadXml(yPathAndFileName, yXmlReadMode)
                        Case Else
                            yDS_Data.ReadXml(yPathAndFileName, yXmlReadMode)
                    End Select

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        Friend Overrides ReadOnly Property Name_de() As String
            Get
                Return xName_de
            End Get
        End Property


        Friend Property PathAndFileName() As String
            Get
                Return xPathAndFileName
            End Get
            Set(ByVal value As String)
                xPathAndFileName = value
            End Set
        End Property
        ''' <summary>
        ''' Starts empty, so LoadFarm and the one-argument SaveFarm show the missing-file notice
        ''' until a path is set.
        ''' </summary>
        Private xPathAndFileName As String = String.Empty


        Friend Overrides ReadOnly Property GetIsSQLDataBase() As Boolean
            Get
                Return vIsSqlDataBase
            End Get
        End Property

        ''' <summary>
        ''' Returns the path written, or an empty string when no path is set or saving failed.
        ''' </summary>
        Friend Overrides Function SaveFarm(ByRef myDS_Data As System.Data.DataSet) As String
            SaveFarm = String.Empty
            Try
                SaveFarm = SaveFarm(myDS_Data, xPathAndFileName, "FileEncoding_No")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Function

        ''' <summary>
        ''' Writes to the target name plus .tmp and swaps that file in afterwards, so an existing
        ''' file is replaced only after the new content is fully written. Unknown encoding names
        ''' fall back to plain XML.
        ''' </summary>
        Friend Overloads Function SaveFarm(ByRef yDS_Data As System.Data.DataSet, _
            ByVal yPathAndFileName As String, ByVal yFileEncoding As String) As String
            SaveFarm = String.Empty
            Try
                If yPathAndFileName.Length = 0 Then
                    MsgBox("Für das Speichern ist die Angabe eines Dateinamens notwendig. Dieser wurde bisher noch nicht angegeben.", MsgBoxStyle.Information, "Hinweis")
                Else
                    Dim yTempFileName As String = yPathAndFileName & ".tmp"

                    Select Case yFileEncoding
                        Case "FileEncoding_No"
                            yDS_Data.WriteXml(yTempFileName)
                        Case "FileEndocing_AES"
                            Encryption.Encrypt_AES_XMLFile(yTempFileName, yDS_Data, "YOUR_ENCRYPTION_KEY", False)
                        Case "FileEncoding_DES"
                            Encryption.Encrypt_DES_XMLFile(yTempFileName, yDS_Data, "YOUR_ENCRYPTION_KEY", False)
                        Case Else
                            yDS_Data.WriteXml(yTempFileName)
                    End Select
                    ReplaceWithTempFile(yTempFileName, yPathAndFileName)

                    SaveFarm = yPathAndFileName
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Function

        ''' <summary>
        ''' Saves to yPath\yFileName when both are given; if either is empty, the user picks the
        ''' file in a dialog that suggests yFileName_Proposal. Returns the final path, or an empty
        ''' string on cancel, a declined overwrite or an error.
        ''' </summary>
        Friend Overloads Function SaveFarm(ByRef yDS_Data As System.Data.DataSet, _
            ByVal yPath As String, ByVal yFileName As String, ByVal yFileName_Proposal As String, _
            ByVal yFileEncoding As String) As String
            SaveFarm = String.Empty
            Try
                'die data-ds-Tabelle in XML-Datei speichern
                Dim xPathAndFileName As String = yPath & "\" & yFileName
                'Datei dateisystemseitig prüfen, ob sie bereits existiert
                If yPath.Length <= 0 Or yFileName.Length <= 0 Then
                    'kein Path und/oder Dateiname vorhanden -> muss Bediener erst auswählen
                    Using MySaveFileDialog As New SaveFileDialog
                    With MySaveFileDialog
                        .Title = "Daten in Datei speichern"
                        .AddExtension = True
                        .CheckPathExists = True
                        .CreatePrompt = True
                        .DefaultExt = "britelor"
                        .Filter = "BriteLor-Datendatei (*.britelor)|*.britelor"
                        .DereferenceLinks = False
                        If yPath.Length > 0 Then
                            .InitialDirectory = yPath & "\"
                        End If
                        If yFileName_Proposal.Length > 0 Then
                            .FileName = yFileName_Proposal
                        End If
                        .OverwritePrompt = True
                        .ShowHelp = False
                        .SupportMultiDottedExtensions = False
                        .ValidateNames = True
                    End With

                    If MySaveFileDialog.ShowDialog() = DialogResult.OK Then
                        xPathAndFileName = MySaveFileDialog.FileName
                        ' Forces the .britelor extension even when the user typed another one,
                        ' e.g. "farm.xml" becomes "farm.xml.britelor".
                        If xPathAndFileName.EndsWith(".britelor", StringComparison.OrdinalIgnoreCase) = False Then
                            xPathAndFileName &= ".britelor"
                            ' The dialog's own overwrite prompt checked only the name as typed, so
                            ' the extended name needs its own check; any answer but Yes leaves
                            ' without writing.
                            If My.Computer.FileSystem.FileExists(xPathAndFileName) AndAlso _
                                MsgBox("Die Datei " & xPathAndFileName & " ist bereits vorhanden. Soll sie ersetzt werden?", _
                                    MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Hinweis") <> MsgBoxResult.Yes Then Exit Function
                        End If
                    Else
                        Exit Function
                    End If
                    End Using
                End If

                ' Same temp-file swap as the other overload, so a failed write leaves an existing
                ' target untouched.
                Dim xTempFileName As String = xPathAndFileName & ".tmp"

                Select Case yFileEncoding
                    Case "FileEncoding_No"
                        yDS_Data.WriteXml(xTempFileName)
                    Case "FileEndocing_AES"
                        Encryption.Encrypt_AES_XMLFile(xTempFileName, yDS_Data, "YOUR_ENCRYPTION_KEY", False)
                    Case "FileEncoding_DES"
                        Encryption.Encrypt_DES_XMLFile(xTempFileName, yDS_Data, "YOUR_ENCRYPTION_KEY", False)
                    Case Else
                        yDS_Data.WriteXml(xTempFileName)
                End Select
                ReplaceWithTempFile(xTempFileName, xPathAndFileName)

                SaveFarm = xPathAndFileName
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

        End Function


        ''' <summary>
        ''' Deletes the target only when the temp file exists, so a failed write cannot remove the
        ''' old file. If the temp file is missing, File.Move throws, and the callers' handlers show
        ''' the message.
        ''' </summary>
        Private Shared Sub ReplaceWithTempFile(ByVal yTempFileName As String, ByVal yPathAndFileName As String)
            If My.Computer.FileSystem.FileExists(yPathAndFileName) AndAlso File.Exists(yTempFileName) Then
                My.Computer.FileSystem.DeleteFile(yPathAndFileName)
            End If
            File.Move(yTempFileName, yPathAndFileName)
        End Sub

        ''' <summary>
        ''' Empty body, so it returns False and leaves yResultMessage unchanged.
        ''' </summary>
        Friend Overrides Function DataModel_Check(ByVal yDataTableKey_SystemTable As String, ByVal yVersionString_Target As String, ByRef yResultMessage As String) As Boolean

        End Function

        ''' <summary>
        ''' Empty body, so it returns False without changing the schema or yResultMessage.
        ''' </summary>
        Friend Overrides Function DataModel_Update(ByRef mySortedList As SortedList(Of String, DataTableDefinition), ByRef yResultMessage As String, ByVal yCurrentUser As String) As Boolean

        End Function

        Public Sub New(ByVal yVersionDate_DataModel_Application As Date)
            MyBase.New(yVersionDate_DataModel_Application)

        End Sub
    End Class
End Namespace
