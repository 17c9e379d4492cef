Imports System.IO
Imports System.Windows.Forms
Imports System.Xml

''' <summary>
''' Shared helpers that write and read a key file. Named entries are turned into digit codes, and
''' checksum and fixed-text entries are derived from them. The single row is written as XML,
''' optionally encrypted. On load, the codes are turned back into text and checked. Every call
''' builds its own SortedList of KeyObject entries, so no state is kept between calls.
''' </summary>
Public Class TalviRio_keytool

#Region "::::::::::::::: Decryption Modul AES, DES, TripleDES ::::::::::::::::::::::::::::::::::::"

#Region "--> Encryption Modul - get Key File - Code aus HTML-Tabelle eingeben!"
    ''' <summary>
    ''' Es wird eine Schlüsseldatei im Verzeichnis myPath_Target bzw. in einem ausgewählten Verzeichnis erstellt.
    ''' Parameter FileEncoding: FileEncoding_DES, FileEndocing_AES, FileEncoding_No
    ''' </summary>
    ''' <param name="myPath_Target">Zielverzeichnis der Schlüsseldatei</param>
    ''' <param name="myPath_WorkingDirectory">Winform.Currentdirectory!</param>
    Friend Shared Function CreateKeyFile_DLGBJA(ByVal FileEncoding As String, ByRef myErrorMessage As String, ByVal myPath_Target As String, ByVal myPath_WorkingDirectory As String, ByRef k1 As String, ByRef k11 As String, ByRef k12 As String, ByRef k15 As String, ByRef k19 As String, ByRef k20 As String, ByRef k21 As String, ByRef k22 As String) As String

        ' Builds the key file from the eight plain values and returns its full path. The result is
        ' empty when an exception is caught here or when no folder is chosen. Order matters: plain
        ' values are encoded first, then fixed-text entries, then checksums, because each checksum
        ' is computed from the code of an entry that was encoded earlier.
        CreateKeyFile_DLGBJA = String.Empty

        Try
            ' The data set name becomes the XML root element, and the encrypting writers look that
            ' element up by this same name, so both must stay equal.
            Dim myDataSetName_KeyFile As String = myConstDataSetName_KeyFile_dlgbja
            Dim myDataTableName_KeyFile As String = myConstDataTableName_KeyFile_dlgbja
            Dim myFileName_KeyFile As String = myConstFileName_KeyFile_dlgbja

            ' 1.
            ' Erstellen einer SortedList vom Typ KeyObject mit Schluesseln, Quersummen und Sicherheitscodes
            Dim mySortedList_Key As New SortedList(Of String, KeyObject)
            ' Fills the list with all 23 entry definitions, including the eight keys indexed
            ' below. Indexing a key the list lacks would throw KeyNotFoundException.
            GetKey_LoadList_Key_dlgbja(mySortedList_Key)  '::Key, Name, KeyType, IstQuersumme, IstQuersummeVonKey, IstSicherheitscode, IstSicherheitscode_Type

            ' Uebertragen der SchluesselParameter in SortedList
            Dim mySortedList_KeyParameter As SortedList(Of String, KeyObject) = mySortedList_Key

            ' Schluesselparameter
            mySortedList_KeyParameter("k1").SetKeyValue_String = k1
            mySortedList_KeyParameter("k11").SetKeyValue_String = k11
            mySortedList_KeyParameter("k12").SetKeyValue_String = k12
            mySortedList_KeyParameter("k15").SetKeyValue_String = k15
            mySortedList_KeyParameter("k19").SetKeyValue_String = k19
            mySortedList_KeyParameter("k20").SetKeyValue_String = k20
            mySortedList_KeyParameter("k21").SetKeyValue_String = k21
            mySortedList_KeyParameter("k22").SetKeyValue_String = k22
            ' The parameter variable refers to the same list object as mySortedList_Key, so the
            ' assignments above already changed its entries. Setting it to Nothing only drops the
            ' second reference.
            mySortedList_KeyParameter = Nothing

            '::LeerString in DataSet erstellen
            ' Erstellt eine Tabelle mit Keyname als Spaltenname
            Dim myDataSet_Key As New DataSet(myDataSetName_KeyFile)
            ' Creates one String column per entry, named after its key, so every entry has a
            ' column to receive its code later.
            Add_DT_key(myDataSet_Key, mySortedList_Key, myDataTableName_KeyFile)

            ' 2.
            ' Der Inhalt der Keys wird in Code uebersetzt und als String hinzugefuegt.
            myErrorMessage = String.Empty
            Dim myErrorDescription As String = String.Empty

            ' KeyObject Liste vorbereiten_alle Keys verschluesseln
            If Not CreateKeyFile_SortedList_EncodeStringValues(myErrorMessage, mySortedList_Key) Then
                myErrorMessage += myErrorDescription + vbNewLine
            End If
            myErrorDescription = String.Empty

            ' KeyObject Liste vorbereiten_alle Sicherheitscodes verschluesseln
            If Not CreateKeyFile_SortedList_SetSicherheitscodes(myErrorMessage, mySortedList_Key) Then
                myErrorMessage += myErrorDescription + vbNewLine
            End If
            myErrorDescription = String.Empty

            ' KeyObject Liste vorbereiten_alle Quersummen verschluesseln
            If Not CreateKeyFile_SortedList_SetQuersummen(myErrorMessage, mySortedList_Key) Then
                myErrorMessage += myErrorDescription + vbNewLine
            End If
            myErrorDescription = String.Empty

            ' DataTable mit den verschluesselten Werten fuellen
            If Not CreateKeyFile_FillDataTable_SortedList(myDataSet_Key.Tables(myDataTableName_KeyFile), mySortedList_Key, myErrorDescription) Then
                myErrorMessage += myErrorDescription
            End If

            ' Schlüsseldatei speichern
            Dim myfullFileName_KeyFile As String = String.Empty
            ' A target path is used directly only when it is non-empty and exists as a folder;
            ' otherwise the user picks a folder, starting at the working directory. And evaluates
            ' both sides, so DirectoryExists is also called for an empty path, where it simply
            ' returns False.
            If myPath_Target.Length <> 0 And My.Computer.FileSystem.DirectoryExists(myPath_Target) Then
                ' nur überschreiben
                myfullFileName_KeyFile = myPath_Target + "\" + myFileName_KeyFile
            Else
                ' nachfragen
                Dim myFolderBrowserDialog As New FolderBrowserDialog()
                With myFolderBrowserDialog
                    .Description = "In welchem Verzeichnis soll die Konfigurationsdatei gespeichert werden?"
                    .SelectedPath = myPath_WorkingDirectory
                End With
                ' A cancelled dialog or an empty selection leaves the file name empty, and the
                ' function then returns an empty string.
                Dim myFolderBrowserDialogResult As DialogResult = myFolderBrowserDialog.ShowDialog
                If myFolderBrowserDialogResult = Windows.Forms.DialogResult.OK Then
                    If Not myFolderBrowserDialog.SelectedPath.Length = 0 Then
                        myfullFileName_KeyFile = myFolderBrowserDialog.SelectedPath + "\" + myFileName_KeyFile
                    End If
                End If
            End If

            ' File löschen
            If My.Computer.FileSystem.FileExists(myfullFileName_KeyFile) Then My.Computer.FileSystem.DeleteFile(myfullFileName_KeyFile)

            ' je nach Encoding-Odus File schreiben
            Select Case FileEncoding
                ' The case labels are the same texts as the myEncryptionKey constants. The AES
                ' branch is matched through mySecurityKeyFileEncoding, which holds exactly the
                ' text of myEncryptionKey.myEncryption_AES.
                Case "FileEncoding_No"
                    ' Plain mode writes the data set with WriteXml's default mode, which leaves
                    ' the schema out and writes only the data row.
                    myDataSet_Key.WriteXml(myfullFileName_KeyFile)
                Case mySecurityKeyFileEncoding
                    ' The encrypting writers replace the element named after the data set, the
                    ' whole root, with an EncryptedData element. Passing False keeps their own
                    ' exceptions silent, so nothing reaches the catch block below.
                    myEncryption.Encrypt_AES_XMLFile(myfullFileName_KeyFile, myDataSet_Key, myConstDataSetName_KeyFile_dlgbja, False)
                Case "FileEncoding_DES"
                    myEncryption.Encrypt_DES_XMLFile(myfullFileName_KeyFile, myDataSet_Key, myConstDataSetName_KeyFile_dlgbja, False)
                Case Else
                    ' An unknown mode writes no file, yet any earlier file at that path has
                    ' already been deleted above and the path is still returned.
                    MsgBox("Keine Aktion! Sie haben ein unbekanntes FileEncoding ausgewählt: " + FileEncoding, MsgBoxStyle.Exclamation, "Hinweis")
            End Select

            ' The path is returned whenever no exception reached this method.
            CreateKeyFile_DLGBJA = myfullFileName_KeyFile
        Catch myException As Exception
            ' The exception text is shown to the user, and the function keeps the empty result set
            ' at the start.
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
#End Region

#Region "+++++++++++++ Encryption Modul"

#Region "/++ Code in Key umwandeln"
    ''' <summary>
    ''' Umwandeln aller Inhalte eines Strings in Codes.
    ''' in Quersumme wird die Quersumme des Ergebnisses gespeichert
    ''' </summary>
    Private Shared Function GetKey_Verschluesseln(ByRef myErrorMessage As String, ByVal myString As String, ByVal myKeyType As String, ByRef myQuersumme As Integer) As String

        ' Encodes a string character by character and joins the codes. For inputs whose characters
        ' are all in the code table, myQuersumme ends up as the digit sum of the whole code.
        ' Example with Type1 (shift 7): "AB" gives 2008 and 2009, so the code is "20082009" and
        ' the sum is 10 + 11 = 21.
        GetKey_Verschluesseln = String.Empty

        Try
            Dim iQuersumme As Integer = 0
            myErrorMessage = String.Empty
            myQuersumme = 0
            Dim myCode As String = String.Empty
            ' An empty input gives an empty code and a sum of 0. A character not in the table adds
            ' no digits but appends an error text, so the code can be shorter than the input
            ' implies.
            For Each mychar As Char In myString
                Dim myErrorMessage_CharToCode As String = String.Empty
                myCode += GetKey_CharToCode(myErrorMessage_CharToCode, mychar, myKeyType, iQuersumme)
                myQuersumme += iQuersumme
                If myErrorMessage_CharToCode.Length > 0 Then myErrorMessage += myErrorMessage_CharToCode
            Next

            ' Codes are joined without separators; GetKey_Entschluesseln splits them again by the
            ' fixed chunk width of the type.
            GetKey_Verschluesseln = myCode
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Reverses GetKey_Verschluesseln by cutting the code into fixed-width chunks and turning each
    ''' chunk back into one character. Chunks are 4 digits wide for Type0 and Type1 and 5 for Type2.
    ''' Example with Type1: "20082009" splits into 2008 and 2009; subtracting 7 gives 2001 and 2002,
    ''' which read back as "AB".
    ''' </summary>
    Private Shared Function GetKey_Entschluesseln(ByRef myErrorMessage As String, ByVal myString As String, ByVal myKeyType As String) As String

        GetKey_Entschluesseln = String.Empty

        Try
            Dim myKeyTypeLength As Integer = 0
            myErrorMessage = String.Empty
            Select Case myKeyType
                Case TalviRio_keytool.KeyType.Type0
                    myKeyTypeLength = TalviRio_keytool.KeyType.Type0_keylength
                Case TalviRio_keytool.KeyType.Type1
                    myKeyTypeLength = TalviRio_keytool.KeyType.Type1_keylength
                Case TalviRio_keytool.KeyType.Type2
                    myKeyTypeLength = TalviRio_keytool.KeyType.Type2_keylength
            End Select

            Dim myFullKey As String = String.Empty

            ' A code whose length is an exact multiple of the width splits into whole chunks. An
            ' empty code gives no chunks and an empty result.
            Dim myLoops As Integer = CInt(myString.Length / myKeyTypeLength)

            Dim zaehler_von As Integer = 0
            Dim zaehler_stellen_kd_Bereich As Integer = 1
            For zaehler_stellen_kd_Bereich = 1 To myLoops
                Dim myErrorMessage_KeyPart As String = String.Empty
                Dim myStringChunk As String = myString.Substring(zaehler_von, myKeyTypeLength)
                zaehler_von += myKeyTypeLength
                Dim myChar As Char = GetKey_CodeToChar(myErrorMessage_KeyPart, myStringChunk, myKeyType)
                myFullKey += myChar
                ' Errors from every chunk are collected, so decoding carries on past a chunk that
                ' has no table entry.
                If myErrorMessage_KeyPart.Length > 0 Then myErrorMessage += myErrorMessage_KeyPart
            Next

            ' The decoded text has one character per chunk, so the result's length is the chunk
            ' count.
            GetKey_Entschluesseln = myFullKey
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
#End Region

#Region "/++ Key Funktionen "

    ''' <summary>
    ''' Berechnung der Quersumme eines IntegerStrings
    ''' </summary>
    Private Shared Function GetKey_Quersumme_IntegerString(ByVal myIntegerString As String) As Integer
        ' Sums the decimal digits of a string; an empty string gives 0. Any character that is not
        ' a digit makes the result -1, which callers treat as a failed check. Example: "52056"
        ' gives 5 + 2 + 0 + 5 + 6 = 18.
        GetKey_Quersumme_IntegerString = -1

        Try
            Dim iQuersumme As Integer = 0
            For Each mychar As Char In myIntegerString
                Dim temp As Integer = -1
                ' Konvertieren fehlgeschlagen - wäre ein Fall von Manipulation innerhalb des Keys!!!
                If Integer.TryParse(mychar, temp) Then
                    iQuersumme += temp
                Else
                    ' Leaving here keeps the -1 set at the start as the return value.
                    Exit Function
                End If
            Next

            GetKey_Quersumme_IntegerString = iQuersumme
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#End Region

#End Region

#End Region

#Region "#### Encryption Modul Dictionaries + Konstanten"

#Region "/+ Neue Datei erstellen "

    ''' <summary>
    ''' Defines every entry of the key file. Checksum entries hold the digit sum of the code of the
    ''' entry named in the last argument, so checks form chains such as k1, k2, k3, k4. Two entries
    ''' instead carry a fixed text chosen by their Sicherheitscode_Type. The other eight are the
    ''' values passed in by callers. Each KeyType sets the code shift and width used for its entry.
    ''' </summary>
    Private Shared Sub GetKey_LoadList_Key_dlgbja(ByRef mySortedList_Key As SortedList(Of String, KeyObject))
        Try
            With mySortedList_Key
                ' Clearing first lets the sub refill a list that already holds entries, where Add
                ' would otherwise throw ArgumentException on a repeated key.
                .Clear()

                ' Key, Name, KeyType, IstQuersumme, IstQuersummeVonKey, IstSicherheitscode, SicherheitscodeTyp
                .Add("k1", New KeyObject("k1", "UserRight", KeyType.Type2, False, ""))

                ' berechnetes Ergebnis 
                .Add("k2", New KeyObject("k2", "UserRight - Kontrolle: Quersumme <k1>", KeyType.Type1, True, "k1"))
                ' The order of these definitions does not matter for encoding.
                ' CreateKeyFile_SortedList_SetQuersummen repeats its passes until every checksum
                ' whose source has a code is filled.
                .Add("k3", New KeyObject("k3", "UserRight - Kontrolle: Quersumme <k2>", KeyType.Type2, True, "k2"))
                .Add("k4", New KeyObject("k4", "UserRight - Kontrolle: Quersumme <k3>", KeyType.Type1, True, "k3"))

                '::UserName
                .Add("k11", New KeyObject("k11", "UserName", KeyType.Type2, False, ""))

                ' berechnetes Ergebnis
                .Add("k5", New KeyObject("k5", "UserName - Kontrolle: Quersumme <k11>", KeyType.Type1, True, "k11"))
                .Add("k6", New KeyObject("k6", "UserName - Kontrolle: Quersumme <k5>", KeyType.Type2, True, "k5"))
                .Add("k7", New KeyObject("k7", "UserName - Kontrolle: Quersumme <k6>", KeyType.Type1, True, "k6"))

                .Add("k19", New KeyObject("k19", "Mandanteneinschränkung", KeyType.Type1, False, ""))

                ' berechnetes Ergebnis 
                .Add("k8", New KeyObject("k8", "Mandanteneinschränkung - Kontrolle: Quersumme <k19>", KeyType.Type1, True, "k19"))
                .Add("k9", New KeyObject("k9", "Mandanteneinschränkung - Kontrolle: Quersumme <k8>", KeyType.Type2, True, "k8"))

                ' berechnetes Ergebnis 
                .Add("k10", New KeyObject("k10", "Sicherheitscode2", KeyType.Type2, False, "", True, Sicherheitscode_Type.Type2))
                .Add("k18", New KeyObject("k18", "Sicherheitscode1", KeyType.Type2, False, "", True, Sicherheitscode_Type.Type1))

                .Add("k12", New KeyObject("k12", "UserPasswort", KeyType.Type1, False, ""))

                ' berechnetes Ergebnis 
                .Add("k13", New KeyObject("k13", "UserPasswort - Kontrolle: Quersumme <k12>", KeyType.Type2, True, "k12"))
                .Add("k14", New KeyObject("k14", "UserPasswort - Kontrolle: Quersumme <k13>", KeyType.Type2, True, "k13"))

                '::KeyBerater
                .Add("k15", New KeyObject("k15", "KeyBerater", KeyType.Type2, False, ""))
                ' berechnetes Ergebnis 
                .Add("k16", New KeyObject("k16", "KeyBerater - Kontrolle: Quersumme <k15>", KeyType.Type2, True, "k15"))
                .Add("k17", New KeyObject("k17", "KeyBerater - Kontrolle: Quersumme <k16>", KeyType.Type1, True, "k16"))

                '::Zeitstempel & Aussteller
                .Add("k20", New KeyObject("k20", "Ausstellungsdatum", KeyType.Type0, False, ""))
                .Add("k21", New KeyObject("k21", "Aussteller", KeyType.Type2, False, ""))

                ' DBServerNamen
                .Add("k22", New KeyObject("k22", "DataSourceType - Kommagetrennte Liste der Verbindungsnamen", KeyType.Type0, False, ""))
                ' berechnetes Ergebnis 
                .Add("k23", New KeyObject("k23", "DataSourceType - Kommagetrennte Liste der Verbindungsnamen - Kontrolle: Quersumme <k22>", KeyType.Type2, True, "k22"))

            End With
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Private Shared Sub GetKey_KeyFile_DataSet_erstellen(ByRef myDataTableDefinition As DataTable, ByVal localUserRight As String, ByVal localUserName As String, ByVal localUserPasswort As String, ByVal localKeyBerater As String, ByVal localMandanteneinschraenkung As String, ByVal localSicherheitscode1 As String, ByVal localSicherheitscode2 As String, ByVal localAusstellungsdatum As DateTime, ByVal localAussteller As String)
        Try

        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the code of each entry into the column with the same key name and adds the result as
    ''' the single data row. Entries without a matching column are listed in myErrorMessage and left
    ''' blank, and True is returned only when there are none.
    ''' </summary>
    Private Shared Function CreateKeyFile_FillDataTable_SortedList(ByRef myDataTable As DataTable, ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String) As Boolean
        CreateKeyFile_FillDataTable_SortedList = False

        Try
            Dim myCount As Integer = myKeyCodeList.Values.Count
            ' The array has one slot per entry, and the table built by Add_DT_key has one column
            ' per entry of the same list, so every column index found below is in range.
            Dim myRowValues(myCount - 1) As Object
            myErrorMessage = String.Empty

            ' Codewerte in die Spalte des jeweiligen Keys schreiben
            For Each myKeyObject As KeyObject In myKeyCodeList.Values
                If myDataTable.Columns.Contains(myKeyObject.Key) Then
                    ' The value goes to the index of the column found by name, so it lands in the
                    ' right column whatever order the list is iterated in.
                    myRowValues.SetValue(myKeyObject.KeyValue_Code, myDataTable.Columns.IndexOf(myKeyObject.Key))
                Else
                    myErrorMessage += "Fehler beim Speichern der Schlüsseldatei. " + myKeyObject.Key + vbNewLine
                End If
            Next

            ' Rows.Add with an object array fills columns by position, so the value at index i
            ' goes into column i.
            myDataTable.Rows.Add(myRowValues)

            If myErrorMessage.Length = 0 Then
                CreateKeyFile_FillDataTable_SortedList = True
            Else
                CreateKeyFile_FillDataTable_SortedList = False
            End If
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Encodes each entry that has plain text but no code yet. Checksum and fixed-text entries have
    ''' no text at this point and are skipped. Returns True when no encoded value came out empty.
    ''' </summary>
    Private Shared Function CreateKeyFile_SortedList_EncodeStringValues(ByRef myErrorMessage As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject)) As Boolean
        CreateKeyFile_SortedList_EncodeStringValues = False
        myErrorMessage = String.Empty

        Try
            For Each myKeyObject As KeyObject In myKeyCodeList.Values
                Dim myErrorDescription As String = String.Empty
                Dim myQuersumme As Integer = 0
                If myKeyObject.KeyValue_Code.Length = 0 And myKeyObject.KeyValue_String.Length > 0 Then
                    Dim myCode As String = GetKey_Verschluesseln(myErrorDescription, myKeyObject.KeyValue_String, myKeyObject.KeyType, myQuersumme)
                    ' An error is recorded only when the whole code is empty. A value that
                    ' contains some unknown characters still gets a partial code here without an
                    ' error.
                    If myCode.Length > 0 Then
                        myKeyObject.SetKeyValue_Code = myCode
                    Else
                        myErrorMessage += myErrorDescription + vbNewLine
                    End If
                End If
            Next

            If myErrorMessage.Length = 0 Then
                CreateKeyFile_SortedList_EncodeStringValues = True
            Else
                CreateKeyFile_SortedList_EncodeStringValues = False
            End If
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Fills each checksum entry: its text becomes the digit sum of its source entry's code, and
    ''' its code is that number encoded with the checksum's own KeyType. A source can itself be a
    ''' checksum that is filled later in the same pass, so passes repeat until one finds nothing
    ''' missing. Example: source code "52056" gives 18, which Type1 encodes as 4008 and 4015, i.e.
    ''' "40084015".
    ''' </summary>
    Private Shared Function CreateKeyFile_SortedList_SetQuersummen(ByRef myErrorMessage As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject)) As Boolean
        CreateKeyFile_SortedList_SetQuersummen = False
        myErrorMessage = String.Empty

        Try
            Dim myFertig As Boolean = False
            ' The loop exits once the pass counter exceeds 5, so it runs at most 6 passes. This
            ' bounds the work when a source never gets a code, for example when an input value was
            ' empty. Such checksums stay without code, and no error text is added for them.
            Dim myMaxDurchlaeufe As Integer = 5
            Dim myDurchlauf As Integer = 0

            ' Quersummen koennen von anderen Quersummen abhaengen - mehrere Durchlaeufe
            Do While Not myFertig
                myDurchlauf += 1
                myFertig = True
                For Each myKeyObject As KeyObject In myKeyCodeList.Values
                    If myKeyObject.IstQuersumme And myKeyObject.KeyValue_Code.Length = 0 Then
                        myFertig = False
                        ' A checksum whose source key is missing from the list is skipped here and
                        ' keeps no code until the pass limit is reached.
                        If myKeyCodeList.ContainsKey(myKeyObject.IstQuersummeVonKey) Then
                            If myKeyCodeList(myKeyObject.IstQuersummeVonKey).KeyValue_Code.Length > 0 Then
                                Dim iQuersumme As Integer = GetKey_Quersumme_IntegerString(myKeyCodeList(myKeyObject.IstQuersummeVonKey).KeyValue_Code)
                                Dim iQuersumme_Code As Integer = 0
                                Dim myErrorDescription As String = String.Empty
                                ' The plain number is also stored on the entry. Only its code is
                                ' written to the file, and that code decodes back to this number.
                                myKeyObject.SetKeyValue_String = iQuersumme.ToString
                                Dim myCode As String = GetKey_Verschluesseln(myErrorDescription, iQuersumme.ToString, myKeyObject.KeyType, iQuersumme_Code)
                                If myCode.Length > 0 Then
                                    myKeyObject.SetKeyValue_Code = myCode
                                Else
                                    myErrorMessage += myErrorDescription + vbNewLine
                                End If
                            End If
                        End If
                    End If
                Next
                If myFertig Then Exit Do
                If myDurchlauf > myMaxDurchlaeufe Then Exit Do
            Loop

            If myErrorMessage.Length = 0 Then
                CreateKeyFile_SortedList_SetQuersummen = True
            Else
                CreateKeyFile_SortedList_SetQuersummen = False
            End If
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Gives each fixed-text entry its code by encoding the text constant chosen by
    ''' IstSicherheitscode_Type with the entry's KeyType. An unknown type leaves the text empty,
    ''' which yields an empty code and an error line. The entry's own plain text is not set here.
    ''' </summary>
    Private Shared Function CreateKeyFile_SortedList_SetSicherheitscodes(ByRef myErrorMessage As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject)) As Boolean
        CreateKeyFile_SortedList_SetSicherheitscodes = False
        myErrorMessage = String.Empty

        Try
            For Each myKeyObject As KeyObject In myKeyCodeList.Values
                If myKeyObject.IstSicherheitscode And myKeyObject.KeyValue_Code.Length = 0 Then
                    Dim mySicherheitscode As String = String.Empty
                    Select Case myKeyObject.IstSicherheitscode_Type
                        Case Sicherheitscode_Type.Type1
                            mySicherheitscode = Sicherheitscode_Type.Type1_code
                        Case Sicherheitscode_Type.Type2
                            mySicherheitscode = Sicherheitscode_Type.Type2_code
                    End Select
                    Dim myErrorDescription As String = String.Empty
                    Dim myQuersumme As Integer = 0
                    Dim myCode As String = GetKey_Verschluesseln(myErrorDescription, mySicherheitscode, myKeyObject.KeyType, myQuersumme)
                    If myCode.Length > 0 Then
                        myKeyObject.SetKeyValue_Code = myCode
                    Else
                        myErrorMessage += myErrorDescription + vbNewLine
                    End If
                End If
            Next

            If myErrorMessage.Length = 0 Then
                CreateKeyFile_SortedList_SetSicherheitscodes = True
            Else
                CreateKeyFile_SortedList_SetSicherheitscodes = False
            End If
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#End Region

#Region "/+++ Schlüssel aus Schlüsseldatei laden"

    ''' <summary>
    ''' Loads the key file from mykey_path, always in the mode held by mySecurityKeyFileEncoding,
    ''' and decodes all entries. If Load_KeyFile reports success, it copies the eight plain values
    ''' to the ByRef outputs. The outputs are cleared first, so they stay empty when a check fails;
    ''' the failure text is shown in a message box and left in myErrorMessage.
    ''' </summary>
    Friend Shared Function Load_KeyFile_DLGBJA(ByRef myErrorMessage As String, ByVal mykey_path As String, ByRef k1 As String, ByRef k11 As String, ByRef k12 As String, ByRef k15 As String, ByRef k19 As String, ByRef k20 As String, ByRef k21 As String, ByRef k22 As String) As Boolean
        Load_KeyFile_DLGBJA = False
        myErrorMessage = String.Empty

        Try
            Dim myDataSetName_KeyFile As String = myConstDataSetName_KeyFile_dlgbja
            Dim myDataTableName_KeyFile As String = myConstDataTableName_KeyFile_dlgbja
            Dim myFileName_KeyFile As String = myConstFileName_KeyFile_dlgbja

            ' 1.
            ' Erstellen einer SortedList vom Typ KeyObject mit Schluesseln und Quersummen
            Dim mySortedList_Key As New SortedList(Of String, KeyObject)
            ' Uses the same entry definitions as when writing, so column names and per-entry types
            ' match the file's layout.
            GetKey_LoadList_Key_dlgbja(mySortedList_Key)  '::Key, Name, KeyType, IstQuersumme, IstQuersummeVonKey, IstSicherheitscode, IstSicherheitscode_Type

            '::Ergebnisstring leeren
            k1 = String.Empty
            k11 = String.Empty
            k12 = String.Empty
            k15 = String.Empty
            k19 = String.Empty
            k20 = String.Empty
            k21 = String.Empty
            k22 = String.Empty

            '##########################
            ' 3. Key-File aus Datei laden
            ' Quersummen und Sicherheitscodes prüfen und true/false an Main zurückgeben
            '##########################
            If Not Load_KeyFile(mySecurityKeyFileEncoding, mySortedList_Key, myErrorMessage, mykey_path, myDataSetName_KeyFile, myDataTableName_KeyFile, myFileName_KeyFile) Then
                MsgBox(myErrorMessage, MsgBoxStyle.Exclamation, "Sicherheitsrichtlinie verletzt")
            Else
                ' Copies by key name, so checksum and fixed-text entries are not passed to the
                ' caller.
                For Each myKeyObject As KeyObject In mySortedList_Key.Values
                    Select Case myKeyObject.Key
                        Case "k1"
                            k1 = myKeyObject.KeyValue_String
                        Case "k11"
                            k11 = myKeyObject.KeyValue_String
                        Case "k12"
                            k12 = myKeyObject.KeyValue_String
                        Case "k15"
                            k15 = myKeyObject.KeyValue_String
                        Case "k19"
                            k19 = myKeyObject.KeyValue_String
                        Case "k20"
                            k20 = myKeyObject.KeyValue_String
                        Case "k21"
                            k21 = myKeyObject.KeyValue_String
                        Case "k22"
                            k22 = myKeyObject.KeyValue_String
                    End Select
                Next

            End If

            Load_KeyFile_DLGBJA = True
        Catch myException As Exception
            myErrorMessage += vbNewLine + "Fehler: " + vbNewLine + myException.Message
        End Try
    End Function

#Region "/++ Schlüsseldatei laden/Schüssel aus Datei in myDataTable schreiben + Quersumme"
    ''' <summary>
    ''' Joins folder and file name with a backslash and then runs three steps in order: read and
    ''' decode, check checksums, check fixed texts. The result is True only when myErrorMessage ends
    ''' up empty. The checks run even after a failed read, on whatever text the entries hold.
    ''' </summary>
    Private Shared Function Load_KeyFile(ByVal FileEncryption As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String, ByVal mykey_path As String, ByVal myDS_Name As String, ByVal myDT_Name As String, ByVal myFile_Name As String) As Boolean
        Load_KeyFile = False
        myErrorMessage = String.Empty

        Try

            Dim mykey_pathandfile As String = mykey_path + "\" + myFile_Name

            If My.Computer.FileSystem.FileExists(mykey_pathandfile) Then
                Dim myErrorMessage_KeyFile As String = String.Empty
                If Not Load_KeyFile_SortedList(FileEncryption, myKeyCodeList, myErrorMessage_KeyFile, mykey_pathandfile, myDS_Name, myDT_Name, myFile_Name) Then
                    myErrorMessage += myErrorMessage_KeyFile + vbNewLine
                End If

                myErrorMessage_KeyFile = String.Empty
                If Not Load_KeyFile_CheckQuersummen(myKeyCodeList, myErrorMessage) Then
                    myErrorMessage += myErrorMessage_KeyFile + vbNewLine
                End If

                myErrorMessage_KeyFile = String.Empty
                If Not Load_KeyFile_CheckSicherheitscode(myKeyCodeList, myErrorMessage) Then
                    myErrorMessage += myErrorMessage_KeyFile + vbNewLine
                End If

            End If

            If myErrorMessage.Length = 0 Then
                Load_KeyFile = True
            End If
        Catch myException As Exception
            myErrorMessage += vbNewLine + "Fehler: " + vbNewLine + myException.Message
        End Try

    End Function

    ''' <summary>
    ''' Builds an empty table with one column per entry, reads the file into it in the chosen mode,
    ''' and then decodes the first row. Each entry's plain text becomes its decoded column value, or
    ''' a read-error text when its column is missing. A missing file or an empty table stops early
    ''' with an error text.
    ''' </summary>
    Private Shared Function Load_KeyFile_SortedList(ByVal FileEncryption As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String, ByVal mykey_pathandfile As String, ByVal myDS_Name As String, ByVal myDT_Name As String, ByVal myFile_Name As String) As Boolean

        Load_KeyFile_SortedList = False
        myErrorMessage = String.Empty

        Try
            If My.Computer.FileSystem.FileExists(mykey_pathandfile) Then

                '::RowString erstellen
                Dim myDS_Key As New DataSet(myDS_Name)
                ' The columns exist before reading, so the reader fills a table whose layout
                ' matches the entry list.
                Add_DT_key(myDS_Key, myKeyCodeList, myDT_Name)

                ' je nach Encoding-Odus File lesen
                Select Case FileEncryption
                    Case "FileEncoding_No"
                        ' With IgnoreSchema, the data is read into the columns created above, and
                        ' XML data that matches no existing column is discarded.
                        myDS_Key.ReadXml(mykey_pathandfile, XmlReadMode.IgnoreSchema)
                    Case mySecurityKeyFileEncoding
                        myEncryption.Decrypt_AES_XMLFile(mykey_pathandfile, myDS_Key, False)
                    Case "FileEncoding_DES"
                        myEncryption.Decrypt_DES_XMLFile(mykey_pathandfile, myDS_Key, False)
                    Case Else
                        MsgBox("Keine Aktion! Sie haben ein unbekanntes FileEncoding ausgewählt: " + FileEncryption, MsgBoxStyle.Exclamation, "Hinweis")
                End Select

                ' Only the first row is decoded; the writer adds exactly one row.
                If myDS_Key.Tables(myDT_Name).Rows.Count > 0 Then
                    Dim myDR_Key As DataRow = myDS_Key.Tables(myDT_Name).Rows(0)
                    With myDS_Key.Tables(myDT_Name)
                        For Each KeyCode As String In myKeyCodeList.Keys
                            Dim myErrorDescription As String = String.Empty
                            Dim myDecryptedKey As String = String.Empty
                            If .Columns.Contains(KeyCode) Then
                                ' Each value is decoded with the entry's own KeyType. That type
                                ' must be the one used when writing, or chunks are cut at the
                                ' wrong width and the shift does not match.
                                myDecryptedKey = GetKey_Entschluesseln(myErrorDescription, myDR_Key(KeyCode).ToString, myKeyCodeList(KeyCode).KeyType)
                                If myErrorDescription.Length > 0 Then
                                    myErrorMessage += myErrorDescription + vbNewLine
                                End If
                            Else
                                ' A missing column stores the error text itself as the entry's
                                ' plain text, as well as adding it to myErrorMessage.
                                myDecryptedKey = "Lesefehler - Key: " + KeyCode + vbNewLine
                                myErrorMessage += myDecryptedKey + vbNewLine
                            End If
                            myKeyCodeList(KeyCode).SetKeyValue_String = myDecryptedKey
                        Next
                    End With
                Else
                    myErrorMessage += "Fehlerursache: Schlüsseldatei ohne Inhalt!" + vbNewLine
                    Exit Function
                End If
            Else
                myErrorMessage += "Fehlerursache: Schlüsseldatei nicht gefunden!" + vbNewLine
                Exit Function
            End If

            If myErrorMessage.Length > 0 Then
                Load_KeyFile_SortedList = False
            End If
        Catch myException As Exception
            myErrorMessage += vbNewLine + "Fehler: " + vbNewLine + myException.Message
        End Try
    End Function

    ''' <summary>
    ''' For each checksum entry, compares the digit sum of its source entry's KeyValue_Code with the
    ''' number parsed from its own KeyValue_String. It appends a manipulation message on a mismatch
    ''' or when the code holds a non-digit (-1). Text that is not a number makes Integer.Parse
    ''' throw, and the catch block appends the exception message.
    ''' </summary>
    Private Shared Function Load_KeyFile_CheckQuersummen(ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String) As Boolean
        ' Eingabe-String an Main zurückgegeben
        Load_KeyFile_CheckQuersummen = False
        myErrorMessage = String.Empty

        Try
            For Each myKeyObject As KeyObject In myKeyCodeList.Values
                If myKeyObject.IstQuersumme = True Then
                    ' Quersumme des zu prüfenden Keys
                    Dim iQuersummeMeinKey As Integer = GetKey_Quersumme_IntegerString(myKeyCodeList(myKeyObject.IstQuersummeVonKey).KeyValue_Code)
                    ' Soll wert
                    Dim iQuersummeSollWert As Integer = Integer.Parse(myKeyObject.KeyValue_String)
                    Select Case iQuersummeMeinKey
                        Case -1
                            myErrorMessage += "Fehler: Der Schlüssel " + myKeyObject.Key + " wurde wahrscheinlich manipuliert!" + vbNewLine
                        Case iQuersummeSollWert
                            Load_KeyFile_CheckQuersummen = True
                        Case Else
                            myErrorMessage += "Fehler: Der Schlüssel " + myKeyObject.Key + " wurde wahrscheinlich manipuliert!" + vbNewLine
                    End Select
                End If
            Next
        Catch myException As Exception
            myErrorMessage += vbNewLine + "Fehler: " + vbNewLine + myException.Message
        End Try
    End Function

    ''' <summary>
    ''' Compares the decoded plain text of each fixed-text entry with the constant chosen by its
    ''' type. It stops at the first mismatch or unknown type, so at most one such message is added.
    ''' </summary>
    Private Shared Function Load_KeyFile_CheckSicherheitscode(ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String) As Boolean
        ' Eingabe-String an Main zurückgegeben
        Load_KeyFile_CheckSicherheitscode = False
        myErrorMessage = String.Empty

        Try
            For Each myKeyObject As KeyObject In myKeyCodeList.Values
                If myKeyObject.IstSicherheitscode = True Then
                    Dim myKeyObject_SollSicherheitscode_String As String = String.Empty
                    Select Case myKeyObject.IstSicherheitscode_Type
                        Case Sicherheitscode_Type.Type1
                            myKeyObject_SollSicherheitscode_String = Sicherheitscode_Type.Type1_code
                        Case Sicherheitscode_Type.Type2
                            myKeyObject_SollSicherheitscode_String = Sicherheitscode_Type.Type2_code
                        Case Else
                            myErrorMessage += "Fehler: " + myKeyObject.Key + " - Sicherheitscode nicht bestanden!" + vbNewLine
                            Exit Function
                    End Select
                    If myKeyObject.KeyValue_String = myKeyObject_SollSicherheitscode_String Then
                        Load_KeyFile_CheckSicherheitscode = True
                    Else
                        myErrorMessage += "Fehler: " + myKeyObject.Key + " Sicherheitscode nicht bestanden!" + vbNewLine
                        Exit Function
                    End If
                End If
            Next

            If myErrorMessage.Length > 0 Then
                Load_KeyFile_CheckSicherheitscode = False
            End If
        Catch myException As Exception
            myErrorMessage += vbNewLine + "Fehler: " + vbNewLine + myException.Message
        End Try
    End Function

#End Region

#End Region

#End Region

#Region "#### Encryption - dictionary  "

    ''' <summary>
    ''' Names of the three file modes that CreateKeyFile_DLGBJA and Load_KeyFile_SortedList accept:
    ''' plain XML, AES and DES. The AES text matches mySecurityKeyFileEncoding character for
    ''' character, spelling included, so both Select Case blocks take their AES branch for it.
    ''' </summary>
    Friend Class myEncryptionKey
        Friend Const myEncryption_NO As String = "FileEncoding_No"
        Friend Const myEncryption_AES As String = "FileEndocing_AES"
        Friend Const myEncryption_DES As String = "FileEncoding_DES"
    End Class

#Region "/++++ Schlüsseldatei  "
    Private Const mySecurityCode1 As String = "BriteLor-Muenchen"
    Private Const mySecurityCode2 As String = "Copyright: Max Mustermann, Musterinstitut, 2009"
    ''' <summary>
    ''' Mode used for every load through Load_KeyFile_DLGBJA. A file created for that loader must be
    ''' written with this same text as FileEncoding.
    ''' </summary>
    Private Const mySecurityKeyFileEncoding As String = "FileEndocing_AES"

    ''' <summary>
    ''' File name that the creator writes and that the loader appends to the given folder.
    ''' </summary>
    Friend Const myConstFileName_KeyFile_dlgbja As String = "lflbja_keyfile.xml"
    Friend Const myConstFileName_KeyFile_BEL As String = "lflbel_keyfile.xml"

    ''' <summary>
    ''' The data set name is the XML root element and the element replaced by the encrypting
    ''' writers; the table name is the element that holds the row.
    ''' </summary>
    Friend Const myConstDataSetName_KeyFile_dlgbja As String = "lflbja_key"
    Friend Const myConstDataTableName_KeyFile_dlgbja As String = "key"

#Region "-> DataSet_File Tables nach Key-Liste anlegen: Add_DT_key "
    ''' <summary>
    ''' Erstellt eine Tabelle mit den Keys als Spalten im myDataSet (weitere Tabellen sind erlaubt).
    ''' </summary>
    ''' <param name="myDataSet">Das zu erweiternde/neue DataSet myDataSet</param>
    ''' <param name="myDataTableName_KeyFile">Name der neuen Tabelle</param>
    ''' <param name="myClearOldData">Alle Datensätze vorhandener Tables löschen?</param>
    ''' <param name="myClearOldTable">Alle vorhandenen Tables löschen?</param>
    Private Shared Sub Add_DT_key(ByRef myDataSet As DataSet, ByRef mySortedList_Key As SortedList(Of String, KeyObject), ByVal myDataTableName_KeyFile As String, Optional ByVal myClearOldData As Boolean = True, Optional ByVal myClearOldTable As Boolean = True)
        ' Builds a table named myDataTableName_KeyFile with one String column per list key, in the
        ' list's sorted key order, and adds it to the data set. The callers here always pass a new
        ' DataSet, so the branch for an existing table is not reached from them.
        Try
            '::Tabelle leeren
            If myDataSet.Tables.Contains(myDataTableName_KeyFile) Then
                If myClearOldData Then myDataSet.Tables(myDataTableName_KeyFile).Clear()
                If myClearOldTable Then
                    myDataSet.Tables(myDataTableName_KeyFile).Dispose()
                Else
                    Exit Sub
                End If
            End If

            Dim myDT_Key As New DataTable(myDataTableName_KeyFile)

            With myDT_Key
                .Clear() 'Vorsichtshalber vorhandene Daten löschen. Kein Fehler, wenn keine vorhanden sind.

                ' DataColumns auf Basis des Inhalts von mySortedList_Key hinzufügen
                For Each k As String In mySortedList_Key.Keys
                    .Columns.Add(k, GetType(String))
                Next

            End With

            ' myDT_Key dem myDataSet hinzufügen
            myDataSet.Tables.Add(myDT_Key)

        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#End Region

#End Region

#Region "### Encryption - Decryption Dictionary + Konstanten DES "

    ''' <summary>
    ''' Wraps .NET XML encryption (EncryptedXml) and stream encryption around fixed AES and DES keys
    ''' and IVs. The XML methods encrypt or decrypt one element of a document; the file methods
    ''' handle a whole text file. Each call creates and clears its own algorithm object.
    ''' </summary>
    Friend Class myEncryption

        ' hier im DLL-Modul festlegen!
        Private Shared Const_EncryptionKey_AES As String = "AES_KEY_16_BYTES"
        ''' <summary>
        ''' Keys and IVs become bytes through ASCII, one byte per character. The AES key needs 16,
        ''' 24 or 32 characters and its IV 16, while DES needs 8 for both; any other length throws
        ''' when assigned to Key or IV.
        ''' </summary>
        Private Shared Const_EncryptionIV_AES As String = "AES_IV__16_BYTES"
        Private Shared Const_EncryptionKey_DES As String = "DES_KEY8"
        Private Shared Const_EncryptionIV_DES As String = "DES_IV_8"

#Region "++++++++++++++ Encryption - Decryption XML File - AES - ok! "
        ' Decrypt a file. 
        Friend Shared Sub Decrypt_AES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, Optional ByVal ShowErrorMessage As Boolean = False)

            Dim Key As New System.Security.Cryptography.RijndaelManaged
            Try
                Key.Key = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionKey_AES)
                Key.IV = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionIV_AES)

                ' Create an XmlDocument object.
                Dim xmlDoc As New XmlDocument()

                ' Load an XML file into the XmlDocument object.
                xmlDoc.PreserveWhitespace = True
                ' The file must contain an EncryptedData element as written by
                ' Encrypt_AES_XMLFile. Decrypt puts the plain element back in the in-memory
                ' document, and the data set then reads from that document. Any error, including a
                ' wrong key, is swallowed unless ShowErrorMessage is True.
                xmlDoc.Load(myPathAndFileName)

                '::Decrypt(Doc, Alg)
                Decrypt(xmlDoc, Key)

                ' -> myDS_Key
                myDS.ReadXml(New XmlNodeReader(xmlDoc))

            Catch e As Exception
                ' Display the unexpected exception message to the user.
                If ShowErrorMessage Then MsgBox(e.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Finally
                ' Clear the RijndaelManaged object.
                If Not Key Is Nothing Then Key.Clear()
            End Try
        End Sub 'DecryptFile

        Friend Shared Sub Encrypt_AES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, ByVal myRootXMLElement As String, Optional ByVal ShowErrorMessage As Boolean = False)

            ' Assigning a 16-byte key sets KeySize to 128, so Encrypt tags the data with the
            ' AES-128 algorithm URI.
            Dim Key As New System.Security.Cryptography.RijndaelManaged
            Try
                Key.Key = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionKey_AES)
                Key.IV = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionIV_AES)

                ' Create an XmlDocument object.
                Dim xmlDoc As New XmlDocument()
                xmlDoc.PreserveWhitespace = True

                ' <- myDS_Key 
                Dim sw As Object = New StringWriter
                Dim xw As Object = New XmlTextWriter(sw)
                ' The data set is first serialized without schema into a string, so it can be
                ' loaded as an XmlDocument and its root element found by name.
                myDS.WriteXml(xw, XmlWriteMode.IgnoreSchema)

                Dim myXML As Object = sw.ToString

                ' Load an XML file into the XmlDocument object.
                xmlDoc.LoadXml(myXML)

                '::Encrypt(Doc, Alg, ElementToEncrypt)
                Encrypt(xmlDoc, Key, myRootXMLElement)

                ' Save the XmlDocument object.
                xmlDoc.Save(myPathAndFileName)

            Catch e As Exception
                ' Display the unexpected exception message to the user.
                If ShowErrorMessage Then MsgBox(e.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Finally
                ' Clear the RijndaelManaged object.
                If Not Key Is Nothing Then
                    Key.Clear()
                End If
            End Try
        End Sub

#Region "//// Encrypt -  Decrypt a File method (XMLEncrypt / XMLDecrypt.aspx)"
        ''' <summary>
        ''' Encrypts the first element with the given tag as a whole, start tag included, because
        ''' EncryptData gets content = False. It records the algorithm URI that matches the key
        ''' object and swaps the element for the EncryptedData element. No KeyInfo is attached, so
        ''' decryption relies on the caller supplying the same key.
        ''' </summary>
        Private Shared Sub Encrypt(ByVal Doc As XmlDocument, ByVal Key As System.Security.Cryptography.SymmetricAlgorithm, ByVal ElementName As String)

            ' Check the arguments.
            If Doc Is Nothing Then Throw New ArgumentNullException("Doc")
            If ElementName Is Nothing Then Throw New ArgumentNullException("ElementToEncrypt")
            If Key Is Nothing Then Throw New ArgumentNullException("Alg")

            ' Find the specified element in the XmlDocument object and create a new XmlElemnt object.
            Dim elementToEncrypt As XmlElement = Doc.GetElementsByTagName(ElementName)(0)

            ' Throw an XmlException if the element was not found.
            If elementToEncrypt Is Nothing Then
                Throw New XmlException("The specified element was not found")
            End If

            Dim xmlEncryptedXML As New System.Security.Cryptography.Xml.EncryptedXml()

            ' Encrypt the element.
            Dim encryptedElement() As Byte = xmlEncryptedXML.EncryptData(elementToEncrypt, Key, False)

            ' Construct an EncryptedData object and populate it.
            Dim edElement As New System.Security.Cryptography.Xml.EncryptedData

            edElement.Type = System.Security.Cryptography.Xml.EncryptedXml.XmlEncElementUrl

            Dim encryptionMethod As String = Nothing

            If TypeOf Key Is System.Security.Cryptography.TripleDES Then
                encryptionMethod = System.Security.Cryptography.Xml.EncryptedXml.XmlEncTripleDESUrl
            ElseIf TypeOf Key Is System.Security.Cryptography.DES Then
                encryptionMethod = System.Security.Cryptography.Xml.EncryptedXml.XmlEncDESUrl
            ElseIf TypeOf Key Is System.Security.Cryptography.Rijndael Then
                ' Only key sizes of 128, 192 and 256 bits map to an AES URI.
                Select Case Key.KeySize
                    Case 128
                        encryptionMethod = System.Security.Cryptography.Xml.EncryptedXml.XmlEncAES128Url
                    Case 192
                        encryptionMethod = System.Security.Cryptography.Xml.EncryptedXml.XmlEncAES192Url
                    Case 256
                        encryptionMethod = System.Security.Cryptography.Xml.EncryptedXml.XmlEncAES256Url
                End Select
            Else
                ' Throw an exception if the transform is not in the previous categories
                Throw New System.Security.Cryptography.CryptographicException("The specified algorithm is not supported for XML Encryption.")
            End If

            ' Set the encryption method to the 'encryptionMethod' chosen above
            edElement.EncryptionMethod = New System.Security.Cryptography.Xml.EncryptionMethod(encryptionMethod)

            edElement.CipherData.CipherValue = encryptedElement

            ' Replace the element from the original XmlDocument object with the EncryptedData element.
            System.Security.Cryptography.Xml.EncryptedXml.ReplaceElement(elementToEncrypt, edElement, False)
        End Sub 'Encrypt

        ''' <summary>
        ''' Decrypts the first EncryptedData element in the document and puts the resulting XML back
        ''' in its place. The algorithm object passed in, not the URI stored in the element, decides
        ''' how the bytes are decrypted.
        ''' </summary>
        Private Shared Sub Decrypt(ByVal Doc As XmlDocument, ByVal Alg As System.Security.Cryptography.SymmetricAlgorithm)
            ' Check the args.  
            If Doc Is Nothing Then Throw New ArgumentNullException("Doc")
            If Alg Is Nothing Then Throw New ArgumentNullException("Alg")

            ' Find the EncryptedData element in the XmlDocument. 
            Dim encryptedElement As XmlElement = Doc.GetElementsByTagName("EncryptedData")(0)

            ' If the EncryptedData element was not found, throw an exception. 
            If encryptedElement Is Nothing Then
                Throw New System.Xml.XmlException("The EncryptedData element was not found.")
            End If

            ' Create an EncryptedData object and populate it.
            Dim edElement As New System.Security.Cryptography.Xml.EncryptedData

            edElement.LoadXml(encryptedElement)

            ' Create an EncryptedXml object. 
            Dim exml As New System.Security.Cryptography.Xml.EncryptedXml
            ' Decrypt the element using the symmetric key. 
            Dim rgbOutput() As Byte = exml.DecryptData(edElement, Alg)
            ' Replace the encryptedData element with the plaintext XML element.
            exml.ReplaceData(encryptedElement, rgbOutput)
        End Sub

#End Region

#End Region

#Region "+++++ Encryption - Decryption XML File - DES-ok! "

        ' Decrypt a file. 
        Friend Shared Sub Decrypt_DES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, Optional ByVal ShowErrorMessage As Boolean = False)

            ' Same element handling as the AES reader; only the algorithm object and its 8-byte
            ' key and IV differ.
            Dim Key As New System.Security.Cryptography.DESCryptoServiceProvider
            Try
                Key.Key = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionKey_DES)
                Key.IV = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionIV_DES)

                ' Create an XmlDocument object.
                Dim xmlDoc As New XmlDocument()

                ' Load an XML file into the XmlDocument object.
                xmlDoc.PreserveWhitespace = True
                xmlDoc.Load(myPathAndFileName)

                '::Decrypt(Doc, Alg)
                Decrypt(xmlDoc, Key)

                ' -> myDS_Key
                myDS.ReadXml(New XmlNodeReader(xmlDoc))

            Catch e As Exception
                ' Display the unexpected exception message to the user.
                If ShowErrorMessage Then MsgBox(e.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Finally
                ' Clear the DESCryptoServiceProvider object.
                If Not Key Is Nothing Then Key.Clear()
            End Try
        End Sub

        Friend Shared Sub Encrypt_DES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, ByVal myRootXMLElement As String, Optional ByVal ShowErrorMessage As Boolean = False)

            ' A DESCryptoServiceProvider is a DES instance, so Encrypt tags the data with the DES
            ' URI.
            Dim Key As New System.Security.Cryptography.DESCryptoServiceProvider
            Try
                Key.Key = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionKey_DES)
                Key.IV = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionIV_DES)

                ' Create an XmlDocument object.
                Dim xmlDoc As New XmlDocument()
                xmlDoc.PreserveWhitespace = True

                ' <- myDS_Key 
                Dim sw As Object = New StringWriter
                Dim xw As Object = New XmlTextWriter(sw)
                myDS.WriteXml(xw, XmlWriteMode.IgnoreSchema)

                Dim myXML As Object = sw.ToString

                ' Load an XML file into the XmlDocument object.
                xmlDoc.LoadXml(myXML)

                '::Encrypt(Doc, Alg, ElementToEncrypt)
                Encrypt(xmlDoc, Key, myRootXMLElement)

                ' Save the XmlDocument object.
                xmlDoc.Save(myPathAndFileName)

            Catch e As Exception
                ' Display the unexpected exception message to the user.
                If ShowErrorMessage Then MsgBox(e.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Finally
                ' Clear the DESCryptoServiceProvider object.
                If Not Key Is Nothing Then Key.Clear()
            End Try
        End Sub

#End Region

#Region "+++++++ Encryption - Decryption File - DES - ok! "

        ''' <summary>
        ''' Encrypts a text with DES into a new or overwritten file (FileMode.Create) and then tells
        ''' the user where it was saved. The StreamWriter writes UTF-8.
        ''' </summary>
        Friend Shared Sub Encrypt_DES_File(ByVal myPathAndFileName As String, ByVal myText As String, Optional ByVal ShowErrorMessage As Boolean = False)

            Try
                Dim cspDES As New System.Security.Cryptography.DESCryptoServiceProvider

                With cspDES
                    .Key = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionKey_DES)
                    .IV = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionIV_DES)
                End With

                ' File wird am passenden Ort erstellt
                ' File wird im UTF8 erzeugt
                Dim fsDES As New IO.FileStream(myPathAndFileName, IO.FileMode.Create)
                Dim csDES As New System.Security.Cryptography.CryptoStream(fsDES, cspDES.CreateEncryptor, System.Security.Cryptography.CryptoStreamMode.Write)
                Dim sw As New IO.StreamWriter(csDES)

                sw.Write(myText)
                ' Closing the writer also closes the CryptoStream, which writes the final padded
                ' block, and the file stream beneath it.
                sw.Close()
                MsgBox("Folgende Datei wurde verschlüsselt gespeichert: " + myPathAndFileName, MsgBoxStyle.Information, "Encryption-Modul")
            Catch e As Exception
                ' Display the unexpected exception message to the user.
                If ShowErrorMessage Then MsgBox(e.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        ''' <summary>
        ''' Reads a file written by Encrypt_DES_File back into myText, using the same key and IV.
        ''' The success message appears only when no exception occurred. Errors are silent unless
        ''' ShowErrorMessage is True, and then myText is not assigned.
        ''' </summary>
        Friend Shared Sub Decrypt_DES_File(ByVal myPathAndFileName As String, ByRef myText As String, Optional ByVal ShowErrorMessage As Boolean = False)
            Try
                Dim cspDES As New System.Security.Cryptography.DESCryptoServiceProvider

                With cspDES
                    .Key = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionKey_DES)
                    .IV = System.Text.Encoding.ASCII.GetBytes(Const_EncryptionIV_DES)
                End With

                Using fsDES As New IO.FileStream(myPathAndFileName, IO.FileMode.Open)

                ' In read mode the CryptoStream decrypts while the StreamReader pulls bytes, so
                ' the text is decoded in one pass.
                Dim csDES As New System.Security.Cryptography.CryptoStream(fsDES, cspDES.CreateDecryptor, System.Security.Cryptography.CryptoStreamMode.Read)

                Dim sr As New System.IO.StreamReader(csDES)

                myText = sr.ReadToEnd()

                sr.Close()
                End Using

                MsgBox("Folgende Datei wurde entschlüsselt gelesen: " + myPathAndFileName, MsgBoxStyle.Information, "Decryption-Modul")

            Catch e As Exception
                ' Display the unexpected exception message to the user.
                If ShowErrorMessage Then MsgBox(e.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

#End Region

#Region "### Encryption - test-funtion  "
        ''' <summary>
        ''' Interactive round trip: asks for a text and a target path, encrypts to that file,
        ''' decrypts it again and shows both texts together.
        ''' </summary>
        Friend Shared Sub EncryptionTest_DES()
            Try

                Dim myText As String = InputBox("Bitte geben Sie den zu verschlüsselnden Text ein: ", "Encryptor")
                Dim myText_encrypted As String = String.Empty
                ' Cancelling an input box yields an empty string. An empty path makes both file
                ' methods fail and show their errors, because they are called with
                ' ShowErrorMessage True.
                Dim myPathAndFileName As String = InputBox("Bitte geben Sie den Speicherort ein (Pfad und Dateiname): ", "Encryptor", "C:\Temp\crypto.txt")

                Encrypt_DES_File(myPathAndFileName, myText, True)
                Decrypt_DES_File(myPathAndFileName, myText_encrypted, True)

                MsgBox("alter TExt: " + myText + " - Ergebnis: " + myText_encrypted, MsgBoxStyle.Information, "Ende")

            Catch myException As Exception
                MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub
#End Region

    End Class

#End Region

    Friend Class myZIP

    End Class

#Region "### class CPU - Werte auslesen aus PC "
    Friend Class CPU
        ''' <summary>
        ''' Returns the given property of the first instance of a WMI class that has a value for it,
        ''' or an empty string when none has.
        ''' </summary>
        Private Shared Function Identifier(ByVal wmiClass As String, ByVal wmiProperty As String) As String
            Dim result As String = ""
            Dim mc As New System.Management.ManagementClass(wmiClass)
            Dim moc As System.Management.ManagementObjectCollection = mc.GetInstances

            For Each mo As System.Management.ManagementObject In moc
                If result = "" Then
                    'only return first occurence in moc 
                    Try
                        ' A missing property or a Nothing value throws on ToString here; the empty
                        ' Catch moves on to the next instance.
                        result = mo(wmiProperty).ToString
                        Exit For
                    Catch
                    End Try
                End If
            Next

            Return result
        End Function

        ''' <summary>
        ''' Joins a processor value and a disk signature with "-". The processor part uses UniqueId
        ''' and falls back to ProcessorId when that is empty. When WMI yields neither, the result is
        ''' just "-".
        ''' </summary>
        Friend Shared Function GenerateUniqueComputerID() As String
            Dim result As String = Identifier("Win32_Processor", "UniqueId")
            If result = "" Then result = Identifier("Win32_Processor", "ProcessorId")
            Return result & "-" & Identifier("Win32_DiskDrive", "Signature")
        End Function

        ''' <summary>
        ''' Queries Win32_DiskDrive in the local machine's root\cimv2 namespace. It returns the
        ''' Signature of the last drive that reports one, since each match overwrites the previous.
        ''' Any error during the query or loop returns an empty string.
        ''' </summary>
        Friend Shared Function GetHardDriveSignature() As String
            Dim scope As System.Management.ManagementScope = _
            New System.Management.ManagementScope _
            ("\\" & Environment.MachineName & "\root\cimv2")
            'Create query used to gather drive information 
            Dim query As System.Management.SelectQuery = _
            New System.Management.SelectQuery("Select * from Win32_DiskDrive")
            Dim search As System.Management.ManagementObjectSearcher = _
            New System.Management.ManagementObjectSearcher(scope, query)

            Dim info As String = ""
            Try
                For Each instance As System.Management.ManagementObject In search.Get()
                    For Each prop As System.Management.PropertyData In instance.Properties
                        If Not prop.Value Is Nothing Then
                            If prop.Name = "Signature" Then
                                info = prop.Value.ToString
                            End If
                        End If
                    Next
                Next
            Catch
                'swallow error 
                Return ""
            End Try
            Return info
        End Function
    End Class
#End Region

#Region "### Type Dictonaries "
    ''' <summary>
    ''' Aufbau eines Keys: Key, Name, KeyType, Quersummen- und Sicherheitscode-Angaben
    ''' sowie der Wert als Klartext und als Code.
    ''' </summary>
    Friend Class KeyObject
        ''' <summary>
        ''' Identity and flags are set only by the constructors, while the plain text and the code
        ''' change through the write-only setters during encoding and loading.
        ''' </summary>
        Private xKey As String = String.Empty
        Private xName As String = String.Empty
        ''' <summary>
        ''' Holds one of the KeyType identifier strings; Select Case compares it by value to pick
        ''' the code shift and chunk width.
        ''' </summary>
        Private xKeyType As String = String.Empty
        Private xIstQuersumme As Boolean = False
        ''' <summary>
        ''' Key of the entry whose code this checksum is computed from; empty for entries that are
        ''' not checksums.
        ''' </summary>
        Private xIstQuersummeVonKey As String = String.Empty
        Private xKeyValue_String As String = String.Empty
        ''' <summary>
        ''' An empty code is how the encoding steps recognize entries that still need processing.
        ''' </summary>
        Private xKeyValue_Code As String = String.Empty
        Private xIstSicherheitscode As Boolean = False
        ''' <summary>
        ''' Holds a Sicherheitscode_Type identifier. The five-argument constructor leaves it empty
        ''' and the flag False, so those entries are never treated as fixed-text entries.
        ''' </summary>
        Private xIstSicherheitscode_Type As String = String.Empty

        Friend ReadOnly Property Key() As String
            Get
                Return xKey
            End Get
        End Property

        Friend ReadOnly Property Name() As String
            Get
                Return xName
            End Get
        End Property

        Friend ReadOnly Property KeyType() As String
            Get
                Return xKeyType
            End Get
        End Property

        Friend ReadOnly Property IstQuersumme() As Boolean
            Get
                Return xIstQuersumme
            End Get
        End Property

        Friend ReadOnly Property IstQuersummeVonKey() As String
            Get
                Return xIstQuersummeVonKey
            End Get
        End Property

        Friend ReadOnly Property IstSicherheitscode() As Boolean
            Get
                Return xIstSicherheitscode
            End Get
        End Property

        Friend ReadOnly Property IstSicherheitscode_Type() As String
            Get
                Return xIstSicherheitscode_Type
            End Get
        End Property

        Friend ReadOnly Property KeyValue_String() As String
            Get
                Return xKeyValue_String
            End Get
        End Property

        Friend ReadOnly Property KeyValue_Code() As String
            Get
                Return xKeyValue_Code
            End Get
        End Property

        ''' <summary>
        ''' Writing goes through separate write-only properties, so reading and writing an entry use
        ''' different property names.
        ''' </summary>
        Friend WriteOnly Property SetKeyValue_String() As String
            Set(ByVal value As String)
                xKeyValue_String = value
            End Set
        End Property

        Friend WriteOnly Property SetKeyValue_Code() As String
            Set(ByVal value As String)
                xKeyValue_Code = value
            End Set
        End Property

        ''' <summary>
        ''' Constructor for plain-value and checksum entries; the fixed-text flag stays False.
        ''' </summary>
        Public Sub New(ByVal myKey As String, ByVal myName As String, ByVal myKeyType As String, ByVal myIstQuersumme As Boolean, ByVal myIstQuersummeVonKey As String)
            xKey = myKey
            xName = myName
            xKeyType = myKeyType
            xIstQuersumme = myIstQuersumme
            xIstQuersummeVonKey = myIstQuersummeVonKey
        End Sub

        ''' <summary>
        ''' Constructor for fixed-text entries, which also carry the flag and the
        ''' Sicherheitscode_Type identifier.
        ''' </summary>
        Public Sub New(ByVal myKey As String, ByVal myName As String, ByVal myKeyType As String, ByVal myIstQuersumme As Boolean, ByVal myIstQuersummeVonKey As String, _
                        ByVal myIstSicherheitscode As Boolean, ByVal myIstSicherheitscode_Type As String)
            xKey = myKey
            xName = myName
            xKeyType = myKeyType
            xIstQuersumme = myIstQuersumme
            xIstQuersummeVonKey = myIstQuersummeVonKey
            xIstSicherheitscode = myIstSicherheitscode
            xIstSicherheitscode_Type = myIstSicherheitscode_Type
        End Sub
    End Class

    ''' <summary>
    ''' Each type has an identifier string, a shift added to every table code when encoding and
    ''' subtracted when decoding, and the chunk width of one encoded character. Table codes run from
    ''' 1001 to 8007, so shifts 0 and 7 keep four digits. A shift of 50055 lifts every code to five
    ''' digits, for example 2001 to 52056. The shifts are strings, converted to numbers where they
    ''' are used.
    ''' </summary>
    Friend Class KeyType
        Friend Shared Type0 As String = "90000"
        Friend Shared Type0_codeshift As String = "0"
        Friend Shared Type0_keylength As Integer = 4
        '
        Friend Shared Type1 As String = "90001"
        Friend Shared Type1_codeshift As String = "7"
        Friend Shared Type1_keylength As Integer = 4
        '
        Friend Shared Type2 As String = "90002"
        Friend Shared Type2_codeshift As String = "50055"  'damit laenge des keys einheitlich 5 ist d.h. 5105X
        Friend Shared Type2_keylength As Integer = 5
    End Class

    ''' <summary>
    ''' Identifiers for the two fixed-text kinds, paired with the texts they stand for, which come
    ''' from the outer class's private constants.
    ''' </summary>
    Friend Class Sicherheitscode_Type
        Friend Shared Type1 As String = "80000"
        Friend Shared Type1_code As String = mySecurityCode1
        Friend Shared Type2 As String = "80001"
        Friend Shared Type2_code As String = mySecurityCode2
    End Class
#End Region

#Region "### Key Funktionen "

#Region "/++ Sortedlist befüllen mit Key und zugehörigem Keycode als String "
    ''' <summary>
    ''' Fills the table that maps four-digit codes to single characters, grouped by leading digit as
    ''' the comments show. Encoding finds a character's code with IndexOfValue, and decoding finds a
    ''' code's character by key. Each code must map to one character and each character to one code,
    ''' or IndexOfValue returns only the first match. Characters not listed cannot be encoded.
    ''' </summary>
    Private Shared Sub GetKey_LoadList_Code(ByRef mySortedList As SortedList(Of String, String))
        Try
            Dim myDictionary As SortedList(Of String, String) = mySortedList
            ' myDictionary is only another reference to the caller's list, so clearing and filling
            ' it changes that list.
            myDictionary.Clear()

            ' Sonderzeichen 8xxx
            myDictionary.Add("8001", " ")
            ' Sonderbuchstaben 8xxx
            myDictionary.Add("8002", "Ä")
            myDictionary.Add("8003", "Ü")
            myDictionary.Add("8004", "Ö")
            myDictionary.Add("8005", "ä")
            myDictionary.Add("8006", "ü")
            myDictionary.Add("8007", "ö")

            ' Buchstaben 2xxx
            myDictionary.Add("2001", "A")
            myDictionary.Add("2002", "B")
            myDictionary.Add("2003", "C")
            myDictionary.Add("2004", "D")
            myDictionary.Add("2005", "E")
            myDictionary.Add("2006", "F")
            myDictionary.Add("2007", "G")
            myDictionary.Add("2008", "H")
            myDictionary.Add("2009", "I")
            myDictionary.Add("2010", "J")
            myDictionary.Add("2011", "K")
            myDictionary.Add("2012", "L")
            myDictionary.Add("2013", "M")
            myDictionary.Add("2014", "N")
            myDictionary.Add("2015", "O")
            myDictionary.Add("2016", "P")
            myDictionary.Add("2017", "Q")
            myDictionary.Add("2018", "R")
            myDictionary.Add("2019", "S")
            myDictionary.Add("2020", "T")
            myDictionary.Add("2021", "U")
            myDictionary.Add("2022", "V")
            myDictionary.Add("2023", "W")
            myDictionary.Add("2024", "X")
            myDictionary.Add("2025", "Y")
            myDictionary.Add("2026", "Z")

            myDictionary.Add("3001", "a")
            myDictionary.Add("3002", "b")
            myDictionary.Add("3003", "c")
            myDictionary.Add("3004", "d")
            myDictionary.Add("3005", "e")
            myDictionary.Add("3006", "f")
            myDictionary.Add("3007", "g")
            myDictionary.Add("3008", "h")
            myDictionary.Add("3009", "i")
            myDictionary.Add("3010", "j")
            myDictionary.Add("3011", "k")
            myDictionary.Add("3012", "l")
            myDictionary.Add("3013", "m")
            myDictionary.Add("3014", "n")
            myDictionary.Add("3015", "o")
            myDictionary.Add("3016", "p")
            myDictionary.Add("3017", "q")
            myDictionary.Add("3018", "r")
            myDictionary.Add("3019", "s")
            myDictionary.Add("3020", "t")
            myDictionary.Add("3021", "u")
            myDictionary.Add("3022", "v")
            myDictionary.Add("3023", "w")
            myDictionary.Add("3024", "x")
            myDictionary.Add("3025", "y")
            myDictionary.Add("3026", "z")

            ' Zahlen 4xxx
            myDictionary.Add("4001", "1")
            myDictionary.Add("4002", "2")
            myDictionary.Add("4003", "3")
            myDictionary.Add("4004", "4")
            myDictionary.Add("4005", "5")
            myDictionary.Add("4006", "6")
            myDictionary.Add("4007", "7")
            myDictionary.Add("4008", "8")
            myDictionary.Add("4009", "9")
            myDictionary.Add("4010", "0")

            ' Sonderzeichen 1xxx
            myDictionary.Add("1001", "!")
            myDictionary.Add("1002", "§")
            myDictionary.Add("1003", "$")
            myDictionary.Add("1004", "%")
            myDictionary.Add("1005", "&")
            myDictionary.Add("1006", "/")
            myDictionary.Add("1007", "(")
            myDictionary.Add("1008", ")")
            myDictionary.Add("1009", "=")
            myDictionary.Add("1010", "?")
            myDictionary.Add("1011", "*")
            myDictionary.Add("1012", "+")
            myDictionary.Add("1013", "'")
            myDictionary.Add("1014", "#")
            myDictionary.Add("1015", "-")
            myDictionary.Add("1016", "_")
            myDictionary.Add("1017", ";")
            myDictionary.Add("1018", ",")
            myDictionary.Add("1019", ":")
            myDictionary.Add("1020", ".")
            myDictionary.Add("1021", "<")
            myDictionary.Add("1022", ">")
            ' Sonderbuchstaben 
            myDictionary.Add("1023", "ß")

            ' Dropping the alias leaves the caller's list filled.
            myDictionary = Nothing

        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#Region "/++++ Char in entsprechenden Key umwandeln"
    ''' <summary>
    ''' Turns one character into its code, the table code plus the type's shift, as a decimal
    ''' string. Example with Type2: "A" has table code 2001, so the result is 50055 + 2001 =
    ''' "52056", and myQuersumme becomes 18. A character missing from the table returns an empty
    ''' string, appends an error text and leaves myQuersumme untouched.
    ''' </summary>
    Private Shared Function GetKey_CharToCode(ByRef myErrorMessage As String, ByVal myChar As Char, ByVal myKeyType As String, ByRef myQuersumme As Integer) As String
        GetKey_CharToCode = String.Empty

        Try
            Dim myList_CodeToChar As New SortedList(Of String, String)
            ' The table is rebuilt on every call, so once per encoded character.
            GetKey_LoadList_Code(myList_CodeToChar)
            Dim myCodeShift As Integer = 0
            ' An unrecognized type leaves the shift at 0, so its codes equal Type0 codes.
            Select Case myKeyType
                Case KeyType.Type0
                    myCodeShift = KeyType.Type0_codeshift
                Case KeyType.Type1
                    myCodeShift = KeyType.Type1_codeshift
                Case KeyType.Type2
                    myCodeShift = KeyType.Type2_codeshift
            End Select
            Dim myChar_Value As Char = myChar
            If myList_CodeToChar.ContainsValue(myChar_Value) Then
                Dim myCode As Long = myCodeShift + Long.Parse(myList_CodeToChar.Keys(myList_CodeToChar.IndexOfValue(myChar_Value)))
                GetKey_CharToCode = myCode.ToString
                myQuersumme = GetKey_Quersumme_IntegerString(GetKey_CharToCode)
                If myQuersumme = -1 Then
                    myErrorMessage += "Fehler beim Entschlüsseln!" & vbNewLine
                End If
            Else
                myErrorMessage += "Fehler beim Verschlüsseln!" & vbNewLine
            End If
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
#End Region

#Region "/++++ Code in entsprechenden Key umwandeln"
    ''' <summary>
    ''' Inverse of GetKey_CharToCode: subtracts the type's shift from the numeric chunk and looks
    ''' the result up in the table. Example with Type2: "52056" minus 50055 gives 2001, which maps
    ''' to "A". A number with no table entry returns an empty string and appends an error text.
    ''' </summary>
    Private Shared Function GetKey_CodeToChar(ByRef myErrorMessage As String, ByVal myCode As String, ByVal myKeyType As Integer) As String
        GetKey_CodeToChar = String.Empty

        Try
            Dim myList_CodeToChar As New SortedList(Of String, String)
            GetKey_LoadList_Code(myList_CodeToChar)
            Dim myCodeShift As Integer = 0
            Select Case myKeyType
                Case KeyType.Type0
                    myCodeShift = -1 * KeyType.Type0_codeshift
                Case KeyType.Type1
                    myCodeShift = -1 * KeyType.Type1_codeshift
                Case KeyType.Type2
                    myCodeShift = -1 * KeyType.Type2_codeshift
            End Select
            ' A chunk that is not a number makes Long.Parse throw, which the catch block reports
            ' in a message box.
            Dim myCode_Long As Long = Long.Parse(myCode) + myCodeShift
            Dim myCode_String As String = myCode_Long.ToString

            If myList_CodeToChar.ContainsKey(myCode_String) Then
                GetKey_CodeToChar = myList_CodeToChar(myCode_String)
            Else
                myErrorMessage += "Fehler beim Entschlüsseln!" & vbNewLine
            End If
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function
#End Region

#End Region

End Class
