' Edits one IPv4 unicast SNMP search setting held in a Hashtable under the keys IpAddress,
' SubnetMask, Port, CommunityName, DiscoveryUserName and ContextName. On load the form fills its
' text boxes from SettingData and splits SubnetMask into a three-octet head and a final octet.
' Typing in the IP box keeps that head in step with the IP's first three octets. OK runs chkData,
' which validates each field in turn, builds a fresh setting through SettingManager and rejects it
' if it duplicates an entry in SettingDataList. Only after all of that passes are the edits
' written back into SettingData.
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility.CheckUtl
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility.UIUtility
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel

Namespace UI
''' <summary>
''' IPv4ユニキャスト検索設定
''' </summary>
Public Class V4UnicastSettingDialog
    Implements ISnmpSettingDialog

#Region "Properties"

    ''' <summary>
    ''' The setting being edited. It is the caller's own Hashtable, so the write in btnOK_Click
    ''' changes the object that was passed in. When it is Nothing, UpdateUI leaves the boxes empty.
    ''' </summary>
    Private m_Setting As Hashtable

    ''' <summary>
    ''' Settings that chkData compares the candidate against for duplicates; this dialog only reads
    ''' it.
    ''' </summary>
    Private m_SettingList As List(Of Hashtable)

    ''' <inheritdoc/>
    Public Property SettingData() As Hashtable Implements ISnmpSettingDialog.SettingData
        Get
            Return Me.m_Setting
        End Get
        Set(ByVal value As Hashtable)
            Me.m_Setting = value
        End Set
    End Property

    ''' <inheritdoc/>
    Public Property SettingDataList() As List(Of Hashtable) Implements ISnmpSettingDialog.SettingDataList
        Get
            Return Me.m_SettingList
        End Get
        Set(value As List(Of Hashtable))
            Me.m_SettingList = value
        End Set
    End Property
#End Region

#Region "Method"

    ''' <summary>
    ''' IP入力項目の変更で終端以外をコピー
    ''' </summary>
    Private Sub txtIP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP.TextChanged
        Dim strArrTmp As String()
        Dim TmpHead As String

        '分割できればコピー
        strArrTmp = Me.txtIP.Text.Split(".")
        If strArrTmp.Length > 2 Then
            ReDim Preserve strArrTmp(2)
        End If
        TmpHead = String.Join(".", strArrTmp)

        '文字数以下なのでそのまま書き換え
        txtIPToHead.Text = TmpHead

    End Sub

    ''' <summary>
    ''' UIの初期化
    ''' </summary>
    Private Sub UpdateUI()
        If m_Setting Is Nothing Then
            Exit Sub
        End If

        ' Setting txtIP raises txtIP_TextChanged, which writes a head derived from the IP. The
        ' next line then overwrites it with the head stored in SubnetMask, so this order makes the
        ' stored value win.
        txtIP.Text = getData("IpAddress")
        txtIPToHead.Text = getIPHead()
        txtIPTo.Text = getIPTo()
        txtPort.Text = getData("Port")
        txtCommunity.Text = getData("CommunityName")
        txtUsername.Text = getData("DiscoveryUserName")
        txtContext.Text = getData("ContextName")
    End Sub

    ''' <summary>
    ''' UIのデータを反映
    ''' </summary>
    Private Sub UpdateData(ByVal target As Hashtable)
        target("IpAddress") = Me.txtIP.Text
        target("SubnetMask") = String.Format("{0}.{1}", Me.txtIPToHead.Text, Me.txtIPTo.Text)
        target("Port") = Me.txtPort.Text
        target("CommunityName") = Me.txtCommunity.Text
        target("DiscoveryUserName") = Me.txtUsername.Text
        target("ContextName") = Me.txtContext.Text
    End Sub

    ''' <summary>
    ''' Keyに登録されている文字列を返す。なければ空文字
    ''' </summary>
    Private Function getData(ByVal key As String) As String
        ' A missing key yields an empty string, so a partly filled setting still loads.
        If m_Setting.Contains(key) Then
            Return Convert.ToString(m_Setting.Item(key))
        End If
        Return ""
    End Function

    ''' <summary>
    ''' マスクから一部取り出し
    ''' </summary>
    Private Function getIPHead() As String
        Dim strArrTmp As String()
        Dim TmpValue As String

        '値を取り出す
        TmpValue = Convert.ToString(m_Setting.Item("SubnetMask"))

        '分割できればコピー
        strArrTmp = TmpValue.Split(".")
        If strArrTmp.Length = 4 Then
            ReDim Preserve strArrTmp(2)
            Return String.Join(".", strArrTmp)
        Else
            ' A value that does not split into four parts is returned whole. getIPTo does the
            ' same, so both boxes then show the same text.
            Return TmpValue
        End If

    End Function

    ''' <summary>
    ''' マスクから一部取り出し
    ''' </summary>
    Private Function getIPTo() As String
        Dim strArrTmp As String()
        Dim TmpValue As String

        '値を取り出す
        TmpValue = Convert.ToString(m_Setting.Item("SubnetMask"))

        '分割できればコピー
        strArrTmp = TmpValue.Split(".")
        If strArrTmp.Length = 4 Then
            Return strArrTmp(3)
        Else
            Return TmpValue
        End If

    End Function

    ''' <summary>
    ''' OKボタンのクリック
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Not chkData() Then
            ' btnOK has no DialogResult of its own, so keeping None here keeps the dialog open
            ' after a failed check.
            DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        ' m_Setting is written only after every check passes, so a rejected entry leaves it
        ' unchanged; only then does OK close the dialog.
        updateData(m_Setting)
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' フォームをロードする
    ''' </summary>
    Private Sub V4UnicastSettingDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        CCommonUI.InitFormCommonUi(Me, ToolTip1)

        ' The second array holds the labels of the IP, subnet and port fields, the ones chkData
        ' refuses to accept empty. The first array lists every label.
        CCommonUI.InitLabel(New Control() {lblIP, lblSubnet, lblPort, lblCommunity, lblDiscovery, lblContextName},
            New Control() {lblIP, lblSubnet, lblPort})

        UpdateUI()
    End Sub

#End Region

#Region "Save process"
    Private m_SettingManager As CSnmpSettingManager

    ''' <summary>
    ''' chkData calls CreateInstance on this manager, so it must be assigned before OK is pressed.
    ''' </summary>
    Public Property SettingManager As CSnmpSettingManager Implements ISnmpSettingDialog.SettingManager
        Get
            Return Me.m_SettingManager
        End Get
        Set(ByVal value As CSnmpSettingManager)
            m_SettingManager = value
        End Set
    End Property


    ''' <summary>
    ''' 入力データチェック
    ''' </summary>
    Private Function chkData() As Boolean
        Dim errCode As EChkErrorCode
        Dim intFrom As Integer
        Dim intTo As Integer

        Dim TmpValue As String()
        Dim newSetting As Hashtable

        ' Checks run top to bottom and stop at the first failure, focusing that box and showing
        ' one warning. An error code with no matching Case returns False with no message.
        Dim rs = chkIPAddress(txtIP.Text, errCode)
        If Not rs Then
            txtIP.Focus()
            Select Case errCode
                Case EChkErrorCode.NECESSARY
                    MessageUtl.Warning(Me, My.Resources.ERROR_NOINPUT)
                Case EChkErrorCode.IP_FORMAT
                    MessageUtl.Warning(Me, My.Resources.ERROR_IPADDRESS)
            End Select
            Return False
        End If

        '終端IP
        Dim rsTo = chkNumeric(txtIPTo.Text, True, 3, 0, 255, errCode)
        If Not rsTo Then
            txtIPTo.Focus()
            Select Case errCode
                Case EChkErrorCode.NECESSARY
                    MessageUtl.Warning(Me, My.Resources.ERROR_NOINPUT)
                Case Else
                    MessageUtl.Warning(Me, My.Resources.ERROR_NUMERIC)
            End Select
            Return False
        End If

        'IPアドレスとマスクのチェック
        TmpValue = Me.txtIP.Text.Split(".")
        If TmpValue.Length = 4 Then
            ' intFrom stays 0 when the IP does not split into four parts.
            intFrom = Convert.ToInt32(TmpValue(3))
        End If
        intTo = Convert.ToInt32(txtIPTo.Text)
        If intTo < intFrom Then
            txtIPTo.Focus()
            MessageUtl.Warning(Me, My.Resources.ERROR_NUMERIC)
            Return False
        End If

        'Portチェック
        rs = chkNumeric(txtPort.Text, True, txtPort.MaxLength, 1, 65535, errCode)
        If Not rs Then
            txtPort.Focus()
            Select Case errCode
                Case EChkErrorCode.NECESSARY
                    MessageUtl.Warning(Me, My.Resources.ERROR_NOINPUT)
                Case EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case EChkErrorCode.NUMERIC
                    MessageUtl.Warning(Me, My.Resources.ERROR_NUMERIC)
                Case EChkErrorCode.RANGE
                    MessageUtl.Warning(Me, My.Resources.ERROR_NUMERICRANGE)
            End Select
            Return False
        End If

        'コミュニティ名
        rs = chkString(txtCommunity.Text, False, txtCommunity.MaxLength, True, False, False, errCode)
        If Not rs Then
            txtCommunity.Focus()
            Select Case errCode
                Case EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case EChkErrorCode.ASCII
                    MessageUtl.Warning(Me, My.Resources.ERROR_INPUT)
            End Select
            Return False
        End If

        'ユーザー名
        rs = chkString(txtUsername.Text, False, txtUsername.MaxLength, True, False, False, errCode)
        If Not rs Then
            txtUsername.Focus()
            Select Case errCode
                Case EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case EChkErrorCode.ASCII
                    MessageUtl.Warning(Me, My.Resources.ERROR_INPUT)
            End Select
            Return False
        End If

        'コンテキスト名
        rs = chkString(txtContext.Text, False, txtContext.MaxLength, True, False, False, errCode)
        If Not rs Then
            txtContext.Focus()
            Select Case errCode
                Case EChkErrorCode.MAX_LENGTH
                    MessageUtl.Warning(Me, My.Resources.ERROR_STRLEN)
                Case EChkErrorCode.ASCII
                    MessageUtl.Warning(Me, My.Resources.ERROR_INPUT)
            End Select
            Return False
        End If

        ' 内容チェック
        ' 設定対象
        newSetting = Me.m_SettingManager.CreateInstance(CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast)
        UpdateData(newSetting)

        If CheckUtl.IsDuplicateSnmpSetting(newSetting, Me.m_SettingList) = True Then
            MessageUtl.Warning(Me, My.Resources.ERROR_DUPLICATE)
            Return False
        End If

        Return True
    End Function
#End Region

End Class
End Namespace
