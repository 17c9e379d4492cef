''' <summary>
''' Holds the settings for one auto-key entry: a stored value, a long and a short display text, a
''' colour, a sort position, a digit count and an active flag, all given to the constructor. The
''' texts and the colour are read-only afterwards. The order, digit count and active flag each pair
''' a write-only setter with a getter, so callers can re-sort, resize or disable an entry without
''' rebuilding it.
''' </summary>
Public Class TorveTro_AutoKey

    Public Class AutoKeyMember
        Private xValueMember As String = String.Empty
        Private xDisplayMember As String = String.Empty
        Private xDisplayMember_shortcut As String = String.Empty
        Private xAktiv As Boolean = True
        ''' <summary>
        ''' Nothing on a Color structure gives Color.Empty, which stays in place until the
        ''' constructor assigns the real colour.
        ''' </summary>
        Private xMemberColor As Color = Nothing
        Private xNumberDigits As Integer = 0
        Private xMemberOrder As Integer = 0

        Friend ReadOnly Property GetValueMember() As String
            Get
                Return xValueMember
            End Get
        End Property

        Friend ReadOnly Property GetDisplayMember() As String
            Get
                Return xDisplayMember
            End Get
        End Property

        Friend ReadOnly Property GetDisplayMember_shortcut() As String
            Get
                Return xDisplayMember_shortcut
            End Get
        End Property

        Friend ReadOnly Property GetMemberColor() As Color
            Get
                Return xMemberColor
            End Get
        End Property

        Friend ReadOnly Property GetMemberOrder() As Integer
            Get
                Return xMemberOrder
            End Get
        End Property

        Friend WriteOnly Property SetMemberOrder() As Integer
            Set(ByVal value As Integer)
                xMemberOrder = value
            End Set
        End Property

        Friend ReadOnly Property GetNumberDigits() As Integer
            Get
                Return xNumberDigits
            End Get
        End Property

        Friend WriteOnly Property SetNumberDigits() As Integer
            Set(ByVal value As Integer)
                xNumberDigits = value
            End Set
        End Property

        Friend ReadOnly Property GetAktiv() As Boolean
            Get
                Return xAktiv
            End Get
        End Property

        Friend WriteOnly Property SetAktiv() As Boolean
            Set(ByVal value As Boolean)
                xAktiv = value
            End Set
        End Property

        ''' <summary>
        ''' The arguments come in a different order from the fields: the shortcut text comes before
        ''' the full display text, and the order comes before the digit count. Positional calls must
        ''' follow this signature, not the field layout.
        ''' </summary>
        Sub New(ByVal yValueMember As String, ByVal yDisplayMember_shortcut As String, ByVal yDisplayMember As String, ByVal yMemberColor As Color, ByVal yMemberOrder As Integer, ByVal yNumberDigits As Integer, ByVal yAktiv As Boolean)
            xValueMember = yValueMember
            xDisplayMember_shortcut = yDisplayMember_shortcut
            xDisplayMember = yDisplayMember
            xMemberColor = yMemberColor
            xMemberOrder = yMemberOrder
            xNumberDigits = yNumberDigits
            xAktiv = yAktiv

        End Sub

    End Class
End Class
