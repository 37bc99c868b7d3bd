' Stand-in for System.Management: WMI is Windows' and Mono's System.Management throws
' NotImplementedException. It answers what the programs ask of WMI from this machine:
' the volume serial number of drive C: is the first eight hex digits of its machine id, upper case.
' Searches of classes it does not know find nothing.
Imports System.IO

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly path As String
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(path As String)
            Me.path = path
        End Sub

        Public Sub [Get]()
            If path.StartsWith("win32_logicaldisk", StringComparison.OrdinalIgnoreCase) Then
                properties("VolumeSerialNumber") = MachineId().Substring(0, 8).ToUpperInvariant()
            Else
                Throw New ManagementException("Not found: " & path)
            End If
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                If Not properties.TryGetValue(propertyName, value) Then Throw New ManagementException("Not found: " & propertyName)
                Return value
            End Get
        End Property

        Private Shared Function MachineId() As String
            For Each candidate In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If File.Exists(candidate) Then Return File.ReadAllText(candidate).Trim()
            Next
            Throw New ManagementException("No machine id on this machine")
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Public Sub New(queryString As String)
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Return New ManagementObjectCollection()
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace
