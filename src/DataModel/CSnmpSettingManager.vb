Imports System.IO
Imports System.Xml.Linq

Namespace DataModel
    ''' <summary>
    ''' Keeps the SNMP search settings, one Hashtable each, in a plain XML file.
    ''' </summary>
    Public Class CSnmpSettingManager

        Public Enum SearchModeEnum
            Ipv4Broadcast
            Ipv4Unitcast
            Ipv6Multicast
            Ipv4LocalBroadcast
        End Enum

        Private m_SettingFileName As String
        Private m_SettingList As New List(Of Hashtable)

        Public Sub New(ByVal settingFileName As String)
            m_SettingFileName = settingFileName
        End Sub

        Public ReadOnly Property SettingList() As List(Of Hashtable)
            Get
                Return m_SettingList
            End Get
        End Property

        ''' <summary>
        ''' Loads the file. Without a file the list stays empty.
        ''' </summary>
        Public Sub Init()
            m_SettingList.Clear()
            If Not File.Exists(m_SettingFileName) Then
                Return
            End If
            For Each settingElement As XElement In XElement.Load(m_SettingFileName, LoadOptions.PreserveWhitespace).Elements("Setting")
                Dim setting As New Hashtable
                For Each item As XElement In settingElement.Elements("Item")
                    setting(item.@Key) = item.Value
                Next
                m_SettingList.Add(setting)
            Next
        End Sub

        ''' <summary>
        ''' Writes every key and value of each setting as text.
        ''' </summary>
        Public Sub Save()
            Dim root As XElement = <SettingList/>
            For Each setting As Hashtable In m_SettingList
                Dim settingElement As XElement = <Setting/>
                For Each key As Object In setting.Keys
                    settingElement.Add(<Item Key=<%= Convert.ToString(key) %>><%= Convert.ToString(setting(key)) %></Item>)
                Next
                root.Add(settingElement)
            Next
            root.Save(m_SettingFileName)
        End Sub

        ''' <summary>
        ''' A new setting of the mode, with the default port and names.
        ''' </summary>
        Public Function CreateInstance(ByVal mode As SearchModeEnum) As Hashtable
            Dim setting As New Hashtable
            If mode = SearchModeEnum.Ipv4Unitcast Then
                setting("Mode") = "Ipv4Unicast"
            Else
                setting("Mode") = mode.ToString()
            End If
            setting("Port") = "161"
            setting("CommunityName") = "public"
            setting("DiscoveryUserName") = "public"
            Return setting
        End Function
    End Class
End Namespace
