Namespace EVLAREL_Math
''' <summary>
''' this class will split any input string term into its seperate operations
''' Addition has the highest priority
''' </summary>
Class Parser
    'Abstract base class
    Friend MustInherit Class Term
        ' These are data members. Your class can have any number of
        ' data memebers (i.e., an array of memebers).
        Protected left, right As Term

        ''' <summary>
        ''' Variable passes Nothing for both sides, so leaf terms have no children.
        ''' </summary>
        Protected Sub New(ByVal left As String, ByVal right As String)
            If left Is Nothing Or right Is Nothing Then Return
            ' Here we define our constructor. This constructor basically
            ' initalizes the left and right data memebers.
            ' The "Me" keyword refers to the current instance of the
            ' class.
            Me.left = Term.Split(left)
            Me.right = Term.Split(right)
        End Sub

        ''' <summary>
        ''' Splits at the first + or *, or the last - or /, trying + before -, * and /, so the last one tried
        ''' binds tightest: "1+2*3" becomes Addition("1", "2*3") and evaluates to 7.
        ''' </summary>
        Public Shared Function Split(ByVal t As String) As Term
            Try
                ' Sign pairs are folded before any split: "3+-2" becomes "3-2" and "3--2" becomes
                ' "3+2".
                t = t.Replace(" ", "")
                t = t.Replace("+-", "-")
                t = t.Replace("--", "+")
                Dim offset As Integer = -1
                offset = t.IndexOf("(")
                ' The first parenthesised group is evaluated alone, its number is pasted back, and
                ' the whole text is split again; "2-(3-5)" becomes "2--2", then "2+2".
                If offset >= 0 Then
                    Dim index As Integer = -1
                    Dim open, close, k As Integer
                    open = 0
                    close = 0
                    k = -1
                    For Each c In t.Substring(offset)
                        k += 1
                        If c = "(" Then open += 1
                        If c = ")" Then close += 1
                        ' The scan starts at "(", so the counts first match at that parenthesis'
                        ' closing partner.
                        If open = close Then
                            index = offset + k
                            Exit For
                        End If
                    Next
                    ' Without a partner index stays -1, and the text falls through to the operator
                    ' split below.
                    If offset >= 0 And index > 0 Then
                        Dim f As String = String.Empty
                        Dim s As String = String.Empty
                        Dim e As String = String.Empty
                        f = t.Substring(0, offset)
                        s = Split(t.Substring(offset + 1, index - offset - 1)).Value.ToString()
                        e = t.Substring(index + 1)
                        Return Split(f + s + e)
                    End If
                End If
                offset = t.IndexOf("-")
                ' A leading minus is a sign, not an operator, so the search starts at 1: "-3+4"
                ' splits into "-3" and "4".
                Dim r As Integer = 0
                If offset = 0 Then
                    r = 1
                End If
                offset = OperatorIndex(t, "+"c, r, False)
                If offset > 0 Then
                    Return New Addition(t.Substring(0, offset), t.Substring(offset + 1))
                End If
                offset = OperatorIndex(t, "-"c, r, True)
                If offset > 0 Then
                    Return New Subtraction(t.Substring(0, offset), t.Substring(offset + 1))
                End If
                offset = t.IndexOf("*", r)
                If offset > 0 Then
                    Return New Multiplication(t.Substring(0, offset), t.Substring(offset + 1))
                End If
                offset = t.LastIndexOf("/")
                If offset > 0 Then
                    Return New Division(t.Substring(0, offset), t.Substring(offset + 1))
                End If
            Catch ex As Exception
                ' Any failure, including a Nothing input, shows a warning and the text still
                ' becomes a Variable.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try

            Return New Variable(t)
        End Function

        ' Finds the first (or last) op that is an operator, not a sign after *, / or an exponent E.
        Private Shared Function OperatorIndex(ByVal t As String, ByVal op As Char, ByVal r As Integer, ByVal last As Boolean) As Integer
            Dim found As Integer = -1
            For i As Integer = r To t.Length - 1
                If t(i) = op AndAlso i > 0 AndAlso "*/E".IndexOf(t(i - 1)) < 0 Then
                    found = i
                    If Not last Then Exit For
                End If
            Next
            Return found
        End Function

        ' This is a public method meaning it is accessible by anyone
        Public MustOverride Function Value() As Double
    End Class

    Friend Class Addition : Inherits Term
        Public Sub New(ByVal left As String, ByVal right As String)
            MyBase.New(left, right)
        End Sub

        ' Calculates Value
        Public Overrides Function Value() As Double
            Return left.Value() + right.Value()
        End Function
        ' Overriding Object class basic ToString() method to return string value of object
        Public Overrides Function ToString() As String
            ' Brackets show the tree shape: "1+2*3" prints as "[[1]+[[2]*[3]]]".
            Return "[" & left.ToString() & "+" & right.ToString() & "]"
        End Function
    End Class

    Friend Class Subtraction : Inherits Term
        Public Sub New(ByVal left As String, ByVal right As String)
            MyBase.New(left, right)
        End Sub

        Public Overrides Function Value() As Double
            Return left.Value() - right.Value()
        End Function

        Public Overrides Function ToString() As String
            Return "[" & left.ToString() & "-" & right.ToString() & "]"
        End Function
    End Class

    Friend Class Multiplication : Inherits Term
        Public Sub New(ByVal left As String, ByVal right As String)
            MyBase.New(left, right)
        End Sub

        Public Overrides Function Value() As Double
            Return left.Value() * right.Value()
        End Function

        Public Overrides Function ToString() As String
            Return "[" & left.ToString() & "*" & right.ToString() & "]"
        End Function
    End Class

    Friend Class Division : Inherits Term
        Public Sub New(ByVal left As String, ByVal right As String)
            MyBase.New(left, right)
        End Sub

        Public Overrides Function Value() As Double
            ' Double division by zero gives Infinity or NaN instead of throwing.
            Return left.Value() / right.Value()
        End Function

        Public Overrides Function ToString() As String
            Return "[" & left.ToString() & "/" & right.ToString() & "]"
        End Function
    End Class

    Friend Class Variable : Inherits Term
        Private content As Double
        Public Sub New(ByVal t As String)
            MyBase.New(Nothing, Nothing)
            Try
                ' Unreadable text counts as zero; parsing uses the current culture, as does the
                ' ToString in Split that pastes values back.
                If Not Double.TryParse(t, content) Then content = 0.0
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End Sub

        Public Overrides Function Value() As Double
            Return content
        End Function

        Public Overrides Function ToString() As String
            Return "[" & content.ToString() & "]"
        End Function
    End Class

End Class
End Namespace
