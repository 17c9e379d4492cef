' Defines the abstract contract for a data connection: connect and disconnect, check and update
' the data model, and load and save farm data through a DataSet. The only concrete state in the
' base class is a data-model version date, which is given to the constructor and can only be read
' afterwards.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.OleDb

Namespace EVLAREL_Conn
    Friend MustInherit Class DCO
#Region "TECHNISCHE UMSETZUNG"
        Friend MustOverride Sub Connect()
        Friend MustOverride Sub DisConnect()
#End Region
#Region "ARBEITSFLÄCHE"
        Friend MustOverride ReadOnly Property GetIsSQLDataBase() As Boolean
        Friend MustOverride ReadOnly Property Name_de() As String
        ''' <summary>
        ''' Each result is returned as a Boolean, with a message sent back through the ByRef
        ''' argument.
        ''' </summary>
        Friend MustOverride Function DataModel_Check(ByVal yDataTableKey_SystemTable As String, ByVal yVersionString_Target As String, ByRef yResultMessage As String) As Boolean
        Friend MustOverride Function DataModel_Update(ByRef mySortedList As SortedList(Of String, EVLAREL_Data.DataTableDefinition), ByRef yResultMessage As String, ByVal yCurrentUser As String) As Boolean
        Friend MustOverride Sub LoadFarm(ByRef myDS_Data As DataSet)
        Friend MustOverride Function SaveFarm(ByRef myDS_Data As DataSet) As String
        ' #################################################################
        Private xVersionDate_DataModel_Application As New Date
        Friend ReadOnly Property GetVersionDate_DataModel_Application() As Date
            Get
                Return xVersionDate_DataModel_Application
            End Get
        End Property
        Public Sub New(ByVal yVersionDate_DataModel_Application As Date)
            xVersionDate_DataModel_Application = yVersionDate_DataModel_Application
        End Sub
#End Region
    End Class
End Namespace
