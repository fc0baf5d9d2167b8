Namespace Utility
''' <summary>
''' Holds one network interface's values; the constructor copies each argument into the public field
''' of the same name without parsing or checks, so addresses stay the strings given.
''' </summary>
Public Class CNicInfo


    Public Index As Integer
    Public MacAddress As String
    Public DefaultGateway As String
    Public SubnetMask As String
    Public IpAddress As String
    Public Sub New(index As Integer, _
                   MacAddress As String, _
                   DefaultGateway As String, _
                   SubnetMask As String, _
                   IpAddress As String)
        Me.Index = index
        Me.MacAddress = MacAddress
        Me.DefaultGateway = DefaultGateway
        Me.SubnetMask = SubnetMask
        Me.IpAddress = IpAddress
    End Sub


End Class
End Namespace
