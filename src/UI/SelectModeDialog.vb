' Dialog where the user picks one of three search modes with radio buttons; Mode reads the choice
' from them.
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel
Namespace UI
Public Class SelectModeDialog
    Public ReadOnly Property Mode() As CSnmpSettingManager.SearchModeEnum
        Get
            If rdoIpv4Broadcast.Checked Then
                Return CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
            ElseIf rdoIpv4Unicast.Checked Then
                Return CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
            Else
                ' Any state other than the two IPv4 buttons checked, including no button checked,
                ' yields Ipv6Multicast.
                Return CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
            End If

        End Get
    End Property

    Private Sub SelectModeDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the shared form setup when the dialog loads, passing it this dialog's ToolTip1.
        Utility.UIUtility.CCommonUI.InitFormCommonUi(Me, ToolTip1)
    End Sub
End Class
End Namespace
