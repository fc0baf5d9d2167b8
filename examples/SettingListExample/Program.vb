''' <summary>
''' The host's part: edit the settings file in SettingList, then go through its query targets on
''' FCommonProgress and print them.
''' </summary>
Module Program
    ''' <summary>
    ''' Windows Forms dialogs need a single-threaded apartment on the main thread.
    ''' </summary>
    <STAThread>
    Sub Main(ByVal args As String())
        Dim settingFileName As String = If(args.Length > 0, args(0), Path.Combine(Environment.CurrentDirectory, "SnmpSetting.xml"))

        ' SettingList is shown modally first, and the manager below loads the file only
        ' afterwards, so it reads what the dialog left on disk.
        Using settingDialog As New SettingList With {.SettingFileName = settingFileName}
            settingDialog.ShowDialog()
        End Using

        Dim manager As New CSnmpSettingManager(settingFileName)
        manager.Init()
        ' Each stored table yields an SNMPv3 and a community search setting, and a long unicast
        ' range may yield more.
        Dim searchSettings As List(Of CSnmpSearchSetting) = CSnmpSearchSetting.ConvertSettingList(manager.SettingList)

        Using progress As New FCommonProgress()
            progress.setStartProc(
                Sub()
                    ' Runs on the progress form's own thread, and TaskEnd closes the dialog once
                    ' every setting is printed.
                    For Each setting As CSnmpSearchSetting In searchSettings
                        Dim line As String = String.Format("{0} {1} port {2}: {3}", setting.SearchMode,
                            If(setting.IsSnmpV3, "SNMPv3 user " & setting.DiscoveryUserName, "community " & setting.CommunityName),
                            setting.Port, String.Join(" ", setting.GetTargetAddressList()))
                        progress.SetStatusString(line)
                        Console.WriteLine(line)
                    Next
                    progress.TaskEnd()
                End Sub)
            progress.ShowDialog()
        End Using
    End Sub
End Module
