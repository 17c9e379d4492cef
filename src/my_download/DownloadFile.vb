' Holds the settings and outcome of a single download: source address, target file name and
' directories, a zipped flag, separate overwrite flags for installation and update, and a
' connection timeout. The constructor fixes every setting once, and the settings are then exposed
' only through read-only Friend properties. Outcome state (success flag, download time, error
' message) starts at defaults and is written later through setter properties, then read back
' through the matching Get properties.
Imports Microsoft.Win32
Imports System.Data.SqlClient

Namespace my_download

    Public Class DownloadFile

#Region "Immutable"
        ''' <summary>
        ''' These fields have no setters and are assigned only in the constructor, so they stay
        ''' fixed for the object's lifetime.
        ''' </summary>
        Private xSourceURI As Uri
        Private xTargetFileName As String = String.Empty
        Private xTargetDirectory As String = String.Empty
        Private xTargetSubDirectory As String = String.Empty

        ''' <summary>
        ''' This flag is only stored and exposed through GetZipped; what it changes is decided by
        ''' the code that reads it.
        ''' </summary>
        Private xZipped As Boolean = False

        ''' <summary>
        ''' Installation and update keep separate flags so each can choose differently. The True
        ''' defaults never apply, because the constructor always overwrites both.
        ''' </summary>
        Private xOverwriteTarget_Installation As Boolean = True
        Private xOverwriteTarget_Update As Boolean = True

        Friend ReadOnly Property GetSourceURI() As Uri
            Get
                Return xSourceURI
            End Get
        End Property
        Friend ReadOnly Property GetTargetFileName() As String
            Get
                Return xTargetFileName
            End Get
        End Property
        Friend ReadOnly Property GetTargetDirectory() As String
            Get
                Return xTargetDirectory
            End Get
        End Property
        Friend ReadOnly Property GetTargetSubDirectory() As String
            Get
                Return xTargetSubDirectory
            End Get
        End Property
        Friend ReadOnly Property GetZipped() As Boolean
            Get
                Return xZipped
            End Get
        End Property
        Friend ReadOnly Property GetOverwriteTarget_Installation() As Boolean
            Get
                Return xOverwriteTarget_Installation
            End Get
        End Property
        Friend ReadOnly Property GetOverwriteTarget_Update() As Boolean
            Get
                Return xOverwriteTarget_Update
            End Get
        End Property
#End Region

#Region "State"
        Private xState_Successfull As Boolean = False
        ''' <summary>
        ''' Holds DateTime's default value until State_DownloadTime is assigned, so a read before
        ''' that returns the minimum date.
        ''' </summary>
        Private xState_DownloadTime As DateTime

        ''' <summary>
        ''' The only constructor always replaces this 5000 with its own argument, so the initializer
        ''' is never observed.
        ''' </summary>
        Private xConnectionTimeOut As Integer = 5000
        Friend ReadOnly Property GetState_Successfull() As Boolean
            Get
                Return xState_Successfull
            End Get
        End Property
        Friend ReadOnly Property GetState_DownloadTime() As DateTime
            Get
                Return xState_DownloadTime
            End Get
        End Property
        Friend ReadOnly Property GetConnectionTimeOut() As Integer
            Get
                Return xConnectionTimeOut
            End Get
        End Property
        ''' <summary>
        ''' Reads the same backing field as ErrorMessage, giving a read-only view of it.
        ''' </summary>
        Friend ReadOnly Property GetErrorMessage() As String
            Get
                Return xErrorMessage
            End Get
        End Property
#End Region

#Region "Methods"
        Private xErrorMessage As String = String.Empty
        Friend Property ErrorMessage() As String
            Get
                Return xErrorMessage
            End Get
            Set(ByVal value As String)
                xErrorMessage = value
            End Set
        End Property
        ''' <summary>
        ''' Write-only counterpart of GetState_Successfull; both use one field.
        ''' </summary>
        Friend WriteOnly Property SetState_Successfull() As Boolean
            Set(ByVal value As Boolean)
                xState_Successfull = value
            End Set
        End Property
        Friend WriteOnly Property State_DownloadTime() As DateTime
            Set(ByVal value As DateTime)
                xState_DownloadTime = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Stores each argument as given, with no checks, so a Nothing Uri or string ends up in the
        ''' matching property.
        ''' </summary>
        Public Sub New(ByVal ySourceURI As Uri, ByVal yTargetFileName As String, ByVal yTargetDirectory As String, ByVal yTargetSubDirectory As String, ByVal yZipped As Boolean, ByVal yOverwriteTarget_Installation As Boolean, ByVal yOverwriteTarget_Update As Boolean, ByVal yConnectionTimeOut As Integer)
            xSourceURI = ySourceURI
            xTargetFileName = yTargetFileName
            xTargetSubDirectory = yTargetSubDirectory
            xTargetDirectory = yTargetDirectory
            xZipped = yZipped
            xOverwriteTarget_Installation = yOverwriteTarget_Installation
            xOverwriteTarget_Update = yOverwriteTarget_Update
            xConnectionTimeOut = yConnectionTimeOut
        End Sub

    End Class

End Namespace
