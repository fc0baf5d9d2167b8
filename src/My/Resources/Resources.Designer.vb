Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  厳密に型指定されたこのリソース クラスを使用して、すべての検索リソースに対し、
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  &lt;DNS名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_DEVICE_DNSHOSTNAME() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_DEVICE_DNSHOSTNAME", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレス (IPv4)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_DEVICE_IPADDRESS() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_DEVICE_IPADDRESS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;機器名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_DEVICE_MODELNAME() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_DEVICE_MODELNAME", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;選択&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_DEVICE_SELECT() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_DEVICE_SELECT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SMBホスト名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_DEVICE_SMBHOSTNAME() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_DEVICE_SMBHOSTNAME", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;機器名(基本デバイス名)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_DEVICE_SYSNAME() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_DEVICE_SYSNAME", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索アドレス&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_SEARCHADDRESS() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_SEARCHADDRESS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索方式&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COLUMN_NAME_SEARCHMODE() As String
            Get
                Return ResourceManager.GetString("COLUMN_NAME_SEARCHMODE", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;件数: {0}&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COMMON_LABEL_COUNT() As String
            Get
                Return ResourceManager.GetString("COMMON_LABEL_COUNT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;選択した行を削除しますか？&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property COMMON_MESSAGE_CONFIRMDELETE() As String
            Get
                Return ResourceManager.GetString("COMMON_MESSAGE_CONFIRMDELETE", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 Broadcast Search (RFC919)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property Enum_SearchModeEnum_Ipv4Broadcast() As String
            Get
                Return ResourceManager.GetString("Enum_SearchModeEnum_Ipv4Broadcast", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 Unicast Search (RFC1918)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property Enum_SearchModeEnum_Ipv4Unitcast() As String
            Get
                Return ResourceManager.GetString("Enum_SearchModeEnum_Ipv4Unitcast", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv6 Multicast Search (RFC4294）&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property Enum_SearchModeEnum_Ipv6Multicast() As String
            Get
                Return ResourceManager.GetString("Enum_SearchModeEnum_Ipv6Multicast", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}は重複して入力することはできません。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_DUPLICATE() As String
            Get
                Return ResourceManager.GetString("ERROR_DUPLICATE", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}は正しい形式で入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_INPUT() As String
            Get
                Return ResourceManager.GetString("ERROR_INPUT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}にはIPアドレスを入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_IPADDRESS() As String
            Get
                Return ResourceManager.GetString("ERROR_IPADDRESS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}と{1}は同一のものを入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_MATCHPASSWORD() As String
            Get
                Return ResourceManager.GetString("ERROR_MATCHPASSWORD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}が未入力です。入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_NOINPUT() As String
            Get
                Return ResourceManager.GetString("ERROR_NOINPUT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}には数値を入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_NUMERIC() As String
            Get
                Return ResourceManager.GetString("ERROR_NUMERIC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}には数値を入力してください。（{1}～{2}）&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_NUMERICRANGE() As String
            Get
                Return ResourceManager.GetString("ERROR_NUMERICRANGE", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}は{1}～{2}文字の間で入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_STRLEN() As String
            Get
                Return ResourceManager.GetString("ERROR_STRLEN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;{0}にはサブネットマスクとして正しい値を入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property ERROR_SUBNETMASK() As String
            Get
                Return ResourceManager.GetString("ERROR_SUBNETMASK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;機器を検索しています&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_FCommonProgress() As String
            Get
                Return ResourceManager.GetString("UI_FCommonProgress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_FCommonProgress_btnCancel() As String
            Get
                Return ResourceManager.GetString("UI_FCommonProgress_btnCancel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_FCommonProgress_btnCancel_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_FCommonProgress_btnCancel_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;機器を検索しています。&lt;BR&gt;「キャンセル」ボタンを押してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_FCommonProgress_lblDescription() As String
            Get
                Return ResourceManager.GetString("UI_FCommonProgress_lblDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索方式&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索方式&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ブロードキャスト - SNMPv1/v3 - 検索&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode_rdoIpv4Broadcast() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode_rdoIpv4Broadcast", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ブロードキャスト - SNMPv1/v3 - 検索&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode_rdoIpv4Broadcast_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode_rdoIpv4Broadcast_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ユニキャスト - SNMPv1/v3 - 検索&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode_rdoIpv4Unicast() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode_rdoIpv4Unicast", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ユニキャスト - SNMPv1/v3 - 検索&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode_rdoIpv4Unicast_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode_rdoIpv4Unicast_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv6 マルチキャスト - SNMPv1/v3 - 検索&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode_rdoIpv6Multicast() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode_rdoIpv6Multicast", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv6 マルチキャスト - SNMPv1/v3 - 検索&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_grpMode_rdoIpv6Multicast_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_grpMode_rdoIpv6Multicast_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;実行する検索方式を選択してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_lblDescription() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_lblDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_pnlFooter_btnCancel() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_pnlFooter_btnCancel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_pnlFooter_btnCancel_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_pnlFooter_btnCancel_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_pnlFooter_btnOK() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_pnlFooter_btnOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_pnlFooter_btnOK_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_pnlFooter_btnOK_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ヘルプ&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SelectModeDialog_pnlFooter_lnkHelp() As String
            Get
                Return ResourceManager.GetString("UI_SelectModeDialog_pnlFooter_lnkHelp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索結果一覧&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList() As String
            Get
                Return ResourceManager.GetString("UI_SettingList", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;閉じる&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_FooterPanel_btnClose_Acs() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_FooterPanel_btnClose_Acs", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索結果一覧画面を閉じます。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_FooterPanel_btnClose_Acs_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_FooterPanel_btnClose_Acs_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ヘルプ&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_FooterPanel_lnkHelp() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_FooterPanel_lnkHelp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;機器数: {0}&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_lblCount() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_lblCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;検索結果一覧画面です。&lt;BR&gt;リストから機器を確認することができます。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_lblTopDiscription_Acs() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_lblTopDiscription_Acs", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;編集(&amp;E)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_RightPanel_btnEdit_AcsD() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_RightPanel_btnEdit_AcsD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;選択したルーティングの情報を編集します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_RightPanel_btnEdit_AcsD_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_RightPanel_btnEdit_AcsD_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;再検索(&amp;S)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_RightPanel_btnNew_AcsD() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_RightPanel_btnNew_AcsD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;設定の再検索を行います。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_RightPanel_btnNew_AcsD_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_RightPanel_btnNew_AcsD_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;削除(&amp;D)&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_RightPanel_btnRemove_Acs() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_RightPanel_btnRemove_Acs", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;選択した行を削除します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_SettingList_RightPanel_btnRemove_Acs_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_SettingList_RightPanel_btnRemove_Acs_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ブロードキャスト&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレスの設定&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレス&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_lblIP() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_lblIP", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ポート番号&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_lblPort() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_lblPort", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;（0～65535）&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_lblPortRange() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_lblPortRange", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;サブネットマスク&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_lblSubnet() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_lblSubnet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレスを入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_txtIP_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_txtIP_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ポート番号を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_txtPort_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_txtPort_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;サブネットマスクを入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpAddress_txtSubnet_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpAddress_txtSubnet_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SNMPv1&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv1() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コミュニティ名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv1_lblCommunity() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv1_lblCommunity", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コミュニティ名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv1_txtCommunity_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv1_txtCommunity_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SNMPv3&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv3() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コンテキスト名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv3_lblContextName() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv3_lblContextName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ディスカバリ用ユーザー名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv3_lblDiscovery() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv3_lblDiscovery", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コンテキスト名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv3_txtContext_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv3_txtContext_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ディスカバリ用ユーザー名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_grpSNMPv3_txtUsername_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_grpSNMPv3_txtUsername_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ブロードキャスト - SNMPv1/v3 - 検索を行うための設定を行います。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_lblDescription() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_lblDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_pnlFooter_btnCancel() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_pnlFooter_btnCancel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_pnlFooter_btnCancel_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_pnlFooter_btnCancel_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_pnlFooter_btnOK() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_pnlFooter_btnOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_pnlFooter_btnOK_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_pnlFooter_btnOK_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ヘルプ&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4BroadcastSettingDialog_pnlFooter_lnkHelp() As String
            Get
                Return ResourceManager.GetString("UI_V4BroadcastSettingDialog_pnlFooter_lnkHelp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ユニキャスト&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレスの設定&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレス&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_lblIP() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_lblIP", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ポート番号&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_lblPort() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_lblPort", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;（0～65535）&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_lblPortRange() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_lblPortRange", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;サブネットマスク&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_lblSubnet() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_lblSubnet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;単一IPアドレスまたはIPアドレスの範囲を入力します。&lt;BR&gt;（単一アドレス指定時は開始IPアドレスを入力してください。）&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_txtIP_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_txtIP_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;終了IPアドレスを入力します。IPアドレス下3桁を入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_txtIPTo_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_txtIPTo_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;終了IPアドレスを入力します。IPアドレス下3桁を入力してください。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_txtIPToHead_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_txtIPToHead_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ポート番号を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpAddress_txtPort_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpAddress_txtPort_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SNMPv1&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv1() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コミュニティ名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv1_lblCommunity() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv1_lblCommunity", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コミュニティ名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv1_txtCommunity_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv1_txtCommunity_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SNMPv3&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv3() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コンテキスト名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv3_lblContextName() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv3_lblContextName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ディスカバリ用ユーザー名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv3_lblDiscovery() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv3_lblDiscovery", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コンテキスト名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv3_txtContext_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv3_txtContext_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ディスカバリ用ユーザー名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_grpSNMPv3_txtUsername_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_grpSNMPv3_txtUsername_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ユニキャスト - SNMPv1/v3 - 検索を行うための設定を行います。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_lblDescription() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_lblDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_pnlFooter_btnCancel() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_pnlFooter_btnCancel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_pnlFooter_btnCancel_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_pnlFooter_btnCancel_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_pnlFooter_btnOK() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_pnlFooter_btnOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_pnlFooter_btnOK_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_pnlFooter_btnOK_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ヘルプ&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V4UnicastSettingDialog_pnlFooter_lnkHelp() As String
            Get
                Return ResourceManager.GetString("UI_V4UnicastSettingDialog_pnlFooter_lnkHelp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv6 マルチキャスト&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPアドレスの設定&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpAddress() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ゾーンID&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpAddress_lblIP() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpAddress_lblIP", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ポート番号&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpAddress_lblPort() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpAddress_lblPort", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;（0～65535）&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpAddress_lblPortRange() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpAddress_lblPortRange", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ゾーンIDを入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpAddress_txtIP_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpAddress_txtIP_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ポート番号を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpAddress_txtPort_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpAddress_txtPort_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SNMPv1&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv1() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コミュニティ名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv1_lblCommunity() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv1_lblCommunity", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コミュニティ名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv1_txtCommunity_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv1_txtCommunity_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;SNMPv3&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv3() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コンテキスト名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv3_lblContextName() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv3_lblContextName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ディスカバリ用ユーザー名&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv3_lblDiscovery() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv3_lblDiscovery", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;コンテキスト名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv3_txtContext_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv3_txtContext_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ディスカバリ用ユーザー名を入力します。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_grpSNMPv3_txtUsername_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_grpSNMPv3_txtUsername_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;IPv4 ブロードキャスト - SNMPv1/v3 - 検索を行うための設定を行います。&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_lblDescription() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_lblDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_pnlFooter_btnCancel() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_pnlFooter_btnCancel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;キャンセル&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_pnlFooter_btnCancel_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_pnlFooter_btnCancel_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_pnlFooter_btnOK() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_pnlFooter_btnOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;OK&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_pnlFooter_btnOK_ToolTip() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_pnlFooter_btnOK_ToolTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  &lt;ヘルプ&gt; に類似したローカライズされた文字列を検索します。
        '''</summary>
        Friend ReadOnly Property UI_V6MulticastSettingDialog_pnlFooter_lnkHelp() As String
            Get
                Return ResourceManager.GetString("UI_V6MulticastSettingDialog_pnlFooter_lnkHelp", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
