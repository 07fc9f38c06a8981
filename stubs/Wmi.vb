' Stand-in for Windows Management Instrumentation, the Windows host service behind the
' "winmgmts:" moniker that Module1.GetMac and CreateProject.GetMac query for the MAC address.
' Mono cannot bind that moniker, so pslite.vbproj compiles this file where the OS is not Windows.
' It answers their one query from this machine's real network adapters.
Imports System.Net.NetworkInformation

Module Wmi

    ''' <summary>
    ''' Found before Microsoft.VisualBasic.Interaction.GetObject by the code in ps_lite, whose only
    ''' moniker is "winmgmts:".
    ''' </summary>
    Public Function GetObject(PathName As String) As Object
        Return New WmiService()
    End Function

    Public Class WmiService

        ''' <summary>
        ''' Answers "SELECT * FROM Win32_NetworkAdapter WHERE MACAddress IS NOT NULL": every
        ''' adapter that has a hardware address.
        ''' </summary>
        Public Function ExecQuery(Query As String) As List(Of NetworkAdapter)
            Dim Adapters As New List(Of NetworkAdapter)
            For Each Nic In NetworkInterface.GetAllNetworkInterfaces()
                Dim Bytes() As Byte = Nic.GetPhysicalAddress().GetAddressBytes()
                If Bytes.Length > 0 Then
                    Adapters.Add(New NetworkAdapter With {.MACAddress = BitConverter.ToString(Bytes).Replace("-", ":")})
                End If
            Next
            Return Adapters
        End Function
    End Class

    Public Class NetworkAdapter
        Public Property MACAddress As String
    End Class
End Module
