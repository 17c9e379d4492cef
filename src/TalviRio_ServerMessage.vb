''' <summary>
''' Turns an XML export of server messages into servermessage objects held in a sorted list supplied
''' by the caller. Load_ServerMessages builds an empty DataSet with one table of eight string
''' columns, lets ReadXml fill it, and then builds one servermessage per row by column position. The
''' column order must therefore match the constructor's parameter order, with kennung second,
''' because that position supplies the list key. Existing entries with another kennung are kept, and
''' matching ones are replaced. servermessage is a read-only holder of the eight strings.
''' </summary>
Public Class TalviRio_ServerMessage

    ''' <summary>
    ''' Reads the server messages of the plain XML file yFileName (data set lflbel_servermessage, table
    ''' message) into ySL_ServerMessage, keyed by kennung. A missing file leaves the list as it is.
    ''' </summary>
    Friend Shared Sub Load_ServerMessages(ByVal yFileName As String, ByVal ySL_ServerMessage As SortedList(Of String, servermessage))
        Try
            If Not IO.File.Exists(yFileName) Then Exit Sub
            ' Because ReadXml runs with IgnoreSchema, only XML elements whose names match this
            ' DataSet, table and column names are loaded, and all other data is discarded.
            Dim xDS As New DataSet(TorveTro_data.myDataSetKeys.BriteLor_BEL_ServerMessage)
            Dim xDT As DataTable = xDS.Tables.Add(TorveTro_data.myDataTableKeys.BEL_ServerMessage_DataTableName)
            ' The columns follow the order of the servermessage constructor.
            For Each xColumn As String In {TorveTro_data.myDataColumnKeys.BEL_ServerMessage_title,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_kennung,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_priority,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_message,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_weblink,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_veroeffentlicht_datum,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_veroeffentlicht_user,
                                           TorveTro_data.myDataColumnKeys.BEL_ServerMessage_bild}
                xDT.Columns.Add(xColumn, GetType(String))
            Next
            xDS.ReadXml(yFileName, XmlReadMode.IgnoreSchema)
            For Each xRow As DataRow In xDT.Rows
                ' ItemArray follows the column order added above. A column missing from a row is
                ' DBNull, whose ToString is an empty string, so absent fields arrive as "".
                Dim v As String() = xRow.ItemArray.Select(Function(o) o.ToString).ToArray
                ' The indexer adds or replaces, so a later row with the same kennung wins. Rows
                ' without a kennung share the key "" and collapse into a single entry.
                ySL_ServerMessage(v(1)) = New servermessage(v(0), v(1), v(2), v(3), v(4), v(5), v(6), v(7))
            Next
        Catch ex As Exception
            ' Messages added before the failure stay in the list.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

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

        ''' <summary>
        ''' Stores the eight strings as given, without checks. Load_ServerMessages never passes
        ''' Nothing here.
        ''' </summary>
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
