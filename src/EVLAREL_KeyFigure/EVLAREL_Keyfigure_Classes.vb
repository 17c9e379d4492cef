' Defines a fixed set of valuation variants, each giving a key, a display name and a two-character
' code through the same three read-only properties of one abstract base. The three concrete
' variants are nested inside that base and also inherit from it, so outside code names them
' through the base, as in Bewertungsansatz.Bewertungsansatz_Standard. Each variant keeps its
' values in Shared fields, so every instance of one variant reports the same values and holds no
' state of its own.
Namespace EVLAREL_KeyFigure
    ''' <summary>
    ''' Callers can hold any variant as this base type and read GetKey, GetName and GetKeyFigureCode
    ''' without knowing the subclass; a new variant must override all three.
    ''' </summary>
    MustInherit Class Bewertungsansatz
        Friend MustOverride ReadOnly Property GetKey As String
        Friend MustOverride ReadOnly Property GetName As String
        Friend MustOverride ReadOnly Property GetKeyFigureCode As String
        ''' <summary>
        ''' ''Default-Ansatz = Bewertungsansatz von der BEL (erzeugt die amtliche Standardauswertung (Dreijahresabstand))
        ''' </summary>
        Friend Class Bewertungsansatz_Standard
            Inherits Bewertungsansatz

            ''' <summary>
            ''' These fields are Shared and not ReadOnly, so assigning to one changes what every
            ''' instance of this variant returns from then on. The code is a string, so its leading
            ''' zero is kept.
            ''' </summary>
            Friend Shared vKey As String = "Def"
            Friend Shared vName As String = "Default"
            Friend Shared vKeyFigureCode As String = "00"

            Friend Overrides ReadOnly Property GetKey As String
                Get
                    ' Assigning to the property name sets the value the getter returns, the
                    ' pattern all nine getters in this file use.
                    GetKey = vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName As String
                Get
                    GetName = vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetKeyFigureCode As String
                Get
                    GetKeyFigureCode = vKeyFigureCode
                End Get
            End Property
        End Class
        ''' <summary>
        ''' Default-Ansatz für die Ixsatra-Standardzuordnungen (Kennzahlen berechnet nach Formeln der IXSATRA)
        ''' </summary>
        Friend Class Bewertungsansatz_BriteLor
            Inherits Bewertungsansatz

            ''' <summary>
            ''' Keys and codes differ across the three variants, so any one of these values is
            ''' enough to tell a variant apart.
            ''' </summary>
            Friend Shared vKey As String = "BriteLor"
            Friend Shared vName As String = "BriteLor-Standard"
            Friend Shared vKeyFigureCode As String = "01"

            Friend Overrides ReadOnly Property GetKey As String
                Get
                    GetKey = vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName As String
                Get
                    GetName = vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetKeyFigureCode As String
                Get
                    GetKeyFigureCode = vKeyFigureCode
                End Get
            End Property
        End Class
        ''' <summary>
        ''' Default-Ansatz für die Lannetor-Standardzuordnungen (Kennzahlen berechnet nach Formeln der Ixsatra)
        ''' </summary>
        Friend Class Bewertungsansatz_LANNETOR
            Inherits Bewertungsansatz

            Friend Shared vKey As String = "LANNETOR"
            Friend Shared vName As String = "LANNETOR-Standard"
            Friend Shared vKeyFigureCode As String = "02"

            Friend Overrides ReadOnly Property GetKey As String
                Get
                    GetKey = vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName As String
                Get
                    GetName = vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetKeyFigureCode As String
                Get
                    GetKeyFigureCode = vKeyFigureCode
                End Get
            End Property
        End Class
    End Class
    MustInherit Class x_old_keyfigure

    End Class

End Namespace
