' Stand-in for WMI, a Windows host service that Mono and this host lack. GetObject("winmgmts:")
' gives a service whose ExecQuery answers "SELECT * FROM Win32_NetworkAdapter WHERE MACAddress IS
' NOT NULL" with this machine's network adapters that have a hardware address, each with its
' MACAddress in WMI's form (00:1A:2B:3C:4D:5E). The compiler binds quiz4's GetObject calls to this
' module in place of Visual Basic's; any other path is handed on to Visual Basic's GetObject.
Imports System.Net.NetworkInformation

Namespace quiz4

    Public Module WmiMoniker
        Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
            If PathName = "winmgmts:" Then Return New WmiService()
            Return Interaction.GetObject(PathName, [Class])
        End Function
    End Module

    Public Class WmiService
        Public Function ExecQuery(query As String) As List(Of NetworkAdapter)
            Dim adapters As New List(Of NetworkAdapter)
            For Each adapter In NetworkInterface.GetAllNetworkInterfaces()
                Dim address = adapter.GetPhysicalAddress().GetAddressBytes()
                If adapter.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso address.Length = 6 Then
                    adapters.Add(New NetworkAdapter With {.MACAddress = String.Join(":", Array.ConvertAll(address, Function(b) b.ToString("X2")))})
                End If
            Next
            Return adapters
        End Function
    End Class

    Public Class NetworkAdapter
        Public Property MACAddress As String
    End Class

End Namespace
