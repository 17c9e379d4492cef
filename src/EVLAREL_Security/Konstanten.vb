Namespace EVLAREL_Security
Friend Class Konstanten

    ' Allgemeine Konstanten
    Friend Shared mySecurityCode1 As String = "Musterinstitut-Muenchen"
    Friend Shared mySecurityCode2 As String = "Copyright: Max Mustermann, Musterinstitut, 2009"
    Friend Shared mySecurityKeyFileEncoding As String = "FileEndocing_AES"


    ''' <summary>
    ''' Holds the key file's name; with the DataSet and DataTable names below it, all three are
    ''' Shared fields rather than Const, so they can be reassigned at run time.
    ''' </summary>
    Friend Shared myConstFileName_KeyFile_dlgbja As String = "lflbja_keyfile.xml"
    Friend Shared myConstDataSetName_KeyFile_dlgbja As String = "lflbja_key"
    Friend Shared myConstDataTableName_KeyFile_dlgbja As String = "key"

End Class
End Namespace
