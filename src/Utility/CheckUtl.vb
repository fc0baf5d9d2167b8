Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Collections.Generic
Imports System.Net
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel

Namespace Utility
''' <summary>
''' チェック用 内部Util
''' </summary>
Friend Class CheckUtl

    ''' <summary>
    ''' Returned through the ByRef enmErrorCode parameter of the check functions; NONE is 0 and the
    ''' others follow in declaration order from 1, so reordering members changes their numeric
    ''' values.
    ''' </summary>
    Friend Enum EChkErrorCode
        NONE = 0            'エラーなし
        NECESSARY           '入力必須
        MAX_LENGTH          '入力可能桁数オーバー
        ALPHABET_OR_NUM     '半角英数文字チェック
        ASCII               'ASCIIコード
        YEN_ZERO            '円記号０不可
        PROHIBITION         '使用禁止文字
        NUMERIC             '半角数字チェック(0を含む)
        RANGE               'チェック範囲
        IP_FORMAT           'IPアドレスの形式
        SUBNET_MASK         'サブネットマスクの形式
    End Enum

    Private Const PATTERN_IPADDRESS As String = "^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])$"

    ''' <summary>
    ''' IPアドレスの形式(v4)チェック
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <param name="enmErrorCode">エラーコード</param>
    ''' <returns>処理結果(エラーあり=False)</returns>
    Friend Shared Function chkIPAddress(ByVal strCheckValue As String, ByRef enmErrorCode As EChkErrorCode) As Boolean

        ' In VB a Nothing string compares equal to "", so Nothing is also reported as NECESSARY.
        If strCheckValue = "" Then
            enmErrorCode = EChkErrorCode.NECESSARY
            Return False
        End If

        Dim match As Match = Regex.Match(strCheckValue, PATTERN_IPADDRESS)

        If match.Success = False Then
            enmErrorCode = CheckUtl.EChkErrorCode.IP_FORMAT
            Return False
        Else
            enmErrorCode = CheckUtl.EChkErrorCode.NONE
            Return True
        End If
    End Function

    Friend Shared Function chkIPV6Address(ByVal strCheckValue As String, _
                                               ByRef enmErrorCode As CheckUtl.EChkErrorCode) _
                                               As Boolean

        If strCheckValue = "" Then
            enmErrorCode = CheckUtl.EChkErrorCode.NECESSARY
            Return False
        End If

        '.Net Frameworkを使用したチェック実行。v6かどうかチェック
        Dim isaddr As IPAddress = Nothing

        If (IPAddress.TryParse(strCheckValue, isaddr)) Then
            If isaddr.AddressFamily = Sockets.AddressFamily.InterNetworkV6 Then
                enmErrorCode = CheckUtl.EChkErrorCode.NONE
                Return True
            Else
                enmErrorCode = CheckUtl.EChkErrorCode.IP_FORMAT
                Return False
            End If
        Else
            enmErrorCode = CheckUtl.EChkErrorCode.IP_FORMAT
            Return False
        End If
    End Function

    ''' <summary>
    ''' サブネットマスクチェック(v4のみ)
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <param name="enmErrorCode">エラーコード</param>
    ''' <returns>処理結果(エラーあり=False)</returns>
    Friend Shared Function chkSubnetMask(ByVal strCheckValue As String, ByRef enmErrorCode As EChkErrorCode) As Boolean

        ' chkIPAddress runs first and has already set enmErrorCode to NECESSARY or IP_FORMAT when
        ' it fails, so that code is passed through unchanged.
        Dim strBuf() As String

        'IPアドレスのチェック
        If chkIPAddress(strCheckValue, enmErrorCode) = False Then
            'IPアドレスではない
            Return False
        End If

        strBuf = strCheckValue.Split("."c)

        Dim flg As Boolean = False

        For intCnt As Integer = strBuf.GetUpperBound(0) To 0 Step -1
            If flg = True Then
                ' A string comparison is enough because the IPv4 pattern only lets 255 be written
                ' as '255'.
                If strBuf(intCnt) <> "255" Then
                    enmErrorCode = CheckUtl.EChkErrorCode.SUBNET_MASK
                    Return False
                End If
            Else
                ' CInt reads the octet by value, so '000' is skipped like '0', and '010' counts as
                ' 10, which the list below rejects.
                If strBuf(intCnt) = "255" Then
                    flg = True
                ElseIf CInt(strBuf(intCnt)) <> 0 Then
                    '右から最初の0以外のオクテットは上位ビットが連続した値のみ可。それより左は255のみ
                    If Array.IndexOf(New Integer() {128, 192, 224, 240, 248, 252, 254}, CInt(strBuf(intCnt))) < 0 Then
                        enmErrorCode = CheckUtl.EChkErrorCode.SUBNET_MASK
                        Return False
                    End If
                    flg = True
                End If
            End If
        Next intCnt

        enmErrorCode = CheckUtl.EChkErrorCode.NONE

        Return True
    End Function

    ''' <summary>
    ''' パスワードチェック
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <param name="enmErrorCode">エラーコード</param>
    ''' <returns>処理結果(エラーあり=False)</returns>
    Friend Shared Function chkPassword(ByVal strCheckValue As String, ByRef enmErrorCode As EChkErrorCode) As Boolean

        ' An empty or Nothing password is accepted with NONE, unlike the IP checks, which report
        ' NECESSARY.
        If strCheckValue = "" Then
            enmErrorCode = EChkErrorCode.NONE
            Return True
        End If

        ' VB string literals have no escapes, so this is the two characters backslash and zero;
        ' only a value equal to exactly that pair is rejected here, not one containing it.
        If strCheckValue = "\0" Then
            enmErrorCode = EChkErrorCode.YEN_ZERO
            Return False
        End If

        'スペース禁止
        'ダブルクオート禁止
        'プラス禁止
        If strCheckValue.IndexOf(" "c) > -1 OrElse _
            strCheckValue.IndexOf(""""c) > -1 OrElse _
            strCheckValue.IndexOf("+"c) > -1 Then
            ' Reached when the value contains a space, a double quote or a plus sign; no other
            ' character is restricted by this function.
            enmErrorCode = EChkErrorCode.PROHIBITION
            Return False
        End If
        enmErrorCode = EChkErrorCode.NONE

        Return True
    End Function

    ''' <summary>
    ''' 半角数字のみ チェック 
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <param name="blnNecessary">入力必須性</param>
    ''' <param name="intMaxLength">入力可能桁数</param>
    ''' <param name="enmErrorCode">エラーコード</param>
    ''' <returns>処理結果(エラーあり=False)</returns>
    Friend Shared Function chkNumeric(ByVal strCheckValue As String, _
                                      ByVal blnNecessary As Boolean, _
                                      ByVal intMaxLength As Integer, _
                                      ByRef enmErrorCode As EChkErrorCode) As Boolean

        Dim intCnt As Integer

        If blnNecessary = True AndAlso strCheckValue = "" Then
            enmErrorCode = EChkErrorCode.NECESSARY
            Return False
        End If

        ' Returns True without assigning enmErrorCode, so the caller's variable keeps whatever it
        ' held before the call.
        If strCheckValue = "" Then
            Return True
        End If

        ' The limit is compared with the width from cntStrLen, not the character count: ASCII
        ' digits count 1 each, but a full-width digit is three UTF-8 bytes and counts 2, so two
        ' full-width digits with a limit of 3 give MAX_LENGTH before the digit test below could
        ' give NUMERIC.
        If intMaxLength < cntStrLen(Encoding.UTF8.GetBytes(strCheckValue)) Then
            enmErrorCode = EChkErrorCode.MAX_LENGTH
            Return False
        End If

        For intCnt = 0 To strCheckValue.Length - 1
            Select Case strCheckValue.Chars(intCnt)
                ' The Char range is ordinal, so only ASCII '0' to '9' pass; signs, decimal points
                ' and spaces give NUMERIC.
                Case "0"c To "9"c
                Case Else
                    enmErrorCode = EChkErrorCode.NUMERIC
                    Return False
            End Select
        Next intCnt

        enmErrorCode = EChkErrorCode.NONE

        Return True
    End Function

    ''' <summary>
    ''' 半角数字のみチェック
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <param name="blnNecessary">入力必須性</param>
    ''' <param name="intMaxLength">入力可能桁数</param>
    ''' <param name="intMinValue">最小値</param>
    ''' <param name="intMaxValue">最大値</param>
    ''' <param name="enmErrorCode">エラーコード</param>
    ''' <returns>処理結果(エラーあり=False)</returns>
    Friend Shared Function chkNumeric(ByVal strCheckValue As String, _
                                      ByVal blnNecessary As Boolean, _
                                      ByVal intMaxLength As Integer, _
                                      ByVal intMinValue As Integer, _
                                      ByVal intMaxValue As Integer, _
                                      ByRef enmErrorCode As EChkErrorCode) As Boolean

        ' By the range test the value is known to be only ASCII digits, and on failure the code is
        ' already set by the call.
        If chkNumeric(strCheckValue, blnNecessary, intMaxLength, enmErrorCode) = False Then
            Return False
        End If

        ' Needed because the call above returns True for an optional empty value, which CInt
        ' cannot convert.
        If strCheckValue = "" Then
            Return True
        End If

        ' Leading zeros are ignored, e.g. '007' with a range of 1 to 10 passes as 7; digit strings
        ' above 2147483647 make CInt throw OverflowException, which is not caught here.
        If CInt(strCheckValue) < intMinValue Or CInt(strCheckValue) > intMaxValue Then
            enmErrorCode = EChkErrorCode.RANGE
            Return False
        End If

        enmErrorCode = EChkErrorCode.NONE
        Return True

    End Function

    ''' <summary>
    ''' 文字列チェック
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <param name="blnNecessary">入力必須性</param>
    ''' <param name="intMaxLength">最大文字数</param>
    ''' <param name="blnAscii">ASCII文字チェック</param>
    ''' <param name="blnAlphabetOrNum">半角英数文字チェック</param>
    ''' <param name="blnAlphabetOrNumSpaceOK">半角英数文字チェック(Space許可)</param>
    ''' <param name="enmErrorCode">エラーコード</param>
    ''' <returns>処理結果(エラーあり=False)</returns>
    Friend Shared Function chkString(ByVal strCheckValue As String, _
                                     ByVal blnNecessary As Boolean, _
                                     ByVal intMaxLength As Integer, _
                                     ByVal blnAscii As Boolean, _
                                     ByVal blnAlphabetOrNum As Boolean, _
                                     ByVal blnAlphabetOrNumSpaceOK As Boolean, _
                                     ByRef enmErrorCode As EChkErrorCode) As Boolean

        If blnNecessary = True AndAlso strCheckValue = "" Then
            enmErrorCode = EChkErrorCode.NECESSARY
            Return False
        End If

        If strCheckValue = "" Then
            Return True
        End If

        ' The limit is in width units, e.g. 'aあ' counts 3 (1 for the ASCII letter, 2 for the
        ' three-byte character), so with intMaxLength 2 it fails with MAX_LENGTH.
        If intMaxLength < cntStrLen(Encoding.UTF8.GetBytes(strCheckValue)) Then
            enmErrorCode = EChkErrorCode.MAX_LENGTH
            Return False
        End If

        ' When blnAlphabetOrNum is True the ASCII test is skipped, so blnAscii has no effect;
        ' blnAlphabetOrNumSpaceOK is read only in this branch.
        If blnAlphabetOrNum = True Then
            If IsAlphabetOrNumerical(strCheckValue, blnAlphabetOrNumSpaceOK) = False Then
                enmErrorCode = EChkErrorCode.ALPHABET_OR_NUM
                Return False
            End If
        ElseIf blnAscii = True Then
            'ASCIIコードチェック
            If IsAscii(strCheckValue) = False Then
                enmErrorCode = EChkErrorCode.ASCII
                Return False
            End If
        End If

        enmErrorCode = EChkErrorCode.NONE
        Return True
    End Function

    ''' <summary>
    ''' 文字列長を取得します。
    ''' </summary>
    ''' <param name="byt">バイトストリームデータ</param>
    ''' <returns>文字数</returns>
    Private Shared Function cntStrLen(ByVal byt() As Byte) As Integer
        Dim byteValue As Byte
        Dim iLen As Integer
        Dim iPos As Integer

        Try
            iLen = 0
            ' Walks the UTF-8 bytes by lead byte: one- and two-byte sequences count 1, three-byte
            ' ones 2 (or 1 for the ranges cntCharLen lists), four-byte ones 2, and any other byte
            ' 1 with a one-byte step; an empty array skips the loop and returns 0.
            If byt.GetUpperBound(0) >= 0 Then
                iPos = 0
                Do
                    byteValue = byt(iPos)
                    If byteValue >= &H0 AndAlso byteValue <= &H7F Then
                        ' 0 - 127(&H7F) ･･･ASCII文字セットと制御コードなど(一部記号)
                        iLen = iLen + cntCharLen(1, iPos, byt)
                        iPos = iPos + 1
                    ElseIf byteValue >= &HC0 AndAlso byteValue <= &HDF Then
                        ' 192(&HC0) - 223(&HDF) ･･･英数字・文字と制御コードの一部41個
                        iLen = iLen + cntCharLen(2, iPos, byt)
                        iPos = iPos + 2
                    ElseIf byteValue >= &HE0 AndAlso byteValue <= &HEF Then
                        ' 224(&HE0) - 239(&HEF) ･･･共通使用漢字が主流
                        iLen = iLen + cntCharLen(3, iPos, byt)
                        iPos = iPos + 3
                    ElseIf byteValue >= &HF0 AndAlso byteValue <= &HF7 Then
                        ' 240(&HF0) - 247(&HF7) ･･･外字や第2水準漢字対応(未使用)
                        iLen = iLen + 2
                        iPos = iPos + 4
                    Else
                        ' Unknown Character
                        iLen = iLen + 1
                        iPos = iPos + 1
                    End If
                    ' If a lead byte announced more bytes than remain, cntCharLen would index past
                    ' the end, and the empty Catch then returns the width counted so far.
                    If iPos > byt.GetUpperBound(0) Then
                        Exit Do
                    End If
                Loop
            End If
        Catch ex As Exception
            ' Through
        End Try
        cntStrLen = iLen
    End Function

    ''' <summary>
    ''' 文字長を取得します。
    ''' </summary>
    ''' <param name="iLen">byte配列の長さ</param>
    ''' <param name="iPos">byte配列の位置</param>
    ''' <param name="byt">byte配列</param>
    ''' <returns>文字数</returns>
    Private Shared Function cntCharLen(ByVal iLen As Integer, ByVal iPos As Integer, ByVal byt() As Byte) As Integer
        Dim str As String
        Dim i As Integer
        Dim result As Integer

        ' Builds the sequence as upper-case hex, two digits per byte, e.g. E3 81 82 becomes
        ' 'E38182', so it can be matched against the string cases below.
        str = ""
        For i = 1 To iLen
            str = str & Right("0" & Hex(byt(iPos + i - 1)).ToUpper(), 2)
        Next i

        Select Case str
            ' These two-byte sequences get 1, the same as any other two-byte sequence in the Case
            ' Else.
            Case "C2B4",
                "C2A8",
                "C2B1",
                "C397",
                "C3B7",
                "C2B0",
                "C2A7",
                "C2B6"
                ' 記号文字 == 1文字換算
                result = 1
            ' Every value here is six upper-case hex digits, so this string range equals a numeric
            ' range on the three bytes; these sequences count 1 instead of the 2 of other
            ' three-byte ones.
            Case "EFBDA1" To "EFBDBF" _
                 , "EFBE80" To "EFBE9F"
                ' 全角→半角 == 1文字換算
                result = 1
            Case Else
                ' cntStrLen only calls this with 1, 2 or 3, so one of these cases always sets
                ' result.
                Select Case iLen
                    Case 1, 2
                        ' 全角ひらがな、カタカナ、記号等 == 1文字換算
                        result = 1
                    Case 3
                        ' 漢字 == 2文字換算
                        result = 2
                End Select
        End Select
        cntCharLen = result
    End Function

    ''' <summary>
    ''' 文字列がASCII文字のみで構成されているかをチェック
    ''' </summary>
    ''' <param name="strCheckValue">入力内容</param>
    ''' <returns>True:ASCII文字のみ、False:ASCII以外を含む</returns>
    Private Shared Function IsAscii(ByVal strCheckValue As String) As Boolean

        Dim bytValue() As Byte
        Dim ii As Integer
        Dim rtBoolean As Boolean

        rtBoolean = True
        ' Any character above U+007F encodes to UTF-8 bytes of 80 or more, so testing bytes equals
        ' testing characters; control characters such as tab pass, and an empty string returns
        ' True.
        bytValue = Encoding.UTF8.GetBytes(strCheckValue)
        For ii = 0 To UBound(bytValue, 1)
            If bytValue(ii) < &H0 Or &H7F < bytValue(ii) Then
                rtBoolean = False
                Exit For
            End If
        Next ii
        bytValue = Nothing

        Return rtBoolean

    End Function

    ''' <summary>
    ''' 入力文字が半角英数(アルファベット大小あり・数字)のみであること
    ''' </summary>
    ''' <param name="strCheckValue">入力文字列</param>
    ''' <param name="bInSpace">スペース許可</param>
    ''' <returns>True:半角英数のみ、False:それ以外を含む</returns>
    Private Shared Function IsAlphabetOrNumerical(ByVal strCheckValue As String, ByVal bInSpace As Boolean) As Boolean

        Dim bytValue() As Byte
        Dim ii As Integer
        Dim rtBoolean As Boolean
        Dim minCode As Byte

        rtBoolean = True

        'Minコードセット。スペース許可なら20h(10進数だと32)、スペース禁止なら21h(10進数だと33)。
        If bInSpace = True Then
            minCode = &H20
        Else
            minCode = &H21
        End If

        bytValue = Encoding.UTF8.GetBytes(strCheckValue)

        For ii = 0 To UBound(bytValue, 1)
            ' Rejects bytes below minCode and those in 21–2F, 3A–40, 5B–60 or above 7A, leaving
            ' digits, letters and, when minCode is 20, the space; multi-byte characters always
            ' fail. 'ab 1' passes only with bInSpace True, and 'a_b' always fails.
            If bytValue(ii) < minCode Or _
                    (&H20 < bytValue(ii) And bytValue(ii) < &H30) Or _
                    (&H39 < bytValue(ii) And bytValue(ii) < &H41) Or _
                    (&H5A < bytValue(ii) And bytValue(ii) < &H61) Or _
                    &H7A < bytValue(ii) Then
                rtBoolean = False
                Exit For
            End If
        Next ii
        bytValue = Nothing

        Return rtBoolean

    End Function

#Region "SNMP Setting Duplicate check methods"
    ''' <summary>
    ''' Reports whether any entry of dataList equals target on every key chosen by target's mode;
    ''' IPv4 modes also compare SubnetMask, IPv6 does not. Convert.ToString turns a missing key or
    ''' Nothing into an empty string, and an empty dataList returns False. E.g. two IPv4 broadcast
    ''' entries differing only in Port '161' and '162' are not duplicates.
    ''' </summary>
    Public Shared Function IsDuplicateSnmpSetting(ByVal target As Hashtable, ByVal dataList As List(Of Hashtable)) As Boolean
        Dim itemList As String()
        Dim found As Boolean

        Select Case GetMode(target)
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast, CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
                itemList = New String() {"CommunityName", "DiscoveryUserName", "ContextName", "Port", "IpAddress", "SubnetMask", "Mode"}
            Case CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
                itemList = New String() {"CommunityName", "DiscoveryUserName", "ContextName", "Port", "IpAddress", "Mode"}
            ' GetMode only returns the three values above, so this empty list, which would match
            ' every entry, is not reached.
            Case Else
                itemList = New String() {}
        End Select

        found = True
        For Each item As Hashtable In dataList
            found = True
            For Each key As String In itemList
                ' String.Equals is ordinal and case-sensitive, so 'public' and 'Public' count as
                ' different.
                If Not Convert.ToString(item(key)).Equals(Convert.ToString(target(key))) Then
                    found = False
                    Exit For
                End If
            Next key
            If found Then
                Return True
            End If
        Next item

        Return False
    End Function
#End Region

    ''' <summary>
    ''' 'Ipv4Unicast' maps to the member spelled Ipv4Unitcast, and a missing, Nothing or
    ''' unrecognised value falls back to Ipv4Broadcast, so only these three members are returned.
    ''' </summary>
    Public Shared Function GetMode(ByVal setting As Hashtable) As CSnmpSettingManager.SearchModeEnum
        Dim modeString As String
        modeString = Convert.ToString(setting("Mode"))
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

    ''' <summary>
    ''' An unrecognised mode shows the broadcast name because GetMode resolves it to Ipv4Broadcast,
    ''' so the Case Else is not reached.
    ''' </summary>
    Public Shared Function GetModeDisplayString(ByVal setting As Hashtable) As String
        Select Case GetMode(setting)
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
                Return My.Resources.Enum_SearchModeEnum_Ipv4Broadcast
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
                Return My.Resources.Enum_SearchModeEnum_Ipv4Unitcast
            Case CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
                Return My.Resources.Enum_SearchModeEnum_Ipv6Multicast
            Case Else
                Return ""
        End Select
    End Function

    Public Shared Function GetAddressDisplayString(ByVal setting As Hashtable) As String
        Select Case GetMode(setting)
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast
                Return String.Format("{0}/{1}", setting("IpAddress"), setting("SubnetMask"))
            Case CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast
                Return String.Format("{0}-{1}", setting("IpAddress"), setting("SubnetMask"))
            Case CSnmpSettingManager.SearchModeEnum.Ipv6Multicast
                Return Convert.ToString(setting("IpAddress"))
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Copies every key with its value converted by Convert.ToString, so Nothing values become
    ''' empty strings and edits to the copy do not reach the source table; since
    ''' IsDuplicateSnmpSetting also compares through Convert.ToString, a copy compares equal to its
    ''' source.
    ''' </summary>
    Public Shared Function GetHashTableCopy(ByVal source As Hashtable) As Hashtable
        If source Is Nothing Then
            Return Nothing
        End If

        Dim key As String
        Dim dest As New Hashtable
        For Each key In source.Keys
            dest.Item(key) = Convert.ToString(source.Item(key))
        Next

        Return dest
    End Function

End Class
End Namespace
