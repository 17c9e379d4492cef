Namespace EVLAREL_KeyFigure
''' <summary>
''' Groups fixed string keys in nested classes: SQL placeholders, prefix and suffix markers for
''' formulas, aggregation keys and category keys. They are matched as literal text, so keep each
''' value exactly as written, spelling included. The category key unbekannt is the default category
''' of keyfigureAdapterBewertung.
''' </summary>
Public Class Konstanten

    ''' <summary>
    ''' Konstanten für die Tabelle der Kennzahlen
    ''' </summary>
    Public Class keyfigure
        ''' <summary>FarmKey  ###sqlparamfarmkey###</summary>
        Public Const SqlPlatzhalter_FarmKey As String = "###sqlparamfarmkey###"
        ''' <summary>Bezugsjahr  ###sqlparambezugsjahr###</summary>
        Public Const SqlPlatzhalter_Bezugsjahr As String = "###sqlparambezugsjahr###"
        ''' <summary>Kennzahl  ###ixsatra_</summary>
        Public Const Formel_Kennzahl_Praefix As String = "###ixsatra_"
        ''' <summary>Kennzahl  _ixsatra###</summary>
        Public Const Formel_Kennzahl_Suffix As String = "_ixsatra###"
        ''' <summary>Kennzahl  ###lrilb_</summary>
        Public Const Formel_ListenReferenz_Praefix As String = "###lrilb_"
        ''' <summary>Kennzahl  _ilblr###</summary>
        Public Const Formel_ListenReferenz_Suffix As String = "_ilblr###"
    End Class

    ''' <summary>
    ''' Konstanten für die Werteverrechnung: Auf welche Art und Weise sollen Objekte verrechnet bzw. aggregiert werden? z.B. bei Flächen in einem Preisregler oder Schlag?
    ''' </summary>
    Public Class keyfigure_Aggregation
        ''' <summary>einfacher Mittelwert</summary>
        Public Const Werteverrechnung_Mittelwert As String = "kf_werteverrechnung_einfachermittelwert"
        ''' <summary>Summe</summary>
        Public Const Werteverrechnung_Summe As String = "kf_werteverrechnung_summe"
        ''' <summary>kein -> NimmErstenWert</summary>
        Public Const Werteverrechnung_kein_NimmErstenWert As String = "kf_werteverrechnung_keine_NimmErstenWert"
    End Class
    ''' <summary>
    ''' Konstanten für die Kategorie einer Kennzahl >>> ökonomisch oder ökologisch oder technisch
    ''' </summary>
    Public Class keyfigureKategorie
        ''' <summary>SicherheitsAnker für die Kategorie: unbekannte Kategorie</summary>
        Public Const unbekannt As String = "keyfigureKateogorie_unbekannt"
        ''' <summary>ist eine ökonomische Kennzahl</summary>
        Public Const oekonomisch As String = "keyfigureKateogorie_oekonomischeKenngroesse"
        ''' <summary>ist eine ökologische Kennzahl</summary>
        Public Const oekologisch As String = "keyfigureKateogorie_oekologischeKenngroesse"
        ''' <summary>ist eine technische Kennzahl</summary>
        Public Const technisch As String = "keyfigureKateogorie_technischeKenngroesse"
    End Class
End Class

End Namespace
