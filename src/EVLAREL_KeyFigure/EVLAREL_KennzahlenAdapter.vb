' Defines an abstract adapter that exposes a type key and writes its own description into a
' DataGridView, plus one concrete adapter that holds valuation settings for a key figure. The
' concrete adapter keeps its settings in private fields. One of four chained constructors fills
' them, and write-only Set properties can change them later. Read-only Get properties return them.
' GetAdapterBeschreibung reads those Get properties and passes each label/value pair to
' keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow, so the grid shows the state at
' the moment of the call.
Namespace EVLAREL_KeyFigure
MustInherit Class keyfigureAdapter
    ''' <summary>
    ''' Shared key of the base class; the derived class declares a shared field of the same name,
    ''' which hides this one inside that class.
    ''' </summary>
    Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter"
    Friend MustOverride ReadOnly Property GetAdapterTypeKey() As String
    Friend MustOverride Sub GetAdapterBeschreibung(ByRef yDGV As Windows.Forms.DataGridView)
End Class

Class keyfigureAdapterBewertung
    Inherits keyfigureAdapter

    ''' <summary>
    ''' Hides the base field of the same name, so GetAdapterTypeKey in this class returns
    ''' "keyfigure_Adapter_Bewertung".
    ''' </summary>
    Friend Shared vAdapterTypeKey As String = "keyfigure_Adapter_Bewertung"

    ''' <summary>
    ''' No constructor sets the category, so it stays keyfigureKategorie.unbekannt until
    ''' SetKeyFigureKategorie is assigned.
    ''' </summary>
    Private xKeyFigureKategorie As String = Konstanten.keyfigureKategorie.unbekannt
    Private xErlaubtKostentraeger As Boolean = False
    Private xIstKostentraeger As Boolean = False
    Private xIstFilterKriterium As Boolean = False
    ''' <summary>
    ''' The default factor 100 pairs with the unit text "Cent" below; each constructor without these
    ''' parameters passes 100 and "Cent" again.
    ''' </summary>
    Private xKostentraeger_EUR_WerteFaktor As Double = 100
    Private xKostentraeger_EUR_EinheitenText As String = "Cent"
    ''' <summary>
    ''' Bewertungsansätze: 'Bewertungsansatz_Standard', 'Bewertungsansatz_VollkostenInkluFoerderung', 'Bewertungsansatz_VollkostenExkluFoerderung', 'Bewertungsansatz_TeilkostenExkluFoerderung'
    ''' </summary>
    ''' <remarks>
    ''' Ist nur ein 'Short-Hander', um bei Kennzahl in der Benennung der Sprechweise einen speziellen Bewertungsansatz zu wählen
    ''' </remarks>
    Private xBewertungsAnsatz As String = Bewertungsansatz.Bewertungsansatz_Standard.vKey
    Friend Overrides ReadOnly Property GetAdapterTypeKey() As String
        Get
            Return vAdapterTypeKey
        End Get
    End Property
    Friend ReadOnly Property GetKeyFigureKategorie() As String
        Get
            Return xKeyFigureKategorie
        End Get
    End Property
    Friend ReadOnly Property GetKostentraeger_erlaubt() As Boolean
        Get
            Return xErlaubtKostentraeger
        End Get
    End Property
    Friend ReadOnly Property GetKostentraeger_ist() As Boolean
        Get
            Return xIstKostentraeger
        End Get
    End Property
    Friend ReadOnly Property GetFilterKriterium_ist() As Boolean '    Wird auch für die Filterung im PreisReglerAdapter und der Sichtbarkeit der Kennzahl mit herangezogen 
        Get
            Return xIstFilterKriterium
        End Get
    End Property
    Friend ReadOnly Property GetKostentraeger_EUR_WerteFaktor() As Double '      = 100
        Get
            Return xKostentraeger_EUR_WerteFaktor
        End Get
    End Property
    Friend ReadOnly Property GetKostentraeger_EUR_EinheitenText() As String '      = "Cent"
        Get
            Return xKostentraeger_EUR_EinheitenText
        End Get
    End Property
    Friend ReadOnly Property GetBewertungsAnsatz() As String
        Get
            Return xBewertungsAnsatz
        End Get
    End Property
    Friend WriteOnly Property SetKeyFigureKategorie() As String
        Set(value As String)
            xKeyFigureKategorie = value
        End Set
    End Property
    Friend WriteOnly Property SetKostentraeger_erlaubt() As Boolean
        Set(value As Boolean)
            xErlaubtKostentraeger = value
        End Set
    End Property
    Friend WriteOnly Property SetKostentraeger_ist() As Boolean
        Set(value As Boolean)
            xIstKostentraeger = value
        End Set
    End Property
    Friend WriteOnly Property SetFilterKriterium_ist() As Boolean '    Wird auch für die Filterung im PreisReglerAdapter und der Sichtbarkeit der Kennzahl mit herangezogen 
        Set(value As Boolean)
            xIstFilterKriterium = value
        End Set
    End Property
    Friend WriteOnly Property SetKostentraeger_EUR_WerteFaktor() As Double '      = 100
        Set(value As Double)
            xKostentraeger_EUR_WerteFaktor = value
        End Set
    End Property
    Friend WriteOnly Property SetKostentraeger_EUR_EinheitenText() As String '      = "Cent"
        Set(value As String)
            xKostentraeger_EUR_EinheitenText = value
        End Set
    End Property
    Friend WriteOnly Property SetBewertungsAnsatz() As String
        Set(value As String)
            xBewertungsAnsatz = value
        End Set
    End Property
    ''' <summary>
    ''' Parameterless form: the cost carrier is not allowed but is marked as one (False, True), with
    ''' the standard valuation approach and no filter criterion.
    ''' </summary>
    Public Sub New()
        MyClass.New(False, True, 100, "Cent", Bewertungsansatz.Bewertungsansatz_Standard.vKey, False)
    End Sub
    ''' <summary>
    ''' Only the valuation approach varies; both cost-carrier flags are False, unlike the
    ''' parameterless form, where the second is True.
    ''' </summary>
    Public Sub New(ByVal yBewertungsAnsatz As String)
        MyClass.New(False, False, 100, "Cent", yBewertungsAnsatz, False)
    End Sub
    Public Sub New(ByVal yErlaubtKostentraeger As Boolean, ByVal yIstKostentraeger As Boolean, ByVal yKostentraeger_EUR_WerteFaktor As Double, ByVal yKostentraeger_EUR_EinheitenText As String)
        MyClass.New(yErlaubtKostentraeger, yIstKostentraeger, yKostentraeger_EUR_WerteFaktor, yKostentraeger_EUR_EinheitenText, Bewertungsansatz.Bewertungsansatz_Standard.vKey, False)
    End Sub
    ''' <summary>
    ''' Full constructor that the other three chain to through MyClass.New; it assigns every field
    ''' except the category.
    ''' </summary>
    Public Sub New(ByVal yErlaubtKostentraeger As Boolean, ByVal yIstKostentraeger As Boolean, ByVal yKostentraeger_EUR_WerteFaktor As Double, ByVal yKostentraeger_EUR_EinheitenText As String, ByVal yBewertungsAnsatz As String, ByVal yIstFilterKriterium As Boolean)
        xErlaubtKostentraeger = yErlaubtKostentraeger
        xIstKostentraeger = yIstKostentraeger
        xKostentraeger_EUR_WerteFaktor = yKostentraeger_EUR_WerteFaktor
        xKostentraeger_EUR_EinheitenText = yKostentraeger_EUR_EinheitenText
        xBewertungsAnsatz = yBewertungsAnsatz
        ' Goes through the write-only property instead of the field; the effect is the same
        ' assignment to xIstFilterKriterium.
        SetFilterKriterium_ist = yIstFilterKriterium
    End Sub

    Friend Overrides Sub GetAdapterBeschreibung(ByRef yDGV As Windows.Forms.DataGridView)
        Try
            ' Starts with a row whose label and value are both empty, ahead of the "Bewertung"
            ' heading row.
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow(String.Empty, String.Empty, yDGV, False)
            ' The only call here that passes True as the last argument, which sets this row apart
            ' from the value rows that follow.
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Bewertung", String.Empty, yDGV, True)
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Kategorie", GetKeyFigureKategorie, yDGV, False)
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Kostenträger: kann mit .. verrechnet werden", GetKostentraeger_erlaubt.ToString, yDGV, False)
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Kostenträger: kann .. sein", GetKostentraeger_ist.ToString, yDGV, False)
            ' Double.ToString uses the current culture, so a factor like 2.5 may appear as "2,5";
            ' the default 100 shows as "100".
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Kostenträger: Wertefaktor bei EUR-Kenngrößen", GetKostentraeger_EUR_WerteFaktor.ToString, yDGV, False)
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Kostenträger: Einheitentext bei EUR-Kenngrößen", GetKostentraeger_EUR_EinheitenText.ToString, yDGV, False)
            Call keyfigure.GetBeschreibung_ToDGV_Add_And_Format_DataGridViewRow("Filterkriterium (z.B. bei Mandantenauswahl):", GetFilterKriterium_ist.ToString, yDGV, False)
        Catch ex As Exception
            ' Any exception from the row helper ends the method with a message box; rows already
            ' added are not removed, and nothing is rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
        End Try
    End Sub

End Class
End Namespace
