Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility.UIUtility

Public Class CommonUITests

    <Fact>
    Public Sub AFormTakesItsTextsAndToolTipsFromTheResources()
        ' The form's name starts every resource key, such as
        ' UI_V4UnicastSettingDialog_grpAddress_lblIP for the label inside the group.
        Using form As New Form With {.Name = "V4UnicastSettingDialog", .Text = "designer"}
            Dim group As New GroupBox With {.Name = "grpAddress"}
            Dim lblIP As New Label With {.Name = "lblIP"}
            Dim lblPort As New Label With {.Name = "lblPort"}
            Dim txtIP As New TextBox With {.Name = "txtIP"}
            ' lblOther has no resource text, so its designer text stays.
            Dim other As New Label With {.Name = "lblOther", .Text = "kept"}
            group.Controls.AddRange(New Control() {lblIP, lblPort, txtIP, other})
            form.Controls.Add(group)
            Dim tip As New ToolTip()

            CCommonUI.InitFormCommonUi(form, tip)
            ' InitLabel runs after the resource texts are set; in the other order the resource
            ' text would overwrite the mark.
            CCommonUI.InitLabel(New Control() {lblIP, lblPort}, New Control() {lblIP})

            Assert.Equal("IPv4 ユニキャスト", form.Text)
            Assert.Equal("IPアドレスの設定", group.Text)
            Assert.Equal("IPアドレス*", lblIP.Text)
            Assert.Equal("ポート番号", lblPort.Text)
            Assert.Equal("kept", other.Text)
            ' The tooltip comes from the txtIP key plus _ToolTip, and getResourceString turns each
            ' <BR> into Environment.NewLine.
            Assert.Equal("単一IPアドレスまたはIPアドレスの範囲を入力します。" & Environment.NewLine &
                         "（単一アドレス指定時は開始IPアドレスを入力してください。）", tip.GetToolTip(txtIP))
        End Using
    End Sub
End Class
