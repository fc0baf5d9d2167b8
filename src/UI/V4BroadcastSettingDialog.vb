' Lets the user edit one IPv4 broadcast SNMP discovery setting, held as a Hashtable of string
' values keyed by field name. The caller supplies the setting, the list of existing settings and a
' setting manager through the properties before showing the dialog. On load the text boxes are
' filled from the setting. On OK, chkData validates each box in turn and then checks that the
' entered values do not duplicate an existing setting. Only after that does updateData copy the
' boxes back into the same Hashtable.
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility

Namespace UI
Public Class V4BroadcastSettingDialog
    Implements ISnmpSettingDialog

    ''' <summary>
    ''' The setting being edited. It is read on load and overwritten in place on a successful OK, so
    ''' the caller sees the change through its own reference.
    ''' </summary>
    Private m_Setting As Hashtable
    ''' <summary>
    ''' Existing settings, used only for the duplicate check in chkData.
    ''' </summary>
    Private m_SettingList As List(Of Hashtable)
    ''' <summary>
    ''' Used only to create a blank IPv4 broadcast setting for the duplicate comparison, so it must
    ''' be set before OK is pressed.
    ''' </summary>
    Private m_SettingManager As CSnmpSettingManager
#Region "Properties"
    Public Property SettingData() As Hashtable Implements ISnmpSettingDialog.SettingData
        Get
            Return m_Setting
        End Get
        Set(ByVal value As Hashtable)
            m_Setting = value
        End Set
    End Property

    Public Property SettingDataList() As List(Of System.Collections.Hashtable) Implements ISnmpSettingDialog.SettingDataList
        Get
            Return m_SettingList
        End Get
        Set(ByVal value As List(Of Hashtable))
            m_SettingList = value
        End Set
    End Property

#End Region

    Private Sub V4BroadcastSettingDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UIUtility.CCommonUI.InitFormCommonUi(Me, ToolTip1)

        ' The second array is the IP, subnet and port labels, the same three fields whose checks
        ' in chkData report a missing value.
        UIUtility.CCommonUI.InitLabel(New Control() {lblIP, lblSubnet, lblPort, lblCommunity, lblDiscovery, lblContextName}, _
                                      New Control() {lblIP, lblSubnet, lblPort})

        updateUI()
    End Sub

    Private Sub updateUI()
        ' getData reads m_Setting without a null check, so this guard is what lets the dialog open
        ' with no setting assigned, leaving every box as designed.
        If m_Setting Is Nothing Then
            Return
        End If

        txtIP.Text = getData("IpAddress")
        txtSubnet.Text = getData("SubnetMask")
        txtPort.Text = getData("Port")
        txtCommunity.Text = getData("CommunityName")
        '2015.12.17 Update/Add SNMPv3 correspondence
        txtUsername.Text = getData("DiscoveryUserName")
        txtContext.Text = getData("ContextName")
        '------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Writes every field as the raw box text, so Port is stored as a string such as "161", not as
    ''' a number. Both OK and the duplicate check use this, which keeps the keys they write
    ''' identical.
    ''' </summary>
    Private Sub updateData(ByVal target As Hashtable)
        target.Item("IpAddress") = txtIP.Text
        target.Item("SubnetMask") = txtSubnet.Text
        target.Item("Port") = txtPort.Text
        target.Item("CommunityName") = txtCommunity.Text
        '2015.12.17 Update/Add SNMPv3 correspondence
        target.Item("DiscoveryUserName") = txtUsername.Text
        target.Item("ContextName") = txtContext.Text
        '------------------------------------------------------------
    End Sub

    Private Function getData(ByVal key As String) As String
        ' A missing key yields an empty box rather than an error, so a setting created without the
        ' SNMPv3 keys still loads.
        If m_Setting.Contains(key) = True Then
            Return Convert.ToString(m_Setting(key))
        Else
            Return ""
        End If
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If chkData() = False Then
            ' btnOK has no DialogResult of its own; keeping None leaves the dialog open after a
            ' failed check.
            Me.DialogResult = DialogResult.None
        Else
            ' Only reached after chkData succeeds, so m_Setting is written only with accepted
            ' values, and only then does OK close the dialog. m_Setting must be set before OK is
            ' pressed.
            updateData(m_Setting)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which focuses that box and shows
    ''' one warning. An error code with no Case still returns False, just without a message.
    ''' </summary>
    Private Function chkData() As Boolean
        Dim errCode As CheckUtl.EChkErrorCode
        If CheckUtl.chkIPAddress(txtIP.Text, errCode) = False Then
            txtIP.Focus()
            Select Case errCode
                Case CheckUtl.EChkErrorCode.NECESSARY
                    MessageUtl.Warning(Me, My.Resources.ERROR_NOINPUT)
                Case CheckUtl.EChkErrorCode.IP_FORMAT
                    MessageUtl.Warning(Me, My.Resources.ERROR_IPADDRESS)
            End Select
            Return False
        End If

        If CheckUtl.chkSubnetMask(txtSubnet.Text, errCode) = False Then
            txtSubnet.Focus()
            Select Case errCode
                Case CheckUtl.EChkErrorCode.NECESSARY
                    MessageUtl.Warning(Me, My.Resources.ERROR_NOINPUT)
                Case CheckUtl.EChkErrorCode.IP_FORMAT
                    MessageUtl.Warning(Me, My.Resources.ERROR_SUBNETMASK)
                Case CheckUtl.EChkErrorCode.SUBNET_MASK
                    MessageUtl.Warning(Me, My.Resources.ERROR_SUBNETMASK)
            End Select
            Return False
        End If

        ' 1 and 65535 are passed as the bounds, so a port such as "0" fails here and, if CheckUtl
        ' reports RANGE, shows the numeric range warning.
        If CheckUtl.chkNumeric(txtPort.Text, True, txtPort.MaxLength, 1, 65535, errCode) = False Then
            txtPort.Focus()
            Select Case errCode
                Case CheckUtl.EChkErrorCode.NECESSARY
                    MessageUtl.Warning(Me, My.Resources.ERROR_NOINPUT)
                Case CheckUtl.EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case CheckUtl.EChkErrorCode.NUMERIC
                    MessageUtl.Warning(Me, My.Resources.ERROR_NUMERIC)
                Case CheckUtl.EChkErrorCode.RANGE
                    MessageUtl.Warning(Me, My.Resources.ERROR_NUMERICRANGE)
            End Select
            Return False
        End If

        ' Unlike the port, False is passed as the second argument and no NECESSARY case is
        ' handled. Only length and ASCII failures produce a message.
        If CheckUtl.chkString(txtCommunity.Text, False, txtCommunity.MaxLength, True, False, False, errCode) = False Then
            txtCommunity.Focus()
            Select Case errCode
                Case CheckUtl.EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case CheckUtl.EChkErrorCode.ASCII
                    MessageUtl.Warning(Me, My.Resources.ERROR_INPUT)
            End Select
            Return False
        End If

        '2015.12.17 Update/Add SNMPv3 correspondence
        If CheckUtl.chkString(txtUsername.Text, False, txtUsername.MaxLength, True, False, False, errCode) = False Then
            txtUsername.Focus()
            Select Case errCode
                Case CheckUtl.EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case CheckUtl.EChkErrorCode.ASCII
                    MessageUtl.Warning(Me, My.Resources.ERROR_INPUT)
            End Select
            Return False
        End If

        If CheckUtl.chkString(txtContext.Text, False, txtContext.MaxLength, True, False, False, errCode) = False Then
            txtContext.Focus()
            Select Case errCode
                Case CheckUtl.EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case CheckUtl.EChkErrorCode.ASCII
                    MessageUtl.Warning(Me, My.Resources.ERROR_INPUT)
            End Select
            Return False
        End If
        '------------------------------------------------------------

        Dim newSetting As Hashtable = m_SettingManager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast)
        updateData(newSetting)
        If CheckUtl.IsDuplicateSnmpSetting(newSetting, m_SettingList) = True Then
            MessageUtl.Warning(Me, My.Resources.ERROR_DUPLICATE)
            Return False
        End If

        Return True
    End Function

    Public Property SettingManager() As CSnmpSettingManager Implements ISnmpSettingDialog.SettingManager
        Get
            Return m_SettingManager
        End Get
        Set(ByVal value As CSnmpSettingManager)
            m_SettingManager = value
        End Set
    End Property
End Class
End Namespace
