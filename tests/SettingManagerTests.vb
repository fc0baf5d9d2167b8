''' <summary>
''' Checks how CSnmpSettingManager stores and reloads settings, where each setting is a Hashtable of
''' string values. A manager is built with a file path, Init fills SettingList from that file, and
''' Save writes SettingList back. A second manager on the same file must read the same entries in
''' the same order. A file that does not exist must give an empty list. CreateInstance must record
''' the requested mode and default the port and community name.
''' </summary>
Public Class SettingManagerTests

    <Fact>
    Public Sub SavedSettingsLoadBackInANewManager()
        ' A fresh GUID name keeps runs apart, and the Finally block removes the file even when an
        ' assertion fails.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Try
            Dim manager As New CSnmpSettingManager(file)
            manager.Init()
            Dim first As Hashtable = manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)
            first("IpAddress") = "192.168.0.1"
            ' Surrounding spaces and XML markup characters must come back unchanged.
            first("ContextName") = " a<b>&c "
            ' An empty value must reload as an empty string, not as a missing key.
            first("SubnetMask") = ""
            manager.SettingList.Add(first)
            manager.SettingList.Add(manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast))
            manager.Save()

            Dim loaded As New CSnmpSettingManager(file)
            loaded.Init()
            Assert.Equal(2, loaded.SettingList.Count)
            For i As Integer = 0 To 1
                Dim expected As Hashtable = manager.SettingList(i)
                ' Matching counts plus the per-key check mean no key was added or dropped.
                Assert.Equal(expected.Count, loaded.SettingList(i).Count)
                For Each key As String In expected.Keys
                    Assert.Equal(expected(key), loaded.SettingList(i)(key))
                Next
            Next
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub AMissingFileGivesAnEmptyList()
        Dim manager As New CSnmpSettingManager(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml"))
        manager.Init()
        Assert.Empty(manager.SettingList)
    End Sub

    <Theory>
    <InlineData(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)>
    <InlineData(CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast)>
    <InlineData(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)>
    Public Sub ANewSettingIsReadBackAsItsOwnMode(mode As CSnmpSettingManager.SearchModeEnum)
        ' The path is never read or written here, because neither Init nor Save is called.
        Dim setting As Hashtable = New CSnmpSettingManager("unused.xml").CreateInstance(mode)
        Assert.Equal(mode, CheckUtl.GetMode(setting))
        Assert.Equal("161", setting("Port"))
        Assert.Equal("public", setting("CommunityName"))
    End Sub
End Class
