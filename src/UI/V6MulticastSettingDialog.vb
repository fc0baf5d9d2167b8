Imports System.Collections.Generic
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel

Namespace UI
    ''' <summary>
    ''' Edits the Hashtable given through SettingData in place. SettingData, SettingDataList and
    ''' SettingManager must all be set before the dialog is shown and confirmed.
    ''' </summary>
    Public Class V6MulticastSettingDialog
        Implements ISnmpSettingDialog

#Region "Member"
        ''' <summary>
        ''' This is the caller's object, not a copy, so updateData on OK changes what the caller
        ''' holds.
        ''' </summary>
        Private m_Setting As Hashtable                                                  'SNMP setting
        Private m_SettingList As List(Of Hashtable)                                     'SNMP setting list
        Private m_SettingManager As CSnmpSettingManager                                 'SNMP setting manager
#End Region

#Region "Sub/Function"
        ''' <summary>
        ''' Refresh the UI
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub updateUI()
            ' Without a setting the fields stay blank. getData relies on this guard because it
            ' reads m_Setting directly.
            If m_Setting Is Nothing Then
                Return
            End If


            Me.txtIP.Text = getData("IpAddress")
            Me.txtPort.Text = getData("Port")
            Me.txtCommunity.Text = getData("CommunityName")
            Me.txtUsername.Text = getData("DiscoveryUserName")
            Me.txtContext.Text = getData("ContextName")
        End Sub

        ''' <summary>
        ''' Update the model data
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub updateData(ByVal target As Hashtable)
            ' The keys must match those read in updateUI. All values, the port included, are
            ' stored as text.
            target.Item("IpAddress") = Me.txtIP.Text
            target.Item("Port") = Me.txtPort.Text
            target.Item("CommunityName") = Me.txtCommunity.Text
            target.Item("DiscoveryUserName") = Me.txtUsername.Text
            target.Item("ContextName") = Me.txtContext.Text
        End Sub

        ''' <summary>
        ''' Get the data from the snmp setting
        ''' </summary>
        ''' <param name="key">target data key</param>
        ''' <returns>the data as a string, or an empty string if the key does not exist</returns>
        ''' <remarks></remarks>
        Private Function getData(ByVal key As String) As String
            If m_Setting.Contains(key) Then
                ' A key whose value is Nothing also gives an empty string.
                Return Convert.ToString(m_Setting.Item(key))
            End If
            ' A missing key shows as an empty text box rather than failing.
            Return ""
        End Function
#End Region

#Region "Events"
        ''' <summary>
        ''' Update model when click OK button
        ''' </summary>
        ''' <param name="sender">the sender object</param>
        ''' <param name="e">the event args</param>
        ''' <remarks></remarks>
        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            If chkData() = False Then
                ' btnOK has no DialogResult of its own, so keeping None leaves the dialog open so
                ' the user can correct the field.
                Me.DialogResult = DialogResult.None
                Return
            End If

            ' The caller's Hashtable is written only after every check passes. Cancel or a failed
            ' check leaves the setting untouched. Only then does OK close the dialog.
            updateData(Me.m_Setting)
            Me.DialogResult = DialogResult.OK
        End Sub

        ''' <summary>
        ''' Initialize the common ui
        ''' </summary>
        ''' <param name="sender">the sender object</param>
        ''' <param name="e">the event args</param>
        ''' <remarks></remarks>
        Private Sub V6MulticastSettingDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            UIUtility.CCommonUI.InitFormCommonUi(Me, ToolTip1)
            UIUtility.CCommonUI.InitLabel(New Control() {Me.lblIP, Me.lblPort, Me.lblCommunity, Me.lblDiscovery, Me.lblContextName}, _
                                          New Control() {Me.lblIP, Me.lblPort})
            updateUI()
        End Sub
#End Region

#Region "Properties"
        ''' <summary>
        ''' Gets or sets the snmp setting
        ''' </summary>
        ''' <value>the snmp setting</value>
        ''' <returns>the snmp setting</returns>
        ''' <remarks></remarks>
        Public Property SettingData() As Hashtable Implements ISnmpSettingDialog.SettingData
            Get
                Return Me.m_Setting
            End Get
            Set(ByVal value As Hashtable)
                Me.m_Setting = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the snmp setting list
        ''' </summary>
        ''' <value>the snmp setting list</value>
        ''' <returns>the snmp setting list</returns>
        ''' <remarks></remarks>
        Public Property SettingDataList() As List(Of Hashtable) Implements ISnmpSettingDialog.SettingDataList
            Get
                Return Me.m_SettingList
            End Get
            Set(ByVal value As List(Of Hashtable))
                Me.m_SettingList = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the snmp setting manager
        ''' </summary>
        ''' <value>the snmp setting manager</value>
        ''' <returns>the snmp setting manager</returns>
        ''' <remarks></remarks>
        Public Property SettingManager() As DeviceDiscoveryLib.DataModel.CSnmpSettingManager Implements ISnmpSettingDialog.SettingManager
            Set(ByVal value As DeviceDiscoveryLib.DataModel.CSnmpSettingManager)
                Me.m_SettingManager = value
            End Set
            Get
                Return Me.m_SettingManager
            End Get
        End Property

#End Region

#Region "Check setting"
        ''' <summary>
        ''' Check the user input is valid
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function chkData() As Boolean
            Dim code As CheckUtl.EChkErrorCode
            '----IP address----
            If Not CheckUtl.chkIPV6Address(txtIP.Text, code) Then
                txtIP.Focus()
                ' Focus is moved before the warning so the user lands on the bad field. Any code
                ' not listed returns False with no message.
                Select Case code
                    Case CheckUtl.EChkErrorCode.NECESSARY
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_NOINPUT)
                    Case CheckUtl.EChkErrorCode.IP_FORMAT
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_IPADDRESS)
                End Select
                Return False
            End If
            '----Port----
            If Not CheckUtl.chkNumeric(txtPort.Text, True, txtPort.MaxLength, 1, 65535, code) Then
                txtPort.Focus()
                Select Case code
                    Case CheckUtl.EChkErrorCode.NECESSARY
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_NOINPUT)
                    Case CheckUtl.EChkErrorCode.MAX_LENGTH
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_STRLEN)
                    Case CheckUtl.EChkErrorCode.NUMERIC
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_NUMERIC)
                    Case CheckUtl.EChkErrorCode.RANGE
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_NUMERICRANGE)
                End Select
                Return False
            End If
            '----community name----
            If Not CheckUtl.chkString(txtCommunity.Text, False, txtCommunity.MaxLength, True, False, False, code) Then
                txtCommunity.Focus()
                ' Only MAX_LENGTH and ASCII get a message here. Any other code fails silently with
                ' focus on the field.
                Select Case code
                    Case CheckUtl.EChkErrorCode.MAX_LENGTH
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_STRLEN)
                    Case CheckUtl.EChkErrorCode.ASCII
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_INPUT)
                End Select
                Return False
            End If
            '----User name----
            If Not CheckUtl.chkString(txtUsername.Text, False, txtUsername.MaxLength, True, False, False, code) Then
                txtUsername.Focus()
                Select Case code
                    Case CheckUtl.EChkErrorCode.MAX_LENGTH
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_STRLEN)
                    Case CheckUtl.EChkErrorCode.ASCII
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_INPUT)
                End Select
                Return False
            End If
            '----Context name----
            If Not CheckUtl.chkString(txtContext.Text, False, txtContext.MaxLength, True, False, False, code) Then
                txtContext.Focus()
                Select Case code
                    Case CheckUtl.EChkErrorCode.MAX_LENGTH
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_STRLEN)
                    Case CheckUtl.EChkErrorCode.ASCII
                        MessageUtl.Warning(Me, My.Resources.Resources.ERROR_INPUT)
                End Select
                Return False
            End If

            ' A fresh Ipv6Multicast instance is filled and compared, so m_Setting is not changed
            ' before the duplicate check. The setting manager must be set before OK is clicked, or
            ' this line throws.
            Dim setting As Hashtable = m_SettingManager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv6Multicast)
            updateData(setting)
            ' The check covers the address, port and all three names as entered, compared against
            ' the settings already listed.
            If Utility.CheckUtl.IsDuplicateSnmpSetting(setting, m_SettingList) Then
                MessageUtl.Warning(Me, My.Resources.Resources.ERROR_DUPLICATE)
                Return False
            End If

            Return True
        End Function
#End Region

    End Class
End Namespace
