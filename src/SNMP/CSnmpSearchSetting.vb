' Turns SNMP discovery settings into search settings and expands each one into the addresses to
' probe. The settings arrive as hashtables keyed by Mode, IpAddress, SubnetMask, Port,
' CommunityName, DiscoveryUserName and ContextName. ConvertSettingList walks the tables, and
' createSetting builds an SNMPv3 setting and a community setting from each, both filled from the
' same table. A unicast range that is too wide is first cut in two by the Hashtable overload of
' getUnicastAddressList. A caller then reads GetTargetAddressList on each setting, which picks the
' address form from SearchMode.
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel

Namespace SNMP
''' <summary>
''' Holds one search: the mode fixed at construction, the SNMP credentials, and a pair of addresses
''' whose meaning depends on the mode. For broadcast they are an address and a subnet mask, for
''' unicast a start and an end, and for IPv6 multicast only IpAddress1 is used.
''' </summary>
Public Class CSnmpSearchSetting
    Public IsSnmpV3 As Boolean = False
    Public CommunityName As String = "public"
    Public DiscoveryUserName As String = "public"
    Public ContextName As String
    ''' <summary>
    ''' Largest number of addresses kept in one unicast range; the Hashtable overload of
    ''' getUnicastAddressList splits any span of 150 or more in the last octet.
    ''' </summary>
    Private Const UNICAST_MAX_COUNT As Integer = 150

    Private m_IpAddress1 As String
    Private m_IpAddress2 As String
    ''' <summary>
    ''' createSetting always overwrites this from the table, and a missing Port entry becomes 0
    ''' through Convert.ToInt32.
    ''' </summary>
    Private m_Port As Integer = 161
    Private m_SearchMode As CSnmpSettingManager.SearchModeEnum

    Public Sub New(ByVal _SearchMode As CSnmpSettingManager.SearchModeEnum)
        Me.m_SearchMode = _SearchMode
    End Sub

    ''' <summary>
    ''' Only the mode is taken from the table here; createSetting fills the other values after
    ''' construction.
    ''' </summary>
    Public Sub New(ByVal setting As Hashtable)
        Me.m_SearchMode = getMode(setting)
    End Sub

    Public Property IpAddress1() As String
        Get
            Return m_IpAddress1
        End Get
        Set(ByVal value As String)
            m_IpAddress1 = value
        End Set
    End Property

    Public Property IpAddress2() As String
        Get
            Return m_IpAddress2
        End Get
        Set(ByVal value As String)
            m_IpAddress2 = value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return m_Port
        End Get
        Set(ByVal value As Integer)
            Me.m_Port = value
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty array for any mode not listed below. The broadcast case passes IpAddress1
    ''' and IpAddress2 (address and mask) to NetworkUtility, while the local broadcast case ignores
    ''' both addresses.
    ''' </summary>
    Public Function GetTargetAddressList() As String()
        Dim addressList As String() = New String() {}
        Select Case SearchMode
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
                addressList = New String() {NetworkUtility.GetBroadCastAddress(Me.IpAddress1, Me.IpAddress2)}
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
                addressList = getUnicastAddressList()
            Case CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
                addressList = New String() {Me.IpAddress1}
            Case CSnmpSettingManager.SearchModeEnum.Ipv4LocalBroadcast
                addressList = New String() {"255.255.255.255"}
        End Select

        Return addressList
    End Function
    Private Function getUnicastAddressList() As String()
        'Start increment from the last byte of startIp, use it as sequence number, 
        'then combine it with the first three bytes of Start Ip,used to detect all ip from startIP to endIp
        Dim IpSplitList As String() = Me.IpAddress1.Split("."c)
        Dim EndIpSplitList As String() = Me.IpAddress2.Split("."c)
        Dim detectStartIp As Integer = Convert.ToInt32(IpSplitList(3))
        Dim detectEndIp As Integer = Convert.ToInt32(EndIpSplitList(3))
        ' VB array bounds are upper indexes, so the array gets end - start + 1 slots, one per
        ' address.
        Dim detectIpList As String() = New String(detectEndIp - detectStartIp) {}
        Dim index As Integer = 0
        For start As Integer = detectStartIp To detectEndIp
            ' IpSplitList is reused for every address and only its last part changes, so
            ' String.Join rebuilds the full address each time.
            IpSplitList(3) = start.ToString()
            detectIpList(index) = String.Join(".", IpSplitList)
            index = index + 1
        Next

        Return detectIpList
    End Function
    ''' <summary>
    ''' Copies every public field and property into a new instance with the same SearchMode;
    ''' createSetting uses it to build the second pair of a split unicast range.
    ''' </summary>
    Public Function Copy() As CSnmpSearchSetting
        Dim result As CSnmpSearchSetting = New CSnmpSearchSetting(Me.SearchMode)
        result.IsSnmpV3 = IsSnmpV3
        result.CommunityName = CommunityName
        result.DiscoveryUserName = DiscoveryUserName
        result.ContextName = ContextName
        result.IpAddress1 = IpAddress1
        result.IpAddress2 = IpAddress2
        result.Port = Port
        Return result
    End Function

    ''' <summary>
    ''' Each table becomes two settings, or four when a unicast range is split, or none when a
    ''' unicast address does not have four dot-separated parts. Every SNMPv3 setting comes before
    ''' its non-v3 twin.
    ''' </summary>
    Public Shared Function ConvertSettingList(ByVal settingList As List(Of Hashtable)) As List(Of CSnmpSearchSetting)
        Dim resultList As List(Of CSnmpSearchSetting) = New List(Of CSnmpSearchSetting)()
        ' Tables are processed in list order and their settings are appended in that order. A
        ' FormatException from a non-numeric Port or last octet is not caught here and ends the
        ' whole conversion.
        For Each setting As Hashtable In settingList
            Dim result As List(Of CSnmpSearchSetting) = createSetting(setting)
            For Each oneSetting As CSnmpSearchSetting In result
                resultList.Add(oneSetting)
            Next
        Next
        Return resultList
    End Function

    Private Shared Function createSetting(ByVal setting As Hashtable) As List(Of CSnmpSearchSetting)
        Dim resultList As List(Of CSnmpSearchSetting) = New List(Of CSnmpSearchSetting)()
        ' The same table feeds both settings: one queries by community name, the other as an
        ' SNMPv3 user.
        Dim communitySetting As CSnmpSearchSetting = New CSnmpSearchSetting(setting)
        communitySetting.IsSnmpV3 = False
        communitySetting.CommunityName = Convert.ToString(setting("CommunityName"))
        communitySetting.Port = Convert.ToInt32(setting("Port"))

        ' DiscoveryUserName and ContextName are read only for the v3 setting; the community
        ' setting keeps the default DiscoveryUserName and a Nothing ContextName.
        Dim snmpV3Setting As CSnmpSearchSetting = New CSnmpSearchSetting(setting)
        snmpV3Setting.IsSnmpV3 = True
        snmpV3Setting.DiscoveryUserName = Convert.ToString(setting("DiscoveryUserName"))
        snmpV3Setting.CommunityName = Convert.ToString(setting("CommunityName"))
        snmpV3Setting.ContextName = Convert.ToString(setting("ContextName"))
        snmpV3Setting.Port = Convert.ToInt32(setting("Port"))

        ' A missing or unknown Mode gives Ipv4Broadcast, so Ipv4LocalBroadcast never reaches this
        ' Select.
        Dim mode As CSnmpSettingManager.SearchModeEnum = getMode(setting)
        Select Case mode
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
                ' For broadcast, IpAddress2 carries the subnet mask that GetTargetAddressList
                ' later passes to NetworkUtility.
                snmpV3Setting.IpAddress1 = Convert.ToString(setting("IpAddress"))
                snmpV3Setting.IpAddress2 = Convert.ToString(setting("SubnetMask"))
                resultList.Add(snmpV3Setting)
                communitySetting.IpAddress1 = Convert.ToString(setting("IpAddress"))
                communitySetting.IpAddress2 = Convert.ToString(setting("SubnetMask"))
                resultList.Add(communitySetting)
            ' For unicast the SubnetMask key holds the end address of the range, not a mask.
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
                Dim unicastAddressList As List(Of Specialized.StringCollection) = getUnicastAddressList(setting)
                ' A table whose address or end address does not have four dot-separated parts gives
                ' no setting, and the rest of the list is still converted.
                If unicastAddressList Is Nothing Then
                    Exit Select
                End If
                snmpV3Setting.IpAddress1 = unicastAddressList(0).Item(0)
                snmpV3Setting.IpAddress2 = unicastAddressList(0).Item(1)
                resultList.Add(snmpV3Setting)
                communitySetting.IpAddress1 = unicastAddressList(0).Item(0)
                communitySetting.IpAddress2 = unicastAddressList(0).Item(1)
                resultList.Add(communitySetting)

                If unicastAddressList.Count > 1 Then
                    Dim copyCommunitySetting As CSnmpSearchSetting = communitySetting.Copy()
                    Dim copySnmpV3Setting As CSnmpSearchSetting = snmpV3Setting.Copy()
                    copySnmpV3Setting.IpAddress1 = unicastAddressList(1).Item(0)
                    copySnmpV3Setting.IpAddress2 = unicastAddressList(1).Item(1)
                    resultList.Add(copySnmpV3Setting)
                    copyCommunitySetting.IpAddress1 = unicastAddressList(1).Item(0)
                    copyCommunitySetting.IpAddress2 = unicastAddressList(1).Item(1)
                    resultList.Add(copyCommunitySetting)
                End If

            Case CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
                ' Writing the field directly has the same effect as the IpAddress1 setter;
                ' IpAddress2 stays Nothing because multicast uses IpAddress1 alone.
                snmpV3Setting.m_IpAddress1 = Convert.ToString(setting("IpAddress"))
                resultList.Add(snmpV3Setting)
                communitySetting.m_IpAddress1 = Convert.ToString(setting("IpAddress"))
                resultList.Add(communitySetting)

        End Select
        Return resultList
    End Function
    ''' <summary>
    ''' Returns one or two ranges, each a StringCollection holding the start at index 0 and the end
    ''' at index 1. It returns Nothing when either address lacks four dot-separated parts, and only
    ''' the last octets are compared.
    ''' </summary>
    Private Shared Function getUnicastAddressList(ByVal setting As Hashtable) As List(Of Specialized.StringCollection)
        Dim ipSetting As String = Convert.ToString(setting("IpAddress"))
        Dim endIpSetting As String = Convert.ToString(setting("SubnetMask"))
        Dim IpSplitList As String() = ipSetting.Split("."c)
        Dim EndIpSplitList As String() = endIpSetting.Split("."c)
        If IpSplitList.Length <> 4 OrElse EndIpSplitList.Length <> 4 Then
            Return Nothing
        End If
        Dim result As List(Of Specialized.StringCollection) = New List(Of Specialized.StringCollection)()
        Dim one As Specialized.StringCollection
        Dim detectStartIp As Integer = Convert.ToInt32(IpSplitList(3))
        Dim detectEndIp As Integer = Convert.ToInt32(EndIpSplitList(3))
        If detectEndIp - detectStartIp < UNICAST_MAX_COUNT Then
            one = New Specialized.StringCollection()
            one.Add(ipSetting)
            one.Add(endIpSetting)
            result.Add(one)
        Else
            ' The first range holds exactly UNICAST_MAX_COUNT addresses: a start of 1 gives a
            ' middle of 150, and the second range runs from 151 to the original end. Only one cut
            ' is made, so the second range can still be wider than 150.
            Dim middleIp As Integer = detectStartIp + UNICAST_MAX_COUNT - 1
            IpSplitList(3) = middleIp.ToString()
            Dim middleIpString As String = String.Join(".", IpSplitList)
            IpSplitList(3) = (middleIp + 1).ToString()
            Dim secondIpString As String = String.Join(".", IpSplitList)
            one = New Specialized.StringCollection()
            one.Add(ipSetting)
            one.Add(middleIpString)
            result.Add(one)
            one = New Specialized.StringCollection()
            one.Add(secondIpString)
            one.Add(endIpSetting)
            result.Add(one)

        End If
        Return result
    End Function
    ''' <summary>
    ''' The mode is read-only and fixed at construction, which is why Copy passes it to the
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property SearchMode() As CSnmpSettingManager.SearchModeEnum
        Get
            Return Me.m_SearchMode
        End Get
    End Property

    ''' <summary>
    ''' Maps the table's Mode text to the enum; a missing entry or any unlisted text gives
    ''' Ipv4Broadcast.
    ''' </summary>
    Private Shared Function getMode(ByVal setting As Hashtable) As CSnmpSettingManager.SearchModeEnum
        Dim modeString As String = Convert.ToString(setting("Mode"))
        Select Case modeString
            Case "Ipv4Broadcast"
                Return CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
            Case "Ipv4Unicast"
                Return CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
            Case "Ipv6Multicast"
                Return CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
            Case Else
                Return CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
        End Select
    End Function
End Class
End Namespace
