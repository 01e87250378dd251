#Region "Option"
Option Explicit On
#End Region

Imports System.IO
Imports System.DirectoryServices

Module mdlMain
#Region "Declare"
    Public pub_strRootAdsPath As String
    Public pub_strRootDomainPath As String

    Public pub_strAccount As String
    Public pub_strPassword As String

    Public pub_strSelectValue()() As String

    Public pub_strLogPath As String
    Public pub_strErrPath As String
    Public pub_strUser_id As String
    Public pub_strKey As String

    '日付エラー時表示
    Public Const DATE_DEF_1 As String = "1601/01/01 9:00:00"
    Public Const DATE_DEF_2 As String = "1970/01/01 0:00:00"

    '取得オブジェクト
    Public Const IADS_CLASS_ALL As String = "ALL"
    Public Const IADS_CLASS_DOMAIN As String = "domainDNS"
    Public Const IADS_CLASS_BUILTIN As String = "builtinDomain"
    Public Const IADS_CLASS_CONTAINER As String = "container"
    Public Const IADS_CLASS_OU As String = "organizationalUnit"
    Public Const IADS_CLASS_GROUP As String = "group"
    Public Const IADS_CLASS_USER As String = "user"
    Public Const IADS_CLASS_COMP As String = "computer"

    '状態
    Public Const SCRIPT As Integer = &H1 '&H0001
    Public Const ACCOUNTDISABLE As Integer = &H2
    Public Const HOMEDIR_REQUIRED As Integer = &H8 '&H0008
    Public Const LOCKOUT As Integer = &H10 '&H0010
    Public Const PASSWD_NOTREQD As Integer = &H20 '&H0020
    Public Const PASSWD_CANT_CHANGE As Integer = &H40 '&H0040
    Public Const ENCRYPTED_TEXT_PWD_ALLOWED As Integer = &H80 '&H0080
    Public Const TEMP_DUPLICATE_ACCOUNT As Integer = &H100 '&H0100
    Public Const NORMAL_ACCOUNT As Integer = &H200 '&H0200
    Public Const INTERDOMAIN_TRUST_ACCOUNT As Integer = &H800 '&H0800
    Public Const WORKSTATION_TRUST_ACCOUNT As Integer = &H1000 '&H1000
    Public Const SERVER_TRUST_ACCOUNT As Integer = &H2000 '&H2000
    Public Const DONT_EXPIRE_PASSWORD As Integer = &H10000 '&H10000
    Public Const MNS_LOGON_ACCOUNT As Integer = &H20000 '&H20000
    Public Const SMARTCARD_REQUIRED As Integer = &H40000 '&H40000
    Public Const TRUSTED_FOR_DELEGATION As Integer = &H80000 '&H80000
    Public Const NOT_DELEGATED As Integer = &H100000 '&H100000
    Public Const USE_DES_KEY_ONLY As Integer = &H200000 '&H200000
    Public Const DONT_REQ_PREAUTH As Integer = &H400000 '&H400000
    Public Const PASSWORD_EXPIRED As Integer = &H800000 '&H800000
    Public Const TRUSTED_TO_AUTH_FOR_DELEGATION As Integer = &H1000000 '&H1000000

    'パスワードの変更(拡張権利)
    Public Const CHANGE_PASSWORD_GUID As String = "{AB721A53-1E2F-11D0-9819-00AA0040529B}"

    'ini
    Public Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" _
       (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" _
       (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, _
       ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public ReadOnly pub_strNotChangeObject() As String = {"CN=Builtin", "CN=Computers", "OU=Domain Controllers", _
                                                          "CN=ForeignSecurityPrincipals", "CN=Infrastructure", "CN=LostAndFound", _
                                                          "CN=NTDS Quotas", "CN=Program Data", "CN=System", "CN=Users", _
                                                          "CN=Account Operators", "CN=Administrators", "CN=Backup Operators", _
                                                          "CN=Distributed COM Users", "CN=Guests", "CN=Incoming Forest Trust Builders", _
                                                          "CN=Network Configuration Operators", "CN=Performance Log Users", _
                                                          "CN=Performance Monitor Users", "CN=Pre-Windows 2000 Compatible Access", _
                                                          "CN=Print Operators", "CN=Remote Desktop Users", "CN=Replicator", _
                                                          "CN=Server Operators", "CN=Terminal Server License Servers", "CN=Users", _
                                                          "CN=Windows Authorization Access Group", "CN=S-1-5-11", "CN=S-1-5-20", _
                                                          "CN=S-1-5-4", "CN=S-1-5-9"}

    Public ReadOnly pub_strNotChangeOU() As String = {"CN=Builtin", "CN=Infrastructure", "CN=LostAndFound", _
                                                      "CN=NTDS Quotas", "CN=Program Data", "CN=System"}

#End Region

    ''' <summary>
    ''' Reads one value from an ini file through the Win32 profile API into a fixed 1024-character
    ''' buffer; values longer than the buffer are cut off by the API.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Dim strValue As String
        Dim strBuffer As String = Space(1024)

        ' The API writes the value followed by a null character into strBuffer, or Defaults when
        ' the section or key is absent.
        GetPrivateProfileString(ApName, KeyName, Defaults, strBuffer, Len(strBuffer), Filename)
        ' Keeps the text before the first null; for a stored value "abc" the buffer starts "abc"
        ' plus a null, InStr gives 4, and Left takes 3 characters.
        strValue = Left(strBuffer, InStr(strBuffer, vbNullChar) - 1)

        Return strValue
    End Function

    ''' <summary>
    ''' Writes or replaces one key in an ini section; the API's success result is discarded.
    ''' </summary>
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

    ''' <summary>
    ''' Runs a base-scope search on the entry itself with the filter (attr=*), requesting only that
    ''' attribute, so the value comes back through DirectorySearcher as a plain number instead of a
    ''' COM wrapper.
    ''' </summary>
    Function GetInt64(ByVal entry As DirectoryEntry, ByVal attr As String) As Int64
        Dim search As New DirectorySearcher(entry, String.Format("({0}=*)", attr), _
                                            New String() {attr}, SearchScope.Base)
        Dim result As SearchResult = search.FindOne()
        If Not IsNothing(result) AndAlso result.Properties.Contains(attr) Then
            ' Only the first value of the attribute is read; -1 below means the object has no such
            ' attribute or the search found nothing.
            Return CType(result.Properties(attr)(0), Int64)
        End If
        Return -1
    End Function

    '/// <summary>
    '/// メンバー情報を取得する
    '/// </summary>
    Function AddPathAndProperties2(ByVal entry As DirectoryEntry, ByRef lvProp As ListView, Optional ByRef lvMember As ListView = Nothing, Optional ByRef lvGroup As ListView = Nothing)
        ' Collects "name: value" lines for every property and is the function's return value; it
        ' is separate from the ListView rows.
        Dim vntPropList As String = ""
        ' Row counter shown in the first ListView column, starting at 1.
        Dim vintcnt As Integer = 1

        Dim vTemp(-1) As String

        'リストビューの設定をクリア
        lvProp.Items.Clear()

        Try
            '追加情報設定
            Dim name As String
            ' Only Item(0) of each property is used, so multi-valued attributes show just their
            ' first value.
            For Each name In entry.Properties.PropertyNames
                Dim vstrValue As String = ""
                vntPropList &= name & ": " & entry.Properties(name).Item(0).ToString & vbNewLine

                vstrValue = entry.Properties(name).Item(0).ToString


                ' Large-integer attributes reach DirectoryEntry as COM objects whose ToString is
                ' the type name; only those are converted to a date.
                If entry.Properties(name).Item(0).ToString = "System.__ComObject" Then
                    Try

                        Dim largeInt As ActiveDs.IADsLargeInteger = entry.Properties(name).Item(0)
                        ' Rebuilds the 64-bit file time; LowPart is masked so a negative Int32
                        ' does not sign-extend over the high half. HighPart=1, LowPart=-1 gives
                        ' 4294967296 Or 4294967295 = 8589934591.
                        Dim time As Long = CLng(largeInt.HighPart) << 32 Or (largeInt.LowPart And &HFFFFFFFFL)
                        ' FromFileTimeはUTCの値を引数に持つ
                        vstrValue = DateTime.FromFileTime(time)

                    Catch ex As Exception
                        ' Fallback when the COM cast fails: reread the value as Int64 through a
                        ' search. If GetInt64 returns -1, FromFileTime throws, ex2 is swallowed,
                        ' and the row keeps the raw ToString text.
                        Try
                            Dim ft As DateTime = DateTime.FromFileTime(GetInt64(entry, name))

                            ft = ft.AddDays(-1)

                            vstrValue = ft
                        Catch ex2 As Exception


                        End Try

                    End Try
                End If

                ' Row layout: counter, attribute name, display value.
                vTemp = New String() {CStr(vintcnt), name, vstrValue}
                lvProp.Items.Add(New ListViewItem(vTemp))
                vintcnt += 1


            Next

            'メンバー情報取得
            If Not (lvMember Is Nothing) Then
                '追加情報設定
                lvMember.Items.Clear()
                ' Fills the member list from the entry's "member" attribute; the list is cleared
                ' first so repeated selections do not accumulate rows.
                pub_subGetMemberList(entry, lvMember)
            End If

            'グループ情報取得
            If Not (lvGroup Is Nothing) Then
                '追加情報設定
                lvGroup.Items.Clear()
                ' Same for the groups the entry belongs to, read from "memberOf".
                pub_subGetGroupList(entry, lvGroup)
            End If

        Catch ex As Exception
            ' Any failure stops the remaining properties; the user sees the message and it is
            ' written to the error log, while the rows already added stay in place.
            Dim strMsgName As String = "AddPathAndProperties2"
            MsgBox("{" & strMsgName & "}" & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Call pub_fncLogOutPut(ex.Message, "{" & strMsgName & "}", True)
        End Try

        ' No return type is declared, so the collected text is returned as Object.
        Return vntPropList

    End Function

    '/// <summary>
    '/// メンバー情報を取得する
    '/// </summary>
    Public Sub pub_subGetMemberList(ByVal entry As DirectoryEntry, Optional ByRef lvMember As ListView = Nothing, Optional ByRef strValue As String = Nothing)
        ' Binds each DN in the entry's "member" attribute with the shared account and password. It
        ' either adds a ListView row (counter, schema class, Name, DN) or, when no ListView is
        ' given, builds "class:name" pairs into strValue.
        Dim vintCnt As Long = 1
        Dim vTemp(-1) As String

        Dim strMemeber As String

        ' strValue is ByRef and is reset on every call; pub_fncAdSerch reuses one variable for the
        ' member and group calls.
        strValue = ""

        ' An entry without members makes zero passes, and strValue stays empty.
        For Each strMemeber In entry.Properties("member")
            '追加情報設定
            Dim Direentry As New DirectoryEntry("LDAP://" & strMemeber, pub_strAccount, pub_strPassword)

            If Not (lvMember Is Nothing) Then
                vTemp = New String() {CStr(vintCnt), Direentry.SchemaClassName, _
                                      Direentry.Properties("Name").Value.ToString, _
                                      Direentry.Properties("distinguishedName").Value.ToString}
                lvMember.Items.Add(New ListViewItem(vTemp))
            Else
                ' Text mode appends for example "user:Taro," and the trailing comma is removed
                ' after the loop.
                strValue &= Direentry.SchemaClassName & ":" & _
                            Direentry.Properties("Name").Value.ToString & ","
            End If

            vintCnt += 1
            ' Each bound member entry is released before the next DN is opened.
            Direentry.Dispose()
        Next

        If Not strValue = "" Then
            ' Drops the last comma: "user:A,group:B," becomes "user:A,group:B". The empty check
            ' avoids Left with length -1.
            strValue = Left$(strValue, strValue.Length - 1)
        End If

    End Sub

    '/// <summary>
    '/// グループ情報を取得する
    '/// </summary>
    Public Sub pub_subGetGroupList(ByVal entry As DirectoryEntry, Optional ByRef lvGroup As ListView = Nothing, Optional ByRef strValue As String = Nothing)
        ' Mirrors pub_subGetMemberList but walks "memberOf", the groups containing this entry,
        ' with the same two output modes and ByRef reset.
        Dim vintCnt As Long = 1
        Dim vTemp(-1) As String

        Dim strMemeber As String

        strValue = ""

        ' Zero passes when the entry belongs to no group, leaving strValue empty.
        For Each strMemeber In entry.Properties("memberOf")
            '追加情報設定
            Dim Direentry As New DirectoryEntry("LDAP://" & strMemeber, pub_strAccount, pub_strPassword)

            If Not (lvGroup Is Nothing) Then
                vTemp = New String() {CStr(vintCnt), Direentry.SchemaClassName, _
                                      Direentry.Properties("Name").Value.ToString, _
                                      Direentry.Properties("distinguishedName").Value.ToString}
                lvGroup.Items.Add(New ListViewItem(vTemp))
            Else
                ' Text mode output has the form "group:Name1,group:Name2" once the trailing comma
                ' is removed below.
                strValue &= Direentry.SchemaClassName & ":" & _
                            Direentry.Properties("Name").Value.ToString & ","
            End If

            vintCnt += 1
            Direentry.Dispose()
        Next

        If Not strValue = "" Then
            ' Removes the trailing comma added by the last pass.
            strValue = Left$(strValue, strValue.Length - 1)
        End If


    End Sub

    '/// <summary>
    '/// ログを出力します。
    '/// </summary>
    Public Function pub_fncLogOutPut(ByVal strMsg1 As String, _
                                     ByVal strMsg2 As String, _
                                     Optional ByVal blnErr As Boolean = False) As Boolean

        ' Appends one tab-separated line: timestamp, "ErrLog" or "NormalLog", strMsg1, strMsg2.
        Dim sw As StreamWriter
        Dim strLogName As String = ""
        Dim strFilePath As String
        Dim strName As String
        Dim vntActiveLic As Boolean

        ' The license is checked without showing a message box, because logging must not interrupt
        ' the user.
        vntActiveLic = pub_fncCheckLicense(False)

        ' Normal log lines are skipped when no valid license is present; error lines (blnErr =
        ' True) are written in every case.
        If vntActiveLic = False And blnErr = False Then

        Else
            If blnErr = True Then

                ' Error and normal entries go to separate files whose paths come from the module
                ' fields.
                strFilePath = pub_strErrPath
                strName = "ErrLog"

            Else

                strFilePath = pub_strLogPath
                strName = "NormalLog"

            End If

            Try
                ' Opens in append mode with the system default ANSI encoding, and closes after
                ' each line, so every call reopens the file.
                sw = New StreamWriter(strFilePath, True, System.Text.Encoding.Default)

                ' The timestamp uses 24-hour time with a fixed yyyy/MM/dd HH:mm:ss pattern.
                strLogName &= Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab
                strLogName &= strName & vbTab
                strLogName &= strMsg1 & vbTab
                strLogName &= strMsg2
                sw.WriteLine(strLogName)
                sw.Close()


            Catch ex As Exception
                ' A failed write is only shown on screen; it is not logged again, which avoids a
                ' recursive call.
                Dim strMsgName As String = "pub_fncLogOutPut"
                MsgBox("{" & strMsgName & "}" & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)

            End Try
        End If
    End Function

    '/// <summary>
    '/// Treeviewに検索されたオブジェクトをノードとして追加する
    '/// </summary>
    Function pub_fncAdSerch(ByVal strPath As String, _
                            ByRef objTV As Windows.Forms.TreeView, _
                            ByVal objNode As System.Windows.Forms.TreeNode, _
                            ByVal strNodeName As String, _
                            Optional ByRef objLV As System.Windows.Forms.ListView = Nothing, _
                            Optional ByRef objWriter As System.IO.StreamWriter = Nothing, _
                            Optional ByVal strFilePath As String = "", _
                            Optional ByVal blnOuOnly As Boolean = False, _
                            Optional ByVal strMe As String = "", _
                            Optional ByVal vintTabCnt As Integer = 0, _
                            Optional ByVal strFilterObject As String = "", _
                            Optional ByVal blnSub As Boolean = False) As Boolean

        'Treeviewのオブジェクトに検索されたオブジェクトを設定する
        Dim child As DirectoryEntry
        ' Enumerates the direct children of strPath. With strFilePath set it writes an indented
        ' report through objWriter (which must then be open) and recurses into OUs when blnSub is
        ' True; otherwise it adds TreeNodes under objNode and optional ListView rows.
        Dim parent As New DirectoryEntry(strPath, pub_strAccount, pub_strPassword)

        Dim vntStrLine As String = ""
        Dim vntCnt As Integer
        Dim blnChk As Boolean = True
        Dim vntIndent As String = ""

        Dim vstrValue As String = ""
        Dim vTemp(-1) As String
        Dim lvItem As ListViewItem

        ' Indentation is one tab per nesting level; each recursive call passes vintTabCnt + 1.
        If Not strFilePath = "" Then
            For vntCnt = 1 To vintTabCnt
                vntIndent &= vbTab
            Next

            objWriter.WriteLine(vntIndent & "「" & strNodeName & "」以下に存在するオブジェクト。")

        Else
            ' Tree mode clears the node's old children first, so expanding the same node twice
            ' does not duplicate entries.
            objNode.Nodes.Clear()

        End If

        'TreeView1セット
        vntCnt = 1
        ' Any exception aborts the whole enumeration for this level and reports failure through
        ' the return value.
        Try
            For Each child In parent.Children
                blnChk = True

                ' With blnOuOnly, every child that is not an organizationalUnit is skipped, in
                ' both modes.
                If blnOuOnly = True Then
                    If Not child.SchemaClassName = IADS_CLASS_OU Then
                        blnChk = False
                    Else
                        blnChk = True
                    End If
                End If

                If Not strMe = "" Then
                    If Not strMe = "LDAP://" & child.Properties("distinguishedName").Value.ToString Then
                    Else
                        blnChk = False
                    End If
                End If


                If blnChk = True Then

                    If Not strFilePath = "" Then
                        '出力先にファイルが指定されている場合はファイル書き込み処理
                        If Not InStr(strFilterObject, IADS_CLASS_ALL) = 0 Or Not InStr(strFilterObject, child.SchemaClassName) = 0 Then
                            vntStrLine = ""
                            vntStrLine &= vntIndent
                            vntStrLine &= vntCnt & vbTab
                            vntStrLine &= child.SchemaClassName & vbTab
                            vntStrLine &= child.Properties("Name").Value.ToString & vbTab
                            vntStrLine &= child.Properties("distinguishedName").Value.ToString & vbTab
                            ' The same vstrValue is filled twice; each helper resets it, so the
                            ' member column and group column do not mix.
                            Call pub_subGetMemberList(child, , vstrValue)
                            vntStrLine &= vstrValue & vbTab
                            Call pub_subGetGroupList(child, , vstrValue)
                            vntStrLine &= vstrValue & vbTab
                            ' Description is optional; when absent the line ends with the tab
                            ' after the group column.
                            If Not (child.Properties("description").Value Is Nothing) Then
                                vntStrLine &= child.Properties("description").Value.ToString
                            End If


                            objWriter.WriteLine(vntStrLine)
                            ' The counter advances only for lines actually written, so numbering
                            ' has no gaps.
                            vntCnt += 1
                        End If

                        ' Recursion happens after this child's own line, so an OU's contents
                        ' appear directly beneath it. The nested call starts its own counter at 1.
                        If child.SchemaClassName = IADS_CLASS_OU And blnSub = True Then
                            Call pub_fncAdSerch("LDAP://" & child.Properties("distinguishedName").Value.ToString, _
                                                objTV, _
                                                objNode, _
                                                child.Properties("Name").Value.ToString, _
                                                objLV, _
                                                objWriter, _
                                                strFilePath, _
                                                False, _
                                                False, _
                                                vintTabCnt + 1, _
                                                strFilterObject, _
                                                blnSub)

                        End If

                    Else
                        '出力先にファイルが指定されていない場合はTreeView処理
                        Dim objChildNode As TreeNode
                        ' The node shows the object's Name, and its Tag carries the distinguished
                        ' name so handlers can identify the object without searching again.
                        objChildNode = New TreeNode(child.Properties("Name").Value.ToString)
                        objChildNode.Tag = child.Properties("distinguishedName").Value.ToString

                        objNode.Nodes.Add(objChildNode)

                        If strFilePath = "" Then
                            If Not objLV Is Nothing Then
                                vTemp = New String() {CStr(vntCnt), child.SchemaClassName, _
                                                      child.Properties("Name").Value.ToString, _
                                                      child.Properties("distinguishedName").Value.ToString}
                                objLV.Items.Add(New ListViewItem(vTemp))
                            End If
                        End If

                        ' In tree mode every accepted child is counted, matching the ListView row
                        ' numbers.
                        vntCnt += 1

                    End If
                End If

            Next
        Catch ex As Exception
            Dim strMsgName As String = "pub_fncAdSerch"
            MsgBox("{" & strMsgName & "}" & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Call pub_fncLogOutPut(ex.Message, "{" & strMsgName & "}", True)
            Return False
        End Try

        ' Releases the parent binding after a successful pass.
        parent.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Returns True only when a user id and key are both set and the key decrypts, using the user
    ''' id as passphrase, to the literal "TOS". Each failure case shows the same message unless
    ''' blnMsg is False.
    ''' </summary>
    Public Function pub_fncCheckLicense(Optional ByVal blnMsg As Boolean = True) As Boolean
        Dim vntActiveLic As Boolean = False
        Dim vntMsg As String = "この機能は使用できません。" & vbNewLine & _
                               "ご購入頂いているキーに誤りがあるか、" & vbNewLine & _
                               "入力したキーに誤りがあります。"

        If pub_strUser_id = "" Then
            If blnMsg = True Then
                MsgBox(vntMsg, MsgBoxStyle.Exclamation)
            End If
        Else
            If pub_strKey = "" Then
                If blnMsg = True Then
                    MsgBox(vntMsg, MsgBoxStyle.Exclamation)
                End If
            Else
                ' pub_fncDecryptString returns an empty string on any failure, so a malformed key
                ' simply fails this comparison.
                If Not pub_fncDecryptString(pub_strKey, pub_strUser_id) = "TOS" Then
                    If blnMsg = True Then
                        MsgBox(vntMsg, MsgBoxStyle.Exclamation)
                    End If
                Else
                    vntActiveLic = True
                End If
            End If
        End If

        Return vntActiveLic
    End Function

    ''' <summary>
    ''' Encodes the UTF-8 bytes of strValue with DES, using a key and IV both derived from strKey,
    ''' and returns Base64 text. It is the counterpart of pub_fncDecryptString, which must be given
    ''' the same strKey.
    ''' </summary>
    Public Function pub_fncEncryptString(ByVal strValue As String, ByVal strKey As String) As String
        Dim strRtnValue As String = ""

        Try


            'ソースを2進数列に変換
            Dim byteSource() As Byte = System.Text.Encoding.UTF8.GetBytes(strValue)
            Dim byteDestination() As Byte

            'DESCryptoServiceProviderオブジェクトの作成
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

            '共有鍵と初期化ベクトルを設定
            '鍵は、必ず8バイト（64ビット）
            '初期化ベクトルも、必ず8バイト（64ビット）
            Dim byteKey() As Byte = System.Text.Encoding.UTF8.GetBytes(strKey)
            ' fncResizeBytesArray fits the passphrase bytes to the 8-byte length DES requires, by
            ' zero-padding or XOR folding.
            des.Key = fncResizeBytesArray(byteKey, des.Key.Length)
            des.IV = fncResizeBytesArray(byteKey, des.IV.Length)

            '暗号化
            'MemoryStreamオブジェクトの作成
            Dim ms As New System.IO.MemoryStream()
            '暗号化されたデータを書き込むためのICryptoTransform
            Dim encStream As System.Security.Cryptography.ICryptoTransform = des.CreateEncryptor()
            'CryptoStreamオブジェクトの作成
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, encStream, _
            System.Security.Cryptography.CryptoStreamMode.Write)

            '書き込む
            cs.Write(byteSource, 0, byteSource.Length)
            ' Writes the final padded block; without it ms.ToArray would miss the last block of
            ' ciphertext.
            cs.FlushFinalBlock()
            byteDestination = ms.ToArray()

            cs.Close()
            ms.Close()

            ' Base64 makes the ciphertext storable as text: 3 input bytes pad to one 8-byte block,
            ' which becomes 12 Base64 characters.
            strRtnValue = System.Convert.ToBase64String(byteDestination)
        Catch ex As Exception
            ' On failure the error is shown and an empty string is returned.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Return strRtnValue

    End Function

    ''' <summary>
    ''' Reverses pub_fncEncryptString: Base64 text, then DES with the key and IV derived from
    ''' strKey, then UTF-8 text.
    ''' </summary>
    Public Function pub_fncDecryptString(ByVal strValue As String, ByVal strKey As String) As String
        Dim strRtnValue As String = ""

        Try

            'DESCryptoServiceProviderオブジェクトの作成
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

            '共有鍵と初期化ベクトルを設定
            '鍵は、必ず8バイト（64ビット）
            '初期化ベクトルも、必ず8バイト（64ビット）
            Dim byteKey() As Byte = System.Text.Encoding.UTF8.GetBytes(strKey)
            des.Key = fncResizeBytesArray(byteKey, des.Key.Length)
            des.IV = fncResizeBytesArray(byteKey, des.IV.Length)

            '復号化する
            Dim byteSource() As Byte = System.Convert.FromBase64String(strValue)
            'MemoryStreamオブジェクトの作成
            Dim ms As New System.IO.MemoryStream(byteSource)
            '復号化されたデータを取得するためのICryptoTransform
            Dim decStream As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor()
            'CryptoStreamオブジェクトの作成
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, decStream, _
            System.Security.Cryptography.CryptoStreamMode.Read)
            ' Reads the whole decrypted stream as UTF-8; a wrong key usually fails the padding
            ' check during this read.
            Dim sr As New System.IO.StreamReader(cs, System.Text.Encoding.UTF8)
            '復号化されたデータを取得
            strRtnValue = sr.ReadToEnd()

            sr.Close()
            cs.Close()
            ms.Close()


        Catch ex As Exception
        End Try

        ' Every failure (bad Base64, wrong key, bad padding) ends with an empty string and no
        ' message.
        Return strRtnValue

    End Function

    '長さが異なるバイト配列を長さが同じになるように調整する 
    Private Function fncResizeBytesArray(ByVal bytes() As Byte, ByVal newSize As Integer) As Byte()
        ' The new array starts zero-filled, which is what both branches below rely on.
        Dim newBytes(newSize - 1) As Byte
        Dim i As Integer, iNew As Integer

        ' A shorter or equal input is copied to the front and the rest stays zero: 3 bytes into 8
        ' leave positions 3 to 7 as 0.
        If bytes.Length <= newSize Then
            'コピー先の配列が長い時はそのままコピーする 
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            'コピー元の配列の方が長い時は、新しい配列の長さで割って、XORする 
            iNew = 0
            ' A longer input is folded by XOR, wrapping at newSize. With 10 bytes into 8, byte 8
            ' is XORed into position 0 and byte 9 into position 1.
            For i = 0 To bytes.Length - 1
                newBytes(iNew) = CType(newBytes(iNew) Xor bytes(i), Byte)
                iNew += 1
                If iNew >= newBytes.Length Then
                    iNew = 0
                End If
            Next
        End If
        Return newBytes
    End Function

End Module
