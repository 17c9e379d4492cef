Imports System
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml


Namespace EVLAREL_Security
Friend Class Encryption

    Private Shared Const_EncryptionKey_AES As String = "AES_KEY_16_CHARS"
    Private Shared Const_EncryptionIV_AES As String = "AES_IV__16_CHARS"

    Private Shared Const_EncryptionKey_DES As String = "DESKEY_8"
    Private Shared Const_EncryptionIV_DES As String = "DES_IV_8"


    Friend Shared Sub Decrypt_AES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, ByVal yXmlReadMode As Data.XmlReadMode, Optional ByVal ShowErrorMessage As Boolean = False)

        'myDS.ReadXml(myPathAndFileName, XmlReadMode.ReadSchema) -> Wenn XSD in XML-Datei enthalten ist und im Dataset somit korrekte Datentypen vorgegeben sind
        'myDS.ReadXml(myPathAndFileName, XmlReadMode.InferSchema) -> Wenn XSD nicht in XML-Datei enthalten ist und das Programm selbst den Datentyp bestimmen soll
        '                         Nachteil : Wenn 01 als Eingabe in Datenspalte verwendet wird, so wird der Datentyp Integer und bei 04 -> String als Type angenommen

        Dim myAlg As Security.Cryptography.RijndaelManaged = New Security.Cryptography.RijndaelManaged()

        Try
            myAlg.Key = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionKey_AES)
            myAlg.IV = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionIV_AES)

            Dim myDocument As XmlDocument = New XmlDocument()
            myDocument.PreserveWhitespace = True
            myDocument.XmlResolver = Nothing
            myDocument.Load(myPathAndFileName)

            Decrypt(myDocument, myAlg)

            myDS.ReadXml(New XmlNodeReader(myDocument), yXmlReadMode)

        Catch myError As Exception
            If ShowErrorMessage = True Then MsgBox(myError.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally
            If Not myAlg Is Nothing Then myAlg.Clear()
        End Try

    End Sub


    Friend Shared Sub Encrypt_AES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, ByVal myRootXMLElement As String, Optional ByVal ShowErrorMessage As Boolean = False)
        ' -> myRootXMLElement = cWin.cDocumentElement.localName)

        Dim myAlg As Security.Cryptography.RijndaelManaged = New Security.Cryptography.RijndaelManaged()

        Try
            myAlg.Key = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionKey_AES)
            myAlg.IV = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionIV_AES)

            Dim myDocument As XmlDocument = New XmlDocument()
            myDocument.PreserveWhitespace = True

            Dim myStringWriter As New System.IO.StringWriter
            Dim myXMLTextWriter = New XmlTextWriter(myStringWriter)
            myDS.WriteXml(myXMLTextWriter, XmlWriteMode.IgnoreSchema)
            Dim myStringXMLFile As String = myStringWriter.ToString()

            myDocument.LoadXml(myStringXMLFile)

            ' Es wird nur das Root-XmlElement (ist auch einfacher auszulesen) verschlüsselt!
            Encrypt(myDocument, myAlg, myRootXMLElement)
            myDocument.Save(myPathAndFileName)

        Catch myError As Exception
            If ShowErrorMessage = True Then MsgBox(myError.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally
            If Not myAlg Is Nothing Then myAlg.Clear()
        End Try

    End Sub

    Private Shared Sub Encrypt(ByVal Doc As XmlDocument, ByVal Key As SymmetricAlgorithm, ByVal ElementName As String)
        Dim myEncryptedData As EncryptedData
        Dim myXmlElem As XmlElement
        Dim myCipherText As Byte()
        Dim myEncryptionKeyString As String
        Dim myEncryptedXml As EncryptedXml


        '' Check the arguments.
        If Doc Is Nothing Then Throw New ArgumentNullException("Doc")
        If ElementName Is Nothing Then Throw New ArgumentNullException("ElementToEncrypt")
        If Key Is Nothing Then Throw New ArgumentNullException("Alg")

        ''  Find the specified element in the XmlDocument object and create a new XmlElemnt object.
        myXmlElem = Doc.GetElementsByTagName(ElementName)(0)

        '' If the element was not found, throw an exception.
        If myXmlElem Is Nothing Then Throw New XmlException("The specified element was not found")

        myEncryptedXml = New EncryptedXml()
        '' Encrypt the element using the symmetric key.
        myCipherText = myEncryptedXml.EncryptData(myXmlElem, Key, False)

        myEncryptedData = New EncryptedData()
        myEncryptedData.Type = EncryptedXml.XmlEncElementUrl
        myEncryptionKeyString = Nothing

        If TypeOf Key Is TripleDES Then
            myEncryptionKeyString = EncryptedXml.XmlEncTripleDESUrl
        ElseIf TypeOf Key Is DES Then
            myEncryptionKeyString = EncryptedXml.XmlEncDESUrl
        ElseIf TypeOf Key Is Rijndael Then
            Select Case Key.KeySize
                Case 128
                    myEncryptionKeyString = EncryptedXml.XmlEncAES128Url
                Case 192
                    myEncryptionKeyString = EncryptedXml.XmlEncAES192Url
                Case 256
                    myEncryptionKeyString = EncryptedXml.XmlEncAES256Url
            End Select
        Else
            Throw New CryptographicException("The specified algorithm is not supported for XML Encryption.")
        End If

        myEncryptedData.EncryptionMethod = New EncryptionMethod(myEncryptionKeyString)

        myEncryptedData.CipherData.CipherValue = myCipherText

        EncryptedXml.ReplaceElement(myXmlElem, myEncryptedData, False)

    End Sub


    Private Shared Sub Decrypt(ByVal Doc As XmlDocument, ByVal Alg As SymmetricAlgorithm)
        Dim myEncryptedData As EncryptedData
        Dim myXmlElem As XmlElement
        Dim myEncryptedXml As EncryptedXml
        Dim myPlainText As Byte()

        '' Check the arguments.  
        If Doc Is Nothing Then Throw New ArgumentNullException("Doc")
        If Alg Is Nothing Then Throw New ArgumentNullException("Alg")

        '' Find the EncryptedData element in the XmlDocument.
        myXmlElem = Doc.GetElementsByTagName("EncryptedData")(0)
        '' If the EncryptedData element was not found, throw an exception.
        If myXmlElem Is Nothing Then Throw New XmlException("The EncryptedData element was not found.")

        '' Create an EncryptedData object and populate it.
        myEncryptedData = New EncryptedData()
        myEncryptedData.LoadXml(myXmlElem)

        '' Create an EncryptedXml object.
        myEncryptedXml = New EncryptedXml()

        '' Decrypt the element using the symmetric key.
        myPlainText = myEncryptedXml.DecryptData(myEncryptedData, Alg)
        '' Replace the encryptedData to the plain text.
        myEncryptedXml.ReplaceData(myXmlElem, myPlainText)

    End Sub


    Friend Shared Sub Decrypt_DES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, ByVal yXmlReadMode As Data.XmlReadMode, Optional ByVal ShowErrorMessage As Boolean = False)

        'myDS.ReadXml(myPathAndFileName, XmlReadMode.ReadSchema) -> Wenn XSD in XML-Datei enthalten ist und im Dataset somit korrekte Datentypen vorgegeben sind
        'myDS.ReadXml(myPathAndFileName, XmlReadMode.IgnoreSchema) -> Wenn XSD nicht enthalten, so wird der Datentyp von wer bereits in schema_user bereits uaf
        '                                                             der 1. Datentabelle vorgegeben ist, aus dem Dataset auf das Entspechende
        '                                                             Datenfeld übernommen.
        '                         Nachteil : Wenn 01 als Eingabe in Datenspalte verwendet wird, so wird der Datentyp Integer und bei 04 -> String als Type angenommen

        Dim myAlg As Security.Cryptography.DESCryptoServiceProvider = New Security.Cryptography.DESCryptoServiceProvider()

        Try
            myAlg.Key = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionKey_DES)
            myAlg.IV = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionIV_DES)

            Dim myDocument As XmlDocument = New XmlDocument()
            myDocument.PreserveWhitespace = True
            myDocument.XmlResolver = Nothing
            myDocument.Load(myPathAndFileName)

            Decrypt(myDocument, myAlg)

            myDS.ReadXml(New XmlNodeReader(myDocument), yXmlReadMode)

        Catch myError As Exception
            If ShowErrorMessage = True Then MsgBox(myError.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally
            If Not myAlg Is Nothing Then myAlg.Clear()
        End Try

    End Sub


    Friend Shared Sub Encrypt_DES_XMLFile(ByVal myPathAndFileName As String, ByRef myDS As DataSet, ByVal myRootXMLElement As String, Optional ByVal ShowErrorMessage As Boolean = False)
        ' -> myRootXMLElement = cWin.cDocumentElement.localName)

        Dim myAlg As Security.Cryptography.DESCryptoServiceProvider = New Security.Cryptography.DESCryptoServiceProvider()

        Try
            myAlg.Key = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionKey_DES)
            myAlg.IV = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionIV_DES)


            Dim myDocument As XmlDocument = New XmlDocument()
            myDocument.PreserveWhitespace = True

            Dim myStringWriter As New System.IO.StringWriter
            Dim myXMLTextWriter = New XmlTextWriter(myStringWriter)
            myDS.WriteXml(myXMLTextWriter, XmlWriteMode.IgnoreSchema)
            Dim myStringXMLFile As String = myStringWriter.ToString()

            myDocument.LoadXml(myStringXMLFile)

            ' Es wird nur das Root-XmlElement (ist auch einfacher auszulesen) verschlüsselt!
            Encrypt(myDocument, myAlg, myRootXMLElement)
            myDocument.Save(myPathAndFileName)

        Catch myError As Exception
            If ShowErrorMessage = True Then MsgBox(myError.Message, MsgBoxStyle.Exclamation, "Hinweis")
        Finally
            If Not myAlg Is Nothing Then myAlg.Clear()
        End Try

    End Sub


    Friend Shared Sub Encrypt_DES_File(ByVal myPathAndFileName As String, ByVal myText As String, Optional ByVal ShowErrorMessage As Boolean = False)

        Try
            'Zuerst legen wir eine Instanz der DES-Klasse an 
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            DES.Key = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionKey_DES)
            DES.IV = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionIV_DES)

            Dim fs As New System.IO.FileStream(myPathAndFileName, IO.FileMode.Create)
            Dim cs As New System.Security.Cryptography.CryptoStream(fs, DES.CreateEncryptor, System.Security.Cryptography.CryptoStreamMode.Write)
            Dim sw As New System.IO.StreamWriter(cs) 'Jetzt die Daten schreiben
            sw.Write(myText)
            sw.Close()
            MsgBox("Folgende Datei wurde verschlüsselt gespeichert: " & myPathAndFileName, MsgBoxStyle.Information, "Encryption-Modul")

        Catch myError As Exception
            If ShowErrorMessage = True Then MsgBox(myError.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    Friend Shared Sub Decrypt_DES_File(ByVal myPathAndFileName As String, ByRef myText As String, Optional ByVal ShowErrorMessage As Boolean = False)

        Try
            'Zuerst legen wir eine Instanz der DES-Klasse an 
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            DES.Key = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionKey_DES)
            DES.IV = System.Text.Encoding.ASCII.GetBytes(Encryption.Const_EncryptionIV_DES)

            Using fs As New System.IO.FileStream(myPathAndFileName, IO.FileMode.Open)
                Dim cs As New System.Security.Cryptography.CryptoStream(fs, DES.CreateDecryptor, System.Security.Cryptography.CryptoStreamMode.Read)
                Dim sr As New System.IO.StreamReader(cs) 'Jetzt die Daten lesen
                myText = sr.ReadToEnd()
                sr.Close()
            End Using
            MsgBox("Folgende Datei wurde entschlüsselt gelesen: " & myPathAndFileName, MsgBoxStyle.Information, "Decryption-Modul")


        Catch myError As Exception
            If ShowErrorMessage = True Then MsgBox(myError.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

End Class
End Namespace
