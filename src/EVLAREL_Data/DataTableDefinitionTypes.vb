' Lists the string tags stored in DataTableDefinition.DataTableDefinitionType. The class is
' MustInherit and only offers shared fields, which are compared by their string values.
Namespace EVLAREL_Data
Friend MustInherit Class DataTableDefinitionTypes

    Friend Shared MandantenTabelle As String = "DataTableDefinitionMandant"
    Friend Shared Stammdaten As String = "DataTableDefinitionStammdaten"
    Friend Shared Bewegungsdaten As String = "DataTableDefinitionBewegungsdaten"
    Friend Shared Kennwert As String = "DataTableDefinitionKennwert"
    Friend Shared Listen As String = "DataTableDefinitionListen"


End Class
End Namespace
