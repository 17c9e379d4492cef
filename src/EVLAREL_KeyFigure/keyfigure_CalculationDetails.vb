Namespace EVLAREL_KeyFigure
''' <summary>
''' Bundles the switches that decide where a key figure takes its value from (DataSet, SQL,
''' recursive calculation or forced recalculation) and which valuation approach applies. Each
''' setting is read through a read-only Get-named property and written through a separate write-only
''' Set-named property.
''' </summary>
Class keyfigure_CalculationDetails
    ''' <summary>
    ''' Details: Bei TRUE versucht eine einzelne Kennzahl ihren Kennzahlen-Wert aus einem evtuell vorhanden Dataset zu bekommen (z.B. aus der Simulation), ansonsten Error
    ''' </summary>
    Private xTryGetDataFromDataSet As Boolean
    ''' <summary>
    ''' Details: Bei TRUE versucht eine einzelne Kennzahl ihren Kennzahlen-Wert mit SQL-Anweisungen aus der Datenbasis zu holen, ansonsten Error. 
    ''' In der Regel ist eine Setzung auf FALSE wenn die Datengrundlage (das DataSet) aus einer Simulation kommt.
    ''' In der Regel ist bei einem abgeschlossenen Realbetrieb (abgeschlossene WJ) eine Setzung auf TRUE erforderlich  
    ''' </summary>
    ''' <remarks>In der Regel kommen die Kennzahlen aus Realbetriebswerten.</remarks>
    Private xTryGetDataFromDataConnbySQL As Boolean
    ''' <summary>
    ''' Details: Bei TRUE werden fehlende Kennzahlenwerte von der Funktion GetKeyFigureValue(...) rekursiv berechnet, bei False wird ein Error gemacht, falls kein Wert vorhanden / lokalisiert werden kann.
    ''' In der Regel wird damit gearbeitet, themengleiche Kennzahlen in bestehenden abgeschlossenen WJ zu berechnen und sich damit eine neue Basis für die neue Kennzahl zu schaffen.
    ''' </summary>
    Private xAllowRekursivCalculatioIfValueIsNothing As Boolean
    ''' <summary>
    ''' Details: Bei TRUE >> EnforceNewCalculation wird eine Kennzahl immer neu, auch mehrfach berechnet, ein Zugriff auf eine Simulation oder Datenbasis ist nicht erlaubt. 
    ''' Damit wird sichergestellt, dass nur eine max-Berechnung gemacht wird.
    ''' Bei Funktionen wie GetKeyFigure(..) muss eine mehrfache Berechnung verhindert werden, bei Funktionen wie CalculateKeyFigure(..) ist die Neuberechnung gewünscht.
    ''' In der gesamten Anwendung wird entweder die Funktion GetKeyFigure(...) oder die Funktion CalculateKeyFigure(..) verwendet, bei einer Setzung auf TRUE muss die Funktion CalculateKeyFigure(...) verwendet werden.
    ''' </summary>
    Private xEnforceNewCalculation As Boolean
    ''' <summary>
    ''' Details: Der Zeitraumbezug wird ignoriert. Bei abgeschlossenem Realbetrieb kann nur der Zeitraumbezug 'Ist' herangezogen werden. Es ist aber möglich innerhalb einer Betrachtung das Jahr eines bestehenden abgeschlossenem Betrieb zu variieren (Plan 2011, 2012, ...) 
    ''' </summary>
    Private xIgnoreZeitraumbezugInDataSet As Boolean = True
    ''' <summary>
    ''' Details: Der Farmkey wird ignoriert. Bei abgeschlossenem Realbetrieb kann nur der Farmkey vom Start herangezogen werden für alle Berechnungen, auch für untergeordnete Berechnungen 
    ''' </summary>
    Private xIgnoreFarmKeyInDataSet As Boolean = True

    ''' <summary>
    ''' Details: Bei einer Kennzahl kann auch ein zu verwendender Bewertungsansatz abgefragt werden: 'Bewertungsansatz_Standard', 'Bewertungsansatz_VollkostenInkluFoerderung', 'Bewertungsansatz_VollkostenExkluFoerderung', 'Bewertungsansatz_TeilkostenExkluFoerderung'
    ''' </summary>
    Private xBewertungsAnsatzKey As String = Bewertungsansatz.Bewertungsansatz_Standard.vKey

    ''' <summary>
    ''' These are the read side of the settings. The matching writers are the Set-named properties
    ''' below.
    ''' </summary>
    Friend ReadOnly Property TryGetDataFromDataSet() As Boolean
        Get
            Return xTryGetDataFromDataSet
        End Get
    End Property
    Friend ReadOnly Property TryGetDataFromDataConnbySQL() As Boolean
        Get
            Return xTryGetDataFromDataConnbySQL
        End Get
    End Property
    Friend ReadOnly Property AllowRekursivCalculatioIfValueIsNothing() As Boolean
        Get
            Return xAllowRekursivCalculatioIfValueIsNothing
        End Get
    End Property
    ''' <summary>
    ''' The flags are stored independently and nothing here reconciles them with each other. Which
    ''' one takes precedence is decided by the code that reads them.
    ''' </summary>
    Friend ReadOnly Property EnforceNewCalculation() As Boolean
        Get
            Return xEnforceNewCalculation
        End Get
    End Property
    Friend ReadOnly Property IgnoreZeitraumbezugInDataSet() As Boolean
        Get
            Return xIgnoreZeitraumbezugInDataSet
        End Get
    End Property
    Friend ReadOnly Property IgnoreFarmKeyInDataSet() As Boolean
        Get
            Return xIgnoreFarmKeyInDataSet
        End Get
    End Property
    Friend ReadOnly Property GetBewertungsAnsatzKey() As String
        Get
            Return xBewertungsAnsatzKey
        End Get
    End Property
    ''' <summary>
    ''' The object stays mutable after construction. Anyone holding the same instance sees changes
    ''' made through these setters.
    ''' </summary>
    Friend WriteOnly Property SetTryGetDataFromDataSet() As Boolean
        Set(value As Boolean)
            xTryGetDataFromDataSet = value
        End Set
    End Property
    Friend WriteOnly Property SetTryGetDataFromDataConnbySQL() As Boolean
        Set(value As Boolean)
            xTryGetDataFromDataConnbySQL = value
        End Set
    End Property
    Friend WriteOnly Property SetAllowRekursivCalculatioIfValueIsNothing() As Boolean
        Set(value As Boolean)
            xAllowRekursivCalculatioIfValueIsNothing = value
        End Set
    End Property
    Friend WriteOnly Property SetEnforceNewCalculation() As Boolean
        Set(value As Boolean)
            xEnforceNewCalculation = value
        End Set
    End Property
    Friend WriteOnly Property SetIgnoreZeitraumbezugInDataSet() As Boolean
        Set(value As Boolean)
            xIgnoreZeitraumbezugInDataSet = value
        End Set
    End Property
    Friend WriteOnly Property SetIgnoreFarmKeyInDataSet() As Boolean
        Set(value As Boolean)
            xIgnoreFarmKeyInDataSet = value
        End Set
    End Property
    Friend WriteOnly Property SetBewertungsAnsatzKey() As String
        Set(value As String)
            xBewertungsAnsatzKey = value
        End Set
    End Property
    ''' <summary>
    ''' Leaves the first four flags False. The two ignore flags keep their initial True, and the
    ''' valuation key is the standard approach.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' New Setup-Class für die Detailbestimmung, wie Kennzahlen untereinander kommunizieren und sich gegenseitig informationn zuspielen
    ''' </summary>
    ''' <param name="yTryGetDataFromDataSet">Details: Bei TRUE versucht eine einzelne Kennzahl ihren Kennzahlen-Wert aus einem evtuell vorhanden Dataset zu bekommen (z.B. aus der Simulation), ansonsten Error</param>
    ''' <param name="yTryGetDataFromDataConnbySQL">Details: Bei TRUE versucht eine einzelne Kennzahl ihren Kennzahlen-Wert mit SQL-Anweisungen aus der Datenbasis zu holen, ansonsten Error</param>
    ''' <param name="yAllowRekursivCalculatioIfValueIsNothing">Details: Bei TRUE werden fehlende Kennzahlenwerte von der Funktion GetKeyFigureValue(...) rekursiv berechnet, bei False wird ein Error gemacht, falls kein Wert vorhanden / lokalisiert werden kann.</param>
    ''' <param name="yEnforceNewCalculation">Details: Bei TRUE >> EnforceNewCalculation wird eine Kennzahl immer neu, auch mehrfach berechnet, ein Zugriff auf eine Simulation oder Datenbasis ist nicht erlaubt. 
    ''' Damit wird sichergestellt, dass nur eine max-Berechnung gemacht wird.
    ''' Bei Funktionen wie GetKeyFigure(..) muss eine mehrfache Berechnung verhindert werden, bei Funktionen wie CalculateKeyFigure(..) ist die Neuberechnung gewünscht.
    ''' In der gesamten Anwendung wird entweder die Funktion GetKeyFigure(...) oder die Funktion CalculateKeyFigure(..) verwendet, bei einer Setzung auf TRUE muss die Funktion CalculateKeyFigure(...) verwendet werden.</param>
    ''' <param name="yIgnoreZeitraumbezugInDataSet">Details: Der Zeitraumbezug wird ignoriert. Bei abgeschlossenem Realbetrieb kann nur der Zeitraumbezug 'Ist' herangezogen werden. Es ist aber möglich innerhalb einer Betrachtung das Jahr eines bestehenden abgeschlossenem Betrieb zu variieren (Plan 2011, 2012, ...)</param>
    ''' <param name="yIgnoreFarmKeyInDataSet">Details: Der Farmkey wird ignoriert. Bei abgeschlossenem Realbetrieb kann nur der Farmkey vom Start herangezogen werden für alle Berechnungen, auch für untergeordnete Berechnungen</param>
    ''' <param name="yBewertungsAnsatzKey">Details: Bei einer Kennzahl kann auch ein zu verwendender Bewertungsansatz abgefragt werden: 'Bewertungsansatz_Standard', 'Bewertungsansatz_VollkostenInkluFoerderung', 'Bewertungsansatz_VollkostenExkluFoerderung', 'Bewertungsansatz_TeilkostenExkluFoerderung'</param>
    Sub New(ByVal yTryGetDataFromDataSet As Boolean, ByVal yTryGetDataFromDataConnbySQL As Boolean, ByVal yAllowRekursivCalculatioIfValueIsNothing As Boolean, ByVal yEnforceNewCalculation As Boolean, ByVal yIgnoreZeitraumbezugInDataSet As Boolean, ByVal yIgnoreFarmKeyInDataSet As Boolean, ByVal yBewertungsAnsatzKey As String)
        ' This constructor assigns every field, so the True defaults of the two ignore flags do
        ' not apply here. Callers must pass the values they want.
        xTryGetDataFromDataSet = yTryGetDataFromDataSet
        xTryGetDataFromDataConnbySQL = yTryGetDataFromDataConnbySQL
        xAllowRekursivCalculatioIfValueIsNothing = yAllowRekursivCalculatioIfValueIsNothing
        xEnforceNewCalculation = yEnforceNewCalculation
        xIgnoreZeitraumbezugInDataSet = yIgnoreZeitraumbezugInDataSet
        xIgnoreFarmKeyInDataSet = yIgnoreFarmKeyInDataSet
        ' An empty key falls back to the standard valuation approach. Nothing is not caught and
        ' raises a NullReferenceException on Length.
        If yBewertungsAnsatzKey.Length = 0 Then
            xBewertungsAnsatzKey = Bewertungsansatz.Bewertungsansatz_Standard.vKey
        Else
            xBewertungsAnsatzKey = yBewertungsAnsatzKey
        End If
    End Sub

End Class
End Namespace
