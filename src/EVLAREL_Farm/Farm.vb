' Keeps a farm's key, name and commissioning date, and a balance period stored as start day, start
' month, a length in days and a current reference year. The start and end dates are computed on
' demand from these parts, so changing the reference year moves the whole period without touching
' day or month. Changing the reference year or the start date raises an event. Setting the start
' date with yYearIsCorrect also changes the year, which raises the year event before the
' start-date event. Day and month begin at -1 as an unset marker, for which the date getters
' return DateTime.MinValue.
Imports System.Data.SqlClient

Imports System.Linq
Imports TorveTro.EVLAREL_Data

Namespace EVLAREL_Farm
Public Class Farm
    Private xKey As String
    Private xBezeichnung As String
    Private xErstInbetriebnahmeDatum As DateTime

    ''' <summary>
    ''' Year used by the date getters whenever no individual year is passed to them.
    ''' </summary>
    Private xCurrentBezugsjahr As Integer = -1
    ''' <summary>
    ''' A value of -1 here or in the month means no start is set, so both date getters return
    ''' DateTime.MinValue.
    ''' </summary>
    Private xBilanzZeitraum_StartDatum_Tag As Integer = -1
    Private xBilanzZeitraum_StartDatum_Monat As Integer = -1
    ''' <summary>
    ''' The period length counts the start day itself. The constructor always replaces this default.
    ''' </summary>
    Private xBilanzZeitraum_Dauer_Tage As Integer = 365

#Region "Properties"

    Friend ReadOnly Property GetKey As String
        Get
            Return xKey
        End Get
    End Property

    Friend ReadOnly Property GetBezeichnung As String
        Get
            Return xBezeichnung
        End Get
    End Property

    Friend ReadOnly Property GetErstInbetriebnahmeDatum As DateTime
        Get
            Return xErstInbetriebnahmeDatum
        End Get
    End Property

    Friend ReadOnly Property GetCurrentBezugsjahr As Integer
        Get
            Return xCurrentBezugsjahr
        End Get
    End Property

    Friend ReadOnly Property GetBilanzZeitraum_StartDatum_Tag As Integer
        Get
            Return xBilanzZeitraum_StartDatum_Tag
        End Get
    End Property

    ''' <summary>
    ''' Shows only day and month, e.g. a start of 01.07. with 365 days gives "01.07. bis 30.06.".
    ''' </summary>
    Friend ReadOnly Property GetBilanzZeitraumAsShortString As String
        Get
            Return (Format(GetBilanzZeitraum_StartDatum(), "dd.MM.") & " bis " & Format(GetBilanzZeitraum_EndDatum(), "dd.MM."))
        End Get
    End Property


    Friend ReadOnly Property GetBilanzZeitraumAsLongString As String
        Get
            Return (Format(GetBilanzZeitraum_StartDatum(), "dd.MM.yyyy") & " bis " & Format(GetBilanzZeitraum_EndDatum(), "dd.MM.yyyy"))
        End Get
    End Property

    Friend ReadOnly Property GetBilanzZeitraum_StartDatum_Monat As Integer
        Get
            Return xBilanzZeitraum_StartDatum_Monat
        End Get
    End Property

    Friend ReadOnly Property GetBilanzZeitraum_Dauer_Tage As Integer
        Get
            Return xBilanzZeitraum_Dauer_Tage
        End Get
    End Property

    ''' <summary>
    ''' Combines the stored day and month with the given year, or with the current reference year
    ''' when the argument is left at -1.
    ''' </summary>
    Friend ReadOnly Property GetBilanzZeitraum_StartDatum(Optional ByVal yIndividuellesBezugsjahr As Integer = -1) As DateTime
        Get
            If (xBilanzZeitraum_StartDatum_Tag = -1 Or xBilanzZeitraum_StartDatum_Monat = -1) Then Return DateTime.MinValue

            If yIndividuellesBezugsjahr <> -1 Then
                ' Builds the date from day, month and year, independent of the current culture. A
                ' start of 29.02 in a year that is not a leap year falls on the last day of the
                ' month.
                Return New DateTime(yIndividuellesBezugsjahr, GetBilanzZeitraum_StartDatum_Monat, Math.Min(GetBilanzZeitraum_StartDatum_Tag, DateTime.DaysInMonth(yIndividuellesBezugsjahr, GetBilanzZeitraum_StartDatum_Monat)))
            Else
                ' Applies the same month-end clamping as above, using the current reference year.
                Return New DateTime(GetCurrentBezugsjahr, GetBilanzZeitraum_StartDatum_Monat, Math.Min(GetBilanzZeitraum_StartDatum_Tag, DateTime.DaysInMonth(GetCurrentBezugsjahr, GetBilanzZeitraum_StartDatum_Monat)))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Adds length minus one to the start, so the start day is included; e.g. start 01.01.2024 with
    ''' 366 days ends on 31.12.2024.
    ''' </summary>
    Friend ReadOnly Property GetBilanzZeitraum_EndDatum(Optional ByVal yIndividuellesBezugsjahr As Integer = -1) As DateTime
        Get
            If (xBilanzZeitraum_StartDatum_Tag = -1 Or xBilanzZeitraum_StartDatum_Monat = -1) Then Return DateTime.MinValue

            If yIndividuellesBezugsjahr <> -1 Then
                Dim xStartDatum As DateTime
                xStartDatum = GetBilanzZeitraum_StartDatum(yIndividuellesBezugsjahr)

                Return xStartDatum.AddDays(GetBilanzZeitraum_Dauer_Tage - 1)
            Else
                Dim xStartDatum As DateTime
                xStartDatum = GetBilanzZeitraum_StartDatum()

                Return xStartDatum.AddDays(GetBilanzZeitraum_Dauer_Tage - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Raises Changed_CurrentBezugsjahr on every assignment, even when the year is unchanged.
    ''' </summary>
    Friend WriteOnly Property ChangeCurrentBezugsjahr As Integer
        Set(value As Integer)
            xCurrentBezugsjahr = value

            RaiseEvent Changed_CurrentBezugsjahr(value)
        End Set
    End Property

    ''' <summary>
    ''' Only day and month of value are stored; its year is taken over only when yYearIsCorrect is
    ''' True.
    ''' </summary>
    Friend WriteOnly Property ChangeBilanzZeitraum_StartDatum(Optional ByVal yYearIsCorrect As Boolean = False) As DateTime

        Set(value As DateTime)
            xBilanzZeitraum_StartDatum_Tag = value.Day
            xBilanzZeitraum_StartDatum_Monat = value.Month

            ' Raised after the year change, so listeners get the start date in the new reference
            ' year. A year change raises its own event first.
            If yYearIsCorrect = True Then
                Me.ChangeCurrentBezugsjahr = value.Year
            End If

            ' Passes the start date as computed for the current reference year.
            RaiseEvent Changed_BilanzZeitraum_StartDatum(Me.GetBilanzZeitraum_StartDatum())
        End Set
    End Property


    ''' <summary>
    ''' Unlike the other setters, this one raises no event.
    ''' </summary>
    Friend WriteOnly Property ChangeErstInbetriebnahmeDatum As DateTime
        Set(value As DateTime)
            xErstInbetriebnahmeDatum = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' The start date's day and month become the balance start, and its year becomes the current
    ''' reference year.
    ''' </summary>
    Public Sub New(ByVal yKey As String, ByVal yBezeichnung As String, ByVal yBezugsjahrStartdatum As DateTime, ByVal yErstInbetriebnahmeDatum As DateTime, Optional ByVal yBilanzZeitraum_Dauer_Tage As Integer = -1)

        Try
            xKey = yKey
            xBezeichnung = yBezeichnung

            xBilanzZeitraum_StartDatum_Tag = yBezugsjahrStartdatum.Day
            xBilanzZeitraum_StartDatum_Monat = yBezugsjahrStartdatum.Month

            xCurrentBezugsjahr = yBezugsjahrStartdatum.Year
            xErstInbetriebnahmeDatum = yErstInbetriebnahmeDatum

            ' With the default of -1, the leap-year test below uses the clock's year, not the year
            ' of yBezugsjahrStartdatum; e.g. a farm created during 2024 gets 366 days.
            If yBilanzZeitraum_Dauer_Tage <> -1 Then
                xBilanzZeitraum_Dauer_Tage = yBilanzZeitraum_Dauer_Tage
            Else
                'Falls kein zugelassener Bilanzzeitraum übergeben wird, 
                'wird das aktuelle Jahr (include) geprüft, ob Schaltjahr oder nicht; 365 =Kein Schaltjahr, 366=Schaltjahr
                If DateTime.IsLeapYear(DateTime.Now.Year) Then
                    xBilanzZeitraum_Dauer_Tage = 366
                Else
                    xBilanzZeitraum_Dauer_Tage = 365
                End If
            End If

        Catch ex As Exception
            ' Errors are shown to the user instead of being rethrown, so construction never fails
            ' to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub


    '3. PUBLIC -------------------------------------
#Region "Properties"

#End Region


#Region "Methods"

#End Region
    ''' <summary>
    ''' Raised by ChangeCurrentBezugsjahr, including when ChangeBilanzZeitraum_StartDatum sets the
    ''' year.
    ''' </summary>
    Public Event Changed_CurrentBezugsjahr(ByVal eNewYear As Integer)
    ''' <summary>
    ''' Raised after every start-date change, carrying the start date in the reference year current
    ''' at that moment.
    ''' </summary>
    Public Event Changed_BilanzZeitraum_StartDatum(ByVal yNewDate As DateTime)


    '5. FRIEND -------------------------------------
    Friend Shared vAutoStart_FarmKey As String = "DE-000000000000"
#Region "Properties"
#End Region

#Region "Methods"
#End Region


    '6. Private -------------------------------------
    '   a) declaration
#Region "Properties"
#End Region
    '   b) method
#Region "Methods"
#End Region

End Class

End Namespace
