Namespace DataModel
    ''' <summary>
    ''' Information of Device discovered by SNMP
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CSnmpDevice

#Region " Fields "

        ''' <summary>
        ''' Search destination IP address (IPv4 / IPv6)
        ''' </summary>
        ''' <remarks></remarks>
        Public SearchedAddress As String

        ''' <summary>
        ''' IPv4 address
        ''' </summary>
        ''' <remarks></remarks>
        Public IpV4Address As String

        ''' <summary>
        ''' Device object ID
        ''' </summary>
        ''' <remarks></remarks>
        Public SysOID As String

        ''' <summary>
        ''' Host name
        ''' </summary>
        ''' <remarks></remarks>
        Public SysName As String

        ''' <summary>
        ''' Device Description
        ''' </summary>
        ''' <remarks></remarks>
        Public SysDescription As String

        ''' <summary>
        ''' MAC address
        ''' </summary>
        ''' <remarks></remarks>
        Public MacAddress As String

        ''' <summary>
        ''' Storage location for the collected data by SNMP
        ''' </summary>
        ''' <remarks></remarks>
        Public MibData As Hashtable

        ''' <summary>
        ''' OpenAPI port number
        ''' </summary>
        ''' <remarks></remarks>
        Public OapPortNo As Integer

        ''' <summary>
        ''' Whether OpenAPI information can also be obtained without SSL
        ''' </summary>
        ''' <remarks></remarks>
        Public OapIsSsl As Boolean

        ''' <summary>
        ''' OpenAPI version string
        ''' </summary>
        ''' <remarks></remarks>
        Public OpenApiVersionList As String

        ''' <summary>
        ''' OpenAPI URI
        ''' </summary>
        ''' <remarks></remarks>
        Public OpenApiUri As String

        ''' <summary>
        ''' OpenAPI (SSL) URI
        ''' </summary>
        ''' <remarks></remarks>
        Public OpenApiSslUri As String

        ''' <summary>
        ''' Device location information
        ''' </summary>
        ''' <remarks></remarks>
        Public SysLocation As String

        ''' <summary>
        ''' Host Address for Email
        ''' </summary>
        ''' <remarks></remarks>
        Public HostAddress As String


        ''' <summary>
        ''' Host name for SMB
        ''' </summary>
        ''' <remarks></remarks>
        Public SmbHostName As String

        ''' <summary>
        ''' Host name for DNS
        ''' </summary>
        ''' <remarks></remarks>
        Public DnsHostName As String

        ''' <summary>
        ''' Whether IPv6 is valid or not.
        ''' </summary>
        ''' <remarks></remarks>
        Public IPv6Enable As Boolean

        ''' <summary>
        ''' Whether auto configuration is valid/invalid
        ''' </summary>
        ''' <remarks></remarks>
        Public IPv6AutoConfig As Boolean

        ''' <summary>
        ''' Global address
        ''' </summary>
        ''' <remarks></remarks>
        Public IPv6Global As String

        ''' <summary>
        ''' Link local address
        ''' </summary>
        ''' <remarks></remarks>
        Public IPv6Local As String

        ''' <summary>
        '''Default router
        ''' </summary>
        ''' <remarks></remarks>
        Public IPv6Router As String

        ''' <summary>
        ''' Prefix length
        ''' </summary>
        ''' <remarks></remarks>
        Public IPv6PrefixLength As Integer

        ''' <summary>
        '''SNMP read-only community name
        ''' </summary>
        ''' <remarks></remarks>
        Public SnmpReadCommunityName As String

        ''' <summary>
        '''Whether or not you want to use SNMPv3
        ''' </summary>
        ''' <remarks></remarks>
        Public IsSearchedSnmpV3 As Boolean

        ''' <summary>
        '''SNMP read/write port number
        ''' </summary>
        ''' <remarks></remarks>
        Public SnmpUdpPort As Integer

        ''' <summary>
        '''Username
        ''' </summary>
        ''' <remarks></remarks>
        Public SnmpV3DiscoveryUserName As String

        ''' <summary>
        ''' Context Name
        ''' </summary>
        ''' <remarks></remarks>
        Public SnmpV3ContextName As String

        ''' <summary>
        ''' SNMP port number for SNMPv3
        ''' </summary>
        ''' <remarks></remarks>
        Public SnmpV3UdpPort As Integer

        Public IsDiscoveredByIpV6 As Boolean

#End Region

#Region " Constructor "

        ''' <summary>
        ''' Constructor.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' A new device counts as not found over IPv6 until the search sets this flag.
            IsDiscoveredByIpV6 = False
            ' MibData is the only field created here, so callers can add collected SNMP values at
            ' once. All other string fields start as Nothing, and integer fields such as the port
            ' numbers and prefix length start at 0 until the search fills them.
            MibData = New Hashtable
        End Sub

#End Region

#Region " Properties "

        ''' <summary>
        ''' Model name
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ModelName As String
            Get
                ' Model name is read from the device description. It is never Nothing: an unset
                ' SysDescription gives an empty string, so list columns and string calls need no
                ' null check. An empty description passes through unchanged.
                If SysDescription Is Nothing Then
                    Return ""
                End If
                Return SysDescription
            End Get
        End Property

#End Region

#Region " Methods "

        Public Overrides Function ToString() As String
            ' Text is the searched address followed by the MAC address in parentheses, e.g.
            ' "A(B)". If either field is Nothing, String.Format writes it as an empty string, so a
            ' device with no MAC shows as "A()".
            Return String.Format("{0}({1})", Me.SearchedAddress, Me.MacAddress)
        End Function

#End Region

    End Class
End Namespace
