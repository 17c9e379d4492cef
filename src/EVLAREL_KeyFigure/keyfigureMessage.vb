' Models messages raised during key figure work: errors, warnings, notices and database access
' problems. The abstract base stores a type name, a text, optional details, a timestamp and an
' admin-only flag. Each subclass passes its own Shared type name to the base constructor, so
' GetErrorTypeName tells the kinds apart. The error, warning and notice classes add a
' caller-supplied flag exposed as GetThisErrorCausedExit. The database class adds a key figure key
' and a value. All data is set once in a constructor and read back through read-only properties.
Imports System.Data.SqlClient

Namespace EVLAREL_KeyFigure
    Public MustInherit Class keyfigureMessage

        ''' <summary>
        ''' The initializer copies the Shared default, but both constructors overwrite it with the
        ''' name passed in, so after construction GetErrorTypeName never returns that default.
        ''' </summary>
        Dim xErrorTypeName As String = vErrorType
        Dim xMessage As String = String.Empty
        Dim xDetails As String = String.Empty
        ''' <summary>
        ''' Nothing for a DateTime means DateTime.MinValue; both constructors replace it with the
        ''' supplied timestamp.
        ''' </summary>
        Dim xTimeStamp As DateTime = Nothing
        Dim xAdminOnly As Boolean = False

        Friend Shared vErrorType As String = "keyfigureMessage (Basisklasse)"
        Friend ReadOnly Property GetErrorTypeName As String
            Get
                GetErrorTypeName = xErrorTypeName
            End Get
        End Property
        Friend ReadOnly Property GetErrorMessage As String
            Get
                GetErrorMessage = xMessage
            End Get
        End Property
        Friend ReadOnly Property GetErrorDetails As String
            Get
                GetErrorDetails = xDetails
            End Get
        End Property
        Friend ReadOnly Property GetErrorThrowingTimeStamp As DateTime
            Get
                GetErrorThrowingTimeStamp = xTimeStamp
            End Get
        End Property
        Friend ReadOnly Property GetAdminOnly As Boolean
            Get
                GetAdminOnly = xAdminOnly
            End Get
        End Property

        ''' <summary>
        ''' Leaves the details as String.Empty. A call whose fourth argument is a Boolean resolves
        ''' to this overload, while a String in fourth place selects the next one.
        ''' </summary>
        Sub New(ByVal yErrorTypeName As String, ByVal yMessage As String, ByVal yTimeStamp As Date, Optional ByVal yAdminOnly As Boolean = False)
            xErrorTypeName = yErrorTypeName
            xMessage = yMessage
            xTimeStamp = yTimeStamp
            xAdminOnly = yAdminOnly
        End Sub
        Sub New(ByVal yErrorTypeName As String, ByVal yMessage As String, ByVal yTimeStamp As Date, ByVal yErrorDetails As String, Optional ByVal yAdminOnly As Boolean = False)
            xErrorTypeName = yErrorTypeName
            xMessage = yMessage
            xTimeStamp = yTimeStamp
            xDetails = yErrorDetails
            xAdminOnly = yAdminOnly
        End Sub
    End Class

    Public Class keyfigureMessage_Error
        Inherits keyfigureMessage

        Dim xMessage As String = String.Empty
        Dim xDetails As String = String.Empty
        Dim xThrowingTimeStamp As DateTime = Nothing
        Dim xThisErrorCausedExit As Boolean = False

        ''' <summary>
        ''' Passed to the base on every construction. Because the string reference is copied into
        ''' the instance, reassigning this Shared field affects only messages created afterwards.
        ''' </summary>
        Friend Shared vErrorTypeName As String = "keyfigureMessage_error_message"
        Friend ReadOnly Property GetThisErrorCausedExit As Boolean
            Get
                GetThisErrorCausedExit = xThisErrorCausedExit
            End Get
        End Property


        ''' <summary>
        ''' Stamps the message with Date.Now and leaves the exit flag and the admin-only flag False
        ''' and the details empty.
        ''' </summary>
        Sub New(ByVal yMessage As String)
            MyBase.New(vErrorTypeName, yMessage, Date.Now, False)
        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yThisErrorCausedExit As Boolean, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yAdminOnly)

            ' Set after the base constructor has run, since MyBase.New must be the first statement
            ' of the constructor.
            xThisErrorCausedExit = yThisErrorCausedExit

        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yThisErrorCausedExit As Boolean, ByVal yErrorDetails As String, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yErrorDetails, yAdminOnly)

            xThisErrorCausedExit = yThisErrorCausedExit

        End Sub
    End Class
    ''' <summary>
    ''' Built the same way as the error message and differs only in the type name it hands to the
    ''' base, so callers tell the two apart through GetErrorTypeName.
    ''' </summary>
    Public Class keyfigureMessage_Warning
        Inherits keyfigureMessage

        Dim xMessage As String = String.Empty
        Dim xDetails As String = String.Empty
        Dim xThrowingTimeStamp As DateTime = Nothing
        Dim xThisErrorCausedExit As Boolean = False

        Friend Shared vErrorTypeName As String = "keyfigureMessage_warning"
        Friend ReadOnly Property GetThisErrorCausedExit As Boolean
            Get
                GetThisErrorCausedExit = xThisErrorCausedExit
            End Get
        End Property


        Sub New(ByVal yMessage As String)
            MyBase.New(vErrorTypeName, yMessage, Date.Now, False)
        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yThisErrorCausedExit As Boolean, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yAdminOnly)

            xThisErrorCausedExit = yThisErrorCausedExit

        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yThisErrorCausedExit As Boolean, ByVal yErrorDetails As String, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yErrorDetails, yAdminOnly)

            xThisErrorCausedExit = yThisErrorCausedExit

        End Sub
    End Class
    ''' <summary>
    ''' Same construction as the error and warning classes; only the Shared type name differs.
    ''' </summary>
    Public Class keyfigureMessage_Hinweis
        Inherits keyfigureMessage

        Dim xMessage As String = String.Empty
        Dim xDetails As String = String.Empty
        Dim xThrowingTimeStamp As DateTime = Nothing
        Dim xThisErrorCausedExit As Boolean = False

        Friend Shared vErrorTypeName As String = "keyfigureMessage_Hinweis"
        Friend ReadOnly Property GetThisErrorCausedExit As Boolean
            Get
                GetThisErrorCausedExit = xThisErrorCausedExit
            End Get
        End Property


        Sub New(ByVal yMessage As String)
            MyBase.New(vErrorTypeName, yMessage, Date.Now, False)
        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yThisErrorCausedExit As Boolean, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yAdminOnly)

            xThisErrorCausedExit = yThisErrorCausedExit

        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yThisErrorCausedExit As Boolean, ByVal yErrorDetails As String, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yErrorDetails, yAdminOnly)

            xThisErrorCausedExit = yThisErrorCausedExit

        End Sub

    End Class

    ''' <summary>
    ''' Unlike the other kinds, it has no exit flag. Instead it carries the key figure key and the
    ''' value involved, typed as Object so that a value of any type can be kept.
    ''' </summary>
    Public Class keyfigureMessage_SQL_Zugriff
        Inherits keyfigureMessage

        Dim xMessage As String = String.Empty
        Dim xDetails As String = String.Empty
        Dim xThrowingTimeStamp As DateTime = Nothing
        Dim xKeyfigureKey As String = String.Empty
        Dim xValue As Object = Nothing


        Friend Shared vErrorTypeName As String = "keyfigureMessage_SQL_Zugriff"
        Friend ReadOnly Property GetValue As Object
            Get
                GetValue = xValue
            End Get
        End Property
        Friend ReadOnly Property GetKeyfigureKey As String
            Get
                GetKeyfigureKey = xKeyfigureKey
            End Get
        End Property

        ''' <summary>
        ''' Leaves the key figure key empty and the value Nothing, so readers of those properties
        ''' must handle both.
        ''' </summary>
        Sub New(ByVal yMessage As String)
            MyBase.New(vErrorTypeName, yMessage, Date.Now, False)
        End Sub
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yKeyfigureKey As String, ByVal yvalue As Object, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yAdminOnly)

            xValue = yvalue
            xKeyfigureKey = yKeyfigureKey
        End Sub
        ''' <summary>
        ''' A String as the fifth argument selects this overload and becomes the details; a Boolean
        ''' in that place selects the previous overload as the admin-only flag.
        ''' </summary>
        Sub New(ByVal yMessage As String, ByVal yThrowingTimeStamp As Date, ByVal yKeyfigureKey As String, ByVal yvalue As Object, ByVal yErrorDetails As String, Optional ByVal yAdminOnly As Boolean = False)
            MyBase.New(vErrorTypeName, yMessage, yThrowingTimeStamp, yErrorDetails, yAdminOnly)

            xValue = yvalue
            xKeyfigureKey = yKeyfigureKey

        End Sub

    End Class
End Namespace
