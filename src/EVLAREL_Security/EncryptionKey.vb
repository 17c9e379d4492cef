Namespace EVLAREL_Security
Friend Class EncryptionKey

    Friend Const myEncryption_NO As String = "FileEncoding_No"
    ''' <summary>
    ''' Holds the same text as Konstanten.mySecurityKeyFileEncoding, so the two compare equal.
    ''' </summary>
    Friend Const myEncryption_AES As String = "FileEndocing_AES"
    Friend Const myEncryption_DES As String = "FileEncoding_DES"

End Class
End Namespace
