Public Class TalviRio_ServerMessage

    Friend Class servermessage

        Private xTitel As String = String.Empty
        Private xKennung As String = String.Empty
        Private xPrioritaet As String = String.Empty
        Private xNachricht As String = String.Empty
        Private xWeblink As String = String.Empty
        Private xVeroeffentlicht_Date As String = String.Empty
        Private xVeroeffentlicht_User As String = String.Empty
        Private xPictureLink As String = String.Empty


        Friend ReadOnly Property GetTitel As String
            Get
                Return xTitel
            End Get
        End Property

        Friend ReadOnly Property GetKennung As String
            Get
                Return xKennung
            End Get
        End Property

        Friend ReadOnly Property GetPrioritaet As String
            Get
                Return xPrioritaet
            End Get
        End Property

        Friend ReadOnly Property GetNachricht As String
            Get
                Return xNachricht
            End Get
        End Property

        Friend ReadOnly Property GetWeblink As String
            Get
                Return xWeblink
            End Get
        End Property

        Friend ReadOnly Property GetVeroeffentlicht_Date As String
            Get
                Return xVeroeffentlicht_Date
            End Get
        End Property

        Friend ReadOnly Property GetVeroeffentlicht_User As String
            Get
                Return xVeroeffentlicht_User
            End Get
        End Property

        Friend ReadOnly Property GetPictureLink As String
            Get
                Return xPictureLink
            End Get
        End Property

        Public Sub New(ByVal yTitel As String,
                       ByVal yKennung As String,
                       ByVal yPrioritaet As String,
                       ByVal yNachricht As String,
                       ByVal yWeblink As String,
                       ByVal yVeroeffentlicht_Date As String,
                       ByVal yVeroeffentlicht_User As String,
                       ByVal yPictureLink As String)
            Try
                xTitel = yTitel
                xKennung = yKennung
                xPrioritaet = yPrioritaet
                xNachricht = yNachricht
                xWeblink = yWeblink
                xVeroeffentlicht_Date = yVeroeffentlicht_Date
                xVeroeffentlicht_User = yVeroeffentlicht_User
                xPictureLink = yPictureLink
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Class
