Option Explicit On
Public Class dlgUpdGroup

    ''' <summary>
    ''' Closes without writing anything, so list edits made since the last update are dropped.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the whole display from the directory, so it serves both the first load and the
    ''' refresh after a successful update.
    ''' </summary>
    Private Sub subGetData()
        Const subName = "subGetData"
        ' The entry is created outside the Try but binds on its first property read, so an
        ' unreachable path or bad credentials surface inside the Try and are caught.
        Dim objInfo As New DirectoryServices.DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)

        Try
            '-------------------------------------------------------------------------------------------
            '設定、初期化、初期表示
            '-------------------------------------------------------------------------------------------
            '対象オブジェクト情報設定
            lblClass.Text = objInfo.SchemaClassName
            lblAdsPath.Text = CStr(Me.Tag)

            ' An absent attribute yields Nothing and leaves its box empty; the update treats an
            ' empty box as a request to clear that attribute.
            txtsAMAccountName.Text = CStr(objInfo.Properties("sAMAccountName").Value)
            txtdescription.Text = CStr(objInfo.Properties("description").Value)
            txtmail.Text = CStr(objInfo.Properties("mail").Value)
            txtinfo.Text = CStr(objInfo.Properties("info").Value)

            ' These are the defaults before the bit tests: scope blank and type 配布 (distribution).
            ' Each test below overwrites on a set bit, so a later match wins and a group with no
            ' scope bit keeps a blank scope.
            lblRange.Text = ""
            lblType.Text = "配布"
            If (objInfo.Properties("groupType").Value And ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_DOMAIN_LOCAL_GROUP) = ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_DOMAIN_LOCAL_GROUP Then
                lblRange.Text = "ドメイン　ローカル"
            End If
            If (objInfo.Properties("groupType").Value And ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_GLOBAL_GROUP) = ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_GLOBAL_GROUP Then
                lblRange.Text = "グローバル"
            End If
            If (objInfo.Properties("groupType").Value And ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_UNIVERSAL_GROUP) = ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_UNIVERSAL_GROUP Then
                lblRange.Text = "ユニバーサル"
            End If
            ' Example: a groupType with both the global bit and the security-enabled bit shows
            ' グローバル and セキュリティ; with the security bit clear the type stays 配布.
            If (objInfo.Properties("groupType").Value And ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_SECURITY_ENABLED) = ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_SECURITY_ENABLED Then
                lblType.Text = "セキュリティ"
            End If

            'プロパティリスト、メンバ、所属するグループ表示
            AddPathAndProperties2(objInfo, lvPro, lvMember, lvGroup)

        Catch ex As Exception
            ' Dispose is called here as well as after the Try because Exit Sub skips the release
            ' below.
            MsgBox("{" & subName & "}" & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
            pub_fncLogOutPut(ex.Message, "{" & subName & "}", True)
            objInfo.Dispose()
            Exit Sub
        End Try
        'リソースの解放
        objInfo.Dispose()
    End Sub

    ''' <summary>
    ''' Runs once the form is first displayed, so the directory reads happen with the window already
    ''' visible; the first tab is then selected.
    ''' </summary>
    Private Sub dlgGroup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        subGetData()
        Me.tabObj.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Writes the dialog back in a fixed order: confirm, stage the text attributes, bind every
    ''' listed path, sync members, sync parent groups, then commit this group and reload. An error
    ''' stops at the step that failed and is shown and logged.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        '変数定義
        Dim objInfo As DirectoryServices.DirectoryEntry
        Dim strMsg As String

        '確認
        If MsgBox("更新してもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

        Dim objInfoMembers As DirectoryServices.DirectoryEntry
        Dim strAdsPath As String
        Dim lviMember As ListViewItem

        Const subName = "cmdUpdate_Click"
        Try

            Dim objGroup As DirectoryServices.DirectoryEntry
            Dim lviGroup As ListViewItem
            '追加

            '変数、オブジェクト初期化
            objInfo = New DirectoryServices.DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)

            ' Loading the cache first gives the member and memberOf collections their stored
            ' values, which the sync loops below read to decide what to remove and add.
            objInfo.RefreshCache()
            '追加、更新

            '基本情報}
            If txtsAMAccountName.Text = "" Then '_sAMAccountName
                ' An empty box sets Nothing, clearing the attribute; otherwise the text replaces
                ' the value. These assignments stay in the cache until CommitChanges at the end.
                objInfo.Properties("sAMAccountName").Value = Nothing
            Else
                objInfo.Properties("sAMAccountName").Value = txtsAMAccountName.Text
            End If
            If txtdescription.Text = "" Then '_description
                objInfo.Properties("description").Value = Nothing
            Else
                objInfo.Properties("description").Value = txtdescription.Text
            End If
            If txtmail.Text = "" Then '_mail
                objInfo.Properties("mail").Value = Nothing
            Else
                objInfo.Properties("mail").Value = txtmail.Text
            End If
            If txtinfo.Text = "" Then '_info
                objInfo.Properties("info").Value = Nothing
            Else
                objInfo.Properties("info").Value = txtinfo.Text
            End If

            'メンバ
            For Each lviMember In lvMember.Items
                ' Each listed member is bound with no change made; RefreshCache throws for a path
                ' that cannot be read, so a bad row stops the update before any membership is
                ' touched.
                strAdsPath = lviMember.SubItems(3).Text
                objInfoMembers = New DirectoryServices.DirectoryEntry("LDAP://" & strAdsPath, pub_strAccount, pub_strPassword)
                objInfoMembers.RefreshCache()
                objInfoMembers.Dispose()
            Next

            Dim _member As String
            '既存メンバをRemove
            For Each _member In objInfo.Properties("member")
                ' A stored member is kept if any row's text or subitem text equals its value;
                ' otherwise it is dropped through the ADSI group's Remove method. Removals run
                ' before additions.
                If lvMember.FindItemWithText(_member, True, 0, False) IsNot Nothing Then Continue For
                objInfo.Invoke("Remove", New Object() {"LDAP://" & _member})
            Next
            '新規メンバをAdd
            For Each lviMember In lvMember.Items
                strAdsPath = lviMember.SubItems(3).Text
                ' Contains reads the cached values loaded above, so rows that were already members
                ' are skipped. Example: stored {A, B} and listed {B, C} removes A in the loop
                ' above and adds only C here.
                If objInfo.Properties("member").Contains(strAdsPath) Then Continue For
                objInfo.Invoke("Add", New Object() {"LDAP://" & strAdsPath})
            Next

            'グループ
            For Each lviGroup In lvGroup.Items
                ' Same bind pass for the parent groups, so an unreadable group path fails before
                ' any parent group is committed.
                strAdsPath = lviGroup.SubItems(3).Text
                objGroup = New DirectoryServices.DirectoryEntry("LDAP://" & strAdsPath, pub_strAccount, pub_strPassword)
                objGroup.RefreshCache()
                objGroup.Dispose()
            Next

            Dim _member_Of As String
            '既存グループユーザからObjectをRemove
            For Each _member_Of In objInfo.Properties("memberOf")
                ' memberOf is not written directly; a parent membership changes by editing that
                ' group's member attribute, which holds this group's distinguishedName.
                If lvGroup.FindItemWithText(_member_Of, True, 0, False) IsNot Nothing Then Continue For
                Dim objAdd As New DirectoryServices.DirectoryEntry("LDAP://" & _member_Of, pub_strAccount, pub_strPassword)
                objAdd.RefreshCache()
                objAdd.Properties("member").Remove(objInfo.Properties("distinguishedName").Value)
                ' Each parent group that is no longer listed is committed here on its own, before
                ' this group's changes at the end. These commits are not undone if a later step
                ' throws.
                objAdd.CommitChanges()
                objAdd.Dispose()
            Next
            '新規グループユーザにObjectをAdd
            For Each lviGroup In lvGroup.Items
                strAdsPath = lviGroup.SubItems(3).Text
                ' A listed group not yet in memberOf gets this group's distinguishedName added to
                ' its member attribute and is committed at once.
                If objInfo.Properties("memberOf").Contains(strAdsPath) Then Continue For
                objGroup = New DirectoryServices.DirectoryEntry("LDAP://" & strAdsPath, pub_strAccount, pub_strPassword)
                objGroup.RefreshCache()
                objGroup.Properties("member").Add(objInfo.Properties("distinguishedName").Value)
                objGroup.CommitChanges()
                objGroup.Dispose()
            Next

            '変数定義
            strMsg = "「" & objInfo.Properties("Name").Value.ToString & "」を更新しました。"
            'ファイナライズ
            objInfo.CommitChanges()
            ' After the commit the entry is released and subGetData binds afresh, so the display
            ' shows what the directory now stores.
            objInfo.Dispose()

            ' Cache をクリア
            subGetData()

            ' Success is logged without the error flag that the catch paths pass.
            pub_fncLogOutPut(strMsg, "")
            '表示
            MsgBox(strMsg, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            Exit Sub

        Catch ex As Exception
            MsgBox("{" & subName & "}" & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
            pub_fncLogOutPut(ex.Message, "{" & subName & "}", True)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the first selected row and only from the list; the directory changes on the
    ''' next update.
    ''' </summary>
    Private Sub cmdGroupRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGroupRemove.Click
        If Me.lvGroup.SelectedItems.Count = 0 Then Exit Sub
        Me.lvGroup.SelectedItems(0).Remove()
        Me.lvGroup.Refresh()
    End Sub

    Private Sub cmdMemberRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMemberRemove.Click
        If Me.lvMember.SelectedItems.Count = 0 Then Exit Sub
        Me.lvMember.SelectedItems(0).Remove()
        Me.lvMember.Refresh()
    End Sub

    ''' <summary>
    ''' Opens the member picker with this group's path in its Tag, then appends each returned row
    ''' whose path is not already listed; when pub_strSelectValue is Nothing, nothing is added.
    ''' </summary>
    Private Sub cmdMemberAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMemberAdd.Click
        Dim additem As Boolean
        Dim strSelectRow() As String

        Dim strAdsPath As String
        Dim _strAdd(3) As String
        Dim lviMember As ListViewItem

        dlgMemberList.Tag = Me.Tag
        dlgMemberList.ShowDialog()

        If Not pub_strSelectValue Is Nothing Then
            For Each strSelectRow In pub_strSelectValue
                additem = True
                For Each lviMember In lvMember.Items
                    strAdsPath = lviMember.SubItems(3).Text
                    ' Rows match on the path column alone, and each returned row must have at
                    ' least four values because indexes 0 to 3 are read. Example: picking two
                    ' objects, one already listed, adds one row.
                    If strAdsPath = strSelectRow(3) Then additem = False
                Next
                If additem = True Then
                    _strAdd(0) = strSelectRow(0)
                    _strAdd(1) = strSelectRow(1)
                    _strAdd(2) = strSelectRow(2)
                    _strAdd(3) = strSelectRow(3)
                    lvMember.Items.Add(New ListViewItem(_strAdd))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow as cmdMemberAdd_Click, but with the group picker and lvGroup; nothing is written
    ''' until the update.
    ''' </summary>
    Private Sub cmdGroupAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGroupAdd.Click
        Dim additem As Boolean
        Dim strSelectRow() As String

        Dim strAdsPath As String
        Dim _strAdd(3) As String
        Dim lviGroup As ListViewItem

        dlgGroupList.Tag = Me.Tag
        dlgGroupList.ShowDialog()

        If Not pub_strSelectValue Is Nothing Then
            For Each strSelectRow In pub_strSelectValue
                additem = True
                For Each lviGroup In lvGroup.Items
                    strAdsPath = lviGroup.SubItems(3).Text
                    If strAdsPath = strSelectRow(3) Then additem = False
                Next
                If additem = True Then
                    _strAdd(0) = strSelectRow(0)
                    _strAdd(1) = strSelectRow(1)
                    _strAdd(2) = strSelectRow(2)
                    _strAdd(3) = strSelectRow(3)
                    lvGroup.Items.Add(New ListViewItem(_strAdd))
                End If
            Next
        End If
    End Sub

End Class
