' Computes statistical aggregates over the rows of a DataTable that match a filter expression,
' with one nested subclass of Aggregat per aggregate. Each subclass reports a fixed key, display
' name, default unit text and default value factor from its own shared fields, and implements Calc
' with one common signature, so any of them can be held and called as Aggregat. Ten subclasses
' hand a DataTable.Compute expression built from the passed column names to the table. Median and
' the two quartiles instead copy the non-null cells into a Double array, sort it through
' functions.BubbleSortArray and read positions from it. No exception leaves Calc: messages are
' appended to the ByRef report string and the result stays 0.
Namespace EVLAREL_Math
    ''' <summary>
    ''' Subclasses supply identity data through the four read-only properties and the computation
    ''' through Calc. Every subclass here keeps the identity values in shared fields, so all
    ''' instances of one subclass report the same key and name.
    ''' </summary>
    Friend MustInherit Class Aggregat
        'base class for statistical aggregat

        Friend MustOverride ReadOnly Property GetKey() As String
        ''' <summary>
        ''' Every subclass returns the same text that its Calc puts into report lines, because both
        ''' read the shared vName field.
        ''' </summary>
        Friend MustOverride ReadOnly Property GetName() As String
        ''' <summary>
        ''' Unit text and value factor come as a pair: only the relative deviation sets them to %
        ''' and 100, and every other subclass leaves empty text and 1.
        ''' </summary>
        Friend MustOverride ReadOnly Property GetDefaultUnitText() As String
        Friend MustOverride ReadOnly Property GetDefaultValueFactor() As Double

        ''' <summary>
        ''' yFilterExpression selects rows in DataTable filter syntax, and an empty string selects
        ''' all rows. yColName_Value names the measured column, and yColName_Value_FarmValue is read
        ''' only by the three deviation subclasses. Failures append a line to yFehlerbericht and
        ''' return 0, so a result of 0 alone does not show whether the call failed.
        ''' </summary>
        Friend MustOverride Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double


        Friend Class Aggregat_Summe
            Inherits Aggregat

            ''' <summary>
            ''' Shared and writable, so assigning a new value changes what GetKey returns for every
            ''' instance of this class; the same holds for the other shared fields in each subclass.
            ''' </summary>
            Friend Shared vKey As String = "agg_sum"
            Friend Shared vName As String = "Summe"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property

            ''' <summary>
            ''' yDT is passed ByRef but is only read, never reassigned.
            ''' </summary>
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' The column name is inserted into the expression unquoted, so a name with
                    ' spaces or operator characters must already carry brackets, or Compute
                    ' throws. Sum skips DBNull cells: 2, 3 and DBNull give 5. When no row matches,
                    ' Compute yields DBNull and CDbl throws.
                    vRet = CDbl(yDT.Compute("Sum(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    ' Each failure adds a new line naming the aggregate, so the report can collect
                    ' messages from several Calc calls in sequence.
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                ' Still 0 when Compute or the cast failed, because the assignment never ran.
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Mittelwert_arithmetrisch
            Inherits Aggregat

            Friend Shared vKey As String = "agg_avg"
            Friend Shared vName As String = "Mittelwert (arithmetrisch)"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' Avg ignores DBNull cells, so 10, 20 and DBNull give 15, not 10. With no
                    ' non-null value among the matching rows the result is DBNull, the cast throws
                    ' and 0 is returned with a report line.
                    vRet = CDbl(yDT.Compute("Avg(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class


        ''' <summary>
        ''' Subtracts the mean of the value column from the sum of the yColName_Value_FarmValue
        ''' column over the same filtered rows.
        ''' </summary>
        Friend Class Aggregat_Abweichung_Mittelwert_arith_abs
            Inherits Aggregat

            Friend Shared vKey As String = "agg_avg_delta_farm_absolut"
            Friend Shared vName As String = "Abweichung (absolut) vom Mittelwert (arithmetrisch)"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' Both aggregates run over the same filtered rows. For example, if only one
                    ' matching row carries 120 in the farm column and the values are 90, 100 and
                    ' 110, then Sum gives 120 and Avg gives 100, for a result of 20. If the farm
                    ' column holds a value on every matching row, all of them are summed.
                    vRet = CDbl(yDT.Compute("Sum(" + yColName_Value_FarmValue + ") - Avg(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class


        Friend Class Aggregat_Abweichung_Mittelwert_arith_rel
            Inherits Aggregat

            Friend Shared vKey As String = "agg_avg_delta_farm_relativ"
            Friend Shared vName As String = "Abweichung (relativ) vom Mittelwert (arithmetrisch)"
            Friend Shared vDefUnitText As String = "%"
            ''' <summary>
            ''' Paired with unit text % to fit the ratio that Calc returns: a result of 0.25 times
            ''' 100 gives 25.
            ''' </summary>
            Friend Shared vDefValueFactor As Double = 100

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' The difference from the absolute variant is divided by the same farm sum.
                    ' With a farm sum of 120 and a mean of 100, this gives (120 - 100) / 120 ≈
                    ' 0.1667, which is about 16.67 with the factor of 100.
                    vRet = CDbl(yDT.Compute("(Sum(" + yColName_Value_FarmValue + ") - Avg(" + yColName_Value + ")) / Sum(" + yColName_Value_FarmValue + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Abweichung_Mittelwert_arith_ampel
            Inherits Aggregat

            ''' <summary>
            ''' Only the key, name, unit text and factor set this class apart from the relative
            ''' deviation; its Calc builds the same expression.
            ''' </summary>
            Friend Shared vKey As String = "agg_avg_delta_farm_ampel"
            Friend Shared vName As String = "Abweichung (Ampel) vom Mittelwert (arithmetrisch)"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' Same ratio as the relative deviation, for example about 0.1667 for a farm
                    ' sum of 120 and a mean of 100. Because the default factor is 1, the ratio is
                    ' not scaled into a percentage.
                    vRet = CDbl(yDT.Compute("(Sum(" + yColName_Value_FarmValue + ") - Avg(" + yColName_Value + ")) / Sum(" + yColName_Value_FarmValue + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Minimum
            Inherits Aggregat

            Friend Shared vKey As String = "agg_minimum"
            Friend Shared vName As String = "Minimum"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' The smallest non-null value among the matching rows: 7, 3 and 9 give 3. An
                    ' empty match yields DBNull and ends in the catch.
                    vRet = CDbl(yDT.Compute("Min(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Maximum
            Inherits Aggregat

            Friend Shared vKey As String = "agg_maximum"
            Friend Shared vName As String = "Maximum"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' The largest non-null value among the matching rows: 7, 3 and 9 give 9. An
                    ' empty match yields DBNull and ends in the catch.
                    vRet = CDbl(yDT.Compute("Max(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Anzahl
            Inherits Aggregat

            Friend Shared vKey As String = "agg_anzahl"
            Friend Shared vName As String = "Anzahl"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' Count counts only non-null cells of the value column, so three matching rows
                    ' with one DBNull give 2. With no matching row it returns 0 rather than
                    ' DBNull, so no report line is written.
                    vRet = CDbl(yDT.Compute("Count(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Standardabweichung
            Inherits Aggregat

            Friend Shared vKey As String = "agg_stdev"
            Friend Shared vName As String = "Standardabweichung"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' The eight values 2, 4, 4, 4, 5, 5, 7, 9 have a mean of 5 and squared
                    ' deviations summing to 32, which gives about 2.14 with divisor n - 1. An
                    ' empty match yields DBNull and ends in the catch.
                    vRet = CDbl(yDT.Compute("StDev(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Statistische_Varianz
            Inherits Aggregat

            Friend Shared vKey As String = "agg_statistischeVarianz"
            Friend Shared vName As String = "Statistische Varianz"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    ' The square of the StDev result on the same rows: the eight values above give
                    ' 32 / 7 ≈ 4.57.
                    vRet = CDbl(yDT.Compute("Var(" + yColName_Value + ")", yFilterExpression))
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function
        End Class

        Friend Class Aggregat_Median
            Inherits Aggregat

            Friend Shared vKey As String = "agg_median"
            Friend Shared vName As String = "Median"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double

                Try
                    Dim vDT_Index As Integer
                    ' A missing value column is not reported here: all work is skipped and 0 is
                    ' returned silently. The Compute-based subclasses, by contrast, throw and
                    ' write a report line.
                    If yDT.Columns.Contains(yColName_Value) = True Then
                        ' Sized for every matching row, DBNull cells included. vDT_Index counts
                        ' the values actually stored, starting at index 0.
                        Dim vMedianArray(yDT.Select(yFilterExpression).Length - 1) As Double
                        vDT_Index = 0
                        ' The filter is evaluated a second time here. Row order does not matter,
                        ' because the array is sorted afterwards.
                        For Each vDataRow As DataRow In yDT.Select(yFilterExpression)
                            If Object.Equals(vDataRow(yColName_Value), DBNull.Value) = False Then
                                vMedianArray.SetValue(vDataRow(yColName_Value), vDT_Index)
                                vDT_Index += 1
                            End If
                        Next vDataRow
                        ' Trims the slots left unused by skipped DBNull cells: 5 rows with 2 nulls
                        ' shrink from 5 slots to 3. With nothing stored the upper bound is -1 and
                        ' the array becomes empty.
                        ReDim Preserve vMedianArray(vDT_Index - 1)

                        ' Calc_Median runs inside the Try, so any exception it throws, including
                        ' one from Err.Raise, is caught and reported below.
                        vRet = Calc_Median(vMedianArray, yFehlerbericht)
                    End If
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet


            End Function

            ''' <summary>
            ''' Takes the array as Object, so indexing and adding its elements are late-bound. Its
            ''' positions are computed from UBound and LBound of the sorted result.
            ''' </summary>
            Private Shared Function Calc_Median(NumericArray As Object, ByRef yFehlerbericht As String) As Double
                Dim vMedian_temp As Double
                Dim vMedianNummber As Double
                Dim vMedianNummber_Temp As Double
                Dim vMedianNumber0 As Long
                Dim vMedianNumber1 As Long

                NumericArray = functions.BubbleSortArray(NumericArray, yFehlerbericht) 'sort the array (it will be from smallest to largest)

                ' The check runs after the sort. Err.Raise throws an exception, which ends in the
                ' catch of the calling Calc.
                If Not IsArray(NumericArray) Then ' if not an array
                    Err.Raise(30000, , "Invalid Data Passed to function") ' raise an error
                End If

                ' The element count; its parity decides between one middle element and the mean of
                ' two.
                Dim vUboundMinusLbound As Long = UBound(NumericArray) - LBound(NumericArray) + 1

                'It finds the number in the middle if there are an odd number of items. 
                'If there are an even number of items, it takes the average of the middle two numbers 
                'Med = (ao + a1) / 2
                If UBound(NumericArray) Mod 2 = 0 Then
                    ' An even upper bound means an odd count: for 5 values UBound is 4 and the
                    ' index is 4 / 2 + 0 / 2 = 2.
                    vMedianNumber0 = (UBound(NumericArray) / 2) + (LBound(NumericArray) / 2)
                Else
                    ' An odd upper bound means an even count: for 4 values, Int(3 / 2) + Int(0 /
                    ' 2) = 1, which is the lower of the two middle positions.
                    vMedianNumber0 = Int(UBound(NumericArray) / 2) + Int(LBound(NumericArray) / 2)
                End If

                If vUboundMinusLbound Mod 2 <> 0 Then
                    ' With an odd count the single middle element is the median; for a single
                    ' value this is index 0.
                    vMedian_temp = NumericArray(vMedianNumber0)
                Else
                    ' The upper middle position sits right after the lower one: positions 1 and 2
                    ' for four values.
                    vMedianNumber1 = vMedianNumber0 + 1
                    ' For 10, 20, 30 and 40 this sums 20 and 30, giving 25 after the division. If
                    ' an empty array reaches this point, UBound is -1 and Int(-0.5) gives index
                    ' -1, so the read throws into the catch of Calc.
                    vMedianNummber_Temp = NumericArray(vMedianNumber0) + NumericArray(vMedianNumber1)
                    vMedian_temp = vMedianNummber_Temp / 2
                End If

                vMedianNummber = vMedian_temp
                Return vMedianNummber
            End Function

        End Class


        Friend Class Aggregat_Quartil_unteres
            Inherits Aggregat

            Friend Shared vKey As String = "agg_quartil_unteres"
            Friend Shared vName As String = "Unteres Quartil"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    Dim vDT_Index As Integer
                    ' Collects values the same way as the median: a missing column returns 0
                    ' silently, DBNull cells are skipped and the array is trimmed to the stored
                    ' count.
                    If yDT.Columns.Contains(yColName_Value) = True Then
                        Dim vQuartil_unteres_Array(yDT.Select(yFilterExpression).Length - 1) As Double
                        vDT_Index = 0
                        For Each vDataRow As DataRow In yDT.Select(yFilterExpression)
                            If Object.Equals(vDataRow(yColName_Value), DBNull.Value) = False Then
                                vQuartil_unteres_Array.SetValue(vDataRow(yColName_Value), vDT_Index)
                                vDT_Index += 1
                            End If
                        Next vDataRow
                        ReDim Preserve vQuartil_unteres_Array(vDT_Index - 1)

                        vRet = Calc_Quartil_unteres(vQuartil_unteres_Array, yFehlerbericht)
                    End If
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function

            ''' <summary>
            ''' Reads position n / 4 of the sorted values, where n is the element count. When n is
            ''' not a multiple of 4 it interpolates between that position's floor and the next one.
            ''' </summary>
            Private Shared Function Calc_Quartil_unteres(NumericArray As Object, ByRef yFehlerbericht As String) As Double
                Dim x As Long
                Dim vQuartil_unteres As Double

                NumericArray = functions.BubbleSortArray(NumericArray, yFehlerbericht) 'sort the array (it will be from smallest to largest)

                If Not IsArray(NumericArray) Then ' if not an array
                    Err.Raise(30000, , "Invalid Data Passed to function") ' raise an error
                End If

                Dim vUboundMinusLbound As Long = UBound(NumericArray) - LBound(NumericArray) + 1
                Dim vUboundMinusLbound_Div4 As Double = vUboundMinusLbound / 4

                Dim vUboundMinusLbound_IntDiv4 As Long = vUboundMinusLbound \ 4
                ' The fractional part of n / 4, which can only be 0, 0.25, 0.5 or 0.75. It is the
                ' weight given to the upper neighbour.
                Dim vRest As Double = vUboundMinusLbound_Div4 - vUboundMinusLbound_IntDiv4

                Dim vUboundMinusLbound_Div4_Vorstelle As Long

                If vRest = 0 Then
                    x = vUboundMinusLbound_IntDiv4
                    ' The index is exactly n / 4: for the 8 values 1 to 8 this is position 2,
                    ' value 3. An empty array also lands here with index 0, and the read throws
                    ' into the catch of Calc.
                    vQuartil_unteres = NumericArray(vUboundMinusLbound_Div4)
                Else
                    x = vUboundMinusLbound_IntDiv4
                    vUboundMinusLbound_Div4_Vorstelle = vUboundMinusLbound_IntDiv4 + 1
                    ' For 5 values 10 to 50: n / 4 = 1.25, x = 1, and the weights 0.75 and 0.25
                    ' give 20 * 0.75 + 30 * 0.25 = 22.5. A single value reads index 1, past the
                    ' end, and the read throws into the catch of Calc.
                    vQuartil_unteres = NumericArray(x) * (1 - vRest) + NumericArray(vUboundMinusLbound_Div4_Vorstelle) * vRest
                End If

                Return vQuartil_unteres
            End Function
        End Class

        Friend Class Aggregat_Quartil_oberes
            Inherits Aggregat

            Friend Shared vKey As String = "agg_quartil_oberes"
            Friend Shared vName As String = "Oberes Quartil"
            Friend Shared vDefUnitText As String = String.Empty
            Friend Shared vDefValueFactor As Double = 1

            Friend Overrides ReadOnly Property GetKey() As String
                Get
                    Return vKey
                End Get
            End Property
            Friend Overrides ReadOnly Property GetName() As String
                Get
                    Return vName
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultUnitText() As String
                Get
                    Return vDefUnitText
                End Get
            End Property
            Friend Overrides ReadOnly Property GetDefaultValueFactor() As Double
                Get
                    Return vDefValueFactor
                End Get
            End Property
            Friend Overrides Function Calc(ByRef yDT As DataTable, yFilterExpression As String, yColName_Value As String, yColName_Value_FarmValue As String, ByRef yFehlerbericht As String) As Double
                Dim vRet As Double
                Try
                    Dim vDT_Index As Integer
                    ' Collects values the same way as the median and the lower quartile, with the
                    ' same silent 0 for a missing column.
                    If yDT.Columns.Contains(yColName_Value) = True Then
                        Dim vQuartil_oberes_Array(yDT.Select(yFilterExpression).Length - 1) As Double
                        vDT_Index = 0
                        For Each vDataRow As DataRow In yDT.Select(yFilterExpression)
                            If Object.Equals(vDataRow(yColName_Value), DBNull.Value) = False Then
                                vQuartil_oberes_Array.SetValue(vDataRow(yColName_Value), vDT_Index)
                                vDT_Index += 1
                            End If
                        Next vDataRow
                        ReDim Preserve vQuartil_oberes_Array(vDT_Index - 1)

                        vRet = Calc_Quartil_oberes(vQuartil_oberes_Array, yFehlerbericht)
                    End If
                Catch ex As Exception
                    yFehlerbericht &= vbNewLine + "Fehler bei Berechnung des Aggregats " + vName + ": " + ex.Message
                End Try
                Return vRet
            End Function

            ''' <summary>
            ''' Mirrors the lower quartile at position 3 * n / 4 and adds a guard that keeps the
            ''' upper neighbour inside the array.
            ''' </summary>
            Private Shared Function Calc_Quartil_oberes(NumericArray As Object, ByRef yFehlerbericht As String) As Double
                Dim x As Long
                Dim vQuartil_oberes As Double

                NumericArray = functions.BubbleSortArray(NumericArray, yFehlerbericht) 'sort the array (it will be from smallest to largest)

                If Not IsArray(NumericArray) Then ' if not an array
                    Err.Raise(30000, , "Invalid Data Passed to function") ' raise an error
                End If


                Dim vUboundMinusLbound As Long = UBound(NumericArray) - LBound(NumericArray) + 1
                Dim vUboundMinusLbound_Div4 As Double = vUboundMinusLbound / 4

                Dim vUboundMinusLbound_IntDiv4 As Long = vUboundMinusLbound \ 4
                ' Here vRest only chooses between the exact and the interpolated branch. The
                ' interpolation weight is recomputed from 3 * n / 4 below.
                Dim vRest As Double = vUboundMinusLbound_Div4 - vUboundMinusLbound_IntDiv4

                Dim vUboundMinusLbound_Div4_Vorstelle As Long
                If vRest = 0 Then
                    ' For 8 values the index is 2 * 3 = 6, so the values 1 to 8 give 7. An empty
                    ' array gets index 0 and throws into the catch of Calc.
                    x = vUboundMinusLbound_IntDiv4 * 3
                    vQuartil_oberes = NumericArray(x)
                Else '1-REST + REST wenn 1.25 = 0.25 +1 also ist größer als 1 built ich so: 0.75 + 0.25
                    ' Int floors 3 * n / 4: 5 values give 3.75, so x = 3.
                    x = CLng(Int(vUboundMinusLbound_Div4 * 3))
                    ' For 5 values 10 to 50, indices 3 and 4 get weights 0.25 and 0.75: 40 * 0.25
                    ' + 50 * 0.75 = 47.5.
                    vUboundMinusLbound_Div4_Vorstelle = x + 1
                    ' For 3 values, 3 * n / 4 = 2.25 and neighbour 3 lies past UBound 2, so it
                    ' falls back to 2 and the result is the largest value. A single value keeps
                    ' neighbour 1, which lies past the end and throws into the catch of Calc.
                    If vUboundMinusLbound_Div4_Vorstelle > UBound(NumericArray) AndAlso vUboundMinusLbound > 1 Then vUboundMinusLbound_Div4_Vorstelle = x
                    ' For ten values, indices 7 and 8 get weight 0.5 each. Values 80 and 90 give
                    ' 85.
                    vQuartil_oberes = NumericArray(x) * (1 - (vUboundMinusLbound_Div4 * 3 - x)) + NumericArray(vUboundMinusLbound_Div4_Vorstelle) * (vUboundMinusLbound_Div4 * 3 - x)
                End If

                Return vQuartil_oberes
            End Function

        End Class
    End Class

End Namespace
