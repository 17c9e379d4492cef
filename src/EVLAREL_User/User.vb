Namespace EVLAREL_User
''' <summary>
''' The User-Class
''' </summary>
''' <remarks></remarks>
Public Class User

#Region "internal variables"

    'Internal variables - they can be changed only by internal functions
    Friend Shared vAutoStart_UserRight As String = "0"
    Friend Shared vAutoStart_UserName As String = "testuser"
    Friend Shared vAutoStart_UserPW As String = "test"
    Friend Shared vAutoStart_KeyBerater As String = "berater01"
    Friend Shared vAutoStart_KeyFile_Aussteller As String = "berater01"
    Friend Shared vAutoStart_MandantenEinschraenkung As String = "DE-000000000000"
    Friend Shared vAutoStart_KeyFile_Ausstellungsdatum As Date = Now
    Friend Shared vAutoStart_DataConn_ListOfAllowed As String = TorveTro.EVLAREL_Conn.DCO_xmlfile.xName_de

#End Region

#Region "ClassVariables"

    Private xUserName As String = String.Empty
    Private xUserPW As String = String.Empty
    Private xUserRight As String = String.Empty
    Private xMandantenEinschraenkung As String = String.Empty
    Private xKeyBerater As String = String.Empty
    Private xKeyFile_Aussteller As String = String.Empty
    Private xKeyFile_Ausstellungsdatum As Date = Date.MinValue
    Private xDataConn_ListOfAllowed As String = String.Empty

#End Region

#Region "Constructoren"

    ''' <summary>
    ''' Konstruktor mit den internen Shared-Variablen
    ''' werden keine Werte festgelegt, so werden die Werte aus den AutoStart-Variablen zur Beschreibung
    ''' herangezogen.
    ''' </summary>
    ''' <remarks>
    ''' Damit kann eine Abwärtskompatibilität hergestellt werden, jedoch müssen die Eigenschaften des bestehenden Objekts 
    ''' auf feste Werte geprüft werden - z.B. der Mandantstatus
    ''' </remarks>
    Public Sub New()
        Me.New(vAutoStart_UserName, vAutoStart_UserPW, vAutoStart_UserRight, vAutoStart_KeyBerater, _
                vAutoStart_KeyFile_Aussteller, vAutoStart_MandantenEinschraenkung, vAutoStart_KeyFile_Ausstellungsdatum, _
                vAutoStart_DataConn_ListOfAllowed)
    End Sub

    ''' <summary>
    ''' Konstruktor mit erlaubten Eigenschaften
    ''' Statt Shared variablen können eigene Werte festgelegt werden
    ''' </summary>
    ''' <param name="yUserName"></param>
    ''' <param name="yUserPW"></param>
    ''' <param name="yUserRight"></param>
    ''' <param name="yKeyBerater"></param>
    ''' <param name="yKeyFile_Aussteller"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal yUserName As String, _
                    ByVal yUserPW As String, _
                    ByVal yUserRight As String, _
                    ByVal yKeyBerater As String, _
                    ByVal yKeyFile_Aussteller As String, _
                    ByVal yMandantenEinschraenkung As String, _
                    ByVal yKeyFile_Ausstellungsdatum As Date, _
                    ByVal yDataConn_ListOfAllowed As String)
        Try
            xUserName = yUserName
            xUserPW = yUserPW
            xUserRight = yUserRight
            xKeyBerater = yKeyBerater
            xKeyFile_Aussteller = yKeyFile_Aussteller
            xMandantenEinschraenkung = yMandantenEinschraenkung
            xKeyFile_Ausstellungsdatum = yKeyFile_Ausstellungsdatum
            xDataConn_ListOfAllowed = yDataConn_ListOfAllowed
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

#End Region

#Region "ClassEvents"
    Public Event Changed_DataConn_ListOfAllowed(ByVal eNewList As String)
#End Region

#Region "ClassPropertys"

    Friend ReadOnly Property GetUserName() As String
        Get
            Return xUserName
        End Get
    End Property

    Friend ReadOnly Property GetUserPW() As String
        Get
            Return xUserPW
        End Get
    End Property

    Friend ReadOnly Property GetUserRight() As String
        Get
            Return xUserRight
        End Get
    End Property

    Friend ReadOnly Property GetMandantenEinschraenkung() As String
        Get
            Return xMandantenEinschraenkung
        End Get
    End Property

    Friend ReadOnly Property GetKeyBerater() As String
        Get
            Return xKeyBerater
        End Get
    End Property

    Friend ReadOnly Property GetKeyFile_Aussteller() As String
        Get
            Return xKeyFile_Aussteller
        End Get
    End Property

    Friend ReadOnly Property GetKeyFile_Ausstellungsdatum() As Date
        Get
            Return xKeyFile_Ausstellungsdatum
        End Get
    End Property

    Friend ReadOnly Property GetDataConn_ListOfAllowed() As String
        Get
            Return xDataConn_ListOfAllowed
        End Get
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeUserName() As String
        Set(ByVal value As String)
            xUserName = value
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeUserPW() As String
        Set(ByVal value As String)
            xUserPW = value
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeUserRight() As String
        Set(ByVal value As String)
            If value.Length > 0 Then
                If value.StartsWith("secure-") Then
                    xUserRight = value.Substring(7)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeMandantenEinschraenkung() As String
        Set(ByVal value As String)
            xMandantenEinschraenkung = value
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeKeyBerater() As String
        Set(ByVal value As String)
            xKeyBerater = value
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeKeyFile_Aussteller() As String
        Set(ByVal value As String)
            xKeyFile_Aussteller = value
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeKeyFile_Ausstellungsdatum() As Date
        Set(ByVal value As Date)
            xKeyFile_Ausstellungsdatum = value
        End Set
    End Property

    ''' <summary>
    ''' Kann nur über die UserColl aufgerufen werden
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property ChangeDataConn_ListOfAllowed() As String
        Set(ByVal value As String)
            xDataConn_ListOfAllowed = value
            RaiseEvent Changed_DataConn_ListOfAllowed(value)
        End Set
    End Property

#End Region

End Class

End Namespace
