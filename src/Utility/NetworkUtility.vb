Namespace Utility
    Public Class NetworkUtility
        ''' <summary>
        ''' The IPv4 broadcast address of the network: the address with every host bit set.
        ''' </summary>
        Public Shared Function GetBroadCastAddress(ByVal ipAddress As String, ByVal subnetMask As String) As String
            Dim addressBytes As Byte() = Net.IPAddress.Parse(ipAddress).GetAddressBytes()
            Dim maskBytes As Byte() = Net.IPAddress.Parse(subnetMask).GetAddressBytes()
            For i As Integer = 0 To addressBytes.Length - 1
                addressBytes(i) = addressBytes(i) Or (maskBytes(i) Xor CByte(255))
            Next
            Return New Net.IPAddress(addressBytes).ToString()
        End Function
    End Class
End Namespace
