Imports System.Management

Namespace EVLAREL_Security
''' <summary>
''' Builds text identifiers for the computer from WMI hardware properties, using only shared
''' members.
''' </summary>
Friend Class CPU

    ''' <summary>
    ''' Returns the property of the first instance whose value reads without an exception, or an
    ''' empty string when the class has no instances or every read fails; the Using blocks dispose
    ''' the class and its collection.
    ''' </summary>
    Private Shared Function Identifier(ByVal wmiClass As String, ByVal wmiProperty As String) As String
        Dim tmp As String = ""
        Using tmpClass As New Management.ManagementClass(wmiClass)
        Using tmpCollection As Management.ManagementObjectCollection = tmpClass.GetInstances

        For Each itm As Management.ManagementObject In tmpCollection
            If tmp = "" Then
                'Der erste lesbare Wert wird verwendet.
                Try
                    ' A Nothing value makes ToString throw, so that instance is skipped and the
                    ' next one is tried.
                    tmp = itm(wmiProperty).ToString
                    Exit For
                Catch ex As Exception

                End Try
            End If
        Next
        End Using
        End Using

        Return tmp
    End Function

    Friend Shared Function GenerateUniqueComputerID() As String
        Dim myUniqueComputerID1 As String = Identifier("Win32_Processor", "UniqueId")
        If myUniqueComputerID1 = "" Then
            myUniqueComputerID1 = Identifier("Win32_Processor", "ProcessorId")
        End If

        ' For example, processor "ABC" and signature "123" give "ABC-123"; if both reads fail, the
        ' result is just "-".
        Return myUniqueComputerID1 & "-" & Identifier("Win32_DiskDrive", "Signature")
    End Function


    ''' <summary>
    ''' Unlike Identifier, this keeps the Signature of the last drive that has one and returns an
    ''' empty string if the query throws.
    ''' </summary>
    Friend Shared Function GetHardDriveSignature() As String
        Dim moS As New ManagementScope("\\" & Environment.MachineName & "\root\cimv2")
        Dim moQ As New SelectQuery("Select * from Win32_DiskDrive")
        Dim moSearcher As New ManagementObjectSearcher(moS, moQ)

        Dim myHDSignature As String = ""

        Try
            For Each MO As ManagementObject In moSearcher.Get()
                For Each PD As PropertyData In MO.Properties
                    If (PD.Value IsNot Nothing) AndAlso (PD.Name = "Signature") Then
                        myHDSignature = PD.Value.ToString
                    End If
                Next
            Next
            Return myHDSignature
        Catch
            Return ""
        End Try
    End Function

End Class
End Namespace
