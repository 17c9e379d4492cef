' Defines the common frame for functions that compute one target column of a data row from named
' source columns. Subclasses set xRequiredTargetColumn and fill xRequiredSourceColumns in their
' constructors, and they supply the row-based and SQL-based calculations. Callers go through the
' two Friend TryCalculateValue overloads. The row overload runs the subclass calculation, which
' writes into the row itself. The connection overload only reports that SQL-level calculation is
' not available.
Imports TorveTro.EVLAREL_Conn


Namespace EVLAREL_KeyFigure
    Friend MustInherit Class keyfigure_measured_DataRowFunction

        Private xKey As String = String.Empty
        Private xName As String = String.Empty
        Private xInfo As String = String.Empty

        ''' <summary>
        ''' Subclass constructors fill these two fields, and the base exposes them only through the
        ''' Get properties.
        ''' </summary>
        Protected xRequiredTargetColumn As String
        Protected xRequiredSourceColumns As New SortedList(Of String, String)

        '################################################################
        'Prozeduren'
        '################################################################

        '30.10.10
        '################################################################
        'Berechnung auf SQL Basis
        Protected MustOverride Function TryCalculateValue_DataConn(ByRef yDataConn As DCO_access_mdb, ByVal yBewertungsEndDatum As String, ByRef yErrorMessage As String) As Object
        '################################################################

        '################################################################
        'Berechnung auf Daten(Zeilen)Basis
        Protected MustOverride Function TryCalculateValue_DataRow(ByRef yDataRow As DataRow, ByVal yBewertungsEndDatum As String, ByRef yErrorMessage As String) As Object
        '################################################################

        'Eigenschaften'
        Friend ReadOnly Property GetKey() As String
            Get
                Return xKey
            End Get
        End Property

        Friend ReadOnly Property GetName() As String
            Get
                Return xName
            End Get
        End Property

        Friend ReadOnly Property Getinfo() As String
            Get
                Return xInfo
            End Get
        End Property

        Friend ReadOnly Property GetRequiredTargetColumn() As String
            Get
                Return xRequiredTargetColumn
            End Get
        End Property

        Friend ReadOnly Property GetRequiredSourceColumns() As SortedList(Of String, String)
            Get
                Return xRequiredSourceColumns
            End Get
        End Property

        ''' <summary>
        ''' Key, name and info are fixed here and can only be read afterwards.
        ''' </summary>
        Public Sub New(ByVal yKey As String, ByVal yname As String, ByVal yInfo As String)
            xKey = yKey
            xName = yname
            xInfo = yInfo
        End Sub

        'Methoden basieren auf DataConn
        '################################################################
        Friend Function TryCalculateValue(ByRef yDataConn As DCO_access_mdb, ByVal yBewertungsEndDatum As String, ByRef yErrorMessage As String) As Object
            Dim xResult As Object = Nothing

            Try
                ' Only shows this notice and returns Nothing; TryCalculateValue_DataConn is not
                ' called from here.
                MsgBox("Fehler: Die angeforderte Berechnung der DataRowFunktion auf SQL-Ebene " & _
                       "steht nicht zur Verfügung!", MsgBoxStyle.Exclamation, "Hinweis")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xResult

        End Function

        'Methoden basieren auf Datarows
        '################################################################
        Friend Function TryCalculateValue(ByRef yDataRow As DataRow, ByVal yBewertungsEndDatum As String, ByRef yErrorMessage As String) As Object
            Dim xResult As Object = Nothing

            Try

                ' The subclass result is not kept, so this method returns Nothing. Callers find
                ' the outcome in the row's target column and in any text appended to
                ' yErrorMessage. Exceptions from the subclass end in a message box here.
                TryCalculateValue_DataRow(yDataRow, yBewertungsEndDatum, yErrorMessage)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return xResult

        End Function


        '####################################################################################
        '####################################################################################

    End Class

End Namespace
