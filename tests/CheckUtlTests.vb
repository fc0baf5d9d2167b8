Imports E = DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility.CheckUtl.EChkErrorCode

Public Class CheckUtlTests

    ''' <summary>
    ''' Only four-part dotted IPv4 passes: 256 exceeds a byte and 10.0.0 has three parts, so both
    ''' give IP_FORMAT.
    ''' </summary>
    <Theory>
    <InlineData("192.168.0.1", E.NONE)>
    <InlineData("", E.NECESSARY)>
    <InlineData("256.1.1.1", E.IP_FORMAT)>
    <InlineData("10.0.0", E.IP_FORMAT)>
    Public Sub IPv4Address(value As String, expected As Object)
        Dim code As E
        ' Each case expects True exactly when the code is NONE, and boxing code with CObj lets
        ' Equal compare it with the boxed InlineData value.
        Assert.Equal(expected = E.NONE, CheckUtl.chkIPAddress(value, code))
        Assert.Equal(expected, CObj(code))
    End Sub

    ''' <summary>
    ''' The IPv6 check refuses an IPv4 address, and a non-hex group such as zz.
    ''' </summary>
    <Theory>
    <InlineData("fe80::1", E.NONE)>
    <InlineData("", E.NECESSARY)>
    <InlineData("192.168.0.1", E.IP_FORMAT)>
    <InlineData("fe80::zz", E.IP_FORMAT)>
    Public Sub IPv6Address(value As String, expected As Object)
        Dim code As E
        Assert.Equal(expected = E.NONE, CheckUtl.chkIPV6Address(value, code))
        Assert.Equal(expected, CObj(code))
    End Sub

    <Theory>
    <InlineData("255.255.255.0", E.NONE)>
    <InlineData("", E.NECESSARY)>
    <InlineData("255.255.0.300", E.IP_FORMAT)>
    <InlineData("255.255.240.0", E.NONE)>
    <InlineData("255.0.255.0", E.SUBNET_MASK)>
    <InlineData("255.255.255.7", E.SUBNET_MASK)>
    Public Sub SubnetMask(value As String, expected As Object)
        Dim code As E
        Assert.Equal(expected = E.NONE, CheckUtl.chkSubnetMask(value, code))
        Assert.Equal(expected, CObj(code))
    End Sub

    ''' <summary>
    ''' The codes show the order of checks: 123456 is numeric but its six characters exceed 5, so
    ''' MAX_LENGTH comes before NUMERIC and RANGE, and 1 and 65535 are inclusive bounds.
    ''' </summary>
    <Theory>
    <InlineData("65535", E.NONE)>
    <InlineData("", E.NECESSARY)>
    <InlineData("123456", E.MAX_LENGTH)>
    <InlineData("16a", E.NUMERIC)>
    <InlineData("0", E.RANGE)>
    <InlineData("65536", E.RANGE)>
    Public Sub NumericWithRange(value As String, expected As Object)
        Dim code As E
        Assert.Equal(expected = E.NONE, CheckUtl.chkNumeric(value, True, 5, 1, 65535, code))
        Assert.Equal(expected, CObj(code))
    End Sub

    <Fact>
    Public Sub AnEmptyOptionalNumberPasses()
        Dim code As E
        ' With the second argument False, an empty value is not required and passes.
        Assert.True(CheckUtl.chkNumeric("", False, 5, 1, 65535, code))
    End Sub

    <Theory>
    <InlineData("public", E.NONE)>
    <InlineData("", E.NECESSARY)>
    <InlineData("abcd", E.MAX_LENGTH)>
    <InlineData("日本", E.MAX_LENGTH)>
    <InlineData("ｱ", E.ASCII)>
    Public Sub StringLengthAndAscii(value As String, expected As Object)
        Dim code As E
        ' Only public gets room for its six characters; 日本 has two characters yet exceeds a
        ' maximum of 3, so the length counted is not the character count.
        Dim maxLength As Integer = If(value = "public", 6, 3)
        Assert.Equal(expected = E.NONE, CheckUtl.chkString(value, True, maxLength, True, False, False, code))
        Assert.Equal(expected, CObj(code))
    End Sub

    <Fact>
    Public Sub DuplicateSettingsCompareTheFieldsOfTheirMode()
        Dim manager As New CSnmpSettingManager("unused.xml")
        Dim existing As Hashtable = manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)
        existing("IpAddress") = "192.168.0.1"
        existing("SubnetMask") = "255.255.255.0"
        Dim list As New List(Of Hashtable) From {existing}

        Dim same As Hashtable = CheckUtl.GetHashTableCopy(existing)
        Assert.True(CheckUtl.IsDuplicateSnmpSetting(same, list))
        ' Port is among the compared fields, so changing it alone ends the duplicate.
        same("Port") = "162"
        Assert.False(CheckUtl.IsDuplicateSnmpSetting(same, list))

        Dim v6 As Hashtable = manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)
        v6("IpAddress") = "ff02::1"
        Dim v6Twin As Hashtable = CheckUtl.GetHashTableCopy(v6)
        ' A different SubnetMask still matches for Ipv6Multicast, so that field is not compared in
        ' this mode.
        v6Twin("SubnetMask") = "ignored"
        Assert.True(CheckUtl.IsDuplicateSnmpSetting(v6Twin, New List(Of Hashtable) From {v6}))
    End Sub
End Class
