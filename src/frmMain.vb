Imports System.IO
Imports System.Collections
Imports System.DirectoryServices
Imports System.Data.OleDb
Imports System.Security.Principal
Imports System.Text.RegularExpressions
Imports ADTOOL_PRO.mdlMain
Imports ADTOOL_PRO.frmMain
Imports ActiveDs
Public Class frmMain
    ''' <summary>
    ''' Holds the type name of the control that the context menu was opened over; cmsMenu_Opening
    ''' sets it. fncCheckClick and the tsm handlers test it with InStr for "TreeView" or "ListView"
    ''' to decide where the selection comes from. Until the menu has opened once it is Nothing, so
    ''' neither test matches and fncCheckClick returns "".
    ''' </summary>
    Dim strOpenCtr As String
    ''' <summary>
    ''' Collects the property dump string that AddPathAndProperties returns for each user child
    ''' Button4 finds; only Button4 adds to it.
    ''' </summary>
    Dim myAL As ArrayList = New ArrayList

    ''' <summary>
    ''' Shows a fixed message and touches no shared state.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("hello")
    End Sub

    ''' <summary>
    ''' Binds to the domain root with the credentials cmdConect_Click stored in pub_strAccount and
    ''' pub_strPassword, runs a subtree search with the default filter, and shows one message box
    ''' per result.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim myDirectoryEntry As New DirectoryEntry("LDAP://DC=localdomain,DC=com", pub_strAccount, pub_strPassword)
        Dim mySearcher As New DirectorySearcher(myDirectoryEntry)
        Dim result As SearchResultCollection

        result = mySearcher.FindAll

        mySearcher.PropertiesToLoad.Add("cn")
        mySearcher.PropertiesToLoad.Add("title")
        mySearcher.PropertiesToLoad.Add("name")
        result = mySearcher.FindAll

        For Each searchObj As SearchResult In result
            ' Takes only the first value of the name property; there is no Try here, so a result
            ' without that property raises an exception out of the handler.
            MsgBox(searchObj.Properties("Name")(0))
        Next

    End Sub

    ''' <summary>
    ''' Builds one "name: value" line per property of the domain root and writes the block to the
    ''' console; if any property fails partway, the error is shown and logged and nothing is
    ''' written.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim myDirectoryEntry As New DirectoryEntry("LDAP://DC=localdomain,DC=com", pub_strAccount, pub_strPassword)

        Dim propName As String
        Dim resultMessage As String = ""
        Try
            For Each propName In myDirectoryEntry.Properties.PropertyNames

                ' Only the first value of a multi-valued property is kept, and ToString on a
                ' non-string value such as a byte array yields its type name rather than its
                ' content.
                resultMessage &= propName & ": " & myDirectoryEntry.Properties(propName)(0).ToString & vbNewLine

            Next
        Catch ex As Exception
            ' Module is bracketed because it is a keyword; left empty here, so the message and log
            ' tag read "{}".
            Dim [Module] As String = ""
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
            Exit Sub
        End Try
        Console.WriteLine(resultMessage)
    End Sub

    ''' <summary>
    ''' Lists the direct children of a fixed OU through the shared deObj entry: users go to ListBox1
    ''' and myAL, and every other class is only reported on the console.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim deChild As DirectoryEntry
        Dim objTN As TreeNode

        ' Assigning Path rebinds the shared entry. cmdConect_Click uses deObj.Path as the key of
        ' the root tree node, so after this handler runs that key is the OU path.
        deObj.Path = "LDAP://OU=テスト,DC=localdomain,DC=com"

        For Each deChild In deObj.Children
            ' The node is built only to carry the child's Name as text; it is never added to a
            ' tree.
            objTN = New TreeNode(deChild.Name)
            If deChild.SchemaClassName = "user" Then
                ListBox1.Items.Add(objTN.Text)
                myAL.Add(AddPathAndProperties(deChild))
                ' AddPathAndProperties already shows one box, so a container with 3 users produces
                ' 6 message boxes, two per user.
                MsgBox("")
            Else
                Console.WriteLine("Unhandled SchemaClassName:" & deChild.SchemaClassName)

            End If

        Next

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Replaces the whole tree with a single node keyed "1".
        tvObj.Nodes.Clear()
        tvObj.Nodes.Add("1", "hoge")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' Rebinds the shared deObj to the domain root, which is then used as the key of the new
        ' root node.
        deObj.Path = "LDAP://DC=localdomain,DC=com"
        Dim objTN As New TreeNode
        tvObj.Nodes.Clear()
        lvObj.Items.Clear()

        ' The label comes from txtDomain while the Tag below is fixed, so the two can disagree;
        ' tvObj_AfterSelect searches by the Tag.
        objTN = tvObj.Nodes.Add(deObj.Path, txtDomain.Text)
        objTN.Tag = "DC=localdomain,DC=com"

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Shows a folder picker and echoes whatever SelectedPath holds after the dialog closes,
        ' including when it was cancelled.
        Dim frmB As New FolderBrowserDialog
        frmB.ShowDialog()
        MsgBox(frmB.SelectedPath)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' The constructor does not contact the server; the bind with these authentication flags
        ' first happens when a property is read, which is why that read sits inside the Try.
        Dim obj As New DirectoryEntry("LDAP://DC=localdomain,DC=com", pub_strAccount, pub_strPassword, _
                                    AuthenticationTypes.Secure Or _
                                        AuthenticationTypes.Encryption)
        Try
            ' Reading SchemaClassName forces the bind, so a wrong account, password or path
            ' surfaces as an exception here.
            MsgBox(obj.SchemaClassName & ":" & obj.Name)
        Catch ex As Exception
            Dim [Module] As String = ""
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
            Exit Sub
        End Try


        obj.Dispose()
    End Sub

    ''' <summary>
    ''' Edits a fixed user: it sets pwdLastSet to 0, rewrites matching entries in the object's DACL,
    ''' writes the descriptor back, and sends both changes in one CommitChanges. There is no Try, so
    ''' any failure propagates out of the handler and "comp" is not shown.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim toDe As DirectoryEntry
        toDe = New DirectoryEntry("LDAP://CN=moke001,OU=テストOU,DC=localdomain,DC=com", pub_strAccount, pub_strPassword)

        'pwdLastSet=0 を設定
        toDe.Properties("pwdLastSet").Value = 0

        'アカウントコントロールを取り出す
        Dim User As IADsUser = toDe.NativeObject

        ' Fixed to True, so each matching Everyone or SELF entry in the loop gets AceType 6 and
        ' the 5 branches are not reached.
        Dim bUserCannotChangePwd As Boolean = True

        '変数宣言
        Dim securityDescriptor As IADsSecurityDescriptor
        Dim acl As IADsAccessControlList
        Dim ace As IADsAccessControlEntry

        'アクセス権取得
        securityDescriptor = DirectCast(toDe.InvokeGet("ntSecurityDescriptor"), IADsSecurityDescriptor)
        ' The loop changes entries of this list and never rebuilds it, so the edits reach the
        ' directory only through the descriptor passed to InvokeSet afterwards.
        acl = DirectCast(securityDescriptor.DiscretionaryAcl, IADsAccessControlList)

        For Each ace In acl
            ' The ObjectType string is upper-cased before the comparison with
            ' CHANGE_PASSWORD_GUID, so a lower-case GUID string still matches a constant written
            ' in upper case; all other entries are skipped.
            If UCase(ace.ObjectType) <> CHANGE_PASSWORD_GUID Then Continue For
            'Everyone に関わる拒否アクセス許可制御エントリ(ACE) を書き換え
            If ace.Trustee = "Everyone" Then
                If bUserCannotChangePwd Then
                    ace.AceType = 6
                Else
                    ace.AceType = 5
                End If
            End If

            'SELF に関わる許可アクセス許可制御エントリを書き換え
            If ace.Trustee = "NT AUTHORITY\SELF" Then
                If bUserCannotChangePwd Then
                    ace.AceType = 6
                Else
                    ace.AceType = 5
                End If
            End If
        Next

        'アクセス権の設定
        toDe.InvokeSet("ntSecurityDescriptor", New Object() {securityDescriptor})

        'プロパティの設定
        toDe.CommitChanges()

        ' Disposed only after CommitChanges has sent both the pwdLastSet change and the new
        ' security descriptor.
        toDe.Dispose()

        MsgBox("comp")
    End Sub

    ''' <summary>
    ''' Concatenates "name: firstValue" lines for every property of the entry, shows them, and
    ''' returns them. On an exception the lines gathered so far are still shown and returned, after
    ''' the error box and log entry.
    ''' </summary>
    Private Function AddPathAndProperties(ByVal entry As DirectoryEntry) As Object
        Dim sPropName As String
        Dim sReturnMsg As String = ""
        Try
            For Each sPropName In entry.Properties.PropertyNames

                sReturnMsg &= sPropName & ": " & entry.Properties(sPropName)(0).ToString & vbNewLine

            Next
        Catch ex As Exception
            Dim [Module] As String = "AddPathAndProperties"
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
        End Try
        MsgBox(sReturnMsg)
        Return sReturnMsg
    End Function

    ''' <summary>
    ''' Checks that domain, account and password are non-empty, saves them to data.ini beside the
    ''' executable, builds the domain DN, stores the connection values in the shared globals, and
    ''' loads the root through pub_fncAdSerch. The inputs are locked only when that search succeeds.
    ''' </summary>
    Private Sub cmdConect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConect.Click
        Dim objTN As TreeNode
        Dim strPath As String = ""

        If txtDomain.Text = "" Then
            MsgBox("ドメイン名を入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtAccount.Text = "" Then
            MsgBox("アカウントを入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtPassword.Text = "" Then
            MsgBox("パスワードを入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '最後に入力された値をINIファイルへ
        strPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\data.ini"
        ' The values are saved before any connection attempt, so they persist even when the
        ' connect below fails.
        PutIni("DATA", "DOMAIN", txtDomain.Text, strPath)
        PutIni("DATA", "ACCOUNT", txtAccount.Text, strPath)
        ' The password is kept protected for this Windows user (DPAPI), not as clear text.
        PutIni("DATA", "PASSWORD", Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(txtPassword.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)), strPath)

        objTN = New TreeNode
        tvObj.Nodes.Clear()
        lvObj.Items.Clear()
        ' Each dot-separated label becomes one DC= part; for "sub.dom" the loop builds
        ' "DC=sub,DC=dom,". Two dots in a row produce an empty "DC=," part.
        Dim domain() As String = txtDomain.Text.Split("."c)

        Dim Name As String
        strPath = ""
        For Each Name In domain
            strPath &= "DC=" & Name & ","
        Next

        ' The node key is whatever deObj.Path holds at this moment, which other handlers may have
        ' changed; the label is the typed domain text.
        objTN = tvObj.Nodes.Add(deObj.Path, txtDomain.Text)
        ' Drops the trailing comma, so "DC=sub,DC=dom," becomes "DC=sub,DC=dom". The check above
        ' guarantees at least one "DC=x," piece, so the length is at least 1.
        objTN.Tag = strPath.Substring(0, strPath.Length - 1)

        ' These globals feed every DirectoryEntry this form creates. They are set before the
        ' search so that each later bind uses the values just entered.
        pub_strRootAdsPath = CType(objTN.Tag, String)
        pub_strRootDomainPath = txtDomain.Text
        pub_strAccount = txtAccount.Text
        pub_strPassword = txtPassword.Text


        ' A False result leaves the inputs and button enabled so the user can correct them and
        ' retry.
        If Not pub_fncAdSerch("LDAP://" & objTN.Tag, tvObj, objTN, objTN.Text, lvObj, Nothing, "", False, "", 0, "", False) Then
            Exit Sub
        End If

        txtDomain.Enabled = False
        txtAccount.Enabled = False
        txtPassword.Enabled = False
        cmdConect.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the inputs for a new connection; the shared pub_str values keep their old contents
    ''' until the next connect.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        tvObj.Nodes.Clear()
        lvObj.Items.Clear()
        txtDomain.Enabled = True
        txtAccount.Enabled = True
        txtPassword.Enabled = True
        cmdConect.Enabled = True
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The node Tag holds a DN without the prefix. The full path is shown in TextBox1, and the list
    ''' is cleared and refilled for the selected node.
    ''' </summary>
    Private Sub tvObj_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvObj.AfterSelect
        lvObj.Items.Clear()
        TextBox1.Text = "LDAP://" & e.Node.Tag
        Call pub_fncAdSerch("LDAP://" & e.Node.Tag, tvObj, e.Node, e.Node.Text, lvObj, Nothing, "", False, "", 0, "", False)
    End Sub

    ''' <summary>
    ''' Opens properties for every selected list item. Column index 3 holds the item's DN, and the
    ''' update flag from subUpDateCheck decides between the edit dialogs and the read-only detail
    ''' dialog.
    ''' </summary>
    Private Sub lvObj_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvObj.MouseDoubleClick
        Dim strAdsPath As String = ""
        Dim objLI As ListViewItem
        Dim strPath As String

        Dim blnChange As Boolean
        Dim blnUpDate As Boolean

        For Each objLI In lvObj.SelectedItems
            strPath = objLI.SubItems(3).Text
            Call subUpDateCheck(blnChange, blnUpDate, strPath)
            strAdsPath = "LDAP://" & strPath
            ' The blnUpDate result is passed as subOpenProperty's blnChange parameter, so only
            ' paths matching pub_strNotChangeOU force the detail dialog.
            Call subOpenProperty(strAdsPath, blnUpDate)
        Next
    End Sub

    ''' <summary>
    ''' RefreshCache forces the bind inside the Try, so a bad path or credential is reported here.
    ''' On failure the function returns "", which each caller's class check then rejects.
    ''' </summary>
    Private Function fncGetClassName(ByVal strAdsPath As String) As String

        Dim strClassName As String = ""
        Dim deObj As DirectoryEntry

        deObj = New DirectoryEntry(strAdsPath, pub_strAccount, pub_strPassword)

        Try
            deObj.RefreshCache()

            strClassName = deObj.SchemaClassName
            deObj.Dispose()
        Catch ex As Exception
            Dim [Module] As String = "fncGetClassName"
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
        End Try
        Return strClassName

    End Function

    ''' <summary>
    ''' Creates an OU under the selected object. This is allowed only when subUpDateCheck left
    ''' blnChange True and the target is a domainDNS or organizationalUnit; afterwards the list is
    ''' reloaded.
    ''' </summary>
    Private Sub tsmAddOu_Click(sender As System.Object, e As System.EventArgs) Handles tsmAddOu.Click
        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        ' Starts as a detached node; fncCheckClick replaces it only when it finds the selected
        ' tree node.
        Dim objTN As TreeNode = New TreeNode
        Dim strADsPath As String

        strADsPath = fncCheckClick(blnChange, blnUpDate, objTN)
        If strADsPath <> "" Then

            If blnChange Then
                Dim strClassName As String
                strClassName = fncGetClassName("LDAP://" & strADsPath)
                ' The empty branches serve as an allow list; any other class falls to the
                ' rejection message.
                If strClassName = "domainDNS" Then
                ElseIf strClassName = "organizationalUnit" Then

                Else
                    MsgBox("このオブジェクトにはOUは作成できません。", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                dlgAddOu.Tag = "LDAP://" & strADsPath
                ' The dialog is a default instance, and disposing it after use makes the next
                ' access create a fresh one.
                dlgAddOu.ShowDialog()
                dlgAddOu.Dispose()
                lvObj.Items.Clear()
                ' From the list view, fncCheckClick returns the child node matching the clicked
                ' item, so its Parent is the node whose contents the list shows. From the tree
                ' view, the selected node itself is reloaded.
                If InStr(strOpenCtr, "TreeView") = 0 Then
                    objTN = objTN.Parent

                End If
                TextBox1.Text = "LDAP://" & objTN.Tag.ToString
                pub_fncAdSerch("LDAP://" & objTN.Tag.ToString, tvObj, objTN, objTN.Text, lvObj, Nothing, "", False, "", 0, "", False)

            Else
                MsgBox("このオブジェクトにはOUは作成できません。", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Creates a group under a domainDNS, builtinDomain, container or organizationalUnit. Unlike
    ''' the OU case, blnChange is not consulted, so paths in the protected lists are accepted.
    ''' </summary>
    Private Sub tsmAddGroup_Click(sender As System.Object, e As System.EventArgs) Handles tsmAddGroup.Click
        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim objTN As TreeNode = Nothing
        Dim strADsPath As String

        strADsPath = fncCheckClick(blnChange, blnUpDate, objTN)
        If strADsPath <> "" Then

            Dim strClassName As String
            strClassName = fncGetClassName("LDAP://" & strADsPath)

            If strClassName = "domainDNS" Then
            Else
                If strClassName = "builtinDomain" Then

                ElseIf strClassName = "container" Then

                ElseIf strClassName = "organizationalUnit" Then

                Else
                    MsgBox("このオブジェクトにはグループは作成できません。", MsgBoxStyle.Exclamation)
                    Exit Sub

                End If
            End If

            dlgAddGroup.Tag = "LDAP://" & strADsPath
            dlgAddGroup.ShowDialog()
            dlgAddGroup.Dispose()
            lvObj.Items.Clear()
            If InStr(strOpenCtr, "TreeView") = 0 Then
                objTN = objTN.Parent

            End If
            TextBox1.Text = "LDAP://" & objTN.Tag.ToString
            pub_fncAdSerch("LDAP://" & objTN.Tag.ToString, tvObj, objTN, objTN.Text, lvObj, Nothing, "", False, "", 0, "", False)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as group creation, with the same four allowed parent classes, but it opens the
    ''' user dialog.
    ''' </summary>
    Private Sub tsmAddUser_Click(sender As System.Object, e As System.EventArgs) Handles tsmAddUser.Click
        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim objTN As TreeNode = Nothing
        Dim strADsPath As String

        strADsPath = fncCheckClick(blnChange, blnUpDate, objTN)
        If strADsPath <> "" Then
            Dim strClassName As String
            strClassName = fncGetClassName("LDAP://" & strADsPath)

            If strClassName = "domainDNS" Then
            Else
                If strClassName = "builtinDomain" Then

                ElseIf strClassName = "container" Then

                ElseIf strClassName = "organizationalUnit" Then

                Else
                    MsgBox("このオブジェクトにはユーザーは作成できません。", MsgBoxStyle.Exclamation)
                    Exit Sub

                End If
            End If

            dlgAddUser.Tag = "LDAP://" & strADsPath
            dlgAddUser.ShowDialog()
            dlgAddUser.Dispose()
            lvObj.Items.Clear()
            If InStr(strOpenCtr, "TreeView") = 0 Then
                objTN = objTN.Parent

            End If
            TextBox1.Text = "LDAP://" & objTN.Tag.ToString
            pub_fncAdSerch("LDAP://" & objTN.Tag.ToString, tvObj, objTN, objTN.Text, lvObj, Nothing, "", False, "", 0, "", False)
        End If

    End Sub


    ''' <summary>
    ''' Writes the closing entry to the normal log.
    ''' </summary>
    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Call pub_fncLogOutPut("終了しました。", "", False)
    End Sub

    ''' <summary>
    ''' Exits at once when another process with the same name is running, then restores the last
    ''' inputs from data.ini, sets the log paths and the title.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'すでに起動チェック
        Dim myProcesses() As Process = Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)
        ' The array includes this process, so one other running copy gives a length of 2 and a
        ' UBound of 1, and End stops this copy.
        If UBound(myProcesses) > 0 Then
            End
        End If


        '最後に入力された値をINIファイルから取得
        Dim strPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\data.ini"

        txtDomain.Text = GetIni("DATA", "DOMAIN", "", strPath)
        txtAccount.Text = GetIni("DATA", "ACCOUNT", "", strPath)
        Try
            txtPassword.Text = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(GetIni("DATA", "PASSWORD", "", strPath)), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            ' No password kept yet, or one that this user cannot unprotect: the box is emptied.
            txtPassword.Text = ""
        End Try
        ' Values absent from the INI come back as the "" default passed in.
        pub_strUser_id = GetIni("DATA", "USER_ID", "", strPath)
        pub_strKey = GetIni("DATA", "KEY", "", strPath)

        ' Both log paths are set before the first pub_fncLogOutPut call below, so even the start
        ' entry has a destination.
        pub_strLogPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\NormalLog.csv"
        pub_strErrPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\ErrLog.csv"

        Call pub_fncLogOutPut("起動しました。", "", False)

        ' The title appends the assembly version.
        Me.Text = "ActiveDirectory管理 " & My.Application.Info.Version.ToString
    End Sub

    Private Sub tsmOutPut_Click(sender As System.Object, e As System.EventArgs) Handles tsmOutPut.Click

        Dim strADsPath As String
        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim objTN As TreeNode = New TreeNode
        strADsPath = fncCheckClick(blnChange, blnUpDate, objTN)
        Dim frmOpt As dlgOutPut = New dlgOutPut
        If strADsPath <> "" Then

            frmOpt.Tag = strADsPath
            frmOpt.tvObj = tvObj
            frmOpt.lvObj = lvObj
            frmOpt.objSelNode = objTN
            frmOpt.ShowDialog()
        End If
        frmOpt.Dispose()
    End Sub

    Private Sub tsmInput_Click(sender As System.Object, e As System.EventArgs) Handles tsmInput.Click

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so nothing in this form calls it. It adds a fixed user to a fixed
    ''' group through the ADSI Add method, which takes a full LDAP path.
    ''' </summary>
    Private Sub tsmMenber_Click(sender As System.Object, e As System.EventArgs)
        ' LDAP 名を設定
        Dim strLDAP As String = "LDAP://CN=testgrp1,OU=テスト,DC=localdomain,DC=com"

        ' ドメインにバインド
        Dim root As New DirectoryEntry(strLDAP, pub_strAccount, pub_strPassword)

        ' オブジェクトを追加するパスを設定
        Dim strObject As String = "LDAP://CN=TestUser,OU=テスト,DC=localdomain,DC=com"

        ' グループメンバに登録，Commit()も忘れずに
        root.Invoke("Add", New Object() {strObject})
        root.CommitChanges()
    End Sub
    Private Sub tsmGroup_Click(sender As System.Object, e As System.EventArgs)
        ' LDAP 名を設定
        Dim strLDAP As String = "LDAP://CN=testgrp1,OU=テスト,DC=localdomain,DC=com"

        ' ドメインにバインド
        Dim entry As New DirectoryEntry(strLDAP, pub_strAccount, pub_strPassword)

        ' オブジェクトを追加するパスを設定
        Dim strObject As String = "CN=TestUser,OU=テスト,DC=localdomain,DC=com"

        ' グループメンバに登録，Commit()も忘れずに
        entry.Properties("member").Add(strObject)
        entry.CommitChanges()
    End Sub

    ''' <summary>
    ''' Works in two stages. A bind or refresh failure is reported and the method returns before the
    ''' entry is used. Otherwise, blnChange selects an edit dialog by class, or the detail dialog
    ''' for other classes and read-only paths.
    ''' </summary>
    Private Sub subOpenProperty(ByVal strAdsPath As String, ByVal blnChange As Boolean)

        Dim deTarget As DirectoryEntry

        Try

            deTarget = New DirectoryEntry(strAdsPath, pub_strAccount, pub_strPassword)
            'データー更新
            deTarget.RefreshCache()
        Catch ex As Exception
            Dim [Module] As String = "subOpenProperty"
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
            Exit Sub
        End Try

        Try
            If blnChange Then
                Dim strClassName As String

                ' Read after RefreshCache, so the class comes from the loaded cache.
                strClassName = deTarget.SchemaClassName

                If strClassName = "organizationalUnit" Then
                    dlgUpdOu.Tag = deTarget.Path
                    dlgUpdOu.ShowDialog()
                    dlgUpdOu.Dispose()
                ElseIf strClassName = "group" Then
                    dlgUpdGroup.Tag = deTarget.Path
                    dlgUpdGroup.ShowDialog()
                    dlgUpdGroup.Dispose()
                ElseIf strClassName = "user" Then
                    dlgUpdUser.Tag = deTarget.Path
                    dlgUpdUser.ShowDialog()
                    dlgUpdUser.Dispose()
                Else
                    dlgDetail.Tag = deTarget.Path
                    dlgDetail.ShowDialog()
                    dlgDetail.Dispose()
                End If
            Else
                dlgDetail.Tag = deTarget.Path
                dlgDetail.ShowDialog()
                dlgDetail.Dispose()


            End If
        Catch ex As Exception
            Dim [Module] As String = "subOpenProperty"
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
        End Try
        ' Runs even when a dialog throws, because the second Catch does not exit.
        deTarget.Dispose()


    End Sub

    ''' <summary>
    ''' Passes blnUpDate, not blnChange, so objects that only match pub_strNotChangeObject still
    ''' open in their edit dialog.
    ''' </summary>
    Private Sub tsmProperty_Click(sender As System.Object, e As System.EventArgs) Handles tsmProperty.Click
        Dim strADsPath As String
        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim objTN As TreeNode = Nothing
        strADsPath = fncCheckClick(blnChange, blnUpDate, objTN)
        If strADsPath <> "" Then
            Call subOpenProperty("LDAP://" & strADsPath, blnUpDate)

        End If

    End Sub

    ''' <summary>
    ''' Resolves the context-menu target to a DN without the prefix and returns "" when nothing is
    ''' selected. It also sets the display name, the matching tree node, and the two flags from
    ''' subUpDateCheck. Callers that pass Nothing or a literal for a ByRef argument get a temporary
    ''' copy, so that result is discarded.
    ''' </summary>
    Private Function fncCheckClick(Optional ByRef blnChange As Boolean = True, Optional ByRef blnUpDate As Boolean = True, Optional ByRef objSelNode As TreeNode = Nothing, Optional ByRef strName As String = "") As String

        Dim strPath As String = ""


        If InStr(strOpenCtr, "TreeView") <> 0 Then
            If tvObj.SelectedNode IsNot Nothing Then
                strName = tvObj.SelectedNode.Text
                strPath = CType(tvObj.SelectedNode.Tag, String)
                objSelNode = tvObj.SelectedNode
            End If
        ElseIf InStr(strOpenCtr, "ListView") <> 0 Then
            If lvObj.SelectedItems IsNot Nothing Then
                If lvObj.SelectedItems.Count > 0 Then
                    ' Only the first selected item is used; column index 2 holds the name and
                    ' index 3 the DN.
                    strName = lvObj.SelectedItems.Item(0).SubItems(2).Text
                    strPath = lvObj.SelectedItems.Item(0).SubItems(3).Text
                    If tvObj.SelectedNode Is Nothing Then
                        Dim tNode As TreeNode
                        ' TopNode is the first visible node, which is the root only while the tree
                        ' is scrolled to the top.
                        For Each tNode In tvObj.TopNode.Nodes

                            ' Matching is by display text. If several children share a name the
                            ' last one wins, and if none matches objSelNode keeps the value it
                            ' came in with.
                            If lvObj.SelectedItems.Item(0).SubItems(2).Text = tNode.Text Then
                                objSelNode = tNode

                            End If

                        Next
                    Else
                        Dim tNode As TreeNode
                        For Each tNode In tvObj.SelectedNode.Nodes

                            If lvObj.SelectedItems.Item(0).SubItems(2).Text = tNode.Text Then
                                objSelNode = tNode

                            End If

                        Next
                    End If
                End If
            End If
        End If
        ' Runs even for an empty path, so the flags are always reset to the result of the checks.
        Call subUpDateCheck(blnChange, blnUpDate, strPath)

        Return strPath

    End Function
    ''' <summary>
    ''' Both flags start True. A path that starts with an entry in pub_strNotChangeObject loses
    ''' blnChange. A path containing an entry of pub_strNotChangeOU anywhere loses both; for
    ''' example, "CN=u,OU=x,DC=d" with "OU=x" in that list sets both to False.
    ''' </summary>
    Private Sub subUpDateCheck(ByRef blnChange As Boolean, ByRef blnUpDate As Boolean, ByVal strAdsPath As String)
        blnChange = True
        blnUpDate = True
        Dim strPath As String
        For Each strPath In pub_strNotChangeObject
            ' InStr returns 1 only when the entry is a prefix of the path.
            If InStr(strAdsPath, strPath) = 1 Then
                blnChange = False

                Exit For
            End If
        Next
        'OUチェック
        For Each strPath In pub_strNotChangeOU
            ' The Integer result is used as a Boolean, so any position other than 0 counts as a
            ' match.
            If InStr(strAdsPath, strPath) Then
                blnChange = False
                blnUpDate = False
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Requires the license check. It refuses the root node when opened from the tree and also
    ''' refuses protected paths; it opens the move dialog and then reloads the affected tree node.
    ''' </summary>
    Private Sub tsmMove_Click(sender As System.Object, e As System.EventArgs) Handles tsmMove.Click
        If Not pub_fncCheckLicense(True) Then
            Exit Sub
        End If

        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim objTN As TreeNode = New TreeNode
        Dim strAdsPath As String
        strAdsPath = fncCheckClick(blnChange, blnUpDate, objTN)
        If strAdsPath <> "" Then
            Dim objMoveTN As TreeNode
            objMoveTN = tvObj.SelectedNode
            ' And evaluates both operands, but the Parent test sits in a nested If, so it runs
            ' only for a non-null node.
            If (objMoveTN IsNot Nothing) And InStr(strOpenCtr, "TreeView") <> 0 Then
                If objMoveTN.Parent Is Nothing Then
                    MsgBox("選択されたオブジェクトの移動は行えません。", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            If blnChange Then
                dlgOuTree.Tag = "LDAP://" & strAdsPath
                dlgOuTree.ShowDialog()
                dlgOuTree.Dispose()
                lvObj.Items.Clear()

                ' Both branches take the parent: from the tree it is the moved node's former
                ' container, and from the list it is the node whose contents are shown.
                If InStr(strOpenCtr, "TreeView") Then
                    objTN = objTN.Parent

                ElseIf InStr(strOpenCtr, "ListView") Then
                    objTN = objTN.Parent
                End If
                TextBox1.Text = "LDAP://" & objTN.Tag.ToString
                pub_fncAdSerch("LDAP://" & objTN.Tag.ToString, tvObj, objTN, objTN.Text, lvObj, Nothing, "", False, "", 0, "", False)
            Else
                MsgBox("選択されたオブジェクトの移動は行えません。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected object and everything beneath it after a Yes/No prompt that defaults to
    ''' No. Bind and delete are in separate Try blocks so a bad path is reported before any delete
    ''' is attempted.
    ''' </summary>
    Private Sub tsmDelete_Click(sender As System.Object, e As System.EventArgs) Handles tsmDelete.Click
        If Not pub_fncCheckLicense(True) Then
            Exit Sub
        End If

        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim objTN As TreeNode = New TreeNode
        Dim strMsg As String
        Dim strName As String = ""
        Dim strAdsPath As String
        strAdsPath = fncCheckClick(blnChange, blnUpDate, objTN, strName)
        If strAdsPath <> "" Then
            Dim objDelTN As TreeNode
            objDelTN = tvObj.SelectedNode
            If (objDelTN IsNot Nothing) And InStr(strOpenCtr, "TreeView") <> 0 Then
                If objDelTN.Parent Is Nothing Then
                    MsgBox("選択されたオブジェクトは削除できません", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            If blnChange Then

                If MsgBox("「" & strName & "」を削除します。よろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim deTarget As DirectoryEntry

                    Try

                        deTarget = New DirectoryEntry("LDAP://" & strAdsPath, pub_strAccount, pub_strPassword)
                        'データー更新
                        deTarget.RefreshCache()
                    Catch ex As Exception
                        Dim [Module] As String = "tsmDelete_Click"
                        MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
                        pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
                        Exit Sub
                    End Try

                    Try
                        ' DeleteTree removes the whole subtree, so containers with children are
                        ' removed too.
                        deTarget.DeleteTree()
                        deTarget.CommitChanges()
                        deTarget.Dispose()

                    Catch ex As Exception
                        Dim [Module] As String = "tsmDelete_Click"
                        MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
                        pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
                        Exit Sub
                    End Try
                    strMsg = "「" & strName & "」を削除しました。"
                    Call pub_fncLogOutPut(strMsg, "", False)

                    MsgBox(strMsg, MsgBoxStyle.Information)
                    lvObj.Items.Clear()

                    ' The parent's Tag gives the container to reload once the selected object is
                    ' gone.
                    objTN = objTN.Parent

                    TextBox1.Text = "LDAP://" & objTN.Tag.ToString
                    pub_fncAdSerch("LDAP://" & objTN.Tag.ToString, tvObj, objTN, objTN.Text, lvObj, Nothing, "", False, "", 0, "", False)
                End If
            Else
                MsgBox("選択されたオブジェクトは削除できません", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Enables the account by passing False as the disabled value; the node argument is not needed
    ''' here.
    ''' </summary>
    Private Sub tsmEnable_Click(sender As System.Object, e As System.EventArgs) Handles tsmEnable.Click
        If Not pub_fncCheckLicense(True) Then
            Exit Sub
        End If

        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim strName As String = ""

        Dim strAdsPath As String
        strAdsPath = fncCheckClick(blnChange, blnUpDate, Nothing, strName)

        If strAdsPath <> "" Then
            Call subAccountDisabled("LDAP://" & strAdsPath, False, strName)
        End If
    End Sub

    ''' <summary>
    ''' Disables the account by passing True as the disabled value.
    ''' </summary>
    Private Sub tsmDisable_Click(sender As System.Object, e As System.EventArgs) Handles tsmDisable.Click
        If Not pub_fncCheckLicense(True) Then
            Exit Sub
        End If

        Dim blnChange As Boolean
        Dim blnUpDate As Boolean
        Dim strName As String = ""

        Dim strAdsPath As String
        strAdsPath = fncCheckClick(blnChange, blnUpDate, Nothing, strName)

        If strAdsPath <> "" Then
            Call subAccountDisabled("LDAP://" & strAdsPath, True, strName)
        End If
    End Sub

    ''' <summary>
    ''' Works only on user and computer objects. It confirms with a prompt that defaults to No, sets
    ''' AccountDisabled to blnAccount, commits, logs and reports; any failure in the block is shown
    ''' and logged.
    ''' </summary>
    Private Sub subAccountDisabled(ByVal strAdsPath As String, ByVal blnAccount As Boolean, ByVal strName As String)
        '   ユーザーのプロパティを開く*****************************************************************
        Dim deTarget As DirectoryEntry


        Try

            deTarget = New DirectoryEntry(strAdsPath, pub_strAccount, pub_strPassword)
            'データー更新
            deTarget.RefreshCache()

            Dim strMsg As String
            Dim strResultMsg As String
            Dim strLogMsg As String


            If deTarget.SchemaClassName = "user" Or deTarget.SchemaClassName = "computer" Then

                If blnAccount Then
                    strMsg = "無効にしてもよろしいですか？"
                    strResultMsg = "[" & strName & "]を無効にしました。"
                    strLogMsg = "[" & strName & "]を無効にしました。"

                Else
                    strMsg = "有効にしてもよろしいですか？"
                    strResultMsg = "[" & strName & "]を有効にしました。"
                    strLogMsg = "[" & strName & "]を有効にしました。"
                End If

                If MsgBox(strMsg, MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    deTarget.InvokeSet("AccountDisabled", blnAccount)
                    deTarget.CommitChanges()
                    Call pub_fncLogOutPut(strLogMsg, "", False)

                    MsgBox(strResultMsg, MsgBoxStyle.Information)
                End If
            Else
                MsgBox("選択されたオブジェクトは変更できません。", MsgBoxStyle.Exclamation)
            End If

            deTarget.Dispose()


        Catch ex As Exception
            Dim [Module] As String = "subAccountDisabled"
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Opens the password dialog only for objects whose class resolves to user; a failed lookup
    ''' returns "" and is rejected.
    ''' </summary>
    Private Sub tsmPwdReset_Click(sender As System.Object, e As System.EventArgs) Handles tsmPwdReset.Click
        If Not pub_fncCheckLicense(True) Then
            Exit Sub
        End If

        Dim strADsPath As String
        Dim blnChange As Boolean
        Dim blnUpDate As Boolean

        Dim strClassName As String

        strADsPath = fncCheckClick(blnChange, blnUpDate, Nothing)
        If strADsPath <> "" Then
            strClassName = fncGetClassName("LDAP://" & strADsPath)

            If strClassName = "user" Then
                dlgPass.Tag = "LDAP://" & strADsPath
                dlgPass.ShowDialog()
                dlgPass.Dispose()
            Else
                MsgBox("選択されたオブジェクトは変更できません。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' The flags from fncCheckClick are discarded here, so the protected lists are not consulted;
    ''' only the class check restricts the unlock.
    ''' </summary>
    Private Sub tsmAccountUnlock_Click(sender As System.Object, e As System.EventArgs) Handles tsmAccountUnlock.Click
        If Not pub_fncCheckLicense(True) Then
            Exit Sub
        End If

        Dim strADsPath As String = fncCheckClick(Nothing, Nothing, Nothing)

        If strADsPath <> "" Then
            Try

                Dim deTarget As DirectoryEntry
                deTarget = New DirectoryEntry("LDAP://" & strADsPath, pub_strAccount, pub_strPassword)
                'データー更新
                deTarget.RefreshCache()

                If deTarget.SchemaClassName = "user" Then
                    Dim strMsg As String
                    If MsgBox("ロックを解除します。よろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        deTarget.InvokeSet("IsAccountLocked", False)
                        deTarget.CommitChanges()
                        ' The name is read after the commit and is used for both the log entry and
                        ' the message.
                        strMsg = "[" & deTarget.Properties("Name").Value.ToString & "]のロックを解除しました。"
                        Call pub_fncLogOutPut(strMsg, "", False)
                        MsgBox(strMsg, MsgBoxStyle.Information)
                    End If
                Else
                    MsgBox("選択されたオブジェクトは変更できません。", MsgBoxStyle.Exclamation)
                End If

                deTarget.Dispose()

            Catch ex As Exception
                Dim [Module] As String = "tsmAccountUnlock_Click"
                MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
                pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)

                Exit Sub
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Records, for example, "System.Windows.Forms.TreeView" when the menu opens over the tree. A
    ''' control of any other type matches neither InStr test, so the menu handlers then find no
    ''' target.
    ''' </summary>
    Private Sub cmsMenu_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmsMenu.Opening
        ' ContextMenuStripオブジェクトsender
        Dim menu As ContextMenuStrip = CType(sender, ContextMenuStrip)

        ' ContextMenuStripが表示されるコントロールを知る
        strOpenCtr = menu.SourceControl.GetType().ToString()
    End Sub

    ''' <summary>
    ''' Opens the help file beside the executable through its shell association; a missing file is
    ''' reported and logged.
    ''' </summary>
    Private Sub tsiHelp_Click(sender As System.Object, e As System.EventArgs) Handles tsiHelp.Click
        Try
            System.Diagnostics.Process.Start(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\ActiveDirectory管理ヘルプ.chm")
        Catch ex As Exception
            Dim [Module] As String = "tsiHelp_Click"
            MsgBox("{" & [Module] & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & [Module] & "}", True)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Shows the version dialog's default instance, then disposes it so the next access creates a
    ''' new one.
    ''' </summary>
    Private Sub tsiVarsion_Click(sender As System.Object, e As System.EventArgs) Handles tsiVarsion.Click
        dlgVersion.ShowDialog()
        dlgVersion.Dispose()
    End Sub
End Class
