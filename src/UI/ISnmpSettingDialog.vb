Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel

Namespace UI
    ''' <summary>
    ''' A dialog that edits one SNMP setting, checked against the others.
    ''' </summary>
    Public Interface ISnmpSettingDialog
        Property SettingData() As Hashtable
        Property SettingDataList() As List(Of Hashtable)
        Property SettingManager() As CSnmpSettingManager
    End Interface
End Namespace
