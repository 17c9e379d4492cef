Namespace EVLAREL_Security
''' <summary>
''' Builds and reads a key file: a single-row DataTable with one string column per entry of a key
''' list, written to XML either plain or through the AES or DES helpers of Encryption. Each
''' character of a value is turned into a numeric code by looking it up in a fixed character table
''' and adding a shift that depends on the entry's key type; reading reverses this chunk by chunk.
''' Integrity entries hold the digit sum of another entry's code, forming chains such as k1 → k2 →
''' k3 → k4, and two entries hold fixed security codes. Creation fills string values, encodes them,
''' adds security codes, then derives checksums before writing. Loading decodes every column and
''' then runs the checksum and security-code checks.
''' </summary>
Friend Class EncryptionTools

#Region "Newcode - 01.03.2013"

#Region "Schlüsseldatei erzeugen - Neu - 30.04.2013"
    ''' <summary>
    ''' Prepares the DataSet for a key file by adding a table named myDataTableName_KeyFile with one
    ''' String column per key of mySortedList_Key. If a table with that name already exists, its
    ''' rows are cleared when myClearOldData is set; when myClearOldTable is False the method
    ''' returns at once and the existing table is kept unchanged. The callers in this class always
    ''' pass a newly created DataSet, so in practice a new table is built every time.
    ''' </summary>
    Private Shared Sub Add_DT_key(ByRef myDataSet As DataSet, ByRef mySortedList_Key As System.Collections.Generic.SortedList(Of String, KeyObject), _
                                  myDataTableName_KeyFile As String, _
                                  Optional myClearOldData As Boolean = True, Optional myClearOldTable As Boolean = True)
        Try
            Dim myColumnName As String

            If myDataSet.Tables.Contains(myDataTableName_KeyFile) = True Then
                If myClearOldData = True Then
                    myDataSet.Tables.Item(myDataTableName_KeyFile).Clear()
                End If
                If myClearOldTable = True Then
                    myDataSet.Tables.Item(myDataTableName_KeyFile).Dispose()
                Else
                    ' Leaves the existing table and its columns as they are; no new columns are
                    ' added.
                    Exit Sub
                End If
            End If

            Dim new_DataTable As New DataTable(myDataTableName_KeyFile)

            With new_DataTable
                .Clear()
                ' Columns follow the SortedList's key order, so the column index of an entry
                ' depends on how its key sorts, e.g. "k1", "k10", "k11" come before "k2". All
                ' columns are strings because every stored value is a string of digits.
                For Each myColumnName In mySortedList_Key.Keys
                    .Columns.Add(myColumnName, GetType(String))
                Next
            End With

            myDataSet.Tables.Add(new_DataTable)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Encodes a whole string by concatenating the code of each character from GetKey_CharToCode,
    ''' and also returns in myQuersumme the sum of the per-character digit sums. Messages for
    ''' individual characters are collected into myErrorMessage rather than stopping the loop, so
    ''' characters missing from the table are skipped and the remaining ones are still encoded.
    ''' Example with KeyType.Type1 and input "A1": "A" gives 2001 + 7 = "2008" and "1" gives 4001 +
    ''' 7 = "4008", so the result is "20084008" and myQuersumme is 10 + 12 = 22.
    ''' </summary>
    Private Shared Function GetKey_Verschluesseln(ByRef myErrorMessage As String, myString As String, myKeyType As String, ByRef myQuersumme As Integer) As String
        GetKey_Verschluesseln = String.Empty
        Try
            Dim myCurrentQuersumme As Integer = 0
            Dim myNewString As String
            myErrorMessage = String.Empty
            myQuersumme = 0

            myNewString = String.Empty
            For Each singlechar As Char In myString
                ' A fresh buffer per character keeps each lookup's message separate before it is
                ' appended.
                Dim myErrorMessage_Buffer As String = String.Empty
                myNewString = myNewString & GetKey_CharToCode(myErrorMessage_Buffer, singlechar, myKeyType, myCurrentQuersumme)
                ' myCurrentQuersumme is set by GetKey_CharToCode only when the character was
                ' found, so an unknown character adds whatever value was left from the previous
                ' character.
                myQuersumme = myQuersumme + myCurrentQuersumme
                If myErrorMessage_Buffer.Length > 0 Then
                    myErrorMessage = myErrorMessage & myErrorMessage_Buffer
                End If
            Next
            GetKey_Verschluesseln = myNewString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Function

    ''' <summary>
    ''' Decodes a string produced by GetKey_Verschluesseln by cutting it into fixed-length chunks,
    ''' one per original character, and mapping each chunk back through GetKey_CodeToChar. The chunk
    ''' length comes from the key type, so the same type used for encoding must be supplied here;
    ''' the encoded text is expected to be a whole number of chunks.
    ''' </summary>
    Private Shared Function GetKey_Entschluesseln(ByRef myErrorMessage As String, myString As String, myKeyType As String) As String
        GetKey_Entschluesseln = String.Empty
        Try
            Dim myNewString As String
            Dim myCodeLength As Integer = 0
            myErrorMessage = String.Empty

            ' Chunk length must match the number of digits a shifted code has for that type: 4 for
            ' Type0 and Type1, 5 for Type2.
            Select Case myKeyType
                Case KeyType.Type0
                    myCodeLength = KeyType.Type0_keylength
                Case KeyType.Type1
                    myCodeLength = KeyType.Type1_keylength
                Case KeyType.Type2
                    myCodeLength = KeyType.Type2_keylength
            End Select

            myNewString = String.Empty
            ' Example: a Type2 value "5205652057" has length 10, giving 10 / 5 = 2 chunks, "52056"
            ' and "52057".
            Dim myStringArrayCount As Integer = CInt(myString.Length / myCodeLength)
            Dim myPos As Integer = 0
            For i = 1 To myStringArrayCount
                Dim myErrorMessage_Buffer As String = String.Empty
                ' The key type string is converted to an integer because GetKey_CodeToChar takes
                ' the type as an Integer and compares it against the type strings in its Select
                ' Case.
                Dim singlechar As Char = GetKey_CodeToChar(myErrorMessage_Buffer, myString.Substring(myPos, myCodeLength), CInt(myKeyType))
                myPos = myPos + myCodeLength
                myNewString = myNewString & singlechar
                If myErrorMessage_Buffer.Length > 0 Then
                    myErrorMessage = myErrorMessage & myErrorMessage_Buffer
                End If
            Next
            GetKey_Entschluesseln = myNewString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try
    End Function

#End Region

    ''' <summary>
    ''' Describes one entry of the key file: its column key, a display name, the key type that
    ''' selects the code shift, whether it is a checksum of another entry, and whether it carries a
    ''' fixed security code. The identity fields are set only through the constructors; the plain
    ''' value and the encoded value stay writable through the two write-only setters so creation and
    ''' loading can fill them in.
    ''' </summary>
    Friend Class KeyObject
        Private xKey As String = String.Empty
        Friend ReadOnly Property Key() As String
            Get
                Return xKey
            End Get
        End Property
        Private xName As String = String.Empty
        Friend ReadOnly Property Name() As String
            Get
                Return xName
            End Get
        End Property
        Private xKeyType As String = String.Empty
        Friend ReadOnly Property KeyType() As String
            Get
                Return xKeyType
            End Get
        End Property

        Private xIstQuersumme As Boolean = False
        Friend ReadOnly Property IstQuersumme() As Boolean
            Get
                Return xIstQuersumme
            End Get
        End Property
        ''' <summary>
        ''' Key of the entry whose encoded value this checksum entry is derived from, e.g. "k1" for
        ''' "k2". It is only meaningful when IstQuersumme is True and must name an entry in the same
        ''' list, since the checks look it up by key.
        ''' </summary>
        Private xIstQuersummeVonKey As String = String.Empty
        Friend ReadOnly Property IstQuersummeVonKey() As String
            Get
                Return xIstQuersummeVonKey
            End Get
        End Property

        ''' <summary>
        ''' Plain text form of the value: the input when creating a file, or the decoded column
        ''' content after loading.
        ''' </summary>
        Private xKeyValue_String As String = String.Empty
        Friend ReadOnly Property KeyValue_String() As String
            Get
                Return xKeyValue_String
            End Get
        End Property
        ''' <summary>
        ''' Encoded digit string as written to the file. The creation steps treat an empty code as
        ''' "not yet set", so they fill each entry only once.
        ''' </summary>
        Private xKeyValue_Code As String = String.Empty
        Friend ReadOnly Property KeyValue_Code() As String
            Get
                Return xKeyValue_Code
            End Get
        End Property

        ''' <summary>
        ''' Write-only setters are the only way to change the two values after construction; every
        ''' other field is fixed by the constructor.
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

        Private xIstSicherheitscode As Boolean = False
        Friend ReadOnly Property IstSicherheitscode() As Boolean
            Get
                Return xIstSicherheitscode
            End Get
        End Property

        Private xIstSicherheitscode_Type As String = String.Empty
        Friend ReadOnly Property IstSicherheitscode_Type() As String
            Get
                Return xIstSicherheitscode_Type
            End Get
        End Property

        Public Sub New(myKey As String, myName As String, myKeyType As String, myIstQuersumme As Boolean, myIstQuersummeVonKey As String)
            xKey = myKey
            xName = myName
            xKeyType = myKeyType
            xIstQuersumme = myIstQuersumme
            xIstQuersummeVonKey = myIstQuersummeVonKey
        End Sub
        ''' <summary>
        ''' Overload for security-code entries: it also records the security code type, which
        ''' selects which constant from Sicherheitscode_Type is encoded and later compared.
        ''' </summary>
        Public Sub New(myKey As String, myName As String, myKeyType As String, myIstQuersumme As Boolean, myIstQuersummeVonKey As String, _
                       myIstSicherheitscode As Boolean, myIstSicherheitscode_Type As String)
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
    ''' Key types identified by five-digit strings, each with a code shift added to every character
    ''' code and the resulting code length. The shifts are stored as strings and converted to
    ''' Integer where they are used.
    ''' </summary>
    Friend Class KeyType
        Friend Shared Type0 As String = "90000"
        Friend Shared Type0_codeshift As String = "0"
        ''' <summary>
        ''' Table codes run from 1001 to 8007, so adding 0 keeps them four digits.
        ''' </summary>
        Friend Shared Type0_keylength As Integer = 4

        Friend Shared Type1 As String = "90001"
        Friend Shared Type1_codeshift As String = "7"
        ''' <summary>
        ''' Adding 7 gives at most 8007 + 7 = 8014, still four digits, which is why the length stays
        ''' 4.
        ''' </summary>
        Friend Shared Type1_keylength As Integer = 4

        Friend Shared Type2 As String = "90002"
        Friend Shared Type2_codeshift As String = "50055"
        ''' <summary>
        ''' Adding 50055 moves 1001..8007 to 51056..58062, all five digits, which the decoder relies
        ''' on when it cuts chunks of 5.
        ''' </summary>
        Friend Shared Type2_keylength As Integer = 5
    End Class

    ''' <summary>
    ''' Maps the two security code type identifiers to the fixed codes held in Konstanten; creation
    ''' encodes these codes into the entries marked as security codes and loading compares the
    ''' decoded text with them.
    ''' </summary>
    Friend Class Sicherheitscode_Type
        Friend Shared Type1 As String = "80000"
        Friend Shared Type1_code As String = Konstanten.mySecurityCode1

        Friend Shared Type2 As String = "80001"
        Friend Shared Type2_code As String = Konstanten.mySecurityCode2
    End Class

    ''' <summary>
    ''' Returns the digit sum of a string that should contain only decimal digits, or -1 as soon as
    ''' any character is not a digit. Example: "40084015" gives 4+0+0+8+4+0+1+5 = 22. An empty
    ''' string gives 0 because the loop never runs.
    ''' </summary>
    Private Shared Function GetKey_Quersumme_IntegerString(myIntegerString As String) As Integer
        GetKey_Quersumme_IntegerString = -1
        Try
            Dim myQuersumme As Integer = 0
            Dim myCurrentInt As Integer
            For Each singlechar As Char In myIntegerString
                ' Each character is parsed on its own, so "12" counts as 1 + 2 = 3, not as twelve.
                If Integer.TryParse(singlechar, myCurrentInt) = True Then
                    myQuersumme = myQuersumme + myCurrentInt
                Else
                    Exit Function
                End If
            Next
            GetKey_Quersumme_IntegerString = myQuersumme
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    Private Shared Sub GetKey_KeyFile_DataSet_erstellen(ByRef myDataTableDefinition As DataTable, localUserRight As String, localUserName As String, localUserPasswort As String, localKeyBerater As String, localMandanteneinschraenkung As String, localSicherheitscode1 As String, localSicherheitscode2 As String, localAusstellungsdatum As Date, localAussteller As String)

        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the encoded values of all entries as one new row of myDataTable, placing each
    ''' KeyValue_Code in the column named after the entry's key. Entries without a matching column
    ''' are reported in myErrorMessage and their slot in the row stays Nothing. Returns True only
    ''' when every entry found its column.
    ''' </summary>
    Private Shared Function CreateKeyFile_FillDataTable_SortedList(ByRef myDataTable As DataTable, ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String) As Boolean
        CreateKeyFile_FillDataTable_SortedList = False
        Try
            Dim myNewRow() As Object
            ' One slot per entry, which matches the table built by Add_DT_key from the same list,
            ' so column indexes stay inside the array.
            myNewRow = New Object(0 To myKeyCodeList.Values.Count - 1) {}
            myErrorMessage = String.Empty
            Dim i As Integer = 0
            For Each KeyTypeCode In myKeyCodeList.Values
                If myDataTable.Columns.Contains(KeyTypeCode.Key) = True Then
                    myNewRow.SetValue(KeyTypeCode.KeyValue_Code, myDataTable.Columns.IndexOf(KeyTypeCode.Key))
                Else
                    myErrorMessage = myErrorMessage & "Fehler beim Speichern der Schlüsseldatei. " & KeyTypeCode.Key & vbCrLf
                End If
            Next
            ' The row is added even when some columns were missing, so a partially filled row is
            ' still written.
            myDataTable.Rows.Add(myNewRow)
            If myErrorMessage.Length = 0 Then
                CreateKeyFile_FillDataTable_SortedList = True
            Else
                CreateKeyFile_FillDataTable_SortedList = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Fills the given list with the fixed character table: keys are four-digit codes, values are
    ''' single characters. Code groups are 1xxx for punctuation, 2xxx for upper case, 3xxx for lower
    ''' case, 4xxx for digits and 8xxx for space and umlauts. Only characters listed here can be
    ''' encoded; anything else makes GetKey_CharToCode report an error.
    ''' </summary>
    Private Shared Sub GetKey_LoadList_Code(ByRef mySortedList As SortedList(Of String, String))
        Try
            ' Refers to the same list object as the argument, so the additions below fill the
            ' caller's list.
            Dim myKey_CodeTabelle As SortedList(Of String, String) = mySortedList
            With myKey_CodeTabelle
                ' Clearing first lets the method reuse a list without Add throwing on duplicate
                ' keys.
                .Clear()
                .Add("8001", " ")
                .Add("8002", "Ä")
                .Add("8003", "Ü")
                .Add("8004", "Ö")
                .Add("8005", "ä")
                .Add("8006", "ü")
                .Add("8007", "ö")
                .Add("2001", "A")
                .Add("2002", "B")
                .Add("2003", "C")
                .Add("2004", "D")
                .Add("2005", "E")
                .Add("2006", "F")
                .Add("2007", "G")
                .Add("2008", "H")
                .Add("2009", "I")
                .Add("2010", "J")
                .Add("2011", "K")
                .Add("2012", "L")
                .Add("2013", "M")
                .Add("2014", "N")
                .Add("2015", "O")
                .Add("2016", "P")
                .Add("2017", "Q")
                .Add("2018", "R")
                .Add("2019", "S")
                .Add("2020", "T")
                .Add("2021", "U")
                .Add("2022", "V")
                .Add("2023", "W")
                .Add("2024", "X")
                .Add("2025", "Y")
                .Add("2026", "Z")
                .Add("3001", "a")
                .Add("3002", "b")
                .Add("3003", "c")
                .Add("3004", "d")
                .Add("3005", "e")
                .Add("3006", "f")
                .Add("3007", "g")
                .Add("3008", "h")
                .Add("3009", "i")
                .Add("3010", "j")
                .Add("3011", "k")
                .Add("3012", "l")
                .Add("3013", "m")
                .Add("3014", "n")
                .Add("3015", "o")
                .Add("3016", "p")
                .Add("3017", "q")
                .Add("3018", "r")
                .Add("3019", "s")
                .Add("3020", "t")
                .Add("3021", "u")
                .Add("3022", "v")
                .Add("3023", "w")
                .Add("3024", "x")
                .Add("3025", "y")
                .Add("3026", "z")
                .Add("4001", "1")
                .Add("4002", "2")
                .Add("4003", "3")
                .Add("4004", "4")
                .Add("4005", "5")
                .Add("4006", "6")
                .Add("4007", "7")
                .Add("4008", "8")
                .Add("4009", "9")
                .Add("4010", "0")
                .Add("1001", "!")
                .Add("1002", "§")
                .Add("1003", "$")
                .Add("1004", "%")
                .Add("1005", "&")
                .Add("1006", "/")
                .Add("1007", "(")
                .Add("1008", ")")
                .Add("1009", "=")
                .Add("1010", "?")
                .Add("1011", "*")
                .Add("1012", "+")
                .Add("1013", "'")
                .Add("1014", "#")
                .Add("1015", "-")
                .Add("1016", "_")
                .Add("1017", ";")
                .Add("1018", ",")
                .Add("1019", ":")
                .Add("1020", ".")
                .Add("1021", "<")
                .Add("1022", ">")
                .Add("1023", "ß")
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    ''' <summary>
    ''' Converts one character to its code string for the given key type and returns its digit sum
    ''' in myQuersumme. The character is found by value in the code table, its four-digit key is
    ''' parsed as a number and the type's shift is added; an unknown key type leaves the shift at 0.
    ''' A character missing from the table yields an empty string and a message, and myQuersumme is
    ''' left unchanged.
    ''' </summary>
    Private Shared Function GetKey_CharToCode(ByRef myErrorMessage As String, myChar As Char, myKeyType As String, ByRef myQuersumme As Integer) As String

        GetKey_CharToCode = String.Empty

        Try
            Dim myCodeShift As Integer
            ' The table is rebuilt on every call, so encoding a string of n characters builds it n
            ' times.
            Dim myKey_CodeTabelle As New SortedList(Of String, String)
            GetKey_LoadList_Code(myKey_CodeTabelle)

            Dim myTemp As Long
            myCodeShift = 0
            Select Case myKeyType
                Case KeyType.Type0
                    myCodeShift = KeyType.Type0_codeshift
                Case KeyType.Type1
                    myCodeShift = KeyType.Type1_codeshift
                Case KeyType.Type2
                    myCodeShift = KeyType.Type2_codeshift
            End Select

            ' Lookup goes from character to key via IndexOfValue. Example for "B" with Type2: key
            ' "2002" plus 50055 gives 52057, returned as "52057" with digit sum 19.
            If myKey_CodeTabelle.ContainsValue(myChar) = True Then
                myTemp = myCodeShift + Long.Parse(myKey_CodeTabelle.Keys(myKey_CodeTabelle.IndexOfValue(myChar)))
                GetKey_CharToCode = myTemp.ToString
                ' The code consists only of digits, so -1 here would only come from a non-digit in
                ' the number's text.
                myQuersumme = GetKey_Quersumme_IntegerString(GetKey_CharToCode)
                If myQuersumme = -1 Then
                    myErrorMessage = myErrorMessage & "Fehler beim Entschlüsseln!" & vbCrLf
                End If
            Else
                myErrorMessage = myErrorMessage & "Fehler beim Verschlüsseln!" & vbCrLf
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Reverses GetKey_CharToCode for one chunk: the chunk is parsed as a number, the type's shift
    ''' is subtracted and the result is looked up as a table key. A chunk whose unshifted value is
    ''' not a table key yields an empty string and a message. A chunk that is not a number throws,
    ''' which ends in the message box of the Catch.
    ''' </summary>
    Private Shared Function GetKey_CodeToChar(ByRef myErrorMessage As String, myCode As String, myKeyType As Integer) As String
        GetKey_CodeToChar = String.Empty
        Try
            Dim myCodeShift As Integer

            Dim myKey_CodeTabelle As New SortedList(Of String, String)
            GetKey_LoadList_Code(myKey_CodeTabelle)

            Dim myTemp As Long
            myCodeShift = 0
            Select Case myKeyType
                Case KeyType.Type0
                    ' The shift is negated so the same addition below undoes the encoding.
                    myCodeShift = -1 * KeyType.Type0_codeshift
                Case KeyType.Type1
                    myCodeShift = -1 * KeyType.Type1_codeshift
                Case KeyType.Type2
                    myCodeShift = -1 * KeyType.Type2_codeshift
            End Select

            ' Example: Type1 chunk "2008" gives 2008 - 7 = 2001, which maps to "A".
            myTemp = Long.Parse(myCode) + myCodeShift
            Dim myString As String = myTemp.ToString
            If myKey_CodeTabelle.ContainsKey(myString) = True Then
                GetKey_CodeToChar = myKey_CodeTabelle.Item(myString)
            Else
                myErrorMessage = myErrorMessage & "Fehler beim Entschlüsseln!" & vbCrLf
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#Region "Schlüsseldatei erstellen und laden"

#Region "Create"

    ''' <summary>
    ''' Creates the key file from eight plain values. It loads the entry definitions, assigns the
    ''' inputs to their data entries, builds the empty table, then runs the encoding, security-code
    ''' and checksum steps in that order before writing the single row. The target folder comes from
    ''' myPath_Target when it exists, otherwise from a folder dialog. An existing file of the same
    ''' name is deleted first. Returns the full path used; if the dialog is cancelled the path stays
    ''' empty.
    ''' </summary>
    Friend Shared Function CreateKeyFile_DLGBJA(FileEncoding As String, ByRef myErrorMessage As String, myPath_Target As String, yAdd_ThisText_ToKeyFile As String, myPath_WorkingDirectory As String, _
                                                ByRef k1 As String, ByRef k11 As String, ByRef k12 As String, ByRef k15 As String, ByRef k19 As String, ByRef k20 As String, ByRef k21 As String, ByRef k22 As String) As String
        CreateKeyFile_DLGBJA = String.Empty
        Try
            Dim myDataSetName_KeyFile_dlgbja As String = Konstanten.myConstDataSetName_KeyFile_dlgbja
            Dim myDataTableName_KeyFile_dlgbja As String = Konstanten.myConstDataTableName_KeyFile_dlgbja
            Dim myFileName_KeyFile_dlgbja As String = Konstanten.myConstFileName_KeyFile_dlgbja

            Dim mySortedList_Key As New SortedList(Of String, KeyObject)
            ' The definition list decides which columns exist and which entries are checksums or
            ' security codes; only the eight data keys below take values from the caller.
            GetKey_LoadList_Key_dlgbja(mySortedList_Key)

            With mySortedList_Key
                ' Item throws if a key is missing from the definition list, so these keys must
                ' stay in step with GetKey_LoadList_Key_dlgbja.
                .Item("k1").SetKeyValue_String = k1
                .Item("k11").SetKeyValue_String = k11
                .Item("k12").SetKeyValue_String = k12
                .Item("k15").SetKeyValue_String = k15
                .Item("k19").SetKeyValue_String = k19
                .Item("k20").SetKeyValue_String = k20
                .Item("k21").SetKeyValue_String = k21
                .Item("k22").SetKeyValue_String = k22
            End With

            Dim myDataSet As New DataSet(myDataSetName_KeyFile_dlgbja)
            ' The table must exist before CreateKeyFile_FillDataTable_SortedList looks it up by
            ' name further down.
            Add_DT_key(myDataSet, mySortedList_Key, myDataTableName_KeyFile_dlgbja)

            myErrorMessage = String.Empty
            Dim myErrorMessageTemp As String = String.Empty


            ' The order matters: checksums read the code of their source entry, so the data values
            ' must be encoded before CreateKeyFile_SortedList_SetQuersummen runs. The list helpers
            ' clear the message they receive before adding their own text, and each is given
            ' myErrorMessage directly.
            If CreateKeyFile_SortedList_EncodeStringValues(myErrorMessage, mySortedList_Key) = False Then
                myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
            End If

            myErrorMessageTemp = String.Empty
            If CreateKeyFile_SortedList_SetSicherheitscodes(myErrorMessage, mySortedList_Key) = False Then
                myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
            End If

            myErrorMessageTemp = String.Empty
            If CreateKeyFile_SortedList_SetQuersummen(myErrorMessage, mySortedList_Key) = False Then
                myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
            End If

            myErrorMessageTemp = String.Empty
            ' Only this step reports through myErrorMessageTemp, which is appended without
            ' clearing the earlier text.
            If CreateKeyFile_FillDataTable_SortedList(myDataSet.Tables.Item(myDataTableName_KeyFile_dlgbja), mySortedList_Key, myErrorMessageTemp) = False Then
                myErrorMessage = myErrorMessage & myErrorMessageTemp
            End If

            Dim myfullpathandfilename As String = String.Empty
            ' The folder must be non-empty and existing; otherwise the user is asked for a folder,
            ' starting at myPath_WorkingDirectory.
            If myPath_Target.Length <> 0 And My.Computer.FileSystem.DirectoryExists(myPath_Target) = True Then
                myfullpathandfilename = myPath_Target & "\" & myFileName_KeyFile_dlgbja
                ' The extra text goes before the extension: a name ending in ".xml" becomes
                ' name_text.xml. Without that ending the text is appended directly with no
                ' separator.
                If yAdd_ThisText_ToKeyFile.Length > 0 Then
                    If myfullpathandfilename.EndsWith(".xml") = True Then
                        myfullpathandfilename = myfullpathandfilename.Substring(0, myfullpathandfilename.Length - 4)
                        myfullpathandfilename = myfullpathandfilename & "_" & yAdd_ThisText_ToKeyFile
                        myfullpathandfilename = myfullpathandfilename & ".xml"
                    Else
                        myfullpathandfilename = myfullpathandfilename & yAdd_ThisText_ToKeyFile
                    End If
                End If
            Else
                Dim myFolderBrowserDialog As New FolderBrowserDialog
                With myFolderBrowserDialog
                    .Description = "In welchem Verzeichnis soll die Konfigurationsdatei gespeichert werden?"
                    .SelectedPath = myPath_WorkingDirectory

                End With
                Dim myResult As DialogResult = myFolderBrowserDialog.ShowDialog
                If myResult = DialogResult.OK Then
                    If myFolderBrowserDialog.SelectedPath.Length <> 0 Then
                        myfullpathandfilename = myFolderBrowserDialog.SelectedPath & "\" & myFileName_KeyFile_dlgbja
                    End If
                End If
            End If
            ' Deleting first makes sure the file is rewritten from scratch by whichever writer
            ' runs below.
            If My.Computer.FileSystem.FileExists(myfullpathandfilename) = True Then
                My.Computer.FileSystem.DeleteFile(myfullpathandfilename)
            End If
            ' The encoding names are matched literally, including the spelling "FileEndocing_AES";
            ' Load_KeyFile_SortedList uses the same strings, so both places must be changed
            ' together. An unknown name writes nothing but still returns the path.
            Select Case FileEncoding
                Case "FileEncoding_No"
                    Call myDataSet.WriteXml(myfullpathandfilename)

                Case "FileEndocing_AES"
                    Call Encryption.Encrypt_AES_XMLFile(myfullpathandfilename, myDataSet, Konstanten.myConstDataSetName_KeyFile_dlgbja, False)

                Case "FileEncoding_DES"
                    Call Encryption.Encrypt_DES_XMLFile(myfullpathandfilename, myDataSet, Konstanten.myConstDataSetName_KeyFile_dlgbja, False)

                Case Else
                    MsgBox("Keine Aktion! Sie haben ein unbekanntes FileEncoding ausgewählt: " & FileEncoding, MsgBoxStyle.Exclamation, "Hinweis")
            End Select

            CreateKeyFile_DLGBJA = myfullpathandfilename

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Function

    ''' <summary>
    ''' Encodes the plain value of every entry that has a string but no code yet, storing the result
    ''' in KeyValue_Code with the entry's own key type. Checksum and security entries have no string
    ''' at this stage and are skipped. Returns True when no entry failed.
    ''' </summary>
    Private Shared Function CreateKeyFile_SortedList_EncodeStringValues(ByRef myErrorMessage As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject)) As Boolean
        CreateKeyFile_SortedList_EncodeStringValues = False
        myErrorMessage = String.Empty
        Try
            Dim myErrorMessageTemp As String
            For Each KeyTypeCode In myKeyCodeList.Values
                myErrorMessageTemp = String.Empty
                Dim myQuersumme As Integer = 0
                ' Entries that already carry a code are left untouched, so calling this again does
                ' not re-encode them.
                If KeyTypeCode.KeyValue_Code.Length = 0 And KeyTypeCode.KeyValue_String.Length > 0 Then
                    Dim myReturn As String = GetKey_Verschluesseln(myErrorMessageTemp, KeyTypeCode.KeyValue_String, KeyTypeCode.KeyType, myQuersumme)
                    ' Only an empty result counts as failure; a value with some characters outside
                    ' the table still yields a shorter code, which is stored, and its
                    ' per-character messages are dropped.
                    If myReturn.Length > 0 Then
                        KeyTypeCode.SetKeyValue_Code = myReturn
                    Else
                        myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                    End If
                End If
            Next
            If myErrorMessage.Length = 0 Then
                CreateKeyFile_SortedList_EncodeStringValues = True
            Else
                CreateKeyFile_SortedList_EncodeStringValues = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Fills the checksum entries. Each pass over the list handles checksum entries that still lack
    ''' a code and whose source entry already has one: the digit sum of the source's code becomes
    ''' the checksum's string, which is then encoded with the checksum's own key type. Repeating
    ''' passes lets chains like k2 → k3 → k4 resolve whatever order the list is walked in. Example:
    ''' k1 "A" as Type2 encodes to "52056", digit sum 18; k2 is Type1, so "18" encodes to
    ''' "40084015", and k3 then gets that code's digit sum 22.
    ''' </summary>
    Private Shared Function CreateKeyFile_SortedList_SetQuersummen(ByRef myErrorMessage As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject)) As Boolean
        CreateKeyFile_SortedList_SetQuersummen = False
        myErrorMessage = String.Empty
        Try
            Dim myErrorMessageTemp As String

            Dim myExit As Boolean = False
            Dim myMaxInterationSchleife As Integer = 5
            Dim myCurrentIterationSchleife As Integer = 0
            ' The loop stops when a full pass finds no open checksum, or after six passes, since
            ' the counter is checked before each pass and passes run while it is at most 5. A
            ' checksum whose source never gets a code keeps the loop going until that limit.
            Do Until myExit = True Or myCurrentIterationSchleife > myMaxInterationSchleife
                myCurrentIterationSchleife = myCurrentIterationSchleife + 1

                myExit = True
                For Each KeyTypeCode In myKeyCodeList.Values
                    ' Setting myExit to False means another pass follows, even when this entry is
                    ' resolved in the same pass.
                    If KeyTypeCode.IstQuersumme = True And KeyTypeCode.KeyValue_Code.Length = 0 Then
                        myExit = False
                        If myKeyCodeList.ContainsKey(KeyTypeCode.IstQuersummeVonKey) = True Then
                            If myKeyCodeList.Item(KeyTypeCode.IstQuersummeVonKey).KeyValue_Code.Length > 0 Then
                                Dim myQuersumme As Integer = GetKey_Quersumme_IntegerString(myKeyCodeList.Item(KeyTypeCode.IstQuersummeVonKey).KeyValue_Code)
                                Dim myueberdurchlauf As Integer = 0
                                myErrorMessageTemp = String.Empty
                                KeyTypeCode.SetKeyValue_String = myQuersumme.ToString
                                ' The digit sum returned through myueberdurchlauf is not used;
                                ' only the encoded string is kept.
                                Dim myReturn As String = GetKey_Verschluesseln(myErrorMessageTemp, myQuersumme.ToString, KeyTypeCode.KeyType, myueberdurchlauf)
                                If myReturn.Length > 0 Then
                                    KeyTypeCode.SetKeyValue_Code = myReturn
                                Else
                                    myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                                End If
                            End If
                        End If
                    End If
                Next
            Loop

            If myErrorMessage.Length = 0 Then
                CreateKeyFile_SortedList_SetQuersummen = True
            Else
                CreateKeyFile_SortedList_SetQuersummen = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

    ''' <summary>
    ''' Encodes the fixed security code chosen by each security entry's type and stores it as that
    ''' entry's code, using the entry's key type. An unrecognised security type leaves the code
    ''' empty, so encoding returns an empty string and the entry is reported. Entries that already
    ''' have a code are skipped.
    ''' </summary>
    Private Shared Function CreateKeyFile_SortedList_SetSicherheitscodes(ByRef myErrorMessage As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject)) As Boolean
        CreateKeyFile_SortedList_SetSicherheitscodes = False
        myErrorMessage = String.Empty
        Try
            Dim myErrorMessageTemp As String

            For Each KeyTypeCode In myKeyCodeList.Values
                If KeyTypeCode.IstSicherheitscode = True And KeyTypeCode.KeyValue_Code.Length = 0 Then
                    Dim myCode As String = String.Empty
                    ' The plain value is not stored in KeyValue_String here; the loader compares
                    ' the decoded column text with the same constant instead.
                    Select Case KeyTypeCode.IstSicherheitscode_Type
                        Case Sicherheitscode_Type.Type1
                            myCode = Sicherheitscode_Type.Type1_code
                        Case Sicherheitscode_Type.Type2
                            myCode = Sicherheitscode_Type.Type2_code
                    End Select
                    myErrorMessageTemp = String.Empty
                    Dim myQuersumme As Integer = 0
                    Dim myReturn As String = GetKey_Verschluesseln(myErrorMessageTemp, myCode, KeyTypeCode.KeyType, myQuersumme)
                    If myReturn.Length > 0 Then
                        KeyTypeCode.SetKeyValue_Code = myReturn
                    Else
                        myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                    End If
                End If
            Next

            If myErrorMessage.Length = 0 Then
                CreateKeyFile_SortedList_SetSicherheitscodes = True
            Else
                CreateKeyFile_SortedList_SetSicherheitscodes = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Function

#End Region

#Region "Load"
    ''' <summary>
    ''' Loads the key file named myFile_Name from mykey_path into myKeyCodeList and then runs the
    ''' checksum and security-code checks on the loaded values. The result is True exactly when
    ''' myErrorMessage is empty at the end. Errors are returned as text instead of being shown.
    ''' </summary>
    Private Shared Function Load_KeyFile(FileEncryption As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String, _
                                 mykey_path As String, myDS_Name As String, myDT_Name As String, myFile_Name As String) As Boolean
        Load_KeyFile = False
        myErrorMessage = String.Empty
        Try
            ' The folder and file name are joined with a backslash, so mykey_path should not end
            ' with one.
            Dim mykey_pathandfile As String = mykey_path & "\" & myFile_Name
            If My.Computer.FileSystem.FileExists(mykey_pathandfile) = True Then
                Dim myErrorMessageTemp As String = String.Empty
                ' Decoding must come first because both checks read the values it stores in the
                ' list.
                If Load_KeyFile_SortedList(FileEncryption, myKeyCodeList, myErrorMessageTemp, mykey_pathandfile, _
                                           myDS_Name, myDT_Name, myFile_Name) = False Then
                    myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                End If

                myErrorMessageTemp = String.Empty
                ' The check helpers clear the message they receive before adding their own
                ' findings, and both are given myErrorMessage directly.
                If Load_KeyFile_CheckQuersummen(myKeyCodeList, myErrorMessage) = False Then
                    myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                End If

                myErrorMessageTemp = String.Empty
                If Load_KeyFile_CheckSicherheitscode(myKeyCodeList, myErrorMessage) = False Then
                    myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                End If
            End If


            If myErrorMessage.Length = 0 Then
                Load_KeyFile = True
            End If

        Catch ex As Exception
            ' Any exception is appended to the message, so the function returns False in that
            ' case.
            myErrorMessage = myErrorMessage & vbCrLf & "Fehler: " & vbCrLf & ex.Message
        End Try
    End Function


    ''' <summary>
    ''' Reads the file into a DataSet that already contains the expected table, then decodes the
    ''' first row column by column into each entry's KeyValue_String using that entry's key type. A
    ''' missing file or an empty table adds a reason and leaves early. A column missing from the
    ''' file stores a read-error text as the entry's value and reports it.
    ''' </summary>
    Private Shared Function Load_KeyFile_SortedList(FileEncryption As String, ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String, _
                                                    mykey_pathandfile As String, myDS_Name As String, myDT_Name As String, myFile_Name As String) As Boolean
        Load_KeyFile_SortedList = False
        myErrorMessage = String.Empty
        Try
            If My.Computer.FileSystem.FileExists(mykey_pathandfile) = True Then
                Dim myDataSet As New DataSet(myDS_Name)
                ' Building the table beforehand fixes the columns as strings, so the read only
                ' fills rows into that schema.
                Add_DT_key(myDataSet, myKeyCodeList, myDT_Name)

                ' IgnoreSchema makes ReadXml ignore any inline schema and keep only data matching
                ' the existing table and columns.
                Dim myXmlReadMode As XmlReadMode = XmlReadMode.IgnoreSchema
                Select Case FileEncryption
                    Case "FileEncoding_No"
                        Call myDataSet.ReadXml(mykey_pathandfile, myXmlReadMode)
                    Case "FileEndocing_AES"
                        Call Encryption.Decrypt_AES_XMLFile(mykey_pathandfile, myDataSet, myXmlReadMode, False)
                    Case "FileEncoding_DES"
                        Call Encryption.Decrypt_DES_XMLFile(mykey_pathandfile, myDataSet, myXmlReadMode, False)
                    Case Else
                        MsgBox("Keine Aktion! Sie haben ein unbekanntes FileEncoding ausgewählt: " & FileEncryption, MsgBoxStyle.Exclamation, "Hinweis")
                End Select

                ' Only the first row is used; a file with more rows ignores the rest.
                If myDataSet.Tables.Item(myDT_Name).Rows.Count > 0 Then
                    Dim datenreihe As DataRow = myDataSet.Tables.Item(myDT_Name).Rows(0)
                    Dim MyDataTable As DataTable = myDataSet.Tables.Item(myDT_Name)

                    For Each KeyTypeString_Key In myKeyCodeList.Keys
                        Dim myErrorMessageTemp As String = String.Empty
                        Dim Codierung As String = String.Empty

                        If MyDataTable.Columns.Contains(KeyTypeString_Key) = True Then
                            ' Decoding uses the key type from the local definitions, not anything
                            ' stored in the file, so the definitions must match those used when
                            ' the file was created.
                            Codierung = GetKey_Entschluesseln(myErrorMessageTemp, datenreihe(KeyTypeString_Key).ToString, myKeyCodeList(KeyTypeString_Key).KeyType)
                            If myErrorMessageTemp.Length > 0 Then
                                myErrorMessage = myErrorMessage & myErrorMessageTemp & vbCrLf
                            End If
                        Else
                            Codierung = "Lesefehler - Key: " & KeyTypeString_Key & vbCrLf
                            myErrorMessage = myErrorMessage & Codierung & vbCrLf
                        End If

                        ' The decoded text, or the read-error text, replaces the entry's plain
                        ' value; KeyValue_Code is not changed by loading.
                        myKeyCodeList(KeyTypeString_Key).SetKeyValue_String = Codierung
                    Next
                Else
                    myErrorMessage = myErrorMessage & "Fehlerursache: Schlüsseldatei ohne Inhalt!" & vbCrLf
                    Exit Function
                End If
            Else
                myErrorMessage = myErrorMessage & "Fehlerursache: Schlüsseldatei nicht gefunden!" & vbCrLf
                Exit Function
            End If


            If myErrorMessage.Length > 0 Then
                Load_KeyFile_SortedList = False
            End If

        Catch ex As Exception
            myErrorMessage = myErrorMessage & vbCrLf & "Fehler: " & vbCrLf & ex.Message
        End Try

    End Function


    ''' <summary>
    ''' Checks every checksum entry: the digit sum of the source entry's KeyValue_Code is compared
    ''' with the checksum entry's KeyValue_String read as an integer. A mismatch or a source
    ''' containing a non-digit adds a tamper message naming the checksum key. The return value turns
    ''' True on any match and is not reset by a later mismatch, so the message text is what tells
    ''' whether all checks passed.
    ''' </summary>
    Private Shared Function Load_KeyFile_CheckQuersummen(ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String) As Boolean
        Load_KeyFile_CheckQuersummen = False
        myErrorMessage = String.Empty
        Try
            For Each KeyTypeClass In myKeyCodeList.Values
                If KeyTypeClass.IstQuersumme = True Then
                    Dim myCompareQuersummeFromKey As String = KeyTypeClass.IstQuersummeVonKey
                    ' Item throws when IstQuersummeVonKey names no entry; the Catch then adds the
                    ' exception text to the message.
                    Dim myCodeOriginalKey As String = myKeyCodeList.Item(myCompareQuersummeFromKey).KeyValue_Code

                    Dim myQuersummeKey As Integer = GetKey_Quersumme_IntegerString(myCodeOriginalKey)
                    ' A checksum value that is not a whole number, such as a read-error text,
                    ' throws here and ends the loop through the Catch.
                    Dim myQuersumme As Integer = Integer.Parse(KeyTypeClass.KeyValue_String)

                    ' -1 is tested first because it marks a non-numeric source code, not a real
                    ' digit sum.
                    Select Case myQuersummeKey
                        Case -1
                            myErrorMessage = myErrorMessage & "Fehler: Der Schlüssel " & KeyTypeClass.Key & " wurde wahrscheinlich manipuliert!" & vbCrLf
                        Case myQuersumme
                            Load_KeyFile_CheckQuersummen = True
                        Case Else
                            myErrorMessage = myErrorMessage & "Fehler: Der Schlüssel " & KeyTypeClass.Key & " wurde wahrscheinlich manipuliert!" & vbCrLf
                    End Select
                End If
            Next
        Catch ex As Exception
            myErrorMessage = myErrorMessage & vbCrLf & "Fehler: " & vbCrLf & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Compares the decoded value of each security entry with the constant selected by its security
    ''' type. The first entry with an unknown type or a differing value adds a message and ends the
    ''' check at once, so later entries are not examined. Returns True when at least one entry
    ''' matched and no failure stopped the loop.
    ''' </summary>
    Private Shared Function Load_KeyFile_CheckSicherheitscode(ByRef myKeyCodeList As SortedList(Of String, KeyObject), ByRef myErrorMessage As String) As Boolean
        Load_KeyFile_CheckSicherheitscode = False
        myErrorMessage = String.Empty
        Try
            For Each KeyTypeClass In myKeyCodeList.Values
                If KeyTypeClass.IstSicherheitscode = True Then
                    Dim myCompareSicherheitscode As String = String.Empty
                    Dim myKeyValue_InCodeFile As String = KeyTypeClass.KeyValue_String
                    Select Case KeyTypeClass.IstSicherheitscode_Type
                        Case Sicherheitscode_Type.Type1
                            myCompareSicherheitscode = Sicherheitscode_Type.Type1_code
                        Case Sicherheitscode_Type.Type2
                            myCompareSicherheitscode = Sicherheitscode_Type.Type2_code
                        Case Else
                            myErrorMessage = myErrorMessage & "Fehler: " & KeyTypeClass.Key & " - Sicherheitscode nicht bestanden!" & vbCrLf
                            Exit Function
                    End Select

                    ' The comparison is an exact string match on the decoded text; extra
                    ' characters or a partly decoded value fail it.
                    If myKeyValue_InCodeFile = myCompareSicherheitscode Then
                        Load_KeyFile_CheckSicherheitscode = True
                    Else
                        myErrorMessage = myErrorMessage & "Fehler: " & KeyTypeClass.Key & " Sicherheitscode nicht bestanden!" & vbCrLf
                        Exit Function
                    End If
                End If
            Next

            If myErrorMessage.Length > 0 Then
                Load_KeyFile_CheckSicherheitscode = False
            End If
        Catch ex As Exception
            myErrorMessage = myErrorMessage & vbCrLf & "Fehler: " & vbCrLf & ex.Message
        End Try
    End Function
#End Region

#Region "Einzelfunktionen für Globale Defintion der Schlüsseldatei"
    ''' <summary>
    ''' Loads the key file from mykey_path and hands the decoded values of the eight data entries
    ''' back through the ByRef parameters, using the encoding configured in Konstanten. On a failed
    ''' load the error text is shown in a message box and the outputs stay empty. The result is True
    ''' whenever no exception is thrown, whether or not the load succeeded, so callers see a failed
    ''' load through the empty outputs and myErrorMessage.
    ''' </summary>
    Friend Shared Function Load_KeyFile_DLGBJA(ByRef myErrorMessage As String, mykey_path As String, _
                                                ByRef k1 As String, ByRef k11 As String, ByRef k12 As String, ByRef k15 As String, ByRef k19 As String, ByRef k20 As String, ByRef k21 As String, ByRef k22 As String) As Boolean
        myErrorMessage = String.Empty
        Try
            Dim myDataSetName_KeyFile_dlgbja As String = Konstanten.myConstDataSetName_KeyFile_dlgbja
            Dim myDataTableName_KeyFile_dlgbja As String = Konstanten.myConstDataTableName_KeyFile_dlgbja
            Dim myFileName_KeyFile_dlgbja As String = Konstanten.myConstFileName_KeyFile_dlgbja

            Dim mySortedList_Key As New SortedList(Of String, KeyObject)
            GetKey_LoadList_Key_dlgbja(mySortedList_Key)

            ' Outputs are emptied first so no value from the caller survives a failed load.
            k1 = String.Empty
            k11 = String.Empty
            k12 = String.Empty
            k15 = String.Empty
            k19 = String.Empty
            k20 = String.Empty
            k21 = String.Empty
            k22 = String.Empty

            If Load_KeyFile(Konstanten.mySecurityKeyFileEncoding, mySortedList_Key, myErrorMessage, _
                                       mykey_path, myDataSetName_KeyFile_dlgbja, myDataTableName_KeyFile_dlgbja, myFileName_KeyFile_dlgbja) = False Then

                MsgBox(myErrorMessage, MsgBoxStyle.Exclamation, "Sicherheitsrichtlinie verletzt")
            Else
                ' Only the eight data keys are returned; checksum and security entries are matched
                ' by no case and are skipped.
                For Each KeyClass As KeyObject In mySortedList_Key.Values
                    Select Case KeyClass.Key
                        Case "k1"
                            k1 = KeyClass.KeyValue_String
                        Case "k11"
                            k11 = KeyClass.KeyValue_String
                        Case "k12"
                            k12 = KeyClass.KeyValue_String
                        Case "k15"
                            k15 = KeyClass.KeyValue_String
                        Case "k19"
                            k19 = KeyClass.KeyValue_String
                        Case "k20"
                            k20 = KeyClass.KeyValue_String
                        Case "k21"
                            k21 = KeyClass.KeyValue_String
                        Case "k22"
                            k22 = KeyClass.KeyValue_String
                    End Select

                Next
            End If

            Load_KeyFile_DLGBJA = True

        Catch ex As Exception
            myErrorMessage = myErrorMessage & vbCrLf & "Fehler: " & vbCrLf & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Same load as the other overload, but writes the decoded values into yUser through its Change
    ''' properties and returns only k22 directly. The result follows the same rule: True unless an
    ''' exception occurs, even after a failed load.
    ''' </summary>
    Friend Shared Function Load_KeyFile_DLGBJA(ByRef myErrorMessage As String, mykey_path As String, _
                                               ByRef yUser As EVLAREL_User.User, ByRef k22 As String) As Boolean
        myErrorMessage = String.Empty
        Try
            Dim myDataSetName_KeyFile_dlgbja As String = Konstanten.myConstDataSetName_KeyFile_dlgbja
            Dim myDataTableName_KeyFile_dlgbja As String = Konstanten.myConstDataTableName_KeyFile_dlgbja
            Dim myFileName_KeyFile_dlgbja As String = Konstanten.myConstFileName_KeyFile_dlgbja

            Dim mySortedList_Key As New SortedList(Of String, KeyObject)
            GetKey_LoadList_Key_dlgbja(mySortedList_Key)

            Dim k1 As String = String.Empty
            Dim k11 As String = String.Empty
            Dim k12 As String = String.Empty
            Dim k15 As String = String.Empty
            Dim k19 As String = String.Empty
            Dim k20 As String = String.Empty
            Dim k21 As String = String.Empty

            k22 = String.Empty

            If Load_KeyFile(Konstanten.mySecurityKeyFileEncoding, mySortedList_Key, myErrorMessage, _
                                       mykey_path, myDataSetName_KeyFile_dlgbja, myDataTableName_KeyFile_dlgbja, myFileName_KeyFile_dlgbja) = False Then

                MsgBox(myErrorMessage, MsgBoxStyle.Exclamation, "Sicherheitsrichtlinie verletzt")
            Else
                For Each KeyClass As KeyObject In mySortedList_Key.Values
                    Select Case KeyClass.Key
                        Case "k1"
                            k1 = KeyClass.KeyValue_String
                            ' The user right is stored with the prefix "secure-" in front of the
                            ' decoded value, e.g. "admin" becomes "secure-admin".
                            yUser.ChangeUserRight = "secure-" & KeyClass.KeyValue_String
                        Case "k11"
                            k11 = KeyClass.KeyValue_String
                            yUser.ChangeUserName = KeyClass.KeyValue_String
                        Case "k12"
                            k12 = KeyClass.KeyValue_String
                            yUser.ChangeUserPW = KeyClass.KeyValue_String
                        Case "k15"
                            k15 = KeyClass.KeyValue_String
                            yUser.ChangeKeyBerater = KeyClass.KeyValue_String
                        Case "k19"
                            k19 = KeyClass.KeyValue_String
                            yUser.ChangeMandantenEinschraenkung = KeyClass.KeyValue_String
                        Case "k20"
                            k20 = KeyClass.KeyValue_String
                            ' CDate parses the decoded text with the current culture rules; text
                            ' that is not a date throws and ends in the Catch with the exception
                            ' text in myErrorMessage.
                            yUser.ChangeKeyFile_Ausstellungsdatum = CDate(KeyClass.KeyValue_String)
                        Case "k21"
                            k21 = KeyClass.KeyValue_String
                            yUser.ChangeKeyFile_Aussteller = KeyClass.KeyValue_String
                        Case "k22"
                            k22 = KeyClass.KeyValue_String
                    End Select

                Next
            End If

            Load_KeyFile_DLGBJA = True

        Catch ex As Exception
            myErrorMessage = myErrorMessage & vbCrLf & "Fehler: " & vbCrLf & ex.Message
        End Try
    End Function

#End Region

#End Region

#Region "Globale Defintion der Schlüsseldatei"
    ''' <summary>
    ''' Defines the entries of the key file: 23 entries in total, made of eight data entries filled
    ''' by the caller, thirteen checksum entries and two security-code entries. The same definition
    ''' is used to build the table, encode, load and check, so the keys, key types and checksum
    ''' sources here must match those of any file that should still load. Clearing first lets the
    ''' list be reused.
    ''' </summary>
    Private Shared Sub GetKey_LoadList_Key_dlgbja(ByRef mySortedList_Key As SortedList(Of String, KeyObject))
        Try
            Dim SortedList_Key As SortedList(Of String, KeyObject) = mySortedList_Key
            With SortedList_Key
                .Clear()
                .Add("k1", New KeyObject("k1", "UserRight", KeyType.Type2, False, String.Empty))
                ' Checksum chain for k1: k2 holds the digit sum of k1's code, k3 that of k2's and
                ' k4 that of k3's; types alternate so each step encodes differently.
                .Add("k2", New KeyObject("k2", "UserRight - Kontrolle: Quersumme <k1>", KeyType.Type1, True, "k1"))
                .Add("k3", New KeyObject("k3", "UserRight - Kontrolle: Quersumme <k2>", KeyType.Type2, True, "k2"))
                .Add("k4", New KeyObject("k4", "UserRight - Kontrolle: Quersumme <k3>", KeyType.Type1, True, "k3"))

                .Add("k11", New KeyObject("k11", "UserName", KeyType.Type2, False, String.Empty))
                .Add("k5", New KeyObject("k5", "UserName - Kontrolle: Quersumme <k11>", KeyType.Type1, True, "k11"))
                .Add("k6", New KeyObject("k6", "UserName - Kontrolle: Quersumme <k5>", KeyType.Type2, True, "k5"))
                .Add("k7", New KeyObject("k7", "UserName - Kontrolle: Quersumme <k6>", KeyType.Type1, True, "k6"))

                .Add("k19", New KeyObject("k19", "Mandanteneinschränkung", KeyType.Type1, False, String.Empty))
                .Add("k8", New KeyObject("k8", "Mandanteneinschränkung - Kontrolle: Quersumme <k19>", KeyType.Type1, True, "k19"))
                .Add("k9", New KeyObject("k9", "Mandanteneinschränkung - Kontrolle: Quersumme <k8>", KeyType.Type2, True, "k8"))

                ' The two security entries carry no plain value; their code comes from the
                ' constant chosen by the last constructor argument.
                .Add("k10", New KeyObject("k10", "Sicherheitscode2", KeyType.Type2, False, String.Empty, True, Sicherheitscode_Type.Type2))
                .Add("k18", New KeyObject("k18", "Sicherheitscode1", KeyType.Type2, False, String.Empty, True, Sicherheitscode_Type.Type1))


                .Add("k12", New KeyObject("k12", "UserPasswort", KeyType.Type1, False, String.Empty))
                .Add("k13", New KeyObject("k13", "UserPasswort - Kontrolle: Quersumme <k12>", KeyType.Type2, True, "k12"))
                .Add("k14", New KeyObject("k14", "UserPasswort - Kontrolle: Quersumme <k13>", KeyType.Type2, True, "k13"))

                .Add("k15", New KeyObject("k15", "KeyBerater", KeyType.Type2, False, String.Empty))
                .Add("k16", New KeyObject("k16", "KeyBerater - Kontrolle: Quersumme <k15>", KeyType.Type2, True, "k15"))
                .Add("k17", New KeyObject("k17", "KeyBerater - Kontrolle: Quersumme <k16>", KeyType.Type1, True, "k16"))

                ' k20 and k21 have no checksum entries, so a change to them is not caught by the
                ' checksum check.
                .Add("k20", New KeyObject("k20", "Ausstellungsdatum", KeyType.Type0, False, String.Empty))
                .Add("k21", New KeyObject("k21", "Aussteller", KeyType.Type2, False, String.Empty))
                ' Encoded as Type0 without shift, so each character's code equals its table key,
                ' and k23 checks its digit sum.
                .Add("k22", New KeyObject("k22", "DataSourceType - Kommagetrennte Liste der Verbindungsnamen", KeyType.Type0, False, String.Empty))
                .Add("k23", New KeyObject("k23", "DataSourceType - Kommagetrennte Liste der Verbindungsnamen - Kontrolle: Quersumme <k22>", KeyType.Type2, True, "k22"))

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub
#End Region

#End Region

End Class
End Namespace
