' Stand-in for wininet.dll!InternetGetConnectedState (Windows only), compiled as source into the programs that
' called it through "Declare Function InternetGetConnectedState Lib "wininet.dll"".
' Connected means: some network interface is up (loopback counts, so a server on this machine is reachable);
' the flags then say LAN and CONFIGURED (&H2 Or &H40), otherwise OFFLINE (&H20) and the result is 0.
Imports System.Net.NetworkInformation

Module modWININET

    Public Function InternetGetConnectedState(ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Integer
        Dim bolUP As Boolean = False
        Try
            For Each nicONE As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nicONE.OperationalStatus = OperationalStatus.Up OrElse (nicONE.NetworkInterfaceType = NetworkInterfaceType.Loopback AndAlso nicONE.OperationalStatus <> OperationalStatus.Down) Then bolUP = True
            Next
        Catch ex As NetworkInformationException
            bolUP = False
        End Try
        If bolUP Then
            lpdwFlags = &H2 Or &H40
            Return 1
        End If
        lpdwFlags = &H20
        Return 0
    End Function

End Module
