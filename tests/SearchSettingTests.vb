''' <summary>
''' Checks how CSnmpSearchSetting.ConvertSettingList turns stored setting tables into search
''' settings, and which addresses each one targets. Each table yields an SNMPv3 setting followed by
''' a community one. A unicast range longer than 150 addresses is split into chunks converted in
''' order. A unicast table whose address lacks four parts gives nothing, while the rest still
''' converts. The Setting helper builds a table like those in the file, with the mode written as
''' Ipv4Unicast, the text CreateInstance stores.
''' </summary>
Public Class SearchSettingTests

    Private Shared Function Setting(mode As String, ip As String, mask As String) As Hashtable
        Return New Hashtable From {{"Mode", mode}, {"IpAddress", ip}, {"SubnetMask", mask}, {"Port", "161"},
                                   {"CommunityName", "public"}, {"DiscoveryUserName", "user"}, {"ContextName", "ctx"}}
    End Function

    <Fact>
    Public Sub EachTableGivesItsSnmpV3SettingBeforeItsCommunityTwin()
        Dim result = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {
            Setting("Ipv4Broadcast", "192.168.1.10", "255.255.255.0"), Setting("Ipv6Multicast", "ff02::1", "")})

        Assert.Equal(4, result.Count)
        Assert.Equal({True, False, True, False}, result.Select(Function(s) s.IsSnmpV3).ToArray())
        Assert.Equal("user", result(0).DiscoveryUserName)
        Assert.Equal("ctx", result(0).ContextName)
        Assert.Equal("public", result(1).CommunityName)
        ' The stored text 161 comes back as a number.
        Assert.Equal(161, result(1).Port)
        Assert.Equal(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast, result(2).SearchMode)
        Assert.Equal("ff02::1", result(3).IpAddress1)
    End Sub

    <Fact>
    Public Sub AUnicastRangeOfMoreThan150AddressesSplitsInTwo()
        Dim whole = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {Setting("Ipv4Unicast", "10.0.0.1", "10.0.0.150")})
        Assert.Equal(2, whole.Count)
        Assert.Equal(150, whole(0).GetTargetAddressList().Length)

        Dim split = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {Setting("Ipv4Unicast", "10.0.0.1", "10.0.0.151")})
        Assert.Equal(4, split.Count)
        Assert.Equal({True, False, True, False}, split.Select(Function(s) s.IsSnmpV3).ToArray())
        Assert.Equal({"10.0.0.1", "10.0.0.150"}, {split(1).IpAddress1, split(1).IpAddress2})
        Assert.Equal({"10.0.0.151", "10.0.0.151"}, {split(2).IpAddress1, split(2).IpAddress2})
        Assert.Equal({"10.0.0.151"}, split(3).GetTargetAddressList())
    End Sub

    <Fact>
    Public Sub AUnicastTableWithoutFourPartsGivesNoSettingAndTheRestIsConverted()
        Dim result = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {
            Setting("Ipv4Unicast", "10.0.0", "10.0.0.5"), Setting("Ipv4Broadcast", "192.168.1.10", "255.255.255.0")})

        Assert.Equal(2, result.Count)
        Assert.Equal(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast, result(0).SearchMode)
    End Sub

    <Fact>
    Public Sub TargetAddressesFollowTheMode()
        Dim broadcast = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {Setting("Ipv4Broadcast", "172.16.5.9", "255.255.240.0")})
        ' The third part is 5 Or (240 Xor 255 = 15), which is 15, and the fourth is 9 Or 255,
        ' which is 255, giving 172.16.15.255.
        Assert.Equal({"172.16.15.255"}, broadcast(0).GetTargetAddressList())

        Dim unicast = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {Setting("Ipv4Unicast", "10.0.0.5", "10.0.0.8")})
        ' Both ends of the range are included.
        Assert.Equal({"10.0.0.5", "10.0.0.6", "10.0.0.7", "10.0.0.8"}, unicast(0).GetTargetAddressList())

        Dim multicast = CSnmpSearchSetting.ConvertSettingList(New List(Of Hashtable) From {Setting("Ipv6Multicast", "ff02::1", "")})
        Assert.Equal({"ff02::1"}, multicast(1).GetTargetAddressList())

        ' Built straight from the mode with no table, it targets the limited broadcast address.
        Dim local As New CSnmpSearchSetting(CSnmpSettingManager.SearchModeEnum.Ipv4LocalBroadcast)
        Assert.Equal({"255.255.255.255"}, local.GetTargetAddressList())
    End Sub
End Class
