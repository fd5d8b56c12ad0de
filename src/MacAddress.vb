' Reads the machine's network interface physical addresses, either returning the first interface's
' address or reporting whether a given address string matches any interface.
Imports System.Net.NetworkInformation

Public Class MacAddress
    Public Function getMacAddress()
        Dim adp As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        ' Takes whichever interface the system lists first; an empty list makes index 0 throw.
        Return adp(0).GetPhysicalAddress().ToString()
    End Function

    Public Function CheckMacAddress(ByVal macid As String) As Integer
        Dim status As Integer = 0
        Dim adp As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        For i As Integer = 0 To adp.Length - 1
            ' Exact, case-sensitive comparison against PhysicalAddress's separator-free hex text,
            ' so "00-1A-2B..." never matches.
            If macid = adp(i).GetPhysicalAddress().ToString() Then
                status = 1
            End If
        Next
        ' 1 if any interface matched, otherwise 0.
        Return status

    End Function
End Class
