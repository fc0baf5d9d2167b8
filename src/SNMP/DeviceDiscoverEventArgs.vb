' Event data for SNMP device discovery, carrying one found device and a flag marking that
' discovery has ended.
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel
Namespace SNMP
Public Class DeviceDiscoverEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' Starts as a new CSnmpDevice, so it is not Nothing unless a caller assigns Nothing.
    ''' </summary>
    Private m_DiscoveredDevice As CSnmpDevice = New CSnmpDevice()
    Private m_DiscoverEnd As Boolean = False
    Public Property DiscoveredDevice() As CSnmpDevice
        Get
            Return m_DiscoveredDevice
        End Get
        Set(ByVal value As CSnmpDevice)
            Me.m_DiscoveredDevice = value
        End Set
    End Property

    Public Property DiscoverEnd() As Boolean
        Get
            Return Me.m_DiscoverEnd
        End Get
        Set(ByVal value As Boolean)
            m_DiscoverEnd = value
        End Set
    End Property
End Class
End Namespace
