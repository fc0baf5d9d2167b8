''' <summary>
''' Opens each setting dialog modally through ShowWith, drives it with ModalAnswers, then checks
''' what it wrote into the caller's table. An accepted OK copies the inputs into the table and
''' closes with OK. A refused OK opens a warning box, answered with Box(DialogResult.OK), and leaves
''' the dialog open and the table as it was. Unicast stores its range end in SubnetMask as the
''' start's first three parts plus the typed last part. An entry equal to another setting is
''' refused, and SelectModeDialog reports the mode of its checked button.
''' </summary>
Public Class SettingDialogTests

    ''' <summary>
    ''' CreateInstance never touches the file, so the name is never read or written here.
    ''' </summary>
    Private Shared ReadOnly Manager As New CSnmpSettingManager("unused.xml")

    Private Shared Function ShowWith(dialog As Form, setting As Hashtable, others As List(Of Hashtable), ParamArray answers As Action(Of Form)()) As DialogResult
        Dim settingDialog = DirectCast(dialog, ISnmpSettingDialog)
        ' All three are set before ShowDialog, which returns only once the dialog has closed.
        settingDialog.SettingData = setting
        settingDialog.SettingDataList = others
        settingDialog.SettingManager = Manager
        ' Disposing after ShowDialog returns asserts that every answer was used, so a warning box
        ' that never opened fails the test.
        Using New ModalAnswers(answers)
            Return dialog.ShowDialog()
        End Using
    End Function

    ''' <summary>
    ''' Runs the next step once the dialog's own message loop has run again after a refused OK,
    ''' and only if the dialog is still shown then.
    ''' </summary>
    Private Shared Sub WhenStillShown(dialog As Form, nextStep As Action)
        ' Declared first so the handler can remove itself; it runs once, on the first paint after
        ' Invalidate, which needs the dialog's message loop running again.
        Dim painted As PaintEventHandler = Nothing
        painted = Sub(sender, e)
                      RemoveHandler dialog.Paint, painted
                      ' Posted so it runs after the paint ends, and the Visible check skips it if
                      ' the dialog has closed.
                      dialog.BeginInvoke(Sub() If dialog.Visible Then nextStep())
                  End Sub
        AddHandler dialog.Paint, painted
        dialog.Invalidate()
    End Sub

    <Fact>
    Public Sub BroadcastInputIsWrittenToTheCallersTableOnOK()
        Dim setting As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)
        Dim shown As String = Nothing
        Dim result = ShowWith(New V4BroadcastSettingDialog(), setting, New List(Of Hashtable),
            Sub(f)
                Dim d = DirectCast(f, V4BroadcastSettingDialog)
                ' These are the defaults seen before editing: the port from CreateInstance and the
                ' label with the required mark.
                shown = d.txtPort.Text & "/" & d.lblIP.Text
                d.txtIP.Text = "192.168.1.10"
                d.txtSubnet.Text = "255.255.255.0"
                d.txtContext.Text = "ctx"
                d.btnOK.PerformClick()
            End Sub)

        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("161/IPアドレス*", shown)
        ' DiscoveryUserName keeps CreateInstance's public, and ContextName comes from txtContext.
        Assert.Equal({"192.168.1.10", "255.255.255.0", "161", "public", "ctx"},
                     {setting("IpAddress"), setting("SubnetMask"), setting("Port"), setting("DiscoveryUserName"), setting("ContextName")})
    End Sub

    <Fact>
    Public Sub AnInvalidFieldKeepsTheDialogOpenAndTheTableAsItWas()
        Dim setting As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)
        Dim ipWhileOpen As Object = "not reached"
        Dim result = ShowWith(New V4BroadcastSettingDialog(), setting, New List(Of Hashtable),
            Sub(f)
                Dim d = DirectCast(f, V4BroadcastSettingDialog)
                d.txtIP.Text = "192.168.1.10"
                d.txtSubnet.Text = "255.0.255.0"
                d.btnOK.PerformClick()
                WhenStillShown(d,
                    Sub()
                        ' Still Nothing: the valid address typed earlier is not written while OK
                        ' is refused.
                        ipWhileOpen = setting("IpAddress")
                        d.txtSubnet.Text = "255.255.0.0"
                        d.btnOK.PerformClick()
                    End Sub)
            End Sub,
            ModalAnswers.Box(DialogResult.OK))

        Assert.Equal(DialogResult.OK, result)
        Assert.Null(ipWhileOpen)
        Assert.Equal("255.255.0.0", setting("SubnetMask"))
    End Sub

    <Fact>
    Public Sub UnicastEndAddressIsStoredAsTheStartHeadAndTheLastPart()
        Dim setting As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast)
        Dim head As String = Nothing
        Dim result = ShowWith(New V4UnicastSettingDialog(), setting, New List(Of Hashtable),
            Sub(f)
                Dim d = DirectCast(f, V4UnicastSettingDialog)
                d.txtIP.Text = "10.1.2.5"
                ' The head already shows the first three parts of the start address typed just
                ' before.
                head = d.txtIPToHead.Text
                d.txtIPTo.Text = "40"
                d.btnOK.PerformClick()
            End Sub)

        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("10.1.2", head)
        Assert.Equal("10.1.2.5", setting("IpAddress"))
        ' The start's head 10.1.2 plus the typed 40.
        Assert.Equal("10.1.2.40", setting("SubnetMask"))
    End Sub

    <Fact>
    Public Sub UnicastEndBeforeTheStartIsRefused()
        Dim setting As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast)
        Dim stillShown As Boolean = False
        Dim result = ShowWith(New V4UnicastSettingDialog(), setting, New List(Of Hashtable),
            Sub(f)
                Dim d = DirectCast(f, V4UnicastSettingDialog)
                d.txtIP.Text = "10.1.2.5"
                ' End 4 lies before start 5, so OK is refused.
                d.txtIPTo.Text = "4"
                d.btnOK.PerformClick()
                WhenStillShown(d,
                    Sub()
                        stillShown = True
                        d.btnCancel.PerformClick()
                    End Sub)
            End Sub,
            ModalAnswers.Box(DialogResult.OK))

        Assert.True(stillShown)
        Assert.Equal(DialogResult.Cancel, result)
        ' A Hashtable gives Nothing for a key never set, so this shows the end was not stored.
        Assert.Null(setting("SubnetMask"))
    End Sub

    <Fact>
    Public Sub MulticastInputIsWrittenOnOKAndAnEmptyAddressIsRefused()
        Dim setting As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)
        Dim result = ShowWith(New V6MulticastSettingDialog(), setting, New List(Of Hashtable),
            Sub(f)
                Dim d = DirectCast(f, V6MulticastSettingDialog)
                ' An empty address is refused, and the warning box takes the second answer.
                d.btnOK.PerformClick()
                WhenStillShown(d,
                    Sub()
                        d.txtIP.Text = "ff02::1"
                        d.btnOK.PerformClick()
                    End Sub)
            End Sub,
            ModalAnswers.Box(DialogResult.OK))

        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("ff02::1", setting("IpAddress"))
    End Sub

    <Fact>
    Public Sub AnEntryEqualToAnotherSettingIsRefused()
        Dim existing As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)
        existing("IpAddress") = "ff02::1"
        existing("ContextName") = ""
        Dim setting As Hashtable = Manager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)
        Dim stillShown As Boolean = False
        Dim result = ShowWith(New V6MulticastSettingDialog(), setting, New List(Of Hashtable) From {existing},
            Sub(f)
                Dim d = DirectCast(f, V6MulticastSettingDialog)
                d.txtIP.Text = "ff02::1"
                d.btnOK.PerformClick()
                WhenStillShown(d,
                    Sub()
                        stillShown = True
                        d.btnCancel.PerformClick()
                    End Sub)
            End Sub,
            ModalAnswers.Box(DialogResult.OK))

        ' Refused as a duplicate of existing, so the test cancels and the table keeps no address.
        Assert.True(stillShown)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Null(setting("IpAddress"))
    End Sub

    <Theory>
    <InlineData("rdoIpv4Broadcast", CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)>
    <InlineData("rdoIpv4Unicast", CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast)>
    <InlineData("rdoIpv6Multicast", CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)>
    Public Sub SelectModeFollowsTheCheckedButton(button As String, mode As CSnmpSettingManager.SearchModeEnum)
        Using dialog As New SelectModeDialog()
            ' The dialog is not shown: setting Checked alone is enough for Mode, and
            ' rdoIpv4Unicast maps to the enum's Ipv4Unitcast.
            DirectCast(dialog.grpMode.Controls(button), RadioButton).Checked = True
            Assert.Equal(mode, dialog.Mode)
        End Using
    End Sub
End Class
