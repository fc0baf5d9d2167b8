''' <summary>
''' Tests SettingList against a real XML file: the constructor writes two settings through
''' CSnmpSettingManager.Save to a fresh temp path, and Dispose deletes it. WithList shows the list
''' non-modally so the test can click its buttons while ModalAnswers answers the confirmation and
''' setting dialogs that open. It then closes the list, which saves it. Saved reloads the file
''' through a new manager, so it sees only what reached disk. Rows show a mode label and the address
''' text, and lblCount shows the row count.
''' </summary>
Public Class SettingListTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID name per instance keeps each test's file its own.
    ''' </summary>
    Private ReadOnly m_File As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")

    Public Sub New()
        Dim manager As New CSnmpSettingManager(m_File)
        Dim broadcast As Hashtable = manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)
        broadcast("IpAddress") = "192.168.1.10"
        broadcast("SubnetMask") = "255.255.255.0"
        Dim unicast As Hashtable = manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast)
        unicast("IpAddress") = "10.0.0.1"
        unicast("SubnetMask") = "10.0.0.20"
        manager.SettingList.AddRange({broadcast, unicast})
        manager.Save()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(m_File)
    End Sub

    Private Function Saved() As List(Of Hashtable)
        Dim manager As New CSnmpSettingManager(m_File)
        manager.Init()
        Return manager.SettingList
    End Function

    Private Shared Function Row(list As SettingList, index As Integer) As String()
        ' Cell 0 is the mode label and cell 1 the address text.
        Return {CStr(list.DeviceDataGridView.Rows(index).Cells(0).Value), CStr(list.DeviceDataGridView.Rows(index).Cells(1).Value)}
    End Function

    Private Sub WithList(test As Action(Of SettingList))
        Using list As New SettingList With {.SettingFileName = m_File}
            list.Show()
            test(list)
            ' The list saves on close, so Saved is read only after WithList returns.
            list.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ShowsARowForEachSettingOfTheFileAndTheCount()
        WithList(Sub(list)
                     Assert.Equal(2, list.DeviceDataGridView.Rows.Count)
                     Assert.Equal({"IPv4 Broadcast Search (RFC919)", "192.168.1.10/255.255.255.0"}, Row(list, 0))
                     ' Broadcast shows address/mask, and unicast shows start-end.
                     Assert.Equal({"IPv4 Unicast Search (RFC1918)", "10.0.0.1-10.0.0.20"}, Row(list, 1))
                     Assert.Equal("件数: 2", list.lblCount.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub RemoveAnsweredYesIsSavedOnCloseAndNoKeepsTheSetting()
        WithList(Sub(list)
                     list.DeviceDataGridView.ClearSelection()
                     ' Only row 0 is selected, so Remove acts on the broadcast setting.
                     list.DeviceDataGridView.Rows(0).Selected = True
                     Using New ModalAnswers(ModalAnswers.Box(DialogResult.No), ModalAnswers.Box(DialogResult.Yes))
                         list.btnRemove_Acs.PerformClick()
                         ' No keeps the row, and the second click's Yes removes it.
                         Assert.Equal(2, list.DeviceDataGridView.Rows.Count)
                         list.btnRemove_Acs.PerformClick()
                     End Using
                     ' The unicast setting moves up to row 0.
                     Assert.Equal({"IPv4 Unicast Search (RFC1918)", "10.0.0.1-10.0.0.20"}, Row(list, 0))
                     Assert.Equal("件数: 1", list.lblCount.Text)
                 End Sub)

        Dim settings = Saved()
        Assert.Equal(1, settings.Count)
        Assert.Equal("10.0.0.1", settings(0)("IpAddress"))
    End Sub

    <Fact>
    Public Sub NewSettingOfTheChosenModeIsAddedAndSaved()
        WithList(Sub(list)
                     Using New ModalAnswers(
                         Sub(f)
                             Dim d = DirectCast(f, SelectModeDialog)
                             d.rdoIpv6Multicast.Checked = True
                             ' The mode choice opens first and the dialog for that mode second,
                             ' and ModalAnswers answers them in that order.
                             d.btnOK.PerformClick()
                         End Sub,
                         Sub(f)
                             Dim d = DirectCast(f, V6MulticastSettingDialog)
                             d.txtIP.Text = "ff02::1"
                             d.btnOK.PerformClick()
                         End Sub)
                         list.btnNew_AcsD.PerformClick()
                     End Using
                     Assert.Equal({"IPv6 Multicast Search (RFC4294）", "ff02::1"}, Row(list, 2))
                     Assert.Equal("件数: 3", list.lblCount.Text)
                 End Sub)

        Dim settings = Saved()
        Assert.Equal(3, settings.Count)
        ' Port 161 is CreateInstance's default, kept through the dialog.
        Assert.Equal({"Ipv6Multicast", "ff02::1", "161"}, {settings(2)("Mode"), settings(2)("IpAddress"), settings(2)("Port")})
    End Sub

    <Fact>
    Public Sub AFailedSaveOnCloseIsShownAndNotReportedAsOK()
        ' The GUID folder does not exist, so saving on close fails and shows a box, which Box(OK)
        ' answers.
        Dim missingFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "setting.xml")
        Using list As New SettingList With {.SettingFileName = missingFolder}
            list.Show()
            Using New ModalAnswers(ModalAnswers.Box(DialogResult.OK))
                list.Close()
            End Using
            Assert.NotEqual(DialogResult.OK, list.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub EditUpdatesTheRowAndTheFile()
        WithList(Sub(list)
                     list.DeviceDataGridView.ClearSelection()
                     list.DeviceDataGridView.Rows(1).Selected = True
                     Using New ModalAnswers(
                         Sub(f)
                             Dim d = DirectCast(f, V4UnicastSettingDialog)
                             ' The dialog opens with the stored values, so changing only the last
                             ' part of the end keeps the start at 10.0.0.1.
                             d.txtIPTo.Text = "30"
                             d.btnOK.PerformClick()
                         End Sub)
                         list.btnEdit_AcsD.PerformClick()
                     End Using
                     Assert.Equal({"IPv4 Unicast Search (RFC1918)", "10.0.0.1-10.0.0.30"}, Row(list, 1))
                 End Sub)

        Dim settings = Saved()
        Assert.Equal(2, settings.Count)
        Assert.Equal("10.0.0.30", settings(1)("SubnetMask"))
    End Sub
End Class
